' Stand-in for the GHandShake library (not the real library): the files import its names and call
' nothing in it.
Namespace GHandShake

    Public NotInheritable Class GHandShake
        Private Sub New()
        End Sub
    End Class

End Namespace

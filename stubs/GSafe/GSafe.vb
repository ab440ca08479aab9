' Stand-in for the GSafe library (not the real library): its global object, which the files create
' and never use.
Namespace GSafe

    Public Class GSGlobal
    End Class

End Namespace

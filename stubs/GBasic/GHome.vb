' Stand-in setting of the libraries' home folder (not the real library): every path they hand out lies under it.
Namespace GBasic
    Public Class GHome
        ' Set by the environment variable GUIDTA_HOME on this machine.
        Public Shared ReadOnly Property Folder As String
            Get
                Return Environment.GetEnvironmentVariable("GUIDTA_HOME")
            End Get
        End Property

        ' A path under the home folder.
        Public Shared Function PathOf(ByVal ParamArray parts() As String) As String
            Return IO.Path.Combine(If(Folder, ""), IO.Path.Combine(parts))
        End Function
    End Class
End Namespace

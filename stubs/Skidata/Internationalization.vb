' Stand-in for the internationalization library (not the real library): the one resource file
' manager of the process; disposing it releases it, and the next use makes a new one.

Namespace Skidata.Internationalization

    Public Class ResourceFileManager
        Implements IDisposable

        Private Shared mInstance As ResourceFileManager

        Public Shared ReadOnly Property MyInstance As ResourceFileManager
            Get
                If mInstance Is Nothing Then mInstance = New ResourceFileManager
                Return mInstance
            End Get
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
            mInstance = Nothing
        End Sub
    End Class

End Namespace

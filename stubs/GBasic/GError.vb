' Stand-in for the GBasic library's error object (not the real library): one error shared by all libraries.
Namespace GBasic.GDeclaration
    Public Enum EErrorLevel
        ENone = 0
        EInformation = 1
        EWarning = 2
        Warning = 2
        EError = 3
        ELError = 3
    End Enum
End Namespace

Namespace GBasic

    Public Class GMessage
        Public Property Code As Object = 0
        Public Property Message As String = ""

        Public Overrides Function ToString() As String
            Return Message
        End Function
    End Class

    Public Class GError
        Private Shared ReadOnly mCurrent As New GError

        ' The libraries hand out this one object as their Error.
        Public Shared ReadOnly Property Current As GError
            Get
                Return mCurrent
            End Get
        End Property

        Public Property message As New GMessage
        Public Property Level As GDeclaration.EErrorLevel = GDeclaration.EErrorLevel.ENone
        Public Property ClassName As String = ""
        Public Property Method As String = ""
        Public Property Info As String = ""
        Public Property System As String = ""
        Public Property Number As Integer
        Public Property MoreDetails As String = ""

        Public Sub InitWithString(ByVal text As String, ByVal level As GDeclaration.EErrorLevel, ByVal className As String, ByVal method As String, Optional ByVal info As String = "", Optional ByVal system As String = "", Optional ByVal number As Integer = 0, Optional ByVal moreDetails As String = "")
            message = New GMessage With {.Code = number, .Message = text}
            Me.Level = level
            Me.ClassName = className
            Me.Method = method
            Me.Info = info
            Me.System = system
            Me.Number = number
            Me.MoreDetails = moreDetails
        End Sub

        Public Overrides Function ToString() As String
            Return message.Message & If(Info <> "", " [" & Info & "]", "")
        End Function
    End Class

End Namespace

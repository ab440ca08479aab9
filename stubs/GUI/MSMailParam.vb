' Stand-in for the GUI library's mail parameters (not the real library): what GGUI.SendToEMail sends.
Namespace GUI

    Public Class MSMailParam
        Public MSMail_Server As String = ""
        Public MSMail_Port As Integer
        Public MSMail_SSL As Boolean
        Public MSMail_User As String = ""
        Public MSMail_Password As String = ""
        Public MSMail_From As String = ""
        ' Recipients, separated by ";".
        Public MSMail_ToList As String = ""
        Public MSMail_Subject As String = ""
        Public MSMail_Message As String = ""
        ' Paths of the files to attach, separated by ";".
        Public MSMail_AttachmentName As String = ""
        Public MSMail_DeliveryNotification As Boolean
    End Class

End Namespace

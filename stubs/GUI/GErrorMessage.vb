' Stand-in for the GUI library's error display (not the real library): shows an error's text in a
' WinForms MessageBox.
Namespace GUI

    Public Class GErrorMessage

        ' Programs of the suite; the value is the message group of the program in the application's
        ' catalogue (a group no form of the application uses for its own texts).
        Public Enum EProgram
            Managing = 30
        End Enum

        ' Shows the error; with details, its class, method and extra details follow the text.
        ' A title replaces the caption of its level, a text is added under the error's text, and the
        ' owner window (if any) owns the box.
        Public Shared Sub Display(ByVal err As GBasic.GError, Optional ByVal withDetails As Boolean = False, Optional ByVal title As String = "", Optional ByVal moreText As String = "", Optional ByVal owner As Object = Nothing)
            Dim text As String = err.ToString()
            If moreText <> "" Then text &= ControlChars.NewLine & moreText
            If withDetails Then
                If err.ClassName <> "" OrElse err.Method <> "" Then text &= ControlChars.NewLine & ControlChars.NewLine & err.ClassName & "." & err.Method
                If err.MoreDetails <> "" Then text &= ControlChars.NewLine & err.MoreDetails
            End If

            Dim icon As MessageBoxIcon
            Dim captionNumber As Integer
            Select Case err.Level
                Case GBasic.GDeclaration.EErrorLevel.EInformation, GBasic.GDeclaration.EErrorLevel.ENone
                    icon = MessageBoxIcon.Information
                    captionNumber = 2
                Case GBasic.GDeclaration.EErrorLevel.EWarning
                    icon = MessageBoxIcon.Warning
                    captionNumber = 3
                Case Else
                    icon = MessageBoxIcon.Error
                    captionNumber = 4
            End Select
            If title = "" Then title = GTranslator.Text(GTranslator.GROUP_CAPTION, captionNumber)

            MessageBox.Show(TryCast(owner, IWin32Window), text, title, MessageBoxButtons.OK, icon)
            GBoxOwners.Release()
        End Sub

        Public Shared Sub DisplaySingleMessage(ByVal text As String)
            MessageBox.Show(text, GTranslator.Text(GTranslator.GROUP_CAPTION, 4), MessageBoxButtons.OK, MessageBoxIcon.Error)
            GBoxOwners.Release()
        End Sub

    End Class

End Namespace

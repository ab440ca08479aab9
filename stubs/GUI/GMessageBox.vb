' Stand-in for the GUI library's question boxes (not the real library): a WinForms MessageBox with
' the text of the GUI catalogue for each kind of question.
Namespace GUI

    Public Class GMessageBox

        ' Asks the question of this kind and gives the button pressed.
        Public Shared Function Display(ByVal type As GDeclaration.ETypeMessageBox) As MsgBoxResult
            Dim text As String = GTranslator.Text(GTranslator.GROUP_MESSAGEBOX, CInt(type))
            Dim caption As String = GTranslator.Text(GTranslator.GROUP_CAPTION, 1)
            Dim defaultButton As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1
            If type = GDeclaration.ETypeMessageBox.TYesNoDefaultNo OrElse type = GDeclaration.ETypeMessageBox.EGMBDelete Then
                defaultButton = MessageBoxDefaultButton.Button2
            End If

            Dim answer As DialogResult = MessageBox.Show(text, caption, MessageBoxButtons.YesNo, MessageBoxIcon.Question, defaultButton)
            GBoxOwners.Release()
            If answer = DialogResult.Yes Then
                Return MsgBoxResult.Yes
            End If
            Return MsgBoxResult.No
        End Function

        Public Shared Sub Exclamation(ByVal text As String, ByVal caption As String)
            MessageBox.Show(text, caption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GBoxOwners.Release()
        End Sub

    End Class

End Namespace

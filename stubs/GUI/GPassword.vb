' Stand-in for the GUI library's password prompt (not the real library): a small modal dialog.
Namespace GUI

    Public Class GPassword
        Inherits Form

        Friend WithEvents lblPassword As New Label
        Friend WithEvents txtPassword As New TextBox
        Friend WithEvents lblConfirm As New Label
        Friend WithEvents txtConfirm As New TextBox
        Friend WithEvents cmdOK As New Button
        Friend WithEvents cmdCancel As New Button

        Public Password As String = ""
        Public canceled As Boolean

        Public Sub New()
            Name = "GPassword"
            FormBorderStyle = FormBorderStyle.FixedDialog
            StartPosition = FormStartPosition.CenterScreen
            MaximizeBox = False
            MinimizeBox = False
            ClientSize = New Size(320, 130)

            lblPassword.SetBounds(12, 15, 110, 20)
            txtPassword.SetBounds(125, 12, 180, 20)
            txtPassword.UseSystemPasswordChar = True
            txtPassword.Name = "txtPassword"
            lblConfirm.SetBounds(12, 45, 110, 20)
            txtConfirm.SetBounds(125, 42, 180, 20)
            txtConfirm.UseSystemPasswordChar = True
            txtConfirm.Name = "txtConfirm"
            cmdOK.SetBounds(125, 90, 85, 26)
            cmdOK.Name = "cmdOK"
            cmdCancel.SetBounds(220, 90, 85, 26)
            cmdCancel.Name = "cmdCancel"
            cmdCancel.DialogResult = DialogResult.Cancel
            Controls.AddRange(New Control() {lblPassword, txtPassword, lblConfirm, txtConfirm, cmdOK, cmdCancel})
            AcceptButton = cmdOK
            CancelButton = cmdCancel
        End Sub

        ' Asks for a password; with confirm, it must be typed twice alike. The message (or the
        ' catalogue's own text) is the caption. Password and canceled give the answer.
        Public Sub Ask(ByVal confirm As Boolean, ByVal message As String)
            Text = If(message <> "", message, GTranslator.Text(GTranslator.GROUP_FORM, 1))
            lblPassword.Text = GTranslator.Text(GTranslator.GROUP_FORM, 2)
            lblConfirm.Text = GTranslator.Text(GTranslator.GROUP_FORM, 3)
            cmdOK.Text = GTranslator.Text(GTranslator.GROUP_GLOBAL, GDeclaration.EGGUIDglobalMessages.EcmdOK)
            cmdCancel.Text = GTranslator.Text(GTranslator.GROUP_GLOBAL, GDeclaration.EGGUIDglobalMessages.EcmdCancel)
            lblConfirm.Visible = confirm
            txtConfirm.Visible = confirm
            cmdOK.Top = If(confirm, 90, 60)
            cmdCancel.Top = cmdOK.Top
            ClientSize = New Size(320, cmdOK.Bottom + 12)
            txtPassword.Text = ""
            txtConfirm.Text = ""
            ActiveControl = txtPassword

            canceled = (ShowDialog() <> DialogResult.OK)
            Password = If(canceled, "", txtPassword.Text)
        End Sub

        Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click
            If txtConfirm.Visible AndAlso txtConfirm.Text <> txtPassword.Text Then
                txtConfirm.Text = ""
                txtConfirm.Focus()
                Return
            End If
            DialogResult = DialogResult.OK
        End Sub

    End Class

End Namespace

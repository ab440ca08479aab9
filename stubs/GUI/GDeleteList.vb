' Stand-in for the GUI library's delete list (not the real library): a modal list of the objects
' linked to the one to delete, with OK (only when the delete is allowed) and Cancel.
Namespace GUI

    Public Class GDeleteList
        Inherits Form

        Friend WithEvents lblObjects As New Label
        Friend WithEvents lstObjects As New ListBox
        Friend WithEvents cmdOK As New Button
        Friend WithEvents cmdCancel As New Button

        Public EnableDelete As Boolean
        Public ObjectCode As String = ""

        Public Sub New()
            Name = "GDeleteList"
            FormBorderStyle = FormBorderStyle.FixedDialog
            StartPosition = FormStartPosition.CenterScreen
            MaximizeBox = False
            MinimizeBox = False
            ClientSize = New Size(420, 280)

            lblObjects.SetBounds(12, 10, 396, 20)
            lstObjects.SetBounds(12, 32, 396, 200)
            lstObjects.Name = "lstObjects"
            cmdOK.SetBounds(228, 244, 85, 26)
            cmdOK.Name = "cmdOK"
            cmdOK.DialogResult = DialogResult.OK
            cmdCancel.SetBounds(323, 244, 85, 26)
            cmdCancel.Name = "cmdCancel"
            cmdCancel.DialogResult = DialogResult.Cancel
            Controls.AddRange(New Control() {lblObjects, lstObjects, cmdOK, cmdCancel})
            AcceptButton = cmdOK
            CancelButton = cmdCancel
        End Sub

        ' Shows the objects of the list; OK means delete.
        Friend Function ShowList(ByVal objects As Microsoft.VisualBasic.Collection) As DialogResult
            Text = String.Format(GTranslator.Text(GTranslator.GROUP_FORM, 4), ObjectCode)
            lblObjects.Text = GTranslator.Text(GTranslator.GROUP_FORM, 5)
            cmdOK.Text = GTranslator.Text(GTranslator.GROUP_GLOBAL, GDeclaration.EGGUIDglobalMessages.EcmdOK)
            cmdCancel.Text = GTranslator.Text(GTranslator.GROUP_GLOBAL, GDeclaration.EGGUIDglobalMessages.EcmdCancel)
            cmdOK.Enabled = EnableDelete

            lstObjects.Items.Clear()
            For Each item As Object In objects
                lstObjects.Items.Add(item)
            Next

            Dim result As DialogResult = ShowDialog()
            ' A delete the user declines leaves its reason in the shared error, which the callers show.
            If result <> DialogResult.OK Then GBasic.GError.Current.InitWithString(String.Format(GTranslator.Text(GTranslator.GROUP_FORM, 13), ObjectCode), GBasic.GDeclaration.EErrorLevel.EInformation, "GDeleteList", "ShowList")
            Return result
        End Function

    End Class

End Namespace

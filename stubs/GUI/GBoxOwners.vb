' Part of the stand-in for the GUI library's message boxes (not the real library). Under Mono a message
' box is owned by the form that was active and stays among that form's owned forms once closed; when
' that form is later finalized undisposed (the program does not dispose its dialogs after ShowDialog),
' its finalizer lays the closed box out from the finalizer thread and the program ends in a GDI+
' error. Closed boxes are therefore released from their owners: at once after the stand-in's own
' boxes, and at idle time for the boxes the program opens itself (MsgBox, MessageBox.Show).
Namespace GUI

    Friend NotInheritable Class GBoxOwners

        Private Shared ReadOnly Owned As New List(Of Form)
        Private Shared Watching As Boolean

        ' Releases the closed boxes at every idle time from now on.
        Friend Shared Sub Watch()
            If Watching Then Return
            Watching = True
            AddHandler Application.Idle, Sub(sender, e) Release()
        End Sub

        ' Notes the forms owned by open forms and frees those no longer shown from their owner.
        Friend Shared Sub Release()
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                For Each box As Form In f.OwnedForms
                    If Not Owned.Contains(box) Then Owned.Add(box)
                Next
            Next
            For Each box As Form In Owned.ToList()
                If Not box.Visible Then
                    box.Owner = Nothing
                    Owned.Remove(box)
                End If
            Next
        End Sub

    End Class

End Namespace

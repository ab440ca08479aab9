' Stand-in for the GUI library's translation module (not the real library): only imported by the
' main code (frmCheck370), which calls nothing of it; the translations go through GTranslator.
Namespace GUI

    Public NotInheritable Class GUITranslation
        Private Sub New()
        End Sub
    End Class

End Namespace

' Stand-in for the GUI library's form helpers (not the real library): the window caption and the
' status bar of a main window.
Namespace GUI

    Public Class GForm

        Public Frm As Form

        ' Caption: application title - company - user [- text].
        Public Sub Title(ByVal application As GPLApplication.ApplicationEnum, ByVal company As String, ByVal user As String, ByVal text As String)
            Dim caption As String = GGUI.ApplicationTitle(application) & " - " & company & " - " & user
            If text <> "" Then caption &= " - " & text
            Frm.Text = caption
        End Sub

    End Class

    Public Class GStatusBar

        Public Sub New(ByVal bar As StatusBar)
            bar.Text = ""
        End Sub

    End Class

End Namespace

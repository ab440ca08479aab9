' Stand-in for the GPLApplication library (not the real library): the titles and icons of the
' back office's applications.
Namespace GPLApplication

    Public Enum ApplicationEnum
        TicketOfficeManager = 1
        AnagraficheTessere = 2
        EDta = 3
    End Enum

    Public Class GGPLApplication
        Private ReadOnly mTitles As New Dictionary(Of ApplicationEnum, String)

        ' Loads the title of each application.
        Public Function Init() As Boolean
            mTitles(ApplicationEnum.TicketOfficeManager) = "Ticket office manager"
            mTitles(ApplicationEnum.AnagraficheTessere) = "Card holders"
            mTitles(ApplicationEnum.EDta) = "Web sales link (DTA)"
            Return True
        End Function

        Public Function GetApplicationTitle(ByVal application As ApplicationEnum) As String
            Dim title As String = Nothing
            If mTitles.TryGetValue(application, title) Then Return title
            Return application.ToString()
        End Function

        ' The applications' own icons are not here: the system's application icon stands in.
        Public Function GetApplicationIcon(ByVal application As ApplicationEnum) As Icon
            Return SystemIcons.Application
        End Function
    End Class

    ' Holds nothing the files call; it exists for "Imports GPLApplication.GPLApplication".
    Public NotInheritable Class GPLApplication
        Private Sub New()
        End Sub
    End Class

End Namespace

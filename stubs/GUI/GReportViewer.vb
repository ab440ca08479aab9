' Stand-in for the GUI library's report viewer (not the real library): the report engine stand-in
' writes the report to a text file, which is opened (screen) or sent to the printer.
Imports System.Diagnostics
Imports System.IO

Namespace GUI

    Public Class GReportViewer
        Inherits Form

        Public Enum DestinationEnum
            EScreen = 0
            EPrinter = 1
        End Enum

        Private ReadOnly Report As CrystalDecisions.CrystalReports.Engine.ReportClass

        Public Sub New(ByVal report As CrystalDecisions.CrystalReports.Engine.ReportClass)
            Me.Report = report
            Name = "GReportViewer"
        End Sub

        ' Writes the report to <home>\Log\Reports\<report>.txt and opens it, or prints it (Windows);
        ' a failure is shown to the user.
        Public Sub Print(ByVal destination As DestinationEnum, ByVal printerSettings As Object)
            Try
                Dim folder As String = GBasic.GHome.PathOf("Log", "Reports")
                Directory.CreateDirectory(folder)
                Dim fileName As String = Path.Combine(folder, Report.GetType().Name & ".txt")
                Report.ExportToText(fileName)

                If destination = DestinationEnum.EPrinter AndAlso Environment.OSVersion.Platform = PlatformID.Win32NT Then
                    Dim info As New ProcessStartInfo(fileName)
                    info.Verb = "print"
                    info.UseShellExecute = True
                    Process.Start(info)
                Else
                    GBasicCS.Tool.ShowTextFileInBrowser(fileName)
                End If
            Catch ex As Exception
                GErrorMessage.DisplaySingleMessage(ex.Message)
            End Try
        End Sub

        ' The icon as the bytes of a PNG picture, for a report's image field.
        Public Shared Function GetReportIcon(ByVal icon As Icon) As Byte()
            Using picture As Bitmap = icon.ToBitmap(), stream As New MemoryStream
                picture.Save(stream, Imaging.ImageFormat.Png)
                Return stream.ToArray()
            End Using
        End Function

    End Class

End Namespace

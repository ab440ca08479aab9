' Stand-in for the GBasicCS library (not the real library): the global exception handler, a trace
' source per module, and small tools (open a file with the system's viewer, bitmap from bytes).
Imports System.Diagnostics
Imports System.IO
Imports System.Threading

Namespace GBasicCS

    Public Class HandleException
        ' Unhandled exceptions of the UI thread and of other threads are shown to the user.
        Public Shared Sub ActivateExceptionHandler()
            Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException)
            AddHandler Application.ThreadException, AddressOf OnThreadException
            AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf OnUnhandledException
        End Sub

        Private Shared Sub OnThreadException(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs)
            Show(e.Exception)
        End Sub

        Private Shared Sub OnUnhandledException(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
            Show(TryCast(e.ExceptionObject, Exception))
        End Sub

        Private Shared Sub Show(ByVal ex As Exception)
            Dim text As String = If(ex Is Nothing, "Unknown error", ex.ToString())
            Console.Error.WriteLine(text)
            MessageBox.Show(text, "Unhandled error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub
    End Class

    Public Enum TraceSourceEnum
        EGTSGuiDTA = 1
    End Enum

    ' Writes to the System.Diagnostics trace source named after the module, and to the file
    ' <home>\Log\<module>.log (the file is made at the first line written).
    Public Class GTrace
        Private ReadOnly mSource As TraceSource

        Public Sub New(ByVal source As TraceSourceEnum)
            mSource = New TraceSource(source.ToString(), SourceLevels.All)
            Dim home As String = GBasic.GHome.Folder
            If Not String.IsNullOrEmpty(home) Then
                mSource.Listeners.Add(New TextWriterTraceListener(home.TrimEnd("\"c, "/"c) & "\Log\" & source.ToString() & ".log"))
            End If
        End Sub

        ' level: 1 = error, 2 = warning, 3 = information, higher = verbose.
        Public Sub Print(ByVal level As Integer, ByVal format As String, ByVal ParamArray args() As Object)
            Dim kind As TraceEventType
            Select Case level
                Case Is <= 1 : kind = TraceEventType.Error
                Case 2 : kind = TraceEventType.Warning
                Case 3 : kind = TraceEventType.Information
                Case Else : kind = TraceEventType.Verbose
            End Select
            mSource.TraceEvent(kind, level, format, args)
            mSource.Flush()
        End Sub
    End Class

    Public Class Tool
        ' Opens the file with the system's viewer: Process.Start with the file on Windows, xdg-open
        ' elsewhere ("\" becomes "/"); an xdg-open that soon ends in failure (no viewer found) raises the error.
        Public Shared Sub ShowTextFileInBrowser(ByVal path As String)
            If Environment.OSVersion.Platform = PlatformID.Win32NT Then
                Process.Start(path)
                Return
            End If
            Dim viewer As Process
            Try
                viewer = Process.Start("xdg-open", """" & path.Replace("\"c, "/"c) & """")
            Catch ex As ComponentModel.Win32Exception
                Throw New InvalidOperationException("Cannot open " & path & ": xdg-open not available (" & ex.Message & ")", ex)
            End Try
            If viewer.WaitForExit(3000) AndAlso viewer.ExitCode <> 0 Then
                Throw New InvalidOperationException("Cannot open " & path & ": no viewer found (xdg-open exit code " & viewer.ExitCode & ")")
            End If
        End Sub

        Public Shared Function BitmapFromByteArray(ByVal bytes() As Byte) As Bitmap
            Using stream As New MemoryStream(bytes)
                Return New Bitmap(Image.FromStream(stream))
            End Using
        End Function
    End Class

End Namespace

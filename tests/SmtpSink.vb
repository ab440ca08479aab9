Imports System.IO
Imports System.Net
Imports System.Net.Sockets

' A one-message SMTP server on a free loopback port, for the report mail of the automatic runs, and
' the program started with a command line on the tests' home.
Public Class SmtpSink
    Implements IDisposable

    Private ReadOnly listener As New TcpListener(IPAddress.Loopback, 0)
    Private ReadOnly receiver As Threading.Thread
    Private received As String

    Public Sub New()
        listener.Start()
        receiver = New Threading.Thread(Sub()
                                            Try
                                                received = ReceiveMail(listener)
                                            Catch ex As Exception
                                            End Try
                                        End Sub) With {.IsBackground = True}
        receiver.Start()
    End Sub

    Public ReadOnly Property Port As Integer
        Get
            Return CType(listener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    ' The commands and message the sink got, Nothing when none came within the time.
    Public Function Mail(Optional ByVal waitMs As Integer = 5000) As String
        receiver.Join(waitMs)
        Return received
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        listener.Stop()
    End Sub

    ' Answers the dialogue and returns the commands and message it got.
    Private Shared Function ReceiveMail(ByVal listener As TcpListener) As String
        Using client As TcpClient = listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
            Dim reader As New StreamReader(stream), writer As New StreamWriter(stream) With {.AutoFlush = True, .NewLine = vbCrLf}
            Dim got As New Text.StringBuilder
            writer.WriteLine("220 sink")
            Do
                Dim line As String = reader.ReadLine()
                If line Is Nothing Then Exit Do
                got.AppendLine(line)
                If line.ToUpperInvariant() = "DATA" Then
                    writer.WriteLine("354 go on")
                    Do
                        line = reader.ReadLine()
                        If line Is Nothing OrElse line = "." Then Exit Do
                        got.AppendLine(line)
                    Loop
                    writer.WriteLine("250 kept")
                ElseIf line.ToUpperInvariant() = "QUIT" Then
                    writer.WriteLine("221 bye")
                    Exit Do
                Else
                    writer.WriteLine("250 ok")
                End If
            Loop
            Return got.ToString()
        End Using
    End Function

    ' The program started with this command line, on the tests' home.
    Public Shared Sub StartProgram(ByVal commandLine As String)
        Dim start As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "GUIDta.exe") & """ " & commandLine) With {.UseShellExecute = False}
        start.EnvironmentVariables("GUIDTA_HOME") = TestHome.Folder
        start.EnvironmentVariables("MONO_IOMAP") = "all"
        Using program As Process = Process.Start(start)
            Assert.True(program.WaitForExit(60000))
        End Using
    End Sub

End Class

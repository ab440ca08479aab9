' Stand-in for the GBasic library's log file (not the real library): a text file that each Log call
' opens, appends to and closes, so that other readers and writers of the file are never locked out.
Imports System.IO

Namespace GBasic

    Public Class GLogFile
        Private mPath As String = ""

        Public ReadOnly Property FileName As String
            Get
                Return mPath
            End Get
        End Property

        ' A bare file name lies in GLocalPath\Log; missing folders are created.
        Public Function Init(ByVal path As String) As Boolean
            If path.IndexOf("\"c) < 0 AndAlso path.IndexOf("/"c) < 0 Then
                path = GHome.Folder.TrimEnd("\"c, "/"c) & "\Log\" & path
            End If
            mPath = path
            Try
                Directory.CreateDirectory(IO.Path.GetDirectoryName(mPath))
                Return True
            Catch ex As Exception
                GError.Current.InitWithString(ex.Message, GDeclaration.EErrorLevel.EError, "GLogFile", "Init", mPath)
                Return False
            End Try
        End Function

        ' Empties the file.
        Public Sub Reset()
            File.WriteAllText(mPath, "")
        End Sub

        ' withTime puts the date and time before the text; newLine ends the line.
        Public Sub Log(ByVal text As String, Optional ByVal withTime As Boolean = True, Optional ByVal newLine As Boolean = True)
            Dim line As String = If(withTime, Now.ToString("yyyy-MM-dd HH:mm:ss") & " ", "") & text & If(newLine, Environment.NewLine, "")
            Using writer As New StreamWriter(New FileStream(mPath, FileMode.Append, FileAccess.Write, FileShare.ReadWrite))
                writer.Write(line)
            End Using
        End Sub

        ' Each Log call already closed the file: nothing stays open to close here.
        Public Sub CloseLog()
        End Sub

        Public Function GetText(ByRef text As String) As Boolean
            If Not File.Exists(mPath) Then Return False
            text = File.ReadAllText(mPath)
            Return True
        End Function
    End Class

End Namespace

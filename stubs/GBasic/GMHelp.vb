' Stand-in for the GBasic library's help viewer (not the real library): opens the help file with the
' system's viewer.
Imports System.IO

Namespace GBasic

    Public Class GMHelp
        Public Property FileName As String = ""

        ' The owner window handle is not needed to open the file with its viewer.
        Public Function Display(ByVal ownerHandle As Integer) As Boolean
            If FileName = "" OrElse Not File.Exists(FileName) Then
                GError.Current.InitWithString("Help file not found: " & FileName, GDeclaration.EErrorLevel.EError, "GMHelp", "Display", FileName)
                MsgBox(GError.Current.ToString(), MsgBoxStyle.Exclamation)
                Return False
            End If
            Try
                GBasicCS.Tool.ShowTextFileInBrowser(FileName)
                Return True
            Catch ex As Exception
                GError.Current.InitWithString(ex.Message, GDeclaration.EErrorLevel.EError, "GMHelp", "Display")
                MsgBox(GError.Current.ToString(), MsgBoxStyle.Exclamation)
                Return False
            End Try
        End Function
    End Class

End Namespace

' Stand-in for the GUI library's translator (not the real library): reads the GUI's own catalogue,
' a plain text file "group;number;text" (Message\GMGUI.txt under the home folder).
Imports System.IO

Namespace GUI

    Public Class GTranslator

        ' Groups of the GUI catalogue.
        Friend Const GROUP_GLOBAL As Integer = 1
        Friend Const GROUP_MESSAGEBOX As Integer = 2
        Friend Const GROUP_CAPTION As Integer = 3
        Friend Const GROUP_FORM As Integer = 4

        Private Shared ReadOnly Texts As New Dictionary(Of String, String)

        ' Reads the catalogue file; False (with the error set) when it cannot be read.
        Friend Shared Function Load(ByVal fileName As String) As Boolean
            Try
                Texts.Clear()
                For Each line As String In File.ReadAllLines(fileName)
                    Dim parts() As String = line.Split(New Char() {";"c}, 3)
                    If parts.Length = 3 Then Texts(parts(0).Trim() & ";" & parts(1).Trim()) = parts(2)
                Next
                Return True
            Catch ex As Exception
                GBasic.GError.Current.InitWithString("GUI catalogue not readable: " & fileName, GBasic.GDeclaration.EErrorLevel.EError, "GTranslator", "Load", ex.Message)
                Return False
            End Try
        End Function

        ' The text of (group, number), or "group;number" when the catalogue lacks it.
        Friend Shared Function Text(ByVal group As Integer, ByVal number As Integer) As String
            Dim key As String = group & ";" & number
            Dim found As String = Nothing
            If Texts.TryGetValue(key, found) Then Return found
            Return key
        End Function

        Public Function GetGlobalMessage(ByVal message As GDeclaration.EGGUIDglobalMessages) As String
            Return Text(GROUP_GLOBAL, CInt(message))
        End Function

        ' The text for a caption: without its accelerator ("&&" stays a single "&", a lone "&" goes)
        ' and without the colon of a label ("Code :" gives "Code").
        Public Function GetCleanMessage(ByVal message As String) As String
            Return message.Replace("&&", ChrW(0)).Replace("&", "").Replace(ChrW(0), "&").TrimEnd(" "c, ":"c)
        End Function

    End Class

End Namespace

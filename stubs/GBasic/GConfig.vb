' Stand-in for the GBasic library's INI file access (not the real library): reads and writes a real
' INI file ([Section] lines, Key=Value lines, ";" comments).
Imports System.IO

Namespace GBasic

    Public Class GConfig
        Private mPath As String = ""

        ' The file need not exist yet: a write creates it.
        Public Function Init(ByVal path As String) As Boolean
            mPath = path
            Return File.Exists(path)
        End Function

        Private Function ReadLines() As List(Of String)
            If File.Exists(mPath) Then Return New List(Of String)(File.ReadAllLines(mPath))
            Return New List(Of String)
        End Function

        Private Shared Function IsSection(ByVal line As String, ByVal section As String) As Boolean
            Dim t As String = line.Trim()
            Return t.StartsWith("[") AndAlso t.EndsWith("]") AndAlso String.Equals(t.Substring(1, t.Length - 2).Trim(), section, StringComparison.OrdinalIgnoreCase)
        End Function

        Private Shared Function KeyOf(ByVal line As String) As String
            Dim t As String = line.Trim()
            If t.StartsWith(";") OrElse t.IndexOf("="c) < 0 Then Return Nothing
            Return t.Substring(0, t.IndexOf("="c)).Trim()
        End Function

        ' True with the key's value; False with the default when the section or key is missing.
        ' With errorIfMissing, a missing key is also left in the shared error.
        Public Function ReadString(ByVal section As String, ByVal key As String, ByVal defaultValue As String, ByRef value As String, ByVal errorIfMissing As Boolean) As Boolean
            Dim inSection As Boolean = False
            For Each line As String In ReadLines()
                If line.Trim().StartsWith("[") Then
                    inSection = IsSection(line, section)
                ElseIf inSection AndAlso String.Equals(KeyOf(line), key, StringComparison.OrdinalIgnoreCase) Then
                    value = line.Substring(line.IndexOf("="c) + 1).Trim()
                    Return True
                End If
            Next
            value = defaultValue
            If errorIfMissing Then GError.Current.InitWithString("Key [" & section & "] " & key & " not found", GDeclaration.EErrorLevel.EError, "GConfig", "ReadString", mPath)
            Return False
        End Function

        ' Replaces the key's line, or adds the key (and the section) when missing.
        Public Function WriteString(ByVal section As String, ByVal key As String, ByVal value As String) As Boolean
            Dim lines As List(Of String) = ReadLines()
            Dim sectionLine As Integer = -1
            Dim insertAt As Integer = -1
            For i As Integer = 0 To lines.Count - 1
                If lines(i).Trim().StartsWith("[") Then
                    If sectionLine >= 0 Then Exit For
                    If IsSection(lines(i), section) Then sectionLine = i : insertAt = i + 1
                ElseIf sectionLine >= 0 Then
                    If String.Equals(KeyOf(lines(i)), key, StringComparison.OrdinalIgnoreCase) Then
                        lines(i) = key & "=" & value
                        insertAt = -1
                        Exit For
                    End If
                    If lines(i).Trim() <> "" Then insertAt = i + 1
                End If
            Next
            If sectionLine < 0 Then
                If lines.Count > 0 AndAlso lines(lines.Count - 1).Trim() <> "" Then lines.Add("")
                lines.Add("[" & section & "]")
                lines.Add(key & "=" & value)
            ElseIf insertAt >= 0 Then
                lines.Insert(insertAt, key & "=" & value)
            End If
            Try
                Directory.CreateDirectory(Path.GetDirectoryName(mPath))
                File.WriteAllLines(mPath, lines)
                Return True
            Catch ex As Exception
                GError.Current.InitWithString(ex.Message, GDeclaration.EErrorLevel.EError, "GConfig", "WriteString", mPath)
                Return False
            End Try
        End Function
    End Class

End Namespace

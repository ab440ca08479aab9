' Stand-in for the GBasic library's message catalogue (not the real library): a plain text file with
' one "group;number;text" line per message, read from the path the caller gives.
Imports System.IO

Namespace GBasic

    Partial Public Class GMessage
        ' Message groups of the library's own modules, used as group numbers in the app catalogue.
        Public Enum EGSModules
            EGSmoduleMainFrame = 15
        End Enum
    End Class

    Public Class GMMessage
        Private ReadOnly mGroups As New Dictionary(Of Integer, SortedDictionary(Of Integer, String))
        Private mEnumGroup As Integer
        Private mEnumCodes As List(Of Integer)
        Private mEnumIndex As Integer

        Public Function Init(ByVal path As String) As Boolean
            mGroups.Clear()
            If Not File.Exists(path) Then
                GError.Current.InitWithString("Message catalogue not found: " & path, GDeclaration.EErrorLevel.ELError, "GMMessage", "Init", path)
                Return False
            End If
            For Each line As String In File.ReadAllLines(path, Text.Encoding.UTF8)
                Dim parts() As String = line.Split(New Char() {";"c}, 3)
                Dim group, code As Integer
                If parts.Length = 3 AndAlso Integer.TryParse(parts(0).Trim(), group) AndAlso Integer.TryParse(parts(1).Trim(), code) Then
                    If Not mGroups.ContainsKey(group) Then mGroups(group) = New SortedDictionary(Of Integer, String)
                    mGroups(group)(code) = parts(2)
                End If
            Next
            Return True
        End Function

        ' The text, or "" when the catalogue has no such message.
        Public Function FindMessage(ByVal group As Integer, ByVal code As Integer) As String
            Dim texts As SortedDictionary(Of Integer, String) = Nothing
            Dim text As String = Nothing
            If mGroups.TryGetValue(group, texts) AndAlso texts.TryGetValue(code, text) Then Return text
            Return ""
        End Function

        ' A new message object each call: callers change its text.
        Public Function FindMessageObject(ByVal group As Integer, ByVal code As Integer) As GMessage
            Return New GMessage With {.Code = code, .Message = FindMessage(group, code)}
        End Function

        ' Fills the message with the group's first message (lowest number); False for an empty group.
        Public Function FindFirstMessage(ByVal group As Integer, ByRef message As GMessage) As Boolean
            Dim texts As SortedDictionary(Of Integer, String) = Nothing
            mEnumGroup = group
            mEnumCodes = If(mGroups.TryGetValue(group, texts), New List(Of Integer)(texts.Keys), New List(Of Integer))
            mEnumIndex = -1
            Return FindNextMessage(message)
        End Function

        Public Function FindNextMessage(ByRef message As GMessage) As Boolean
            If mEnumCodes Is Nothing OrElse mEnumIndex + 1 >= mEnumCodes.Count Then Return False
            mEnumIndex += 1
            If message Is Nothing Then message = New GMessage
            message.Code = mEnumCodes(mEnumIndex)
            message.Message = mGroups(mEnumGroup)(mEnumCodes(mEnumIndex))
            Return True
        End Function
    End Class

    ' A list of messages added VB Collection style: Add(item, key, before, after).
    Public Class GCollectionGMessage
        Implements IEnumerable

        Private ReadOnly mItems As New Collection

        Public Sub Add(ByVal item As GMessage, Optional ByVal key As String = Nothing, Optional ByVal before As Object = Nothing, Optional ByVal after As Object = Nothing)
            mItems.Add(item, key, before, after)
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mItems.GetEnumerator()
        End Function
    End Class

End Namespace

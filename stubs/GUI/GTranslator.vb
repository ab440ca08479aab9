' Stand-in for the GUI library's translator (not the real library): reads the GUI's own catalogue,
' a plain text file "group;number;text" (Message\GMGUI.txt under the home folder) read by GBasic.GMMessage.

Namespace GUI

    Public Class GTranslator

        ' Groups of the GUI catalogue.
        Friend Const GROUP_GLOBAL As Integer = 1
        Friend Const GROUP_MESSAGEBOX As Integer = 2
        Friend Const GROUP_CAPTION As Integer = 3
        Friend Const GROUP_FORM As Integer = 4

        Private Shared ReadOnly Catalogue As New GBasic.GMMessage

        ' Reads the catalogue file; False (with the error set) when it cannot be read.
        Friend Shared Function Load(ByVal fileName As String) As Boolean
            Return Catalogue.Init(fileName)
        End Function

        ' The text of (group, number), or "group;number" when the catalogue lacks it.
        Friend Shared Function Text(ByVal group As Integer, ByVal number As Integer) As String
            Dim found As String = Catalogue.FindMessage(group, number)
            Return If(found <> "", found, group & ";" & number)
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

' Stand-in for the GXECombo control library (not the real library): a list of the messages of one
' group (Domain) of a message catalogue (DatabaseName), read with GBasic.GMMessage; BoundText is the
' message code of the selected entry.

Namespace GXECombo

    Public Class GECombo
        Inherits GXComboBox.GCodeComboBase

        Private mDatabaseName As String
        Private mDomain As String
        Private mEmptyAllowed As Boolean

        Public Sub New()
            VisibleText = False
        End Sub

        ' The catalogue language; the catalogue file given in DatabaseName holds one language.
        Public Property Language As String

        Public Property DatabaseName As String
            Get
                Return mDatabaseName
            End Get
            Set(ByVal value As String)
                mDatabaseName = value
                Fill()
            End Set
        End Property

        Public Property Domain As String
            Get
                Return mDomain
            End Get
            Set(ByVal value As String)
                mDomain = value
                Fill()
            End Set
        End Property

        ' Adds a blank first entry (code "").
        Public Property EmptyAllowed As Boolean
            Get
                Return mEmptyAllowed
            End Get
            Set(ByVal value As Boolean)
                mEmptyAllowed = value
                Fill()
            End Set
        End Property

        Public Property BoundText As String
            Get
                Return SelectedCode
            End Get
            Set(ByVal value As String)
                SelectCode(value, Nothing)
            End Set
        End Property

        Private Sub Fill()
            Dim list As New List(Of Entry)
            If mEmptyAllowed Then list.Add(New Entry With {.Code = "", .Label = "", .Suffix = ""})
            If Not String.IsNullOrEmpty(mDatabaseName) AndAlso Not String.IsNullOrEmpty(mDomain) Then
                Dim catalogue As New GBasic.GMMessage
                Dim message As New GBasic.GMessage
                If catalogue.Init(mDatabaseName) Then
                    Dim found As Boolean = catalogue.FindFirstMessage(CInt(mDomain), message)
                    While found
                        list.Add(New Entry With {.Code = CStr(message.Code), .Label = message.Message, .Suffix = ""})
                        found = catalogue.FindNextMessage(message)
                    End While
                End If
            End If
            FillEntries(list)
        End Sub

    End Class

End Namespace

' Stand-in for the GXComboBox control library (not the real library): a code box and a drop-down list
' of labels side by side. GComboBox is filled from a GBasic.GItemList; GCodeComboBase is shared with
' GXCombo.GCombo and GXECombo.GECombo.
Imports System.ComponentModel

Namespace GXComboBox

    ' A code box (TextProportion of the width, shown when VisibleText) beside a list of labels. Typing a
    ' code selects its entry; Text is the code of the selected entry.
    Public MustInherit Class GCodeComboBase
        Inherits UserControl
        Implements ISupportInitialize

        Protected Class Entry
            Public Code As String
            Public Suffix As String
            Public Label As String
            Public Item As Object
        End Class

        Private WithEvents mCode As New TextBox
        Private WithEvents mList As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
        Protected ReadOnly Entries As New List(Of Entry)
        Private mInitializing As Boolean
        Private mFilling As Boolean
        Private mTextProportion As Double = 0.25
        Private mVisibleText As Boolean = True
        Private mUpperLower As Boolean

        Public Event Change(ByVal sender As Object, ByVal e As EventArgs)

        Public Property Mask As String
        ' Enter moves to the next control, as Tab does.
        Public Property Tabul As Boolean

        Public Sub New()
            mCode.CharacterCasing = CharacterCasing.Upper
            Controls.Add(mCode)
            Controls.Add(mList)
            Height = mList.Height
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInitializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mInitializing = False
        End Sub

        ' Replaces the entries, keeping the selected code when it is still there.
        Protected Sub FillEntries(ByVal newEntries As IEnumerable(Of Entry))
            Dim code As String = SelectedCode
            mFilling = True
            Entries.Clear()
            Entries.AddRange(newEntries)
            mList.Items.Clear()
            For Each e As Entry In Entries
                mList.Items.Add(e.Label)
            Next
            mFilling = False
            SelectCode(code, Nothing)
        End Sub

        Protected ReadOnly Property SelectedEntry As Entry
            Get
                If mList.SelectedIndex < 0 OrElse mList.SelectedIndex >= Entries.Count Then Return Nothing
                Return Entries(mList.SelectedIndex)
            End Get
        End Property

        Protected ReadOnly Property SelectedCode As String
            Get
                Dim e As Entry = SelectedEntry
                Return If(e Is Nothing, "", e.Code)
            End Get
        End Property

        ' Selects the first entry with this code (and suffix when given); none when not found.
        Protected Function SelectCode(ByVal code As String, ByVal suffix As String) As Boolean
            Dim index As Integer = -1
            If code IsNot Nothing AndAlso code.Trim() <> "" Then
                index = Entries.FindIndex(Function(e) String.Equals(e.Code.Trim(), code.Trim(), StringComparison.OrdinalIgnoreCase) AndAlso
                                              (suffix Is Nothing OrElse String.Equals(If(e.Suffix, "").Trim(), suffix.Trim(), StringComparison.OrdinalIgnoreCase)))
            End If
            SelectedIndex = index
            Return index >= 0
        End Function

        Public Property SelectedIndex As Integer
            Get
                Return mList.SelectedIndex
            End Get
            Set(ByVal value As Integer)
                If value < mList.Items.Count Then mList.SelectedIndex = value
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return SelectedCode
            End Get
            Set(ByVal value As String)
                SelectCode(value, Nothing)
            End Set
        End Property

        Public Property GEnabled As Boolean
            Get
                Return Enabled
            End Get
            Set(ByVal value As Boolean)
                Enabled = value
            End Set
        End Property

        Public Property FontSize As Short
            Get
                Return CShort(Font.Size)
            End Get
            Set(ByVal value As Short)
                Font = New Font(Font.FontFamily, value, Font.Style)
                Height = mList.Height
            End Set
        End Property

        Public Property MaxLength As Short
            Get
                Return CShort(mCode.MaxLength)
            End Get
            Set(ByVal value As Short)
                mCode.MaxLength = If(value > 0, value, Short.MaxValue)
            End Set
        End Property

        ' False: codes are typed in upper case; True: as typed.
        Public Property UpperLower As Boolean
            Get
                Return mUpperLower
            End Get
            Set(ByVal value As Boolean)
                mUpperLower = value
                mCode.CharacterCasing = If(value, CharacterCasing.Normal, CharacterCasing.Upper)
            End Set
        End Property

        Public Property TextProportion As Double
            Get
                Return mTextProportion
            End Get
            Set(ByVal value As Double)
                mTextProportion = value
                PerformLayout()
            End Set
        End Property

        Public Property VisibleText As Boolean
            Get
                Return mVisibleText
            End Get
            Set(ByVal value As Boolean)
                mVisibleText = value
                PerformLayout()
            End Set
        End Property

        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim codeWidth As Integer = If(mVisibleText, CInt(Width * mTextProportion), 0)
            mCode.Visible = mVisibleText
            mCode.SetBounds(0, 0, Math.Max(codeWidth - 2, 0), mList.Height)
            mList.SetBounds(codeWidth, 0, Math.Max(Width - codeWidth, 0), mList.Height)
        End Sub

        Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
            If Tabul AndAlso keyData = Keys.Enter Then
                Parent.SelectNextControl(Me, True, True, True, True)
                Return True
            End If
            Return MyBase.ProcessDialogKey(keyData)
        End Function

        Private Sub mList_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mList.SelectedIndexChanged
            If mFilling Then Exit Sub
            If Not mCode.Focused Then mCode.Text = SelectedCode
            If Not mInitializing Then RaiseEvent Change(Me, EventArgs.Empty)
        End Sub

        Private Sub mCode_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mCode.TextChanged
            If mCode.Focused AndAlso mCode.Text <> SelectedCode Then SelectCode(mCode.Text, Nothing)
        End Sub

        Private Sub mCode_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles mCode.Leave
            mCode.Text = SelectedCode
        End Sub
    End Class

    ' Filled from an item list (code, company suffix, label).
    Public Class GComboBox
        Inherits GCodeComboBase

        Public Sub SetItemList(ByVal list As GBasic.GItemList)
            FillEntries(list.Select(Function(item) New Entry With {.Code = item.Code, .Suffix = item.Suffix, .Item = item,
                                        .Label = item.Label & If(list.ShowSuffix AndAlso item.Suffix <> "", " (" & item.Suffix & ")", "")}).ToList())
            VisibleText = VisibleText AndAlso list.ShowCode
        End Sub

        Public Property SelectedItem As Object
            Get
                Dim e As Entry = SelectedEntry
                Return If(e Is Nothing, Nothing, e.Item)
            End Get
            Set(ByVal value As Object)
                SelectedIndex = Entries.FindIndex(Function(e) e.Item Is value AndAlso value IsNot Nothing)
            End Set
        End Property

        Public Function GetSelectedCode() As String
            Return SelectedCode
        End Function

        Public Function GetSelectedSuffix() As String
            Dim e As Entry = SelectedEntry
            Return If(e Is Nothing, "", e.Suffix)
        End Function

        Public Function SelectItemByCode(ByVal code As String) As Boolean
            Return SelectCode(code, Nothing)
        End Function

        Public Function SelectItemByCodeAndSuffix(ByVal code As String, ByVal suffix As String) As Boolean
            Return SelectCode(code, If(suffix, ""))
        End Function
    End Class

End Namespace

' Stand-in for the GUI library's grid helper (not the real library): runs the list's SQL through the
' database stand-in (GData.GDatabase.GetTable), binds the rows to its C1 grid and keeps the selected bookmarks.

Namespace GUI

    Public Class GTDBGrid

        Private mList As C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Private mRowCount As Integer = -1
        Private mMultipleSelect As Boolean = True
        Private mExtendColumn As Integer = -1

        ' The SQL of the list.
        Public Property Req As String

        Public Property List As C1.Win.C1TrueDBGrid.C1TrueDBGrid
            Get
                Return mList
            End Get
            Set(ByVal value As C1.Win.C1TrueDBGrid.C1TrueDBGrid)
                mList = value
                mList.MultiSelect = If(mMultipleSelect, C1.Win.C1TrueDBGrid.MultiSelectEnum.Simple, C1.Win.C1TrueDBGrid.MultiSelectEnum.None)
            End Set
        End Property

        Public Property MultipleSelect As Boolean
            Get
                Return mMultipleSelect
            End Get
            Set(ByVal value As Boolean)
                mMultipleSelect = value
                If mList IsNot Nothing Then mList.MultiSelect = If(value, C1.Win.C1TrueDBGrid.MultiSelectEnum.Simple, C1.Win.C1TrueDBGrid.MultiSelectEnum.None)
            End Set
        End Property

        ' Loads Req into List. extendColumn: the column that takes the width left over (the last one
        ' when past the end). widthRatio is kept for the callers' shape; the grid sizes itself.
        ' The one query path of the stand-in serves every connection name (dsn).
        Public Sub Init(ByVal dsn As String, ByVal extendColumn As Integer, ByVal widthRatio As Double)
            mExtendColumn = extendColumn
            ' A list shows its query; its cells are not edited.
            mList.AllowUpdate = False
            Refresh()
        End Sub

        ' Runs Req again and rebinds the rows (the grid starts with an empty selection).
        Public Sub Refresh()
            mList.DataSource = GData.GDatabase.GetTable(Req)
            mRowCount = -1
            If mExtendColumn >= 0 AndAlso mList.Columns.Count > 0 Then
                Dim extend As Integer = Math.Min(mExtendColumn, mList.Columns.Count - 1)
                For i As Integer = 0 To mList.Columns.Count - 1
                    mList.Columns(i).AutoSizeMode = If(i = extend, DataGridViewAutoSizeColumnMode.Fill, DataGridViewAutoSizeColumnMode.NotSet)
                Next
            End If
        End Sub

        ' The bookmarks of the selected rows of List.
        Public ReadOnly Property SelBookmarks As GSelBookmarks
            Get
                Return New GSelBookmarks(mList)
            End Get
        End Property

        ' Number of rows of the list; a value set here is used until the next Refresh.
        Public Property RowCount As Integer
            Get
                Return If(mRowCount >= 0, mRowCount, mList.Rows.Count)
            End Get
            Set(ByVal value As Integer)
                mRowCount = value
            End Set
        End Property

        Public Sub SelectAllRows()
            For i As Integer = 0 To Math.Min(RowCount, mList.Rows.Count) - 1
                mList.Rows(i).Selected = True
            Next
        End Sub

        ' The house look of a list: header in bold, thin selection colours; alternate rows shaded when asked.
        Public Shared Sub SetStandardStyle(ByVal grid As C1.Win.C1TrueDBGrid.C1TrueDBGrid, ByVal alternateRows As Boolean)
            grid.ColumnHeadersDefaultCellStyle.Font = New Font(grid.Font, FontStyle.Bold)
            grid.DefaultCellStyle.SelectionBackColor = SystemColors.Highlight
            grid.DefaultCellStyle.SelectionForeColor = SystemColors.HighlightText
            grid.BackgroundColor = SystemColors.Window
            If alternateRows Then grid.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(240, 240, 240)
        End Sub

    End Class

    ' The selected rows of a grid as bookmarks (ascending); Add selects a row. Add takes the optional
    ' key/before/after arguments of a VB Collection, which a selection does not use.
    Public Class GSelBookmarks
        Implements IEnumerable

        Private ReadOnly mGrid As C1.Win.C1TrueDBGrid.C1TrueDBGrid

        Public Sub New(ByVal grid As C1.Win.C1TrueDBGrid.C1TrueDBGrid)
            mGrid = grid
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mGrid.SelectedRows.Count
            End Get
        End Property

        Public Sub Add(ByVal bookmark As Object, Optional ByVal key As Object = Nothing, Optional ByVal before As Object = Nothing, Optional ByVal after As Object = Nothing)
            Dim row As Integer = CInt(bookmark)
            If row >= 0 AndAlso row < mGrid.Rows.Count Then mGrid.Rows(row).Selected = True
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mGrid.SelectedRows.Cast(Of DataGridViewRow)().Select(Function(r) r.Index).OrderBy(Function(i) i).ToList().GetEnumerator()
        End Function

    End Class

End Namespace

' Stand-in for the C1 True DBGrid controls (not the real library): a DataGridView-based grid and
' dropdown with the members, styles and events the forms call. Columns are created on first use
' by index and bound by DataField when a data source is set; the PropBag layout is kept as text.

Namespace C1.Win.C1TrueDBGrid

    Public Enum MarqueeEnum
        NoMarquee
        FloatingEditor
        HighlightRow
    End Enum

    Public Enum MultiSelectEnum
        None
        Simple
    End Enum

    Public Enum AlignHorzEnum
        General
        Near
        Center
        Far
    End Enum

    Public Enum AlignVertEnum
        Top
        Center
        Bottom
    End Enum

    Public Enum SortDirEnum
        None
        Ascending
        Descending
    End Enum

    Public Enum RowSizingEnum
        None
        AllRows
    End Enum

    Public Enum LineStyleEnum
        None
        [Single]
    End Enum

    Public Enum FlatModeEnum
        Standard
        Flat
    End Enum

    Public Class RowColChangeEventArgs
        Inherits EventArgs
    End Class

    Public Class CancelEventArgs
        Inherits EventArgs
        ''' <summary>
        ''' Cancel is never read after SelChange is raised, so setting it leaves the selection as
        ''' the grid made it, unlike C1 True DBGrid, where it cancels the selection change.
        ''' </summary>
        Public Cancel As Boolean
    End Class

    Public Class ColEventArgs
        Inherits EventArgs
        Public ReadOnly ColIndex As Integer
        Public Sub New(ByVal colIndex As Integer)
            Me.ColIndex = colIndex
        End Sub
    End Class

    Public Class FetchCellStyleEventArgs
        Inherits EventArgs
        Public ReadOnly Col As Integer
        Public ReadOnly Row As Integer
        ''' <summary>
        ''' Only the fore and back colours that a FetchCellStyle or FetchRowStyle handler sets on
        ''' this style reach the cell (through CopyColorsTo). Its font, alignment and wrap are
        ''' dropped in this stub, unlike C1 True DBGrid, which applies them.
        ''' </summary>
        Public ReadOnly CellStyle As New Style
        Public Sub New(ByVal col As Integer, ByVal row As Integer)
            Me.Col = col
            Me.Row = row
        End Sub
    End Class

    Public Class FetchRowStyleEventArgs
        Inherits EventArgs
        Public ReadOnly Row As Integer
        Public ReadOnly CellStyle As New Style
        Public Sub New(ByVal row As Integer)
            Me.Row = row
        End Sub
    End Class

    ' A style; when it belongs to a column, header or grid, each change is written to that cell style.
    Public Class Style
        Private mForeColor As Color = Color.Empty
        Private mBackColor As Color = Color.Empty
        Private mFont As Font
        Private mHorizontal As AlignHorzEnum = AlignHorzEnum.General
        Private mVertical As AlignVertEnum = AlignVertEnum.Center
        Private mWrapText As Boolean
        Friend Target As DataGridViewCellStyle
        Friend Highlight As Boolean
        Friend Changed As Action

        Public Property ForeColor As Color
            Get
                Return mForeColor
            End Get
            Set(ByVal value As Color)
                mForeColor = value
                Apply()
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return mBackColor
            End Get
            Set(ByVal value As Color)
                mBackColor = value
                Apply()
            End Set
        End Property

        Public Property Font As Font
            Get
                Return mFont
            End Get
            Set(ByVal value As Font)
                mFont = value
                Apply()
            End Set
        End Property

        Public Property HorizontalAlignment As AlignHorzEnum
            Get
                Return mHorizontal
            End Get
            Set(ByVal value As AlignHorzEnum)
                mHorizontal = value
                Apply()
            End Set
        End Property

        Public Property VerticalAlignment As AlignVertEnum
            Get
                Return mVertical
            End Get
            Set(ByVal value As AlignVertEnum)
                mVertical = value
                Apply()
            End Set
        End Property

        Public Property WrapText As Boolean
            Get
                Return mWrapText
            End Get
            Set(ByVal value As Boolean)
                mWrapText = value
                Apply()
            End Set
        End Property

        Friend ReadOnly Property Alignment As DataGridViewContentAlignment
            Get
                Dim h As Integer = If(mHorizontal = AlignHorzEnum.Center, 1, If(mHorizontal = AlignHorzEnum.Far, 2, 0))
                Dim v As Integer = If(mVertical = AlignVertEnum.Top, 0, If(mVertical = AlignVertEnum.Bottom, 2, 1))
                Return CType(1 << (v * 4 + h), DataGridViewContentAlignment)
            End Get
        End Property

        ' Writes the colours that were set onto a cell style.
        Friend Sub CopyColorsTo(ByVal cellStyle As DataGridViewCellStyle)
            If Not mForeColor.IsEmpty Then cellStyle.ForeColor = mForeColor : cellStyle.SelectionForeColor = mForeColor
            If Not mBackColor.IsEmpty Then cellStyle.BackColor = mBackColor
        End Sub

        Private Sub Apply()
            If Target IsNot Nothing Then
                If Highlight Then
                    If Not mForeColor.IsEmpty Then Target.SelectionForeColor = mForeColor
                    If Not mBackColor.IsEmpty Then Target.SelectionBackColor = mBackColor
                Else
                    If Not mForeColor.IsEmpty Then Target.ForeColor = mForeColor
                    If Not mBackColor.IsEmpty Then Target.BackColor = mBackColor
                    If mHorizontal <> AlignHorzEnum.General Then Target.Alignment = Alignment
                End If
                If mFont IsNot Nothing Then Target.Font = mFont
                If mWrapText Then Target.WrapMode = DataGridViewTriState.True
            End If
            If Changed IsNot Nothing Then Changed()
        End Sub
    End Class

    Public Class ValueItem
        Public Property Value As Object
        Public Property DisplayValue As Object
    End Class

    Public Class ValueItemCollection
        Inherits List(Of ValueItem)
    End Class

    ' Value translation of a column: with Translate on, a cell whose text equals an item's Value shows its DisplayValue.
    Public Class ValueItems
        Public Property Translate As Boolean
        Public ReadOnly Property Values As New ValueItemCollection

        Friend Function Find(ByVal text As String) As ValueItem
            For Each item As ValueItem In Values
                If Convert.ToString(item.Value) = text Then Return item
            Next
            Return Nothing
        End Function
    End Class

    Public Class PreviewInfo
        Public Property Location As Point
        Public Property Size As Size
        Public Property ZoomFactor As Double
    End Class

    Public Class PrintInfo
        Public Property PageSettings As System.Drawing.Printing.PageSettings
    End Class

    Public Class GridLines
        Public Property Color As Color
        Public Property Style As LineStyleEnum
    End Class

    ' A data column: caption, data field, value items and the text of its cells.
    Public Class C1DataColumn
        Inherits DataGridViewTextBoxColumn

        Private mDisplay As C1DisplayColumn
        Private mFooterText As String = ""
        Private mNumberFormat As String = ""

        Public Sub New()
            SortMode = DataGridViewColumnSortMode.NotSortable
        End Sub

        Public Property Caption As String
            Get
                Return HeaderText
            End Get
            Set(ByVal value As String)
                HeaderText = value
            End Set
        End Property

        Public Property DataField As String
            Get
                Return DataPropertyName
            End Get
            Set(ByVal value As String)
                If value = DataPropertyName Then Exit Property
                DataPropertyName = value
                Dim grid As C1TrueDBGrid = TryCast(DataGridView, C1TrueDBGrid)
                If grid IsNot Nothing Then grid.Rebind()
            End Set
        End Property

        Public ReadOnly Property ValueItems As New ValueItems
        Public Property FilterText As String = ""
        Public Property SortDirection As SortDirEnum
        Private mDropDown As C1TrueDBDropdown

        ' A filter-bar list of the dropdown's rows for this column.
        Public Property DropDown As C1TrueDBDropdown
            Get
                Return mDropDown
            End Get
            Set(ByVal value As C1TrueDBDropdown)
                ' The dropdown serves here only as the filter-bar list: picking an entry moves the
                ' dropdown's Bookmark and writes nothing into the grid's cells. C1 True DBGrid
                ' instead opens the dropdown from the cell and stores the picked value there.
                mDropDown = value
                If DataGridView IsNot Nothing Then CType(DataGridView, C1TrueDBGrid).LayoutFilterBar()
            End Set
        End Property

        Public Property FooterText As String
            Get
                Return mFooterText
            End Get
            Set(ByVal value As String)
                mFooterText = value
                If DataGridView IsNot Nothing Then CType(DataGridView, C1TrueDBGrid).InvalidateFooter()
            End Set
        End Property

        Public Property NumberFormat As String
            Get
                Return mNumberFormat
            End Get
            Set(ByVal value As String)
                mNumberFormat = value
                DefaultCellStyle.Format = value
            End Set
        End Property

        Friend ReadOnly Property Display As C1DisplayColumn
            Get
                If mDisplay Is Nothing Then mDisplay = New C1DisplayColumn(Me)
                Return mDisplay
            End Get
        End Property

        ' Raw value of the column in the given row (bookmark); Nothing outside the rows.
        Public Function CellValue(ByVal row As Integer) As Object
            If DataGridView Is Nothing OrElse row < 0 OrElse row >= DataGridView.Rows.Count Then Return Nothing
            Return DataGridView.Rows(row).Cells(Index).Value
        End Function

        ' Shown text of the column in the given row: translated by the value items, else formatted.
        Public Function CellText(ByVal row As Integer) As String
            Return FormatValue(CellValue(row))
        End Function

        ' Shown text of the current row.
        Public ReadOnly Property Text As String
            Get
                Return CellText(CType(DataGridView, C1TrueDBGrid).Bookmark)
            End Get
        End Property

        ' Value of the current row.
        Public ReadOnly Property Value As Object
            Get
                Return CellValue(CType(DataGridView, C1TrueDBGrid).Bookmark)
            End Get
        End Property

        Friend Function Translated(ByVal value As Object, ByRef text As String) As Boolean
            If Not ValueItems.Translate Then Return False
            Dim item As ValueItem = ValueItems.Find(If(value Is Nothing OrElse value Is DBNull.Value, "", Convert.ToString(value)))
            If item Is Nothing Then Return False
            text = Convert.ToString(item.DisplayValue)
            Return True
        End Function

        Friend Function FormatValue(ByVal value As Object) As String
            Dim text As String = ""
            If Translated(value, text) Then Return text
            If value Is Nothing OrElse value Is DBNull.Value Then Return ""
            If mNumberFormat <> "" AndAlso TypeOf value Is IFormattable Then Return CType(value, IFormattable).ToString(mNumberFormat, Nothing)
            Return Convert.ToString(value)
        End Function
    End Class

    ' The display side of a column in a split: width, visibility, alignment styles, buttons.
    Public Class C1DisplayColumn
        Private ReadOnly mColumn As C1DataColumn
        Public ReadOnly Property Style As New Global.C1.Win.C1TrueDBGrid.Style
        Public ReadOnly Property HeadingStyle As New Global.C1.Win.C1TrueDBGrid.Style
        Public ReadOnly Property FooterStyle As New Global.C1.Win.C1TrueDBGrid.Style
        Public Property FetchStyle As Boolean
        ''' <summary>
        ''' Button, ButtonAlways, ButtonText, ButtonHeader and FilterButton are only stored: this
        ''' stub draws no cell button and raises no button event, unlike C1 True DBGrid.
        ''' </summary>
        Public Property FilterButton As Boolean
        Public Property ButtonAlways As Boolean
        Public Property Button As Boolean
        Public Property ButtonText As Boolean
        Public Property ButtonHeader As Boolean

        Friend Sub New(ByVal column As C1DataColumn)
            mColumn = column
            Style.Target = column.DefaultCellStyle
            HeadingStyle.Target = column.HeaderCell.Style
            FooterStyle.Changed = Sub()
                                      If mColumn.DataGridView IsNot Nothing Then CType(mColumn.DataGridView, C1TrueDBGrid).InvalidateFooter()
                                  End Sub
        End Sub

        Public Property Width As Integer
            Get
                Return mColumn.Width
            End Get
            Set(ByVal value As Integer)
                ' A DataGridView column is at least 2 pixels wide.
                If value < mColumn.MinimumWidth Then mColumn.MinimumWidth = Math.Max(value, 2)
                mColumn.Width = Math.Max(value, 2)
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mColumn.Visible
            End Get
            Set(ByVal value As Boolean)
                mColumn.Visible = value
                If mColumn.DataGridView IsNot Nothing Then CType(mColumn.DataGridView, C1TrueDBGrid).ApplyExtendRightColumn()
            End Set
        End Property

        Public Property AllowSizing As Boolean
            Get
                Return mColumn.Resizable <> DataGridViewTriState.False
            End Get
            Set(ByVal value As Boolean)
                mColumn.Resizable = If(value, DataGridViewTriState.True, DataGridViewTriState.False)
            End Set
        End Property

        Public Property Locked As Boolean
            Get
                Return mColumn.ReadOnly
            End Get
            Set(ByVal value As Boolean)
                mColumn.ReadOnly = value
            End Set
        End Property
    End Class

    ' The columns of a grid by index; asking for a column past the end adds the missing ones.
    Public Class C1DataColumnCollection
        Implements IEnumerable

        Private ReadOnly mGrid As C1TrueDBGrid

        Friend Sub New(ByVal grid As C1TrueDBGrid)
            mGrid = grid
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As C1DataColumn
            Get
                ' An index past the end adds empty columns up to it in this stub, where C1 True
                ' DBGrid throws ArgumentOutOfRangeException. For example, Columns(3) on a grid of
                ' one column leaves it with four.
                While mGrid.BaseColumns.Count <= index
                    mGrid.BaseColumns.Add(New C1DataColumn With {.SortMode = mGrid.ColumnSortMode})
                End While
                Return CType(mGrid.BaseColumns(index), C1DataColumn)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return mGrid.BaseColumns.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mGrid.BaseColumns.Cast(Of C1DataColumn)().ToList().GetEnumerator()
        End Function
    End Class

    Public Class C1DisplayColumnCollection
        Implements IEnumerable

        Private ReadOnly mGrid As C1TrueDBGrid

        Friend Sub New(ByVal grid As C1TrueDBGrid)
            mGrid = grid
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As C1DisplayColumn
            Get
                Return mGrid.Columns(index).Display
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return mGrid.BaseColumns.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mGrid.BaseColumns.Cast(Of C1DataColumn)().Select(Function(c) c.Display).ToList().GetEnumerator()
        End Function
    End Class

    ' The one split of a grid.
    Public Class Split
        Private ReadOnly mGrid As C1TrueDBGrid
        Public ReadOnly Property DisplayColumns As C1DisplayColumnCollection
        Public ReadOnly Property HighLightRowStyle As New Style
        Public Property FilterBorderStyle As Border3DStyle

        Friend Sub New(ByVal grid As C1TrueDBGrid)
            mGrid = grid
            DisplayColumns = New C1DisplayColumnCollection(grid)
            HighLightRowStyle.Target = grid.DefaultCellStyle
            HighLightRowStyle.Highlight = True
        End Sub

        Public Property ExtendRightColumn As Boolean
            Get
                Return mGrid.ExtendRightColumn
            End Get
            Set(ByVal value As Boolean)
                mGrid.ExtendRightColumn = value
            End Set
        End Property

        Public Property FetchRowStyles As Boolean
            Get
                Return mGrid.FetchRowStyles
            End Get
            Set(ByVal value As Boolean)
                mGrid.FetchRowStyles = value
            End Set
        End Property

        Public Property AllowRowSizing As RowSizingEnum
            Get
                Return If(mGrid.AllowUserToResizeRows, RowSizingEnum.AllRows, RowSizingEnum.None)
            End Get
            Set(ByVal value As RowSizingEnum)
                mGrid.AllowUserToResizeRows = (value <> RowSizingEnum.None)
                mGrid.AutoSizeRowsMode = If(value = RowSizingEnum.AllRows, DataGridViewAutoSizeRowsMode.DisplayedCells, DataGridViewAutoSizeRowsMode.None)
            End Set
        End Property
    End Class

    Public Class SplitCollection
        Private ReadOnly mSplit As Split

        Friend Sub New(ByVal grid As C1TrueDBGrid)
            mSplit = New Split(grid)
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As Split
            Get
                ' The stub has one split and offers no way to add another, so Count is always 1
                ' and any index but 0 throws. C1 True DBGrid lets a grid have several splits.
                If index <> 0 Then Throw New ArgumentOutOfRangeException("index", "The grid has one split.")
                Return mSplit
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return 1
            End Get
        End Property
    End Class

    ' The grid. Bookmark = row index in the grid; Row = current position (may pass the last row after
    ' MoveNext); VisibleRows = number of rows.
    Public Class C1TrueDBGrid
        Inherits DataGridView

        Private mColumns As C1DataColumnCollection
        Private mSplits As SplitCollection
        Private mDataSource As Object
        Private mPosition As Integer
        Private mMoving As Boolean
        Private mMarqueeStyle As MarqueeEnum = MarqueeEnum.FloatingEditor
        Private mAllowSort As Boolean
        Private mExtendRightColumn As Boolean
        Private mFilterBar As Boolean
        Private mColumnFooters As Boolean
        Private mFooter As Panel
        Private mFilterBoxes As New List(Of Control)
        Private mRowHeight As Integer

        Public Event RowColChange(ByVal sender As Object, ByVal e As RowColChangeEventArgs)
        Public Event SelChange(ByVal sender As Object, ByVal e As CancelEventArgs)
        Public Event HeadClick(ByVal sender As Object, ByVal e As ColEventArgs)
        Public Event FetchCellStyle(ByVal sender As Object, ByVal e As FetchCellStyleEventArgs)
        Public Event FetchRowStyle(ByVal sender As Object, ByVal e As FetchRowStyleEventArgs)
        Public Event FilterChange(ByVal sender As Object, ByVal e As EventArgs)

        Public ReadOnly Property Images As New List(Of Image)
        Public ReadOnly Property PreviewInfo As New PreviewInfo
        Public ReadOnly Property PrintInfo As New PrintInfo
        Public ReadOnly Property FilterBarStyle As New Style
        ' Layout text from the designer's resources, kept as given.
        Public Property PropBag As String
        ''' <summary>
        ''' Like PropBag just above, these are only stored. No layout is restored from PropBag, no
        ''' caption or group-by area is drawn, and FlatStyle, AllowRowSelect and AllowColSelect
        ''' change nothing in this stub, unlike C1 True DBGrid.
        ''' </summary>
        Public Property GroupByCaption As String
        Public Property CaptionHeight As Integer
        Public Property FlatStyle As FlatModeEnum
        Public Property AllowFilter As Boolean
        Public Property AllowRowSelect As Boolean = True
        Public Property AllowColSelect As Boolean = True
        Public Property FetchRowStyles As Boolean

        Public Sub New()
            AutoGenerateColumns = False
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToResizeRows = False
            SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
            mColumns = New C1DataColumnCollection(Me)
            mSplits = New SplitCollection(Me)
            FilterBarStyle.Changed = Sub()
                                         For Each box As Control In mFilterBoxes
                                             box.BackColor = FilterBarStyle.BackColor
                                         Next
                                     End Sub
        End Sub

        Friend ReadOnly Property BaseColumns As DataGridViewColumnCollection
            Get
                Return MyBase.Columns
            End Get
        End Property

        Friend ReadOnly Property ColumnSortMode As DataGridViewColumnSortMode
            Get
                Return If(mAllowSort, DataGridViewColumnSortMode.Automatic, DataGridViewColumnSortMode.NotSortable)
            End Get
        End Property

        Public Shadows ReadOnly Property Columns As C1DataColumnCollection
            Get
                Return mColumns
            End Get
        End Property

        Public ReadOnly Property Splits As SplitCollection
            Get
                Return mSplits
            End Get
        End Property

        ' Binding: one column per field of the source, in order; a column keeps its DataField when the
        ' source has that field, else takes the field at its index.
        Public Shadows Property DataSource As Object
            Get
                Return mDataSource
            End Get
            Set(ByVal value As Object)
                mDataSource = value
                Rebind()
            End Set
        End Property

        ' Binds a source (or its dataMember list). holdFields False: every column takes the field at its index.
        Public Sub SetDataBinding(ByVal dataSource As Object, ByVal dataMember As String, ByVal holdFields As Boolean)
            If Not holdFields Then
                For Each column As DataGridViewColumn In MyBase.Columns
                    column.DataPropertyName = ""
                Next
            End If
            Me.DataSource = If(String.IsNullOrEmpty(dataMember), dataSource, ListBindingHelper.GetList(dataSource, dataMember))
        End Sub

        Friend Sub Rebind()
            If mDataSource Is Nothing Then
                MyBase.DataSource = Nothing
                Exit Sub
            End If
            Dim fields As System.ComponentModel.PropertyDescriptorCollection = ListBindingHelper.GetListItemProperties(mDataSource)
            For i As Integer = 0 To fields.Count - 1
                Dim column As C1DataColumn = Columns(i)
                If column.DataPropertyName = "" OrElse fields.Find(column.DataPropertyName, True) Is Nothing Then
                    column.DataPropertyName = fields(i).Name
                End If
            Next
            Dim position As Integer = mPosition
            mMoving = True
            MyBase.DataSource = Nothing
            MyBase.DataSource = mDataSource
            ApplyExtendRightColumn()
            ' New rows: nothing selected, the current row kept where it still exists (else the first),
            ' and one RowColChange for it.
            ClearSelection()
            If position < 0 OrElse position >= Rows.Count Then position = 0
            If Rows.Count > 0 Then Bookmark = position Else mPosition = 0
            mMoving = False
            If Rows.Count > 0 Then RaiseEvent RowColChange(Me, New RowColChangeEventArgs)
        End Sub

        Public Property Bookmark As Integer
            Get
                Return mPosition
            End Get
            Set(ByVal value As Integer)
                mPosition = value
                If value >= 0 AndAlso value < Rows.Count Then
                    Dim col As Integer = If(CurrentCell IsNot Nothing, CurrentCell.ColumnIndex, -1)
                    If col < 0 OrElse Not MyBase.Columns(col).Visible Then
                        Dim first As DataGridViewColumn = VisibleColumns.FirstOrDefault()
                        col = If(first Is Nothing, -1, first.Index)
                    End If
                    If col >= 0 Then CurrentCell = Rows(value).Cells(col)
                End If
            End Set
        End Property

        Public ReadOnly Property Row As Integer
            Get
                Return mPosition
            End Get
        End Property

        ''' <summary>
        ''' VisibleRows counts every row here, not only the rows that fit in the display area as in
        ''' C1 True DBGrid.
        ''' </summary>
        Public ReadOnly Property VisibleRows As Integer
            Get
                Return Rows.Count
            End Get
        End Property

        Public Sub MoveFirst()
            Bookmark = 0
        End Sub

        Public Sub MoveNext()
            Bookmark = mPosition + 1
        End Sub

        ' Moves offset rows from the given bookmark, kept within the rows.
        Public Sub MoveRelative(ByVal offset As Integer, ByVal bookmark As Integer)
            Me.Bookmark = Math.Max(0, Math.Min(bookmark + offset, Rows.Count - 1))
        End Sub

        Public Property AllowUpdate As Boolean
            Get
                Return Not [ReadOnly]
            End Get
            Set(ByVal value As Boolean)
                [ReadOnly] = Not value
            End Set
        End Property

        Public Property AllowColMove As Boolean
            Get
                Return AllowUserToOrderColumns
            End Get
            Set(ByVal value As Boolean)
                AllowUserToOrderColumns = value
            End Set
        End Property

        Public Property AllowSort As Boolean
            Get
                Return mAllowSort
            End Get
            Set(ByVal value As Boolean)
                mAllowSort = value
                For Each column As DataGridViewColumn In MyBase.Columns
                    column.SortMode = ColumnSortMode
                Next
            End Set
        End Property

        Public Property RecordSelectors As Boolean
            Get
                Return RowHeadersVisible
            End Get
            Set(ByVal value As Boolean)
                RowHeadersVisible = value
            End Set
        End Property

        Public Property ColumnHeaders As Boolean
            Get
                Return ColumnHeadersVisible
            End Get
            Set(ByVal value As Boolean)
                ColumnHeadersVisible = value
            End Set
        End Property

        Public Property MarqueeStyle As MarqueeEnum
            Get
                Return mMarqueeStyle
            End Get
            Set(ByVal value As MarqueeEnum)
                mMarqueeStyle = value
                SelectionMode = If(value = MarqueeEnum.HighlightRow, DataGridViewSelectionMode.FullRowSelect, DataGridViewSelectionMode.RowHeaderSelect)
            End Set
        End Property

        Public Shadows Property MultiSelect As MultiSelectEnum
            Get
                Return If(MyBase.MultiSelect, MultiSelectEnum.Simple, MultiSelectEnum.None)
            End Get
            Set(ByVal value As MultiSelectEnum)
                MyBase.MultiSelect = (value <> MultiSelectEnum.None)
            End Set
        End Property

        Public Property RowHeight As Integer
            Get
                Return mRowHeight
            End Get
            Set(ByVal value As Integer)
                mRowHeight = value
                ' Under Mono a row lower than the font plus its padding shows no text.
                If value > 0 Then RowTemplate.Height = Math.Max(value, Font.Height + 9)
            End Set
        End Property

        ' The last visible column takes the width left over.
        Public Property ExtendRightColumn As Boolean
            Get
                Return mExtendRightColumn
            End Get
            Set(ByVal value As Boolean)
                mExtendRightColumn = value
                ApplyExtendRightColumn()
            End Set
        End Property

        Private ReadOnly Property VisibleColumns As IEnumerable(Of DataGridViewColumn)
            Get
                Return MyBase.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex)
            End Get
        End Property

        Friend Sub ApplyExtendRightColumn()
            Dim last As DataGridViewColumn = VisibleColumns.LastOrDefault()
            For Each column As DataGridViewColumn In MyBase.Columns
                column.AutoSizeMode = If(mExtendRightColumn AndAlso column Is last, DataGridViewAutoSizeColumnMode.Fill, DataGridViewAutoSizeColumnMode.NotSet)
            Next
        End Sub

        ' Footer line under the grid, showing each column's FooterText.
        Public Property ColumnFooters As Boolean
            Get
                Return mColumnFooters
            End Get
            Set(ByVal value As Boolean)
                mColumnFooters = value
                ' Unlike C1 True DBGrid, which draws its footer row within itself, this stub moves
                ' the grid into a new panel that takes its place, so Parent then returns that
                ' panel. Set before the grid has a parent, the property adds no footer, and later
                ' settings only show or hide the footer already made.
                If value AndAlso mFooter Is Nothing AndAlso Parent IsNot Nothing Then
                    ' The grid moves into a panel that takes its place, with the footer line docked below it.
                    Dim host As New Panel With {.Bounds = Bounds, .Dock = Dock, .Anchor = Anchor, .Margin = Margin}
                    Dim container As Control = Parent
                    Dim table As TableLayoutPanel = TryCast(container, TableLayoutPanel)
                    Dim cell As TableLayoutPanelCellPosition = If(table Is Nothing, Nothing, table.GetPositionFromControl(Me))
                    Dim index As Integer = container.Controls.GetChildIndex(Me)
                    container.Controls.Remove(Me)
                    If table IsNot Nothing Then table.Controls.Add(host, cell.Column, cell.Row) Else container.Controls.Add(host)
                    container.Controls.SetChildIndex(host, index)
                    Dock = DockStyle.Fill
                    mFooter = New Panel With {.Height = RowTemplate.Height + 4, .Dock = DockStyle.Bottom, .BackColor = SystemColors.Control}
                    AddHandler mFooter.Paint, AddressOf PaintFooter
                    host.Controls.Add(Me)
                    host.Controls.Add(mFooter)
                End If
                If mFooter IsNot Nothing Then mFooter.Visible = value
            End Set
        End Property

        Friend Sub InvalidateFooter()
            If mFooter IsNot Nothing Then mFooter.Invalidate()
        End Sub

        Private Sub PaintFooter(ByVal sender As Object, ByVal e As PaintEventArgs)
            For Each column As C1DataColumn In Columns
                If Not column.Visible Then Continue For
                Dim rect As Rectangle = GetColumnDisplayRectangle(column.Index, True)
                If rect.Width = 0 Then Continue For
                Dim flags As TextFormatFlags = TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis
                Select Case column.Display.FooterStyle.HorizontalAlignment
                    Case AlignHorzEnum.Far : flags = flags Or TextFormatFlags.Right
                    Case AlignHorzEnum.Center : flags = flags Or TextFormatFlags.HorizontalCenter
                End Select
                TextRenderer.DrawText(e.Graphics, column.FooterText, Font, New Rectangle(rect.X, 0, rect.Width, mFooter.Height), ForeColor, flags)
            Next
        End Sub

        ' Filter bar: an entry box in the lower half of each column header; a column with a DropDown
        ' gets a list of the dropdown's rows, and picking one moves the dropdown to that row.
        Public Property FilterBar As Boolean
            Get
                Return mFilterBar
            End Get
            Set(ByVal value As Boolean)
                If value = mFilterBar Then Exit Property
                mFilterBar = value
                If value Then
                    ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
                    ColumnHeadersHeight = ColumnHeadersHeight + FilterBoxHeight + 4
                    ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
                End If
                LayoutFilterBar()
            End Set
        End Property

        ''' <summary>
        ''' Typing or picking in the filter bar sets FilterText and raises FilterChange, but filters
        ''' no rows here, whatever AllowFilter is. C1 True DBGrid, with AllowFilter on, filters the
        ''' bound data itself.
        ''' </summary>
        Friend Sub LayoutFilterBar()
            If Not mFilterBar Then Exit Sub
            For i As Integer = 0 To MyBase.Columns.Count - 1
                Dim column As C1DataColumn = Columns(i)
                If i < mFilterBoxes.Count AndAlso (TypeOf mFilterBoxes(i) Is ComboBox) = (column.DropDown IsNot Nothing) Then Continue For
                Dim box As Control
                If column.DropDown IsNot Nothing Then
                    Dim list As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
                    AddHandler list.DropDown, Sub() FillFilterList(column, list)
                    AddHandler list.SelectedIndexChanged, Sub()
                                                              column.DropDown.Bookmark = list.SelectedIndex
                                                              column.FilterText = If(list.SelectedIndex > 0, list.Text, "")
                                                              RaiseEvent FilterChange(Me, EventArgs.Empty)
                                                          End Sub
                    box = list
                Else
                    Dim text As New TextBox
                    AddHandler text.TextChanged, Sub()
                                                     column.FilterText = text.Text
                                                     RaiseEvent FilterChange(Me, EventArgs.Empty)
                                                 End Sub
                    box = text
                End If
                If Not FilterBarStyle.BackColor.IsEmpty Then box.BackColor = FilterBarStyle.BackColor
                If i < mFilterBoxes.Count Then
                    Controls.Remove(mFilterBoxes(i))
                    mFilterBoxes(i) = box
                Else
                    mFilterBoxes.Add(box)
                End If
                Controls.Add(box)
            Next
            For i As Integer = 0 To mFilterBoxes.Count - 1
                Dim rect As Rectangle = If(i < MyBase.Columns.Count, GetCellDisplayRectangle(i, -1, True), Rectangle.Empty)
                mFilterBoxes(i).Visible = rect.Width > 0 AndAlso ColumnHeadersVisible
                mFilterBoxes(i).SetBounds(rect.X, rect.Bottom - FilterBoxHeight - 1, rect.Width, FilterBoxHeight)
            Next
        End Sub

        Private Sub FillFilterList(ByVal column As C1DataColumn, ByVal list As ComboBox)
            Dim selected As Integer = list.SelectedIndex
            Dim dropDownColumn As C1DataColumn = column.DropDown.Columns(0)
            list.Items.Clear()
            For i As Integer = 0 To column.DropDown.Rows.Count - 1
                list.Items.Add(column.FormatValue(dropDownColumn.CellValue(i)))
            Next
            If selected < list.Items.Count Then list.SelectedIndex = selected
        End Sub

        Private ReadOnly Property FilterBoxHeight As Integer
            Get
                Return Font.Height + 7
            End Get
        End Property

        Protected Overrides Sub OnColumnStateChanged(ByVal e As DataGridViewColumnStateChangedEventArgs)
            MyBase.OnColumnStateChanged(e)
            LayoutFilterBar()
            InvalidateFooter()
        End Sub


        Protected Overrides Sub OnColumnAdded(ByVal e As DataGridViewColumnEventArgs)
            MyBase.OnColumnAdded(e)
            LayoutFilterBar()
        End Sub

        Protected Overrides Sub OnColumnWidthChanged(ByVal e As DataGridViewColumnEventArgs)
            MyBase.OnColumnWidthChanged(e)
            LayoutFilterBar()
            InvalidateFooter()
        End Sub

        Protected Overrides Sub OnScroll(ByVal e As ScrollEventArgs)
            MyBase.OnScroll(e)
            LayoutFilterBar()
            InvalidateFooter()
        End Sub

        Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
            MyBase.OnSizeChanged(e)
            LayoutFilterBar()
            InvalidateFooter()
        End Sub

        Protected Overrides Sub OnCurrentCellChanged(ByVal e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            If CurrentCell Is Nothing OrElse mMoving Then Exit Sub
            mPosition = CurrentCell.RowIndex
            If mUserMoves > 0 Then
                If mPendingChange Is Nothing Then mPendingChange = New RowColChangeEventArgs
            Else
                RaiseEvent RowColChange(Me, New RowColChangeEventArgs)
            End If
        End Sub

        ' A move by mouse or keyboard is told (RowColChange) once the grid has set its selection for
        ' it, so that the row the handlers then add to the selection stays selected.
        Private mUserMoves As Integer
        Private mPendingChange As RowColChangeEventArgs

        Private Sub EndUserMove()
            mUserMoves -= 1
            If mUserMoves > 0 OrElse mPendingChange Is Nothing Then Exit Sub
            Dim args As RowColChangeEventArgs = mPendingChange
            mPendingChange = Nothing
            RaiseEvent RowColChange(Me, args)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            mUserMoves += 1
            Try
                MyBase.OnMouseDown(e)
            Finally
                EndUserMove()
            End Try
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            mUserMoves += 1
            Try
                MyBase.OnKeyDown(e)
            Finally
                EndUserMove()
            End Try
        End Sub

        Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
            mUserMoves += 1
            Try
                Return MyBase.ProcessDialogKey(keyData)
            Finally
                EndUserMove()
            End Try
        End Function

        Protected Overrides Sub OnSelectionChanged(ByVal e As EventArgs)
            MyBase.OnSelectionChanged(e)
            If Not mMoving Then RaiseEvent SelChange(Me, New CancelEventArgs)
        End Sub

        Protected Overrides Sub OnColumnHeaderMouseClick(ByVal e As DataGridViewCellMouseEventArgs)
            MyBase.OnColumnHeaderMouseClick(e)
            RaiseEvent HeadClick(Me, New ColEventArgs(e.ColumnIndex))
        End Sub

        ' Value items, FetchCellStyle (columns with FetchStyle) and FetchRowStyle (FetchRowStyles on).
        Protected Overrides Sub OnCellFormatting(ByVal e As DataGridViewCellFormattingEventArgs)
            MyBase.OnCellFormatting(e)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
            Dim column As C1DataColumn = Columns(e.ColumnIndex)
            Dim text As String = ""
            If column.Translated(e.Value, text) Then
                e.Value = text
                e.FormattingApplied = True
            End If
            If FetchRowStyles Then
                Dim args As New FetchRowStyleEventArgs(e.RowIndex)
                RaiseEvent FetchRowStyle(Me, args)
                args.CellStyle.CopyColorsTo(e.CellStyle)
            End If
            If column.Display.FetchStyle Then
                Dim args As New FetchCellStyleEventArgs(e.ColumnIndex, e.RowIndex)
                RaiseEvent FetchCellStyle(Me, args)
                args.CellStyle.CopyColorsTo(e.CellStyle)
            End If
        End Sub

        Protected Overrides Sub OnDataError(ByVal displayErrorDialogIfNoHandler As Boolean, ByVal e As DataGridViewDataErrorEventArgs)
            ' A cell whose value does not fit its column type is shown as is, without a dialog.
            MyBase.OnDataError(False, e)
        End Sub
    End Class

    ' The dropdown: a grid (hidden on the forms) bound to a value list; its current row is the picked value.
    Public Class C1TrueDBDropdown
        Inherits C1TrueDBGrid

        Private mHeadingStyle As Global.C1.Win.C1TrueDBGrid.Style
        Private mStyle As Global.C1.Win.C1TrueDBGrid.Style
        Private mHighLightRowStyle As Global.C1.Win.C1TrueDBGrid.Style
        Private mEvenRowStyle As Global.C1.Win.C1TrueDBGrid.Style
        Private mOddRowStyle As Global.C1.Win.C1TrueDBGrid.Style

        Public Sub New()
            HeadingStyle = New Global.C1.Win.C1TrueDBGrid.Style
            Style = New Global.C1.Win.C1TrueDBGrid.Style
            HighLightRowStyle = New Global.C1.Win.C1TrueDBGrid.Style
            EvenRowStyle = New Global.C1.Win.C1TrueDBGrid.Style
            OddRowStyle = New Global.C1.Win.C1TrueDBGrid.Style
        End Sub

        Public Property HeadingStyle As Global.C1.Win.C1TrueDBGrid.Style
            Get
                Return mHeadingStyle
            End Get
            Set(ByVal value As Global.C1.Win.C1TrueDBGrid.Style)
                mHeadingStyle = value
                value.Target = ColumnHeadersDefaultCellStyle
            End Set
        End Property

        Public Property Style As Global.C1.Win.C1TrueDBGrid.Style
            Get
                Return mStyle
            End Get
            Set(ByVal value As Global.C1.Win.C1TrueDBGrid.Style)
                mStyle = value
                value.Target = DefaultCellStyle
            End Set
        End Property

        Public Property HighLightRowStyle As Global.C1.Win.C1TrueDBGrid.Style
            Get
                Return mHighLightRowStyle
            End Get
            Set(ByVal value As Global.C1.Win.C1TrueDBGrid.Style)
                mHighLightRowStyle = value
                value.Target = DefaultCellStyle
                value.Highlight = True
            End Set
        End Property

        Public Property EvenRowStyle As Global.C1.Win.C1TrueDBGrid.Style
            Get
                Return mEvenRowStyle
            End Get
            Set(ByVal value As Global.C1.Win.C1TrueDBGrid.Style)
                mEvenRowStyle = value
                value.Target = RowsDefaultCellStyle
            End Set
        End Property

        Public Property OddRowStyle As Global.C1.Win.C1TrueDBGrid.Style
            Get
                Return mOddRowStyle
            End Get
            Set(ByVal value As Global.C1.Win.C1TrueDBGrid.Style)
                mOddRowStyle = value
                value.Target = AlternatingRowsDefaultCellStyle
            End Set
        End Property

        Public Property AllowRowSizing As RowSizingEnum
            Get
                Return Splits(0).AllowRowSizing
            End Get
            Set(ByVal value As RowSizingEnum)
                Splits(0).AllowRowSizing = value
            End Set
        End Property

        ''' <summary>
        ''' AlternatingRows is only stored. EvenRowStyle and OddRowStyle are tied to the row and
        ''' alternating-row cell styles from the constructor on, so they show even when
        ''' AlternatingRows is False, unlike C1 True DBGrid, which uses them only when it is on.
        ''' </summary>
        Public Property AlternatingRows As Boolean
        ''' <summary>
        ''' CaptionStyle, FooterStyle and RecordSelectorStyle start as Nothing and are tied to no
        ''' cell style. DataField, DisplayMember, ValueMember, ListField, the caption and footer
        ''' heights, RowDivider, RowSubDividerColor and ScrollTips are only stored, so none of them
        ''' changes the dropdown here, unlike C1 True DBGrid's dropdown, which uses them.
        ''' </summary>
        Public Property CaptionStyle As Global.C1.Win.C1TrueDBGrid.Style
        Public Property FooterStyle As Global.C1.Win.C1TrueDBGrid.Style
        Public Property RecordSelectorStyle As Global.C1.Win.C1TrueDBGrid.Style
        Public Property ColumnCaptionHeight As Integer
        Public Property ColumnFooterHeight As Integer
        Public Property DataField As String
        Public Property DisplayMember As String
        Public Property ValueMember As String
        Public Property ListField As String
        Public ReadOnly Property RowDivider As New GridLines
        Public Property RowSubDividerColor As Color
        Public Property ScrollTips As Boolean
    End Class

End Namespace

' Stand-in for the GUI library's 2-D array data source (not the real library): an in-memory table
' of Object cells bound to a grid, whose changes the bound grid shows.
Namespace GUI

    Public Class GXArray

        ' Dimension number of Insert and Delete: rows.
        Public Const IDIM_Y As Integer = 1

        ' One table row per array row, one Object column per array column (named C0, C1, ...).
        Private ReadOnly Table As New DataTable("GXArray")
        Private LowRow As Integer
        Private LowCol As Integer

        ' New bounds; cells that stay keep their values. highRow = lowRow - 1 means no rows.
        Public Sub [Redim](ByVal lowRow As Integer, ByVal highRow As Integer, ByVal lowCol As Integer, ByVal highCol As Integer)
            Me.LowRow = lowRow
            Me.LowCol = lowCol
            Do While Table.Columns.Count < highCol - lowCol + 1
                Table.Columns.Add("C" & Table.Columns.Count, GetType(Object))
            Loop
            Do While Table.Columns.Count > highCol - lowCol + 1
                Table.Columns.RemoveAt(Table.Columns.Count - 1)
            Loop
            Do While Table.Rows.Count > highRow - lowRow + 1
                Table.Rows.RemoveAt(Table.Rows.Count - 1)
            Loop
            Do While Table.Rows.Count < highRow - lowRow + 1
                Table.Rows.Add(Table.NewRow())
            Loop
        End Sub

        Public ReadOnly Property NumberOfRows As Integer
            Get
                Return Table.Rows.Count
            End Get
        End Property

        ' A cell; an empty cell reads as Nothing.
        Public Property Value(ByVal row As Integer, ByVal col As Integer) As Object
            Get
                Dim cell As Object = Table.Rows(row - LowRow)(col - LowCol)
                Return If(IsDBNull(cell), Nothing, cell)
            End Get
            Set(ByVal value As Object)
                Table.Rows(row - LowRow)(col - LowCol) = If(value Is Nothing, DBNull.Value, value)
            End Set
        End Property

        ' Inserts an empty row at the index (the callers only insert rows); the following ones move up.
        Public Sub Insert(ByVal dimension As Integer, ByVal index As Integer)
            ' Added at the end and shifted, so that a bound view keeps the array's order.
            Table.Rows.Add(Table.NewRow())
            For r As Integer = Table.Rows.Count - 1 To index - LowRow + 1 Step -1
                Table.Rows(r).ItemArray = Table.Rows(r - 1).ItemArray
            Next
            For c As Integer = 0 To Table.Columns.Count - 1
                Table.Rows(index - LowRow)(c) = DBNull.Value
            Next
        End Sub

        ' Removes the row at the index; the following ones move down.
        Public Sub Delete(ByVal dimension As Integer, ByVal index As Integer)
            Table.Rows.RemoveAt(index - LowRow)
        End Sub

        ' The grid shows (and may edit) the array's cells, column i of the array in the grid's
        ' column i; rows come and go only through the array.
        Public Sub BindToGrid(ByVal grid As C1.Win.C1TrueDBGrid.C1TrueDBGrid)
            Table.DefaultView.AllowNew = False
            Table.DefaultView.AllowDelete = False
            grid.SetDataBinding(Table.DefaultView, "", True)
        End Sub

    End Class

End Namespace

' Stand-in for the GXCombo control library (not the real library): a code box and a list filled from
' an SQL query run through the database stand-in (GData.GDatabase.GetTable); the list shows ListField
' and BoundText/Text is the BoundColumn value of the selected row.

Namespace GXCombo

    Public Class GCombo
        Inherits GXComboBox.GCodeComboBase

        Private mSQL As String
        Private mBoundColumn As String
        Private mListField As String
        Private mTable As DataTable

        ' The connection name; the one query path of the stand-in serves every name.
        Public Property DSN As String

        Public Property SQL As String
            Get
                Return mSQL
            End Get
            Set(ByVal value As String)
                mSQL = value
                mTable = If(String.IsNullOrEmpty(value), Nothing, GData.GDatabase.GetTable(value))
                Fill()
            End Set
        End Property

        Public Property BoundColumn As String
            Get
                Return mBoundColumn
            End Get
            Set(ByVal value As String)
                mBoundColumn = value
                Fill()
            End Set
        End Property

        Public Property ListField As String
            Get
                Return mListField
            End Get
            Set(ByVal value As String)
                mListField = value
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

        ' Ends the query work: the rows read are released, the list and selection stay.
        Public Sub GConnectClose()
            mTable = Nothing
        End Sub

        ' One entry per row: code from BoundColumn (else the first column), label from ListField (else the code).
        Private Sub Fill()
            If mTable Is Nothing Then
                FillEntries(New List(Of Entry))
                Exit Sub
            End If
            Dim codeColumn As Integer = If(String.IsNullOrEmpty(mBoundColumn) OrElse Not mTable.Columns.Contains(mBoundColumn), 0, mTable.Columns.IndexOf(mBoundColumn))
            Dim labelColumn As Integer = If(String.IsNullOrEmpty(mListField) OrElse Not mTable.Columns.Contains(mListField), codeColumn, mTable.Columns.IndexOf(mListField))
            FillEntries(mTable.Rows.Cast(Of DataRow)().Select(Function(r) New Entry With {
                .Code = Convert.ToString(r(codeColumn)), .Label = Convert.ToString(r(labelColumn)), .Suffix = "", .Item = r}).ToList())
        End Sub

    End Class

End Namespace

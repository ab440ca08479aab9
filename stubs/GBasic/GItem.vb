' Stand-in for the GBasic library's small data types (not the real library): list items, a read-only
' result set over a table, a code with its company, and a generic collection.
Namespace GBasic

    ' One entry of a combo list: Code, the owning company (Suffix) and the text shown (Label).
    Public Class GItem
        Public Property Code As String = ""
        Public Property Label As String = ""
        Public Property Suffix As String = ""

        Public Overrides Function ToString() As String
            Return Label
        End Function
    End Class

    ' The items of a combo; showCode and showSuffix tell the combo to show the code and the company.
    Public Class GItemList
        Inherits List(Of GItem)

        Public ReadOnly Property ShowCode As Boolean
        Public ReadOnly Property ShowSuffix As Boolean

        Public Sub New(ByVal showCode As Boolean, ByVal showSuffix As Boolean)
            Me.ShowCode = showCode
            Me.ShowSuffix = showSuffix
        End Sub
    End Class

    ' A forward-only walk over the rows of a query result.
    Public Class GMDBResultSet
        Private ReadOnly mTable As DataTable
        Private mRow As Integer

        Public Sub New(ByVal table As DataTable)
            mTable = table
        End Sub

        Public ReadOnly Property EOF As Boolean
            Get
                Return mRow >= mTable.Rows.Count
            End Get
        End Property

        Public Sub MoveNext()
            mRow += 1
        End Sub

        Public ReadOnly Property rdoColumns(ByVal name As String) As GMDBColumn
            Get
                Return New GMDBColumn(mTable.Rows(mRow)(name))
            End Get
        End Property
    End Class

    Public Class GMDBColumn
        Public ReadOnly Property Value As Object

        Public Sub New(ByVal value As Object)
            Me.Value = value
        End Sub
    End Class

    Public Class GCodeAndCompany
        Public Property Code As String = ""
        Public Property CompanyCode As String = ""

        Public Sub New()
        End Sub

        Public Sub New(ByVal code As String, ByVal companyCode As String)
            Me.Code = code
            Me.CompanyCode = companyCode
        End Sub

        Public Overrides Function ToString() As String
            Return Code
        End Function
    End Class

    Public Class GGenericCollection(Of T)
        Inherits List(Of T)
    End Class

End Namespace

' Stand-in for the GData library's reference objects (not the real library): cash desks, contract
' customers, tickets, price groups and customer types of the back office, and the proxy that finds them.
Imports GBasic

Namespace GData

    Public Class GCashDesk
        Public Code As New GBString
        Public CompanyCode As New GBString
        Public Label As New GBString

        Friend Sub Load(ByVal row As DataRow)
            CompanyCode.SQLToVB(row("CompanyCode"))
            Code.SQLToVB(row("Code"))
            Label.SQLToVB(row("Label"))
        End Sub
    End Class

    Public Class GContractCustomer
        Public Code As New GBString
        Public CompanyCode As New GBString
        Public Name As New GBString
        Public TermPaymentForInternet As New GBBoolean

        Friend Sub Load(ByVal row As DataRow)
            CompanyCode.SQLToVB(row("CompanyCode"))
            Code.SQLToVB(row("Code"))
            Name.SQLToVB(row("Name"))
            TermPaymentForInternet.SQLToVB(row("TermPaymentForInternet"))
        End Sub
    End Class

    Public Class GTicket
        Public Code As New GBString
        Public CompanyCode As New GBString
        Public MinUnit As New GBInteger
        Public Label As New GBString
        Public CustomerType_CompanyCode As New GBString
        Public CustomerType_Code As New GBString

        Friend Sub Load(ByVal row As DataRow)
            CompanyCode.SQLToVB(row("CompanyCode"))
            Code.SQLToVB(row("Code"))
            MinUnit.SQLToVB(row("MinUnit"))
            Label.SQLToVB(row("Label"))
            CustomerType_CompanyCode.SQLToVB(row("CustomerType_CompanyCode"))
            CustomerType_Code.SQLToVB(row("CustomerType_Code"))
        End Sub
    End Class

    Public Class GPriceGroup
        Public Code As New GBString
        Public CompanyCode As New GBString
        Public Label As New GBString

        Friend Sub Load(ByVal row As DataRow)
            CompanyCode.SQLToVB(row("CompanyCode"))
            Code.SQLToVB(row("Code"))
            Label.SQLToVB(row("Label"))
        End Sub
    End Class

    Public Class GCustomerType
        Public Code As New GBString
        Public CompanyCode As New GBString
        Public Label As New GBString

        Friend Sub Load(ByVal row As DataRow)
            CompanyCode.SQLToVB(row("CompanyCode"))
            Code.SQLToVB(row("Code"))
            Label.SQLToVB(row("Label"))
        End Sub
    End Class

    ' Finds one reference row by its key; Nothing when there is none. Keys may be typed values
    ' (GBString...) or plain values: their text is used.
    Public NotInheritable Class GDataProxy

        Private Shared Function Row(ByVal sql As String, ByVal ParamArray keys() As Object) As DataRow
            Dim args(keys.Length - 1) As Object
            For i As Integer = 0 To keys.Length - 1
                args(i) = Trim(Convert.ToString(keys(i)))
            Next
            Dim table As DataTable = GDatabase.GetTable(sql, args)
            Return If(table.Rows.Count = 0, Nothing, table.Rows(0))
        End Function

        Public Shared Function GetTicket(ByVal companyCode As Object, ByVal code As Object, ByVal minUnit As Object) As GTicket
            Dim r As DataRow = Row("SELECT * FROM Ticket WHERE CompanyCode=@p0 AND Code=@p1 AND MinUnit=@p2", companyCode, code, minUnit)
            If r Is Nothing Then Return Nothing
            Dim result As New GTicket
            result.Load(r)
            Return result
        End Function

        Public Shared Function GetPriceGroup(ByVal companyCode As Object, ByVal code As Object) As GPriceGroup
            Dim r As DataRow = Row("SELECT * FROM PriceGroup WHERE CompanyCode=@p0 AND Code=@p1", companyCode, code)
            If r Is Nothing Then Return Nothing
            Dim result As New GPriceGroup
            result.Load(r)
            Return result
        End Function

        Public Shared Function GetCustomerType(ByVal companyCode As Object, ByVal code As Object) As GCustomerType
            Dim r As DataRow = Row("SELECT * FROM CustomerType WHERE CompanyCode=@p0 AND Code=@p1", companyCode, code)
            If r Is Nothing Then Return Nothing
            Dim result As New GCustomerType
            result.Load(r)
            Return result
        End Function

        Public Shared Function GetContractCustomer(ByVal companyCode As Object, ByVal code As Object) As GContractCustomer
            Dim r As DataRow = Row("SELECT * FROM ContractCustomer WHERE CompanyCode=@p0 AND Code=@p1", companyCode, code)
            If r Is Nothing Then Return Nothing
            Dim result As New GContractCustomer
            result.Load(r)
            Return result
        End Function

    End Class

End Namespace

' Stand-in for the GDta library's order follow-up (not the real library): the order search of the
' follow-up window, run as one parameterised query on WebOrder.
Imports GBasic
Imports GData

Namespace GDta.GDTAFollowUp

    ' Search criteria; a criterion counts when its xxxSpecified is True (dates, flags) or when its
    ' text is not empty.
    Public Class GOrderFilter
        Public CompanyCode As String
        Public InsertDateSpecified As Boolean
        Public InsertDate As Date
        Public InsertDateComparator As String
        Public AccountingDateSpecified As Boolean
        Public AccountingDate As Date
        Public AccountingDateComparator As String
        Public OrderDateSpecified As Boolean
        Public OrderDate As Date
        Public OrderDateComparator As String
        Public ValidFromSpecified As Boolean
        Public ValidFrom As Date
        Public ValidFromComparator As String
        Public WithErrSpecified As Boolean
        Public WithErr As Boolean
        Public OperationTypeSpecified As Boolean
        Public OperationType As GDeclaration.EOperationType
        Public IntegrationStatusDoneSpecified As Boolean
        Public IntegrationStatusDone As Boolean
        Public Catalog As GCodeAndCompany
        Public Partner As GCodeAndCompany
        Public OrderTypeSpecified As Boolean
        Public OrderType As Integer
        Public AttributeKey As String
        Public AttributeValue As String
        Public PermissionSerialNumber As String
        Public Identification As String
        Public OrderId As String
        Public TicketSellerId As String
        Public ClientName As String
        Public PaymentTransactionCode As String
        Public Voucher As String
        Public ConfirmationNumber As String

        Private Shared ReadOnly Comparators As String() = {"=", "<>", "<", "<=", ">", ">="}

        Public Shared Function GetAllOrders(ByVal filter As GOrderFilter) As List(Of GOrderView)
            Dim conditions As New List(Of String)
            Dim args As New List(Of Object)
            ' Adds a condition whose {0}, {1}... are the next parameters.
            Dim add As Action(Of String, Object()) =
                Sub(condition As String, values As Object())
                    Dim names(values.Length - 1) As Object
                    For i As Integer = 0 To values.Length - 1
                        names(i) = "@p" & args.Count
                        args.Add(values(i))
                    Next
                    conditions.Add(String.Format(condition, names))
                End Sub
            Dim dateCondition As Action(Of String, Date, String) =
                Sub(column As String, value As Date, comparator As String)
                    If Not Comparators.Contains(Trim(comparator)) Then comparator = "="
                    add("date(" & column & ") " & Trim(comparator) & " date({0})", New Object() {value.ToString("yyyy-MM-dd")})
                End Sub
            Const ItemOf As String = "EXISTS (SELECT 1 FROM WebOrderItem I WHERE I.InternalRef=O.InternalRef AND "
            Const TicketOf As String = "EXISTS (SELECT 1 FROM WebTicketItem T WHERE T.InternalRef=O.InternalRef AND "

            With filter
                If Not String.IsNullOrEmpty(.CompanyCode) Then add("O.CompanyCode={0}", New Object() {.CompanyCode})
                If .InsertDateSpecified Then dateCondition("O.InsertDate", .InsertDate, .InsertDateComparator)
                If .AccountingDateSpecified Then dateCondition("O.AccountingDate", .AccountingDate, .AccountingDateComparator)
                If .OrderDateSpecified Then dateCondition("O.OrderDate", .OrderDate, .OrderDateComparator)
                If .ValidFromSpecified Then
                    If Not Comparators.Contains(Trim(.ValidFromComparator)) Then .ValidFromComparator = "="
                    add(ItemOf & "date(I.ValidFrom) " & Trim(.ValidFromComparator) & " date({0}))", New Object() {.ValidFrom.ToString("yyyy-MM-dd")})
                End If
                If .WithErrSpecified Then
                    conditions.Add(If(.WithErr, "", "NOT ") & "(" & ItemOf & "I.ErrorCode<>0) OR " & TicketOf & "T.ErrorCode<>0))")
                End If
                If .OperationTypeSpecified Then add("O.OperationType={0}", New Object() {CInt(.OperationType)})
                If .IntegrationStatusDoneSpecified Then conditions.Add("O.IntegrationDate IS " & If(.IntegrationStatusDone, "NOT NULL", "NULL"))
                If .Catalog IsNot Nothing Then add("O.Contract_Code={0} AND O.Contract_CompanyCode={1}", New Object() {.Catalog.Code, .Catalog.CompanyCode})
                If .Partner IsNot Nothing Then add("O.Partner_Code={0} AND O.Partner_CompanyCode={1}", New Object() {.Partner.Code, .Partner.CompanyCode})
                If .OrderTypeSpecified Then add(ItemOf & "I.OrderType={0})", New Object() {.OrderType})
                ' Key and value are those of one same attribute; the value is found within the text.
                If Not String.IsNullOrEmpty(.AttributeKey) OrElse Not String.IsNullOrEmpty(.AttributeValue) Then
                    add("EXISTS (SELECT 1 FROM WebAttribute A WHERE A.InternalRef=O.InternalRef AND (A.AKey={0} OR {0}='') AND IFNULL(A.AValue,'') LIKE '%'||{1}||'%')", New Object() {If(.AttributeKey, ""), If(.AttributeValue, "")})
                End If
                If Not String.IsNullOrEmpty(.PermissionSerialNumber) Then add(TicketOf & "T.PermissionSerialNumber={0})", New Object() {.PermissionSerialNumber})
                If Not String.IsNullOrEmpty(.Identification) Then add(TicketOf & "T.IdentificationCode={0})", New Object() {.Identification})
                If Not String.IsNullOrEmpty(.OrderId) Then add("O.Id={0}", New Object() {.OrderId})
                If Not String.IsNullOrEmpty(.TicketSellerId) Then add("O.TicketSellerId={0}", New Object() {.TicketSellerId})
                If Not String.IsNullOrEmpty(.ClientName) Then add("O.ClientName LIKE '%'||{0}||'%'", New Object() {.ClientName})
                If Not String.IsNullOrEmpty(.PaymentTransactionCode) Then add("O.PaymentTransactionCode={0}", New Object() {.PaymentTransactionCode})
                If Not String.IsNullOrEmpty(.Voucher) Then add("O.VoucherNumber={0}", New Object() {.Voucher})
                If Not String.IsNullOrEmpty(.ConfirmationNumber) Then add("O.ConfirmationNumber={0}", New Object() {.ConfirmationNumber})
            End With

            Dim sql As String = "SELECT O.*, O.Partner_Code AS Partner, O.Contract_Code AS Contract FROM WebOrder O" &
                If(conditions.Count > 0, " WHERE " & String.Join(" AND ", conditions.ToArray()), "")
            Dim result As New List(Of GOrderView)
            For Each row As DataRow In GDatabase.GetTable(sql, args.ToArray()).Rows
                Dim view As New GOrderView
                GPersistBase.Fill(view, row)
                view.IsIntegrated = Not IsDBNull(row("IntegrationDate"))
                result.Add(view)
            Next
            Return result
        End Function
    End Class

    ' One row of the follow-up grid.
    Public Class GOrderView
        Public Property InternalRef As New GBString
        Public Property Id As New GBString
        Public Property ConfirmationNumber As New GBString
        Public Property VoucherNumber As String = ""
        Public Property Partner As New GBString
        Public Property Contract As New GBString
        Public Property OrderDate As New GBDate
        Public Property InsertDate As New GBDate
        Public Property IsIntegrated As Boolean
        Public Property OrderAmount As Decimal
        Public Property OperationType As GDeclaration.EOperationType
    End Class

End Namespace

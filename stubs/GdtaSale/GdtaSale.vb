' Stand-in for the GdtaSale library (not the real library): the sale generator that turns web orders
' into back-office sales, and its global object.
Imports System.IO
Imports GBasic
Imports GData

Namespace GdtaSale

    Public Class GGDtaSale

        Public Shared Function Init() As Boolean
            Return GDatabase.FilePath <> "" OrElse GDta.GGDta.Init()
        End Function

        ' True when a sale was generated from the order with this reference (confirmation number);
        ' an empty company (monitoring mode) looks in every company.
        Public Shared Function IsOrderProduced(ByVal companyCode As String, ByVal reference As String) As Boolean
            Return CInt(GDatabase.Scalar("SELECT COUNT(*) FROM Sale WHERE (CompanyCode=@p0 OR @p0='') AND Reference=@p1", If(companyCode, ""), reference)) > 0
        End Function

    End Class

    Public Class GSaleGenerator

        Public Event CashStateEvent(ByVal CashStateId As String, ByVal TransactionId As String, ByVal message As String)
        Public Event MessageEvent(ByVal message As String)
        Public Event ErrorEvent(ByVal err As GError)
        Public Event StartCashStateEvent(ByVal message As String)
        ' val = 0 starts a run of tot steps.
        Public Event ProgressEvent(ByVal tot As Integer, ByVal val As Integer)
        Public Event OrderItemErrorEvent(ByVal OrderItem As GDta.GOrderItem, ByVal Order As GDta.GOrder)

        Private ReadOnly mCompanyCode As String
        Private ReadOnly mAllOrders As Boolean
        Private ReadOnly mLog As New GLogFile

        ' allOrders: every order not yet integrated, whatever its date (else only those ordered up to
        ' the accounting date). Each generator writes its own log, begun here.
        Public Sub New(ByVal companyCode As GBString, ByVal allOrders As Boolean)
            mCompanyCode = Trim(companyCode.Value)
            mAllOrders = allOrders
            mLog.Init(GHome.PathOf("Log", "SaleGenerator_" & mCompanyCode & "_" & Now.ToString("yyyyMMdd_HHmmssfff") & ".log"))
            mLog.Log("Sale generation, company " & mCompanyCode & If(allOrders, ", all orders", ""))
        End Sub

        ' The log of this generator's runs.
        Public ReadOnly Property GetLogFilePath As String
            Get
                Return mLog.FileName
            End Get
        End Property

        ' Turns the orders not yet integrated (of one partner contract, or all with Nothing) into sales
        ' dated accountingDate: one sale and one transaction per order, in the cash state of the
        ' partner's cash desk for that date. An order with a failed item, or whose partner has no cash
        ' desk, stays pending and makes the result False.
        Public Function Generate(ByVal accountingDate As GBDate, ByVal partnerContract As GDta.GPartnerContract) As Boolean
            Dim accDate As String = accountingDate.Value.ToString("yyyy-MM-dd")
            Dim sql As String = "SELECT * FROM WebOrder WHERE CompanyCode=@p0 AND IntegrationDate IS NULL"
            Dim args As New List(Of Object) From {mCompanyCode}
            Dim scope As String = "accounting date " & accDate
            If Not mAllOrders Then
                sql &= " AND date(OrderDate)<=date(@p1)"
                args.Add(accDate)
            End If
            If partnerContract IsNot Nothing Then
                sql &= String.Format(" AND Partner_CompanyCode=@p{0} AND Partner_Code=@p{1} AND Contract_CompanyCode=@p{2} AND Contract_Code=@p{3}", args.Count, args.Count + 1, args.Count + 2, args.Count + 3)
                args.AddRange({partnerContract.Partner_CompanyCode.Value, partnerContract.Partner_Code.Value, partnerContract.Contract_CompanyCode.Value, partnerContract.Contract_Code.Value})
                scope &= ", partner " & partnerContract.Partner_Code.Value & ", contract " & partnerContract.Contract_Code.Value
            End If

            Dim orders As DataTable
            Try
                orders = GDatabase.GetTable(sql & " ORDER BY Partner_CompanyCode, Partner_Code, OrderDate, InternalRef", args.ToArray())
            Catch ex As Exception
                Fail(ex.Message, scope)
                Return False
            End Try
            mLog.Log("Generation: " & scope & ", " & orders.Rows.Count & " order(s)")
            RaiseEvent MessageEvent(orders.Rows.Count & " order(s) to integrate (" & scope & ")")
            RaiseEvent ProgressEvent(orders.Rows.Count, 0)

            Dim failed As Integer = 0
            Dim cashStateId As Long = 0
            Dim cashStateKey As String = Nothing
            Dim partner As New GDta.GPartner
            For i As Integer = 0 To orders.Rows.Count - 1
                Dim order As New GDta.GOrder
                order.Load(orders.Rows(i))
                Dim text As String = "Order " & order.OrderID.Value
                Try
                    If Not partner.Find(New GBString(CStr(orders.Rows(i)("Partner_CompanyCode"))), New GBString(CStr(orders.Rows(i)("Partner_Code")))) OrElse Trim(partner.CashDeskCode.Value) = "" Then
                        Throw New InvalidOperationException(text & ": partner " & CStr(orders.Rows(i)("Partner_Code")) & " not found or without cash desk")
                    End If
                    ' Failed items: the platform could not deliver them, so the order cannot become a sale.
                    Dim itemErrors As New List(Of String)
                    For Each row As DataRow In GDatabase.GetTable("SELECT * FROM WebOrderItem WHERE InternalRef=@p0 AND (ErrorCode<>0 OR SuccessfulFlag=0) ORDER BY rowid", order.InternalRef.Value).Rows
                        Dim item As New GDta.GOrderItem
                        GDta.GPersistBase.Fill(item, row)
                        item.OrderItemID.SQLToVB(row("Id"))
                        itemErrors.Add("item " & item.OrderItemID.Value & ": " & item.ErrorMessage.Value)
                        mLog.Log(text & ", " & itemErrors(itemErrors.Count - 1))
                        RaiseEvent OrderItemErrorEvent(item, order)
                    Next
                    If itemErrors.Count > 0 Then Throw New InvalidOperationException(text & " not integrated: " & String.Join("; ", itemErrors))

                    ' A new cash desk (orders come sorted by partner) opens or reopens its cash state.
                    Dim key As String = partner.CashDeskCompanyCode.Value & "-" & partner.CashDeskCode.Value
                    If key <> cashStateKey Then
                        cashStateId = OpenCashState(partner, accDate)
                        cashStateKey = key
                        RaiseEvent StartCashStateEvent("Cash desk " & partner.CashDeskCode.Value & ", " & accDate & " (cash state " & cashStateId & ")")
                    End If

                    Dim amount As Double = CDbl(orders.Rows(i)("OrderAmount"))
                    Dim stamp As Object = GDta.GPersistBase.ToSQL(Now)
                    Dim saleId, transactionId As Long
                    GDatabase.BeginTransaction()
                    Try
                        GDatabase.Execute("INSERT INTO Sale (CompanyCode, InternalRef, Reference, Partner_CompanyCode, Partner_Code, Contract_CompanyCode, Contract_Code, AccountingDate, Amount) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8)",
                                          mCompanyCode, order.InternalRef.Value, orders.Rows(i)("ConfirmationNumber"), orders.Rows(i)("Partner_CompanyCode"), orders.Rows(i)("Partner_Code"), orders.Rows(i)("Contract_CompanyCode"), orders.Rows(i)("Contract_Code"), accDate & " 00:00:00", amount)
                        saleId = CLng(GDatabase.Scalar("SELECT last_insert_rowid()"))
                        GDatabase.Execute("INSERT INTO SaleTransaction (CashStateId, SaleId, TransactionDate, Amount) VALUES (@p0, @p1, @p2, @p3)", cashStateId, saleId, stamp, amount)
                        transactionId = CLng(GDatabase.Scalar("SELECT last_insert_rowid()"))
                        GDatabase.Execute("UPDATE WebOrder SET IntegrationDate=@p0, AccountingDate=@p1 WHERE InternalRef=@p2", stamp, accDate & " 00:00:00", order.InternalRef.Value)
                        GDatabase.CommitTransaction()
                    Catch
                        GDatabase.RollbackTransaction()
                        Throw
                    End Try
                    text &= " (" & CStr(orders.Rows(i)("ConfirmationNumber")) & ") " & amount.ToString("0.00") & ": sale " & saleId
                    mLog.Log(text & ", transaction " & transactionId & ", cash state " & cashStateId)
                    GDta.GAuditLog.Write(GDta.GDeclaration.ELogType.ltrAudit, GDta.GDeclaration.EContractorService.ESale, orders.Rows(i)("Partner_CompanyCode"), orders.Rows(i)("Partner_Code"), orders.Rows(i)("Contract_Code"), text)
                    RaiseEvent CashStateEvent(CStr(cashStateId), CStr(transactionId), text)
                Catch ex As Exception
                    failed += 1
                    Fail(ex.Message, order.InternalRef.Value)
                    GDta.GAuditLog.Write(GDta.GDeclaration.ELogType.ltrErr, GDta.GDeclaration.EContractorService.ESale, orders.Rows(i)("Partner_CompanyCode"), orders.Rows(i)("Partner_Code"), orders.Rows(i)("Contract_Code"), ex.Message)
                End Try
                RaiseEvent ProgressEvent(orders.Rows.Count, i + 1)
            Next

            mLog.Log("End: " & (orders.Rows.Count - failed) & " order(s) integrated, " & failed & " failed")
            RaiseEvent MessageEvent((orders.Rows.Count - failed) & " order(s) integrated, " & failed & " failed")
            Return failed = 0
        End Function

        ' The cash state of the partner's cash desk for the date, opened under the partner's user when none is.
        Private Function OpenCashState(ByVal partner As GDta.GPartner, ByVal accDate As String) As Long
            Dim id As Object = GDatabase.Scalar("SELECT CashStateId FROM CashState WHERE CompanyCode=@p0 AND CashDeskCode=@p1 AND date(AccountingDate)=date(@p2)", mCompanyCode, partner.CashDeskCode.Value, accDate)
            If id IsNot Nothing AndAlso Not IsDBNull(id) Then Return CLng(id)
            GDatabase.Execute("INSERT INTO CashState (CompanyCode, CashDeskCode, CashierCode, AccountingDate, OpenDate) VALUES (@p0, @p1, @p2, @p3, @p4)",
                              mCompanyCode, partner.CashDeskCode.Value, partner.UserCode.Value, accDate & " 00:00:00", GDta.GPersistBase.ToSQL(Now))
            Return CLng(GDatabase.Scalar("SELECT last_insert_rowid()"))
        End Function

        ' Logs the error and raises it through the shared error object.
        Private Sub Fail(ByVal text As String, ByVal info As String)
            GError.Current.InitWithString(text, GBasic.GDeclaration.EErrorLevel.ELError, "GSaleGenerator", "Generate", info)
            mLog.Log("Error: " & text & " [" & info & "]")
            RaiseEvent ErrorEvent(GError.Current)
        End Sub

    End Class

End Namespace

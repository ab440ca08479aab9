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

        ' True when a sale was generated from the order with this reference (confirmation number).
        Public Shared Function IsOrderProduced(ByVal companyCode As String, ByVal reference As String) As Boolean
            Return CInt(GDatabase.Scalar("SELECT COUNT(*) FROM Sale WHERE CompanyCode=@p0 AND Reference=@p1", companyCode, reference)) > 0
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

        ' allOrders: also the orders that failed before (not only the new ones).
        Public Sub New(ByVal companyCode As GBString, ByVal allOrders As Boolean)
            mCompanyCode = companyCode.Value
            mAllOrders = allOrders
        End Sub

        ' The log of this company's generations.
        Public ReadOnly Property GetLogFilePath As String
            Get
                Return Path.Combine(Path.Combine(If(GHome.Folder, ""), "log"), "SaleGenerator_" & Trim(mCompanyCode) & ".log")
            End Get
        End Property

        ' Turns the orders not yet integrated (of one partner contract, or all with Nothing) into sales
        ' dated accountingDate.
        Public Function Generate(ByVal accountingDate As GBDate, ByVal partnerContract As GDta.GPartnerContract) As Boolean
            Throw New NotImplementedException("J14/J3 sale generation")
        End Function

    End Class

End Namespace

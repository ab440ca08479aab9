' Stand-in for the GDta library's global object (not the real library): start-up, the DTA message
' catalogue, the database it works on, transactions and the company-wide lists.
Imports System.IO
Imports GBasic
Imports GData

Namespace GDta

    Public Class GGDta

        Public Shared MMessage As New GMMessage
        ' The driver the program was written for (SQL Server); the stand-in database is SQLite.
        Public Shared BaseType As GBasic.GDeclaration.EDBDriverType = GBasic.GDeclaration.EDBDriverType.EEMPTY
        Public Shared DSN As String = ""

        Private Shared mInTransaction As Boolean

        Friend Shared ReadOnly Property InTransaction As Boolean
            Get
                Return mInTransaction
            End Get
        End Property

        ' Opens the database of the home folder (unless open) and loads the GMGDTA catalogue.
        Public Shared Function Init() As Boolean
            If GDatabase.FilePath = "" AndAlso Not GDatabase.Open(GGData.DatabasePath()) Then Return False
            DSN = GDatabase.FilePath
            BaseType = GBasic.GDeclaration.EDBDriverType.eSQLServer
            Return MMessage.Init(GHome.PathOf("Message", "GMGDTA.mdb"))
        End Function

        ' Monitoring: dsn names the database file; empty means the home folder's one.
        Public Shared Function InitFromWebService(ByVal dsn As String) As Boolean
            If Not String.IsNullOrEmpty(dsn) AndAlso File.Exists(dsn) Then
                If Not GDatabase.Open(dsn) Then Return False
            End If
            Return Init()
        End Function

        ' The shared publisher whose report files the forms write and read.
        Public Shared Function CreatePublisher(ByVal version As String) As Boolean
            GDTAPublisher.DTAPublisher = New GDTAPublisher(version, Nothing)
            Return True
        End Function

        ' The company's configuration: a G370Config or GHS2Config when its ACType says so, a plain
        ' GConfig (no access control) when the company has none.
        Public Shared Function GetConfig(ByVal companyCode As GBString, ByRef config As GConfig) As Boolean
            Dim table As DataTable = GDatabase.GetTable("SELECT * FROM DTAConfig WHERE CompanyCode=@p0", companyCode.Value)
            If table.Rows.Count = 0 Then
                config = New GConfig(companyCode.Value)
                Return False
            End If
            config = GConfig.FromRow(table.Rows(0))
            Return True
        End Function

        Public Shared Function GetAllConfigs() As List(Of GConfig)
            Dim list As New List(Of GConfig)
            For Each row As DataRow In GDatabase.GetTable("SELECT * FROM DTAConfig ORDER BY CompanyCode").Rows
                list.Add(GConfig.FromRow(row))
            Next
            Return list
        End Function

        ' The company's partners; all partners without a company or with a blank code (none chosen).
        Public Shared Function GetPartners(Optional ByVal companyCode As GBString = Nothing) As List(Of GPartner)
            If companyCode Is Nothing OrElse Trim(companyCode.Value) = "" Then Return GPersistBase.LoadList(Of GPartner)("SELECT * FROM Partner ORDER BY CompanyCode, Code")
            Return GPersistBase.LoadList(Of GPartner)("SELECT * FROM Partner WHERE CompanyCode=@p0 ORDER BY Code", companyCode.Value)
        End Function

        ' The company's contracts; all contracts without a company.
        Public Shared Function GetContracts(Optional ByVal companyCode As GBString = Nothing) As GCollectionGContract
            Dim result As New GCollectionGContract
            If companyCode Is Nothing Then
                result.AddRange(GPersistBase.LoadList(Of GContract)("SELECT * FROM Contract ORDER BY CompanyCode, Code"))
            Else
                result.AddRange(GPersistBase.LoadList(Of GContract)("SELECT * FROM Contract WHERE CompanyCode=@p0 ORDER BY Code", companyCode.Value))
            End If
            Return result
        End Function

        ' Every contract link of the company's partners; Nothing after a database error.
        Public Shared Function GetPartnerContracts(ByVal companyCode As GBString) As List(Of GPartnerContract)
            Try
                Return GPersistBase.LoadList(Of GPartnerContract)("SELECT * FROM PartnerContract WHERE Partner_CompanyCode=@p0 ORDER BY Partner_Code, Contract_Code", companyCode.Value)
            Catch ex As Exception
                GPersistBase.SetError(ex.Message, "GGDta", "GetPartnerContracts")
                Return Nothing
            End Try
        End Function

        Public Shared Sub BeginTransaction()
            GDatabase.BeginTransaction()
            mInTransaction = True
        End Sub

        Public Shared Sub EndTransaction(ByVal commit As Boolean)
            mInTransaction = False
            If commit Then
                GDatabase.CommitTransaction()
            Else
                GDatabase.RollbackTransaction()
            End If
        End Sub

        ' 370 check before publishing: the partner's cash desk must be one of the company's web cash desks.
        Public Shared Function ControlCashDesk(ByVal companyCode As GBString, ByVal partnerCode As GBString) As Boolean
            Dim partner As New GPartner
            If Not partner.Find(companyCode, partnerCode) Then Return False
            Dim deskId As Integer
            If Not Integer.TryParse(Trim(partner.CashDeskCode.Value), deskId) Then deskId = -1
            If CInt(GDatabase.Scalar("SELECT COUNT(*) FROM G370WebCashDesk WHERE CompanyCode=@p0 AND CashDeskId=@p1", companyCode.Value, deskId)) > 0 Then Return True
            GPersistBase.SetError("No 370 web cash desk for cash desk " & partner.CashDeskCode.Value, "GGDta", "ControlCashDesk")
            Return False
        End Function

        ' SQL Server needs N'' literals for Unicode text; SQLite text is Unicode already.
        Public Shared Function MakeQueryUnicode(ByVal sql As String) As String
            Return sql
        End Function

        ' The order (by internal reference) with its items, ticket items and attributes; the audit log
        ' keeps a line of it.
        Public Shared Function DeleteOrder(ByVal internalRef As GBString, Optional ByVal ownTransaction As Boolean = True) As Boolean
            Return GPersistBase.Run(ownTransaction, "GGDta", "DeleteOrder",
                Sub()
                    For Each row As DataRow In GDatabase.GetTable("SELECT * FROM WebOrder WHERE InternalRef=@p0", internalRef.Value).Rows
                        GAuditLog.Write(GDeclaration.ELogType.ltrAudit, GDeclaration.EContractorService.EOrder, row("Partner_CompanyCode"), row("Partner_Code"), row("Contract_Code"), "Order " & CStr(row("Id")) & " deleted")
                    Next
                    For Each table As String In {"WebAttribute", "WebTicketItem", "WebOrderItem", "WebOrder"}
                        GDatabase.Execute("DELETE FROM " & table & " WHERE InternalRef=@p0", internalRef.Value)
                    Next
                End Sub)
        End Function

    End Class

    ' Imported by the sale generation form; the library's global instance.
    Public Class GDtaGlobal
    End Class

End Namespace

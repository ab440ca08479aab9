' Stand-in for the GSDControl library (not the real library): the access-control system (370 / HS2),
' its ski domains, pools, product checks and OCC keys, answered from its own tables (ACConfig,
' ACContractor, ACSkiDomain, ACSkiPool, ACWebCashDesk, ACProduct, ACControlData, ACHS2,
' SupportedChipType, OccKey, OccCashDesk; see stubs/Demo/Small.sql).
Imports GBasic
Imports GData

Namespace GSDControl

    Public Class GSDGlobal
        Public ReadOnly Property GGSDC As New GGSDControl
    End Class

    Public Class GCommonConfig
        Public Property RegionId As Integer
    End Class

    Public Class GGSDControl
        ' The access-control database: the same database as the back office's.
        Public Property DSN As String = ""
        Public ReadOnly Property CommonConfig As New GCommonConfig

        ' Reads the region and the access-control type; type 0 means no access control.
        Public Function Init() As Boolean
            Try
                DSN = GDatabase.FilePath
                Dim table As DataTable = GDatabase.GetTable("SELECT RegionId, ACType FROM ACConfig")
                GAccessControl.CurrentAccessControl = Nothing
                If table.Rows.Count > 0 Then
                    CommonConfig.RegionId = CInt(table.Rows(0)("RegionId"))
                    Dim acType As Integer = CInt(table.Rows(0)("ACType"))
                    If acType <> GAccessControl.AccessControlTypeEnum.ControlNone Then GAccessControl.CurrentAccessControl = New GAccessControl(CType(acType, GAccessControl.AccessControlTypeEnum))
                End If
                Return True
            Catch ex As Exception
                GError.Current.InitWithString(ex.Message, GBasic.GDeclaration.EErrorLevel.ELError, "GGSDControl", "Init")
                Return False
            End Try
        End Function

        ' The emitting company (contractor) that controls the ticket for the request's company and price group.
        Public Function FindControlData(ByVal request As GDevice.GRequest, ByVal ticketCode As String, ByRef answer As GFindControlDataSki370Answer) As Boolean
            Dim id As Object = GDatabase.Scalar("SELECT EmitCompanyId FROM ACControlData WHERE CompanyCode=@p0 AND TicketCode=@p1 AND PriceGroupCode=@p2", request.CompanyCode.Value, ticketCode, request.PriceGroupCode.Value)
            If id Is Nothing OrElse IsDBNull(id) Then
                answer = Nothing
                GError.Current.InitWithString("No control data for ticket " & ticketCode, GBasic.GDeclaration.EErrorLevel.EWarning, "GGSDControl", "FindControlData", request.CompanyCode.Value)
                Return False
            End If
            answer = New GFindControlDataSki370Answer With {.EmitCompanyId = CInt(id)}
            Return True
        End Function
    End Class

    Public Class GFindControlDataSki370Answer
        Public Property EmitCompanyId As Integer
    End Class

    Public Class ValidationView
        Public Property Value As Boolean
        Public Property ErrorCode As String = ""
    End Class

    ' The product asked about: price group, ticket and ticket usage.
    Public Class GProductFilter
        Public Property PriceGroup As GPriceGroup
        Public Property Ticket As GTicket
        Public Property TicketUsage As Object
    End Class

    Public Class GAccessControl

        Public Enum AccessControlTypeEnum
            ControlNone = 0
            Control370 = 1
            ControlHS2 = 2
        End Enum

        Public Enum AccessControlFeaturesEnum
            AllowDepot = 1
            EnableIndividualPublication = 2
        End Enum

        ' Nothing when the back office has no access control.
        Public Shared Property CurrentAccessControl As GAccessControl

        Public ReadOnly Property AccessControlType As AccessControlTypeEnum

        Public Sub New(ByVal type As AccessControlTypeEnum)
            AccessControlType = type
        End Sub

        Private Shared Function IsSet(ByVal value As Object) As Boolean
            Return value IsNot Nothing AndAlso Not IsDBNull(value) AndAlso CInt(value) <> 0
        End Function

        ' The system answers for a company that it knows and that is online.
        Public Function Connect(ByVal companyCode As String) As GBBoolean
            Dim result As New GBBoolean
            result.Value = IsSet(GDatabase.Scalar("SELECT Online FROM ACContractor WHERE CompanyCode=@p0", companyCode))
            If Not result.Value Then GError.Current.InitWithString("Access control not reachable for company " & companyCode, GBasic.GDeclaration.EErrorLevel.EError, "GAccessControl", "Connect")
            Return result
        End Function

        ' The point of sale of the web cash desk known by contractor, client id and ticket seller.
        Public Function GetWebCashDeskConfig(ByVal contractorId As String, ByVal clientId As String, ByVal ticketSellerId As String, ByRef pointOfSaleName As String) As GBBoolean
            Dim result As New GBBoolean
            Dim name As Object = GDatabase.Scalar("SELECT PointOfSaleName FROM ACWebCashDesk WHERE ContractorId=@p0 AND ClientID=@p1 AND TicketSellerId=@p2", contractorId, clientId, ticketSellerId)
            result.Value = name IsNot Nothing AndAlso Not IsDBNull(name)
            If result.Value Then pointOfSaleName = CStr(name)
            Return result
        End Function

        ' The issuer, receiver and day change of the HS2 system at that host and port.
        Public Function GetHS2Config(ByVal hostName As String, ByVal portNumber As Integer, ByRef issuerId As Integer, ByRef receiverId As Integer, ByRef dayChange As Date) As GBBoolean
            Dim result As New GBBoolean
            Dim table As DataTable = GDatabase.GetTable("SELECT IssuerId, ReceiverId, DayChange FROM ACHS2 WHERE HostName=@p0 AND PortNumber=@p1", hostName, portNumber)
            result.Value = table.Rows.Count > 0
            If result.Value Then
                issuerId = CInt(table.Rows(0)("IssuerId"))
                receiverId = CInt(table.Rows(0)("ReceiverId"))
                dayChange = Date.Today.Add(TimeSpan.Parse(CStr(table.Rows(0)("DayChange"))))
            Else
                GError.Current.InitWithString("No HS2 system at " & hostName & ":" & portNumber, GBasic.GDeclaration.EErrorLevel.EError, "GAccessControl", "GetHS2Config")
            End If
            Return result
        End Function

        Public Function IsAccessControlFeatureSupported(ByVal feature As AccessControlFeaturesEnum) As Boolean
            Return IsSet(GDatabase.Scalar("SELECT " & feature.ToString() & " FROM ACConfig"))
        End Function

        Public Function GetDTAContractorId(ByVal companyCode As String) As String
            Dim id As Object = GDatabase.Scalar("SELECT ContractorId FROM ACContractor WHERE CompanyCode=@p0", companyCode)
            Return If(id Is Nothing OrElse IsDBNull(id), "", CStr(id))
        End Function

        ' ErrorCode "1": the device (web cash desk client id) is unknown to the company's contractor;
        ' "2": the product is not configured; otherwise the product's configured answer ("0" = right).
        Public Function CheckDTAProductConfiguration(ByVal companyCode As String, ByVal filter As GProductFilter, ByVal deviceSerial As Integer) As ValidationView
            Dim result As New ValidationView
            If CInt(GDatabase.Scalar("SELECT COUNT(*) FROM ACWebCashDesk w JOIN ACContractor c ON c.ContractorId=w.ContractorId WHERE c.CompanyCode=@p0 AND w.ClientID=@p1", companyCode, deviceSerial.ToString())) = 0 Then
                result.ErrorCode = "1"
            Else
                Dim code As Object = GDatabase.Scalar("SELECT ErrorCode FROM ACProduct WHERE CompanyCode=@p0 AND TicketCode=@p1 AND PriceGroupCode=@p2 AND TicketUsage=@p3", filter.Ticket.CompanyCode.Value, filter.Ticket.Code.Value, filter.PriceGroup.Code.Value, CStr(filter.TicketUsage))
                result.ErrorCode = If(code Is Nothing OrElse IsDBNull(code), "2", CStr(code))
            End If
            result.Value = (result.ErrorCode = "0")
            Return result
        End Function
    End Class

    Public Class GACSkiDomain
        Public Property SDCompanyID As Integer
        Public Property SDDomainCode As Short
        Public Property SDLabel As String = ""

        Private Sub Load(ByVal row As DataRow)
            SDCompanyID = CInt(row("SDCompanyId"))
            SDDomainCode = CShort(row("SDDomainCode"))
            SDLabel = CStr(row("SDLabel"))
        End Sub

        Public Function FindByCompanyID(ByVal companyId As Integer) As Boolean
            Dim table As DataTable = GDatabase.GetTable("SELECT * FROM ACSkiDomain WHERE SDCompanyId=@p0", companyId)
            If table.Rows.Count = 0 Then Return False
            Load(table.Rows(0))
            Return True
        End Function

        Public Shared Function GetAllDomains() As List(Of GACSkiDomain)
            Dim list As New List(Of GACSkiDomain)
            For Each row As DataRow In GDatabase.GetTable("SELECT * FROM ACSkiDomain ORDER BY SDCompanyId").Rows
                Dim domain As New GACSkiDomain
                domain.Load(row)
                list.Add(domain)
            Next
            Return list
        End Function
    End Class

    ' The domains each company emits tickets for; several of them make the company multi-activity.
    Public Class GACSkiPool
        Public Shared Function GetAllEmitDomain(ByVal companyCode As String) As Short()
            Dim list As New List(Of Short)
            For Each row As DataRow In GDatabase.GetTable("SELECT SDDomainCode FROM ACSkiPool WHERE CompanyCode=@p0 ORDER BY SDDomainCode", companyCode).Rows
                list.Add(CShort(row("SDDomainCode")))
            Next
            Return list.ToArray()
        End Function

        Public Shared Function MultiActivity(ByVal companyCode As String) As Boolean
            Return GetAllEmitDomain(companyCode).Length > 1
        End Function
    End Class

    Public Class GSupportedChipType
        Public Shared Function GetAll(ByVal companyCode As String) As GDevice.GDeclaration.EChipType()
            Dim list As New List(Of GDevice.GDeclaration.EChipType)
            For Each row As DataRow In GDatabase.GetTable("SELECT ChipType FROM SupportedChipType WHERE CompanyCode=@p0", companyCode).Rows
                list.Add(CType(CInt(row("ChipType")), GDevice.GDeclaration.EChipType))
            Next
            Return list.ToArray()
        End Function
    End Class

    Public Enum OccKeyType
        ECashDeskKey = 1
        ECashDeskPrivateKey = 2
    End Enum

    Public Class GOccKey
        Public Property RegionId As Integer
        Public Property WorkstationId As Integer
        Public Property PKey As String = ""

        Public Shared Function GetAllKeys(ByVal regionId As Integer, ByVal keyType As OccKeyType) As GOccKey()
            Dim list As New List(Of GOccKey)
            For Each row As DataRow In GDatabase.GetTable("SELECT RegionId, WorkstationId, PKey FROM OccKey WHERE RegionId=@p0 AND KeyType=@p1 ORDER BY WorkstationId", regionId, CInt(keyType)).Rows
                list.Add(New GOccKey With {.RegionId = CInt(row("RegionId")), .WorkstationId = CInt(row("WorkstationId")), .PKey = CStr(row("PKey"))})
            Next
            Return list.ToArray()
        End Function

        ' "" when the workstation has no such key.
        Public Shared Function GetKeyValue(ByVal regionId As Integer, ByVal workstationId As Integer, ByVal keyType As OccKeyType) As String
            Dim key As Object = GDatabase.Scalar("SELECT PKey FROM OccKey WHERE RegionId=@p0 AND WorkstationId=@p1 AND KeyType=@p2", regionId, workstationId, CInt(keyType))
            Return If(key Is Nothing OrElse IsDBNull(key), "", CStr(key))
        End Function
    End Class

    ' The OCC workstation of a back-office cash desk.
    Public Class GOccCashDesk
        Public Property CompanyCode As String = ""
        Public Property CashDeskCode As String = ""
        Public Property WorkstationId As Integer

        ' Nothing when the cash desk has no OCC workstation.
        Public Shared Function FindByG7Code(ByVal companyCode As String, ByVal cashDeskCode As String) As GOccCashDesk
            Dim id As Object = GDatabase.Scalar("SELECT WorkstationId FROM OccCashDesk WHERE CompanyCode=@p0 AND CashDeskCode=@p1", companyCode, cashDeskCode)
            If id Is Nothing OrElse IsDBNull(id) Then Return Nothing
            Return New GOccCashDesk With {.CompanyCode = companyCode, .CashDeskCode = cashDeskCode, .WorkstationId = CInt(id)}
        End Function
    End Class

End Namespace

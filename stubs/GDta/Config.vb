' Stand-in for the GDta library's DTA configuration (not the real library): one DTAConfig row per
' company (all access-control types in one table) with its supported languages, manufacturers and,
' for the 370 system, its web cash desks.
Imports GBasic
Imports GData

Namespace GDta

    Public Class GConfig
        Inherits GPersistBase

        Protected Overrides ReadOnly Property TableName As String = "DTAConfig"
        Protected Overrides ReadOnly Property KeyColumns As String() = {"CompanyCode"}

        Public Property CompanyCode As New GBString
        Public Property ACType As GDeclaration.EControlType = GDeclaration.EControlType.ControlNone
        Public Property B2CPaymentTypeCode As New GBString
        Public Property B2CPaymentTypeCompanyCode As New GBString
        Public Property B2CPaymentMoreInfoCode As New GBString
        Public Property B2CPaymentMoreInfoCompanyCode As New GBString
        Public Property OrderPaymentTypeCode As New GBString
        Public Property OrderPaymentTypeCompanyCode As New GBString
        Public Property PITCash As New GBString
        Public Property PITCreditCard As New GBString
        Public Property AddPayment1 As New GBString
        Public Property AddPayment2 As New GBString
        Public Property AddPay1Attribute As New GBString
        Public Property AddPay2Attribute As New GBString
        ' Bit set of the GMGDTA group 2 warnings.
        Public Property PublishWarning As Integer
        ' Only the time is meaningful; null means no limit.
        Public Property SaleTimeLimit As New GBDate
        Public Property SupportedLanguages As New List(Of GSupportedLanguage)
        Public Property SupportedManufacturers As New List(Of GSupportedManufacturer)

        Public Sub New(ByVal companyCode As String)
            Me.CompanyCode.Value = companyCode
        End Sub

        ' The object of the type the row's ACType names.
        Friend Shared Function FromRow(ByVal row As DataRow) As GConfig
            Dim company As String = CStr(row("CompanyCode"))
            Dim config As GConfig
            Select Case CType(CInt(row("ACType")), GDeclaration.EControlType)
                Case GDeclaration.EControlType.Control370
                    config = New G370Config(company)
                Case GDeclaration.EControlType.ControlHS2
                    config = New GHS2Config(company)
                Case Else
                    config = New GConfig(company)
            End Select
            Fill(config, row)
            config.LoadChildren()
            Return config
        End Function

        Protected Overridable Sub LoadChildren()
            SupportedLanguages = LoadList(Of GSupportedLanguage)("SELECT * FROM DTASupportedLanguage WHERE CompanyCode=@p0 ORDER BY LanguageCode", CompanyCode.Value)
            SupportedManufacturers = LoadList(Of GSupportedManufacturer)("SELECT * FROM DTASupportedManufacturer WHERE CompanyCode=@p0 ORDER BY ManufacturerCode", CompanyCode.Value)
        End Sub

        Protected Overridable Sub SaveChildren()
            For Each language As GSupportedLanguage In SupportedLanguages
                language.CompanyCode.Value = CompanyCode.Value
                language.InsertRow()
            Next
            For Each manufacturer As GSupportedManufacturer In SupportedManufacturers
                manufacturer.CompanyCode.Value = CompanyCode.Value
                manufacturer.InsertRow()
            Next
        End Sub

        ' Replaces the company's configuration (row and child rows) by this one, whatever its type.
        Public Overrides Function Update(Optional ByVal ownTransaction As Boolean = True) As Boolean
            Return Run(ownTransaction, "GConfig", "Update",
                Sub()
                    For Each table As String In {"DTASupportedLanguage", "DTASupportedManufacturer", "G370WebCashDesk", "DTAConfig"}
                        GDatabase.Execute("DELETE FROM " & table & " WHERE CompanyCode=@p0", CompanyCode.Value)
                    Next
                    InsertRow()
                    SaveChildren()
                End Sub)
        End Function
    End Class

    ' Configuration for the 370 access-control system.
    Public Class G370Config
        Inherits GConfig

        Public Property Url As New GBString
        Public Property WebCashDesks As New GCollectionG370WebCashDesk

        Public Sub New(ByVal companyCode As String)
            MyBase.New(companyCode)
            ACType = GDeclaration.EControlType.Control370
        End Sub

        Protected Overrides Sub LoadChildren()
            MyBase.LoadChildren()
            WebCashDesks = New GCollectionG370WebCashDesk
            For Each desk As G370WebCashDesk In LoadList(Of G370WebCashDesk)("SELECT * FROM G370WebCashDesk WHERE CompanyCode=@p0 ORDER BY ContractorId, CashDeskId", CompanyCode.Value)
                WebCashDesks.Add(desk)
            Next
        End Sub

        Protected Overrides Sub SaveChildren()
            MyBase.SaveChildren()
            For Each desk As G370WebCashDesk In WebCashDesks
                desk.CompanyCode.Value = CompanyCode.Value
                desk.InsertRow()
            Next
        End Sub
    End Class

    ' Configuration for the HS2 access-control system.
    Public Class GHS2Config
        Inherits GConfig

        Public Property HostName As New GBString
        Public Property PortNumber As Integer
        Public Property IssuerId As Integer
        Public Property ReceiverId As Integer
        ' Only the time is meaningful.
        Public Property DayChange As New GBDate

        Public Sub New(ByVal companyCode As String)
            MyBase.New(companyCode)
            ACType = GDeclaration.EControlType.ControlHS2
        End Sub
    End Class

    ' A web cash desk known to the 370 system; CashDeskId -1 is the web shop.
    Public Class G370WebCashDesk
        Inherits GPersistBase

        Protected Overrides ReadOnly Property TableName As String = "G370WebCashDesk"
        Protected Overrides ReadOnly Property KeyColumns As String() = {"CompanyCode", "ContractorId", "CashDeskId"}

        Public Property CompanyCode As New GBString
        Public Property ContractorId As Integer
        Public Property ClientID As New GBString
        Public Property UserName As New GBString
        Public Property Password As New GBString
        Public Property TicketSellerId As New GBString
        Public Property TicketSellerName As New GBString
        Public Property PointOfSaleName As New GBString
        Public Property CashDeskId As Integer = -1

        ' The desk of this contractor for a cash-desk code; an empty or non-numeric code is the web shop.
        Public Function Find(ByVal companyCode As GBString, ByVal contractorId As Integer, ByVal cashDeskCode As GBString) As Boolean
            Dim deskId As Integer
            If Not Integer.TryParse(Trim(cashDeskCode.Value), deskId) Then deskId = -1
            Return FindByKey(companyCode.Value, contractorId, deskId)
        End Function
    End Class

    ' 1-based, as a VB Collection.
    Public Class GCollectionG370WebCashDesk
        Implements IEnumerable(Of G370WebCashDesk)

        Private ReadOnly mItems As New List(Of G370WebCashDesk)

        Public Sub Add(ByVal item As G370WebCashDesk)
            mItems.Add(item)
        End Sub

        Public Sub Remove(ByVal index As Integer)
            mItems.RemoveAt(index - 1)
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As G370WebCashDesk
            Get
                Return mItems(index - 1)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return mItems.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of G370WebCashDesk) Implements IEnumerable(Of G370WebCashDesk).GetEnumerator
            Return mItems.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mItems.GetEnumerator()
        End Function
    End Class

    Public Class GSupportedLanguage
        Inherits GPersistBase

        Protected Overrides ReadOnly Property TableName As String = "DTASupportedLanguage"
        Protected Overrides ReadOnly Property KeyColumns As String() = {"CompanyCode", "LanguageCode"}

        Public Property CompanyCode As New GBString
        Public Property LanguageCode As GData.GDeclaration.EListLanguage
    End Class

    Public Class GSupportedManufacturer
        Inherits GPersistBase

        Protected Overrides ReadOnly Property TableName As String = "DTASupportedManufacturer"
        Protected Overrides ReadOnly Property KeyColumns As String() = {"CompanyCode", "ManufacturerCode"}

        Public Property CompanyCode As New GBString
        Public Property ManufacturerCode As New GBString
        Public Property ManufacturerLabel As New GBString
    End Class

End Namespace

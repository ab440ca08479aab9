Option Strict Off
Option Explicit On

'''<summary>
'''Typed data set of the order list reports (OrderViewListReport, DetailledOrderList): the company,
'''the orders as the follow-up grid shows them (already formatted text), and for the detailed list
'''each order's items and their tickets. Values are added in column order with Rows.Add(Object()).
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class OrderViewListDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableCompany As CompanyDataTable
    
    Private tableOrderView As OrderViewDataTable
    
    Private tableOrderItemView As OrderItemViewDataTable
    
    Private tableTicketItemView As TicketItemViewDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property Company() As CompanyDataTable
        Get
            Return Me.tableCompany
        End Get
    End Property
    
    Public ReadOnly Property OrderView() As OrderViewDataTable
        Get
            Return Me.tableOrderView
        End Get
    End Property
    
    Public ReadOnly Property OrderItemView() As OrderItemViewDataTable
        Get
            Return Me.tableOrderItemView
        End Get
    End Property
    
    Public ReadOnly Property TicketItemView() As TicketItemViewDataTable
        Get
            Return Me.tableTicketItemView
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "OrderViewListDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/OrderViewListDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tableCompany = New CompanyDataTable
        MyBase.Tables.Add(Me.tableCompany)
        Me.tableOrderView = New OrderViewDataTable
        MyBase.Tables.Add(Me.tableOrderView)
        Me.tableOrderItemView = New OrderItemViewDataTable
        MyBase.Tables.Add(Me.tableOrderItemView)
        Me.tableTicketItemView = New TicketItemViewDataTable
        MyBase.Tables.Add(Me.tableTicketItemView)
    End Sub
    
    '''<summary>
    '''The Company table.
    '''</summary>
    Public Class CompanyDataTable
        Inherits Global.System.Data.DataTable
        
        Private columnId As Global.System.Data.DataColumn
        
        Private columnLogo As Global.System.Data.DataColumn
        
        Private columnIcon As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "Company"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnId
            End Get
        End Property
        
        Public ReadOnly Property LogoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLogo
            End Get
        End Property
        
        Public ReadOnly Property IconColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIcon
            End Get
        End Property
        
        Private Sub InitClass()
            Me.columnId = New Global.System.Data.DataColumn("Id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnId)
            Me.columnLogo = New Global.System.Data.DataColumn("Logo", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLogo)
            Me.columnIcon = New Global.System.Data.DataColumn("Icon", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIcon)
        End Sub
    End Class
    
    '''<summary>
    '''The OrderView table.
    '''</summary>
    Public Class OrderViewDataTable
        Inherits Global.System.Data.DataTable
        
        Private columnPartner As Global.System.Data.DataColumn
        
        Private columnContract As Global.System.Data.DataColumn
        
        Private columnIntegration As Global.System.Data.DataColumn
        
        Private columnAmount As Global.System.Data.DataColumn
        
        Private columnOrderDate As Global.System.Data.DataColumn
        
        Private columnId As Global.System.Data.DataColumn
        
        Private columnConfirmationNumber As Global.System.Data.DataColumn
        
        Private columnVoucherNumber As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "OrderView"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property PartnerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPartner
            End Get
        End Property
        
        Public ReadOnly Property ContractColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContract
            End Get
        End Property
        
        Public ReadOnly Property IntegrationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIntegration
            End Get
        End Property
        
        Public ReadOnly Property AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmount
            End Get
        End Property
        
        Public ReadOnly Property OrderDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderDate
            End Get
        End Property
        
        Public ReadOnly Property IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnId
            End Get
        End Property
        
        Public ReadOnly Property ConfirmationNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnConfirmationNumber
            End Get
        End Property
        
        Public ReadOnly Property VoucherNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVoucherNumber
            End Get
        End Property
        
        Private Sub InitClass()
            Me.columnPartner = New Global.System.Data.DataColumn("Partner", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPartner)
            Me.columnContract = New Global.System.Data.DataColumn("Contract", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContract)
            Me.columnIntegration = New Global.System.Data.DataColumn("Integration", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIntegration)
            Me.columnAmount = New Global.System.Data.DataColumn("Amount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmount)
            Me.columnOrderDate = New Global.System.Data.DataColumn("OrderDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderDate)
            Me.columnId = New Global.System.Data.DataColumn("Id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnId)
            Me.columnConfirmationNumber = New Global.System.Data.DataColumn("ConfirmationNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConfirmationNumber)
            Me.columnVoucherNumber = New Global.System.Data.DataColumn("VoucherNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVoucherNumber)
        End Sub
    End Class
    
    '''<summary>
    '''The OrderItemView table.
    '''</summary>
    Public Class OrderItemViewDataTable
        Inherits Global.System.Data.DataTable
        
        Private columnOrderId As Global.System.Data.DataColumn
        
        Private columnTicketPrice As Global.System.Data.DataColumn
        
        Private columnQuantity As Global.System.Data.DataColumn
        
        Private columnTicketCode As Global.System.Data.DataColumn
        
        Private columnOrderItemId As Global.System.Data.DataColumn
        
        Private columnErrorMessage As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "OrderItemView"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property OrderIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderId
            End Get
        End Property
        
        Public ReadOnly Property TicketPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTicketPrice
            End Get
        End Property
        
        Public ReadOnly Property QuantityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuantity
            End Get
        End Property
        
        Public ReadOnly Property TicketCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTicketCode
            End Get
        End Property
        
        Public ReadOnly Property OrderItemIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderItemId
            End Get
        End Property
        
        Public ReadOnly Property ErrorMessageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnErrorMessage
            End Get
        End Property
        
        Private Sub InitClass()
            Me.columnOrderId = New Global.System.Data.DataColumn("OrderId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderId)
            Me.columnTicketPrice = New Global.System.Data.DataColumn("TicketPrice", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTicketPrice)
            Me.columnQuantity = New Global.System.Data.DataColumn("Quantity", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuantity)
            Me.columnTicketCode = New Global.System.Data.DataColumn("TicketCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTicketCode)
            Me.columnOrderItemId = New Global.System.Data.DataColumn("OrderItemId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderItemId)
            Me.columnErrorMessage = New Global.System.Data.DataColumn("ErrorMessage", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnErrorMessage)
        End Sub
    End Class
    
    '''<summary>
    '''The TicketItemView table.
    '''</summary>
    Public Class TicketItemViewDataTable
        Inherits Global.System.Data.DataTable
        
        Private columnOrderItemId As Global.System.Data.DataColumn
        
        Private columnIdentification As Global.System.Data.DataColumn
        
        Private columnPermissionSerialNumber As Global.System.Data.DataColumn
        
        Private columnErrorMessage As Global.System.Data.DataColumn
        
        Private columnTicketItemId As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "TicketItemView"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property OrderItemIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderItemId
            End Get
        End Property
        
        Public ReadOnly Property IdentificationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdentification
            End Get
        End Property
        
        Public ReadOnly Property PermissionSerialNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPermissionSerialNumber
            End Get
        End Property
        
        Public ReadOnly Property ErrorMessageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnErrorMessage
            End Get
        End Property
        
        Public ReadOnly Property TicketItemIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTicketItemId
            End Get
        End Property
        
        Private Sub InitClass()
            Me.columnOrderItemId = New Global.System.Data.DataColumn("OrderItemId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderItemId)
            Me.columnIdentification = New Global.System.Data.DataColumn("Identification", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdentification)
            Me.columnPermissionSerialNumber = New Global.System.Data.DataColumn("PermissionSerialNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPermissionSerialNumber)
            Me.columnErrorMessage = New Global.System.Data.DataColumn("ErrorMessage", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnErrorMessage)
            Me.columnTicketItemId = New Global.System.Data.DataColumn("TicketItemId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTicketItemId)
        End Sub
    End Class
End Class

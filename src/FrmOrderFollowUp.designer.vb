<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrderFollowUp
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOrderFollowUp))
        Me.cmdRefresh = New System.Windows.Forms.Button()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.fraFilters = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlButtons = New System.Windows.Forms.FlowLayoutPanel()
        Me.cmdMoreCriteria = New System.Windows.Forms.Button()
        Me.cmdReset = New System.Windows.Forms.Button()
        Me.cmdFilter = New System.Windows.Forms.Button()
        Me.pnlAdvancedCriteria = New System.Windows.Forms.Panel()
        Me.cmbOrderType = New System.Windows.Forms.ComboBox()
        Me.lblOrderType = New System.Windows.Forms.Label()
        Me.txtPaymentTransactionCode = New System.Windows.Forms.TextBox()
        Me.txtAttributeValue = New System.Windows.Forms.TextBox()
        Me.txtAttributeKey = New System.Windows.Forms.TextBox()
        Me.txtPermissionSerialNumber = New System.Windows.Forms.TextBox()
        Me.lblPermissionSerialNumber = New System.Windows.Forms.Label()
        Me.lblPaymentTransactionCode = New System.Windows.Forms.Label()
        Me.lblAttributeValue = New System.Windows.Forms.Label()
        Me.lblAttributeKey = New System.Windows.Forms.Label()
        Me.cmbPartner = New System.Windows.Forms.ComboBox()
        Me.lblPartner = New System.Windows.Forms.Label()
        Me.txtTicketSellerId = New System.Windows.Forms.TextBox()
        Me.lblSeller = New System.Windows.Forms.Label()
        Me.txtOrderID = New System.Windows.Forms.TextBox()
        Me.lblOrderId = New System.Windows.Forms.Label()
        Me.pnlStandardCriteria = New System.Windows.Forms.Panel()
        Me.txtConfirmationNumber = New System.Windows.Forms.TextBox()
        Me.lblConfirmationNumber = New System.Windows.Forms.Label()
        Me.cmbIntegration = New System.Windows.Forms.ComboBox()
        Me.cmbCompInsertDate = New System.Windows.Forms.ComboBox()
        Me.txtVoucher = New System.Windows.Forms.TextBox()
        Me.cmbCompOrdDate = New System.Windows.Forms.ComboBox()
        Me.lblContract = New System.Windows.Forms.Label()
        Me.lblAccountingStat = New System.Windows.Forms.Label()
        Me.pkrOrderDate = New System.Windows.Forms.DateTimePicker()
        Me.pkrInsertDate = New System.Windows.Forms.DateTimePicker()
        Me.pkrStartValidityDate = New System.Windows.Forms.DateTimePicker()
        Me.lblVoucher = New System.Windows.Forms.Label()
        Me.lblClientName = New System.Windows.Forms.Label()
        Me.txtClientName = New System.Windows.Forms.TextBox()
        Me.lblIdentification = New System.Windows.Forms.Label()
        Me.pkrAccountingDate = New System.Windows.Forms.DateTimePicker()
        Me.txtIdentification = New System.Windows.Forms.TextBox()
        Me.cmbCompAccountingDate = New System.Windows.Forms.ComboBox()
        Me.chkAccountingDate = New System.Windows.Forms.CheckBox()
        Me.chkValidityDate = New System.Windows.Forms.CheckBox()
        Me.chkOrderDate = New System.Windows.Forms.CheckBox()
        Me.chkInsertDate = New System.Windows.Forms.CheckBox()
        Me.cmbCompValDate = New System.Windows.Forms.ComboBox()
        Me.cmbOperationType = New System.Windows.Forms.ComboBox()
        Me.cmbContract = New System.Windows.Forms.ComboBox()
        Me.lblOperationType = New System.Windows.Forms.Label()
        Me.cmbOrderStat = New System.Windows.Forms.ComboBox()
        Me.lblOrderStat = New System.Windows.Forms.Label()
        Me.tdbgOrder = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.cmdOpen = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.fraFilters.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.pnlButtons.SuspendLayout()
        Me.pnlAdvancedCriteria.SuspendLayout()
        Me.pnlStandardCriteria.SuspendLayout()
        CType(Me.tdbgOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdRefresh
        '
        Me.cmdRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRefresh.Location = New System.Drawing.Point(274, 3)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(106, 27)
        Me.cmdRefresh.TabIndex = 0
        Me.cmdRefresh.Text = "cmdRefresh"
        Me.cmdRefresh.UseVisualStyleBackColor = True
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint.Location = New System.Drawing.Point(610, 3)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(106, 27)
        Me.cmdPrint.TabIndex = 3
        Me.cmdPrint.Text = "cmdPrint"
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(722, 3)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(106, 27)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "cmdCancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'fraFilters
        '
        Me.fraFilters.AutoSize = True
        Me.fraFilters.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.fraFilters.Controls.Add(Me.TableLayoutPanel1)
        Me.fraFilters.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fraFilters.Location = New System.Drawing.Point(3, 3)
        Me.fraFilters.Name = "fraFilters"
        Me.fraFilters.Size = New System.Drawing.Size(830, 252)
        Me.fraFilters.TabIndex = 0
        Me.fraFilters.TabStop = False
        Me.fraFilters.Text = "FraFilters"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.pnlButtons, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.pnlAdvancedCriteria, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.pnlStandardCriteria, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(824, 233)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'pnlButtons
        '
        Me.pnlButtons.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlButtons.Controls.Add(Me.cmdMoreCriteria)
        Me.pnlButtons.Controls.Add(Me.cmdReset)
        Me.pnlButtons.Controls.Add(Me.cmdFilter)
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlButtons.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.pnlButtons.Location = New System.Drawing.Point(3, 196)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(818, 34)
        Me.pnlButtons.TabIndex = 1
        '
        'cmdMoreCriteria
        '
        Me.cmdMoreCriteria.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMoreCriteria.AutoSize = True
        Me.cmdMoreCriteria.Location = New System.Drawing.Point(722, 3)
        Me.cmdMoreCriteria.Name = "cmdMoreCriteria"
        Me.cmdMoreCriteria.Size = New System.Drawing.Size(93, 27)
        Me.cmdMoreCriteria.TabIndex = 2
        Me.cmdMoreCriteria.Text = "cmdMoreCriteria"
        Me.cmdMoreCriteria.UseVisualStyleBackColor = True
        '
        'cmdReset
        '
        Me.cmdReset.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdReset.Location = New System.Drawing.Point(631, 3)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(85, 27)
        Me.cmdReset.TabIndex = 1
        Me.cmdReset.Text = "cmdReset"
        Me.cmdReset.UseVisualStyleBackColor = True
        '
        'cmdFilter
        '
        Me.cmdFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFilter.Location = New System.Drawing.Point(545, 3)
        Me.cmdFilter.Name = "cmdFilter"
        Me.cmdFilter.Size = New System.Drawing.Size(80, 27)
        Me.cmdFilter.TabIndex = 0
        Me.cmdFilter.Text = "cmdFilter"
        Me.cmdFilter.UseVisualStyleBackColor = True
        '
        'pnlAdvancedCriteria
        '
        Me.pnlAdvancedCriteria.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlAdvancedCriteria.Controls.Add(Me.cmbOrderType)
        Me.pnlAdvancedCriteria.Controls.Add(Me.lblOrderType)
        Me.pnlAdvancedCriteria.Controls.Add(Me.txtPaymentTransactionCode)
        Me.pnlAdvancedCriteria.Controls.Add(Me.txtAttributeValue)
        Me.pnlAdvancedCriteria.Controls.Add(Me.txtAttributeKey)
        Me.pnlAdvancedCriteria.Controls.Add(Me.txtPermissionSerialNumber)
        Me.pnlAdvancedCriteria.Controls.Add(Me.lblPermissionSerialNumber)
        Me.pnlAdvancedCriteria.Controls.Add(Me.lblPaymentTransactionCode)
        Me.pnlAdvancedCriteria.Controls.Add(Me.lblAttributeValue)
        Me.pnlAdvancedCriteria.Controls.Add(Me.lblAttributeKey)
        Me.pnlAdvancedCriteria.Controls.Add(Me.cmbPartner)
        Me.pnlAdvancedCriteria.Controls.Add(Me.lblPartner)
        Me.pnlAdvancedCriteria.Controls.Add(Me.txtTicketSellerId)
        Me.pnlAdvancedCriteria.Controls.Add(Me.lblSeller)
        Me.pnlAdvancedCriteria.Controls.Add(Me.txtOrderID)
        Me.pnlAdvancedCriteria.Controls.Add(Me.lblOrderId)
        Me.pnlAdvancedCriteria.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlAdvancedCriteria.Location = New System.Drawing.Point(3, 114)
        Me.pnlAdvancedCriteria.Name = "pnlAdvancedCriteria"
        Me.pnlAdvancedCriteria.Size = New System.Drawing.Size(818, 76)
        Me.pnlAdvancedCriteria.TabIndex = 0
        '
        'cmbOrderType
        '
        Me.cmbOrderType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbOrderType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrderType.FormattingEnabled = True
        Me.cmbOrderType.Location = New System.Drawing.Point(432, 29)
        Me.cmbOrderType.Name = "cmbOrderType"
        Me.cmbOrderType.Size = New System.Drawing.Size(102, 21)
        Me.cmbOrderType.Sorted = False
        Me.cmbOrderType.TabIndex = 9
        '
        'lblOrderType
        '
        Me.lblOrderType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOrderType.AutoSize = True
        Me.lblOrderType.Location = New System.Drawing.Point(344, 32)
        Me.lblOrderType.Name = "lblOrderType"
        Me.lblOrderType.Size = New System.Drawing.Size(73, 13)
        Me.lblOrderType.TabIndex = 8
        Me.lblOrderType.Text = "lblOrderType :"
        '
        'txtPaymentTransactionCode
        '
        Me.txtPaymentTransactionCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPaymentTransactionCode.Location = New System.Drawing.Point(131, 56)
        Me.txtPaymentTransactionCode.Name = "txtPaymentTransactionCode"
        Me.txtPaymentTransactionCode.Size = New System.Drawing.Size(207, 20)
        Me.txtPaymentTransactionCode.TabIndex = 5
        '
        'txtAttributeValue
        '
        Me.txtAttributeValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAttributeValue.Location = New System.Drawing.Point(681, 30)
        Me.txtAttributeValue.Name = "txtAttributeValue"
        Me.txtAttributeValue.Size = New System.Drawing.Size(134, 20)
        Me.txtAttributeValue.TabIndex = 15
        '
        'txtAttributeKey
        '
        Me.txtAttributeKey.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAttributeKey.Location = New System.Drawing.Point(681, 5)
        Me.txtAttributeKey.Name = "txtAttributeKey"
        Me.txtAttributeKey.Size = New System.Drawing.Size(134, 20)
        Me.txtAttributeKey.TabIndex = 13
        '
        'txtPermissionSerialNumber
        '
        Me.txtPermissionSerialNumber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPermissionSerialNumber.Location = New System.Drawing.Point(131, 29)
        Me.txtPermissionSerialNumber.Name = "txtPermissionSerialNumber"
        Me.txtPermissionSerialNumber.Size = New System.Drawing.Size(207, 20)
        Me.txtPermissionSerialNumber.TabIndex = 3
        '
        'lblPermissionSerialNumber
        '
        Me.lblPermissionSerialNumber.AutoSize = True
        Me.lblPermissionSerialNumber.Location = New System.Drawing.Point(0, 32)
        Me.lblPermissionSerialNumber.Name = "lblPermissionSerialNumber"
        Me.lblPermissionSerialNumber.Size = New System.Drawing.Size(136, 13)
        Me.lblPermissionSerialNumber.TabIndex = 2
        Me.lblPermissionSerialNumber.Text = "lblPermissionSerialNumber :"
        '
        'lblPaymentTransactionCode
        '
        Me.lblPaymentTransactionCode.AutoSize = True
        Me.lblPaymentTransactionCode.Location = New System.Drawing.Point(0, 59)
        Me.lblPaymentTransactionCode.Name = "lblPaymentTransactionCode"
        Me.lblPaymentTransactionCode.Size = New System.Drawing.Size(139, 13)
        Me.lblPaymentTransactionCode.TabIndex = 4
        Me.lblPaymentTransactionCode.Text = "lblPaymentTransactionCode"
        '
        'lblAttributeValue
        '
        Me.lblAttributeValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAttributeValue.AutoSize = True
        Me.lblAttributeValue.Location = New System.Drawing.Point(560, 30)
        Me.lblAttributeValue.Name = "lblAttributeValue"
        Me.lblAttributeValue.Size = New System.Drawing.Size(89, 13)
        Me.lblAttributeValue.TabIndex = 14
        Me.lblAttributeValue.Text = "lblAttributeValue :"
        '
        'lblAttributeKey
        '
        Me.lblAttributeKey.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAttributeKey.AutoSize = True
        Me.lblAttributeKey.Location = New System.Drawing.Point(560, 5)
        Me.lblAttributeKey.Name = "lblAttributeKey"
        Me.lblAttributeKey.Size = New System.Drawing.Size(80, 13)
        Me.lblAttributeKey.TabIndex = 12
        Me.lblAttributeKey.Text = "lblAttributeKey :"
        '
        'cmbPartner
        '
        Me.cmbPartner.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPartner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPartner.FormattingEnabled = True
        Me.cmbPartner.Location = New System.Drawing.Point(432, 2)
        Me.cmbPartner.Name = "cmbPartner"
        Me.cmbPartner.Size = New System.Drawing.Size(102, 21)
        Me.cmbPartner.Sorted = True
        Me.cmbPartner.TabIndex = 7
        '
        'lblPartner
        '
        Me.lblPartner.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPartner.AutoSize = True
        Me.lblPartner.Location = New System.Drawing.Point(344, 5)
        Me.lblPartner.Name = "lblPartner"
        Me.lblPartner.Size = New System.Drawing.Size(57, 13)
        Me.lblPartner.TabIndex = 6
        Me.lblPartner.Text = "lblPartner :"
        '
        'txtTicketSellerId
        '
        Me.txtTicketSellerId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTicketSellerId.Location = New System.Drawing.Point(432, 56)
        Me.txtTicketSellerId.Name = "txtTicketSellerId"
        Me.txtTicketSellerId.Size = New System.Drawing.Size(102, 20)
        Me.txtTicketSellerId.TabIndex = 11
        '
        'lblSeller
        '
        Me.lblSeller.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSeller.AutoSize = True
        Me.lblSeller.Location = New System.Drawing.Point(344, 59)
        Me.lblSeller.Name = "lblSeller"
        Me.lblSeller.Size = New System.Drawing.Size(49, 13)
        Me.lblSeller.TabIndex = 10
        Me.lblSeller.Text = "lblSeller :"
        '
        'txtOrderID
        '
        Me.txtOrderID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOrderID.Location = New System.Drawing.Point(131, 2)
        Me.txtOrderID.Name = "txtOrderID"
        Me.txtOrderID.Size = New System.Drawing.Size(207, 20)
        Me.txtOrderID.TabIndex = 1
        '
        'lblOrderId
        '
        Me.lblOrderId.AutoSize = True
        Me.lblOrderId.Location = New System.Drawing.Point(0, 5)
        Me.lblOrderId.Name = "lblOrderId"
        Me.lblOrderId.Size = New System.Drawing.Size(58, 13)
        Me.lblOrderId.TabIndex = 0
        Me.lblOrderId.Text = "lblOrderId :"
        '
        'pnlStandardCriteria
        '
        Me.pnlStandardCriteria.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlStandardCriteria.Controls.Add(Me.txtConfirmationNumber)
        Me.pnlStandardCriteria.Controls.Add(Me.lblConfirmationNumber)
        Me.pnlStandardCriteria.Controls.Add(Me.cmbIntegration)
        Me.pnlStandardCriteria.Controls.Add(Me.cmbCompInsertDate)
        Me.pnlStandardCriteria.Controls.Add(Me.txtVoucher)
        Me.pnlStandardCriteria.Controls.Add(Me.cmbCompOrdDate)
        Me.pnlStandardCriteria.Controls.Add(Me.lblContract)
        Me.pnlStandardCriteria.Controls.Add(Me.lblAccountingStat)
        Me.pnlStandardCriteria.Controls.Add(Me.pkrOrderDate)
        Me.pnlStandardCriteria.Controls.Add(Me.pkrInsertDate)
        Me.pnlStandardCriteria.Controls.Add(Me.pkrStartValidityDate)
        Me.pnlStandardCriteria.Controls.Add(Me.lblVoucher)
        Me.pnlStandardCriteria.Controls.Add(Me.lblClientName)
        Me.pnlStandardCriteria.Controls.Add(Me.txtClientName)
        Me.pnlStandardCriteria.Controls.Add(Me.lblIdentification)
        Me.pnlStandardCriteria.Controls.Add(Me.pkrAccountingDate)
        Me.pnlStandardCriteria.Controls.Add(Me.txtIdentification)
        Me.pnlStandardCriteria.Controls.Add(Me.cmbCompAccountingDate)
        Me.pnlStandardCriteria.Controls.Add(Me.chkAccountingDate)
        Me.pnlStandardCriteria.Controls.Add(Me.chkValidityDate)
        Me.pnlStandardCriteria.Controls.Add(Me.chkOrderDate)
        Me.pnlStandardCriteria.Controls.Add(Me.chkInsertDate)
        Me.pnlStandardCriteria.Controls.Add(Me.cmbCompValDate)
        Me.pnlStandardCriteria.Controls.Add(Me.cmbOperationType)
        Me.pnlStandardCriteria.Controls.Add(Me.cmbContract)
        Me.pnlStandardCriteria.Controls.Add(Me.lblOperationType)
        Me.pnlStandardCriteria.Controls.Add(Me.cmbOrderStat)
        Me.pnlStandardCriteria.Controls.Add(Me.lblOrderStat)
        Me.pnlStandardCriteria.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlStandardCriteria.Location = New System.Drawing.Point(3, 3)
        Me.pnlStandardCriteria.Name = "pnlStandardCriteria"
        Me.pnlStandardCriteria.Size = New System.Drawing.Size(818, 105)
        Me.pnlStandardCriteria.TabIndex = 45
        '
        'txtConfirmationNumber
        '
        Me.txtConfirmationNumber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtConfirmationNumber.Location = New System.Drawing.Point(131, 56)
        Me.txtConfirmationNumber.Name = "txtConfirmationNumber"
        Me.txtConfirmationNumber.Size = New System.Drawing.Size(207, 20)
        Me.txtConfirmationNumber.TabIndex = 5
        '
        'lblConfirmationNumber
        '
        Me.lblConfirmationNumber.AutoSize = True
        Me.lblConfirmationNumber.Location = New System.Drawing.Point(0, 58)
        Me.lblConfirmationNumber.Name = "lblConfirmationNumber"
        Me.lblConfirmationNumber.Size = New System.Drawing.Size(118, 13)
        Me.lblConfirmationNumber.TabIndex = 4
        Me.lblConfirmationNumber.Text = "lblConfirmationNumber :"
        '
        'cmbIntegration
        '
        Me.cmbIntegration.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbIntegration.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIntegration.FormattingEnabled = True
        Me.cmbIntegration.Location = New System.Drawing.Point(432, 53)
        Me.cmbIntegration.Name = "cmbIntegration"
        Me.cmbIntegration.Size = New System.Drawing.Size(102, 21)
        Me.cmbIntegration.TabIndex = 13
        '
        'cmbCompInsertDate
        '
        Me.cmbCompInsertDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbCompInsertDate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCompInsertDate.FormattingEnabled = True
        Me.cmbCompInsertDate.Items.AddRange(New Object() {"=", "<>", "<", "<=", ">", ">="})
        Me.cmbCompInsertDate.Location = New System.Drawing.Point(681, 80)
        Me.cmbCompInsertDate.Name = "cmbCompInsertDate"
        Me.cmbCompInsertDate.Size = New System.Drawing.Size(42, 21)
        Me.cmbCompInsertDate.TabIndex = 26
        '
        'txtVoucher
        '
        Me.txtVoucher.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVoucher.Location = New System.Drawing.Point(131, 81)
        Me.txtVoucher.Name = "txtVoucher"
        Me.txtVoucher.Size = New System.Drawing.Size(207, 20)
        Me.txtVoucher.TabIndex = 7
        '
        'cmbCompOrdDate
        '
        Me.cmbCompOrdDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbCompOrdDate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCompOrdDate.FormattingEnabled = True
        Me.cmbCompOrdDate.Items.AddRange(New Object() {"=", "<>", "<", "<=", ">", ">="})
        Me.cmbCompOrdDate.Location = New System.Drawing.Point(681, 28)
        Me.cmbCompOrdDate.Name = "cmbCompOrdDate"
        Me.cmbCompOrdDate.Size = New System.Drawing.Size(42, 21)
        Me.cmbCompOrdDate.TabIndex = 20
        '
        'lblContract
        '
        Me.lblContract.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblContract.AutoSize = True
        Me.lblContract.Location = New System.Drawing.Point(344, 86)
        Me.lblContract.Name = "lblContract"
        Me.lblContract.Size = New System.Drawing.Size(63, 13)
        Me.lblContract.TabIndex = 14
        Me.lblContract.Text = "lblContract :"
        '
        'lblAccountingStat
        '
        Me.lblAccountingStat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccountingStat.AutoSize = True
        Me.lblAccountingStat.Location = New System.Drawing.Point(344, 59)
        Me.lblAccountingStat.Name = "lblAccountingStat"
        Me.lblAccountingStat.Size = New System.Drawing.Size(90, 13)
        Me.lblAccountingStat.TabIndex = 12
        Me.lblAccountingStat.Text = "lblAccountingStat"
        '
        'pkrOrderDate
        '
        Me.pkrOrderDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pkrOrderDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.pkrOrderDate.Location = New System.Drawing.Point(729, 28)
        Me.pkrOrderDate.MinDate = New Date(2006, 6, 1, 0, 0, 0, 0)
        Me.pkrOrderDate.Name = "pkrOrderDate"
        Me.pkrOrderDate.Size = New System.Drawing.Size(87, 20)
        Me.pkrOrderDate.TabIndex = 21
        Me.pkrOrderDate.Value = New Date(2006, 6, 1, 0, 0, 0, 0)
        '
        'pkrInsertDate
        '
        Me.pkrInsertDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pkrInsertDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.pkrInsertDate.Location = New System.Drawing.Point(729, 80)
        Me.pkrInsertDate.MinDate = New Date(2006, 6, 1, 0, 0, 0, 0)
        Me.pkrInsertDate.Name = "pkrInsertDate"
        Me.pkrInsertDate.Size = New System.Drawing.Size(87, 20)
        Me.pkrInsertDate.TabIndex = 27
        Me.pkrInsertDate.Value = New Date(2006, 6, 1, 0, 0, 0, 0)
        '
        'pkrStartValidityDate
        '
        Me.pkrStartValidityDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pkrStartValidityDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.pkrStartValidityDate.Location = New System.Drawing.Point(729, 1)
        Me.pkrStartValidityDate.MinDate = New Date(2006, 6, 1, 0, 0, 0, 0)
        Me.pkrStartValidityDate.Name = "pkrStartValidityDate"
        Me.pkrStartValidityDate.Size = New System.Drawing.Size(87, 20)
        Me.pkrStartValidityDate.TabIndex = 18
        Me.pkrStartValidityDate.Value = New Date(2006, 9, 20, 0, 0, 0, 0)
        '
        'lblVoucher
        '
        Me.lblVoucher.AutoSize = True
        Me.lblVoucher.Location = New System.Drawing.Point(0, 83)
        Me.lblVoucher.Name = "lblVoucher"
        Me.lblVoucher.Size = New System.Drawing.Size(63, 13)
        Me.lblVoucher.TabIndex = 6
        Me.lblVoucher.Text = "lblVoucher :"
        '
        'lblClientName
        '
        Me.lblClientName.AutoSize = True
        Me.lblClientName.Location = New System.Drawing.Point(0, 8)
        Me.lblClientName.Name = "lblClientName"
        Me.lblClientName.Size = New System.Drawing.Size(77, 13)
        Me.lblClientName.TabIndex = 0
        Me.lblClientName.Text = "lblClientName :"
        '
        'txtClientName
        '
        Me.txtClientName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtClientName.Location = New System.Drawing.Point(131, 6)
        Me.txtClientName.Name = "txtClientName"
        Me.txtClientName.Size = New System.Drawing.Size(207, 20)
        Me.txtClientName.TabIndex = 1
        '
        'lblIdentification
        '
        Me.lblIdentification.AutoSize = True
        Me.lblIdentification.Location = New System.Drawing.Point(0, 33)
        Me.lblIdentification.Name = "lblIdentification"
        Me.lblIdentification.Size = New System.Drawing.Size(83, 13)
        Me.lblIdentification.TabIndex = 2
        Me.lblIdentification.Text = "lblIdentification :"
        '
        'pkrAccountingDate
        '
        Me.pkrAccountingDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pkrAccountingDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.pkrAccountingDate.Location = New System.Drawing.Point(729, 54)
        Me.pkrAccountingDate.MinDate = New Date(2006, 6, 1, 0, 0, 0, 0)
        Me.pkrAccountingDate.Name = "pkrAccountingDate"
        Me.pkrAccountingDate.Size = New System.Drawing.Size(87, 20)
        Me.pkrAccountingDate.TabIndex = 24
        Me.pkrAccountingDate.Value = New Date(2006, 6, 1, 0, 0, 0, 0)
        '
        'txtIdentification
        '
        Me.txtIdentification.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIdentification.Location = New System.Drawing.Point(131, 31)
        Me.txtIdentification.Name = "txtIdentification"
        Me.txtIdentification.Size = New System.Drawing.Size(207, 20)
        Me.txtIdentification.TabIndex = 3
        '
        'cmbCompAccountingDate
        '
        Me.cmbCompAccountingDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbCompAccountingDate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCompAccountingDate.FormattingEnabled = True
        Me.cmbCompAccountingDate.Items.AddRange(New Object() {"=", "<>", "<", "<=", ">", ">="})
        Me.cmbCompAccountingDate.Location = New System.Drawing.Point(681, 53)
        Me.cmbCompAccountingDate.Name = "cmbCompAccountingDate"
        Me.cmbCompAccountingDate.Size = New System.Drawing.Size(42, 21)
        Me.cmbCompAccountingDate.TabIndex = 23
        '
        'chkAccountingDate
        '
        Me.chkAccountingDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAccountingDate.Location = New System.Drawing.Point(540, 56)
        Me.chkAccountingDate.Name = "chkAccountingDate"
        Me.chkAccountingDate.Size = New System.Drawing.Size(145, 19)
        Me.chkAccountingDate.TabIndex = 22
        Me.chkAccountingDate.Text = "chkAccountingDate"
        Me.chkAccountingDate.UseVisualStyleBackColor = True
        '
        'chkValidityDate
        '
        Me.chkValidityDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkValidityDate.Location = New System.Drawing.Point(540, 3)
        Me.chkValidityDate.Name = "chkValidityDate"
        Me.chkValidityDate.Size = New System.Drawing.Size(137, 18)
        Me.chkValidityDate.TabIndex = 16
        Me.chkValidityDate.Text = "chkValidityDate"
        Me.chkValidityDate.UseVisualStyleBackColor = True
        '
        'chkOrderDate
        '
        Me.chkOrderDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkOrderDate.Location = New System.Drawing.Point(540, 30)
        Me.chkOrderDate.Name = "chkOrderDate"
        Me.chkOrderDate.Size = New System.Drawing.Size(145, 19)
        Me.chkOrderDate.TabIndex = 19
        Me.chkOrderDate.Text = "chkOrderDate"
        Me.chkOrderDate.UseVisualStyleBackColor = True
        '
        'chkInsertDate
        '
        Me.chkInsertDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkInsertDate.Location = New System.Drawing.Point(540, 82)
        Me.chkInsertDate.Name = "chkInsertDate"
        Me.chkInsertDate.Size = New System.Drawing.Size(145, 19)
        Me.chkInsertDate.TabIndex = 25
        Me.chkInsertDate.Text = "chkInsertDate"
        Me.chkInsertDate.UseVisualStyleBackColor = True
        '
        'cmbCompValDate
        '
        Me.cmbCompValDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbCompValDate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCompValDate.FormattingEnabled = True
        Me.cmbCompValDate.Items.AddRange(New Object() {"=", "<>", "<", "<=", ">", ">="})
        Me.cmbCompValDate.Location = New System.Drawing.Point(681, 1)
        Me.cmbCompValDate.Name = "cmbCompValDate"
        Me.cmbCompValDate.Size = New System.Drawing.Size(42, 21)
        Me.cmbCompValDate.TabIndex = 17
        '
        'cmbOperationType
        '
        Me.cmbOperationType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbOperationType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOperationType.FormattingEnabled = True
        Me.cmbOperationType.Location = New System.Drawing.Point(432, 28)
        Me.cmbOperationType.Name = "cmbOperationType"
        Me.cmbOperationType.Size = New System.Drawing.Size(102, 21)
        Me.cmbOperationType.TabIndex = 11
        '
        'cmbContract
        '
        Me.cmbContract.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbContract.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbContract.FormattingEnabled = True
        Me.cmbContract.Location = New System.Drawing.Point(432, 80)
        Me.cmbContract.Name = "cmbContract"
        Me.cmbContract.Size = New System.Drawing.Size(102, 21)
        Me.cmbContract.Sorted = True
        Me.cmbContract.TabIndex = 15
        '
        'lblOperationType
        '
        Me.lblOperationType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOperationType.AutoSize = True
        Me.lblOperationType.Location = New System.Drawing.Point(344, 33)
        Me.lblOperationType.Name = "lblOperationType"
        Me.lblOperationType.Size = New System.Drawing.Size(87, 13)
        Me.lblOperationType.TabIndex = 10
        Me.lblOperationType.Text = "lblOperationType"
        '
        'cmbOrderStat
        '
        Me.cmbOrderStat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbOrderStat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrderStat.FormattingEnabled = True
        Me.cmbOrderStat.Location = New System.Drawing.Point(432, 3)
        Me.cmbOrderStat.Name = "cmbOrderStat"
        Me.cmbOrderStat.Size = New System.Drawing.Size(102, 21)
        Me.cmbOrderStat.TabIndex = 9
        '
        'lblOrderStat
        '
        Me.lblOrderStat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOrderStat.AutoSize = True
        Me.lblOrderStat.Location = New System.Drawing.Point(344, 8)
        Me.lblOrderStat.Name = "lblOrderStat"
        Me.lblOrderStat.Size = New System.Drawing.Size(62, 13)
        Me.lblOrderStat.TabIndex = 8
        Me.lblOrderStat.Text = "lblOrderStat"
        '
        'tdbgOrder
        '
        Me.tdbgOrder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tdbgOrder.FetchRowStyles = True
        Me.tdbgOrder.GroupByCaption = "Drag a column header here to group by that column"
        Me.tdbgOrder.Images.Add(CType(resources.GetObject("tdbgOrder.Images"), System.Drawing.Image))
        Me.tdbgOrder.Location = New System.Drawing.Point(3, 261)
        Me.tdbgOrder.Name = "tdbgOrder"
        Me.tdbgOrder.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.tdbgOrder.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.tdbgOrder.PreviewInfo.ZoomFactor = 75.0R
        Me.tdbgOrder.PrintInfo.PageSettings = CType(resources.GetObject("tdbgOrder.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.tdbgOrder.Size = New System.Drawing.Size(830, 181)
        Me.tdbgOrder.TabIndex = 1
        Me.tdbgOrder.Text = "C1TrueDBGrid1"
        Me.tdbgOrder.PropBag = resources.GetString("tdbgOrder.PropBag")
        '
        'cmdOpen
        '
        Me.cmdOpen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOpen.Location = New System.Drawing.Point(386, 3)
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Size = New System.Drawing.Size(106, 27)
        Me.cmdOpen.TabIndex = 1
        Me.cmdOpen.Text = "cmdOpen"
        Me.cmdOpen.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.tdbgOrder, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.fraFilters, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(836, 445)
        Me.TableLayoutPanel2.TabIndex = 4
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdCancel)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdPrint)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdDelete)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdOpen)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdRefresh)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 451)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(831, 35)
        Me.FlowLayoutPanel1.TabIndex = 5
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.Location = New System.Drawing.Point(498, 3)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(106, 27)
        Me.cmdDelete.TabIndex = 2
        Me.cmdDelete.Text = "cmdDelete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'frmOrderFollowUp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(846, 489)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(854, 516)
        Me.Name = "frmOrderFollowUp"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmOrderFollowUp"
        Me.fraFilters.ResumeLayout(False)
        Me.fraFilters.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.pnlButtons.ResumeLayout(False)
        Me.pnlButtons.PerformLayout()
        Me.pnlAdvancedCriteria.ResumeLayout(False)
        Me.pnlAdvancedCriteria.PerformLayout()
        Me.pnlStandardCriteria.ResumeLayout(False)
        Me.pnlStandardCriteria.PerformLayout()
        CType(Me.tdbgOrder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdRefresh As System.Windows.Forms.Button
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents fraFilters As System.Windows.Forms.GroupBox
    Friend WithEvents pkrOrderDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblClientName As System.Windows.Forms.Label
    Friend WithEvents pkrStartValidityDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtClientName As System.Windows.Forms.TextBox
    Friend WithEvents txtIdentification As System.Windows.Forms.TextBox
    Friend WithEvents lblIdentification As System.Windows.Forms.Label
    Friend WithEvents cmdReset As System.Windows.Forms.Button
    Friend WithEvents txtOrderID As System.Windows.Forms.TextBox
    Friend WithEvents lblOrderId As System.Windows.Forms.Label
    Friend WithEvents tdbgOrder As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents chkValidityDate As System.Windows.Forms.CheckBox
    Friend WithEvents chkOrderDate As System.Windows.Forms.CheckBox
    Friend WithEvents cmbCompValDate As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCompOrdDate As System.Windows.Forms.ComboBox
    Friend WithEvents lblOperationType As System.Windows.Forms.Label
    Friend WithEvents cmbOperationType As System.Windows.Forms.ComboBox
    Friend WithEvents lblOrderStat As System.Windows.Forms.Label
    Friend WithEvents cmbOrderStat As System.Windows.Forms.ComboBox
    Friend WithEvents lblAccountingStat As System.Windows.Forms.Label
    Friend WithEvents cmbIntegration As System.Windows.Forms.ComboBox
    Friend WithEvents cmdFilter As System.Windows.Forms.Button
    Friend WithEvents txtPaymentTransactionCode As System.Windows.Forms.TextBox
    Friend WithEvents lblPaymentTransactionCode As System.Windows.Forms.Label
    Friend WithEvents cmbContract As System.Windows.Forms.ComboBox
    Friend WithEvents lblContract As System.Windows.Forms.Label
    Friend WithEvents cmdOpen As System.Windows.Forms.Button
    Friend WithEvents lblPartner As System.Windows.Forms.Label
    Friend WithEvents cmbPartner As System.Windows.Forms.ComboBox
    Friend WithEvents txtVoucher As System.Windows.Forms.TextBox
    Friend WithEvents lblVoucher As System.Windows.Forms.Label
    Friend WithEvents cmbCompInsertDate As System.Windows.Forms.ComboBox
    Friend WithEvents chkInsertDate As System.Windows.Forms.CheckBox
    Friend WithEvents pkrInsertDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents pkrAccountingDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbCompAccountingDate As System.Windows.Forms.ComboBox
    Friend WithEvents chkAccountingDate As System.Windows.Forms.CheckBox
    Friend WithEvents lblPermissionSerialNumber As System.Windows.Forms.Label
    Friend WithEvents txtPermissionSerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtTicketSellerId As System.Windows.Forms.TextBox
    Friend WithEvents lblSeller As System.Windows.Forms.Label
    Friend WithEvents txtAttributeKey As System.Windows.Forms.TextBox
    Friend WithEvents txtAttributeValue As System.Windows.Forms.TextBox
    Friend WithEvents lblAttributeValue As System.Windows.Forms.Label
    Friend WithEvents lblAttributeKey As System.Windows.Forms.Label
    Friend WithEvents cmdMoreCriteria As System.Windows.Forms.Button
    Friend WithEvents pnlStandardCriteria As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlAdvancedCriteria As System.Windows.Forms.Panel
    Friend WithEvents pnlButtons As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblOrderType As System.Windows.Forms.Label
    Friend WithEvents cmbOrderType As System.Windows.Forms.ComboBox
    Friend WithEvents txtConfirmationNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblConfirmationNumber As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents cmdDelete As System.Windows.Forms.Button

End Class

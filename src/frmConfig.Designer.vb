<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfig
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents TabPage370 As System.Windows.Forms.TabPage
    Friend WithEvents cmbControlType As System.Windows.Forms.ComboBox
	Friend WithEvents lblControlType As System.Windows.Forms.Label
	Friend WithEvents TabPageGen As System.Windows.Forms.TabPage
	Friend WithEvents SSTab As System.Windows.Forms.TabControl
	Friend WithEvents TabPagePublish As System.Windows.Forms.TabPage
	Friend WithEvents lblWarnings As System.Windows.Forms.Label
    Friend WithEvents chkWarningList As System.Windows.Forms.CheckedListBox
    Public WithEvents gcmbOrderPaymentTypeCode As GXComboBox.GComboBox
    Friend WithEvents GcmbB2CPaymentTypeCode As GXComboBox.GComboBox
    Friend WithEvents GcmbB2CPaymentMoreInfoCode As GXComboBox.GComboBox
    Friend WithEvents lblOrderPaymentTypeCode As System.Windows.Forms.Label
	Friend WithEvents TabPageLanguage As System.Windows.Forms.TabPage
    Public WithEvents lstLanguageList As System.Windows.Forms.ListBox
    Public WithEvents lblLanguageList As System.Windows.Forms.Label
    Public WithEvents cmdRemoveLanguage As System.Windows.Forms.Button
    Public WithEvents cmdAddLanguage As System.Windows.Forms.Button
    Public WithEvents lblSelectedLanguageList As System.Windows.Forms.Label
	Friend WithEvents TabPageSale As System.Windows.Forms.TabPage
    Public WithEvents lstSelectedLanguageList As System.Windows.Forms.ListBox
	Friend WithEvents lblWebCashDeskList As System.Windows.Forms.Label
    Public WithEvents cmdOpenACWebCashDesk As System.Windows.Forms.Button
    Public WithEvents cmdNewACWebCashDesk As System.Windows.Forms.Button
    Public WithEvents cmdDeleteACWebCashDesk As System.Windows.Forms.Button
    Public WithEvents WebCashDeskGrid As C1.Win.C1TrueDBGrid.C1TrueDBGrid
	Friend WithEvents TabPageHS2 As System.Windows.Forms.TabPage
	Friend WithEvents lblPortNumber As System.Windows.Forms.Label
    Friend WithEvents txtHostName As System.Windows.Forms.TextBox
    Friend WithEvents lblHostName As System.Windows.Forms.Label
    Friend WithEvents txtPortNumber As GXNumeric.GNumeric
    Friend WithEvents lblSaleTimeLimit As System.Windows.Forms.Label
    Public WithEvents mskSaleTimeLimit As GXMask.GMask
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
	Friend WithEvents TabPageManufacturer As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Public WithEvents lstManufacturerList As System.Windows.Forms.ListBox
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Public WithEvents cmdAddManufacturer As System.Windows.Forms.Button
    Public WithEvents cmdRemoveManufacturer As System.Windows.Forms.Button
    Public WithEvents lstSelectedManufacturerList As System.Windows.Forms.ListBox
    Public WithEvents lblManufacturerList As System.Windows.Forms.Label
    Public WithEvents lblSelectedManufacturerList As System.Windows.Forms.Label
    Public WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Public WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents Button2 As System.Windows.Forms.Button
    Public WithEvents ListBox2 As System.Windows.Forms.ListBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabPagePayment As System.Windows.Forms.TabPage
    Friend WithEvents lblAdditionalPayment2 As System.Windows.Forms.Label
    Friend WithEvents lblPITAmountCreditCard As System.Windows.Forms.Label
    Friend WithEvents lblAdditionalPayment1 As System.Windows.Forms.Label
    Friend WithEvents lblPitAmountCash As System.Windows.Forms.Label
    Friend WithEvents gcmbAddPayment2 As GXComboBox.GComboBox
    Friend WithEvents gcmbAddPayment1 As GXComboBox.GComboBox
    Friend WithEvents gcmbPITCreditCard As GXComboBox.GComboBox
    Friend WithEvents gcmbPITCash As GXComboBox.GComboBox
    Friend WithEvents gcmbAddPay2Attribute As GXComboBox.GComboBox
    Friend WithEvents lblAddPayment2Attribute As System.Windows.Forms.Label
    Friend WithEvents gcmbAddPaym1Attribute As GXComboBox.GComboBox
    Friend WithEvents lblAddPayment1Attribute As System.Windows.Forms.Label
    Friend WithEvents lblDayChange As System.Windows.Forms.Label
    Public WithEvents mskDayChange As GXMask.GMask
    Friend WithEvents cmdLoadHs2Config As System.Windows.Forms.Button
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdSearch As System.Windows.Forms.Button
    Public WithEvents mskLogo As System.Windows.Forms.TextBox
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents lblLogo As System.Windows.Forms.Label
    Friend WithEvents lblUrl As System.Windows.Forms.Label
    Public WithEvents lblB2CPaymentMoreInfoCode As System.Windows.Forms.Label
    Public WithEvents lblB2CPaymentTypeCode As System.Windows.Forms.Label
    Friend WithEvents txtUrl As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfig))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdSearch = New System.Windows.Forms.Button()
        Me.mskLogo = New System.Windows.Forms.TextBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lblLogo = New System.Windows.Forms.Label()
        Me.lblB2CPaymentTypeCode = New System.Windows.Forms.Label()
        Me.GcmbB2CPaymentTypeCode = New GXComboBox.GComboBox()
        Me.gcmbOrderPaymentTypeCode = New GXComboBox.GComboBox()
        Me.lblOrderPaymentTypeCode = New System.Windows.Forms.Label()
        Me.GcmbB2CPaymentMoreInfoCode = New GXComboBox.GComboBox()
        Me.lblB2CPaymentMoreInfoCode = New System.Windows.Forms.Label()
        Me.txtUrl = New System.Windows.Forms.TextBox()
        Me.lblUrl = New System.Windows.Forms.Label()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.TabPageManufacturer = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.lstManufacturerList = New System.Windows.Forms.ListBox()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdAddManufacturer = New System.Windows.Forms.Button()
        Me.cmdRemoveManufacturer = New System.Windows.Forms.Button()
        Me.lstSelectedManufacturerList = New System.Windows.Forms.ListBox()
        Me.lblManufacturerList = New System.Windows.Forms.Label()
        Me.lblSelectedManufacturerList = New System.Windows.Forms.Label()
        Me.TabPageLanguage = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblLanguageList = New System.Windows.Forms.Label()
        Me.lstSelectedLanguageList = New System.Windows.Forms.ListBox()
        Me.lblSelectedLanguageList = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdRemoveLanguage = New System.Windows.Forms.Button()
        Me.cmdAddLanguage = New System.Windows.Forms.Button()
        Me.lstLanguageList = New System.Windows.Forms.ListBox()
        Me.TabPagePublish = New System.Windows.Forms.TabPage()
        Me.lblWarnings = New System.Windows.Forms.Label()
        Me.chkWarningList = New System.Windows.Forms.CheckedListBox()
        Me.TabPageSale = New System.Windows.Forms.TabPage()
        Me.mskSaleTimeLimit = New GXMask.GMask()
        Me.lblSaleTimeLimit = New System.Windows.Forms.Label()
        Me.TabPagePayment = New System.Windows.Forms.TabPage()
        Me.gcmbAddPay2Attribute = New GXComboBox.GComboBox()
        Me.lblAddPayment2Attribute = New System.Windows.Forms.Label()
        Me.gcmbAddPaym1Attribute = New GXComboBox.GComboBox()
        Me.lblAddPayment1Attribute = New System.Windows.Forms.Label()
        Me.gcmbAddPayment2 = New GXComboBox.GComboBox()
        Me.gcmbAddPayment1 = New GXComboBox.GComboBox()
        Me.gcmbPITCreditCard = New GXComboBox.GComboBox()
        Me.gcmbPITCash = New GXComboBox.GComboBox()
        Me.lblAdditionalPayment2 = New System.Windows.Forms.Label()
        Me.lblPITAmountCreditCard = New System.Windows.Forms.Label()
        Me.lblAdditionalPayment1 = New System.Windows.Forms.Label()
        Me.lblPitAmountCash = New System.Windows.Forms.Label()
        Me.TabPageGen = New System.Windows.Forms.TabPage()
        Me.TabPage370 = New System.Windows.Forms.TabPage()
        Me.WebCashDeskGrid = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.lblWebCashDeskList = New System.Windows.Forms.Label()
        Me.cmdOpenACWebCashDesk = New System.Windows.Forms.Button()
        Me.cmdNewACWebCashDesk = New System.Windows.Forms.Button()
        Me.cmdDeleteACWebCashDesk = New System.Windows.Forms.Button()
        Me.TabPageHS2 = New System.Windows.Forms.TabPage()
        Me.cmdLoadHs2Config = New System.Windows.Forms.Button()
        Me.lblDayChange = New System.Windows.Forms.Label()
        Me.mskDayChange = New GXMask.GMask()
        Me.txtPortNumber = New GXNumeric.GNumeric()
        Me.lblPortNumber = New System.Windows.Forms.Label()
        Me.txtHostName = New System.Windows.Forms.TextBox()
        Me.lblHostName = New System.Windows.Forms.Label()
        Me.cmbControlType = New System.Windows.Forms.ComboBox()
        Me.lblControlType = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.GcmbB2CPaymentTypeCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcmbOrderPaymentTypeCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GcmbB2CPaymentMoreInfoCode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab.SuspendLayout()
        Me.TabPageManufacturer.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TabPageLanguage.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TabPagePublish.SuspendLayout()
        Me.TabPageSale.SuspendLayout()
        CType(Me.mskSaleTimeLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagePayment.SuspendLayout()
        CType(Me.gcmbAddPay2Attribute, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcmbAddPaym1Attribute, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcmbAddPayment2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcmbAddPayment1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcmbPITCreditCard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcmbPITCash, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageGen.SuspendLayout()
        Me.TabPage370.SuspendLayout()
        CType(Me.WebCashDeskGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageHS2.SuspendLayout()
        CType(Me.mskDayChange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPortNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdSearch
        '
        Me.cmdSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSearch.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSearch.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSearch.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSearch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSearch.Location = New System.Drawing.Point(766, 40)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSearch.Size = New System.Drawing.Size(36, 27)
        Me.cmdSearch.TabIndex = 4
        Me.cmdSearch.Text = "..."
        Me.cmdSearch.UseVisualStyleBackColor = True
        '
        'mskLogo
        '
        Me.mskLogo.AcceptsReturn = True
        Me.mskLogo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mskLogo.BackColor = System.Drawing.SystemColors.Window
        Me.mskLogo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.mskLogo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskLogo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.mskLogo.Location = New System.Drawing.Point(154, 40)
        Me.mskLogo.MaxLength = 64
        Me.mskLogo.Multiline = True
        Me.mskLogo.Name = "mskLogo"
        Me.mskLogo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mskLogo.Size = New System.Drawing.Size(606, 25)
        Me.mskLogo.TabIndex = 3
        Me.mskLogo.WordWrap = False
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(655, 483)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(92, 27)
        Me.cmdOK.TabIndex = 3
        Me.cmdOK.Text = "cmdOK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(753, 483)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(92, 27)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "cmdCancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'lblLogo
        '
        Me.lblLogo.AutoSize = True
        Me.lblLogo.BackColor = System.Drawing.SystemColors.Control
        Me.lblLogo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLogo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLogo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLogo.Location = New System.Drawing.Point(25, 44)
        Me.lblLogo.Name = "lblLogo"
        Me.lblLogo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLogo.Size = New System.Drawing.Size(57, 16)
        Me.lblLogo.TabIndex = 2
        Me.lblLogo.Text = "lblLogo :"
        '
        'lblB2CPaymentTypeCode
        '
        Me.lblB2CPaymentTypeCode.BackColor = System.Drawing.SystemColors.Control
        Me.lblB2CPaymentTypeCode.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblB2CPaymentTypeCode.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB2CPaymentTypeCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblB2CPaymentTypeCode.Location = New System.Drawing.Point(17, 37)
        Me.lblB2CPaymentTypeCode.Name = "lblB2CPaymentTypeCode"
        Me.lblB2CPaymentTypeCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblB2CPaymentTypeCode.Size = New System.Drawing.Size(406, 16)
        Me.lblB2CPaymentTypeCode.TabIndex = 0
        Me.lblB2CPaymentTypeCode.Text = "lblB2CPaymentTypeCode :"
        '
        'GcmbB2CPaymentTypeCode
        '
        Me.GcmbB2CPaymentTypeCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GcmbB2CPaymentTypeCode.BackColor = System.Drawing.SystemColors.Window
        Me.GcmbB2CPaymentTypeCode.FontSize = CType(10, Short)
        Me.GcmbB2CPaymentTypeCode.GEnabled = True
        Me.GcmbB2CPaymentTypeCode.Location = New System.Drawing.Point(198, 34)
        Me.GcmbB2CPaymentTypeCode.Mask = Nothing
        Me.GcmbB2CPaymentTypeCode.MaxLength = CType(5, Short)
        Me.GcmbB2CPaymentTypeCode.Name = "GcmbB2CPaymentTypeCode"
        Me.GcmbB2CPaymentTypeCode.SelectedIndex = -1
        Me.GcmbB2CPaymentTypeCode.SelectedItem = Nothing
        Me.GcmbB2CPaymentTypeCode.Size = New System.Drawing.Size(608, 26)
        Me.GcmbB2CPaymentTypeCode.TabIndex = 1
        Me.GcmbB2CPaymentTypeCode.Tabul = False
        Me.GcmbB2CPaymentTypeCode.TextProportion = 0.16R
        Me.GcmbB2CPaymentTypeCode.UpperLower = False
        Me.GcmbB2CPaymentTypeCode.VisibleText = True
        '
        'gcmbOrderPaymentTypeCode
        '
        Me.gcmbOrderPaymentTypeCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcmbOrderPaymentTypeCode.BackColor = System.Drawing.SystemColors.Window
        Me.gcmbOrderPaymentTypeCode.FontSize = CType(10, Short)
        Me.gcmbOrderPaymentTypeCode.GEnabled = True
        Me.gcmbOrderPaymentTypeCode.Location = New System.Drawing.Point(198, 105)
        Me.gcmbOrderPaymentTypeCode.Mask = Nothing
        Me.gcmbOrderPaymentTypeCode.MaxLength = CType(5, Short)
        Me.gcmbOrderPaymentTypeCode.Name = "gcmbOrderPaymentTypeCode"
        Me.gcmbOrderPaymentTypeCode.SelectedIndex = -1
        Me.gcmbOrderPaymentTypeCode.SelectedItem = Nothing
        Me.gcmbOrderPaymentTypeCode.Size = New System.Drawing.Size(608, 26)
        Me.gcmbOrderPaymentTypeCode.TabIndex = 5
        Me.gcmbOrderPaymentTypeCode.Tabul = False
        Me.gcmbOrderPaymentTypeCode.TextProportion = 0.16R
        Me.gcmbOrderPaymentTypeCode.UpperLower = False
        Me.gcmbOrderPaymentTypeCode.VisibleText = True
        '
        'lblOrderPaymentTypeCode
        '
        Me.lblOrderPaymentTypeCode.AutoSize = True
        Me.lblOrderPaymentTypeCode.Location = New System.Drawing.Point(17, 107)
        Me.lblOrderPaymentTypeCode.Name = "lblOrderPaymentTypeCode"
        Me.lblOrderPaymentTypeCode.Size = New System.Drawing.Size(169, 16)
        Me.lblOrderPaymentTypeCode.TabIndex = 4
        Me.lblOrderPaymentTypeCode.Text = "lblOrderPaymentTypeCode :"
        '
        'GcmbB2CPaymentMoreInfoCode
        '
        Me.GcmbB2CPaymentMoreInfoCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GcmbB2CPaymentMoreInfoCode.BackColor = System.Drawing.SystemColors.Window
        Me.GcmbB2CPaymentMoreInfoCode.FontSize = CType(10, Short)
        Me.GcmbB2CPaymentMoreInfoCode.GEnabled = True
        Me.GcmbB2CPaymentMoreInfoCode.Location = New System.Drawing.Point(198, 70)
        Me.GcmbB2CPaymentMoreInfoCode.Mask = Nothing
        Me.GcmbB2CPaymentMoreInfoCode.MaxLength = CType(5, Short)
        Me.GcmbB2CPaymentMoreInfoCode.Name = "GcmbB2CPaymentMoreInfoCode"
        Me.GcmbB2CPaymentMoreInfoCode.SelectedIndex = -1
        Me.GcmbB2CPaymentMoreInfoCode.SelectedItem = Nothing
        Me.GcmbB2CPaymentMoreInfoCode.Size = New System.Drawing.Size(608, 26)
        Me.GcmbB2CPaymentMoreInfoCode.TabIndex = 3
        Me.GcmbB2CPaymentMoreInfoCode.Tabul = False
        Me.GcmbB2CPaymentMoreInfoCode.TextProportion = 0.16R
        Me.GcmbB2CPaymentMoreInfoCode.UpperLower = False
        Me.GcmbB2CPaymentMoreInfoCode.VisibleText = True
        '
        'lblB2CPaymentMoreInfoCode
        '
        Me.lblB2CPaymentMoreInfoCode.BackColor = System.Drawing.SystemColors.Control
        Me.lblB2CPaymentMoreInfoCode.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblB2CPaymentMoreInfoCode.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB2CPaymentMoreInfoCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblB2CPaymentMoreInfoCode.Location = New System.Drawing.Point(17, 73)
        Me.lblB2CPaymentMoreInfoCode.Name = "lblB2CPaymentMoreInfoCode"
        Me.lblB2CPaymentMoreInfoCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblB2CPaymentMoreInfoCode.Size = New System.Drawing.Size(406, 23)
        Me.lblB2CPaymentMoreInfoCode.TabIndex = 2
        Me.lblB2CPaymentMoreInfoCode.Text = "lblB2CPaymentMoreInfoCode :"
        '
        'txtUrl
        '
        Me.txtUrl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUrl.Location = New System.Drawing.Point(194, 16)
        Me.txtUrl.Name = "txtUrl"
        Me.txtUrl.Size = New System.Drawing.Size(608, 23)
        Me.txtUrl.TabIndex = 1
        '
        'lblUrl
        '
        Me.lblUrl.AutoSize = True
        Me.lblUrl.Location = New System.Drawing.Point(34, 19)
        Me.lblUrl.Name = "lblUrl"
        Me.lblUrl.Size = New System.Drawing.Size(46, 16)
        Me.lblUrl.TabIndex = 0
        Me.lblUrl.Text = "lblUrl :"
        '
        'SSTab
        '
        Me.SSTab.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SSTab.Controls.Add(Me.TabPageManufacturer)
        Me.SSTab.Controls.Add(Me.TabPageLanguage)
        Me.SSTab.Controls.Add(Me.TabPagePublish)
        Me.SSTab.Controls.Add(Me.TabPageSale)
        Me.SSTab.Controls.Add(Me.TabPagePayment)
        Me.SSTab.Controls.Add(Me.TabPageGen)
        Me.SSTab.Controls.Add(Me.TabPage370)
        Me.SSTab.Controls.Add(Me.TabPageHS2)
        Me.SSTab.Location = New System.Drawing.Point(15, 57)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(830, 409)
        Me.SSTab.TabIndex = 1
        '
        'TabPageManufacturer
        '
        Me.TabPageManufacturer.BackColor = System.Drawing.SystemColors.Control
        Me.TabPageManufacturer.Controls.Add(Me.TableLayoutPanel3)
        Me.TabPageManufacturer.Location = New System.Drawing.Point(4, 25)
        Me.TabPageManufacturer.Name = "TabPageManufacturer"
        Me.TabPageManufacturer.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageManufacturer.Size = New System.Drawing.Size(822, 380)
        Me.TabPageManufacturer.TabIndex = 7
        Me.TabPageManufacturer.Text = "TabPageManufacturer"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.lstManufacturerList, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel5, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.lstSelectedManufacturerList, 2, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.lblManufacturerList, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.lblSelectedManufacturerList, 2, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(6, 6)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(810, 293)
        Me.TableLayoutPanel3.TabIndex = 11
        '
        'lstManufacturerList
        '
        Me.lstManufacturerList.BackColor = System.Drawing.SystemColors.Window
        Me.lstManufacturerList.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstManufacturerList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstManufacturerList.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstManufacturerList.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstManufacturerList.IntegralHeight = False
        Me.lstManufacturerList.ItemHeight = 16
        Me.lstManufacturerList.Location = New System.Drawing.Point(3, 23)
        Me.lstManufacturerList.Name = "lstManufacturerList"
        Me.lstManufacturerList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstManufacturerList.Size = New System.Drawing.Size(374, 267)
        Me.lstManufacturerList.Sorted = True
        Me.lstManufacturerList.TabIndex = 1
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.cmdAddManufacturer, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.cmdRemoveManufacturer, 0, 1)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(383, 23)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 2
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(44, 267)
        Me.TableLayoutPanel5.TabIndex = 7
        '
        'cmdAddManufacturer
        '
        Me.cmdAddManufacturer.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdAddManufacturer.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddManufacturer.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAddManufacturer.Enabled = False
        Me.cmdAddManufacturer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddManufacturer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAddManufacturer.Location = New System.Drawing.Point(3, 103)
        Me.cmdAddManufacturer.Name = "cmdAddManufacturer"
        Me.cmdAddManufacturer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAddManufacturer.Size = New System.Drawing.Size(37, 27)
        Me.cmdAddManufacturer.TabIndex = 2
        Me.cmdAddManufacturer.Text = ">"
        Me.cmdAddManufacturer.UseVisualStyleBackColor = True
        '
        'cmdRemoveManufacturer
        '
        Me.cmdRemoveManufacturer.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmdRemoveManufacturer.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRemoveManufacturer.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRemoveManufacturer.Enabled = False
        Me.cmdRemoveManufacturer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRemoveManufacturer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRemoveManufacturer.Location = New System.Drawing.Point(3, 136)
        Me.cmdRemoveManufacturer.Name = "cmdRemoveManufacturer"
        Me.cmdRemoveManufacturer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRemoveManufacturer.Size = New System.Drawing.Size(37, 27)
        Me.cmdRemoveManufacturer.TabIndex = 3
        Me.cmdRemoveManufacturer.Text = "<"
        Me.cmdRemoveManufacturer.UseVisualStyleBackColor = True
        '
        'lstSelectedManufacturerList
        '
        Me.lstSelectedManufacturerList.BackColor = System.Drawing.SystemColors.Window
        Me.lstSelectedManufacturerList.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstSelectedManufacturerList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstSelectedManufacturerList.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSelectedManufacturerList.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstSelectedManufacturerList.IntegralHeight = False
        Me.lstSelectedManufacturerList.ItemHeight = 16
        Me.lstSelectedManufacturerList.Location = New System.Drawing.Point(433, 23)
        Me.lstSelectedManufacturerList.Name = "lstSelectedManufacturerList"
        Me.lstSelectedManufacturerList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstSelectedManufacturerList.Size = New System.Drawing.Size(374, 267)
        Me.lstSelectedManufacturerList.Sorted = True
        Me.lstSelectedManufacturerList.TabIndex = 5
        '
        'lblManufacturerList
        '
        Me.lblManufacturerList.AutoSize = True
        Me.lblManufacturerList.BackColor = System.Drawing.SystemColors.Control
        Me.lblManufacturerList.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblManufacturerList.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblManufacturerList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblManufacturerList.Location = New System.Drawing.Point(3, 0)
        Me.lblManufacturerList.Name = "lblManufacturerList"
        Me.lblManufacturerList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblManufacturerList.Size = New System.Drawing.Size(129, 16)
        Me.lblManufacturerList.TabIndex = 0
        Me.lblManufacturerList.Text = "lblManufacturerList  :"
        '
        'lblSelectedManufacturerList
        '
        Me.lblSelectedManufacturerList.AutoSize = True
        Me.lblSelectedManufacturerList.BackColor = System.Drawing.SystemColors.Control
        Me.lblSelectedManufacturerList.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSelectedManufacturerList.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectedManufacturerList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSelectedManufacturerList.Location = New System.Drawing.Point(433, 0)
        Me.lblSelectedManufacturerList.Name = "lblSelectedManufacturerList"
        Me.lblSelectedManufacturerList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSelectedManufacturerList.Size = New System.Drawing.Size(174, 16)
        Me.lblSelectedManufacturerList.TabIndex = 4
        Me.lblSelectedManufacturerList.Text = "lblSelectedManufacturerList :"
        '
        'TabPageLanguage
        '
        Me.TabPageLanguage.BackColor = System.Drawing.SystemColors.Control
        Me.TabPageLanguage.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPageLanguage.Location = New System.Drawing.Point(4, 25)
        Me.TabPageLanguage.Name = "TabPageLanguage"
        Me.TabPageLanguage.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageLanguage.Size = New System.Drawing.Size(822, 380)
        Me.TabPageLanguage.TabIndex = 4
        Me.TabPageLanguage.Text = "TabPageLanguage"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lblLanguageList, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lstSelectedLanguageList, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSelectedLanguageList, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lstLanguageList, 0, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(6, 6)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(810, 293)
        Me.TableLayoutPanel1.TabIndex = 10
        '
        'lblLanguageList
        '
        Me.lblLanguageList.AutoSize = True
        Me.lblLanguageList.BackColor = System.Drawing.SystemColors.Control
        Me.lblLanguageList.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLanguageList.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLanguageList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLanguageList.Location = New System.Drawing.Point(3, 0)
        Me.lblLanguageList.Name = "lblLanguageList"
        Me.lblLanguageList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLanguageList.Size = New System.Drawing.Size(108, 16)
        Me.lblLanguageList.TabIndex = 0
        Me.lblLanguageList.Text = "lblLanguageList  :"
        '
        'lstSelectedLanguageList
        '
        Me.lstSelectedLanguageList.BackColor = System.Drawing.SystemColors.Window
        Me.lstSelectedLanguageList.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstSelectedLanguageList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstSelectedLanguageList.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSelectedLanguageList.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstSelectedLanguageList.IntegralHeight = False
        Me.lstSelectedLanguageList.ItemHeight = 16
        Me.lstSelectedLanguageList.Location = New System.Drawing.Point(433, 23)
        Me.lstSelectedLanguageList.Name = "lstSelectedLanguageList"
        Me.lstSelectedLanguageList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstSelectedLanguageList.Size = New System.Drawing.Size(374, 267)
        Me.lstSelectedLanguageList.Sorted = True
        Me.lstSelectedLanguageList.TabIndex = 5
        '
        'lblSelectedLanguageList
        '
        Me.lblSelectedLanguageList.AutoSize = True
        Me.lblSelectedLanguageList.BackColor = System.Drawing.SystemColors.Control
        Me.lblSelectedLanguageList.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSelectedLanguageList.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectedLanguageList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSelectedLanguageList.Location = New System.Drawing.Point(433, 0)
        Me.lblSelectedLanguageList.Name = "lblSelectedLanguageList"
        Me.lblSelectedLanguageList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSelectedLanguageList.Size = New System.Drawing.Size(153, 16)
        Me.lblSelectedLanguageList.TabIndex = 4
        Me.lblSelectedLanguageList.Text = "lblSelectedLanguageList :"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.cmdRemoveLanguage, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cmdAddLanguage, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(383, 23)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(44, 267)
        Me.TableLayoutPanel2.TabIndex = 7
        '
        'cmdRemoveLanguage
        '
        Me.cmdRemoveLanguage.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmdRemoveLanguage.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRemoveLanguage.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRemoveLanguage.Enabled = False
        Me.cmdRemoveLanguage.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRemoveLanguage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRemoveLanguage.Location = New System.Drawing.Point(3, 136)
        Me.cmdRemoveLanguage.Name = "cmdRemoveLanguage"
        Me.cmdRemoveLanguage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRemoveLanguage.Size = New System.Drawing.Size(37, 27)
        Me.cmdRemoveLanguage.TabIndex = 3
        Me.cmdRemoveLanguage.Text = "<"
        Me.cmdRemoveLanguage.UseVisualStyleBackColor = True
        '
        'cmdAddLanguage
        '
        Me.cmdAddLanguage.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdAddLanguage.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddLanguage.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAddLanguage.Enabled = False
        Me.cmdAddLanguage.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddLanguage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAddLanguage.Location = New System.Drawing.Point(3, 103)
        Me.cmdAddLanguage.Name = "cmdAddLanguage"
        Me.cmdAddLanguage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAddLanguage.Size = New System.Drawing.Size(37, 27)
        Me.cmdAddLanguage.TabIndex = 2
        Me.cmdAddLanguage.Text = ">"
        Me.cmdAddLanguage.UseVisualStyleBackColor = True
        '
        'lstLanguageList
        '
        Me.lstLanguageList.BackColor = System.Drawing.SystemColors.Window
        Me.lstLanguageList.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstLanguageList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstLanguageList.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstLanguageList.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstLanguageList.IntegralHeight = False
        Me.lstLanguageList.ItemHeight = 16
        Me.lstLanguageList.Location = New System.Drawing.Point(3, 23)
        Me.lstLanguageList.Name = "lstLanguageList"
        Me.lstLanguageList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstLanguageList.Size = New System.Drawing.Size(374, 267)
        Me.lstLanguageList.Sorted = True
        Me.lstLanguageList.TabIndex = 1
        '
        'TabPagePublish
        '
        Me.TabPagePublish.BackColor = System.Drawing.SystemColors.Control
        Me.TabPagePublish.Controls.Add(Me.lblWarnings)
        Me.TabPagePublish.Controls.Add(Me.chkWarningList)
        Me.TabPagePublish.Location = New System.Drawing.Point(4, 25)
        Me.TabPagePublish.Name = "TabPagePublish"
        Me.TabPagePublish.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPagePublish.Size = New System.Drawing.Size(822, 380)
        Me.TabPagePublish.TabIndex = 2
        Me.TabPagePublish.Text = "TabPagePublish"
        '
        'lblWarnings
        '
        Me.lblWarnings.AutoSize = True
        Me.lblWarnings.Location = New System.Drawing.Point(6, 6)
        Me.lblWarnings.Name = "lblWarnings"
        Me.lblWarnings.Size = New System.Drawing.Size(84, 16)
        Me.lblWarnings.TabIndex = 0
        Me.lblWarnings.Text = "lblWarnings :"
        '
        'chkWarningList
        '
        Me.chkWarningList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkWarningList.BackColor = System.Drawing.SystemColors.Window
        Me.chkWarningList.FormattingEnabled = True
        Me.chkWarningList.IntegralHeight = False
        Me.chkWarningList.Location = New System.Drawing.Point(6, 25)
        Me.chkWarningList.Name = "chkWarningList"
        Me.chkWarningList.Size = New System.Drawing.Size(810, 331)
        Me.chkWarningList.TabIndex = 1
        '
        'TabPageSale
        '
        Me.TabPageSale.BackColor = System.Drawing.SystemColors.Control
        Me.TabPageSale.Controls.Add(Me.mskSaleTimeLimit)
        Me.TabPageSale.Controls.Add(Me.lblSaleTimeLimit)
        Me.TabPageSale.Controls.Add(Me.gcmbOrderPaymentTypeCode)
        Me.TabPageSale.Controls.Add(Me.GcmbB2CPaymentTypeCode)
        Me.TabPageSale.Controls.Add(Me.GcmbB2CPaymentMoreInfoCode)
        Me.TabPageSale.Controls.Add(Me.lblB2CPaymentTypeCode)
        Me.TabPageSale.Controls.Add(Me.lblB2CPaymentMoreInfoCode)
        Me.TabPageSale.Controls.Add(Me.lblOrderPaymentTypeCode)
        Me.TabPageSale.Location = New System.Drawing.Point(4, 25)
        Me.TabPageSale.Name = "TabPageSale"
        Me.TabPageSale.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageSale.Size = New System.Drawing.Size(822, 380)
        Me.TabPageSale.TabIndex = 5
        Me.TabPageSale.Text = "TabPageSale"
        '
        'mskSaleTimeLimit
        '
        Me.mskSaleTimeLimit.BackColor = System.Drawing.SystemColors.Window
        Me.mskSaleTimeLimit.BorderStyle = 1
        Me.mskSaleTimeLimit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskSaleTimeLimit.FontBold = False
        Me.mskSaleTimeLimit.FontSize = CType(10, Short)
        Me.mskSaleTimeLimit.GEnabled = True
        Me.mskSaleTimeLimit.Location = New System.Drawing.Point(198, 147)
        Me.mskSaleTimeLimit.Mask = "##:##"
        Me.mskSaleTimeLimit.MaxLength = CType(0, Short)
        Me.mskSaleTimeLimit.Name = "mskSaleTimeLimit"
        Me.mskSaleTimeLimit.PasswordChar = Nothing
        Me.mskSaleTimeLimit.PromptInclude = True
        Me.mskSaleTimeLimit.Size = New System.Drawing.Size(65, 23)
        Me.mskSaleTimeLimit.TabIndex = 7
        Me.mskSaleTimeLimit.UpperLower = True
        '
        'lblSaleTimeLimit
        '
        Me.lblSaleTimeLimit.AutoSize = True
        Me.lblSaleTimeLimit.Location = New System.Drawing.Point(17, 147)
        Me.lblSaleTimeLimit.Name = "lblSaleTimeLimit"
        Me.lblSaleTimeLimit.Size = New System.Drawing.Size(111, 16)
        Me.lblSaleTimeLimit.TabIndex = 6
        Me.lblSaleTimeLimit.Text = "lblSaleTimeLimit :"
        '
        'TabPagePayment
        '
        Me.TabPagePayment.BackColor = System.Drawing.SystemColors.Control
        Me.TabPagePayment.Controls.Add(Me.gcmbAddPay2Attribute)
        Me.TabPagePayment.Controls.Add(Me.lblAddPayment2Attribute)
        Me.TabPagePayment.Controls.Add(Me.gcmbAddPaym1Attribute)
        Me.TabPagePayment.Controls.Add(Me.lblAddPayment1Attribute)
        Me.TabPagePayment.Controls.Add(Me.gcmbAddPayment2)
        Me.TabPagePayment.Controls.Add(Me.gcmbAddPayment1)
        Me.TabPagePayment.Controls.Add(Me.gcmbPITCreditCard)
        Me.TabPagePayment.Controls.Add(Me.gcmbPITCash)
        Me.TabPagePayment.Controls.Add(Me.lblAdditionalPayment2)
        Me.TabPagePayment.Controls.Add(Me.lblPITAmountCreditCard)
        Me.TabPagePayment.Controls.Add(Me.lblAdditionalPayment1)
        Me.TabPagePayment.Controls.Add(Me.lblPitAmountCash)
        Me.TabPagePayment.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabPagePayment.Location = New System.Drawing.Point(4, 25)
        Me.TabPagePayment.Name = "TabPagePayment"
        Me.TabPagePayment.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPagePayment.Size = New System.Drawing.Size(822, 380)
        Me.TabPagePayment.TabIndex = 8
        Me.TabPagePayment.Text = "TabPayment"
        '
        'gcmbAddPay2Attribute
        '
        Me.gcmbAddPay2Attribute.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcmbAddPay2Attribute.BackColor = System.Drawing.SystemColors.Window
        Me.gcmbAddPay2Attribute.FontSize = CType(10, Short)
        Me.gcmbAddPay2Attribute.GEnabled = True
        Me.gcmbAddPay2Attribute.Location = New System.Drawing.Point(259, 223)
        Me.gcmbAddPay2Attribute.Mask = Nothing
        Me.gcmbAddPay2Attribute.MaxLength = CType(5, Short)
        Me.gcmbAddPay2Attribute.Name = "gcmbAddPay2Attribute"
        Me.gcmbAddPay2Attribute.SelectedIndex = -1
        Me.gcmbAddPay2Attribute.SelectedItem = Nothing
        Me.gcmbAddPay2Attribute.Size = New System.Drawing.Size(543, 25)
        Me.gcmbAddPay2Attribute.TabIndex = 14
        Me.gcmbAddPay2Attribute.Tabul = False
        Me.gcmbAddPay2Attribute.TextProportion = 0.16R
        Me.gcmbAddPay2Attribute.UpperLower = False
        Me.gcmbAddPay2Attribute.VisibleText = True
        '
        'lblAddPayment2Attribute
        '
        Me.lblAddPayment2Attribute.AutoSize = True
        Me.lblAddPayment2Attribute.Location = New System.Drawing.Point(6, 227)
        Me.lblAddPayment2Attribute.Name = "lblAddPayment2Attribute"
        Me.lblAddPayment2Attribute.Size = New System.Drawing.Size(148, 16)
        Me.lblAddPayment2Attribute.TabIndex = 13
        Me.lblAddPayment2Attribute.Text = "lblAddPayment2Attribute"
        '
        'gcmbAddPaym1Attribute
        '
        Me.gcmbAddPaym1Attribute.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcmbAddPaym1Attribute.BackColor = System.Drawing.SystemColors.Window
        Me.gcmbAddPaym1Attribute.FontSize = CType(10, Short)
        Me.gcmbAddPaym1Attribute.GEnabled = True
        Me.gcmbAddPaym1Attribute.Location = New System.Drawing.Point(259, 138)
        Me.gcmbAddPaym1Attribute.Mask = Nothing
        Me.gcmbAddPaym1Attribute.MaxLength = CType(5, Short)
        Me.gcmbAddPaym1Attribute.Name = "gcmbAddPaym1Attribute"
        Me.gcmbAddPaym1Attribute.SelectedIndex = -1
        Me.gcmbAddPaym1Attribute.SelectedItem = Nothing
        Me.gcmbAddPaym1Attribute.Size = New System.Drawing.Size(543, 26)
        Me.gcmbAddPaym1Attribute.TabIndex = 12
        Me.gcmbAddPaym1Attribute.Tabul = False
        Me.gcmbAddPaym1Attribute.TextProportion = 0.16R
        Me.gcmbAddPaym1Attribute.UpperLower = False
        Me.gcmbAddPaym1Attribute.VisibleText = True
        '
        'lblAddPayment1Attribute
        '
        Me.lblAddPayment1Attribute.AutoSize = True
        Me.lblAddPayment1Attribute.Location = New System.Drawing.Point(6, 143)
        Me.lblAddPayment1Attribute.Name = "lblAddPayment1Attribute"
        Me.lblAddPayment1Attribute.Size = New System.Drawing.Size(148, 16)
        Me.lblAddPayment1Attribute.TabIndex = 11
        Me.lblAddPayment1Attribute.Text = "lblAddPayment1Attribute"
        '
        'gcmbAddPayment2
        '
        Me.gcmbAddPayment2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcmbAddPayment2.BackColor = System.Drawing.SystemColors.Window
        Me.gcmbAddPayment2.FontSize = CType(10, Short)
        Me.gcmbAddPayment2.GEnabled = True
        Me.gcmbAddPayment2.Location = New System.Drawing.Point(259, 181)
        Me.gcmbAddPayment2.Mask = Nothing
        Me.gcmbAddPayment2.MaxLength = CType(5, Short)
        Me.gcmbAddPayment2.Name = "gcmbAddPayment2"
        Me.gcmbAddPayment2.SelectedIndex = -1
        Me.gcmbAddPayment2.SelectedItem = Nothing
        Me.gcmbAddPayment2.Size = New System.Drawing.Size(543, 25)
        Me.gcmbAddPayment2.TabIndex = 10
        Me.gcmbAddPayment2.Tabul = False
        Me.gcmbAddPayment2.TextProportion = 0.16R
        Me.gcmbAddPayment2.UpperLower = False
        Me.gcmbAddPayment2.VisibleText = True
        '
        'gcmbAddPayment1
        '
        Me.gcmbAddPayment1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcmbAddPayment1.BackColor = System.Drawing.SystemColors.Window
        Me.gcmbAddPayment1.FontSize = CType(10, Short)
        Me.gcmbAddPayment1.GEnabled = True
        Me.gcmbAddPayment1.Location = New System.Drawing.Point(259, 96)
        Me.gcmbAddPayment1.Mask = Nothing
        Me.gcmbAddPayment1.MaxLength = CType(5, Short)
        Me.gcmbAddPayment1.Name = "gcmbAddPayment1"
        Me.gcmbAddPayment1.SelectedIndex = -1
        Me.gcmbAddPayment1.SelectedItem = Nothing
        Me.gcmbAddPayment1.Size = New System.Drawing.Size(543, 26)
        Me.gcmbAddPayment1.TabIndex = 9
        Me.gcmbAddPayment1.Tabul = False
        Me.gcmbAddPayment1.TextProportion = 0.16R
        Me.gcmbAddPayment1.UpperLower = False
        Me.gcmbAddPayment1.VisibleText = True
        '
        'gcmbPITCreditCard
        '
        Me.gcmbPITCreditCard.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcmbPITCreditCard.BackColor = System.Drawing.SystemColors.Window
        Me.gcmbPITCreditCard.FontSize = CType(10, Short)
        Me.gcmbPITCreditCard.GEnabled = True
        Me.gcmbPITCreditCard.Location = New System.Drawing.Point(259, 54)
        Me.gcmbPITCreditCard.Mask = Nothing
        Me.gcmbPITCreditCard.MaxLength = CType(5, Short)
        Me.gcmbPITCreditCard.Name = "gcmbPITCreditCard"
        Me.gcmbPITCreditCard.SelectedIndex = -1
        Me.gcmbPITCreditCard.SelectedItem = Nothing
        Me.gcmbPITCreditCard.Size = New System.Drawing.Size(543, 26)
        Me.gcmbPITCreditCard.TabIndex = 8
        Me.gcmbPITCreditCard.Tabul = False
        Me.gcmbPITCreditCard.TextProportion = 0.16R
        Me.gcmbPITCreditCard.UpperLower = False
        Me.gcmbPITCreditCard.VisibleText = True
        '
        'gcmbPITCash
        '
        Me.gcmbPITCash.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcmbPITCash.BackColor = System.Drawing.SystemColors.Window
        Me.gcmbPITCash.FontSize = CType(10, Short)
        Me.gcmbPITCash.GEnabled = True
        Me.gcmbPITCash.Location = New System.Drawing.Point(259, 12)
        Me.gcmbPITCash.Mask = Nothing
        Me.gcmbPITCash.MaxLength = CType(5, Short)
        Me.gcmbPITCash.Name = "gcmbPITCash"
        Me.gcmbPITCash.SelectedIndex = -1
        Me.gcmbPITCash.SelectedItem = Nothing
        Me.gcmbPITCash.Size = New System.Drawing.Size(543, 26)
        Me.gcmbPITCash.TabIndex = 7
        Me.gcmbPITCash.Tabul = False
        Me.gcmbPITCash.TextProportion = 0.16R
        Me.gcmbPITCash.UpperLower = False
        Me.gcmbPITCash.VisibleText = True
        '
        'lblAdditionalPayment2
        '
        Me.lblAdditionalPayment2.AutoSize = True
        Me.lblAdditionalPayment2.Location = New System.Drawing.Point(6, 185)
        Me.lblAdditionalPayment2.Name = "lblAdditionalPayment2"
        Me.lblAdditionalPayment2.Size = New System.Drawing.Size(133, 16)
        Me.lblAdditionalPayment2.TabIndex = 6
        Me.lblAdditionalPayment2.Text = "lblAdditionalPayment2"
        '
        'lblPITAmountCreditCard
        '
        Me.lblPITAmountCreditCard.AutoSize = True
        Me.lblPITAmountCreditCard.Location = New System.Drawing.Point(6, 59)
        Me.lblPITAmountCreditCard.Name = "lblPITAmountCreditCard"
        Me.lblPITAmountCreditCard.Size = New System.Drawing.Size(159, 16)
        Me.lblPITAmountCreditCard.TabIndex = 4
        Me.lblPITAmountCreditCard.Text = "lblPIT_Amount_CreditCard"
        '
        'lblAdditionalPayment1
        '
        Me.lblAdditionalPayment1.AutoSize = True
        Me.lblAdditionalPayment1.Location = New System.Drawing.Point(6, 101)
        Me.lblAdditionalPayment1.Name = "lblAdditionalPayment1"
        Me.lblAdditionalPayment1.Size = New System.Drawing.Size(133, 16)
        Me.lblAdditionalPayment1.TabIndex = 2
        Me.lblAdditionalPayment1.Text = "lblAdditionalPayment1"
        '
        'lblPitAmountCash
        '
        Me.lblPitAmountCash.AutoSize = True
        Me.lblPitAmountCash.Location = New System.Drawing.Point(6, 17)
        Me.lblPitAmountCash.Name = "lblPitAmountCash"
        Me.lblPitAmountCash.Size = New System.Drawing.Size(126, 16)
        Me.lblPitAmountCash.TabIndex = 0
        Me.lblPitAmountCash.Text = "lblPIT_Amount_Cash"
        '
        'TabPageGen
        '
        Me.TabPageGen.BackColor = System.Drawing.SystemColors.Control
        Me.TabPageGen.Controls.Add(Me.mskLogo)
        Me.TabPageGen.Controls.Add(Me.lblLogo)
        Me.TabPageGen.Controls.Add(Me.cmdSearch)
        Me.TabPageGen.Location = New System.Drawing.Point(4, 25)
        Me.TabPageGen.Name = "TabPageGen"
        Me.TabPageGen.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageGen.Size = New System.Drawing.Size(822, 380)
        Me.TabPageGen.TabIndex = 0
        Me.TabPageGen.Text = "TabPageGen"
        '
        'TabPage370
        '
        Me.TabPage370.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage370.Controls.Add(Me.WebCashDeskGrid)
        Me.TabPage370.Controls.Add(Me.lblWebCashDeskList)
        Me.TabPage370.Controls.Add(Me.cmdOpenACWebCashDesk)
        Me.TabPage370.Controls.Add(Me.cmdNewACWebCashDesk)
        Me.TabPage370.Controls.Add(Me.cmdDeleteACWebCashDesk)
        Me.TabPage370.Controls.Add(Me.txtUrl)
        Me.TabPage370.Controls.Add(Me.lblUrl)
        Me.TabPage370.Location = New System.Drawing.Point(4, 25)
        Me.TabPage370.Name = "TabPage370"
        Me.TabPage370.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage370.Size = New System.Drawing.Size(822, 380)
        Me.TabPage370.TabIndex = 1
        Me.TabPage370.Text = "TabPage370"
        '
        'WebCashDeskGrid
        '
        Me.WebCashDeskGrid.AllowColMove = False
        Me.WebCashDeskGrid.AllowFilter = False
        Me.WebCashDeskGrid.AllowSort = False
        Me.WebCashDeskGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebCashDeskGrid.CaptionHeight = 17
        Me.WebCashDeskGrid.GroupByCaption = "Drag a column header here to group by that column"
        Me.WebCashDeskGrid.Images.Add(CType(resources.GetObject("WebCashDeskGrid.Images"), System.Drawing.Image))
        Me.WebCashDeskGrid.Location = New System.Drawing.Point(37, 85)
        Me.WebCashDeskGrid.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.WebCashDeskGrid.MultiSelect = C1.Win.C1TrueDBGrid.MultiSelectEnum.Simple
        Me.WebCashDeskGrid.Name = "WebCashDeskGrid"
        Me.WebCashDeskGrid.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.WebCashDeskGrid.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.WebCashDeskGrid.PreviewInfo.ZoomFactor = 75.0R
        Me.WebCashDeskGrid.PrintInfo.PageSettings = CType(resources.GetObject("WebCashDeskGrid.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.WebCashDeskGrid.RowHeight = 15
        Me.WebCashDeskGrid.Size = New System.Drawing.Size(765, 156)
        Me.WebCashDeskGrid.TabIndex = 3
        Me.WebCashDeskGrid.PropBag = resources.GetString("WebCashDeskGrid.PropBag")
        '
        'lblWebCashDeskList
        '
        Me.lblWebCashDeskList.AutoSize = True
        Me.lblWebCashDeskList.Location = New System.Drawing.Point(34, 57)
        Me.lblWebCashDeskList.Name = "lblWebCashDeskList"
        Me.lblWebCashDeskList.Size = New System.Drawing.Size(130, 16)
        Me.lblWebCashDeskList.TabIndex = 2
        Me.lblWebCashDeskList.Text = "lblWebCashDeskList :"
        '
        'cmdOpenACWebCashDesk
        '
        Me.cmdOpenACWebCashDesk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOpenACWebCashDesk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOpenACWebCashDesk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOpenACWebCashDesk.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOpenACWebCashDesk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOpenACWebCashDesk.Location = New System.Drawing.Point(534, 258)
        Me.cmdOpenACWebCashDesk.Name = "cmdOpenACWebCashDesk"
        Me.cmdOpenACWebCashDesk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOpenACWebCashDesk.Size = New System.Drawing.Size(82, 27)
        Me.cmdOpenACWebCashDesk.TabIndex = 4
        Me.cmdOpenACWebCashDesk.Text = "cmdOpenACWebCashDesk"
        Me.cmdOpenACWebCashDesk.UseVisualStyleBackColor = True
        '
        'cmdNewACWebCashDesk
        '
        Me.cmdNewACWebCashDesk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNewACWebCashDesk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNewACWebCashDesk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNewACWebCashDesk.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNewACWebCashDesk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNewACWebCashDesk.Location = New System.Drawing.Point(627, 258)
        Me.cmdNewACWebCashDesk.Name = "cmdNewACWebCashDesk"
        Me.cmdNewACWebCashDesk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNewACWebCashDesk.Size = New System.Drawing.Size(82, 27)
        Me.cmdNewACWebCashDesk.TabIndex = 5
        Me.cmdNewACWebCashDesk.Text = "cmdNewACWebCashDesk"
        Me.cmdNewACWebCashDesk.UseVisualStyleBackColor = True
        '
        'cmdDeleteACWebCashDesk
        '
        Me.cmdDeleteACWebCashDesk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDeleteACWebCashDesk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDeleteACWebCashDesk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDeleteACWebCashDesk.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeleteACWebCashDesk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDeleteACWebCashDesk.Location = New System.Drawing.Point(720, 258)
        Me.cmdDeleteACWebCashDesk.Name = "cmdDeleteACWebCashDesk"
        Me.cmdDeleteACWebCashDesk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDeleteACWebCashDesk.Size = New System.Drawing.Size(82, 27)
        Me.cmdDeleteACWebCashDesk.TabIndex = 6
        Me.cmdDeleteACWebCashDesk.Text = "cmdDeleteACWebCashDesk"
        Me.cmdDeleteACWebCashDesk.UseVisualStyleBackColor = True
        '
        'TabPageHS2
        '
        Me.TabPageHS2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPageHS2.Controls.Add(Me.cmdLoadHs2Config)
        Me.TabPageHS2.Controls.Add(Me.lblDayChange)
        Me.TabPageHS2.Controls.Add(Me.mskDayChange)
        Me.TabPageHS2.Controls.Add(Me.txtPortNumber)
        Me.TabPageHS2.Controls.Add(Me.lblPortNumber)
        Me.TabPageHS2.Controls.Add(Me.txtHostName)
        Me.TabPageHS2.Controls.Add(Me.lblHostName)
        Me.TabPageHS2.Location = New System.Drawing.Point(4, 25)
        Me.TabPageHS2.Name = "TabPageHS2"
        Me.TabPageHS2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageHS2.Size = New System.Drawing.Size(822, 380)
        Me.TabPageHS2.TabIndex = 6
        Me.TabPageHS2.Text = "TabPageHS2"
        '
        'cmdLoadHs2Config
        '
        Me.cmdLoadHs2Config.Location = New System.Drawing.Point(194, 169)
        Me.cmdLoadHs2Config.Name = "cmdLoadHs2Config"
        Me.cmdLoadHs2Config.Size = New System.Drawing.Size(96, 23)
        Me.cmdLoadHs2Config.TabIndex = 6
        Me.cmdLoadHs2Config.Text = "cmdLoadHs2Config"
        Me.cmdLoadHs2Config.UseVisualStyleBackColor = True
        '
        'lblDayChange
        '
        Me.lblDayChange.AutoSize = True
        Me.lblDayChange.Location = New System.Drawing.Point(34, 123)
        Me.lblDayChange.Name = "lblDayChange"
        Me.lblDayChange.Size = New System.Drawing.Size(85, 16)
        Me.lblDayChange.TabIndex = 4
        Me.lblDayChange.Text = "lblDayChange"
        '
        'mskDayChange
        '
        Me.mskDayChange.BackColor = System.Drawing.SystemColors.Window
        Me.mskDayChange.BorderStyle = 1
        Me.mskDayChange.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDayChange.FontBold = False
        Me.mskDayChange.FontSize = CType(10, Short)
        Me.mskDayChange.GEnabled = True
        Me.mskDayChange.Location = New System.Drawing.Point(194, 123)
        Me.mskDayChange.Mask = "##:##"
        Me.mskDayChange.MaxLength = CType(0, Short)
        Me.mskDayChange.Name = "mskDayChange"
        Me.mskDayChange.PasswordChar = Nothing
        Me.mskDayChange.PromptInclude = True
        Me.mskDayChange.Size = New System.Drawing.Size(56, 23)
        Me.mskDayChange.TabIndex = 5
        Me.mskDayChange.UpperLower = True
        '
        'txtPortNumber
        '
        Me.txtPortNumber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPortNumber.BackColor = System.Drawing.SystemColors.Window
        Me.txtPortNumber.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPortNumber.FontSize = CType(10, Short)
        Me.txtPortNumber.GAllowEmpty = False
        Me.txtPortNumber.GEnabled = True
        Me.txtPortNumber.Location = New System.Drawing.Point(194, 78)
        Me.txtPortNumber.Name = "txtPortNumber"
        Me.txtPortNumber.Negative = False
        Me.txtPortNumber.Size = New System.Drawing.Size(352, 23)
        Me.txtPortNumber.TabIndex = 3
        Me.txtPortNumber.ViewFormat = ""
        '
        'lblPortNumber
        '
        Me.lblPortNumber.AutoSize = True
        Me.lblPortNumber.Location = New System.Drawing.Point(34, 78)
        Me.lblPortNumber.Name = "lblPortNumber"
        Me.lblPortNumber.Size = New System.Drawing.Size(98, 16)
        Me.lblPortNumber.TabIndex = 2
        Me.lblPortNumber.Text = "lblPortNumber :"
        '
        'txtHostName
        '
        Me.txtHostName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHostName.Location = New System.Drawing.Point(194, 35)
        Me.txtHostName.Name = "txtHostName"
        Me.txtHostName.Size = New System.Drawing.Size(352, 23)
        Me.txtHostName.TabIndex = 1
        Me.txtHostName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblHostName
        '
        Me.lblHostName.AutoSize = True
        Me.lblHostName.Location = New System.Drawing.Point(34, 38)
        Me.lblHostName.Name = "lblHostName"
        Me.lblHostName.Size = New System.Drawing.Size(88, 16)
        Me.lblHostName.TabIndex = 0
        Me.lblHostName.Text = "lblHostName :"
        '
        'cmbControlType
        '
        Me.cmbControlType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbControlType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbControlType.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.cmbControlType.FormattingEnabled = True
        Me.cmbControlType.Location = New System.Drawing.Point(213, 18)
        Me.cmbControlType.Name = "cmbControlType"
        Me.cmbControlType.Size = New System.Drawing.Size(608, 24)
        Me.cmbControlType.TabIndex = 1
        '
        'lblControlType
        '
        Me.lblControlType.AutoSize = True
        Me.lblControlType.Location = New System.Drawing.Point(16, 18)
        Me.lblControlType.Name = "lblControlType"
        Me.lblControlType.Size = New System.Drawing.Size(99, 16)
        Me.lblControlType.TabIndex = 0
        Me.lblControlType.Text = "lblControlType :"
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.SystemColors.Control
        Me.ListBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ListBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ListBox1.IntegralHeight = False
        Me.ListBox1.ItemHeight = 16
        Me.ListBox1.Location = New System.Drawing.Point(3, 23)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ListBox1.Size = New System.Drawing.Size(259, 202)
        Me.ListBox1.Sorted = True
        Me.ListBox1.TabIndex = 1
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Button1, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Button2, 0, 1)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(268, 23)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(44, 202)
        Me.TableLayoutPanel4.TabIndex = 7
        '
        'Button1
        '
        Me.Button1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.Enabled = False
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(3, 71)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button1.Size = New System.Drawing.Size(37, 27)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = ">"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button2.Enabled = False
        Me.Button2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Location = New System.Drawing.Point(3, 104)
        Me.Button2.Name = "Button2"
        Me.Button2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button2.Size = New System.Drawing.Size(37, 27)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "<"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ListBox2
        '
        Me.ListBox2.BackColor = System.Drawing.SystemColors.Control
        Me.ListBox2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ListBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ListBox2.IntegralHeight = False
        Me.ListBox2.ItemHeight = 16
        Me.ListBox2.Location = New System.Drawing.Point(318, 23)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ListBox2.Size = New System.Drawing.Size(260, 202)
        Me.ListBox2.Sorted = True
        Me.ListBox2.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(106, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "lblChipTypeList  :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(318, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(151, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "lblSelectedChipTypeList :"
        '
        'frmConfig
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(860, 524)
        Me.Controls.Add(Me.lblControlType)
        Me.Controls.Add(Me.cmbControlType)
        Me.Controls.Add(Me.SSTab)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 32)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfig"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmConfig"
        CType(Me.GcmbB2CPaymentTypeCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcmbOrderPaymentTypeCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GcmbB2CPaymentMoreInfoCode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab.ResumeLayout(False)
        Me.TabPageManufacturer.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TabPageLanguage.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TabPagePublish.ResumeLayout(False)
        Me.TabPagePublish.PerformLayout()
        Me.TabPageSale.ResumeLayout(False)
        Me.TabPageSale.PerformLayout()
        CType(Me.mskSaleTimeLimit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePayment.ResumeLayout(False)
        Me.TabPagePayment.PerformLayout()
        CType(Me.gcmbAddPay2Attribute, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcmbAddPaym1Attribute, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcmbAddPayment2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcmbAddPayment1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcmbPITCreditCard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcmbPITCash, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageGen.ResumeLayout(False)
        Me.TabPageGen.PerformLayout()
        Me.TabPage370.ResumeLayout(False)
        Me.TabPage370.PerformLayout()
        CType(Me.WebCashDeskGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageHS2.ResumeLayout(False)
        Me.TabPageHS2.PerformLayout()
        CType(Me.mskDayChange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPortNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class

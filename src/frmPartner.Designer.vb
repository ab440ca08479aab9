<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPartner
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPartner))
		Me.fraIdentification = New System.Windows.Forms.GroupBox
		Me.picExe = New System.Windows.Forms.PictureBox
		Me.mskCode = New GXMask.GMask
		Me.lblCodeValue = New System.Windows.Forms.Label
		Me.lblCode = New System.Windows.Forms.Label
		Me.txtLabel = New System.Windows.Forms.TextBox
		Me.lblLabel = New System.Windows.Forms.Label
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdOK = New System.Windows.Forms.Button
		Me.lblUserCode = New System.Windows.Forms.Label
		Me.lblCashDeskCode = New System.Windows.Forms.Label
		Me.TabControl1 = New System.Windows.Forms.TabControl
		Me.TabPage1 = New System.Windows.Forms.TabPage
		Me.cmbPartnerType = New System.Windows.Forms.ComboBox
		Me.lblPartnerType = New System.Windows.Forms.Label
		Me.fraCS = New System.Windows.Forms.GroupBox
		Me.GcmbCashDeskCode = New GXComboBox.GComboBox
		Me.GcmbUserCode = New GXComboBox.GComboBox
		Me.TabPage2 = New System.Windows.Forms.TabPage
		Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
		Me.cmdRemoveContract = New System.Windows.Forms.Button
		Me.cmdAddContract = New System.Windows.Forms.Button
		Me.cmdEditContract = New System.Windows.Forms.Button
		Me.cmdPrint = New System.Windows.Forms.Button
		Me.cmdShowLog = New System.Windows.Forms.Button
		Me.cmdPublish = New System.Windows.Forms.Button
		Me.cmdSaveAs = New System.Windows.Forms.Button
		Me.TDBGridContract = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
		Me.TabPage3 = New System.Windows.Forms.TabPage
		Me.cmdPrintB2B = New System.Windows.Forms.Button
		Me.cmdAddB2B = New System.Windows.Forms.Button
		Me.cmdRemoveB2B = New System.Windows.Forms.Button
		Me.cmdEditB2B = New System.Windows.Forms.Button
		Me.TDBGridB2B = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
		Me.TabPage4 = New System.Windows.Forms.TabPage
		Me.cmdConnectionTest = New System.Windows.Forms.Button
		Me.cmdSavePublicKeyList = New System.Windows.Forms.Button
		Me.grpCredentials = New System.Windows.Forms.GroupBox
		Me.txtPassword = New System.Windows.Forms.TextBox
		Me.lblPassword = New System.Windows.Forms.Label
		Me.lblUrl = New System.Windows.Forms.Label
		Me.txtUserName = New System.Windows.Forms.TextBox
		Me.txtUrl = New System.Windows.Forms.TextBox
		Me.txtClientName = New System.Windows.Forms.TextBox
		Me.lblClientName = New System.Windows.Forms.Label
		Me.lblUserName = New System.Windows.Forms.Label
		Me.cmdUpdatePointOfSale = New System.Windows.Forms.Button
		Me.fraIdentification.SuspendLayout()
		CType(Me.picExe, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.mskCode, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabControl1.SuspendLayout()
		Me.TabPage1.SuspendLayout()
		Me.fraCS.SuspendLayout()
		CType(Me.GcmbCashDeskCode, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.GcmbUserCode, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabPage2.SuspendLayout()
		Me.FlowLayoutPanel1.SuspendLayout()
		CType(Me.TDBGridContract, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabPage3.SuspendLayout()
		CType(Me.TDBGridB2B, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabPage4.SuspendLayout()
		Me.grpCredentials.SuspendLayout()
		Me.SuspendLayout()
		'
		'fraIdentification
		'
		Me.fraIdentification.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.fraIdentification.BackColor = System.Drawing.SystemColors.Control
		Me.fraIdentification.Controls.Add(Me.picExe)
		Me.fraIdentification.Controls.Add(Me.mskCode)
		Me.fraIdentification.Controls.Add(Me.lblCodeValue)
		Me.fraIdentification.Controls.Add(Me.lblCode)
		Me.fraIdentification.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraIdentification.Location = New System.Drawing.Point(9, 8)
		Me.fraIdentification.Name = "fraIdentification"
		Me.fraIdentification.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraIdentification.Size = New System.Drawing.Size(766, 58)
		Me.fraIdentification.TabIndex = 0
		Me.fraIdentification.TabStop = False
		Me.fraIdentification.Text = "fraIdentification"
		Me.fraIdentification.UseCompatibleTextRendering = True
		'
		'picExe
		'
		Me.picExe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.picExe.BackColor = System.Drawing.SystemColors.Control
		Me.picExe.Cursor = System.Windows.Forms.Cursors.Default
		Me.picExe.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.picExe.ForeColor = System.Drawing.SystemColors.WindowText
		Me.picExe.Image = CType(resources.GetObject("picExe.Image"), System.Drawing.Image)
		Me.picExe.Location = New System.Drawing.Point(720, 17)
		Me.picExe.Name = "picExe"
		Me.picExe.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.picExe.Size = New System.Drawing.Size(33, 34)
		Me.picExe.TabIndex = 6
		Me.picExe.TabStop = False
		'
		'mskCode
		'
		Me.mskCode.BackColor = System.Drawing.SystemColors.Window
		Me.mskCode.BorderStyle = CType(1, Short)
		Me.mskCode.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.mskCode.FontBold = False
		Me.mskCode.FontSize = 10
		Me.mskCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.mskCode.GEnabled = True
		Me.mskCode.Location = New System.Drawing.Point(163, 22)
		Me.mskCode.Mask = "AAAAA"
		Me.mskCode.MaxLength = 5
		Me.mskCode.Name = "mskCode"
		Me.mskCode.PasswordChar = ""
		Me.mskCode.PromptInclude = False
		Me.mskCode.Size = New System.Drawing.Size(85, 23)
		Me.mskCode.TabIndex = 1
		Me.mskCode.UpperLower = False
		'
		'lblCodeValue
		'
		Me.lblCodeValue.AutoSize = True
		Me.lblCodeValue.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeValue.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeValue.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCodeValue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.lblCodeValue.Location = New System.Drawing.Point(168, 26)
		Me.lblCodeValue.Name = "lblCodeValue"
		Me.lblCodeValue.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeValue.Size = New System.Drawing.Size(89, 16)
		Me.lblCodeValue.TabIndex = 2
		Me.lblCodeValue.Text = "lblCodeValue"
		'
		'lblCode
		'
		Me.lblCode.BackColor = System.Drawing.SystemColors.Control
		Me.lblCode.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCode.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCode.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCode.Location = New System.Drawing.Point(16, 25)
		Me.lblCode.Name = "lblCode"
		Me.lblCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCode.Size = New System.Drawing.Size(113, 23)
		Me.lblCode.TabIndex = 0
		Me.lblCode.Text = "lblCode"
		'
		'txtLabel
		'
		Me.txtLabel.AcceptsReturn = True
		Me.txtLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtLabel.BackColor = System.Drawing.SystemColors.Window
		Me.txtLabel.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLabel.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLabel.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLabel.Location = New System.Drawing.Point(160, 34)
		Me.txtLabel.MaxLength = 80
		Me.txtLabel.Name = "txtLabel"
		Me.txtLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLabel.Size = New System.Drawing.Size(565, 22)
		Me.txtLabel.TabIndex = 1
		'
		'lblLabel
		'
		Me.lblLabel.AutoSize = True
		Me.lblLabel.BackColor = System.Drawing.SystemColors.Control
		Me.lblLabel.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLabel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabel.Location = New System.Drawing.Point(32, 36)
		Me.lblLabel.Name = "lblLabel"
		Me.lblLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLabel.Size = New System.Drawing.Size(104, 16)
		Me.lblLabel.TabIndex = 0
		Me.lblLabel.Text = "lblPartnerName :"
		'
		'cmdCancel
		'
		Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(674, 524)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(101, 27)
		Me.cmdCancel.TabIndex = 3
		Me.cmdCancel.Text = "cmdCancel"
		Me.cmdCancel.UseVisualStyleBackColor = True
		'
		'cmdOK
		'
		Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOK.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOK.Location = New System.Drawing.Point(567, 524)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOK.Size = New System.Drawing.Size(101, 27)
		Me.cmdOK.TabIndex = 2
		Me.cmdOK.Text = "cmdOK"
		Me.cmdOK.UseVisualStyleBackColor = True
		'
		'lblUserCode
		'
		Me.lblUserCode.BackColor = System.Drawing.SystemColors.Control
		Me.lblUserCode.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUserCode.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblUserCode.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblUserCode.Location = New System.Drawing.Point(16, 32)
		Me.lblUserCode.Name = "lblUserCode"
		Me.lblUserCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUserCode.Size = New System.Drawing.Size(106, 23)
		Me.lblUserCode.TabIndex = 0
		Me.lblUserCode.Text = "lblUserCode :"
		'
		'lblCashDeskCode
		'
		Me.lblCashDeskCode.BackColor = System.Drawing.SystemColors.Control
		Me.lblCashDeskCode.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCashDeskCode.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCashDeskCode.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCashDeskCode.Location = New System.Drawing.Point(16, 65)
		Me.lblCashDeskCode.Name = "lblCashDeskCode"
		Me.lblCashDeskCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCashDeskCode.Size = New System.Drawing.Size(121, 23)
		Me.lblCashDeskCode.TabIndex = 2
		Me.lblCashDeskCode.Text = "lblCashDeskCode :"
		'
		'TabControl1
		'
		Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.TabControl1.Controls.Add(Me.TabPage1)
		Me.TabControl1.Controls.Add(Me.TabPage2)
		Me.TabControl1.Controls.Add(Me.TabPage3)
		Me.TabControl1.Controls.Add(Me.TabPage4)
		Me.TabControl1.Location = New System.Drawing.Point(8, 78)
		Me.TabControl1.Name = "TabControl1"
		Me.TabControl1.SelectedIndex = 0
		Me.TabControl1.Size = New System.Drawing.Size(769, 438)
		Me.TabControl1.TabIndex = 1
		'
		'TabPage1
		'
		Me.TabPage1.Controls.Add(Me.cmbPartnerType)
		Me.TabPage1.Controls.Add(Me.lblPartnerType)
		Me.TabPage1.Controls.Add(Me.fraCS)
		Me.TabPage1.Controls.Add(Me.lblLabel)
		Me.TabPage1.Controls.Add(Me.txtLabel)
		Me.TabPage1.Location = New System.Drawing.Point(4, 25)
		Me.TabPage1.Name = "TabPage1"
		Me.TabPage1.Size = New System.Drawing.Size(761, 409)
		Me.TabPage1.TabIndex = 0
		Me.TabPage1.Text = "Param"
		'
		'cmbPartnerType
		'
		Me.cmbPartnerType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmbPartnerType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbPartnerType.Font = New System.Drawing.Font("Courier New", 9.75!)
		Me.cmbPartnerType.FormattingEnabled = True
		Me.cmbPartnerType.Location = New System.Drawing.Point(160, 68)
		Me.cmbPartnerType.Name = "cmbPartnerType"
		Me.cmbPartnerType.Size = New System.Drawing.Size(565, 24)
		Me.cmbPartnerType.TabIndex = 3
		'
		'lblPartnerType
		'
		Me.lblPartnerType.BackColor = System.Drawing.SystemColors.Control
		Me.lblPartnerType.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPartnerType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPartnerType.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPartnerType.Location = New System.Drawing.Point(33, 69)
		Me.lblPartnerType.Name = "lblPartnerType"
		Me.lblPartnerType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPartnerType.Size = New System.Drawing.Size(106, 23)
		Me.lblPartnerType.TabIndex = 2
		Me.lblPartnerType.Text = "lblPartnerType :"
		'
		'fraCS
		'
		Me.fraCS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.fraCS.Controls.Add(Me.lblUserCode)
		Me.fraCS.Controls.Add(Me.lblCashDeskCode)
		Me.fraCS.Controls.Add(Me.GcmbCashDeskCode)
		Me.fraCS.Controls.Add(Me.GcmbUserCode)
		Me.fraCS.Location = New System.Drawing.Point(17, 129)
		Me.fraCS.Name = "fraCS"
		Me.fraCS.Size = New System.Drawing.Size(726, 114)
		Me.fraCS.TabIndex = 2
		Me.fraCS.TabStop = False
		Me.fraCS.Text = "fraCS"
		'
		'GcmbCashDeskCode
		'
		Me.GcmbCashDeskCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.GcmbCashDeskCode.BackColor = System.Drawing.SystemColors.Window
		Me.GcmbCashDeskCode.FontSize = 10
		Me.GcmbCashDeskCode.GEnabled = True
		Me.GcmbCashDeskCode.Location = New System.Drawing.Point(143, 65)
		Me.GcmbCashDeskCode.Mask = Nothing
		Me.GcmbCashDeskCode.MaxLength = 0
		Me.GcmbCashDeskCode.Name = "GcmbCashDeskCode"
		Me.GcmbCashDeskCode.SelectedIndex = -1
		Me.GcmbCashDeskCode.SelectedItem = Nothing
		Me.GcmbCashDeskCode.Size = New System.Drawing.Size(565, 26)
		Me.GcmbCashDeskCode.TabIndex = 3
		Me.GcmbCashDeskCode.Tabul = True
		Me.GcmbCashDeskCode.TextProportion = 0.2
		Me.GcmbCashDeskCode.UpperLower = False
		Me.GcmbCashDeskCode.VisibleText = True
		'
		'GcmbUserCode
		'
		Me.GcmbUserCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.GcmbUserCode.BackColor = System.Drawing.SystemColors.Window
		Me.GcmbUserCode.FontSize = 10
		Me.GcmbUserCode.GEnabled = True
		Me.GcmbUserCode.Location = New System.Drawing.Point(143, 29)
		Me.GcmbUserCode.Mask = Nothing
		Me.GcmbUserCode.MaxLength = 0
		Me.GcmbUserCode.Name = "GcmbUserCode"
		Me.GcmbUserCode.SelectedIndex = -1
		Me.GcmbUserCode.SelectedItem = Nothing
		Me.GcmbUserCode.Size = New System.Drawing.Size(565, 26)
		Me.GcmbUserCode.TabIndex = 1
		Me.GcmbUserCode.Tabul = True
		Me.GcmbUserCode.TextProportion = 0.2
		Me.GcmbUserCode.UpperLower = False
		Me.GcmbUserCode.VisibleText = True
		'
		'TabPage2
		'
		Me.TabPage2.Controls.Add(Me.FlowLayoutPanel1)
		Me.TabPage2.Controls.Add(Me.TDBGridContract)
		Me.TabPage2.Location = New System.Drawing.Point(4, 25)
		Me.TabPage2.Name = "TabPage2"
		Me.TabPage2.Size = New System.Drawing.Size(761, 409)
		Me.TabPage2.TabIndex = 1
		Me.TabPage2.Text = "Catalogue"
		'
		'FlowLayoutPanel1
		'
		Me.FlowLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.FlowLayoutPanel1.Controls.Add(Me.cmdRemoveContract)
		Me.FlowLayoutPanel1.Controls.Add(Me.cmdAddContract)
		Me.FlowLayoutPanel1.Controls.Add(Me.cmdEditContract)
		Me.FlowLayoutPanel1.Controls.Add(Me.cmdPrint)
		Me.FlowLayoutPanel1.Controls.Add(Me.cmdShowLog)
		Me.FlowLayoutPanel1.Controls.Add(Me.cmdPublish)
		Me.FlowLayoutPanel1.Controls.Add(Me.cmdSaveAs)
		Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
		Me.FlowLayoutPanel1.Location = New System.Drawing.Point(10, 356)
		Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
		Me.FlowLayoutPanel1.Size = New System.Drawing.Size(745, 32)
		Me.FlowLayoutPanel1.TabIndex = 8
		'
		'cmdRemoveContract
		'
		Me.cmdRemoveContract.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdRemoveContract.BackColor = System.Drawing.SystemColors.Control
		Me.cmdRemoveContract.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRemoveContract.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdRemoveContract.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRemoveContract.Location = New System.Drawing.Point(657, 3)
		Me.cmdRemoveContract.Name = "cmdRemoveContract"
		Me.cmdRemoveContract.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdRemoveContract.Size = New System.Drawing.Size(85, 27)
		Me.cmdRemoveContract.TabIndex = 6
		Me.cmdRemoveContract.Text = "Remove"
		Me.cmdRemoveContract.UseVisualStyleBackColor = True
		'
		'cmdAddContract
		'
		Me.cmdAddContract.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdAddContract.BackColor = System.Drawing.SystemColors.Control
		Me.cmdAddContract.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAddContract.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAddContract.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAddContract.Location = New System.Drawing.Point(566, 3)
		Me.cmdAddContract.Name = "cmdAddContract"
		Me.cmdAddContract.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAddContract.Size = New System.Drawing.Size(85, 27)
		Me.cmdAddContract.TabIndex = 5
		Me.cmdAddContract.Text = "Add"
		Me.cmdAddContract.UseVisualStyleBackColor = True
		'
		'cmdEditContract
		'
		Me.cmdEditContract.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdEditContract.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEditContract.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEditContract.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdEditContract.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEditContract.Location = New System.Drawing.Point(475, 3)
		Me.cmdEditContract.Name = "cmdEditContract"
		Me.cmdEditContract.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEditContract.Size = New System.Drawing.Size(85, 27)
		Me.cmdEditContract.TabIndex = 4
		Me.cmdEditContract.Text = "Edit"
		Me.cmdEditContract.UseVisualStyleBackColor = True
		'
		'cmdPrint
		'
		Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdPrint.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPrint.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPrint.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPrint.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPrint.Location = New System.Drawing.Point(384, 3)
		Me.cmdPrint.Name = "cmdPrint"
		Me.cmdPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPrint.Size = New System.Drawing.Size(85, 27)
		Me.cmdPrint.TabIndex = 3
		Me.cmdPrint.Text = "Print"
		Me.cmdPrint.UseVisualStyleBackColor = True
		'
		'cmdShowLog
		'
		Me.cmdShowLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdShowLog.BackColor = System.Drawing.SystemColors.Control
		Me.cmdShowLog.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdShowLog.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdShowLog.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdShowLog.Location = New System.Drawing.Point(293, 3)
		Me.cmdShowLog.Name = "cmdShowLog"
		Me.cmdShowLog.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdShowLog.Size = New System.Drawing.Size(85, 27)
		Me.cmdShowLog.TabIndex = 2
		Me.cmdShowLog.Text = "ShowLog"
		Me.cmdShowLog.UseVisualStyleBackColor = True
		'
		'cmdPublish
		'
		Me.cmdPublish.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdPublish.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPublish.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPublish.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPublish.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPublish.Location = New System.Drawing.Point(202, 3)
		Me.cmdPublish.Name = "cmdPublish"
		Me.cmdPublish.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPublish.Size = New System.Drawing.Size(85, 27)
		Me.cmdPublish.TabIndex = 1
		Me.cmdPublish.Text = "Publish"
		Me.cmdPublish.UseVisualStyleBackColor = True
		'
		'cmdSaveAs
		'
		Me.cmdSaveAs.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdSaveAs.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSaveAs.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSaveAs.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSaveAs.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSaveAs.Location = New System.Drawing.Point(111, 3)
		Me.cmdSaveAs.Name = "cmdSaveAs"
		Me.cmdSaveAs.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSaveAs.Size = New System.Drawing.Size(85, 27)
		Me.cmdSaveAs.TabIndex = 0
		Me.cmdSaveAs.Text = "Save as..."
		Me.cmdSaveAs.UseVisualStyleBackColor = True
		'
		'TDBGridContract
		'
		Me.TDBGridContract.AllowColMove = False
		Me.TDBGridContract.AllowFilter = False
		Me.TDBGridContract.AllowSort = False
		Me.TDBGridContract.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.TDBGridContract.CaptionHeight = 17
		Me.TDBGridContract.GroupByCaption = "Drag a column header here to group by that column"
		Me.TDBGridContract.Images.Add(CType(resources.GetObject("TDBGridContract.Images"), System.Drawing.Image))
		Me.TDBGridContract.Location = New System.Drawing.Point(10, 15)
		Me.TDBGridContract.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
		Me.TDBGridContract.MultiSelect = C1.Win.C1TrueDBGrid.MultiSelectEnum.Simple
		Me.TDBGridContract.Name = "TDBGridContract"
		Me.TDBGridContract.PreviewInfo.Location = New System.Drawing.Point(0, 0)
		Me.TDBGridContract.PreviewInfo.Size = New System.Drawing.Size(0, 0)
		Me.TDBGridContract.PreviewInfo.ZoomFactor = 75
		Me.TDBGridContract.PrintInfo.PageSettings = CType(resources.GetObject("TDBGridContract.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
		Me.TDBGridContract.RowHeight = 15
		Me.TDBGridContract.Size = New System.Drawing.Size(742, 332)
		Me.TDBGridContract.TabIndex = 0
		Me.TDBGridContract.PropBag = resources.GetString("TDBGridContract.PropBag")
		'
		'TabPage3
		'
		Me.TabPage3.Controls.Add(Me.cmdPrintB2B)
		Me.TabPage3.Controls.Add(Me.cmdAddB2B)
		Me.TabPage3.Controls.Add(Me.cmdRemoveB2B)
		Me.TabPage3.Controls.Add(Me.cmdEditB2B)
		Me.TabPage3.Controls.Add(Me.TDBGridB2B)
		Me.TabPage3.Location = New System.Drawing.Point(4, 25)
		Me.TabPage3.Name = "TabPage3"
		Me.TabPage3.Size = New System.Drawing.Size(761, 409)
		Me.TabPage3.TabIndex = 2
		Me.TabPage3.Text = "B2B"
		'
		'cmdPrintB2B
		'
		Me.cmdPrintB2B.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdPrintB2B.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPrintB2B.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPrintB2B.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPrintB2B.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPrintB2B.Location = New System.Drawing.Point(392, 371)
		Me.cmdPrintB2B.Name = "cmdPrintB2B"
		Me.cmdPrintB2B.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPrintB2B.Size = New System.Drawing.Size(85, 27)
		Me.cmdPrintB2B.TabIndex = 1
		Me.cmdPrintB2B.Text = "Print"
		Me.cmdPrintB2B.UseVisualStyleBackColor = True
		'
		'cmdAddB2B
		'
		Me.cmdAddB2B.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdAddB2B.BackColor = System.Drawing.SystemColors.Control
		Me.cmdAddB2B.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAddB2B.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAddB2B.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAddB2B.Location = New System.Drawing.Point(574, 371)
		Me.cmdAddB2B.Name = "cmdAddB2B"
		Me.cmdAddB2B.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAddB2B.Size = New System.Drawing.Size(85, 27)
		Me.cmdAddB2B.TabIndex = 3
		Me.cmdAddB2B.Text = "Add"
		Me.cmdAddB2B.UseVisualStyleBackColor = True
		'
		'cmdRemoveB2B
		'
		Me.cmdRemoveB2B.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdRemoveB2B.BackColor = System.Drawing.SystemColors.Control
		Me.cmdRemoveB2B.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRemoveB2B.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdRemoveB2B.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRemoveB2B.Location = New System.Drawing.Point(665, 371)
		Me.cmdRemoveB2B.Name = "cmdRemoveB2B"
		Me.cmdRemoveB2B.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdRemoveB2B.Size = New System.Drawing.Size(85, 27)
		Me.cmdRemoveB2B.TabIndex = 4
		Me.cmdRemoveB2B.Text = "Remove"
		Me.cmdRemoveB2B.UseVisualStyleBackColor = True
		'
		'cmdEditB2B
		'
		Me.cmdEditB2B.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdEditB2B.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEditB2B.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEditB2B.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdEditB2B.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEditB2B.Location = New System.Drawing.Point(483, 371)
		Me.cmdEditB2B.Name = "cmdEditB2B"
		Me.cmdEditB2B.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEditB2B.Size = New System.Drawing.Size(85, 27)
		Me.cmdEditB2B.TabIndex = 2
		Me.cmdEditB2B.Text = "Edit"
		Me.cmdEditB2B.UseVisualStyleBackColor = True
		'
		'TDBGridB2B
		'
		Me.TDBGridB2B.AllowColMove = False
		Me.TDBGridB2B.AllowFilter = False
		Me.TDBGridB2B.AllowSort = False
		Me.TDBGridB2B.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.TDBGridB2B.CaptionHeight = 17
		Me.TDBGridB2B.GroupByCaption = "Drag a column header here to group by that column"
		Me.TDBGridB2B.Images.Add(CType(resources.GetObject("TDBGridB2B.Images"), System.Drawing.Image))
		Me.TDBGridB2B.Location = New System.Drawing.Point(10, 15)
		Me.TDBGridB2B.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
		Me.TDBGridB2B.MultiSelect = C1.Win.C1TrueDBGrid.MultiSelectEnum.Simple
		Me.TDBGridB2B.Name = "TDBGridB2B"
		Me.TDBGridB2B.PreviewInfo.Location = New System.Drawing.Point(0, 0)
		Me.TDBGridB2B.PreviewInfo.Size = New System.Drawing.Size(0, 0)
		Me.TDBGridB2B.PreviewInfo.ZoomFactor = 75
		Me.TDBGridB2B.PrintInfo.PageSettings = CType(resources.GetObject("TDBGridB2B.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
		Me.TDBGridB2B.RowHeight = 15
		Me.TDBGridB2B.Size = New System.Drawing.Size(740, 348)
		Me.TDBGridB2B.TabIndex = 0
		Me.TDBGridB2B.PropBag = resources.GetString("TDBGridB2B.PropBag")
		'
		'TabPage4
		'
		Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
		Me.TabPage4.Controls.Add(Me.cmdConnectionTest)
		Me.TabPage4.Controls.Add(Me.cmdSavePublicKeyList)
		Me.TabPage4.Controls.Add(Me.grpCredentials)
		Me.TabPage4.Controls.Add(Me.cmdUpdatePointOfSale)
		Me.TabPage4.Location = New System.Drawing.Point(4, 25)
		Me.TabPage4.Name = "TabPage4"
		Me.TabPage4.Size = New System.Drawing.Size(761, 409)
		Me.TabPage4.TabIndex = 3
		Me.TabPage4.Text = "OCC"
		'
		'cmdConnectionTest
		'
		Me.cmdConnectionTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdConnectionTest.Location = New System.Drawing.Point(209, 201)
		Me.cmdConnectionTest.Name = "cmdConnectionTest"
		Me.cmdConnectionTest.Size = New System.Drawing.Size(179, 27)
		Me.cmdConnectionTest.TabIndex = 9
		Me.cmdConnectionTest.Text = "Test connexion"
		Me.cmdConnectionTest.UseVisualStyleBackColor = True
		'
		'cmdSavePublicKeyList
		'
		Me.cmdSavePublicKeyList.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdSavePublicKeyList.Location = New System.Drawing.Point(394, 201)
		Me.cmdSavePublicKeyList.Name = "cmdSavePublicKeyList"
		Me.cmdSavePublicKeyList.Size = New System.Drawing.Size(179, 27)
		Me.cmdSavePublicKeyList.TabIndex = 8
		Me.cmdSavePublicKeyList.Text = "MAJ des clefs publiques"
		Me.cmdSavePublicKeyList.UseVisualStyleBackColor = True
		'
		'grpCredentials
		'
		Me.grpCredentials.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.grpCredentials.Controls.Add(Me.txtPassword)
		Me.grpCredentials.Controls.Add(Me.lblPassword)
		Me.grpCredentials.Controls.Add(Me.lblUrl)
		Me.grpCredentials.Controls.Add(Me.txtUserName)
		Me.grpCredentials.Controls.Add(Me.txtUrl)
		Me.grpCredentials.Controls.Add(Me.txtClientName)
		Me.grpCredentials.Controls.Add(Me.lblClientName)
		Me.grpCredentials.Controls.Add(Me.lblUserName)
		Me.grpCredentials.Location = New System.Drawing.Point(3, 3)
		Me.grpCredentials.Name = "grpCredentials"
		Me.grpCredentials.Size = New System.Drawing.Size(755, 192)
		Me.grpCredentials.TabIndex = 7
		Me.grpCredentials.TabStop = False
		Me.grpCredentials.Text = "Credentials"
		'
		'txtPassword
		'
		Me.txtPassword.Location = New System.Drawing.Point(127, 152)
		Me.txtPassword.Name = "txtPassword"
		Me.txtPassword.Size = New System.Drawing.Size(279, 23)
		Me.txtPassword.TabIndex = 8
		'
		'lblPassword
		'
		Me.lblPassword.AutoSize = True
		Me.lblPassword.Location = New System.Drawing.Point(22, 155)
		Me.lblPassword.Name = "lblPassword"
		Me.lblPassword.Size = New System.Drawing.Size(67, 16)
		Me.lblPassword.TabIndex = 7
		Me.lblPassword.Text = "Password:"
		'
		'lblUrl
		'
		Me.lblUrl.AutoSize = True
		Me.lblUrl.Location = New System.Drawing.Point(22, 39)
		Me.lblUrl.Name = "lblUrl"
		Me.lblUrl.Size = New System.Drawing.Size(23, 16)
		Me.lblUrl.TabIndex = 2
		Me.lblUrl.Text = "Url"
		'
		'txtUserName
		'
		Me.txtUserName.Location = New System.Drawing.Point(127, 113)
		Me.txtUserName.Name = "txtUserName"
		Me.txtUserName.Size = New System.Drawing.Size(279, 23)
		Me.txtUserName.TabIndex = 6
		'
		'txtUrl
		'
		Me.txtUrl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtUrl.Location = New System.Drawing.Point(127, 36)
		Me.txtUrl.Name = "txtUrl"
		Me.txtUrl.Size = New System.Drawing.Size(620, 23)
		Me.txtUrl.TabIndex = 1
		'
		'txtClientName
		'
		Me.txtClientName.Location = New System.Drawing.Point(127, 75)
		Me.txtClientName.Name = "txtClientName"
		Me.txtClientName.Size = New System.Drawing.Size(279, 23)
		Me.txtClientName.TabIndex = 5
		'
		'lblClientName
		'
		Me.lblClientName.AutoSize = True
		Me.lblClientName.Location = New System.Drawing.Point(22, 78)
		Me.lblClientName.Name = "lblClientName"
		Me.lblClientName.Size = New System.Drawing.Size(81, 16)
		Me.lblClientName.TabIndex = 3
		Me.lblClientName.Text = "Client Name:"
		'
		'lblUserName
		'
		Me.lblUserName.AutoSize = True
		Me.lblUserName.Location = New System.Drawing.Point(22, 116)
		Me.lblUserName.Name = "lblUserName"
		Me.lblUserName.Size = New System.Drawing.Size(75, 16)
		Me.lblUserName.TabIndex = 4
		Me.lblUserName.Text = "User Name:"
		'
		'cmdUpdatePointOfSale
		'
		Me.cmdUpdatePointOfSale.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdUpdatePointOfSale.Location = New System.Drawing.Point(579, 201)
		Me.cmdUpdatePointOfSale.Name = "cmdUpdatePointOfSale"
		Me.cmdUpdatePointOfSale.Size = New System.Drawing.Size(179, 27)
		Me.cmdUpdatePointOfSale.TabIndex = 0
		Me.cmdUpdatePointOfSale.Text = "MAJ des caisses"
		Me.cmdUpdatePointOfSale.UseVisualStyleBackColor = True
		'
		'frmPartner
		'
		Me.AcceptButton = Me.cmdOK
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(784, 561)
		Me.Controls.Add(Me.TabControl1)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cmdOK)
		Me.Controls.Add(Me.fraIdentification)
		Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmPartner"
		Me.ShowInTaskbar = False
		Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "frmPartner"
		Me.fraIdentification.ResumeLayout(False)
		Me.fraIdentification.PerformLayout()
		CType(Me.picExe, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.mskCode, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TabControl1.ResumeLayout(False)
		Me.TabPage1.ResumeLayout(False)
		Me.TabPage1.PerformLayout()
		Me.fraCS.ResumeLayout(False)
		CType(Me.GcmbCashDeskCode, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.GcmbUserCode, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TabPage2.ResumeLayout(False)
		Me.FlowLayoutPanel1.ResumeLayout(False)
		CType(Me.TDBGridContract, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TabPage3.ResumeLayout(False)
		CType(Me.TDBGridB2B, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TabPage4.ResumeLayout(False)
		Me.grpCredentials.ResumeLayout(False)
		Me.grpCredentials.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents fraIdentification As System.Windows.Forms.GroupBox
	Public WithEvents picExe As System.Windows.Forms.PictureBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents lblUserCode As System.Windows.Forms.Label
	Public WithEvents lblCashDeskCode As System.Windows.Forms.Label
	Public WithEvents GcmbCashDeskCode As GXComboBox.GComboBox
	Public WithEvents mskCode As GXMask.GMask
	Public WithEvents lblCodeValue As System.Windows.Forms.Label
	Public WithEvents lblCode As System.Windows.Forms.Label
	Public WithEvents lblLabel As System.Windows.Forms.Label
	Public WithEvents txtLabel As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
	Friend WithEvents fraCS As System.Windows.Forms.GroupBox
    Public WithEvents cmdAddContract As System.Windows.Forms.Button
    Public WithEvents cmdRemoveContract As System.Windows.Forms.Button
    Public WithEvents cmdEditContract As System.Windows.Forms.Button
    Public WithEvents cmdAddB2B As System.Windows.Forms.Button
    Public WithEvents cmdRemoveB2B As System.Windows.Forms.Button
    Public WithEvents cmdEditB2B As System.Windows.Forms.Button
    Public WithEvents cmdPublish As System.Windows.Forms.Button
    Public WithEvents TDBGridContract As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Public WithEvents TDBGridB2B As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Public WithEvents cmdShowLog As System.Windows.Forms.Button
    Public WithEvents GcmbUserCode As GXComboBox.GComboBox
    Public WithEvents cmdPrint As System.Windows.Forms.Button
    Public WithEvents cmdPrintB2B As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Public WithEvents cmdSaveAs As System.Windows.Forms.Button
    Friend WithEvents cmbPartnerType As System.Windows.Forms.ComboBox
    Public WithEvents lblPartnerType As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents grpCredentials As System.Windows.Forms.GroupBox
    Friend WithEvents lblUrl As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents txtUrl As System.Windows.Forms.TextBox
    Friend WithEvents txtClientName As System.Windows.Forms.TextBox
    Friend WithEvents lblClientName As System.Windows.Forms.Label
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents cmdUpdatePointOfSale As System.Windows.Forms.Button
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents cmdConnectionTest As System.Windows.Forms.Button
    Friend WithEvents cmdSavePublicKeyList As System.Windows.Forms.Button
#End Region 
End Class

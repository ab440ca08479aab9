<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContract
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmContract))
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdOK = New System.Windows.Forms.Button
		Me.fraIdentification = New System.Windows.Forms.GroupBox
		Me.picExe = New System.Windows.Forms.PictureBox
		Me.mskCode = New GXMask.GMask
		Me.lblCodeValue = New System.Windows.Forms.Label
		Me.lblCode = New System.Windows.Forms.Label
		Me.txtLabel = New System.Windows.Forms.TextBox
		Me.lblLabel = New System.Windows.Forms.Label
		Me.GcmbCaskDeskModelCode = New GXComboBox.GComboBox
		Me.lblCashDeskModelCode = New System.Windows.Forms.Label
		Me.fraIdentification.SuspendLayout()
		CType(Me.picExe, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.mskCode, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.GcmbCaskDeskModelCode, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmdCancel
		'
		Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(429, 163)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(101, 27)
		Me.cmdCancel.TabIndex = 6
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
		Me.cmdOK.Location = New System.Drawing.Point(322, 163)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOK.Size = New System.Drawing.Size(101, 27)
		Me.cmdOK.TabIndex = 5
		Me.cmdOK.Text = "cmdOK"
		Me.cmdOK.UseVisualStyleBackColor = True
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
		Me.fraIdentification.Location = New System.Drawing.Point(8, 9)
		Me.fraIdentification.Name = "fraIdentification"
		Me.fraIdentification.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraIdentification.Size = New System.Drawing.Size(522, 58)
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
		Me.picExe.Location = New System.Drawing.Point(483, 16)
		Me.picExe.Name = "picExe"
		Me.picExe.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.picExe.Size = New System.Drawing.Size(33, 33)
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
		Me.mskCode.Location = New System.Drawing.Point(136, 22)
		Me.mskCode.Mask = "AAAAA"
		Me.mskCode.MaxLength = 5
		Me.mskCode.Name = "mskCode"
		Me.mskCode.PasswordChar = ""
		Me.mskCode.PromptInclude = False
		Me.mskCode.Size = New System.Drawing.Size(91, 23)
		Me.mskCode.TabIndex = 2
		Me.mskCode.UpperLower = False
		'
		'lblCodeValue
		'
		Me.lblCodeValue.AutoSize = True
		Me.lblCodeValue.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeValue.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeValue.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCodeValue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.lblCodeValue.Location = New System.Drawing.Point(133, 25)
		Me.lblCodeValue.Name = "lblCodeValue"
		Me.lblCodeValue.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeValue.Size = New System.Drawing.Size(90, 16)
		Me.lblCodeValue.TabIndex = 2
		Me.lblCodeValue.Text = "lblCodeValue"
		'
		'lblCode
		'
		Me.lblCode.BackColor = System.Drawing.SystemColors.Control
		Me.lblCode.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCode.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCode.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCode.Location = New System.Drawing.Point(24, 25)
		Me.lblCode.Name = "lblCode"
		Me.lblCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCode.Size = New System.Drawing.Size(78, 23)
		Me.lblCode.TabIndex = 0
		Me.lblCode.Text = "lblCode :"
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
		Me.txtLabel.Location = New System.Drawing.Point(144, 87)
		Me.txtLabel.MaxLength = 80
		Me.txtLabel.Name = "txtLabel"
		Me.txtLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLabel.Size = New System.Drawing.Size(386, 22)
		Me.txtLabel.TabIndex = 2
		'
		'lblLabel
		'
		Me.lblLabel.AutoSize = True
		Me.lblLabel.BackColor = System.Drawing.SystemColors.Control
		Me.lblLabel.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLabel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLabel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLabel.Location = New System.Drawing.Point(29, 89)
		Me.lblLabel.Name = "lblLabel"
		Me.lblLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLabel.Size = New System.Drawing.Size(60, 16)
		Me.lblLabel.TabIndex = 1
		Me.lblLabel.Text = "lblLabel :"
		'
		'GcmbCaskDeskModelCode
		'
		Me.GcmbCaskDeskModelCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.GcmbCaskDeskModelCode.BackColor = System.Drawing.SystemColors.Window
		Me.GcmbCaskDeskModelCode.FontSize = 10
		Me.GcmbCaskDeskModelCode.GEnabled = True
		Me.GcmbCaskDeskModelCode.Location = New System.Drawing.Point(144, 115)
		Me.GcmbCaskDeskModelCode.Mask = Nothing
		Me.GcmbCaskDeskModelCode.MaxLength = 0
		Me.GcmbCaskDeskModelCode.Name = "GcmbCaskDeskModelCode"
		Me.GcmbCaskDeskModelCode.SelectedIndex = -1
		Me.GcmbCaskDeskModelCode.SelectedItem = Nothing
		Me.GcmbCaskDeskModelCode.Size = New System.Drawing.Size(386, 26)
		Me.GcmbCaskDeskModelCode.TabIndex = 4
		Me.GcmbCaskDeskModelCode.Tabul = True
		Me.GcmbCaskDeskModelCode.TextProportion = 0.2
		Me.GcmbCaskDeskModelCode.UpperLower = False
		Me.GcmbCaskDeskModelCode.VisibleText = True
		'
		'lblCashDeskModelCode
		'
		Me.lblCashDeskModelCode.BackColor = System.Drawing.SystemColors.Control
		Me.lblCashDeskModelCode.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCashDeskModelCode.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCashDeskModelCode.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCashDeskModelCode.Location = New System.Drawing.Point(29, 118)
		Me.lblCashDeskModelCode.Name = "lblCashDeskModelCode"
		Me.lblCashDeskModelCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCashDeskModelCode.Size = New System.Drawing.Size(104, 23)
		Me.lblCashDeskModelCode.TabIndex = 3
		Me.lblCashDeskModelCode.Text = "lblCashDeskModelCode :"
		'
		'frmContract
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
		Me.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(543, 202)
		Me.Controls.Add(Me.GcmbCaskDeskModelCode)
		Me.Controls.Add(Me.lblCashDeskModelCode)
		Me.Controls.Add(Me.txtLabel)
		Me.Controls.Add(Me.fraIdentification)
		Me.Controls.Add(Me.lblLabel)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cmdOK)
		Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmContract"
		Me.ShowInTaskbar = False
		Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "frmContract"
		Me.fraIdentification.ResumeLayout(False)
		Me.fraIdentification.PerformLayout()
		CType(Me.picExe, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.mskCode, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.GcmbCaskDeskModelCode, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents fraIdentification As System.Windows.Forms.GroupBox
	Public WithEvents picExe As System.Windows.Forms.PictureBox
	Public WithEvents lblCashDeskModelCode As System.Windows.Forms.Label
	Public WithEvents GcmbCaskDeskModelCode As GXComboBox.GComboBox
	Public WithEvents lblCodeValue As System.Windows.Forms.Label
	Public WithEvents lblCode As System.Windows.Forms.Label
	Public WithEvents lblLabel As System.Windows.Forms.Label
	Public WithEvents txtLabel As System.Windows.Forms.TextBox
	Public WithEvents mskCode As GXMask.GMask
#End Region 
End Class

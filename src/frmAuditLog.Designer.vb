<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAuditLog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAuditLog))
        Dim Style1 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style2 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style3 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style4 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style5 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style6 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style7 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style8 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style9 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style10 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style11 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style12 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style13 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style14 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style15 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style16 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style17 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style18 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style19 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style20 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style21 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style22 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style23 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style24 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style25 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style26 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style27 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style28 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style29 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style30 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style31 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Dim Style32 As C1.Win.C1TrueDBGrid.Style = New C1.Win.C1TrueDBGrid.Style()
        Me.cmdRefresh = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.TDBGrid1 = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.updTop = New System.Windows.Forms.NumericUpDown()
        Me.lblNbVisibleLines = New System.Windows.Forms.Label()
        Me.C1TrueDBDropdownService = New C1.Win.C1TrueDBGrid.C1TrueDBDropdown()
        Me.C1TrueDBDropdownLogType = New C1.Win.C1TrueDBGrid.C1TrueDBDropdown()
        Me.C1TrueDBDropdownContract = New C1.Win.C1TrueDBGrid.C1TrueDBDropdown()
        Me.C1TrueDBDropdownPartner = New C1.Win.C1TrueDBGrid.C1TrueDBDropdown()
        Me.chkDisplaySystemLog = New System.Windows.Forms.CheckBox()
        Me.cmbCompanyCode = New System.Windows.Forms.ComboBox()
        Me.lblCompany = New System.Windows.Forms.Label()
        CType(Me.TDBGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.updTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TrueDBDropdownService, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TrueDBDropdownLogType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TrueDBDropdownContract, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TrueDBDropdownPartner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdRefresh
        '
        Me.cmdRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRefresh.Location = New System.Drawing.Point(568, 402)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(104, 27)
        Me.cmdRefresh.TabIndex = 0
        Me.cmdRefresh.Text = "cmdRefresh"
        Me.cmdRefresh.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(678, 402)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(99, 27)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "cmdCancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'TDBGrid1
        '
        Me.TDBGrid1.AllowColMove = False
        Me.TDBGrid1.AllowFilter = False
        Me.TDBGrid1.AllowSort = False
        Me.TDBGrid1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDBGrid1.CaptionHeight = 17
        Me.TDBGrid1.GroupByCaption = "Drag a column header here to group by that column"
        Me.TDBGrid1.Images.Add(CType(resources.GetObject("TDBGrid1.Images"), System.Drawing.Image))
        Me.TDBGrid1.Location = New System.Drawing.Point(12, 12)
        Me.TDBGrid1.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.NoMarquee
        Me.TDBGrid1.MultiSelect = C1.Win.C1TrueDBGrid.MultiSelectEnum.Simple
        Me.TDBGrid1.Name = "TDBGrid1"
        Me.TDBGrid1.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.TDBGrid1.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.TDBGrid1.PreviewInfo.ZoomFactor = 75.0R
        Me.TDBGrid1.PrintInfo.PageSettings = CType(resources.GetObject("TDBGrid1.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.TDBGrid1.RowHeight = 15
        Me.TDBGrid1.Size = New System.Drawing.Size(765, 379)
        Me.TDBGrid1.TabIndex = 2
        Me.TDBGrid1.PropBag = resources.GetString("TDBGrid1.PropBag")
        '
        'updTop
        '
        Me.updTop.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.updTop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.updTop.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.updTop.Location = New System.Drawing.Point(130, 404)
        Me.updTop.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.updTop.Name = "updTop"
        Me.updTop.Size = New System.Drawing.Size(56, 21)
        Me.updTop.TabIndex = 3
        Me.updTop.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'lblNbVisibleLines
        '
        Me.lblNbVisibleLines.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblNbVisibleLines.AutoSize = True
        Me.lblNbVisibleLines.Location = New System.Drawing.Point(12, 407)
        Me.lblNbVisibleLines.Name = "lblNbVisibleLines"
        Me.lblNbVisibleLines.Size = New System.Drawing.Size(92, 13)
        Me.lblNbVisibleLines.TabIndex = 4
        Me.lblNbVisibleLines.Text = "lblNbVisibleLines :"
        '
        'C1TrueDBDropdownService
        '
        Me.C1TrueDBDropdownService.AllowColMove = True
        Me.C1TrueDBDropdownService.AllowColSelect = True
        Me.C1TrueDBDropdownService.AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.None
        Me.C1TrueDBDropdownService.AlternatingRows = False
        Me.C1TrueDBDropdownService.CaptionStyle = Style1
        Me.C1TrueDBDropdownService.ColumnCaptionHeight = 17
        Me.C1TrueDBDropdownService.ColumnFooterHeight = 17
        Me.C1TrueDBDropdownService.DataField = "ServiceColumn"
        Me.C1TrueDBDropdownService.DisplayMember = "ServiceColumn"
        Me.C1TrueDBDropdownService.EvenRowStyle = Style2
        Me.C1TrueDBDropdownService.ExtendRightColumn = True
        Me.C1TrueDBDropdownService.FetchRowStyles = False
        Me.C1TrueDBDropdownService.FooterStyle = Style3
        Me.C1TrueDBDropdownService.HeadingStyle = Style4
        Me.C1TrueDBDropdownService.HighLightRowStyle = Style5
        Me.C1TrueDBDropdownService.Images.Add(CType(resources.GetObject("C1TrueDBDropdownService.Images"), System.Drawing.Image))
        Me.C1TrueDBDropdownService.ListField = "ServiceColumn"
        Me.C1TrueDBDropdownService.Location = New System.Drawing.Point(43, 139)
        Me.C1TrueDBDropdownService.Name = "C1TrueDBDropdownService"
        Me.C1TrueDBDropdownService.OddRowStyle = Style6
        Me.C1TrueDBDropdownService.RecordSelectorStyle = Style7
        Me.C1TrueDBDropdownService.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.C1TrueDBDropdownService.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.C1TrueDBDropdownService.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.C1TrueDBDropdownService.ScrollTips = False
        Me.C1TrueDBDropdownService.Size = New System.Drawing.Size(120, 76)
        Me.C1TrueDBDropdownService.Style = Style8
        Me.C1TrueDBDropdownService.TabIndex = 5
        Me.C1TrueDBDropdownService.Text = "C1TrueDBDropdown1"
        Me.C1TrueDBDropdownService.ValueMember = "ServiceColumn"
        Me.C1TrueDBDropdownService.Visible = False
        Me.C1TrueDBDropdownService.PropBag = resources.GetString("C1TrueDBDropdownService.PropBag")
        '
        'C1TrueDBDropdownLogType
        '
        Me.C1TrueDBDropdownLogType.AllowColMove = True
        Me.C1TrueDBDropdownLogType.AllowColSelect = True
        Me.C1TrueDBDropdownLogType.AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.None
        Me.C1TrueDBDropdownLogType.AlternatingRows = False
        Me.C1TrueDBDropdownLogType.CaptionStyle = Style9
        Me.C1TrueDBDropdownLogType.ColumnCaptionHeight = 17
        Me.C1TrueDBDropdownLogType.ColumnFooterHeight = 17
        Me.C1TrueDBDropdownLogType.DataField = "ServiceColumn"
        Me.C1TrueDBDropdownLogType.DisplayMember = "ServiceColumn"
        Me.C1TrueDBDropdownLogType.EvenRowStyle = Style10
        Me.C1TrueDBDropdownLogType.ExtendRightColumn = True
        Me.C1TrueDBDropdownLogType.FetchRowStyles = False
        Me.C1TrueDBDropdownLogType.FooterStyle = Style11
        Me.C1TrueDBDropdownLogType.HeadingStyle = Style12
        Me.C1TrueDBDropdownLogType.HighLightRowStyle = Style13
        Me.C1TrueDBDropdownLogType.Images.Add(CType(resources.GetObject("C1TrueDBDropdownLogType.Images"), System.Drawing.Image))
        Me.C1TrueDBDropdownLogType.ListField = "ServiceColumn"
        Me.C1TrueDBDropdownLogType.Location = New System.Drawing.Point(183, 139)
        Me.C1TrueDBDropdownLogType.Name = "C1TrueDBDropdownLogType"
        Me.C1TrueDBDropdownLogType.OddRowStyle = Style14
        Me.C1TrueDBDropdownLogType.RecordSelectorStyle = Style15
        Me.C1TrueDBDropdownLogType.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.C1TrueDBDropdownLogType.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.C1TrueDBDropdownLogType.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.C1TrueDBDropdownLogType.ScrollTips = False
        Me.C1TrueDBDropdownLogType.Size = New System.Drawing.Size(108, 76)
        Me.C1TrueDBDropdownLogType.Style = Style16
        Me.C1TrueDBDropdownLogType.TabIndex = 6
        Me.C1TrueDBDropdownLogType.Text = "C1TrueDBDropdown2"
        Me.C1TrueDBDropdownLogType.ValueMember = "ServiceColumn"
        Me.C1TrueDBDropdownLogType.Visible = False
        Me.C1TrueDBDropdownLogType.PropBag = resources.GetString("C1TrueDBDropdownLogType.PropBag")
        '
        'C1TrueDBDropdownContract
        '
        Me.C1TrueDBDropdownContract.AllowColMove = True
        Me.C1TrueDBDropdownContract.AllowColSelect = True
        Me.C1TrueDBDropdownContract.AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.None
        Me.C1TrueDBDropdownContract.AlternatingRows = False
        Me.C1TrueDBDropdownContract.CaptionStyle = Style17
        Me.C1TrueDBDropdownContract.ColumnCaptionHeight = 17
        Me.C1TrueDBDropdownContract.ColumnFooterHeight = 17
        Me.C1TrueDBDropdownContract.DataField = "ServiceColumn"
        Me.C1TrueDBDropdownContract.DisplayMember = "ServiceColumn"
        Me.C1TrueDBDropdownContract.EvenRowStyle = Style18
        Me.C1TrueDBDropdownContract.ExtendRightColumn = True
        Me.C1TrueDBDropdownContract.FetchRowStyles = False
        Me.C1TrueDBDropdownContract.FooterStyle = Style19
        Me.C1TrueDBDropdownContract.HeadingStyle = Style20
        Me.C1TrueDBDropdownContract.HighLightRowStyle = Style21
        Me.C1TrueDBDropdownContract.Images.Add(CType(resources.GetObject("C1TrueDBDropdownContract.Images"), System.Drawing.Image))
        Me.C1TrueDBDropdownContract.ListField = "ServiceColumn"
        Me.C1TrueDBDropdownContract.Location = New System.Drawing.Point(320, 139)
        Me.C1TrueDBDropdownContract.Name = "C1TrueDBDropdownContract"
        Me.C1TrueDBDropdownContract.OddRowStyle = Style22
        Me.C1TrueDBDropdownContract.RecordSelectorStyle = Style23
        Me.C1TrueDBDropdownContract.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.C1TrueDBDropdownContract.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.C1TrueDBDropdownContract.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.C1TrueDBDropdownContract.ScrollTips = False
        Me.C1TrueDBDropdownContract.Size = New System.Drawing.Size(106, 76)
        Me.C1TrueDBDropdownContract.Style = Style24
        Me.C1TrueDBDropdownContract.TabIndex = 6
        Me.C1TrueDBDropdownContract.Text = "C1TrueDBDropdown2"
        Me.C1TrueDBDropdownContract.ValueMember = "ServiceColumn"
        Me.C1TrueDBDropdownContract.Visible = False
        Me.C1TrueDBDropdownContract.PropBag = resources.GetString("C1TrueDBDropdownContract.PropBag")
        '
        'C1TrueDBDropdownPartner
        '
        Me.C1TrueDBDropdownPartner.AllowColMove = True
        Me.C1TrueDBDropdownPartner.AllowColSelect = True
        Me.C1TrueDBDropdownPartner.AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.None
        Me.C1TrueDBDropdownPartner.AlternatingRows = False
        Me.C1TrueDBDropdownPartner.CaptionStyle = Style25
        Me.C1TrueDBDropdownPartner.ColumnCaptionHeight = 17
        Me.C1TrueDBDropdownPartner.ColumnFooterHeight = 17
        Me.C1TrueDBDropdownPartner.DataField = "ServiceColumn"
        Me.C1TrueDBDropdownPartner.DisplayMember = "ServiceColumn"
        Me.C1TrueDBDropdownPartner.EvenRowStyle = Style26
        Me.C1TrueDBDropdownPartner.ExtendRightColumn = True
        Me.C1TrueDBDropdownPartner.FetchRowStyles = False
        Me.C1TrueDBDropdownPartner.FooterStyle = Style27
        Me.C1TrueDBDropdownPartner.HeadingStyle = Style28
        Me.C1TrueDBDropdownPartner.HighLightRowStyle = Style29
        Me.C1TrueDBDropdownPartner.Images.Add(CType(resources.GetObject("C1TrueDBDropdownPartner.Images"), System.Drawing.Image))
        Me.C1TrueDBDropdownPartner.ListField = "ServiceColumn"
        Me.C1TrueDBDropdownPartner.Location = New System.Drawing.Point(460, 139)
        Me.C1TrueDBDropdownPartner.Name = "C1TrueDBDropdownPartner"
        Me.C1TrueDBDropdownPartner.OddRowStyle = Style30
        Me.C1TrueDBDropdownPartner.RecordSelectorStyle = Style31
        Me.C1TrueDBDropdownPartner.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.C1TrueDBDropdownPartner.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.Single
        Me.C1TrueDBDropdownPartner.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.C1TrueDBDropdownPartner.ScrollTips = False
        Me.C1TrueDBDropdownPartner.Size = New System.Drawing.Size(104, 76)
        Me.C1TrueDBDropdownPartner.Style = Style32
        Me.C1TrueDBDropdownPartner.TabIndex = 7
        Me.C1TrueDBDropdownPartner.Text = "C1TrueDBDropdown2"
        Me.C1TrueDBDropdownPartner.ValueMember = "ServiceColumn"
        Me.C1TrueDBDropdownPartner.Visible = False
        Me.C1TrueDBDropdownPartner.PropBag = resources.GetString("C1TrueDBDropdownPartner.PropBag")
        '
        'chkDisplaySystemLog
        '
        Me.chkDisplaySystemLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkDisplaySystemLog.AutoSize = True
        Me.chkDisplaySystemLog.Location = New System.Drawing.Point(356, 406)
        Me.chkDisplaySystemLog.Name = "chkDisplaySystemLog"
        Me.chkDisplaySystemLog.Size = New System.Drawing.Size(130, 17)
        Me.chkDisplaySystemLog.TabIndex = 8
        Me.chkDisplaySystemLog.Text = "chkDisplaySystemLog"
        Me.chkDisplaySystemLog.UseVisualStyleBackColor = True
        '
        'cmbCompanyCode
        '
        Me.cmbCompanyCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbCompanyCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCompanyCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCompanyCode.FormattingEnabled = True
        Me.cmbCompanyCode.Location = New System.Drawing.Point(268, 404)
        Me.cmbCompanyCode.Name = "cmbCompanyCode"
        Me.cmbCompanyCode.Size = New System.Drawing.Size(55, 21)
        Me.cmbCompanyCode.TabIndex = 9
        '
        'lblCompany
        '
        Me.lblCompany.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCompany.AutoSize = True
        Me.lblCompany.Location = New System.Drawing.Point(199, 407)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(67, 13)
        Me.lblCompany.TabIndex = 4
        Me.lblCompany.Text = "lblCompany :"
        '
        'frmAuditLog
        '
        Me.AcceptButton = Me.cmdRefresh
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(789, 437)
        Me.Controls.Add(Me.cmbCompanyCode)
        Me.Controls.Add(Me.chkDisplaySystemLog)
        Me.Controls.Add(Me.C1TrueDBDropdownPartner)
        Me.Controls.Add(Me.C1TrueDBDropdownContract)
        Me.Controls.Add(Me.C1TrueDBDropdownLogType)
        Me.Controls.Add(Me.C1TrueDBDropdownService)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.lblNbVisibleLines)
        Me.Controls.Add(Me.updTop)
        Me.Controls.Add(Me.TDBGrid1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdRefresh)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAuditLog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmAuditLog"
        CType(Me.TDBGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.updTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TrueDBDropdownService, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TrueDBDropdownLogType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TrueDBDropdownContract, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TrueDBDropdownPartner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdRefresh As Button
    Friend WithEvents cmdCancel As Button
    Public WithEvents TDBGrid1 As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents updTop As NumericUpDown
    Friend WithEvents lblNbVisibleLines As Label
    Friend WithEvents C1TrueDBDropdownService As C1.Win.C1TrueDBGrid.C1TrueDBDropdown
    Friend WithEvents C1TrueDBDropdownLogType As C1.Win.C1TrueDBGrid.C1TrueDBDropdown
    Friend WithEvents C1TrueDBDropdownContract As C1.Win.C1TrueDBGrid.C1TrueDBDropdown
    Friend WithEvents C1TrueDBDropdownPartner As C1.Win.C1TrueDBGrid.C1TrueDBDropdown
    Friend WithEvents chkDisplaySystemLog As CheckBox
    Friend WithEvents cmbCompanyCode As ComboBox
    Friend WithEvents lblCompany As Label
End Class

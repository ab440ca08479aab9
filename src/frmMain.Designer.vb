<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	Private components As System.ComponentModel.IContainer
	Friend WithEvents mnuSaleFollowUp As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSeparator As System.Windows.Forms.MenuItem
	Friend WithEvents mnuTools As System.Windows.Forms.MenuItem
	Friend WithEvents mnuAuditLog As System.Windows.Forms.MenuItem
	Friend WithEvents mnuCheckParam As System.Windows.Forms.MenuItem
	Friend WithEvents mnuTestContractor As System.Windows.Forms.MenuItem
	Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
	Friend WithEvents ToolStripButtonConfig As System.Windows.Forms.ToolStripButton
	Friend WithEvents ToolStripButtonPartner As System.Windows.Forms.ToolStripButton
	Friend WithEvents ToolStripButtonContract As System.Windows.Forms.ToolStripButton
	Friend WithEvents ToolStripButtonSaleGeneration As System.Windows.Forms.ToolStripButton
	Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents ToolStripButtonAuditLog As System.Windows.Forms.ToolStripButton
	Friend WithEvents ToolStripButtonOrderFollowUp As System.Windows.Forms.ToolStripButton
	Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents tmrDongle As System.Windows.Forms.Timer
	Public WithEvents mnuConfig As System.Windows.Forms.MenuItem
	Public WithEvents mnuExit As System.Windows.Forms.MenuItem
	Public WithEvents mnuMain As System.Windows.Forms.MenuItem
	Public WithEvents mnuHelpSummary As System.Windows.Forms.MenuItem
	Public WithEvents mnuS5 As System.Windows.Forms.MenuItem
	Public WithEvents mnuAbout As System.Windows.Forms.MenuItem
	Public WithEvents mnuHelp As System.Windows.Forms.MenuItem
	Public MainMenu1 As System.Windows.Forms.MainMenu
	Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents mnuSale As System.Windows.Forms.MenuItem
	Friend WithEvents mnuOrderFollowUp As System.Windows.Forms.MenuItem
    Public WithEvents mnuPartner As System.Windows.Forms.MenuItem
    Public WithEvents mnuContract As System.Windows.Forms.MenuItem
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.tmrDongle = New System.Windows.Forms.Timer(Me.components)
		Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
		Me.mnuMain = New System.Windows.Forms.MenuItem
		Me.mnuConfig = New System.Windows.Forms.MenuItem
		Me.MenuItemSeparator = New System.Windows.Forms.MenuItem
		Me.mnuExit = New System.Windows.Forms.MenuItem
		Me.mnuPartner = New System.Windows.Forms.MenuItem
		Me.mnuContract = New System.Windows.Forms.MenuItem
		Me.mnuSale = New System.Windows.Forms.MenuItem
		Me.mnuOrderFollowUp = New System.Windows.Forms.MenuItem
		Me.mnuSaleFollowUp = New System.Windows.Forms.MenuItem
		Me.mnuTools = New System.Windows.Forms.MenuItem
		Me.mnuAuditLog = New System.Windows.Forms.MenuItem
		Me.mnuCheckParam = New System.Windows.Forms.MenuItem
		Me.mnuTestContractor = New System.Windows.Forms.MenuItem
		Me.mnuHelp = New System.Windows.Forms.MenuItem
		Me.mnuHelpSummary = New System.Windows.Forms.MenuItem
		Me.mnuS5 = New System.Windows.Forms.MenuItem
		Me.mnuAbout = New System.Windows.Forms.MenuItem
		Me.StatusBar1 = New System.Windows.Forms.StatusBar
		Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
		Me.ToolStripButtonConfig = New System.Windows.Forms.ToolStripButton
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
		Me.ToolStripButtonPartner = New System.Windows.Forms.ToolStripButton
		Me.ToolStripButtonContract = New System.Windows.Forms.ToolStripButton
		Me.ToolStripButtonSaleGeneration = New System.Windows.Forms.ToolStripButton
		Me.ToolStripButtonOrderFollowUp = New System.Windows.Forms.ToolStripButton
		Me.ToolStripButtonAuditLog = New System.Windows.Forms.ToolStripButton
		Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
		Me.ToolStrip1.SuspendLayout()
		Me.SuspendLayout()
		'
		'tmrDongle
		'
		Me.tmrDongle.Enabled = True
		Me.tmrDongle.Interval = 1000
		'
		'MainMenu1
		'
		Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuMain, Me.mnuPartner, Me.mnuContract, Me.mnuSale, Me.mnuTools, Me.mnuHelp})
		'
		'mnuMain
		'
		Me.mnuMain.Index = 0
		Me.mnuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuConfig, Me.MenuItemSeparator, Me.mnuExit})
		Me.mnuMain.MergeType = System.Windows.Forms.MenuMerge.Remove
		Me.mnuMain.Text = "&mnuMain"
		'
		'mnuConfig
		'
		Me.mnuConfig.Index = 0
		Me.mnuConfig.MergeType = System.Windows.Forms.MenuMerge.Remove
		Me.mnuConfig.Text = "mnuConfig"
		'
		'MenuItemSeparator
		'
		Me.MenuItemSeparator.Index = 1
		Me.MenuItemSeparator.Text = "-"
		'
		'mnuExit
		'
		Me.mnuExit.Index = 2
		Me.mnuExit.MergeType = System.Windows.Forms.MenuMerge.Remove
		Me.mnuExit.Text = "mnuExit"
		'
		'mnuPartner
		'
		Me.mnuPartner.Index = 1
		Me.mnuPartner.MergeType = System.Windows.Forms.MenuMerge.Remove
		Me.mnuPartner.Text = "mnuPartner"
		'
		'mnuContract
		'
		Me.mnuContract.Index = 2
		Me.mnuContract.MergeType = System.Windows.Forms.MenuMerge.Remove
		Me.mnuContract.Text = "mnuContract"
		'
		'mnuSale
		'
		Me.mnuSale.Index = 3
		Me.mnuSale.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuOrderFollowUp, Me.mnuSaleFollowUp})
		Me.mnuSale.Text = "mnuSale"
		'
		'mnuOrderFollowUp
		'
		Me.mnuOrderFollowUp.Index = 0
		Me.mnuOrderFollowUp.Text = "mnuOrderFollowUp"
		'
		'mnuSaleFollowUp
		'
		Me.mnuSaleFollowUp.Index = 1
		Me.mnuSaleFollowUp.Text = "mnuSaleFollowUp"
		'
		'mnuTools
		'
		Me.mnuTools.Index = 4
		Me.mnuTools.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAuditLog, Me.mnuCheckParam, Me.mnuTestContractor})
		Me.mnuTools.Text = "mnuTools"
		'
		'mnuAuditLog
		'
		Me.mnuAuditLog.Index = 0
		Me.mnuAuditLog.Text = "mnuAuditLog"
		'
		'mnuCheckParam
		'
		Me.mnuCheckParam.Index = 1
		Me.mnuCheckParam.Text = "mnuCheckParam"
		'
		'mnuTestContractor
		'
		Me.mnuTestContractor.Index = 2
		Me.mnuTestContractor.Text = "mnuTestContractor"
		'
		'mnuHelp
		'
		Me.mnuHelp.Index = 5
		Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelpSummary, Me.mnuS5, Me.mnuAbout})
		Me.mnuHelp.MergeType = System.Windows.Forms.MenuMerge.Remove
		Me.mnuHelp.Text = "&?"
		'
		'mnuHelpSummary
		'
		Me.mnuHelpSummary.Index = 0
		Me.mnuHelpSummary.MergeType = System.Windows.Forms.MenuMerge.Remove
		Me.mnuHelpSummary.Text = "&mnuHelp"
		'
		'mnuS5
		'
		Me.mnuS5.Index = 1
		Me.mnuS5.MergeType = System.Windows.Forms.MenuMerge.Remove
		Me.mnuS5.Text = "-"
		'
		'mnuAbout
		'
		Me.mnuAbout.Index = 2
		Me.mnuAbout.MergeType = System.Windows.Forms.MenuMerge.Remove
		Me.mnuAbout.Text = "mnuAbout"
		'
		'StatusBar1
		'
		Me.StatusBar1.Location = New System.Drawing.Point(0, 432)
		Me.StatusBar1.Name = "StatusBar1"
		Me.StatusBar1.Size = New System.Drawing.Size(617, 20)
		Me.StatusBar1.TabIndex = 3
		Me.StatusBar1.Text = "StatusBar1"
		'
		'ToolStrip1
		'
		Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
		Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
		Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonConfig, Me.ToolStripSeparator1, Me.ToolStripButtonPartner, Me.ToolStripButtonContract, Me.ToolStripButtonSaleGeneration, Me.ToolStripSeparator2, Me.ToolStripButtonAuditLog, Me.ToolStripButtonOrderFollowUp})
		Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
		Me.ToolStrip1.Name = "ToolStrip1"
		Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
		Me.ToolStrip1.Size = New System.Drawing.Size(617, 31)
		Me.ToolStrip1.TabIndex = 7
		Me.ToolStrip1.Text = "ToolStrip1"
		'
		'ToolStripButtonConfig
		'
		Me.ToolStripButtonConfig.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolStripButtonConfig.Image = CType(resources.GetObject("ToolStripButtonConfig.Image"), System.Drawing.Image)
		Me.ToolStripButtonConfig.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.ToolStripButtonConfig.Name = "ToolStripButtonConfig"
		Me.ToolStripButtonConfig.Size = New System.Drawing.Size(28, 28)
		Me.ToolStripButtonConfig.Text = "ToolStripButton1"
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
		'
		'ToolStripButtonPartner
		'
		Me.ToolStripButtonPartner.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolStripButtonPartner.Image = CType(resources.GetObject("ToolStripButtonPartner.Image"), System.Drawing.Image)
		Me.ToolStripButtonPartner.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.ToolStripButtonPartner.Name = "ToolStripButtonPartner"
		Me.ToolStripButtonPartner.Size = New System.Drawing.Size(28, 28)
		Me.ToolStripButtonPartner.Text = "ToolStripButton3"
		'
		'ToolStripButtonContract
		'
		Me.ToolStripButtonContract.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolStripButtonContract.Image = CType(resources.GetObject("ToolStripButtonContract.Image"), System.Drawing.Image)
		Me.ToolStripButtonContract.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.ToolStripButtonContract.Name = "ToolStripButtonContract"
		Me.ToolStripButtonContract.Size = New System.Drawing.Size(28, 28)
		Me.ToolStripButtonContract.Text = "ToolStripButton2"
		'
		'ToolStripButtonSaleGeneration
		'
		Me.ToolStripButtonSaleGeneration.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolStripButtonSaleGeneration.Image = CType(resources.GetObject("ToolStripButtonSaleGeneration.Image"), System.Drawing.Image)
		Me.ToolStripButtonSaleGeneration.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.ToolStripButtonSaleGeneration.Name = "ToolStripButtonSaleGeneration"
		Me.ToolStripButtonSaleGeneration.Size = New System.Drawing.Size(28, 28)
		Me.ToolStripButtonSaleGeneration.Text = "ToolStripButton1"
		'
		'ToolStripButtonOrderFollowUp
		'
		Me.ToolStripButtonOrderFollowUp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolStripButtonOrderFollowUp.Image = CType(resources.GetObject("ToolStripButtonOrderFollowUp.Image"), System.Drawing.Image)
		Me.ToolStripButtonOrderFollowUp.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.ToolStripButtonOrderFollowUp.Name = "ToolStripButtonOrderFollowUp"
		Me.ToolStripButtonOrderFollowUp.Size = New System.Drawing.Size(28, 28)
		Me.ToolStripButtonOrderFollowUp.Text = "ToolStripButton1"
		'
		'ToolStripButtonAuditLog
		'
		Me.ToolStripButtonAuditLog.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolStripButtonAuditLog.Image = CType(resources.GetObject("ToolStripButtonAuditLog.Image"), System.Drawing.Image)
		Me.ToolStripButtonAuditLog.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.ToolStripButtonAuditLog.Name = "ToolStripButtonAuditLog"
		Me.ToolStripButtonAuditLog.Size = New System.Drawing.Size(28, 28)
		Me.ToolStripButtonAuditLog.Text = "ToolStripButton1"
		'
		'ToolStripSeparator2
		'
		Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
		Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
		'
		'frmMain
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.AppWorkspace
		Me.ClientSize = New System.Drawing.Size(617, 452)
		Me.Controls.Add(Me.ToolStrip1)
		Me.Controls.Add(Me.StatusBar1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.IsMdiContainer = True
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(11, 49)
		Me.Menu = Me.MainMenu1
		Me.Name = "frmMain"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text = "GESKI 7 - frmMain"
		Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
		Me.ToolStrip1.ResumeLayout(False)
		Me.ToolStrip1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSaleGeneration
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
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents lblTitle As System.Windows.Forms.Label
    Public WithEvents picWorking As System.Windows.Forms.PictureBox
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	Friend WithEvents TraceTreeView As System.Windows.Forms.TreeView
    Friend WithEvents ImageList16X16 As System.Windows.Forms.ImageList
    Friend WithEvents pgrBrSale As System.Windows.Forms.ProgressBar
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSaleGeneration))
        Me.cmdOK = New System.Windows.Forms.Button
        Me.lblTitle = New System.Windows.Forms.Label
        Me.ImageList16X16 = New System.Windows.Forms.ImageList(Me.components)
        Me.picWorking = New System.Windows.Forms.PictureBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TraceTreeView = New System.Windows.Forms.TreeView
        Me.pgrBrSale = New System.Windows.Forms.ProgressBar
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.picWorking, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdOK.Enabled = False
        Me.cmdOK.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdOK.Location = New System.Drawing.Point(328, 374)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(101, 27)
        Me.cmdOK.TabIndex = 6
        Me.cmdOK.Text = "cmdOK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitle.Location = New System.Drawing.Point(56, 15)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(49, 16)
        Me.lblTitle.TabIndex = 8
        Me.lblTitle.Text = "lblTitle"
        '
        'ImageList16X16
        '
        Me.ImageList16X16.ImageStream = CType(resources.GetObject("ImageList16X16.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList16X16.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList16X16.Images.SetKeyName(0, "AccessStateNothing.bmp")
        Me.ImageList16X16.Images.SetKeyName(1, "error.png")
        Me.ImageList16X16.Images.SetKeyName(2, "warning.png")
        Me.ImageList16X16.Images.SetKeyName(3, "information.png")
        '
        'picWorking
        '
        Me.picWorking.BackColor = System.Drawing.SystemColors.Control
        Me.picWorking.Cursor = System.Windows.Forms.Cursors.Default
        Me.picWorking.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.picWorking.ForeColor = System.Drawing.SystemColors.WindowText
        Me.picWorking.Image = CType(resources.GetObject("picWorking.Image"), System.Drawing.Image)
        Me.picWorking.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picWorking.Location = New System.Drawing.Point(13, 8)
        Me.picWorking.Name = "picWorking"
        Me.picWorking.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picWorking.Size = New System.Drawing.Size(33, 34)
        Me.picWorking.TabIndex = 7
        Me.picWorking.TabStop = False
        '
        'TraceTreeView
        '
        Me.TraceTreeView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TraceTreeView.ImageIndex = 0
        Me.TraceTreeView.ImageList = Me.ImageList16X16
        Me.TraceTreeView.Location = New System.Drawing.Point(8, 54)
        Me.TraceTreeView.Name = "TraceTreeView"
        Me.TraceTreeView.SelectedImageIndex = 0
        Me.TraceTreeView.ShowLines = False
        Me.TraceTreeView.ShowPlusMinus = False
        Me.TraceTreeView.ShowRootLines = False
        Me.TraceTreeView.Size = New System.Drawing.Size(737, 282)
        Me.TraceTreeView.TabIndex = 9
        '
        'pgrBrSale
        '
        Me.pgrBrSale.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pgrBrSale.Location = New System.Drawing.Point(8, 337)
        Me.pgrBrSale.Name = "pgrBrSale"
        Me.pgrBrSale.Size = New System.Drawing.Size(737, 17)
        Me.pgrBrSale.TabIndex = 10
        '
        'Timer1
        '
        '
        'frmSaleGeneration
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.CancelButton = Me.cmdOK
        Me.ClientSize = New System.Drawing.Size(753, 413)
        Me.Controls.Add(Me.pgrBrSale)
        Me.Controls.Add(Me.TraceTreeView)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.picWorking)
        Me.Controls.Add(Me.cmdOK)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSaleGeneration"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmSaleGeneration"
        CType(Me.picWorking, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class

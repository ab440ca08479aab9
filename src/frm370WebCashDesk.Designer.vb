Partial Class frm370WebCashDesk
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents lblUserName As System.Windows.Forms.Label
    Public WithEvents lblPassword As System.Windows.Forms.Label
    Public WithEvents txtUserName As System.Windows.Forms.TextBox
    Public WithEvents txtPassword As System.Windows.Forms.TextBox
    Public WithEvents txtClientID As System.Windows.Forms.TextBox
    Public WithEvents lblClientID As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm370WebCashDesk))
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lblUserName = New System.Windows.Forms.Label()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.txtClientID = New System.Windows.Forms.TextBox()
        Me.lblClientID = New System.Windows.Forms.Label()
        Me.lblContractorId = New System.Windows.Forms.Label()
        Me.txtContractorId = New GXNumeric.GNumeric()
        Me.lblTicketSellerId = New System.Windows.Forms.Label()
        Me.txtTicketSellerId = New System.Windows.Forms.TextBox()
        Me.lblTicketSellerName = New System.Windows.Forms.Label()
        Me.txtTicketSellerName = New System.Windows.Forms.TextBox()
        Me.lblPointOfSaleName = New System.Windows.Forms.Label()
        Me.txtPointOfSaleName = New System.Windows.Forms.TextBox()
        Me.chkWebShop = New System.Windows.Forms.CheckBox()
        Me.lblCashDesk = New System.Windows.Forms.Label()
        Me.txtCashDesk = New System.Windows.Forms.TextBox()
        CType(Me.txtContractorId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(325, 336)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(93, 27)
        Me.cmdOK.TabIndex = 8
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
        Me.cmdCancel.Location = New System.Drawing.Point(424, 336)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(90, 27)
        Me.cmdCancel.TabIndex = 9
        Me.cmdCancel.Text = "cmdCancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'lblUserName
        '
        Me.lblUserName.AutoSize = True
        Me.lblUserName.BackColor = System.Drawing.SystemColors.Control
        Me.lblUserName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUserName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUserName.Location = New System.Drawing.Point(12, 89)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUserName.Size = New System.Drawing.Size(80, 16)
        Me.lblUserName.TabIndex = 4
        Me.lblUserName.Text = "lblUserName"
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.BackColor = System.Drawing.SystemColors.Control
        Me.lblPassword.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassword.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPassword.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPassword.Location = New System.Drawing.Point(12, 123)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassword.Size = New System.Drawing.Size(76, 16)
        Me.lblPassword.TabIndex = 6
        Me.lblPassword.Text = "lblPassword"
        '
        'txtUserName
        '
        Me.txtUserName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUserName.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUserName.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUserName.Location = New System.Drawing.Point(147, 84)
        Me.txtUserName.MaxLength = 15
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUserName.Size = New System.Drawing.Size(367, 22)
        Me.txtUserName.TabIndex = 5
        '
        'txtPassword
        '
        Me.txtPassword.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPassword.BackColor = System.Drawing.SystemColors.Window
        Me.txtPassword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPassword.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPassword.Location = New System.Drawing.Point(147, 117)
        Me.txtPassword.MaxLength = 15
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPassword.Size = New System.Drawing.Size(367, 22)
        Me.txtPassword.TabIndex = 7
        '
        'txtClientID
        '
        Me.txtClientID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtClientID.BackColor = System.Drawing.SystemColors.Window
        Me.txtClientID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtClientID.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClientID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtClientID.Location = New System.Drawing.Point(147, 49)
        Me.txtClientID.MaxLength = 50
        Me.txtClientID.Name = "txtClientID"
        Me.txtClientID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtClientID.Size = New System.Drawing.Size(367, 22)
        Me.txtClientID.TabIndex = 3
        '
        'lblClientID
        '
        Me.lblClientID.AutoSize = True
        Me.lblClientID.BackColor = System.Drawing.SystemColors.Control
        Me.lblClientID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblClientID.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClientID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblClientID.Location = New System.Drawing.Point(12, 53)
        Me.lblClientID.Name = "lblClientID"
        Me.lblClientID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblClientID.Size = New System.Drawing.Size(74, 16)
        Me.lblClientID.TabIndex = 2
        Me.lblClientID.Text = "lblClientID :"
        '
        'lblContractorId
        '
        Me.lblContractorId.AutoSize = True
        Me.lblContractorId.Location = New System.Drawing.Point(12, 17)
        Me.lblContractorId.Name = "lblContractorId"
        Me.lblContractorId.Size = New System.Drawing.Size(92, 16)
        Me.lblContractorId.TabIndex = 0
        Me.lblContractorId.Text = "lblContractorId"
        '
        'txtContractorId
        '
        Me.txtContractorId.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtContractorId.BackColor = System.Drawing.SystemColors.Window
        Me.txtContractorId.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContractorId.FontSize = CType(10, Short)
        Me.txtContractorId.GAllowEmpty = False
        Me.txtContractorId.GEnabled = True
        Me.txtContractorId.Location = New System.Drawing.Point(147, 14)
        Me.txtContractorId.Name = "txtContractorId"
        Me.txtContractorId.Negative = False
        Me.txtContractorId.Size = New System.Drawing.Size(367, 23)
        Me.txtContractorId.TabIndex = 1
        Me.txtContractorId.ViewFormat = ""
        '
        'lblTicketSellerId
        '
        Me.lblTicketSellerId.AutoSize = True
        Me.lblTicketSellerId.BackColor = System.Drawing.SystemColors.Control
        Me.lblTicketSellerId.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTicketSellerId.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTicketSellerId.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTicketSellerId.Location = New System.Drawing.Point(11, 248)
        Me.lblTicketSellerId.Name = "lblTicketSellerId"
        Me.lblTicketSellerId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTicketSellerId.Size = New System.Drawing.Size(99, 16)
        Me.lblTicketSellerId.TabIndex = 10
        Me.lblTicketSellerId.Text = "lblTicketSellerId"
        '
        'txtTicketSellerId
        '
        Me.txtTicketSellerId.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTicketSellerId.BackColor = System.Drawing.SystemColors.Window
        Me.txtTicketSellerId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTicketSellerId.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTicketSellerId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTicketSellerId.Location = New System.Drawing.Point(147, 245)
        Me.txtTicketSellerId.MaxLength = 15
        Me.txtTicketSellerId.Name = "txtTicketSellerId"
        Me.txtTicketSellerId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTicketSellerId.Size = New System.Drawing.Size(367, 22)
        Me.txtTicketSellerId.TabIndex = 11
        '
        'lblTicketSellerName
        '
        Me.lblTicketSellerName.AutoSize = True
        Me.lblTicketSellerName.BackColor = System.Drawing.SystemColors.Control
        Me.lblTicketSellerName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTicketSellerName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTicketSellerName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTicketSellerName.Location = New System.Drawing.Point(12, 282)
        Me.lblTicketSellerName.Name = "lblTicketSellerName"
        Me.lblTicketSellerName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTicketSellerName.Size = New System.Drawing.Size(121, 16)
        Me.lblTicketSellerName.TabIndex = 12
        Me.lblTicketSellerName.Text = "lblTicketSellerName"
        '
        'txtTicketSellerName
        '
        Me.txtTicketSellerName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTicketSellerName.BackColor = System.Drawing.SystemColors.Window
        Me.txtTicketSellerName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTicketSellerName.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTicketSellerName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTicketSellerName.Location = New System.Drawing.Point(147, 278)
        Me.txtTicketSellerName.MaxLength = 15
        Me.txtTicketSellerName.Name = "txtTicketSellerName"
        Me.txtTicketSellerName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTicketSellerName.Size = New System.Drawing.Size(367, 22)
        Me.txtTicketSellerName.TabIndex = 13
        '
        'lblPointOfSaleName
        '
        Me.lblPointOfSaleName.AutoSize = True
        Me.lblPointOfSaleName.BackColor = System.Drawing.SystemColors.Control
        Me.lblPointOfSaleName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPointOfSaleName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPointOfSaleName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPointOfSaleName.Location = New System.Drawing.Point(13, 218)
        Me.lblPointOfSaleName.Name = "lblPointOfSaleName"
        Me.lblPointOfSaleName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPointOfSaleName.Size = New System.Drawing.Size(120, 16)
        Me.lblPointOfSaleName.TabIndex = 14
        Me.lblPointOfSaleName.Text = "lblPointOfSaleName"
        '
        'txtPointOfSaleName
        '
        Me.txtPointOfSaleName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPointOfSaleName.BackColor = System.Drawing.SystemColors.Window
        Me.txtPointOfSaleName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPointOfSaleName.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPointOfSaleName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPointOfSaleName.Location = New System.Drawing.Point(147, 212)
        Me.txtPointOfSaleName.MaxLength = 15
        Me.txtPointOfSaleName.Name = "txtPointOfSaleName"
        Me.txtPointOfSaleName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPointOfSaleName.Size = New System.Drawing.Size(367, 22)
        Me.txtPointOfSaleName.TabIndex = 15
        '
        'chkWebShop
        '
        Me.chkWebShop.AutoSize = True
        Me.chkWebShop.Location = New System.Drawing.Point(15, 150)
        Me.chkWebShop.Name = "chkWebShop"
        Me.chkWebShop.Size = New System.Drawing.Size(86, 20)
        Me.chkWebShop.TabIndex = 16
        Me.chkWebShop.Text = "Web Shop"
        Me.chkWebShop.UseVisualStyleBackColor = True
        '
        'lblCashDesk
        '
        Me.lblCashDesk.AutoSize = True
        Me.lblCashDesk.BackColor = System.Drawing.SystemColors.Control
        Me.lblCashDesk.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCashDesk.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCashDesk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCashDesk.Location = New System.Drawing.Point(13, 180)
        Me.lblCashDesk.Name = "lblCashDesk"
        Me.lblCashDesk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCashDesk.Size = New System.Drawing.Size(76, 16)
        Me.lblCashDesk.TabIndex = 17
        Me.lblCashDesk.Text = "lblCashDesk"
        '
        'txtCashDesk
        '
        Me.txtCashDesk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCashDesk.BackColor = System.Drawing.SystemColors.Window
        Me.txtCashDesk.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCashDesk.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCashDesk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCashDesk.Location = New System.Drawing.Point(147, 174)
        Me.txtCashDesk.MaxLength = 15
        Me.txtCashDesk.Name = "txtCashDesk"
        Me.txtCashDesk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCashDesk.Size = New System.Drawing.Size(367, 22)
        Me.txtCashDesk.TabIndex = 18
        '
        'frm370WebCashDesk
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(532, 380)
        Me.Controls.Add(Me.lblCashDesk)
        Me.Controls.Add(Me.txtCashDesk)
        Me.Controls.Add(Me.chkWebShop)
        Me.Controls.Add(Me.lblPointOfSaleName)
        Me.Controls.Add(Me.txtPointOfSaleName)
        Me.Controls.Add(Me.lblTicketSellerName)
        Me.Controls.Add(Me.txtTicketSellerName)
        Me.Controls.Add(Me.lblTicketSellerId)
        Me.Controls.Add(Me.txtTicketSellerId)
        Me.Controls.Add(Me.txtContractorId)
        Me.Controls.Add(Me.lblContractorId)
        Me.Controls.Add(Me.lblUserName)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.txtUserName)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.txtClientID)
        Me.Controls.Add(Me.lblClientID)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm370WebCashDesk"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm370WebCashDesk"
        CType(Me.txtContractorId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblContractorId As System.Windows.Forms.Label
    Public WithEvents lblTicketSellerId As Windows.Forms.Label
    Public WithEvents txtTicketSellerId As Windows.Forms.TextBox
    Public WithEvents lblTicketSellerName As Windows.Forms.Label
    Public WithEvents txtTicketSellerName As Windows.Forms.TextBox
    Public WithEvents lblPointOfSaleName As Windows.Forms.Label
    Public WithEvents txtPointOfSaleName As Windows.Forms.TextBox
    Friend WithEvents chkWebShop As Windows.Forms.CheckBox
    Public WithEvents lblCashDesk As Windows.Forms.Label
    Public WithEvents txtCashDesk As Windows.Forms.TextBox
    Friend WithEvents txtContractorId As GXNumeric.GNumeric
End Class

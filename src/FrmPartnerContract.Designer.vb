<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPartnerContract
    Inherits System.Windows.Forms.Form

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

    Public WithEvents lblLogin As System.Windows.Forms.Label
    Public WithEvents lblPassword As System.Windows.Forms.Label
    Public WithEvents txtLogin As System.Windows.Forms.TextBox
    Public WithEvents txtPassword As System.Windows.Forms.TextBox
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents lblClientID As System.Windows.Forms.Label
    Public WithEvents txtClientID As System.Windows.Forms.TextBox
    Public WithEvents lblWebContractCode As System.Windows.Forms.Label
    Public WithEvents GcmbWebContractCode As GXCombo.GCombo
    Friend WithEvents lblPublishType As System.Windows.Forms.Label
    Friend WithEvents cmbPublishType As GXECombo.GECombo
    Friend WithEvents chkDepotAllowed As System.Windows.Forms.CheckBox
    Friend WithEvents lblFavouriteDomain As System.Windows.Forms.Label
    Public WithEvents cmbDomain As GXCombo.GCombo
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPartnerContract))
        Me.lblLogin = New System.Windows.Forms.Label()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txtLogin = New System.Windows.Forms.TextBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lblClientID = New System.Windows.Forms.Label()
        Me.txtClientID = New System.Windows.Forms.TextBox()
        Me.GcmbWebContractCode = New GXCombo.GCombo()
        Me.lblWebContractCode = New System.Windows.Forms.Label()
        Me.lblPublishType = New System.Windows.Forms.Label()
        Me.cmbPublishType = New GXECombo.GECombo()
        Me.chkDepotAllowed = New System.Windows.Forms.CheckBox()
        Me.lblFavouriteDomain = New System.Windows.Forms.Label()
        Me.cmbDomain = New GXCombo.GCombo()
        CType(Me.GcmbWebContractCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPublishType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDomain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblLogin
        '
        Me.lblLogin.BackColor = System.Drawing.SystemColors.Control
        Me.lblLogin.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLogin.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLogin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLogin.Location = New System.Drawing.Point(7, 90)
        Me.lblLogin.Name = "lblLogin"
        Me.lblLogin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLogin.Size = New System.Drawing.Size(126, 23)
        Me.lblLogin.TabIndex = 4
        Me.lblLogin.Text = "lblLogin"
        '
        'lblPassword
        '
        Me.lblPassword.BackColor = System.Drawing.SystemColors.Control
        Me.lblPassword.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassword.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPassword.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPassword.Location = New System.Drawing.Point(7, 119)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassword.Size = New System.Drawing.Size(125, 23)
        Me.lblPassword.TabIndex = 6
        Me.lblPassword.Text = "lblPassword"
        '
        'txtLogin
        '
        Me.txtLogin.AcceptsReturn = True
        Me.txtLogin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLogin.BackColor = System.Drawing.SystemColors.Window
        Me.txtLogin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLogin.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLogin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLogin.Location = New System.Drawing.Point(125, 90)
        Me.txtLogin.MaxLength = 15
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLogin.Size = New System.Drawing.Size(342, 22)
        Me.txtLogin.TabIndex = 5
        '
        'txtPassword
        '
        Me.txtPassword.AcceptsReturn = True
        Me.txtPassword.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPassword.BackColor = System.Drawing.SystemColors.Window
        Me.txtPassword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPassword.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPassword.Location = New System.Drawing.Point(125, 119)
        Me.txtPassword.MaxLength = 15
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPassword.Size = New System.Drawing.Size(342, 22)
        Me.txtPassword.TabIndex = 7
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(259, 287)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(101, 27)
        Me.cmdOK.TabIndex = 11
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
        Me.cmdCancel.Location = New System.Drawing.Point(366, 287)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(101, 27)
        Me.cmdCancel.TabIndex = 12
        Me.cmdCancel.Text = "cmdCancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'lblClientID
        '
        Me.lblClientID.BackColor = System.Drawing.SystemColors.Control
        Me.lblClientID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblClientID.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClientID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblClientID.Location = New System.Drawing.Point(7, 63)
        Me.lblClientID.Name = "lblClientID"
        Me.lblClientID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblClientID.Size = New System.Drawing.Size(121, 23)
        Me.lblClientID.TabIndex = 2
        Me.lblClientID.Text = "lblClientID :"
        '
        'txtClientID
        '
        Me.txtClientID.AcceptsReturn = True
        Me.txtClientID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtClientID.BackColor = System.Drawing.SystemColors.Window
        Me.txtClientID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtClientID.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClientID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtClientID.Location = New System.Drawing.Point(125, 63)
        Me.txtClientID.MaxLength = 15
        Me.txtClientID.Name = "txtClientID"
        Me.txtClientID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtClientID.Size = New System.Drawing.Size(342, 22)
        Me.txtClientID.TabIndex = 3
        '
        'GcmbWebContractCode
        '
        Me.GcmbWebContractCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GcmbWebContractCode.BackColor = System.Drawing.SystemColors.Window
        Me.GcmbWebContractCode.BoundColumn = Nothing
        Me.GcmbWebContractCode.BoundText = ""
        Me.GcmbWebContractCode.DSN = Nothing
        Me.GcmbWebContractCode.FontSize = CType(10, Short)
        Me.GcmbWebContractCode.GEnabled = True
        Me.GcmbWebContractCode.ListField = Nothing
        Me.GcmbWebContractCode.Location = New System.Drawing.Point(126, 14)
        Me.GcmbWebContractCode.Mask = Nothing
        Me.GcmbWebContractCode.MaxLength = CType(0, Short)
        Me.GcmbWebContractCode.Name = "GcmbWebContractCode"
        Me.GcmbWebContractCode.SelectedIndex = -1
        Me.GcmbWebContractCode.Size = New System.Drawing.Size(341, 26)
        Me.GcmbWebContractCode.SQL = Nothing
        Me.GcmbWebContractCode.TabIndex = 1
        Me.GcmbWebContractCode.Tabul = True
        Me.GcmbWebContractCode.TextProportion = 0.16R
        Me.GcmbWebContractCode.UpperLower = False
        Me.GcmbWebContractCode.VisibleText = True
        '
        'lblWebContractCode
        '
        Me.lblWebContractCode.BackColor = System.Drawing.SystemColors.Control
        Me.lblWebContractCode.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWebContractCode.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebContractCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWebContractCode.Location = New System.Drawing.Point(8, 16)
        Me.lblWebContractCode.Name = "lblWebContractCode"
        Me.lblWebContractCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWebContractCode.Size = New System.Drawing.Size(146, 23)
        Me.lblWebContractCode.TabIndex = 0
        Me.lblWebContractCode.Text = "lblWebContractCode :"
        '
        'lblPublishType
        '
        Me.lblPublishType.AutoSize = True
        Me.lblPublishType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPublishType.Location = New System.Drawing.Point(8, 165)
        Me.lblPublishType.Name = "lblPublishType"
        Me.lblPublishType.Size = New System.Drawing.Size(89, 16)
        Me.lblPublishType.TabIndex = 8
        Me.lblPublishType.Text = "lblPublishType"
        '
        'cmbPublishType
        '
        Me.cmbPublishType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPublishType.BoundText = ""
        Me.cmbPublishType.DatabaseName = Nothing
        Me.cmbPublishType.Domain = "0"
        Me.cmbPublishType.EmptyAllowed = False
        Me.cmbPublishType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPublishType.FontSize = 10
        Me.cmbPublishType.GEnabled = True
        Me.cmbPublishType.Language = Nothing
        Me.cmbPublishType.Location = New System.Drawing.Point(125, 160)
        Me.cmbPublishType.Name = "cmbPublishType"
        Me.cmbPublishType.Size = New System.Drawing.Size(342, 26)
        Me.cmbPublishType.TabIndex = 9
        '
        'chkDepotAllowed
        '
        Me.chkDepotAllowed.AutoSize = True
        Me.chkDepotAllowed.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDepotAllowed.Location = New System.Drawing.Point(125, 255)
        Me.chkDepotAllowed.Name = "chkDepotAllowed"
        Me.chkDepotAllowed.Size = New System.Drawing.Size(122, 18)
        Me.chkDepotAllowed.TabIndex = 10
        Me.chkDepotAllowed.Text = "chkDepotAllowed"
        Me.chkDepotAllowed.UseVisualStyleBackColor = True
        '
        'lblFavouriteDomain
        '
        Me.lblFavouriteDomain.AutoSize = True
        Me.lblFavouriteDomain.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFavouriteDomain.Location = New System.Drawing.Point(8, 213)
        Me.lblFavouriteDomain.Name = "lblFavouriteDomain"
        Me.lblFavouriteDomain.Size = New System.Drawing.Size(117, 16)
        Me.lblFavouriteDomain.TabIndex = 13
        Me.lblFavouriteDomain.Text = "lblFavouriteDomain"
        '
        'cmbDomain
        '
        Me.cmbDomain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDomain.BackColor = System.Drawing.SystemColors.Window
        Me.cmbDomain.BoundColumn = Nothing
        Me.cmbDomain.BoundText = ""
        Me.cmbDomain.DSN = Nothing
        Me.cmbDomain.FontSize = CType(10, Short)
        Me.cmbDomain.GEnabled = True
        Me.cmbDomain.ListField = Nothing
        Me.cmbDomain.Location = New System.Drawing.Point(125, 208)
        Me.cmbDomain.Mask = Nothing
        Me.cmbDomain.MaxLength = CType(0, Short)
        Me.cmbDomain.Name = "cmbDomain"
        Me.cmbDomain.SelectedIndex = -1
        Me.cmbDomain.Size = New System.Drawing.Size(341, 26)
        Me.cmbDomain.SQL = Nothing
        Me.cmbDomain.TabIndex = 14
        Me.cmbDomain.Tabul = True
        Me.cmbDomain.TextProportion = 0.16R
        Me.cmbDomain.UpperLower = False
        Me.cmbDomain.VisibleText = True
        '
        'frmPartnerContract
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(484, 330)
        Me.Controls.Add(Me.cmbDomain)
        Me.Controls.Add(Me.lblFavouriteDomain)
        Me.Controls.Add(Me.chkDepotAllowed)
        Me.Controls.Add(Me.cmbPublishType)
        Me.Controls.Add(Me.lblPublishType)
        Me.Controls.Add(Me.txtLogin)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.txtClientID)
        Me.Controls.Add(Me.GcmbWebContractCode)
        Me.Controls.Add(Me.lblWebContractCode)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.lblLogin)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.lblClientID)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPartnerContract"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmPartnerContract"
        CType(Me.GcmbWebContractCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPublishType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDomain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class

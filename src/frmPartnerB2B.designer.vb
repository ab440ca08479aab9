<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPartnerB2B
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()>  Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPartnerB2B))
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.GcmbContractCustomer = New GXComboBox.GComboBox()
        Me.lblContractCustomer = New System.Windows.Forms.Label()
        Me.txtTicketSellerID = New System.Windows.Forms.TextBox()
        Me.lblTicketSellerID = New System.Windows.Forms.Label()
        Me.chkPayOnCredit = New System.Windows.Forms.CheckBox()
        CType(Me.GcmbContractCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.cmdCancel.Location = New System.Drawing.Point(407, 123)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(101, 27)
        Me.cmdCancel.TabIndex = 5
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
        Me.cmdOK.Location = New System.Drawing.Point(300, 123)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(101, 27)
        Me.cmdOK.TabIndex = 4
        Me.cmdOK.Text = "cmdOK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'GcmbContractCustomer
        '
        Me.GcmbContractCustomer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GcmbContractCustomer.BackColor = System.Drawing.SystemColors.Window
        Me.GcmbContractCustomer.FontSize = CType(10S, Short)
        Me.GcmbContractCustomer.GEnabled = True
        Me.GcmbContractCustomer.Location = New System.Drawing.Point(160, 15)
        Me.GcmbContractCustomer.Mask = Nothing
        Me.GcmbContractCustomer.MaxLength = CType(0S, Short)
        Me.GcmbContractCustomer.Name = "GcmbContractCustomer"
        Me.GcmbContractCustomer.SelectedIndex = -1
        Me.GcmbContractCustomer.SelectedItem = Nothing
        Me.GcmbContractCustomer.Size = New System.Drawing.Size(347, 26)
        Me.GcmbContractCustomer.TabIndex = 1
        Me.GcmbContractCustomer.Tabul = True
        Me.GcmbContractCustomer.TextProportion = 0.16R
        Me.GcmbContractCustomer.UpperLower = False
        Me.GcmbContractCustomer.VisibleText = True
        '
        'lblContractCustomer
        '
        Me.lblContractCustomer.BackColor = System.Drawing.SystemColors.Control
        Me.lblContractCustomer.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblContractCustomer.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContractCustomer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblContractCustomer.Location = New System.Drawing.Point(15, 15)
        Me.lblContractCustomer.Name = "lblContractCustomer"
        Me.lblContractCustomer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblContractCustomer.Size = New System.Drawing.Size(138, 23)
        Me.lblContractCustomer.TabIndex = 0
        Me.lblContractCustomer.Text = "lblContractCustomer :"
        '
        'txtTicketSellerID
        '
        Me.txtTicketSellerID.AcceptsReturn = True
        Me.txtTicketSellerID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTicketSellerID.BackColor = System.Drawing.SystemColors.Window
        Me.txtTicketSellerID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTicketSellerID.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTicketSellerID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTicketSellerID.Location = New System.Drawing.Point(160, 48)
        Me.txtTicketSellerID.MaxLength = 50
        Me.txtTicketSellerID.Name = "txtTicketSellerID"
        Me.txtTicketSellerID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTicketSellerID.Size = New System.Drawing.Size(348, 22)
        Me.txtTicketSellerID.TabIndex = 3
        '
        'lblTicketSellerID
        '
        Me.lblTicketSellerID.BackColor = System.Drawing.SystemColors.Control
        Me.lblTicketSellerID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTicketSellerID.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTicketSellerID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTicketSellerID.Location = New System.Drawing.Point(15, 51)
        Me.lblTicketSellerID.Name = "lblTicketSellerID"
        Me.lblTicketSellerID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTicketSellerID.Size = New System.Drawing.Size(135, 23)
        Me.lblTicketSellerID.TabIndex = 2
        Me.lblTicketSellerID.Text = "lblTicketSellerID :"
        '
        'chkPayOnCredit
        '
        Me.chkPayOnCredit.AutoSize = True
        Me.chkPayOnCredit.Location = New System.Drawing.Point(160, 88)
        Me.chkPayOnCredit.Name = "chkPayOnCredit"
        Me.chkPayOnCredit.Size = New System.Drawing.Size(105, 20)
        Me.chkPayOnCredit.TabIndex = 6
        Me.chkPayOnCredit.Text = "Pay On Credit"
        Me.chkPayOnCredit.UseVisualStyleBackColor = True
        Me.chkPayOnCredit.Visible = False
        '
        'frmPartnerB2B
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(523, 169)
        Me.Controls.Add(Me.chkPayOnCredit)
        Me.Controls.Add(Me.GcmbContractCustomer)
        Me.Controls.Add(Me.lblContractCustomer)
        Me.Controls.Add(Me.txtTicketSellerID)
        Me.Controls.Add(Me.lblTicketSellerID)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPartnerB2B"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmPartnerB2B"
        CType(Me.GcmbContractCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkPayOnCredit As System.Windows.Forms.CheckBox
    Public Sub New(wpB2B As GDta.GPartnerB2B)
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

        Me.wpB2B = wpB2B
	End Sub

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
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents lblContractCustomer As System.Windows.Forms.Label
    Public WithEvents txtTicketSellerID As System.Windows.Forms.TextBox
    Public WithEvents lblTicketSellerID As System.Windows.Forms.Label
    Public WithEvents GcmbContractCustomer As GXComboBox.GComboBox
#End Region 
End Class

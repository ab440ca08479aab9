Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSaleFollowUp
    Friend WithEvents lblAccountingDate As System.Windows.Forms.Label
    Friend WithEvents pkrAccountingDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblContracts As System.Windows.Forms.Label
    Friend WithEvents lstContracts As System.Windows.Forms.CheckedListBox
    Friend WithEvents chkAllOrders As System.Windows.Forms.CheckBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblAccountingDate = New System.Windows.Forms.Label
        Me.pkrAccountingDate = New System.Windows.Forms.DateTimePicker
        Me.lblContracts = New System.Windows.Forms.Label
        Me.lstContracts = New System.Windows.Forms.CheckedListBox
        Me.chkAllOrders = New System.Windows.Forms.CheckBox
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblAccountingDate
        '
        Me.lblAccountingDate.Location = New System.Drawing.Point(12, 15)
        Me.lblAccountingDate.Name = "lblAccountingDate"
        Me.lblAccountingDate.Size = New System.Drawing.Size(180, 20)
        Me.lblAccountingDate.TabIndex = 0
        '
        'pkrAccountingDate
        '
        Me.pkrAccountingDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.pkrAccountingDate.Location = New System.Drawing.Point(200, 12)
        Me.pkrAccountingDate.Name = "pkrAccountingDate"
        Me.pkrAccountingDate.Size = New System.Drawing.Size(120, 23)
        Me.pkrAccountingDate.TabIndex = 1
        '
        'lblContracts
        '
        Me.lblContracts.Location = New System.Drawing.Point(12, 48)
        Me.lblContracts.Name = "lblContracts"
        Me.lblContracts.Size = New System.Drawing.Size(396, 20)
        Me.lblContracts.TabIndex = 2
        '
        'lstContracts
        '
        Me.lstContracts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstContracts.CheckOnClick = True
        Me.lstContracts.IntegralHeight = False
        Me.lstContracts.Location = New System.Drawing.Point(12, 70)
        Me.lstContracts.Name = "lstContracts"
        Me.lstContracts.Size = New System.Drawing.Size(396, 180)
        Me.lstContracts.TabIndex = 3
        '
        'chkAllOrders
        '
        Me.chkAllOrders.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkAllOrders.Location = New System.Drawing.Point(12, 260)
        Me.chkAllOrders.Name = "chkAllOrders"
        Me.chkAllOrders.Size = New System.Drawing.Size(396, 22)
        Me.chkAllOrders.TabIndex = 4
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOK.Location = New System.Drawing.Point(252, 292)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 25)
        Me.cmdOK.TabIndex = 5
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(333, 292)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 25)
        Me.cmdCancel.TabIndex = 6
        '
        'frmSaleFollowUp
        '
        Me.AcceptButton = Me.cmdOK
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(420, 329)
        Me.Controls.Add(Me.lblAccountingDate)
        Me.Controls.Add(Me.pkrAccountingDate)
        Me.Controls.Add(Me.lblContracts)
        Me.Controls.Add(Me.lstContracts)
        Me.Controls.Add(Me.chkAllOrders)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSaleFollowUp"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
    End Sub
End Class

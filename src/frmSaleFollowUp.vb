Option Strict Off
Option Explicit On

''' <summary>
''' Sale generation dialog: the user picks the accounting date, optionally some of the company's
''' contracts, and whether all orders are taken; OK runs frmSaleGeneration with them under the
''' sale generator lock. RunAuto only borrows its icon.
''' </summary>
Public Class frmSaleFollowUp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each value is a message number in group 8 of the application catalogue, so renumbering a
    ''' member shows another text.
    ''' </summary>
    Private Enum EfrmSaleFollowUp
        ETitle = 0
        ElblAccountingDate = 1
        EchkAllOrders = 2
        EMsgGenerationRunning = 3
    End Enum

    ''' <summary>
    ''' One contract of the list. It shows "code - label".
    ''' </summary>
    Private Class ContractItem
        Public ReadOnly Contract As GDta.GContract
        Public Sub New(ByVal contract As GDta.GContract)
            Me.Contract = contract
        End Sub
        Public Overrides Function ToString() As String
            Return Contract.Code.Value & " - " & Contract.Label.Value
        End Function
    End Class

    Friend WithEvents lblAccountingDate As System.Windows.Forms.Label
    Friend WithEvents pkrAccountingDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblContracts As System.Windows.Forms.Label
    Friend WithEvents lstContracts As System.Windows.Forms.CheckedListBox
    Friend WithEvents chkAllOrders As System.Windows.Forms.CheckBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Set here rather than in Load: the automatic run reads the icon without showing the form.
        Icon = GGlobal.GGPLApplication_definst.GetApplicationIcon(GPLApplication.ApplicationEnum.EDta)
    End Sub

    Private Sub InitializeComponent()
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

    Private Function GetMessage(ByVal code As EfrmSaleFollowUp) As String
        Return GGlobal.MMessage.FindMessage(8, CShort(code))
    End Function

    Private Sub LoadMessage()
        Me.Text = GetMessage(EfrmSaleFollowUp.ETitle)
        lblAccountingDate.Text = GetMessage(EfrmSaleFollowUp.ElblAccountingDate)
        lblContracts.Text = GGlobal.UI.GetPluralObjectTypeName(GDeclaration.EObjectType.EContract)
        chkAllOrders.Text = GetMessage(EfrmSaleFollowUp.EchkAllOrders)
        cmdOK.Text = GGlobal.GUIGUIGlobal_definst.GU.Translator.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EcmdOK)
        cmdCancel.Text = GGlobal.GUIGUIGlobal_definst.GU.Translator.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EcmdCancel)
    End Sub

    Private Sub frmSaleFollowUp_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        LoadMessage()

        ' Today by default, as in the automatic run without accdate.
        pkrAccountingDate.Value = Today
        chkAllOrders.Checked = False

        lstContracts.Items.Clear()
        For Each contract As GDta.GContract In GDta.GGDta.GetContracts(GGlobal.UI.Company.Code)
            lstContracts.Items.Add(New ContractItem(contract))
        Next

        MinimumSize = Size
    End Sub

    ''' <summary>
    ''' No contract ticked generates for every partner contract of the company. Ticked contracts
    ''' generate for each of their partner links, each link once, as the automatic run's catalog
    ''' list does.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click
        Dim accountingDate As New GBasic.GBDate(pkrAccountingDate.Value.Date)
        Dim generation As frmSaleGeneration

        ' Another run holds the lock: nothing is generated and the dialog stays open.
        If Not GGlobal.TestSaleGeneration() Then
            GUI.GErrorMessage.DisplaySingleMessage(GetMessage(EfrmSaleFollowUp.EMsgGenerationRunning))
            Exit Sub
        End If

        If lstContracts.CheckedItems.Count = 0 Then
            generation = New frmSaleGeneration(accountingDate)
        Else
            Dim partnerContracts As New GDta.GCollectionGPartnerContract
            For Each item As ContractItem In lstContracts.CheckedItems
                For Each contractlink As GDta.GPartnerContract In item.Contract.GetPartnerContracts
                    Dim strKey As String = contractlink.Partner_CompanyCode.Value & "-" & contractlink.Partner_Code.Value & "-" & contractlink.Contract_CompanyCode.Value & contractlink.Contract_Code.Value
                    If Not partnerContracts.ExistItem(strKey) Then partnerContracts.Add(contractlink, strKey)
                Next
            Next
            generation = New frmSaleGeneration(accountingDate, partnerContracts)
        End If
        generation.allOrders = chkAllOrders.Checked

        GGlobal.LockSaleGenerator()
        generation.ShowDialog(Me)
        GGlobal.UnlockSaleGenerator()

        ' Closes the dialog once the generation window is closed.
        DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class

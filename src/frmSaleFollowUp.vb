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

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Set here rather than in Load: the automatic run reads the icon without showing the form.
        Icon = GGlobal.GGPLApplication_definst.GetApplicationIcon(GPLApplication.ApplicationEnum.EDta)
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

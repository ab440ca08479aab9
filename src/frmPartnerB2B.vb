' Edits a B2B partner record's ticket seller ID and contract customer. On load it fills the
' customer combo from the ContractCustomer table, shows translated captions, copies the record's
' current values into the controls and clears the modified flag. Any edit sets the flag and
' revalidates, so OK is enabled only while both fields are non-empty. OK writes the control values
' back into the record and returns DialogResult.OK only if something was edited.
Imports GXComboBox
Imports GXText
Imports GUI
Imports GDta
Imports GData.GData
Imports GData
Imports GBasic
Imports GUI.GUIGlobal
Imports ColorXText
Imports GDevice
Imports GDevice.GDevice
Imports GDevice.GDevice.Keypad
Imports GDta.GPartnerB2B
Imports GHandShake.GHandShake
Imports GGCardSystem.GGCardSystem
Imports GSDControl.GSDControl
Imports GHandShake


Public Class frmPartnerB2B
    ''' <summary>
    ''' The members' numeric values (0, 1, 2) are passed as message codes, so their order decides
    ''' which text each label gets.
    ''' </summary>
    Private Enum EfrmPartnerB2B
        ElblContractCustomer
        ElblTicketSellerID
        ElblchkPayOnCredit
    End Enum

    Private wpB2B As GPartnerB2B
    Private modify As Boolean


    Private Sub LoadMessage()

        Me.Text = GGlobal.UI.GetFormTitle(GDeclaration.EObjectType.EPartnerB2B, wpB2B.ContractCustomer_Code.Value)

        lblContractCustomer.Text = GetMessage(EfrmPartnerB2B.ElblContractCustomer)
        lblTicketSellerID.Text = GetMessage(EfrmPartnerB2B.ElblTicketSellerID)
        cmdCancel.Text = GGlobal.GUIGUIGlobal_definst.GU.Translator.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EcmdCancel)
        cmdOK.Text = GGlobal.GUIGUIGlobal_definst.GU.Translator.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EcmdOK)

    End Sub
    Private Function GetMessage(ByVal code As EfrmPartnerB2B) As String
        Return GGlobal.MMessage.FindMessage(6, CShort(code))
    End Function

    Private Sub frmWebPartenerWebContract_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Me.LoadGcmbContractCustomer()

        LoadMessage()

        txtTicketSellerID.Text = wpB2B.TicketSellerID.Value
        Me.GcmbContractCustomer.SelectItemByCodeAndSuffix(wpB2B.ContractCustomer_Code.Value, wpB2B.ContracCustomer_CompanyCode.Value)

        Me.UpdateContext()

        ' The flag is reset after the controls are filled, because setting the text and selecting
        ' the combo item fire the handlers that set modify to True.
        modify = False
        Me.MinimumSize = Me.Size
    End Sub

    Private Sub GcmbWebContractCode_Change( _
                    ByVal Sender As Object, _
                    ByVal e As EventArgs _
                    ) Handles GcmbContractCustomer.Change

        modify = True

        UpdateContext()

    End Sub

    Private Sub txtTicketSellerID_TextChanged(sender As Object, e As EventArgs) Handles txtTicketSellerID.TextChanged
        modify = True
        UpdateContext()
    End Sub

    Private Sub LoadGcmbContractCustomer()
        Dim strSQL As String

        ' Only customers whose company code matches ConfigCodeToSQLEgal are listed. Each item is
        ' keyed by Code with CompanyCode as its suffix, which matches the pair selected on load
        ' and read back on OK.
        strSQL = "SELECT Code,CompanyCode,Name FROM ContractCustomer " _
            & "WHERE CompanyCode" & GGlobal.UI.Company.ConfigCodeToSQLEgal(True)

        strSQL &= " ORDER BY Code,CompanyCode"

        GcmbContractCustomer.SetItemList(GData.GGData.MakeItemList(True, GGlobal.UI.Company.IsOtherConfigSuppliers(), strSQL, "Code", "CompanyCode", "Name"))

    End Sub

    Private Sub UpdateContext()
        Dim b As Boolean

        b = True

        ' This uses And rather than AndAlso so that both checks run and each label gets its
        ' validity mark even when the first field fails.
        b = b And GGlobal.GUIGUIGlobal_definst.GU.IsFieldValid(Me.txtTicketSellerID.Text <> "", Me.lblTicketSellerID)
        b = b And GGlobal.GUIGUIGlobal_definst.GU.IsFieldValid(Me.GcmbContractCustomer.Text <> "", Me.lblContractCustomer)

        cmdOK.Enabled = b
    End Sub

    Private Sub frmWebPartenerWebContract_Closed(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Closed

        GcmbContractCustomer.Dispose()

    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click

        ' Without an edit the record stays untouched and DialogResult is not set to OK, so the
        ' caller does not see the dialog as accepted.
        If modify Then

            wpB2B.TicketSellerID.Value = txtTicketSellerID.Text
            wpB2B.ContracCustomer_CompanyCode.Value = GcmbContractCustomer.GetSelectedSuffix
            wpB2B.ContractCustomer_Code.Value = GcmbContractCustomer.GetSelectedCode

            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        End If

        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub


End Class

' A dialog that edits one partner contract record handed in by the caller, together with its
' partner and that partner's other contracts. On load it fills the contract, domain and
' publish-type combos, copies the record's values into the controls, and applies cashier and
' access-control limits. Edits set the modify flag, and most of them re-run UpdateContext, which
' enables OK only with update rights and all required fields filled. On OK with changes,
' IsValidData checks the password and compares against the contracts of every partner; only then
' are the control values written into the record and the dialog returns OK.
Imports GUI
Imports GXCombo.GCombo
Imports GBasic
Imports GDta
Imports GXECombo.GECombo
Imports GSDControl

Public Class frmPartnerContract

    ''' <summary>
    ''' GetMessage sends each member's ordinal as the message number, so the order matters:
    ''' ElblClientID is 0 and ElblFavouriteDomain is 8. Reordering or inserting members changes
    ''' which text is shown.
    ''' </summary>
    Private Enum EfrmPartnerContract
        ElblClientID
        ElblLogin
        ElblPassword
        ElblPublishType
        ElblDepotAllowed
        EMsgPasswordShort
        EInvalidCredentials
        EDuplicateClientId
        ElblFavouriteDomain
    End Enum

    ''' <summary>
    ''' Set on load from the cashier's "SIEIUpdate" right; when False, UpdateContext never enables
    ''' OK.
    ''' </summary>
    Private allowUpd As Boolean

    ' Indicates if the user previously made some changes and decides to close the window.
    '
    Private modify As Boolean

    ' The PartnerContract to be updated.
    '
    Private partnerContract As GPartnerContract

    ' Global collection of the other PartnerContracts for the selected Partner
    '
    Private partnerContracts As List(Of GPartnerContract)

    ''' <summary>
    ''' Supplies the partner codes written by LoadPartnerContract, and is the partner skipped by
    ''' Equals when IsValidData gathers other partners' contracts.
    ''' </summary>
    Private partner As GPartner

    ''' <summary>
    ''' Only keeps the references; the controls are filled later, in the Load handler.
    ''' </summary>
    Public Sub New(ByVal pc As GDta.GPartnerContract, ByVal partner As GDta.GPartner, ByVal partnerContracts As List(Of GDta.GPartnerContract))
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.partnerContract = pc
        Me.partner = partner
        Me.partnerContracts = partnerContracts
    End Sub

    Private Sub LoadMessage()
        ' The title uses the contract code the record had when the dialog opened.
        Me.Text = GGlobal.UI.GetFormTitle(GDeclaration.EObjectType.EPartnerContract, Me.partnerContract.Contract_Code.Value)
        Me.lblWebContractCode.Text = "&" & GGlobal.UI.GetSingleObjectTypeName(GDeclaration.EObjectType.EContract) & " :"
        Me.lblClientID.Text = GetMessage(EfrmPartnerContract.ElblClientID)
        Me.lblLogin.Text = GetMessage(EfrmPartnerContract.ElblLogin)
        Me.lblPassword.Text = GetMessage(EfrmPartnerContract.ElblPassword)
        Me.lblPublishType.Text = GetMessage(EfrmPartnerContract.ElblPublishType)

        Me.cmdCancel.Text = GGlobal.GUIGUIGlobal_definst.GU.Translator.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.GM003)
        Me.cmdOK.Text = GGlobal.GUIGUIGlobal_definst.GU.Translator.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.GM002)

        Me.chkDepotAllowed.Text = GetMessage(EfrmPartnerContract.ElblDepotAllowed)

        Me.lblFavouriteDomain.Text = GetMessage(frmPartnerContract.EfrmPartnerContract.ElblFavouriteDomain)

    End Sub

    Private Function GetMessage(ByVal code As EfrmPartnerContract) As String
        ' Every text of this form comes from message group 12.
        Return GGlobal.MMessage.FindMessage(12, CShort(code))
    End Function

    Private Sub GcmbWebContractCode_Change(ByVal Sender As Object, ByVal e As System.EventArgs) Handles GcmbWebContractCode.Change
        modify = True
        UpdateContext()
    End Sub

    Private Sub txtClientID_TextChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles txtClientID.TextChanged
        modify = True
        UpdateContext()
    End Sub

    Private Sub txtLogin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLogin.TextChanged
        modify = True
        UpdateContext()
    End Sub

    Private Sub txtPassword_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged
        modify = True
        UpdateContext()
    End Sub

    ''' <summary>
    ''' Only flags the change, since the publish type is not one of the fields UpdateContext checks.
    ''' </summary>
    Private Sub cmbPublishType_Change_1(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cmbPublishType.Change
        modify = True
    End Sub

    Private Sub LoadGcmbWebContractCode()
        Dim Sql As String

        ' CCode is trimmed because it is the bound value compared with stored contract codes;
        ' CodeLabel is only what the list shows.
        Sql = "SELECT rtrim(ltrim(Code)) as CCode,Code+' '+Label As CodeLabel"
        Sql += " FROM Contract"
        Sql += " WHERE CompanyCode" & GGlobal.UI.Company.Code.VBtoSQLEgal

        ' Webcontracts that are already present are removed from the list.
        If partnerContract.LastPublishState = GDta.GDeclaration.ELastPublishState.NotPublised Then
            ' The list starts with a blank entry so IN (...) is never empty when there are no
            ' other contracts; with two other contracts it holds the blank plus their two codes.
            Sql += " AND Code NOT IN (" & GBString.VBtoSQL(" ")
            For Each pc As GPartnerContract In Me.partnerContracts
                Sql += ","
                Sql += GBString.VBtoSQL(pc.Contract_Code.Value)
            Next
            Sql += ")"
        End If

        ' This connection is released in the Closed handler.
        GcmbWebContractCode.DSN = GGDta.DSN
        GcmbWebContractCode.SQL = GGDta.MakeQueryUnicode(Sql)
        GcmbWebContractCode.BoundColumn = "CCode"
        GcmbWebContractCode.ListField = "CodeLabel"
    End Sub

    Private Sub LoadGcmbDomain()
        Dim Sql As String

        Sql = "SELECT SDCompanyId as CCode,SDLabel As CodeLabel"
        ' Id 0 is left out because 0 stands for no favourite domain: LoadPartnerContract stores 0
        ' when nothing is selected, and Load leaves the combo empty for 0.
        Sql += " FROM ACSkiDomain WHERE SDCompanyId <> 0"
        cmbDomain.DSN = GGlobal.GSDControlGSDGlobal_definst.GGSDC.DSN
        cmbDomain.SQL = Sql
        cmbDomain.BoundColumn = "CCode"
        cmbDomain.ListField = "CodeLabel"
    End Sub

    Private Sub UpdateContext()
        Dim ok As Boolean

        ' The contract code can only be changed while the record has never been published.
        GcmbWebContractCode.GEnabled = (Me.partnerContract.LastPublishState = GDta.GDeclaration.ELastPublishState.NotPublised)

        ' Starting from the update right means missing rights disable OK whatever the fields hold.
        ok = Me.allowUpd

        ' And, not AndAlso, evaluates every IsFieldValid call, so each field's label is checked
        ' even after an earlier field fails.
        ok = ok And GGlobal.GUIGUIGlobal_definst.GU.IsFieldValid(txtLogin.Text <> "", lblLogin)
        ok = ok And GGlobal.GUIGUIGlobal_definst.GU.IsFieldValid(txtClientID.Text <> "", lblClientID)
        ok = ok And GGlobal.GUIGUIGlobal_definst.GU.IsFieldValid(GcmbWebContractCode.BoundText <> "", lblWebContractCode)

        ' Keeping only the check that the password is not empty
        ok = ok And GGlobal.GUIGUIGlobal_definst.GU.IsFieldValid((txtPassword.Text.Trim.Length > 0), lblPassword)

        ' The 6-character password minimum is not checked here; it is enforced only by IsValidData
        ' when OK is pressed.
        cmdOK.Enabled = ok
    End Sub

    Private Sub frmWebPartenerWebContract_Closed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Closed
        GcmbWebContractCode.GConnectClose()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click
        ' If nothing changed, Close ends the dialog as Cancel, so the caller gets no OK and pc is
        ' left as it was.
        If Me.modify Then
            If Not Me.IsValidData() Then
                ' Shows the error that IsValidData prepared in GB.Error before returning False.
                GErrorMessage.Display(GGlobal.GBasicGBGlobal_definst.GB.Error, True, "", "", Nothing)
                ' None keeps the dialog open to let the user correct the data.
                Me.DialogResult = Windows.Forms.DialogResult.None
                Return
            End If
            ' Valid data
            LoadPartnerContract(Me.partnerContract)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the control values into pc. It fills the real record on OK and a scratch record
    ''' during validation, so both see the same values.
    ''' </summary>
    Private Sub LoadPartnerContract(ByRef pc As GPartnerContract)

        With pc
            .Partner_CompanyCode.Value = Me.partner.CompanyCode.Value
            .Partner_Code.Value = Me.partner.Code.Value
            .Contract_CompanyCode.Value = GGlobal.UI.Company.Code.Value
            .Contract_Code.Value = GcmbWebContractCode.BoundText

            Dim favoriteDefaultDomain As Integer
            ' An empty or non-numeric selection becomes 0, meaning no favourite domain.
            If Integer.TryParse(Me.cmbDomain.BoundText, favoriteDefaultDomain) Then
                .FavouriteDomain = favoriteDefaultDomain
            Else
                .FavouriteDomain = 0
            End If


            .Login.Value = txtLogin.Text
            .Password.Value = txtPassword.Text
            .ClientID.Value = txtClientID.Text
            .PublishType = CType(CInt(cmbPublishType.BoundText), GDta.GDeclaration.EPublishType)
            .DepotAllowed.Value = chkDepotAllowed.Checked

            'Changes state of LastPublishState since Partner Contract is edited
            '
            If .LastPublishState = GDta.GDeclaration.ELastPublishState.NotPublised Then
                .LastPublishState = GDta.GDeclaration.ELastPublishState.PublishRequest
            End If

        End With

    End Sub

    ''' <summary>
    ''' Returns False after preparing a warning in GB.Error; the caller displays it.
    ''' </summary>
    Private Function IsValidData() As Boolean

        ' The length is taken after trimming: "abc12 " counts as 5 and is rejected.
        If Me.txtPassword.Text.Trim.Length < 6 Then
            GGlobal.GBasicGBGlobal_definst.GB.Error.InitWithString(Me.GetMessage(EfrmPartnerContract.EMsgPasswordShort), GBasic.GDeclaration.EErrorLevel.Warning, "", "", txtPassword.Text, "", 0, "")
            Return False
        End If

        ' The pool holds this partner's other contracts plus the contracts of every other partner.
        Dim pcs As New List(Of GPartnerContract)

        ' Adding the other PartnerContracts from the same partner
        pcs.AddRange(Me.partnerContracts)

        ' Adding the PartnerContracts for the other partners
        For Each p As GPartner In GGDta.GetPartners()
            Dim otherPartner As Boolean = Not p.Equals(Me.partner)
            If otherPartner Then
                For Each pc As GPartnerContract In p.GetContracts()
                    pcs.Add(pc)
                Next
            End If
        Next

        ' Validation runs on a fresh object, so a rejected entry leaves the edited record
        ' untouched.
        Dim partnerContractBeingEdited As New GPartnerContract()
        LoadPartnerContract(partnerContractBeingEdited)

        With partnerContractBeingEdited

            For Each pc As GPartnerContract In pcs

                ' Skips any entry that Equals the candidate, so a record is not compared with
                ' itself.
                If Not .Equals(pc) Then

                    ' Only used as detail in the warning, for example "C1-P1-C1-W1".
                    Dim partnerContractId As String = pc.Partner_CompanyCode.Value + "-" + _
                                                    pc.Partner_Code.Value + "-" + _
                                                    pc.Contract_CompanyCode.Value + "-" + _
                                                    pc.Contract_Code.Value

                    ' A client ID must be unique, ignoring case, within one partner company: "abc"
                    ' and "ABC" under the same Partner_CompanyCode clash.
                    If (pc.ClientID.Value.ToLower = .ClientID.Value.ToLower And _
                         pc.Partner_CompanyCode.Value.ToLower = .Partner_CompanyCode.Value.ToLower) Then

                        GGlobal.GBasicGBGlobal_definst.GB.Error.InitWithString(Me.GetMessage(EfrmPartnerContract.EDuplicateClientId), GBasic.GDeclaration.EErrorLevel.Warning, "", "", partnerContractId, "", 0, "")
                        Return False
                    End If

                    ' Across companies, the same client ID, login and password together are
                    ' rejected; the password is also compared without case.
                    If (pc.ClientID.Value.ToLower = .ClientID.Value.ToLower And _
                             pc.Login.Value.ToLower = .Login.Value.ToLower And _
                             pc.Password.Value.ToLower = .Password.Value.ToLower) Then

                        GGlobal.GBasicGBGlobal_definst.GB.Error.InitWithString(Me.GetMessage(EfrmPartnerContract.EInvalidCredentials),
                                                GBasic.GDeclaration.EErrorLevel.Warning, "", "",
                                                partnerContractId, "", 0, "")
                        Return False
                    End If

                End If
            Next
        End With

        Return True

    End Function

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The publish types come from list domain 16 of the language database.
    ''' </summary>
    Private Sub LoadcmbPublishType()
        Me.cmbPublishType.Language = GGlobal.GBasicGBGlobal_definst.GB.Language
        Me.cmbPublishType.DatabaseName = GGlobal.UI.MDataBaseName
        Me.cmbPublishType.Domain = CStr(16)
    End Sub

    Private Sub cmbPublishType_Change(ByVal Sender As Object, ByVal e As EventArgs)
        If Me.cmbPublishType.BoundText <> "" Then
            UpdateContext()
        End If
    End Sub

    Private Sub frmPartnerContract_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Read once per opening; a change of rights takes effect only when the dialog is reopened.
        Me.allowUpd = GGlobal.UI.Cashier.Allow("SIEIUpdate")

        ' The combos are set up before their BoundText values are assigned below.
        LoadGcmbWebContractCode()
        Me.LoadGcmbDomain()
        LoadcmbPublishType()

        LoadMessage()

        Me.txtLogin.Text = partnerContract.Login.Value
        Me.txtPassword.Text = partnerContract.Password.Value
        Me.txtClientID.Text = partnerContract.ClientID.Value

        Me.GcmbWebContractCode.BoundText = partnerContract.Contract_Code.Value
        ' The publish type is stored as an enum and matched by its integer value as text.
        cmbPublishType.BoundText = CStr(CInt(partnerContract.PublishType))
        ' A stored 0 leaves the domain combo without a selection.
        If (partnerContract.FavouriteDomain <> 0) Then
            cmbDomain.BoundText = partnerContract.FavouriteDomain.ToString
        End If

        Me.chkDepotAllowed.Checked = partnerContract.DepotAllowed.Value

        ' Without access control, depot is hidden and the publish type cannot be changed.
        If Not GAccessControl.CurrentAccessControl Is Nothing Then
            Me.chkDepotAllowed.Visible = _
                GAccessControl.CurrentAccessControl.IsAccessControlFeatureSupported(GAccessControl.AccessControlFeaturesEnum.AllowDepot)

            Me.cmbPublishType.Enabled = _
                GAccessControl.CurrentAccessControl.IsAccessControlFeatureSupported(GAccessControl.AccessControlFeaturesEnum.EnableIndividualPublication)
        Else
            Me.chkDepotAllowed.Visible = False
            Me.cmbPublishType.Enabled = False
        End If

        ' A hidden depot box is forced off, so saving writes False for DepotAllowed.
        If Not Me.chkDepotAllowed.Visible Then
            Me.chkDepotAllowed.Checked = False
        End If

        ' Filling the controls fires their change handlers, which set modify; it is cleared after
        ' the last update so opening alone is not a change.
        UpdateContext()
        Me.modify = False

        ' Setting the Size as the Minimum Size
        Me.MinimumSize = Me.Size
    End Sub

    ''' <summary>
    ''' Unlike the combo handlers, this also re-runs UpdateContext.
    ''' </summary>
    Private Sub chkDepotAllowed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDepotAllowed.CheckedChanged
        modify = True
        UpdateContext()
    End Sub

    ''' <summary>
    ''' Only flags the change; the domain is optional and is not part of the OK check.
    ''' </summary>
    Private Sub cmbDomain_Change(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cmbDomain.Change
        modify = True
    End Sub
End Class

Imports GData
Imports GDta
Imports GUI
Imports GBasicCS

Imports System.Net
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports GSDControl

''' <summary>
''' Built with the partner to edit; an empty partner code puts the form in create mode. Rows of both
''' grids live in XContract and XB2B, and nbContract and nbB2B must equal the number of filled rows,
''' because saving, printing, sorting and the button states all loop over or test those counts.
''' </summary>
Public Class frmPartner

 
    ''' <summary>
    ''' Message codes looked up in the MLWebPartner library through GetMessage. Values are implicit
    ''' except where set: ElblLogin is 1, ECWC_TYPE is 11, EcmdShowLog jumps to 14 and
    ''' errContractorNotFound ends at 50, so codes 12, 13, 51 and 52 are unused. Inserting or
    ''' reordering a member shifts every implicit value after it, and each following lookup would
    ''' then fetch another message.
    ''' </summary>
    Private Enum EfrmPartner
        ElblLogin = 1
        ElblPassword
        ElblUserCode
        ElblCashDeskCode
        ECWC_LPUBSTATE 'cw colonnes
        ECWC_CLIENTID
        ECWC_LOGIN
        ECWC_LPUBDAT
        ECWC_PROGRESS
        EcmdPublish
        ECWC_TYPE
        EcmdShowLog = 14
        EfraCS
        ECB2B_CC 'cb2b colonnes
        ECB2B_CCLABEL
        ECB2B_SELLER
        EPublishDone
        ElblReservedKC
        ElblChkUseRegAsExt
        EInitPublisher
        EConsultLogForDetails
        EPublishingErrors
        EPublishingWarnings
        ETaskFinished
        EWritingCatalog
        EAvailibility
        EReportContractList
        EReportCatalog
        EReportTranslation
        EFrmPrintTitle
        EDomainMismatch
        EPublishingCatalog
        ECB2B_ONCREDIT
        ElblCredit
        ElblCash
        ElblOCCUrl
        ElblOCCClientName
        ElblOCCUserName
        ElblOCCPassword
        EgrpOCCCredentials
        EcmdUpdatePOS
        cmdSavePublicKeyList
        cmdTestConnection
        errInvalidUrl
        msgUpdatePosSuccess
        msgSavePublicKeySuccess
        msgTestConnectionSuccess
        errContractorNotFound

        ''' <summary>
        ''' Explicit values resume here; each must match the message code held in the library.
        ''' </summary>
        errNoSaleChannelFoundForThisContractor = 53
        ConfigDTA = 54
        EBadConfig = 55
    End Enum

    ''' <summary>
    ''' Every localized text specific to this form goes through here; the enum value is passed on as
    ''' the numeric message code.
    ''' </summary>
    Private Function GetMessage(ByVal code As EfrmPartner) As String
        GetMessage = GGlobal.MMessage.FindMessage(GDeclaration.EMessageLib.MLWebPartner, code)
    End Function

    ''' <summary>
    ''' Declared WithEvents so the publisher_* handlers below receive its step, progress, error and
    ''' message events; a new publisher replaces it at each publish.
    ''' </summary>
    Private WithEvents publisher As GDta.GPublisherBase

    ''' <summary>
    ''' The partner being edited. Header fields are written into it on save, and its company and
    ''' code are copied into every contract and link object rebuilt from the grids.
    ''' </summary>
    Private partner As GDta.GPartner

    ''' <summary>
    ''' True when the form was opened on a partner with an empty code; it chooses AddNew over Update
    ''' on save and stops the grids from being read from the database.
    ''' </summary>
    Private GCreate As Boolean
    ''' <summary>
    ''' Set by every edit handler and cleared once loading ends and after a successful save;
    ''' cmdOK_Click writes nothing while it is False, and the closing prompt appears only while it
    ''' is True.
    ''' </summary>
    Private Modify As Boolean 'Enregistrement modifié
    ''' <summary>
    ''' Read once at load from the cashier right; it gates the OK button and, together with Modify,
    ''' the unsaved-changes prompt.
    ''' </summary>
    Private AllowUpd As Boolean
    ''' <summary>
    ''' Number of filled rows in XContract; LoadGridContract, AddRowContract and removals keep it in
    ''' step with the array.
    ''' </summary>
    Private nbContract As Integer
    Private XContract As New GXArray
    ''' <summary>
    ''' Wrapper over the contract grid whose selected bookmarks are the list of rows to publish.
    ''' </summary>
    Private MyListContract As New GTDBGrid
    ''' <summary>
    ''' Number of filled rows in XB2B; LoadGridB2B can leave it below the array size when links are
    ''' skipped.
    ''' </summary>
    Private nbB2B As Integer
    Private XB2B As New GXArray
    ''' <summary>
    ''' Column indexes of XB2B and TDBGridB2B. CCLABEL holds the same customer code as CC and only
    ''' displays it differently through value items; ONCREDIT is for display and is never saved.
    ''' </summary>
    Const CB2B_CC As Short = 0 'cb2b colonnes
    Const CB2B_CCLABEL As Short = 1
    Const CB2B_SELLER As Short = 2
    Const CB2B_ONCREDIT As Short = 3
    Const CB2B_NBCOL As Short = 4

    ''' <summary>
    ''' Column indexes of XContract and TDBGridContract, with CW_NBCOL the column count, 10. PWD,
    ''' DEPOT, LOGIN and DOMAIN are hidden in the grid but kept in the array so LoadContractFromGrid
    ''' can rebuild a complete contract; PROGRESS is written only by the publish status code.
    ''' </summary>
    Const CWC_CODE As Short = 0
    Const CWC_CLIENTID As Short = 1
    Const CWC_TYPE As Short = 2
    Const CWC_PWD As Short = 3
    Const CWC_LPUBDAT As Short = 4
    Const CWC_LPUBSTATE As Short = 5
    Const CWC_PROGRESS As Short = 6
    Const CWC_LOGIN As Short = 7
    Const CWC_DEPOT As Short = 8
    Const CWC_DOMAIN As Short = 9
    Const CW_NBCOL As Short = 10

    ''' <summary>
    ''' Both counters are reset at the start of each publish and raised by publisher_ErrorEvent;
    ''' errors take precedence over warnings in the final message.
    ''' </summary>
    Private nbErrors As Integer 'Nombre d'erreurs/warnings lors de la publication
    Private nbWarnings As Integer
    ''' <summary>
    ''' Set the first time the matching tab is shown. cmdOK_Click deletes and rewrites contracts or
    ''' links only when the flag is True, so a tab never opened leaves the stored rows untouched
    ''' instead of replacing them with an empty grid.
    ''' </summary>
    Private tabLoadedB2B As Boolean
    Private tabLoadedContract As Boolean
    ''' <summary>
    ''' True only for administrators; together with OCC_Modified it lets cmdOK_Click rewrite the
    ''' stored credentials.
    ''' </summary>
    Private tabLoadedOCC As Boolean
    ''' <summary>
    ''' Set by the four credential text boxes and cleared after Load fills them, so only a user edit
    ''' leads to the credentials being rewritten.
    ''' </summary>
    Private OCC_Modified As Boolean
    ''' <summary>
    ''' Set when the company has the SCDOcc right; it adds key data to point-of-sale updates and
    ''' allows the public-key upload.
    ''' </summary>
    Private companyUseOCC As Boolean
    ''' <summary>
    ''' Contract customers of the company keyed by code, filled once by InitGridB2B. It stays
    ''' Nothing when the lookup fails; the credit column then stays empty and LoadGridB2B filters
    ''' out no link.
    ''' </summary>
    Private B2Bs As Dictionary(Of String, GContractCustomer) = Nothing
    ''' <summary>
    ''' InitializeComponent must run before the partner is stored and before Load touches any
    ''' control.
    ''' </summary>
    Public Sub New(ByVal webPartner As GPartner)
        MyBase.New()

        InitializeComponent()

        partner = webPartner
    End Sub

    ''' <summary>
    ''' Prepares the empty link grid and its value items. The array is sized with a row upper bound
    ''' of nbB2B - 1, here -1, the same convention LoadGridB2B uses with Count - 1.
    ''' </summary>
    Private Sub InitGridB2B()
        GUI.GTDBGrid.SetStandardStyle(TDBGridB2B, True)
        nbB2B = 0
        XB2B.Redim(0, nbB2B - 1, 0, CB2B_NBCOL - 1)
        XB2B.BindToGrid(TDBGridB2B)

        ' CB2B_CC + CB2B_NBCOL - 1 is 0 + 4 - 1 = 3, the ONCREDIT column; it cannot be resized and
        ' ExtendRightColumn stretches it to the grid edge.
        TDBGridB2B.Splits(0).DisplayColumns(CB2B_CC + CB2B_NBCOL - 1).AllowSizing = False
        TDBGridB2B.Splits(0).ExtendRightColumn = True
        TDBGridB2B.Splits(0).DisplayColumns(CB2B_CC).Width = 50
        TDBGridB2B.Splits(0).DisplayColumns(CB2B_CCLABEL).Width = 200
        TDBGridB2B.Splits(0).DisplayColumns(CB2B_SELLER).Width = 200
        TDBGridB2B.AllowUpdate = False
        TDBGridB2B.RowHeight = 20


        For Each c As C1.Win.C1TrueDBGrid.C1DisplayColumn In TDBGridB2B.Splits(0).DisplayColumns
            c.Style.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Center
        Next

        Dim vi As New C1.Win.C1TrueDBGrid.ValueItem
        ' The dictionary is built only once per form; later calls reuse it.
        If Me.B2Bs Is Nothing Then
            Dim contracts As List(Of GData.GContractCustomer) = New List(Of GContractCustomer)
            If GGlobal.GDataGDGlobal_definst.GD.FindAllContractCustomer(UI.Company.Code, contracts) Then
                B2Bs = New Dictionary(Of String, GContractCustomer)
                For Each cc As GContractCustomer In contracts

                    ' Dictionary.Add throws when a key is already present, so the customer codes
                    ' returned for a company must be unique.
                    B2Bs.Add(cc.Code.Value, cc)
                Next
            End If
        End If

        ' With Translate on, a label cell holding a customer code displays the code, a space and
        ' the name; for example a cell holding K1 for a customer named Alpha shows K1 Alpha.
        If B2Bs IsNot Nothing Then
            With TDBGridB2B.Columns(CB2B_CCLABEL).ValueItems
                .Translate = True
                For Each cc As GContractCustomer In B2Bs.Values
                    vi = New C1.Win.C1TrueDBGrid.ValueItem
                    vi.Value = cc.Code.Value
                    vi.DisplayValue = cc.Code.Value & " " & cc.Name.Value
                    .Values.Add(vi)
                Next
            End With
        End If

        ' The credit cell holds TermPaymentForInternet as text; the strings True and False map to
        ' the credit and cash labels.
        With TDBGridB2B.Columns(CB2B_ONCREDIT).ValueItems
            .Translate = True
            vi = New C1.Win.C1TrueDBGrid.ValueItem
            vi.Value = Boolean.TrueString
            vi.DisplayValue = GetMessage(EfrmPartner.ElblCredit)
            .Values.Add(vi)

            vi = New C1.Win.C1TrueDBGrid.ValueItem
            vi.Value = Boolean.FalseString
            vi.DisplayValue = GetMessage(EfrmPartner.ElblCash)
            .Values.Add(vi)
        End With
    End Sub

    ''' <summary>
    ''' Sets styles, hidden columns and value items of the empty contract grid. Load calls it before
    ''' LoadMessage, which sets the column captions, and before any rows are loaded.
    ''' </summary>
    Private Sub InitGridContract()
        Dim mb As New GBasic.GMessage
        Dim found As Boolean
        Dim vi As New C1.Win.C1TrueDBGrid.ValueItem
        Dim nullDate As New GBasic.GBDate

        GUI.GTDBGrid.SetStandardStyle(TDBGridContract, True)

        MyListContract.List = TDBGridContract

        nbContract = 0
        XContract.Redim(0, nbContract - 1, 0, CW_NBCOL - 1)
        XContract.BindToGrid(TDBGridContract)

        ' FetchRowStyles makes the grid raise FetchRowStyle for every row, which
        ' TDBGridContract_FetchRowStyle uses to draw failed rows in red.
        TDBGridContract.FetchRowStyles = True 'j'avoue ne pas savoir pourquoi le C1TrueGrid ne le fait pas nativement

        ' CW_NBCOL - 1 is column 9, the last one.
        TDBGridContract.Splits(0).DisplayColumns(CW_NBCOL - 1).AllowSizing = False
        TDBGridContract.Splits(0).ExtendRightColumn = True

        TDBGridContract.Splits(0).DisplayColumns(CWC_PROGRESS).Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Far
        TDBGridContract.Splits(0).DisplayColumns(CWC_PROGRESS).HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Far
        TDBGridContract.Splits(0).DisplayColumns(CWC_LPUBSTATE).Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
        TDBGridContract.Splits(0).DisplayColumns(CWC_LPUBSTATE).HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
        TDBGridContract.Splits(0).DisplayColumns(CWC_TYPE).HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Near
        TDBGridContract.Splits(0).DisplayColumns(CWC_TYPE).Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Near

        TDBGridContract.Splits(0).DisplayColumns(CWC_PWD).Visible = False
        TDBGridContract.Splits(0).DisplayColumns(CWC_TYPE).Visible = True
        TDBGridContract.Splits(0).DisplayColumns(CWC_DEPOT).Visible = False
        TDBGridContract.Splits(0).DisplayColumns(CWC_LOGIN).Visible = False
        TDBGridContract.Splits(0).DisplayColumns(CWC_DOMAIN).Visible = False

        TDBGridContract.Splits(0).DisplayColumns(CWC_LPUBDAT).Width = 130
        TDBGridContract.Splits(0).DisplayColumns(CWC_CLIENTID).Width = 120
        TDBGridContract.Splits(0).DisplayColumns(CWC_LPUBSTATE).Width = 50
        TDBGridContract.Splits(0).DisplayColumns(CWC_TYPE).Width = 150

        TDBGridContract.AllowUpdate = False
        TDBGridContract.RowHeight = 20

        For Each c As C1.Win.C1TrueDBGrid.C1DisplayColumn In TDBGridContract.Splits(0).DisplayColumns
            c.Style.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Center
        Next

        'etatMAJ
        With TDBGridContract.Columns(CWC_LPUBSTATE).ValueItems
            ' States 0 and 1 display blank; every other state text comes from message library 1,
            ' the library publisher_ErrorEvent also uses for the KO text.
            .Translate = True
            vi = New C1.Win.C1TrueDBGrid.ValueItem
            vi.Value = CShort(0).ToString()
            vi.DisplayValue = ""
            .Values.Add(vi)

            vi = New C1.Win.C1TrueDBGrid.ValueItem
            vi.Value = CShort(1).ToString()
            vi.DisplayValue = ""
            .Values.Add(vi)

            ' FindFirstMessage and FindNextMessage walk the library and return False after the
            ' last entry; each entry becomes one code-to-text pair.
            found = GDta.GGDta.MMessage.FindFirstMessage(1, mb)
            Do While found
                vi = New C1.Win.C1TrueDBGrid.ValueItem
                vi.Value = CStr(mb.Code)
                vi.DisplayValue = mb.Message
                .Values.Add(vi)

                found = GDta.GGDta.MMessage.FindNextMessage(mb)
            Loop
        End With

        'types contrats
        With TDBGridContract.Columns(CWC_TYPE).ValueItems
            ' Contract type texts come from library 16 of GGlobal.MMessage; a cell shows the text
            ' for the integer stored by FillRowContract.
            .Translate = True
            found = GGlobal.MMessage.FindFirstMessage(16, mb)
            Do While found
                vi = New C1.Win.C1TrueDBGrid.ValueItem
                vi.Value = CStr(mb.Code)
                vi.DisplayValue = mb.Message
                .Values.Add(vi)

                found = GGlobal.MMessage.FindNextMessage(mb)
            Loop
        End With

        'date bidon pour vider le champ lors des requetes
        nullDate.SetDateNull()
        ' A null date written to the array formats as this string, so mapping it to an empty
        ' display leaves never-published contracts blank instead of showing the null date.
        With TDBGridContract.Columns(CWC_LPUBDAT).ValueItems
            .Translate = True
            vi = New C1.Win.C1TrueDBGrid.ValueItem
            vi.Value = nullDate.DateTimeFormatString()
            vi.DisplayValue = ""
            .Values.Add(vi)
        End With
    End Sub

    ''' <summary>
    ''' Fills the contract array from the database. Called only on the first visit to the contract
    ''' tab of an existing partner; the array is sized to the whole list and contracts fill rows in
    ''' order.
    ''' </summary>
    Private Sub LoadGridContract()
        Dim contracts As List(Of GDta.GPartnerContract) = partner.GetContracts()
        XContract.Redim(0, contracts.Count - 1, 0, CW_NBCOL - 1)
        nbContract = 0
        For Each pc As GDta.GPartnerContract In contracts
            FillRowContract(nbContract, pc)
            nbContract += 1
        Next
    End Sub

    ''' <summary>
    ''' Fills the link array from the database on the first visit to the link tab of an existing
    ''' partner.
    ''' </summary>
    Private Sub LoadGridB2B()
        Dim colPartnerB2B As GCollectionGPartnerB2B = partner.GetB2Bs()
        XB2B.Redim(0, colPartnerB2B.Count - 1, 0, CB2B_NBCOL - 1)
        nbB2B = 0
        For Each pb2b As GPartnerB2B In colPartnerB2B
            ' When B2Bs is loaded, links whose customer is not in it are skipped. FillRowB2B would
            ' otherwise fail on the dictionary lookup. The array keeps room for every link, but
            ' only the first nbB2B rows are filled, and only those are used on save.
            If Me.B2Bs Is Nothing OrElse Me.B2Bs.ContainsKey(pb2b.ContractCustomer_Code.Value) Then
                FillRowB2B(nbB2B, pb2b)
                nbB2B += 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Copies a link into a row; CC and CCLABEL both get the customer code. While B2Bs is loaded
    ''' the code must be one of its keys, or the indexer throws KeyNotFoundException.
    ''' </summary>
    Private Sub FillRowB2B(ByVal row As Integer, ByVal pB2B As GPartnerB2B)
        XB2B.Value(row, CB2B_CC) = pB2B.ContractCustomer_Code.Value
        XB2B.Value(row, CB2B_CCLABEL) = pB2B.ContractCustomer_Code.Value
        XB2B.Value(row, CB2B_SELLER) = pB2B.TicketSellerID.Value
        If B2Bs IsNot Nothing Then XB2B.Value(row, CB2B_ONCREDIT) = B2Bs(pB2B.ContractCustomer_Code.Value).TermPaymentForInternet.Value
    End Sub

    ''' <summary>
    ''' Stores a contract as array cells: the two enums as integers, DepotAllowed and
    ''' FavouriteDomain as strings. LoadContractFromGrid reads the same cells back, so the two
    ''' methods must change together.
    ''' </summary>
    Private Sub FillRowContract(ByVal row As Integer, ByVal pc As GPartnerContract)
        XContract.Value(row, CWC_CODE) = pc.Contract_Code.Value
        XContract.Value(row, CWC_CLIENTID) = pc.ClientID.Value
        XContract.Value(row, CWC_LOGIN) = pc.Login.Value
        XContract.Value(row, CWC_PWD) = pc.Password.Value
        XContract.Value(row, CWC_LPUBDAT) = pc.LastPublishDate.Value
        XContract.Value(row, CWC_LPUBSTATE) = CInt(pc.LastPublishState)
        XContract.Value(row, CWC_TYPE) = CInt(pc.PublishType)
        XContract.Value(row, CWC_DEPOT) = pc.DepotAllowed.Value.ToString()
        XContract.Value(row, CWC_DOMAIN) = pc.FavouriteDomain.ToString()
    End Sub

    ''' <summary>
    ''' Saves the form in one transaction when something changed. Each step runs only while ok is
    ''' True, so the first failure skips the rest and EndTransaction receives False.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim pc As New GDta.GPartnerContract
        Dim pb2b As New GDta.GPartnerB2B
        Dim ok As Boolean
        Dim i As Integer

        ok = True

        Me.Cursor = Cursors.WaitCursor

        ' With no change, ok stays True and the form simply closes.
        If Modify Then
            GGDta.BeginTransaction()

            partner.Label.Value = txtLabel.Text
            ' The type is stored as the combo index, so the order of items in LoadCmbPartnerType
            ' fixes the stored values.
            partner.Type = cmbPartnerType.SelectedIndex

            partner.CashDeskCode.Value = GcmbCashDeskCode.GetSelectedCode()
            partner.CashDeskCompanyCode.Value = GcmbCashDeskCode.GetSelectedSuffix

            partner.UserCode.Value = GcmbUserCode.GetSelectedCode()
            partner.UserCompanyCode.Value = GcmbUserCode.GetSelectedSuffix

            ' The code comes from the mask box only on create, and it must be set before the
            ' contract and link rows below, which copy partner.Code.
            If GCreate Then
                partner.Code.Value = mskCode.Text
                partner.CompanyCode.Value = UI.Company.Code.Value
                ok = partner.AddNew(False)
            Else
                ok = partner.Update(False)
            End If

            'Mise à jours des contrats
            If tabLoadedContract Then
                If ok Then
                    ok = partner.DeleteContracts(False)
                End If
                If ok Then
                    For i = 0 To nbContract - 1
                        LoadContractFromGrid(i, pc)
                        ok = pc.AddNew(False) 'Only Insert, contracts were already deleted above
                        If Not ok Then Exit For
                    Next
                End If

                'Suppression des contacts/adresses lies aux contrats supprimés
                If ok Then
                    ok = partner.CollectUnlinkedData(False)
                End If
            End If

                'Mise à jours des codes B2B
            If tabLoadedB2B Then
                If ok Then
                    ok = partner.DeleteB2Bs(False)
                End If
                If ok Then
                    For i = 0 To nbB2B - 1
                        pb2b.Partner_CompanyCode.Value = partner.CompanyCode.Value
                        pb2b.Partner_Code.Value = partner.Code.Value
                        pb2b.TicketSellerID.Value = XB2B.Value(i, CB2B_SELLER)
                        pb2b.ContracCustomer_CompanyCode.Value = partner.CompanyCode.Value
                        pb2b.ContractCustomer_Code.Value = XB2B.Value(i, CB2B_CC)
                        ok = pb2b.AddNew(False) 'Only Insert, B2B links were already deleted above
                        If Not ok Then Exit For
                    Next
                End If
            End If


            ' Credentials are written only for administrators who edited one of the four boxes;
            ' the stored record is deleted and added again.
            If tabLoadedOCC AndAlso OCC_Modified Then
                Dim cfgOCC As New GDta.GConfigOCC
                cfgOCC.ClientName.Value = Me.txtClientName.Text
                cfgOCC.Partner_Code.Value = partner.Code.Value
                cfgOCC.Partner_CompanyCode.Value = partner.CompanyCode.Value
                cfgOCC.Password.Value = Me.txtPassword.Text
                cfgOCC.URL.Value = Me.txtUrl.Text
                cfgOCC.UserName.Value = Me.txtUserName.Text
                If ok Then ok = cfgOCC.Delete(False)
                If ok Then ok = cfgOCC.AddNew(False)
            End If

            ' The transaction is ended with the final ok value, which is False as soon as any step
            ' above failed.
            GGDta.EndTransaction(ok)
        End If

        Me.Cursor = Cursors.Default

        ' Modify is cleared before Close so the closing handler does not ask about unsaved
        ' changes. On failure the form stays open with its edits and shows the last global error.
        If ok Then
            Me.Modify = False
            Me.Close()
        Else
            GUI.GErrorMessage.Display(GBasicGBGlobal_definst.GB.Error, True, "", "", Nothing)
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Asks before closing only when there are unsaved changes and the cashier may update; a No
    ''' answer cancels the close.
    ''' </summary>
    Private Sub frmWebPartner_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Modify And AllowUpd Then
            If GUI.GMessageBox.Display(GUI.GDeclaration.ETypeMessageBox.TEOK_CANCEL_RET) = MsgBoxResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets every caption from the translator or this form's message library. Tab pages are
    ''' addressed by index 0 to 3, so their order in the designer must match.
    ''' </summary>
    Private Sub LoadMessage()
        Dim gt As GUI.GTranslator

        gt = GGlobal.GUIGUIGlobal_definst.GU.Translator

        Me.Text = UI.GetFormTitle(GDeclaration.EObjectType.EPartner, partner.Code.Value)

        cmdOK.Text = gt.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EMMGVALIDATE)
        cmdCancel.Text = gt.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EMMGCANCEL)

        fraCS.Text = GetMessage(EfrmPartner.EfraCS)

        fraIdentification.Text = gt.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EMMGIDENTIFICATION)
        lblCode.Text = gt.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EMMGCODE)
        lblLabel.Text = gt.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EMMGLABEL)
        lblUserCode.Text = GetMessage(EfrmPartner.ElblUserCode)
        lblCashDeskCode.Text = GetMessage(EfrmPartner.ElblCashDeskCode)

        lblPartnerType.Text = gt.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EMMGPARTNERTYPE)

        cmdPublish.Text = GetMessage(EfrmPartner.EcmdPublish)
        cmdShowLog.Text = GetMessage(EfrmPartner.EcmdShowLog)

        TDBGridContract.Columns(CWC_CODE).Caption = GGlobal.UI.GetSingleObjectTypeName(GDeclaration.EObjectType.EContract)
        TDBGridContract.Columns(CWC_CLIENTID).Caption = GetMessage(EfrmPartner.ECWC_CLIENTID)
        TDBGridContract.Columns(CWC_LOGIN).Caption = GetMessage(EfrmPartner.ECWC_LOGIN)
        TDBGridContract.Columns(CWC_LPUBDAT).Caption = GetMessage(EfrmPartner.ECWC_LPUBDAT)
        TDBGridContract.Columns(CWC_LPUBSTATE).Caption = GetMessage(EfrmPartner.ECWC_LPUBSTATE)
        TDBGridContract.Columns(CWC_PROGRESS).Caption = GetMessage(EfrmPartner.ECWC_PROGRESS)
        TDBGridContract.Columns(CWC_TYPE).Caption = GetMessage(EfrmPartner.ECWC_TYPE)

        TDBGridB2B.Columns(CB2B_CC).Caption = GetMessage(EfrmPartner.ECB2B_CC)
        TDBGridB2B.Columns(CB2B_CCLABEL).Caption = GetMessage(EfrmPartner.ECB2B_CCLABEL)
        TDBGridB2B.Columns(CB2B_SELLER).Caption = GetMessage(EfrmPartner.ECB2B_SELLER)
        TDBGridB2B.Columns(CB2B_ONCREDIT).Caption = GetMessage(EfrmPartner.ECB2B_ONCREDIT)

        TabControl1.TabPages(0).Text = gt.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EMMGCARACTERISTIC)
        TabControl1.TabPages(1).Text = UI.GetPluralObjectTypeName(GDeclaration.EObjectType.EPartnerContract)
        TabControl1.TabPages(2).Text = UI.GetPluralObjectTypeName(GDeclaration.EObjectType.EPartnerB2B)

        TabControl1.TabPages(3).Text = GetMessage(EfrmPartner.ConfigDTA)

        cmdAddB2B.Text = gt.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EMMGADD)
        cmdAddContract.Text = gt.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EMMGADD)

        cmdRemoveB2B.Text = gt.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EMMGREMOVE)
        cmdRemoveContract.Text = gt.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EMMGREMOVE)

        cmdEditB2B.Text = gt.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EMMGMODIFY)
        cmdEditContract.Text = gt.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EMMGMODIFY)

        cmdPrint.Text = gt.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EMMGEOTPRINT)
        cmdPrintB2B.Text = gt.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EMMGEOTPRINT)
        cmdSaveAs.Text = gt.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EMMGSAVE_AS)

        grpCredentials.Text = GetMessage(EfrmPartner.EgrpOCCCredentials)
        Me.lblUrl.Text = GetMessage(EfrmPartner.ElblOCCUrl)
        Me.lblClientName.Text = GetMessage(EfrmPartner.ElblOCCClientName)
        Me.lblUserName.Text = GetMessage(EfrmPartner.ElblOCCUserName)
        Me.lblPassword.Text = GetMessage(EfrmPartner.ElblOCCPassword)

        Me.cmdUpdatePointOfSale.Text = GetMessage(EfrmPartner.EcmdUpdatePOS)
        Me.cmdSavePublicKeyList.Text = GetMessage(EfrmPartner.cmdSavePublicKeyList)

        gt = Nothing
    End Sub

    ''' <summary>
    ''' Prepares combos and grids before any selection or caption is set. The state flags are reset
    ''' at the end because filling the controls raises the change handlers that set Modify and
    ''' OCC_Modified.
    ''' </summary>
    Private Sub frmWebPartner_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An empty code means a new partner.
        GCreate = (partner.Code.Value = "")
        AllowUpd = UI.Cashier.Allow("SIEIUpdate")

        'Remplissage des cmbCashDeskCode et cmbChashier
        LoadCmbPartnerType()
        LoadGcmbCashDeskCode()
        LoadGcmbUserCode()
        InitGridContract()
        InitGridB2B()

        If GCreate Then
            ' Set now, so that the contract dialog's client id check compares this company.
            partner.CompanyCode.Value = UI.Company.Code.Value
            lblCodeValue.Visible = False
            cmbPartnerType.SelectedIndex = 0
        Else
            mskCode.Visible = False
            lblCodeValue.Text = partner.Code.Value
            txtLabel.Text = partner.Label.Value
            cmbPartnerType.SelectedIndex = partner.Type

            GcmbUserCode.SelectItemByCodeAndSuffix(partner.UserCode.Value, partner.UserCompanyCode.Value)
            GcmbCashDeskCode.SelectItemByCodeAndSuffix(partner.CashDeskCode.Value, partner.CashDeskCompanyCode.Value)

        End If

        ' Stored credentials are found by partner company and code; a new partner uses the company
        ' set above and an empty code. Without a stored record only a default service address is
        ' filled in.
        Dim cfgOCC As New GDta.GConfigOCC
        If cfgOCC.Find(partner.CompanyCode, partner.Code) Then
            Me.txtUrl.Text = cfgOCC.URL.Value
            Me.txtClientName.Text = cfgOCC.ClientName.Value
            Me.txtUserName.Text = cfgOCC.UserName.Value
            Me.txtPassword.Text = cfgOCC.Password.Value
        Else
            Me.txtUrl.Text = "https://dta.webhost.skidata.com/dta7/webservice/mgmt/v7/services/DTAConfigurationServicePort"
        End If
        ' Reset here because each text assignment above raised a TextChanged handler that set it.
        Me.OCC_Modified = False
        ' Only administrators see the credential group, and tabLoadedOCC also decides whether
        ' cmdOK_Click may save it.
        If Not UI.Cashier.IsAdmin() Then
            Me.grpCredentials.Visible = False
            Me.tabLoadedOCC = False
        Else
            Me.grpCredentials.Visible = True
            Me.tabLoadedOCC = True
        End If

        ' The key upload button is disabled here, but UpdateContext enables it again once all four
        ' credentials are filled, because it tests companyUseOCC.
        If UI.Company.Allow("SCDOcc") Then
            Me.cmdSavePublicKeyList.Enabled = False
            Me.companyUseOCC = True
        End If

        ' UpdateContext runs after the captions and selections so button states reflect the loaded
        ' data; Modify is cleared only after that.
        LoadMessage()
        UpdateContext()
        Me.Modify = False
        Me.tabLoadedB2B = False
        Me.tabLoadedContract = False
        ' The loaded size becomes the smallest size the form can be shrunk to.
        Me.MinimumSize = New Size(Me.Width, Me.Height)
    End Sub

    ''' <summary>
    ''' Recomputes validity and button states after any change. The checks are joined with And,
    ''' which in VB evaluates both sides, so every IsFieldValid call runs and each label is marked
    ''' even after an earlier check failed.
    ''' </summary>
    Private Sub UpdateContext()
        Dim ok As Boolean

        ok = AllowUpd
        ok = ok And GGlobal.GUIGUIGlobal_definst.GU.IsFieldValid(Not (GCreate And mskCode.Text = ""), lblCode)
        ok = ok And GGlobal.GUIGUIGlobal_definst.GU.IsFieldValid(txtLabel.Text <> "", lblLabel)

        ' The cash desk frame shows only for the first type. For the second type an empty user or
        ' cash desk combo is set to its first item, so those fields start filled.
        fraCS.Visible = (cmbPartnerType.SelectedIndex = 0)
        If cmbPartnerType.SelectedIndex = 1 And GcmbCashDeskCode.SelectedIndex = -1 Then GcmbCashDeskCode.SelectedIndex = 0
        If cmbPartnerType.SelectedIndex = 1 And GcmbUserCode.SelectedIndex = -1 Then GcmbUserCode.SelectedIndex = 0

        ok = ok And GGlobal.GUIGUIGlobal_definst.GU.IsFieldValid(GcmbUserCode.Text <> "", lblUserCode)
        ok = ok And GGlobal.GUIGUIGlobal_definst.GU.IsFieldValid(GcmbCashDeskCode.Text <> "", lblCashDeskCode)

        cmdEditB2B.Enabled = (nbB2B > 0)
        cmdRemoveB2B.Enabled = (nbB2B > 0)
        cmdEditContract.Enabled = (nbContract > 0)
        cmdRemoveContract.Enabled = (nbContract > 0)

        ' Publishing needs a saved partner, at least one contract, a database driver other than
        ' EEMPTY and a cash desk code.
        cmdPublish.Enabled = Not GCreate And (nbContract > 0) And Not (GDta.GGDta.BaseType = GBasic.GDeclaration.EDBDriverType.EEMPTY) And Not GcmbCashDeskCode.Text = ""
        ' The log button follows whether this partner's publish log file exists, so it turns on
        ' after the first publish.
        cmdShowLog.Enabled = (System.IO.File.Exists(GDta.GDTAPublisher.DTAPublisher.GetFilePath(partner.Code.Value)))
        cmdPrint.Enabled = (nbContract > 0)

        cmdSaveAs.Visible = GGlobal.UI.Cashier.IsAdmin And (nbContract > 0)

        cmdOK.Enabled = ok

        ' All four service credentials must be non-empty for the service buttons; the key upload
        ' also needs companyUseOCC.
        Dim credentialsComplete As Boolean = Me.txtClientName.Text <> "" And Me.txtPassword.Text <> "" And Me.txtUrl.Text <> "" And Me.txtUserName.Text <> ""

        Me.cmdUpdatePointOfSale.Enabled = credentialsComplete
        Me.cmdConnectionTest.Enabled = credentialsComplete
        Me.cmdSavePublicKeyList.Enabled = credentialsComplete And Me.companyUseOCC
    End Sub

    ''' <summary>
    ''' Index 0 is the EGSM text and index 1 the EPARTNER text; saved partners store this index as
    ''' their type.
    ''' </summary>
    Private Sub LoadCmbPartnerType()
        cmbPartnerType.Items.Clear()
        cmbPartnerType.Items.Add(GDta.GGDta.MMessage.FindMessage(GDeclaration.EMessageLib.MLWebPartner, GDeclaration.EWebPartnerType.EGSM))
        cmbPartnerType.Items.Add(GDta.GGDta.MMessage.FindMessage(GDeclaration.EMessageLib.MLWebPartner, GDeclaration.EWebPartnerType.EPARTNER))
    End Sub

    ''' <summary>
    ''' Lists the cash desks of the configured companies, sorted by code then company; each item
    ''' keeps its company code as suffix, which the save reads back with GetSelectedSuffix.
    ''' </summary>
    Private Sub LoadGcmbCashDeskCode()
        Dim SQL As String

        SQL = "SELECT Code,CompanyCode,Label FROM CashDesk WHERE CompanyCode" & UI.Company.ConfigCodeToSQLEgal(True)
        SQL = SQL & " ORDER BY Code,CompanyCode"

        GcmbCashDeskCode.SetItemList(GData.GGData.MakeItemList(True, UI.Company.IsOtherConfigSuppliers(), SQL, "Code", "CompanyCode", "Label"))
    End Sub

    ''' <summary>
    ''' Builds the cashier list by hand: the label is the code padded to six characters followed by
    ''' the name, so code 7 and name Desk give "7     Desk"; longer codes are not cut. If the query
    ''' fails the combo gets an empty list.
    ''' </summary>
    Private Sub LoadGcmbUserCode()
        Dim SQL As String
        Dim items As New GBasic.GItemList(True, True)
        Dim item As GBasic.GItem
        Dim RdoReport As GBasic.GMDBResultSet = Nothing
        Dim fieldText As New GBasic.GBString

        SQL = "SELECT Code,CompanyCode,Name FROM Cashier WHERE CompanyCode" & UI.Company.ConfigCodeToSQLEgal(True)
        SQL = SQL & " ORDER by Code, CompanyCode"
        If GGlobal.GDataGDGlobal_definst.GD.ExecuteQueryWithResultNoNbr(SQL, RdoReport) Then
            While Not RdoReport.EOF
                fieldText.SQLToVB(RdoReport.rdoColumns("Code").Value)
                item = New GBasic.GItem
                item.Code = fieldText.Value

                item.Label = item.Code

                fieldText.SQLToVB(RdoReport.rdoColumns("CompanyCode").Value)
                item.Suffix = fieldText.Value

                fieldText.SQLToVB(RdoReport.rdoColumns("Name").Value)
                item.Label = item.Label.PadRight(6, " "c)
                item.Label = item.Label & fieldText.Value
                items.Add(item)
                RdoReport.MoveNext()
            End While
        End If
        GcmbUserCode.SetItemList(items)
    End Sub

    ''' <summary>
    ''' Each edit handler marks the form modified and recomputes the button states.
    ''' </summary>
    Private Sub mskPartnerId_Change(ByVal Sender As Object, ByVal e As System.EventArgs) Handles mskCode.Change
        Modify = True
        UpdateContext()
    End Sub

    Private Sub txtPartnerName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLabel.TextChanged
        Modify = True
        UpdateContext()
    End Sub

    Private Sub txtLogin_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Modify = True
        UpdateContext()
    End Sub

    Private Sub txtPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Modify = True
        UpdateContext()
    End Sub

    Private Sub GcmbCashDeskCode_Change(ByVal Sender As Object, ByVal e As System.EventArgs) Handles GcmbCashDeskCode.Change
        Modify = True
        UpdateContext()
    End Sub

    Private Sub GcmbUserCode_Change(ByVal Sender As Object, ByVal e As System.EventArgs) Handles GcmbUserCode.Change
        Modify = True
        UpdateContext()
    End Sub

    Private Sub cmbPartnerType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPartnerType.SelectedIndexChanged
        Modify = True
        UpdateContext()
    End Sub

    ''' <summary>
    ''' The two custom combos are disposed when the form has closed.
    ''' </summary>
    Private Sub frmWebPartner_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        GcmbCashDeskCode.Dispose()
        GcmbUserCode.Dispose()
    End Sub

    ''' <summary>
    ''' Offers up to three reports for the current contract row. The contract list is always item 0;
    ''' catalogue and translation become items 1 and 2 only when the row's last publish succeeded,
    ''' so their cases can only be chosen then.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Dim colMessages As New GBasic.GCollectionGMessage
        Dim Res As String = ""
        Dim pc As New GDta.GPartnerContract
        LoadContractFromGrid(TDBGridContract.Bookmark, pc)
        Dim publishedContractsAvailable As Boolean = (pc.LastPublishState = GDta.GDeclaration.ELastPublishState.ESucces)

        'Liste des contrats du contracteur
        colMessages.Add(GGlobal.MMessage.FindMessageObject(GDeclaration.EMessageLib.MLWebPartner, EfrmPartner.EReportContractList), Nothing, Nothing, Nothing)

        If publishedContractsAvailable Then
            'Copie du catalogue du contrat
            Dim msg As GBasic.GMessage = GGlobal.MMessage.FindMessageObject(GDeclaration.EMessageLib.MLWebPartner, EfrmPartner.EReportCatalog)
            msg.Message &= " (" & pc.Contract_Code.Value & ")"
            colMessages.Add(msg, Nothing, Nothing, Nothing)

            'Mot de passe
            msg = GGlobal.MMessage.FindMessageObject(GDeclaration.EMessageLib.MLWebPartner, EfrmPartner.EReportTranslation)
            msg.Message &= " (" & pc.Contract_Code.Value & ")"
            colMessages.Add(msg, Nothing, Nothing, Nothing)
        End If

        ' The cases below follow the order in which items were added; any other value of Res
        ' prints nothing.
        GGlobal.GUIGUIGlobal_definst.GU.ShowPrintList(colMessages, Nothing, Res, False, GetMessage(EfrmPartner.EFrmPrintTitle))

        Select Case Res
            Case "0" 'Liste des contrats
                PrintPartnerContracts()
            Case "1" 'Copie du catalogue
                PrintCatalog()
            Case "2" 'Mot de passe
                PrintTranslation()
        End Select
    End Sub

    ''' <summary>
    ''' Reads the current row's catalogue and contractor, prints the object in language form into
    ''' catalogue.txt under the local log folder and opens that file. Each step runs only if the
    ''' previous one succeeded; a failure shows the last global error.
    ''' </summary>
    Private Sub PrintTranslation()
        Dim result As Boolean
        Dim pc As New GDta.GPartnerContract

        Me.Cursor = Cursors.WaitCursor

        LoadContractFromGrid(TDBGridContract.Bookmark, pc)

        Dim catalogue As New GDta.GTicketCatalogue
        Dim contractor As New GDta.GContractor
        result = pc.GetTicketCatalogue(catalogue, contractor)
        If result Then result = GDta.GDTAPublisher.DTAPublisher.PrintObjectInLanguage(catalogue, contractor)
        If result Then GBasicCS.Tool.ShowTextFileInBrowser(GBasicGBGlobal_definst.GB.GLocalPath & "\Log\DTA\catalogue.txt")

        If Not result Then

            GUI.GErrorMessage.Display(GBasicGBGlobal_definst.GB.Error, True, "", "", Nothing)
        End If

        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Same flow as PrintTranslation, but the detailed catalogue is written to the same file.
    ''' </summary>
    Private Sub PrintCatalog()
        Dim result As Boolean
        Dim pc As New GDta.GPartnerContract

        Me.Cursor = Cursors.WaitCursor

        LoadContractFromGrid(TDBGridContract.Bookmark, pc)


        Dim catalogue As New GDta.GTicketCatalogue
        Dim contractor As New GDta.GContractor
        result = pc.GetTicketCatalogue(catalogue, contractor)
        If result Then result = GDta.GDTAPublisher.DTAPublisher.PrintDetailledCatalogue(catalogue, contractor)
        If result Then GBasicCS.Tool.ShowTextFileInBrowser(GBasicGBGlobal_definst.GB.GLocalPath & "\Log\DTA\catalogue.txt")

        If Not result Then

            GUI.GErrorMessage.Display(GBasicGBGlobal_definst.GB.Error, True, "", "", Nothing)
        End If

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Writes a fixed-width text report of all contract rows and opens it. Each header column is
    ''' "[" plus text padded to 20, 21 characters in all, matching the PadRight(21) of the data
    ''' columns so values line up.
    ''' </summary>
    Private Sub PrintPartnerContracts()
        Dim Logger As New GBasic.GLogFile

        Dim MyContract As New GDta.GContract
        Dim MyCWC As New GDta.GPartnerContract
        Dim Translator As GUI.GTranslator = GGlobal.GUIGUIGlobal_definst.GU.Translator

        Logger.Init("PartnerContracts.txt")
        Logger.Reset()
        Logger.Log(UI.Company.Name.Value & " - " & GGlobal.UI.GetSingleObjectTypeName(GDeclaration.EObjectType.EPartner) & " " & partner.Label.Value & " - " & Now.ToString("G"), False, True)
        Logger.Log("Contractor Id: " & UI.Company.Code.Value, False, True)
        Logger.Log("", False, True)
        Logger.Log(("[" & GGlobal.UI.GetSingleObjectTypeName(GDeclaration.EObjectType.EContract) & "]").PadRight(40) & _
                   "[" & (Translator.GetCleanMessage(GetMessage(EfrmPartner.ECWC_CLIENTID)) & "]").PadRight(20) & _
                   "[" & (Translator.GetCleanMessage(GetMessage(EfrmPartner.ElblLogin)) & "]").PadRight(20) & _
                   "[" & (Translator.GetCleanMessage(GetMessage(EfrmPartner.ElblPassword)) & "]").PadRight(20) & _
                    "[" & (Translator.GetCleanMessage(GetMessage(EfrmPartner.EAvailibility)) & "]").PadRight(20), False, True)

        Dim i As Integer
        For i = 0 To nbContract - 1
            Call LoadContractFromGrid(i, MyCWC)
            ' The contract is looked up only for its label in the first column.
            MyContract.Find(MyCWC.Contract_CompanyCode, MyCWC.Contract_Code)
            ' The last column shows the last publish date, or the translated not-published text
            ' when the date is null.
            Logger.Log(MyContract.Label.Value.PadRight(40) & MyCWC.ClientID.Value.PadRight(21) & MyCWC.Login.Value.PadRight(21) & MyCWC.Password.Value.PadRight(21) & CStr(IIf(MyCWC.LastPublishDate.DateIsNull(), Translator.GetCleanMessage(Translator.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EGMMbld_pub_no)), MyCWC.LastPublishDate.DateTimeFormatString())), False, True)
        Next

        Logger.CloseLog()
        Translator = Nothing

        GBasicCS.Tool.ShowTextFileInBrowser(GBasicGBGlobal_definst.GB.GLocalPath & "\Log\PartnerContracts.txt")
    End Sub

    ''' <summary>
    ''' Edits the current contract row in a dialog that receives the partner and all current rows,
    ''' including the one being edited; on OK the changed object is written back to the same row.
    ''' </summary>
    Private Sub cmdEditWebContract_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEditContract.Click
        Dim pc As New GDta.GPartnerContract

        Me.Cursor = Cursors.WaitCursor
        LoadContractFromGrid(TDBGridContract.Bookmark, pc)

        Dim partnerContractForm As New GUIDta.frmPartnerContract(pc, partner, GetAllPartnerContractsFromGrid())

        If partnerContractForm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            FillRowContract(TDBGridContract.Bookmark, pc)
            TDBGridContract.Refresh()
            Me.Modify = True
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Double click acts like the edit button only while that button is enabled, that is while
    ''' there is at least one row.
    ''' </summary>
    Private Sub TDBGridContract_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TDBGridContract.DoubleClick
        If Me.cmdEditContract.Enabled Then cmdEditContract.PerformClick()
    End Sub

    ''' <summary>
    ''' Removes the current row; On Error sends any runtime error to fin, ending the handler without
    ''' a message.
    ''' </summary>
    Private Sub cmdRemoveWebContract_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRemoveContract.Click
        'Suppression d'une ligne dans Grid
        'Lorsqu'une ligne est supprimée de la grille,il faut actualiser et décrementer 
        '- le compteur du nombre de ligne( globale)
        '- le n° de ligne qui est en cours
        Dim selectedRow As Short

        On Error GoTo fin

        selectedRow = TDBGridContract.Bookmark

        ' Afterwards the previous row is current: removing row 3 of 5 selects row 2, removing row
        ' 0 keeps row 0, and with no row left the bookmark is not touched.
        nbContract = nbContract - 1
        XContract.Delete(GXArray.IDIM_Y, selectedRow)
        If nbContract > 0 Then
            If selectedRow > 0 Then
                TDBGridContract.Bookmark = selectedRow - 1
            Else
                TDBGridContract.Bookmark = 0
            End If
        End If
        TDBGridContract.Refresh()
        UpdateContext()
        Modify = True

fin:
    End Sub

    ''' <summary>
    ''' Opens the contract dialog on a new contract and appends it as a row on OK.
    ''' </summary>
    Private Sub cmdAddWebContract_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddContract.Click
        Dim pc As New GDta.GPartnerContract

        Dim partnerContractForm As New GUIDta.frmPartnerContract(pc, partner, GetAllPartnerContractsFromGrid())
        If partnerContractForm.ShowDialog() = DialogResult.OK Then
            AddRowContract(pc)
            Modify = True
        End If
    End Sub

    ''' <summary>
    ''' A separate object is built for each row, so the entries share no state.
    ''' </summary>
    Private Function GetAllPartnerContractsFromGrid() As List(Of GDta.GPartnerContract)
        Dim l As New List(Of GDta.GPartnerContract)
        For i As Integer = 0 To nbContract - 1
            Dim pc As New GDta.GPartnerContract
            LoadContractFromGrid(i, pc)
            l.Add(pc)
        Next
        Return l
    End Function

    ''' <summary>
    ''' Appends a row for a contract. The first row is made by Redim because the array may have no
    ''' rows; later rows first commit pending grid edits with Update and then Insert at the end, so
    ''' going from 2 to 3 rows inserts index 2. The new row becomes current.
    ''' </summary>
    Private Sub AddRowContract(ByVal pc As GDta.GPartnerContract)
        nbContract = nbContract + 1
        If nbContract <> 1 Then
            TDBGridContract.Update()
            XContract.Insert(GXArray.IDIM_Y, nbContract - 1)
        Else
            XContract.Redim(0, nbContract - 1, 0, CW_NBCOL - 1)
        End If

        FillRowContract(nbContract - 1, pc)
        TDBGridContract.Bookmark = nbContract - 1
        TDBGridContract.Refresh()
        UpdateContext()
    End Sub

    ''' <summary>
    ''' Same append for links; FillRowB2B then needs the new customer code to be in B2Bs whenever
    ''' that dictionary is loaded.
    ''' </summary>
    Private Sub AddRowB2B(ByVal wpb2b As GPartnerB2B)
        nbB2B = nbB2B + 1
        If nbB2B <> 1 Then
            TDBGridB2B.Update()
            XB2B.Insert(GXArray.IDIM_Y, nbB2B - 1)
        Else
            XB2B.Redim(0, nbB2B - 1, 0, CB2B_NBCOL - 1)
        End If

        FillRowB2B(nbB2B - 1, wpb2b)
        TDBGridB2B.Bookmark = nbB2B - 1
        TDBGridB2B.Refresh()
        UpdateContext()
    End Sub

    ''' <summary>
    ''' The link dialog only gets the link; partner and company codes are added later by
    ''' LoadB2BFromGrid or the save loop.
    ''' </summary>
    Private Sub cmdAddB2B_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddB2B.Click
        Dim pb2b As New GDta.GPartnerB2B

        Dim frmpb2b As New GUIDta.frmPartnerB2B(pb2b)
        If frmpb2b.ShowDialog() = DialogResult.OK Then
            AddRowB2B(pb2b)
            Modify = True
        End If
    End Sub

    ''' <summary>
    ''' Removes the current link row with the same bookmark rule as contract removal; any runtime
    ''' error jumps to fin.
    ''' </summary>
    Private Sub cmdRemoveB2B_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRemoveB2B.Click
        'Suppression d'une ligne dans Grid
        'Lorsqu'une ligne est supprimée de la grille,il faut actualiser et décrementer 
        '- le compteur du nombre de ligne( globale)
        '- le n° de ligne qui est en cours
        Dim selectedRow As Short

        On Error GoTo fin

        selectedRow = TDBGridB2B.Bookmark

        nbB2B = nbB2B - 1
        XB2B.Delete(GXArray.IDIM_Y, selectedRow)
        If nbB2B > 0 Then
            If selectedRow > 0 Then
                TDBGridB2B.Bookmark = selectedRow - 1
            Else
                TDBGridB2B.Bookmark = 0
            End If
        End If
        TDBGridB2B.Refresh()
        UpdateContext()
        Modify = True

fin:
    End Sub

    ''' <summary>
    ''' Edits the current link row in a dialog and writes it back to the same row on OK.
    ''' </summary>
    Private Sub cmdEditB2B_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEditB2B.Click
        Dim pb2b As New GDta.GPartnerB2B

        Me.Cursor = Cursors.WaitCursor
        LoadB2BFromGrid(TDBGridB2B.Bookmark, pb2b)
        Dim frmb2b As New GUIDta.frmPartnerB2B(pb2b)

        If frmb2b.ShowDialog() = DialogResult.OK Then
            FillRowB2B(TDBGridB2B.Bookmark, pb2b)
            TDBGridB2B.Refresh()
            Modify = True
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub TDBGridB2B_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TDBGridB2B.DoubleClick
        If Me.cmdEditB2B.Enabled Then cmdEditB2B.PerformClick()
    End Sub

    ''' <summary>
    ''' Rebuilds a link from a row, taking both company codes and the partner code from the partner;
    ''' the credit column is not read.
    ''' </summary>
    Private Sub LoadB2BFromGrid(ByVal i As Integer, ByVal pB2B As GDta.GPartnerB2B)
        pB2B.Partner_CompanyCode.Value = partner.CompanyCode.Value
        pB2B.Partner_Code.Value = partner.Code.Value
        pB2B.ContracCustomer_CompanyCode.Value = partner.CompanyCode.Value

        pB2B.ContractCustomer_Code.Value = XB2B.Value(i, CB2B_CC)
        pB2B.TicketSellerID.Value = XB2B.Value(i, CB2B_SELLER)

    End Sub

    ''' <summary>
    ''' Inverse of FillRowContract. Cell values go back through VB implicit conversion into the enum
    ''' and typed fields; the progress column is not read, and the contract company is always the
    ''' partner company.
    ''' </summary>
    Private Sub LoadContractFromGrid(ByVal i As Integer, ByVal pc As GDta.GPartnerContract)
        pc.Partner_CompanyCode.Value = partner.CompanyCode.Value
        pc.Partner_Code.Value = partner.Code.Value

        pc.Contract_CompanyCode.Value = partner.CompanyCode.Value
        pc.Contract_Code.Value = XContract.Value(i, CWC_CODE)
        pc.ClientID.Value = XContract.Value(i, CWC_CLIENTID)
        pc.Login.Value = XContract.Value(i, CWC_LOGIN)
        pc.Password.Value = XContract.Value(i, CWC_PWD)
        pc.LastPublishDate.Value = XContract.Value(i, CWC_LPUBDAT)
        pc.LastPublishState = XContract.Value(i, CWC_LPUBSTATE)
        pc.PublishType = XContract.Value(i, CWC_TYPE)
        pc.DepotAllowed.Value = XContract.Value(i, CWC_DEPOT)
        pc.FavouriteDomain = XContract.Value(i, CWC_DOMAIN)
    End Sub

    ''' <summary>
    ''' Publishes each selected contract row. For the G370 control type the cash desk configuration
    ''' is checked first and a failure stops here. The publisher events update the row named by
    ''' publishCurrentRow, so both loops below use that field as their loop variable.
    ''' </summary>
    Private Sub cmdPublish_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPublish.Click
        Dim SelectedContract As New GDta.GPartnerContract

        If GGlobal.DTAConfig.ACType = GDta.GDeclaration.EControlType.EG370 Then
            If Not GGDta.ControlCashDesk(partner.CompanyCode, partner.Code) Then
                GUI.GErrorMessage.DisplaySingleMessage(GetMessage(EfrmPartner.EBadConfig))
                Exit Sub
            End If
        End If

        Me.Cursor = Cursors.WaitCursor
        Me.publisher = GDta.GPublisherBase.CreateDTAPublisher(GGlobal.DTAVersion, GGlobal.DTAConfig)

        ' The partner's log is started and given a table header before any contract line.
        GDta.GDTAPublisher.DTAPublisher.LogMakerInit(partner.Code.Value)
        GDta.GDTAPublisher.DTAPublisher.AddTableHead(partner)

        nbErrors = 0
        nbWarnings = 0

        ' Clears the progress cells of the visible rows left from a previous run.
        For publishCurrentRow = 0 To TDBGridContract.VisibleRows - 1
            UpdatePublishStatus("")
        Next

        ' SelBookmarks holds the rows picked by navigation or Ctrl+A. SelectedContract is reused,
        ' since LoadContractFromGrid overwrites every mapped field.
        For Each publishCurrentRow In MyListContract.SelBookmarks
            LoadContractFromGrid(publishCurrentRow, SelectedContract)
            ' A contract with a favourite domain above 0 is checked first, and any negative result
            ' skips it: -2 shows the mismatch with the returned detail, -3 shows it alone, and
            ' other negative values skip silently.
            If SelectedContract.FavouriteDomain > 0 Then
                Dim msg As String = String.Empty
                Dim domainCheck As Integer = TestDomain(SelectedContract.FavouriteDomain, SelectedContract.Contract_Code.Value, msg)
                If domainCheck < 0 Then
                    If domainCheck = -2 Then
                        Dim msgErr As String = GetMessage(EfrmPartner.EDomainMismatch) & msg
                        Dim caption As String = GetMessage(EfrmPartner.EPublishingCatalog) & " " & SelectedContract.Contract_Code.Value
                        GUI.GMessageBox.Exclamation(msgErr, caption)
                    ElseIf domainCheck = -3 Then
                        Dim msgErr As String = GetMessage(EfrmPartner.EDomainMismatch)
                        Dim caption As String = GetMessage(EfrmPartner.EPublishingCatalog) & " " & SelectedContract.Contract_Code.Value
                        GUI.GMessageBox.Exclamation(msgErr, caption)
                    End If
                    Continue For
                End If
            End If
            GDta.GDTAPublisher.DTAPublisher.AddContractLine(SelectedContract)

            GDta.GDTAPublisher.DTAPublisher.AddLine(GGlobal.GUIGUIGlobal_definst.GU.Translator.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EMMGPUBLISH))

            UpdatePublishStatus(GetMessage(EfrmPartner.EInitPublisher))

            ' Publishes with the selected cash desk code. A failure comes through ErrorEvent,
            ' which writes the KO status, so the done status is written only on success.
            Dim ok As Boolean = publisher.Publish(GcmbCashDeskCode.GetSelectedCode(), SelectedContract)

            GDta.GDTAPublisher.DTAPublisher.AddLineResult(ok)

            If ok Then UpdatePublishStatus(GetMessage(EfrmPartner.EPublishDone))

            ' The contract object is written back into its row after publishing, so any state the
            ' publisher left in it shows in the grid.
            FillRowContract(publishCurrentRow, SelectedContract)
        Next

        Me.Cursor = Cursors.Default

        GDta.GDTAPublisher.DTAPublisher.LogMakerDispose()

        ' Refreshes the log button, which depends on the log file just written.
        UpdateContext()

        If nbErrors > 0 Then
            MsgBox(GetMessage(EfrmPartner.EPublishingErrors) & vbNewLine & GetMessage(EfrmPartner.EConsultLogForDetails), MsgBoxStyle.Critical, GetMessage(EfrmPartner.ETaskFinished))
        ElseIf nbWarnings > 0 Then
            MsgBox(GetMessage(EfrmPartner.EPublishingWarnings) & vbNewLine & GetMessage(EfrmPartner.EConsultLogForDetails), MsgBoxStyle.Exclamation, GetMessage(EfrmPartner.ETaskFinished))
        End If
    End Sub

    ''' <summary>
    ''' Row whose progress cell the publish status methods write; the loops in cmdPublish_Click set
    ''' it.
    ''' </summary>
    Private publishCurrentRow As Integer
    ''' <summary>
    ''' Step counters for the percentage: BeforePublishing sets the total and resets the count, each
    ''' PublishingStep adds one.
    ''' </summary>
    Private publishStep As Long
    Private publishMaxStep As Long
    Private Sub publisher_BeforePublishingStep() Handles publisher.PublishingStep
        publishStep += 1
        UpdatePublishProgress()
    End Sub
    ''' <summary>
    ''' Shows a spinner and an integer percentage in the current row. The spinner turns only when
    ''' publishStep is even, so repeated micro steps at an even step keep turning it. With 8 steps
    ''' and publishStep 3, 100 * 3 \ 8 = 37, shown after the spinner as 37%; publishMaxStep must be
    ''' nonzero for this division.
    ''' </summary>
    Private Sub UpdatePublishProgress()
        Static progChar As String = "|"
        If publishStep Mod 2 = 0 Then
            Select Case progChar
                Case "|" : progChar = "/"
                Case "/" : progChar = "-"
                Case "-" : progChar = "\"
                Case "\" : progChar = "|"
            End Select
        End If
        UpdatePublishStatus(progChar & "   " & (100 * publishStep \ publishMaxStep) & "%")
        TDBGridContract.Refresh()
    End Sub

    ''' <summary>
    ''' Writes a text into the progress cell of publishCurrentRow and redraws the grid.
    ''' </summary>
    Private Sub UpdatePublishStatus(ByVal msg As String)
        XContract.Value(publishCurrentRow, CWC_PROGRESS) = msg
        TDBGridContract.Refresh()
    End Sub

    Private Sub publisher_AfterAllSteps() Handles publisher.AfterAllSteps
        UpdatePublishStatus(GetMessage(EfrmPartner.EWritingCatalog))
    End Sub

    ''' <summary>
    ''' Every error is logged. An error level also marks the row with the KO text from message
    ''' library 1 and is counted, a warning is only counted, and other levels are only logged.
    ''' </summary>
    Private Sub publisher_ErrorEvent(ByVal err As GBasic.GError) Handles publisher.ErrorEvent
        GDta.GDTAPublisher.DTAPublisher.AddErrorLine(err)

        Select Case err.Level
            Case GBasic.GDeclaration.EErrorLevel.EError
                UpdatePublishStatus(GDta.GGDta.MMessage.FindMessage(1, GDta.GDeclaration.ELastPublishState.EKO))
                nbErrors += 1
            Case GBasic.GDeclaration.EErrorLevel.EWarning
                nbWarnings += 1
        End Select
    End Sub

    ''' <summary>
    ''' Publisher messages are appended to the partner log.
    ''' </summary>
    Private Sub publisher_MessageEvent(ByVal message As String) Handles publisher.MessageEvent
        GDta.GDTAPublisher.DTAPublisher.AddLine(message)
    End Sub

    ''' <summary>
    ''' Starts the percentage at 0 out of nbStep.
    ''' </summary>
    Private Sub publisher_BeforeCatalogueCalculation(ByVal nbStep As Long) Handles publisher.BeforePublishing
        publishStep = 0
        publishMaxStep = nbStep
        UpdatePublishProgress()
    End Sub

    ''' <summary>
    ''' Each row change adds the current bookmark to the selection while it is smaller than
    ''' RowCount, so moving through rows builds the publish list.
    ''' </summary>
    Private Sub TDBGridContract_RowColChange(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.RowColChangeEventArgs) Handles TDBGridContract.RowColChange
        If MyListContract.SelBookmarks.Count < MyListContract.RowCount Then
            MyListContract.SelBookmarks.Add(TDBGridContract.Bookmark, Nothing, Nothing, Nothing)
        End If
        UpdateContext()
    End Sub

    Private Sub TDBGridContract_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TDBGridContract.KeyDown
        Dim Key As Short
        Key = e.KeyCode
        ' KeyData \ &H10000 keeps only the modifier bits, and 2 is Control alone (&H20000), so
        ' Ctrl+A matches while Ctrl+Shift+A gives 3 and does not. RowCount is set first so the
        ' selection covers all nbContract rows.
        If e.KeyData \ &H10000 = 2 And Key = System.Windows.Forms.Keys.A And TDBGridContract.VisibleRows > 0 Then
            MyListContract.RowCount = nbContract
            MyListContract.SelectAllRows()
        End If
    End Sub

    Private Sub cmdShowLog_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdShowLog.Click
        GBasicCS.Tool.ShowTextFileInBrowser(GDta.GDTAPublisher.DTAPublisher.GetFilePath(partner.Code.Value))
    End Sub

    ''' <summary>
    ''' Rows whose state equals EKO are drawn red, all others black.
    ''' </summary>
    Private Sub TDBGridContract_FetchRowStyle(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FetchRowStyleEventArgs) Handles TDBGridContract.FetchRowStyle
        If CInt(XContract.Value(e.Row, CWC_LPUBSTATE)) = CInt(GDta.GDeclaration.ELastPublishState.EKO) Then
            e.CellStyle.ForeColor = System.Drawing.Color.Red
        Else
            e.CellStyle.ForeColor = System.Drawing.Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Loads each grid on the first visit to its tab. For a new partner nothing is read, but the
    ''' flag is still set so rows added there are saved by cmdOK_Click.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedTab Is TabPage2 Then 'catalogue
            If Not tabLoadedContract Then
                If Not GCreate Then
                    Me.Cursor = Cursors.WaitCursor
                    LoadGridContract()
                    UpdateContext()
                    Me.Cursor = Cursors.Default
                End If
                tabLoadedContract = True
            End If
        ElseIf TabControl1.SelectedTab Is TabPage3 Then 'B2B
            If Not tabLoadedB2B Then
                If Not GCreate Then
                    Me.Cursor = Cursors.WaitCursor
                    LoadGridB2B()
                    UpdateContext()
                    Me.Cursor = Cursors.Default
                End If
                tabLoadedB2B = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Micro steps redraw the progress without advancing the step count.
    ''' </summary>
    Private Sub publisher_UpdatePublishProgress() Handles publisher.PublishingMicroStep
        UpdatePublishProgress()
    End Sub

    ''' <summary>
    ''' Writes the link rows to b2b.txt and opens it. The first column is the displayed label text,
    ''' code and name, padded with spaces and cut to 40 characters, followed by six spaces and the
    ''' seller id.
    ''' </summary>
    Private Sub cmdPrintB2B_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrintB2B.Click
        Me.Cursor = Cursors.WaitCursor

        Dim Logger As New GBasic.GLogFile
        Logger.Init(GBasicGBGlobal_definst.GB.GLocalPath & "\Log\DTA\b2b.txt")
        Logger.Reset()

        Logger.Log(GGlobal.UI.GetPluralObjectTypeName(GDeclaration.EObjectType.EPartnerB2B) & " " & partner.Code.Value & "-" & partner.Label.Value, False, True)
        Logger.Log("------------------------------------------------", False, True)
        Logger.Log("", False, True)

        For l As Integer = 0 To nbB2B - 1
            Logger.Log(Strings.Left(TDBGridB2B.Columns(CB2B_CCLABEL).CellText(l).ToString() & New String(" "c, 40), 40) & "      " & CStr(XB2B.Value(l, CB2B_SELLER)), False, True)
        Next

        Try
            GBasicCS.Tool.ShowTextFileInBrowser(GBasicGBGlobal_definst.GB.GLocalPath & "\Log\DTA\b2b.txt")
        Catch ex As Exception
            MsgBox(ex.ToString(), MsgBoxStyle.Exclamation)
        End Try

        Me.Cursor = Cursors.Default

        Logger.CloseLog()
    End Sub

    ''' <summary>
    ''' Exports the current contract's catalogue and contractor data to two files named from the
    ''' chosen file: K1.xml gives K1_catalog.xml and K1_contractor.xml, and no file of the chosen
    ''' name is written. DoEvents lets the dialog close and repaint before the wait cursor shows.
    ''' </summary>
    Private Sub cmdSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveAs.Click

        Try
            Dim pc As New GDta.GPartnerContract
            Dim catalogue As New GDta.GTicketCatalogue
            Dim contractor As New GDta.GContractor
            Dim dlg As New SaveFileDialog
            LoadContractFromGrid(TDBGridContract.Bookmark, pc)
            With dlg
                .DefaultExt = "xml"
                .FileName = pc.Contract_Code.Value & ".xml"
                .Filter = "Xml files (*.xml)|*.xml"
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    Application.DoEvents()
                    Me.Cursor = Cursors.WaitCursor
                    If Not pc.GetTicketCatalogue(catalogue, contractor) Then
                        Me.Cursor = Cursors.Default
                        GUI.GErrorMessage.Display(GBasicGBGlobal_definst.GB.Error, True, "", "", Nothing)
                        Exit Sub
                    End If
                    Me.Cursor = Cursors.Default


                    Dim WriteToCat As System.IO.StreamWriter = System.IO.File.CreateText(.FileName.Replace(".xml", "_catalog.xml"))
                    WriteToCat.WriteLine(catalogue.Catalogue.Value)
                    WriteToCat.Flush()
                    WriteToCat.Close()

                    Dim WriteToPar As System.IO.StreamWriter = System.IO.File.CreateText(.FileName.Replace(".xml", "_contractor.xml"))
                    WriteToPar.WriteLine(contractor.Contractor.Value)
                    WriteToPar.Flush()
                    WriteToPar.Close()


                End If
            End With
        Catch ex As Exception
            MsgBox(ex.ToString(), MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Credential edits mark both the form and the credentials as modified, so cmdOK_Click rewrites
    ''' the stored record.
    ''' </summary>
    Private Sub txtUrl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUrl.TextChanged
        Me.Modify = True
        Me.OCC_Modified = True
        UpdateContext()
    End Sub

    Private Sub txtClientName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtClientName.TextChanged
        Me.Modify = True
        Me.OCC_Modified = True
        UpdateContext()
    End Sub
    Private Sub txtUserName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserName.TextChanged
        Me.Modify = True
        Me.OCC_Modified = True
        UpdateContext()
    End Sub
    Private Sub txtPassword_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged
        Me.Modify = True
        Me.OCC_Modified = True
        UpdateContext()
    End Sub

    ''' <summary>
    ''' Aligns the service's points of sale with this company: finds the contractor, lists its sales
    ''' channels, creates a point of sale for each channel without one and fixes this contractor's
    ''' entries in existing ones. Failed saves are shown and logged to ErrorPOS.txt; nbPosUpdate
    ''' counts created points and changed entries, including those whose save failed.
    ''' </summary>
    Private Sub cmdUpdatePointOfSale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdatePointOfSale.Click
        Dim wsC As ConfigurationService.ConfigurationService = Me.GetConfService
        Dim log As New GBasic.GLogFile
        log.Init(GBasicGBGlobal_definst.GB.GLocalPath & "\Log\DTA\ErrorPOS.txt")
        log.Reset()
        ' GetContractor shows its own error and returns Nothing unless exactly one contractor
        ' matches; then only the log is closed.
        Dim contractor As ConfigurationService.Contractor = Me.GetContractor
        If contractor IsNot Nothing Then
            Dim nbPosUpdate As Integer = 0
            Me.Cursor = Cursors.WaitCursor
            Try
                Dim saleChannels() As ConfigurationService.SalesChannel = wsC.GetContractorSalesChannels(contractor.Id)
                If saleChannels Is Nothing OrElse saleChannels.Length = 0 Then
                    Me.Cursor = Cursors.Default
                    MessageBox.Show(GetMessage(EfrmPartner.errNoSaleChannelFoundForThisContractor), Me.cmdUpdatePointOfSale.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    log.CloseLog()
                    Exit Sub
                End If

                ' These keep the last cash desk data found and carry over between channels; they
                ' are copied into a map entry only when GetCashDeskData returns True.
                Dim externalId, privateKey As String
                externalId = String.Empty
                privateKey = String.Empty

                For Each sl As ConfigurationService.SalesChannel In saleChannels
                    Dim pos_criteria As New ConfigurationService.PointOfSaleSearchCriteria
                    pos_criteria.SalesChannelId = sl.Id
                    Dim poss() As ConfigurationService.PointOfSale

                    ' A channel whose point-of-sale query throws is skipped.
                    Try
                        poss = wsC.GetPointOfSalesOfSalesChannel(pos_criteria)
                    Catch ex As Exception
                        'Pas de poste pour se channel
                        Continue For
                    End Try


                    ' A new point of sale gets one map entry for this contractor with the cash
                    ' desk number; with companyUseOCC it also gets the external id and private key
                    ' when those are found.
                    If poss Is Nothing OrElse poss.Length = 0 Then
                        'no pos found for this channel, we create it
                        Dim newPos As New ConfigurationService.PointOfSale
                        newPos.SalesChannelId = sl.Id
                        Dim pos_map_item As New ConfigurationService.PosMapItem
                        pos_map_item.ContractorId = contractor.Id
                        If companyUseOCC Then
                            pos_map_item.CashDeskId = GetCashDeskNumber().ToString()
                            If GetCashDeskData(pos_map_item.CashDeskId, externalId, privateKey) Then
                                pos_map_item.ExternalId = externalId
                                pos_map_item.PrivateKey = privateKey
                            End If
                        Else
                            pos_map_item.CashDeskId = GetCashDeskNumber().ToString()
                        End If

                        newPos.ContractorPosMap = {pos_map_item}
                        nbPosUpdate += 1
                        Try
                            wsC.SavePointOfSale(newPos)
                        Catch ex As Exception
                            MsgBox("POS Update Failed for Sale Channel: " & sl.ShortName)
                            log.Log("POS Update Failed for Sale Channel: " & sl.ShortName, True, True)
                        End Try

                    Else
                        'Need to check if external id (ref : region/workstation given by OCC) is set and exist for cash dest id
                        For Each pos As ConfigurationService.PointOfSale In poss
                            Dim shouldSave As Boolean = False
                            ' Only entries of this contractor change. With companyUseOCC the
                            ' external id and key are refreshed whenever found; otherwise a cash
                            ' desk id that does not parse as an integer is replaced by the cash
                            ' desk number. The point of sale is saved only when an entry changed.
                            If pos.ContractorPosMap IsNot Nothing AndAlso pos.ContractorPosMap.Length <> 0 Then
                                For Each contractorMap As ConfigurationService.PosMapItem In pos.ContractorPosMap
                                    If contractorMap.ContractorId = contractor.Id Then
                                        If companyUseOCC Then
                                            If GetCashDeskData(contractorMap.CashDeskId, externalId, privateKey) Then
                                                contractorMap.ExternalId = externalId
                                                contractorMap.PrivateKey = privateKey
                                                shouldSave = True
                                                nbPosUpdate += 1
                                            End If
                                        Else
                                            Dim tr As Integer
                                            If Not Integer.TryParse(contractorMap.CashDeskId, tr) Then
                                                contractorMap.CashDeskId = GetCashDeskNumber().ToString()
                                                shouldSave = True
                                                nbPosUpdate += 1
                                            End If
                                        End If
                                    End If
                                Next

                                If shouldSave Then
                                    Try
                                        wsC.SavePointOfSale(pos)
                                    Catch ex As Exception
                                        MsgBox("POS Update Failed for Sale Channel: " & sl.ShortName)
                                        log.Log("POS Update Failed for Sale Channel: " & sl.ShortName, True, True)
                                    End Try
                                End If
                            End If
                        Next
                    End If
                Next

            Catch ex As Exception
                ' Any other exception, such as from listing the channels, stops the update after
                ' its message is shown and logged.
                Me.Cursor = Cursors.Default
                MessageBox.Show(ex.Message, Me.cmdUpdatePointOfSale.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                log.Log(ex.Message, True, True)
                log.CloseLog()
                Exit Sub
            End Try

            Me.Cursor = Cursors.Default
            ' The success text shows the count of created points and changed entries.
            MessageBox.Show(GetMessage(EfrmPartner.msgUpdatePosSuccess) & " " & nbPosUpdate, Me.cmdUpdatePointOfSale.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            log.CloseLog()
        Else
            log.CloseLog()
        End If
    End Sub

    ''' <summary>
    ''' Uploads every cash desk public key of the configured region in batches of 50, so 120 keys go
    ''' as 50, 50 and 20; an exception stops the upload after the batches already sent. Each
    ''' external id is region and workstation joined by "-", the same form GetCashDeskData builds.
    ''' </summary>
    Private Sub cmdSavePublicKeyList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSavePublicKeyList.Click
        Me.Cursor = Cursors.WaitCursor
        Dim publicKeys() As GOccKey = GOccKey.GetAllKeys(GSDControlGSDGlobal_definst.GGSDC.CommonConfig.RegionId, OccKeyType.ECashDeskKey)
        ' With no key the success text is shown with 0 and a warning icon, and the service is not
        ' called.
        If publicKeys.Length = 0 Then
            Me.Cursor = Cursors.Default
            MessageBox.Show(GetMessage(EfrmPartner.msgSavePublicKeySuccess) & " " & 0, Me.cmdSavePublicKeyList.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim wsC As ConfigurationService.ConfigurationService = Me.GetConfService
        Try
            Dim keyList As New List(Of ConfigurationService.KeyListElement)
            For Each key As GOccKey In publicKeys
                Dim k As New ConfigurationService.KeyListElement
                k.PublicKey = key.PKey
                k.ExternalId = key.RegionId & "-" & key.WorkstationId
                keyList.Add(k)
                If keyList.Count >= 50 Then
                    wsC.SavePublicKeyList(keyList.ToArray)
                    keyList = New List(Of ConfigurationService.KeyListElement)
                End If
            Next
            If keyList.Count > 0 Then
                wsC.SavePublicKeyList(keyList.ToArray)
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message, Me.cmdSavePublicKeyList.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        Me.Cursor = Cursors.Default
        MessageBox.Show(GetMessage(EfrmPartner.msgSavePublicKeySuccess) & " " & publicKeys.Length, Me.cmdSavePublicKeyList.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Builds a new service proxy from the current text boxes on every call, so unsaved edits are
    ''' used; the timeout is 60000 ms, 60 seconds.
    ''' </summary>
    Private Function GetConfService() As ConfigurationService.ConfigurationService
        Dim auth As New ConfigurationService.AuthenticationHeader
        auth.ClientName = Me.txtClientName.Text
        auth.UserName = Me.txtUserName.Text
        auth.Password = Me.txtPassword.Text
        Dim wsC As New ConfigurationService.ConfigurationService
        wsC.Url = Me.txtUrl.Text
        wsC.AuthenticationHeaderValue = auth
        wsC.Timeout = 60000
        Return wsC
    End Function


    ''' <summary>
    ''' Finds the contractor whose external id is the company code. Exactly one match is needed:
    ''' none or several show the not-found text, with the count for several, and return Nothing, as
    ''' does any exception.
    ''' </summary>
    Private Function GetContractor() As ConfigurationService.Contractor
        Dim searchCrit As New ConfigurationService.ContractorSearchCriteria
        searchCrit.ExternalId = UI.Company.Code.Value

        Try
            'Contractor
            Dim contractors() As ConfigurationService.Contractor = Me.GetConfService.GetContractors(searchCrit)
            If contractors Is Nothing OrElse contractors.Length = 0 Then

                MessageBox.Show(GetMessage(EfrmPartner.errContractorNotFound), Me.cmdUpdatePointOfSale.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)

                Return Nothing
            ElseIf contractors.Length > 1 Then

                MessageBox.Show(GetMessage(EfrmPartner.errContractorNotFound) & " (nb=" & contractors.Length & ")", Me.cmdUpdatePointOfSale.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)

                Return Nothing
            Else
                Return contractors(0)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.cmdUpdatePointOfSale.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Finds the OCC cash desk for the company and cash desk id, then its private key for the
    ''' region. externalId is set only on success, as region and workstation joined by "-", so
    ''' region 3 and workstation 12 give 3-12; privateKey is assigned before it is checked. Each
    ''' failure is traced and returns False.
    ''' </summary>
    Private Function GetCashDeskData(ByVal CashDeskId As String, ByRef externalId As String, ByRef privateKey As String) As Boolean
        Dim cashDesk As GOccCashDesk = GOccCashDesk.FindByG7Code(GGlobal.UI.Company.Code.Value, CashDeskId)
        If cashDesk Is Nothing Then
            GGlobal.Trace.Print(1, "Update POS: Occ cash desk not found - CashDesk=<{0}>", CashDeskId)
            Return False
        End If
        privateKey = GOccKey.GetKeyValue(GSDControlGSDGlobal_definst.GGSDC.CommonConfig.RegionId, cashDesk.WorkstationId, OccKeyType.ECashDeskPrivateKey)
        If String.IsNullOrEmpty(privateKey) Then
            GGlobal.Trace.Print(1, "Update POS: Occ private key not found - CashDesk:<{0}>", CashDeskId)
            Return False
        End If
        externalId = GSDControlGSDGlobal_definst.GGSDC.CommonConfig.RegionId.ToString & "-" & cashDesk.WorkstationId.ToString
        Return True
    End Function

    ''' <summary>
    ''' For the G370 control type returns the ticket seller id of the first web cash desk whose id
    ''' is -1; otherwise the cash desk combo text as a number. Both paths fall back to 63.
    ''' </summary>
    Private Function GetCashDeskNumber() As Integer
        If GGlobal.DTAConfig.ACType = GDta.GDeclaration.EControlType.EG370 Then
            Dim g370 As G370Config = CType(GGlobal.DTAConfig, G370Config)
            If g370.WebCashDesks IsNot Nothing AndAlso g370.WebCashDesks.Count > 0 Then
                For Each d As G370WebCashDesk In g370.WebCashDesks
                    If d.CashDeskId = -1 Then
                        Return d.TicketSellerId.Value
                    End If
                Next
            End If
            Return 63
        Else
            Dim cashDeskNumber As Integer
            If Integer.TryParse(Me.GcmbCashDeskCode.Text, cashDeskNumber) Then
                Return cashDeskNumber
            Else
                Return 63
            End If
        End If
    End Function

    ''' <summary>
    ''' Tests in two stages: the service description must be reachable, then an authenticated
    ''' GetVersion call must succeed; the first failure shows its message and stops.
    ''' </summary>
    Private Sub cmdConnectionTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConnectionTest.Click
        If Not TestUrl(Me.txtUrl.Text) Then

            MessageBox.Show(GetMessage(EfrmPartner.errInvalidUrl), Me.cmdConnectionTest.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Exit Sub
        End If

        Dim companyCode As String = Nothing
        Dim version As String = Nothing
        Dim wsdlModifiedOn As String = Nothing
        Dim wsdlSupportUntil As Date = Date.MinValue
        Try
            Me.GetConfService.GetVersion(companyCode, version, wsdlModifiedOn, wsdlSupportUntil)

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.cmdConnectionTest.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        MessageBox.Show(GetMessage(EfrmPartner.msgTestConnectionSuccess), Me.cmdConnectionTest.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Appends ?WSDL to the address and requests it with a 20 second timeout. Only status 200
    ''' returns True; HttpWebRequest raises WebException for error statuses, and that or any other
    ''' exception returns False.
    ''' </summary>
    Private Function TestUrl(ByVal url As String) As Boolean
        url &= "?WSDL"
        Try
            Dim wReq As HttpWebRequest = DirectCast(WebRequest.Create(url), HttpWebRequest)
            wReq.Timeout = 20000
            Using wRes As HttpWebResponse = DirectCast(wReq.GetResponse, HttpWebResponse)
                Return wRes.StatusCode = HttpStatusCode.OK
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function


    ' The current sort order.
    Private colSortOrder(CB2B_NBCOL) As Boolean

    ' Sort the array.
    Public Sub Sort(ByVal colToSort As Integer, ByVal ascending As Boolean)

        ' Sorts link rows by one column by rebuilding the array. Keys are that column's cell text;
        ' for the label, seller and credit columns the customer code is appended after "##"
        ' because SortedList.Add throws on duplicate keys. The label column holds the code, so
        ' sorting it orders rows by code just like the CC column.
        Dim pb2bs As New SortedList(Of String, GDta.GPartnerB2B)
        Dim pb2b As GDta.GPartnerB2B

        Dim rowCount As Integer = nbB2B
        For l As Integer = 0 To rowCount - 1
            pb2b = New GDta.GPartnerB2B
            LoadB2BFromGrid(l, pb2b)
            Dim k As String
            k = CStr(XB2B.Value(l, colToSort))
            ' Keys compare as strings, so seller 10 sorts before seller 9, and for the credit
            ' column False##K2 sorts before True##K1.
            If colToSort = CB2B_ONCREDIT Or colToSort = CB2B_CCLABEL Or colToSort = CB2B_SELLER Then
                k &= "##" & CStr(XB2B.Value(l, CB2B_CC))
            End If
            pb2bs.Add(k, pb2b)
        Next
        'redim
        XB2B = New GUI.GXArray
        XB2B.Redim(0, rowCount - 1, 0, CB2B_NBCOL - 1)

        ' Ascending fills rows from 0 upward; descending fills from the last row down, so with 3
        ' rows the first key lands in row 2.
        Dim b As Integer
        If ascending Then
            b = 0
        Else
            b = rowCount - 1
        End If
        For Each k As String In pb2bs.Keys
            XB2B.Value(b, CB2B_CC) = pb2bs(k).ContractCustomer_Code.Value
            XB2B.Value(b, CB2B_CCLABEL) = pb2bs(k).ContractCustomer_Code.Value
            XB2B.Value(b, CB2B_SELLER) = pb2bs(k).TicketSellerID.Value
            ' The credit cell is looked up again in B2Bs, since LoadB2BFromGrid does not read it.
            If B2Bs IsNot Nothing Then XB2B.Value(b, CB2B_ONCREDIT) = B2Bs(pb2bs(k).ContractCustomer_Code.Value).TermPaymentForInternet.Value

            If ascending Then
                b += 1
            Else
                b -= 1
            End If
        Next
        ' The new array replaces the one the grid was bound to, so it is bound again before the
        ' refresh.
        XB2B.BindToGrid(Me.TDBGridB2B)
        Me.TDBGridB2B.Refresh()
    End Sub

    ''' <summary>
    ''' colSortOrder starts False for each column, so the first click on a header sorts ascending
    ''' and each further click reverses it.
    ''' </summary>
    Private Sub TDBGridB2B_HeadClick(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColEventArgs) Handles TDBGridB2B.HeadClick
        ' Set the sort order for this column.
        colSortOrder(e.ColIndex) = Not colSortOrder(e.ColIndex)

        ' Sort.
        Me.Sort(e.ColIndex, colSortOrder(e.ColIndex))
    End Sub

End Class

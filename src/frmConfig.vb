' Edits the company configuration held in GGlobal.DTAConfig. It covers the control type with its
' 370 web cash desks or HS2 connection, payment and more-info codes, publish warnings, the sale
' time limit, supported languages and manufacturers, and the background picture. Load fills every
' list and combo, copies the current configuration into the controls, then clears Modify so that
' the filling does not count as an edit. Change handlers raise Modify, and several also call
' UpdateContext, which enables OK only while the entries validate and shows or hides the 370, HS2
' and manufacturer tabs. On OK with Modify set, a new configuration object of the chosen type is
' built from the controls, replaces GGlobal.DTAConfig and is saved with Update(True); the picture
' path is saved only if that save succeeds.
Imports Microsoft.VisualBasic.Compatibility

Friend Class frmConfig
    Inherits System.Windows.Forms.Form

    Private AllowUpd As Boolean 'True si l'utilisateur a la possibilité de modifier la fiche
    Private Modify As Boolean 'True si au moins un champ de la fiche a été modifié par l'utilisateur
    ''' <summary>
    ''' Raised when the control type, the selected languages or the selected manufacturers change.
    ''' On OK it triggers an information message if any partner contract has already been published.
    ''' Load resets it to False after filling the controls.
    ''' </summary>
    Private NewPublishingRequired As Boolean

    ''' <summary>
    ''' Each value is passed by GetMessage as the second argument of FindMessage, so the numbers
    ''' must stay in step with the stored messages rather than be renumbered.
    ''' </summary>
    Private Enum EfrmConfig 'définit toutes les constantes, qui identifient les messages
        ETitle = 0
        ElblACWebCashDeskList = 1
        ETabHS2 = 2
        EcmdSearch = 3
        ElblLogo = 4
        EPicture = 5
        ElblPaymentType = 6
        ETabPageSale = 7
        ElblWS370 = 8
        ElblB2CPaymentMoreInfoCode = 9
        ElblControlType = 10
        ETabGen = 11
        ETab370 = 12
        ElblWarnings = 13
        ETabPublish = 14
        ElblOrderPaymentType = 15
        ElblLanguageList = 16
        ElblSelectedLanguageList = 17
        ElblChipTypeList = 18
        ElblSelectedChipTypeList = 19
        ETabLanguage = 20
        ETabChipType = 21
        ECACDOMAIN = 22
        ECACDOMAINLABEL = 23
        ECACCLIENTID = 24
        EMsgChangeACSyst = 25
        EMsgBadConf = 26
        ElblHostName = 27
        ElblPortNumber = 28
        ElblSaleTimeLimit = 29
        ENewPublishingRequired = 30
        ETabPageManufacturer = 31
        ElblManufacturerList = 32
        ElblSelectedManufacturerList = 33
        ECACTICKSEID = 34
        ECACASHDESKID = 35
        ETabPagePayment = 36
        ElblPitAmountCash = 37
        ElblPITAmountCreditCard = 38
        ElblAdditionalPayment1 = 39
        ElblAdditionalPayment2 = 40
        ElblAddPayment1Attribute = 41
        ElblAddPayment2Attribute = 42
        ElblDayChange = 43
    End Enum

    ''' <summary>
    ''' Row-by-column array bound to WebCashDeskGrid, with columns 0 to NBCOL - 1. Grid row r
    ''' mirrors webCashDeskList item r + 1, so every add or delete must update both in step.
    ''' </summary>
    Private Xacwcd As New GUI.GXArray
    Private Const CACDOMAIN As Short = 0 'col du Grid ACWebCashDeskGrid
    Private Const CACDOMAINLABEL As Short = 1 'col du Grid ACWebCashDeskGrid
    Private Const CACCLIENTID As Short = 2 'col du Grid ACWebCashDeskGrid
    Private Const CACASHDESKID As Short = 3 'col du Grid ACWebCashDeskGrid
    Private Const CACTICKSEID As Short = 4 'col du Grid ACWebCashDeskGrid
    Private Const NBCOL As Short = 5 'nombre de colonnes du Grid
    ''' <summary>
    ''' HS2 issuer and receiver IDs. No control shows them; they are kept here between Load or
    ''' InitHS2Conf and OK, which writes them into the new GHS2Config.
    ''' </summary>
    Private issuer, receiver As Integer
    ''' <summary>
    ''' Stays False until the end of frmConfig_Load. This keeps cmbControlType_SelectedValueChanged
    ''' from prompting while Load sets the initial selection.
    ''' </summary>
    Private FormLoaded As Boolean


    ''' <summary>
    ''' True when Flexspace is among the company's supported chip types. It decides whether at least
    ''' one manufacturer is required and whether manufacturers are saved on OK.
    ''' </summary>
    Private IsFlexSpaceEnabled As Boolean
    ''' <summary>
    ''' Starts empty. LoadACWebCashDeskGrid replaces it with the 370 configuration's desks, and on
    ''' OK its contents are copied into the new G370Config.
    ''' </summary>
    Private webCashDeskList As New GDta.GCollectionG370WebCashDesk
    ''' <summary>
    ''' List entry for a language: keeps the enum value and shows its translated label, because
    ''' ListBox displays ToString.
    ''' </summary>
    Private Class LanguageItem
        Public Sub New(ByVal code As GData.GDeclaration.EListLanguage)
            _value = code
            _displayValue = GetLanguageLabel(code)
        End Sub
        Public Overrides Function ToString() As String
            Return _displayValue
        End Function

        Private Shared Function GetLanguageLabel(ByVal Language As GData.GDeclaration.EListLanguage) As String
            ' The label comes from FindMessage with the language code as the message number, so a
            ' language with no stored message shows whatever FindMessage returns for it.
            GetLanguageLabel = GGlobal.GDataGDGlobal_definst.GD.MMessage.FindMessage(67, CShort(Language))
        End Function

        Private _displayValue As String
        Private _value As GData.GDeclaration.EListLanguage

        Public ReadOnly Property Value() As GData.GDeclaration.EListLanguage
            Get
                Return _value
            End Get
        End Property
    End Class

    ''' <summary>
    ''' List entry for a manufacturer: keeps the code and label and shows them as a fixed-width code
    ''' column followed by the label.
    ''' </summary>
    Private Class ListItem
        Public Sub New(ByVal code As String, ByVal label As String)
            ' The code is first padded to two digits and then fitted into four characters. Code
            ' "7" gives "07", then "07  ", so the displayed text is "07  " plus the label.
            __displayValue = Formatlst(VB6.Format(code, "00"), label)
            __value = code : __label = label
        End Sub
        ''' <summary>
        ''' Linear search comparing the string codes of the entries. It assumes every item in the
        ''' list is a ListItem; any other item type makes DirectCast throw.
        ''' </summary>
        Public Shared Function IsItemExist(ByVal code As String,
                        ByVal list As ListBox) As Boolean
            IsItemExist = False
            For i As Integer = 0 To list.Items.Count - 1
                If DirectCast(list.Items.Item(i), ListItem).Value = code Then
                    IsItemExist = True : Exit For
                End If
            Next i
        End Function
        Public Overrides Function ToString() As String
            Return __displayValue
        End Function
        Public ReadOnly Property Value() As String
            Get
                Return __value
            End Get
        End Property
        Public ReadOnly Property Label() As GBasic.GBString
            Get
                Label = New GBasic.GBString(__label)
            End Get
        End Property
        Private Function Formatlst(ByRef code As String, ByRef Label As String) As String
            ' "!" with four "@" placeholders fills left to right, which pads a short code with
            ' trailing spaces. Left(…, 4) then cuts a longer code to four characters so the labels
            ' line up.
            Formatlst = Microsoft.VisualBasic.Left(VB6.Format(code, "!" & New String("@"c, 4)), 4) & Label
        End Function
        Private __displayValue As String, __label As String, __value As String
    End Class

    ''' <summary>
    ''' Keyed by the integer value of each manufacturer code placed in either list at load.
    ''' Dictionary.Add throws on a repeated key, which is why the second loop of
    ''' LoadlstManufacturerList skips codes already listed.
    ''' </summary>
    Private existingManufacturers As New Dictionary(Of Integer, ListItem)

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves only when Modify is True; otherwise the form just closes. The form also closes after a
    ''' failed save, since Close runs unconditionally.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Dim Update As Boolean = True
        If Modify Then

            ' The chosen type is read from the GItem code of the combo's selected item, not from
            ' its index.
            Dim selectedControlType As GDta.GDeclaration.EControlType = CType(CInt(DirectCast(cmbControlType.SelectedItem, GBasic.GItem).Code), GDta.GDeclaration.EControlType)

            'CONTROL CHANGE

            If NewPublishingRequired Then
                ' Only informs the user; the save goes on whatever the answer.
                If ExistPublished() Then MsgBox(GetMessage(frmConfig.EfrmConfig.ENewPublishingRequired), MsgBoxStyle.Information, Me.Text)
            End If
            ' Each branch builds a fresh configuration object for the company and assigns it to
            ' GGlobal.DTAConfig. Everything the dialog sets must therefore be written below,
            ' because the previous object's values are not carried over.
            Select Case selectedControlType
                Case GDta.GDeclaration.EControlType.Control370
                    GGlobal.DTAConfig = New GDta.G370Config(GGlobal.UI.Company.Code.Value)
                    With DirectCast(GGlobal.DTAConfig, GDta.G370Config)
                        .Url.Value = txtUrl.Text
                        ' The grid's desks, including ones added, edited or deleted in this
                        ' dialog, reach the configuration only here.
                        For Each wcd As GDta.G370WebCashDesk In webCashDeskList

                            .WebCashDesks.Add(wcd)
                        Next
                    End With

                Case GDta.GDeclaration.EControlType.ControlHS2
                    GGlobal.DTAConfig = New GDta.GHS2Config(GGlobal.UI.Company.Code.Value)
                    With DirectCast(GGlobal.DTAConfig, GDta.GHS2Config)

                        .HostName.Value = txtHostName.Text
                        ' CInt and CDate raise an exception on text they cannot convert, so these
                        ' lines depend on the HS2 fields holding a number and a time.
                        .PortNumber = CInt(txtPortNumber.Text)
                        .IssuerId = issuer
                        .ReceiverId = receiver
                        .DayChange.Value = CDate(mskDayChange.Text)
                    End With

                Case GDta.GDeclaration.EControlType.ControlNone
                    GGlobal.DTAConfig = New GDta.GConfig(GGlobal.UI.Company.Code.Value)

            End Select
            'COMMON
            With GGlobal.DTAConfig
                .B2CPaymentTypeCode.Value = GcmbB2CPaymentTypeCode.GetSelectedCode()
                .B2CPaymentTypeCompanyCode.Value = GcmbB2CPaymentTypeCode.GetSelectedSuffix()
                .B2CPaymentMoreInfoCode.Value = GcmbB2CPaymentMoreInfoCode.GetSelectedCode()
                .B2CPaymentMoreInfoCompanyCode.Value = GcmbB2CPaymentMoreInfoCode.GetSelectedSuffix()
                .OrderPaymentTypeCode.Value = Me.gcmbOrderPaymentTypeCode.GetSelectedCode()
                .OrderPaymentTypeCompanyCode.Value = Me.gcmbOrderPaymentTypeCode.GetSelectedSuffix()


                .PITCash.Value = gcmbPITCash.GetSelectedCode()
                .PITCreditCard.Value = gcmbPITCreditCard.GetSelectedCode()
                .AddPayment1.Value = gcmbAddPayment1.GetSelectedCode()
                .AddPayment2.Value = gcmbAddPayment2.GetSelectedCode()
                .AddPay1Attribute.Value = gcmbAddPaym1Attribute.GetSelectedCode()
                .AddPay2Attribute.Value = gcmbAddPay2Attribute.GetSelectedCode()
                .ACType = selectedControlType
                ' PublishWarning is rebuilt from zero as the sum of the checked warning codes.
                ' Load_chkWarningList tests each code with And, so checking codes 1 and 4 stores
                ' 5; on reload, 4 And 5 = 4 checks code 4, and 2 And 5 = 0 leaves code 2
                ' unchecked.
                .PublishWarning = 0
                For Each Message As GBasic.GMessage In chkWarningList.CheckedItems
                    .PublishWarning = GGlobal.DTAConfig.PublishWarning + Message.Code
                Next Message


                ' An empty or placeholder mask stores a null time. Otherwise only the hour and
                ' minute are kept, on today's date with zero seconds, so "14:30" becomes today at
                ' 14:30:00.
                If IsSaleTimeLimitEmpty() Then
                    .SaleTimeLimit.SetDateTimeNull()
                Else
                    Dim NewTime As Date = CDate(mskSaleTimeLimit.Text)
                    .SaleTimeLimit.Value = New DateTime(Now.Year, Now.Month, Now.Day, NewTime.Hour, NewTime.Minute, 0)
                End If
                'Supported language
                If Update Then
                    'recharge la liste de language
                    For I As Integer = 0 To Me.lstSelectedLanguageList.Items.Count - 1
                        Dim supportedLanguage As New GDta.GSupportedLanguage
                        supportedLanguage.CompanyCode.Value = GGlobal.DTAConfig.CompanyCode.Value
                        supportedLanguage.LanguageCode = CType(lstSelectedLanguageList.Items(I), LanguageItem).Value
                        GGlobal.DTAConfig.SupportedLanguages.Add(supportedLanguage)

                    Next I
                End If
                ' Manufacturers are added only when Flexspace is enabled; otherwise the new
                ' configuration receives none from this dialog.
                If Update And IsFlexSpaceEnabled Then
                    For I As Integer = 0 To Me.lstSelectedManufacturerList.Items.Count - 1
                        Dim supportedManufacturer As New GDta.GSupportedManufacturer
                        Dim manufacturerItem As ListItem = CType(Me.lstSelectedManufacturerList.Items(I), ListItem)
                        supportedManufacturer.CompanyCode.Value = GGlobal.DTAConfig.CompanyCode.Value
                        supportedManufacturer.ManufacturerCode.Value = manufacturerItem.Value
                        supportedManufacturer.ManufacturerLabel.Value = manufacturerItem.Label.Value
                        GGlobal.DTAConfig.SupportedManufacturers.Add(supportedManufacturer)
                    Next I
                End If
                ' Update now holds the save result, so the picture path is written only after the
                ' configuration is stored.
                Update = .Update(True)
            End With

            If Update Then
                Update = UpdateBackgroundImage()
            End If
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True as soon as any contract of any partner of the current company has a last
    ''' publish date, and False when none has been published.
    ''' </summary>
    Private Function ExistPublished() As Boolean
        For Each Partner As GDta.GPartner In GDta.GGDta.GetPartners(GGlobal.UI.Company.Code)
            For Each Contract As GDta.GPartnerContract In Partner.GetContracts
                If Not Contract.LastPublishDate.DateIsNull Then Return True
            Next Contract
        Next Partner
        Return False
    End Function

    ''' <summary>
    ''' Stores the picture path through GGlobal.Config and then in GGlobal.UI. For a non-admin
    ''' cashier it also reloads the main form's background. Returns False if the write fails, in
    ''' which case nothing else changes.
    ''' </summary>
    Private Function UpdateBackgroundImage() As Boolean
        UpdateBackgroundImage = True
        '0 - Enregistrer la variable dans la base de registre de windows
        If UpdateBackgroundImage Then UpdateBackgroundImage = GGlobal.Config.WriteString("Parameters", "Picture", mskLogo.Text)

        '0 - Assignation à la propriété du 'UI'
        If UpdateBackgroundImage Then
            ' The stored path is trimmed here, while the written value keeps any surrounding
            ' spaces.
            GGlobal.UI.PictureName = Trim(mskLogo.Text)

            'Restauration du backgroundImage
            If Not GGlobal.UI.Cashier.IsAdmin() Then
                If GGlobal.UI.PictureName <> "" Then
                    ' A missing or unreadable file clears the background instead of letting the
                    ' exception escape.
                    Try
                        frmMain.DefInstance.BackgroundImage = System.Drawing.Image.FromFile(GGlobal.UI.PictureName)
                    Catch
                        frmMain.DefInstance.BackgroundImage = Nothing
                    End Try
                Else
                    frmMain.DefInstance.BackgroundImage = Nothing
                End If
            End If


        End If

    End Function

    Private Sub cmdSearch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSearch.Click
        With Me.mskLogo
            Dim textString As String = .Text
            ' PicBrowser receives the current text and may change it; the result is written back,
            ' which fires mskLogo_TextChanged.
            Call GUI.GGUI.PicBrowser(textString)
            .Text = textString
        End With

    End Sub

    Private Sub frmConfig_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Without this right, UpdateContext keeps OK disabled and the logo controls locked.
        AllowUpd = GGlobal.UI.Cashier.Allow("SIEIUpdate")

        SSTab.SelectedIndex = 0

        ' The array must be bound and the grid styled before LoadACWebCashDeskGrid fills rows.
        InitAcWebCashDeskList()
        LoadACWebCashDeskGrid()

        ' All combos and lists are filled before the configuration values are selected below,
        ' because the SelectItemBy calls need their items.
        LoadGcmbB2CPaymentTypeCode()
        LoadGcmbB2CPaymentMoreInfoCode()
        LoadcmbControlType()
        Load_chkWarningList()
        LoadlstManufacturerList()
        LoadlstLanguageList()
        LoadMessage()

        ' Computed after the manufacturer lists are loaded but before UpdateContext, which uses it
        ' to decide whether a selected manufacturer is required.
        IsFlexSpaceEnabled = Array.IndexOf(Of GDevice.GDeclaration.EChipType)(GSDControl.GSupportedChipType.GetAll(GGlobal.UI.Company.Code.Value), GDevice.GDeclaration.EChipType.Flexspace) >= 0
        mskLogo.Text = GGlobal.UI.PictureName

        With GGlobal.DTAConfig
            GcmbB2CPaymentTypeCode.SelectItemByCodeAndSuffix(.B2CPaymentTypeCode.Value, .B2CPaymentTypeCompanyCode.Value)
            Me.gcmbOrderPaymentTypeCode.SelectItemByCodeAndSuffix(.OrderPaymentTypeCode.Value, .OrderPaymentTypeCompanyCode.Value)
            GcmbB2CPaymentMoreInfoCode.SelectItemByCodeAndSuffix(.B2CPaymentMoreInfoCode.Value, .B2CPaymentMoreInfoCompanyCode.Value)
            gcmbPITCash.SelectItemByCode(.PITCash.Value)
            gcmbPITCreditCard.SelectItemByCode(.PITCreditCard.Value)
            gcmbAddPayment1.SelectItemByCode(.AddPayment1.Value)
            gcmbAddPayment2.SelectItemByCode(.AddPayment2.Value)
            gcmbAddPaym1Attribute.SelectItemByCode(.AddPay1Attribute.Value)
            gcmbAddPay2Attribute.SelectItemByCode(.AddPay2Attribute.Value)
            ' Index 0 is always the ControlNone item. Index 1 is the single 370 or HS2 item that
            ' LoadcmbControlType adds for the current access control.
            cmbControlType.SelectedIndex = IIf(.ACType = GDta.GDeclaration.EControlType.ControlNone, 0, 1)
            If .SaleTimeLimit.DateTimeIsNull Then
                mskSaleTimeLimit.Text = GGlobal.GUIGUIGlobal_definst.GU.NOHOURMIN
            Else
                mskSaleTimeLimit.Text = .SaleTimeLimit.FormatString("hh:mm")
            End If
        End With
        ' Only the branch matching the stored type can cast GGlobal.DTAConfig to its concrete
        ' class.
        Select Case GGlobal.DTAConfig.ACType
            Case GDta.GDeclaration.EControlType.Control370
                With DirectCast(GGlobal.DTAConfig, GDta.G370Config)
                    txtUrl.Text = .Url.Value
                End With
            Case GDta.GDeclaration.EControlType.ControlHS2
                With DirectCast(GGlobal.DTAConfig, GDta.GHS2Config)
                    txtHostName.Text = .HostName.Value
                    txtPortNumber.Text = .PortNumber.ToString
                    issuer = .IssuerId
                    receiver = .ReceiverId
                    mskDayChange.Text = VB6.Format(.DayChange.Value, "hh:nn")
                End With
            Case GDta.GDeclaration.EControlType.ControlNone
        End Select


        ' Runs once so that the tab visibility and OK state match the loaded values.
        UpdateContext()
        ' Filling the controls above raises Change and TextChanged handlers that set these flags,
        ' so they are cleared last.
        Modify = False
        NewPublishingRequired = False
        FormLoaded = True
        ' The size the form has after loading becomes its smallest allowed size.
        MyBase.MinimumSize = Me.Size
    End Sub

    Private Sub LoadGcmbB2CPaymentTypeCode()
        'charge la combo avec les éléments de la table correspondante
        Dim Sql As String
        ' One query feeds six combos; each combo gets its own item list from a separate
        ' MakeItemList call rather than a shared one.
        Sql = "SELECT Code,CompanyCode,Label FROM PaymentType WHERE CompanyCode" & GGlobal.UI.Company.ConfigCodeToSQLEgal(True)
        Sql = Sql & " ORDER BY Code,CompanyCode"

        GcmbB2CPaymentTypeCode.SetItemList(GData.GGData.MakeItemList(True, GGlobal.UI.Company.IsOtherConfigSuppliers(), Sql, "Code", "CompanyCode", "Label"))

        gcmbOrderPaymentTypeCode.SetItemList(GData.GGData.MakeItemList(True, GGlobal.UI.Company.IsOtherConfigSuppliers(), Sql, "Code", "CompanyCode", "Label"))

        gcmbPITCash.SetItemList(GData.GGData.MakeItemList(True, GGlobal.UI.Company.IsOtherConfigSuppliers(), Sql, "Code", "CompanyCode", "Label"))


        gcmbPITCreditCard.SetItemList(GData.GGData.MakeItemList(True, GGlobal.UI.Company.IsOtherConfigSuppliers(), Sql, "Code", "CompanyCode", "Label"))
        gcmbAddPayment1.SetItemList(GData.GGData.MakeItemList(True, GGlobal.UI.Company.IsOtherConfigSuppliers(), Sql, "Code", "CompanyCode", "Label"))
        gcmbAddPayment2.SetItemList(GData.GGData.MakeItemList(True, GGlobal.UI.Company.IsOtherConfigSuppliers(), Sql, "Code", "CompanyCode", "Label"))


    End Sub

    Private Sub LoadGcmbB2CPaymentMoreInfoCode()
        'charge la combo avec les éléments de la table correspondante
        Dim Sql As String
        ' MoreInfo rows feed the more-info combo and both additional-payment attribute combos.
        Sql = "SELECT Code,CompanyCode,Label FROM MoreInfo WHERE CompanyCode" & GGlobal.UI.Company.ConfigCodeToSQLEgal(True)
        Sql = Sql & " ORDER BY Code,CompanyCode"
        GcmbB2CPaymentMoreInfoCode.SetItemList(GData.GGData.MakeItemList(True, GGlobal.UI.Company.IsOtherConfigSuppliers(), Sql, "Code", "CompanyCode", "Label"))

        gcmbAddPaym1Attribute.SetItemList(GData.GGData.MakeItemList(True, GGlobal.UI.Company.IsOtherConfigSuppliers(), Sql, "Code", "CompanyCode", "Label"))
        gcmbAddPay2Attribute.SetItemList(GData.GGData.MakeItemList(True, GGlobal.UI.Company.IsOtherConfigSuppliers(), Sql, "Code", "CompanyCode", "Label"))
    End Sub

    ''' <summary>
    ''' Disposes the nine payment and attribute combos when the form closes.
    ''' </summary>
    Private Sub frmConfig_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        With Me
            .GcmbB2CPaymentTypeCode.Dispose()
            .gcmbOrderPaymentTypeCode.Dispose()
            .GcmbB2CPaymentMoreInfoCode.Dispose()
            .gcmbAddPay2Attribute.Dispose()
            .gcmbAddPaym1Attribute.Dispose()
            .gcmbAddPayment1.Dispose()
            .gcmbAddPayment2.Dispose()
            .gcmbPITCash.Dispose()
            .gcmbPITCreditCard.Dispose()
        End With
    End Sub

    Private Sub LoadMessage()
        Dim ML As GUI.GTranslator


        Me.Text = GGlobal.MMessage.FindMessage(3, EfrmConfig.ETitle)
        ML = GGlobal.GUIGUIGlobal_definst.GU.Translator

        Me.cmdOK.Text = ML.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EcmdOK)
        Me.cmdCancel.Text = ML.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EcmdCancel)
        Me.cmdOpenACWebCashDesk.Text = ML.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EcmdOpen)
        Me.cmdNewACWebCashDesk.Text = ML.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EcmdNew)
        Me.cmdDeleteACWebCashDesk.Text = ML.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EcmdDel)
        ' Clears the local reference to the translator once the global button texts are set.
        ML = Nothing
        lblLogo.Text = GetMessage(EfrmConfig.ElblLogo)

        lblB2CPaymentTypeCode.Text = GetMessage(EfrmConfig.ElblPaymentType)
        lblOrderPaymentTypeCode.Text = GetMessage(EfrmConfig.ElblOrderPaymentType)
        lblUrl.Text = GetMessage(EfrmConfig.ElblWS370)
        lblB2CPaymentMoreInfoCode.Text = GetMessage(EfrmConfig.ElblB2CPaymentMoreInfoCode)

        lblSaleTimeLimit.Text = GetMessage(EfrmConfig.ElblSaleTimeLimit)

        lblControlType.Text = GetMessage(EfrmConfig.ElblControlType)

        lblLanguageList.Text = GetMessage(EfrmConfig.ElblLanguageList)
        lblSelectedLanguageList.Text = GetMessage(EfrmConfig.ElblSelectedLanguageList)
        lblManufacturerList.Text = GetMessage(EfrmConfig.ElblManufacturerList)
        lblSelectedManufacturerList.Text = GetMessage(EfrmConfig.ElblSelectedManufacturerList)


        TabPageGen.Text = GetMessage(EfrmConfig.ETabGen)
        TabPage370.Text = GetMessage(EfrmConfig.ETab370)
        TabPageHS2.Text = GetMessage(EfrmConfig.ETabHS2)
        TabPagePublish.Text = GetMessage(EfrmConfig.ETabPublish)
        TabPageLanguage.Text = GetMessage(EfrmConfig.ETabLanguage)

        TabPageSale.Text = GetMessage(EfrmConfig.ETabPageSale)
        TabPageManufacturer.Text = GetMessage(EfrmConfig.ETabPageManufacturer)
        TabPagePayment.Text = GetMessage(EfrmConfig.ETabPagePayment)
        lblWebCashDeskList.Text = GetMessage(EfrmConfig.ElblACWebCashDeskList)
        ' These captions are indexed with the same column constants used by FillRowACWCD.
        WebCashDeskGrid.Columns(CACDOMAIN).Caption = GetMessage(EfrmConfig.ECACDOMAIN)
        WebCashDeskGrid.Columns(CACDOMAINLABEL).Caption = GetMessage(EfrmConfig.ECACDOMAINLABEL)
        WebCashDeskGrid.Columns(CACCLIENTID).Caption = GetMessage(EfrmConfig.ECACCLIENTID)
        WebCashDeskGrid.Columns(CACTICKSEID).Caption = GetMessage(EfrmConfig.ECACTICKSEID)
        WebCashDeskGrid.Columns(CACASHDESKID).Caption = GetMessage(EfrmConfig.ECACASHDESKID)

        lblWarnings.Text = GetMessage(EfrmConfig.ElblWarnings)

        lblHostName.Text = GetMessage(EfrmConfig.ElblHostName)
        lblPortNumber.Text = GetMessage(EfrmConfig.ElblPortNumber)
        lblDayChange.Text = GetMessage(EfrmConfig.ElblDayChange)

        cmdLoadHs2Config.Text = GGlobal.GUIGUIGlobal_definst.GU.Translator.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.ECmdLoad)

        lblPitAmountCash.Text = GetMessage(EfrmConfig.ElblPitAmountCash)
        lblPITAmountCreditCard.Text = GetMessage(EfrmConfig.ElblPITAmountCreditCard)
        lblAdditionalPayment1.Text = GetMessage(EfrmConfig.ElblAdditionalPayment1)
        lblAddPayment1Attribute.Text = GetMessage(EfrmConfig.ElblAddPayment1Attribute)

        lblAdditionalPayment2.Text = GetMessage(EfrmConfig.ElblAdditionalPayment2)
        lblAddPayment2Attribute.Text = GetMessage(EfrmConfig.ElblAddPayment2Attribute)


    End Sub

    ''' <summary>
    ''' Looks up a text of this form by passing the EfrmConfig value as the second argument of
    ''' FindMessage.
    ''' </summary>
    Private Function GetMessage(ByVal code As frmConfig.EfrmConfig) As String
        Return GGlobal.MMessage.FindMessage(3, CShort(code))
    End Function

    ''' <summary>
    ''' Recomputes the OK button state, the web cash desk and manufacturer buttons, and which tabs
    ''' are present. Call it after any change that affects validation or the control type.
    ''' </summary>
    Private Sub UpdateContext()
        Dim Valid As Boolean = AllowUpd
        Dim HLF As GUI.GGUI

        HLF = GGlobal.GUIGUIGlobal_definst.GU
        ' VB And evaluates both operands, so IsFieldValid runs for every field and label even
        ' after an earlier check has failed. A sale time limit passes when it is empty or a valid
        ' time.
        Valid = Valid And HLF.IsFieldValid(Me.IsSaleTimeLimitEmpty Or HLF.IsTimeFieldValid(mskSaleTimeLimit.Text, "00:00"), lblSaleTimeLimit)

        ' At least one language must be selected; with Flexspace enabled, at least one
        ' manufacturer must be selected too.
        Valid = Valid And HLF.IsFieldValid(Me.lstSelectedLanguageList.Items.Count > 0, lblSelectedLanguageList)

        If IsFlexSpaceEnabled Then
            Valid = Valid And HLF.IsFieldValid(Me.lstSelectedManufacturerList.Items.Count > 0, lblSelectedManufacturerList)
        End If

        HLF = Nothing
        cmdOK.Enabled = Valid

        cmdDeleteACWebCashDesk.Enabled = webCashDeskList.Count > 0
        cmdOpenACWebCashDesk.Enabled = webCashDeskList.Count > 0

        cmdAddManufacturer.Enabled = IsFlexSpaceEnabled AndAlso lstManufacturerList.SelectedIndex <> -1

        cmdSearch.Enabled = AllowUpd
        mskLogo.Enabled = AllowUpd

        ' Only admins see the manufacturer tab.
        ShowTabPage(TabPageManufacturer, GGlobal.UI.Cashier.IsAdmin)

        ' The 370 tab appears for any user when 370 is chosen, but the HS2 tab appears only for
        ' admins when HS2 is chosen; with no control type both are hidden.
        Select Case CType(DirectCast(Me.cmbControlType.SelectedItem, GBasic.GItem).Code, GDta.GDeclaration.EControlType)
            Case GDta.GDeclaration.EControlType.Control370
                ShowTabPage(TabPage370, True)
                ShowTabPage(TabPageHS2, False)
            Case GDta.GDeclaration.EControlType.ControlHS2

                ShowTabPage(TabPageHS2, GGlobal.UI.Cashier.IsAdmin)
                ShowTabPage(TabPage370, False)
            Case Else
                ShowTabPage(TabPage370, False)
                ShowTabPage(TabPageHS2, False)
        End Select
    End Sub

    ''' <summary>
    ''' Tabs are hidden by removing them from SSTab and shown by adding them back. A re-added tab
    ''' goes to the end of the tab strip, and the Contains checks keep it from being added twice.
    ''' </summary>
    Private Sub ShowTabPage(ByVal tabPage As TabPage, ByVal visible As Boolean)
        If visible Then
            If Not SSTab.TabPages.Contains(tabPage) Then SSTab.TabPages.Add(tabPage)
        Else
            If SSTab.TabPages.Contains(tabPage) Then SSTab.TabPages.Remove(tabPage)
        End If
    End Sub
    ''' <summary>
    ''' Item 0 is always ControlNone. At most one more item follows, matching the current access
    ''' control's type, and none follows when there is no current access control.
    ''' </summary>
    Private Sub LoadcmbControlType()
        Dim I As GBasic.GItem = New GBasic.GItem
        Dim ML As GBasic.GMMessage
        ML = GGlobal.MMessage

        Me.cmbControlType.Items.Clear()
        I.Code = CStr(GDta.GDeclaration.EControlType.ControlNone)
        I.Label = ML.FindMessage(GDta.GDeclaration.EDTAMessages.MControlType, GDta.GDeclaration.EControlType.ControlNone)
        cmbControlType.Items.Add(I)

        If GSDControl.GAccessControl.CurrentAccessControl IsNot Nothing Then
            Select Case GSDControl.GAccessControl.CurrentAccessControl.AccessControlType
                Case GSDControl.GAccessControl.AccessControlTypeEnum.Control370
                    I = New GBasic.GItem
                    I.Code = GDta.GDeclaration.EControlType.Control370
                    I.Label = ML.FindMessage(GDta.GDeclaration.EDTAMessages.MControlType, GDta.GDeclaration.EControlType.Control370)
                    cmbControlType.Items.Add(I)
                Case GSDControl.GAccessControl.AccessControlTypeEnum.ControlHS2
                    I = New GBasic.GItem
                    I.Code = GDta.GDeclaration.EControlType.ControlHS2
                    I.Label = ML.FindMessage(GDta.GDeclaration.EDTAMessages.MControlType, GDta.GDeclaration.EControlType.ControlHS2)
                    cmbControlType.Items.Add(I)
            End Select
        End If
        ML = Nothing
    End Sub

    Private Sub Load_chkWarningList()

        Dim Warning As GBasic.GMessage = New GBasic.GMessage
        chkWarningList.Items.Clear()
        Dim returncode As Boolean

        returncode = GDta.GGDta.MMessage.FindFirstMessage(GDta.GDeclaration.EDTAMessages.MPublishWarning, Warning)

        ' A new GMessage is created for each round because the list keeps a reference to every
        ' added object. Reusing one instance would leave every entry pointing at the last message
        ' read.
        Do While returncode
            ' An entry is checked when all bits of its code are set in the stored PublishWarning.
            chkWarningList.Items.Add(Warning, (Warning.Code And GGlobal.DTAConfig.PublishWarning) = Warning.Code)
            Warning = New GBasic.GMessage
            returncode = GDta.GGDta.MMessage.FindNextMessage(Warning)
        Loop
    End Sub

    Private Sub cmbControlType_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbControlType.SelectedValueChanged
        ' Static, so it survives between calls. It is turned off while a cancelled change is
        ' reverted, so the revert does not prompt again.
        Static promptOnChange As Boolean = True
        ' On Cancel the selection goes back to the stored type; on OK a new publication is
        ' flagged.
        If FormLoaded And promptOnChange Then
            If MsgBox(GetMessage(frmConfig.EfrmConfig.EMsgChangeACSyst), MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, Me.Text) = MsgBoxResult.Cancel Then
                promptOnChange = False
                cmbControlType.SelectedIndex = IIf(GGlobal.DTAConfig.ACType = GDta.GDeclaration.EControlType.ControlNone, 0, 1)
                promptOnChange = True
            Else
                NewPublishingRequired = True
            End If
            If cmbControlType.Text <> "" Then
                ' Choosing HS2 immediately queries the HS2 system with the host and port already
                ' typed, and warns if that fails.
                If CInt(DirectCast(cmbControlType.SelectedItem, GBasic.GItem).Code) = GDta.GDeclaration.EControlType.ControlHS2 Then
                    If Not Me.InitHS2Conf Then MsgBox(GetMessage(frmConfig.EfrmConfig.EMsgBadConf), MsgBoxStyle.Exclamation, Me.Text)
                End If
                UpdateContext()
            End If
        End If
    End Sub
    ''' <summary>
    ''' The selected list is filled from the configuration. The available list receives each device
    ''' manufacturer not already in either list, which keeps duplicates out of both lists and the
    ''' dictionary.
    ''' </summary>
    Private Sub LoadlstManufacturerList()
        Me.lstSelectedManufacturerList.Items.Clear()
        Dim I As ListItem
        For Each SupportedManufacturer0 As GDta.GSupportedManufacturer In GGlobal.DTAConfig.SupportedManufacturers
            I = New ListItem(SupportedManufacturer0.ManufacturerCode.Value, SupportedManufacturer0.ManufacturerLabel.Value)
            lstSelectedManufacturerList.Items.Add(I)
            existingManufacturers.Add(CInt(I.Value), I)
        Next SupportedManufacturer0

        'Remplir la liste
        Me.lstManufacturerList.Items.Clear()
        For Each Manufacturer As GBasic.GItem In GGlobal.GDeviceGDevGlobal_definst.GDev.MakeItemListManufacturers(False)
            I = New ListItem(Manufacturer.Code, Manufacturer.Label)
            If Not ListItem.IsItemExist(I.Value, lstSelectedManufacturerList) AndAlso Not ListItem.IsItemExist(I.Value, lstManufacturerList) Then
                lstManufacturerList.Items.Add(I)
                existingManufacturers.Add(CInt(I.Value), I)
            End If
        Next Manufacturer
    End Sub

    ''' <summary>
    ''' Selected languages come from the configuration. The available list gets each language in use
    ''' that is not already supported and that IsLanguageInDTAEnum accepts.
    ''' </summary>
    Private Sub LoadlstLanguageList()
        lstLanguageList.Items.Clear()
        lstSelectedLanguageList.Items.Clear()

        Dim SupportedLanguages As List(Of GDta.GSupportedLanguage) = GGlobal.DTAConfig.SupportedLanguages
        For Each SupportedLanguage0 As GDta.GSupportedLanguage In SupportedLanguages
            lstSelectedLanguageList.Items.Add(New LanguageItem(SupportedLanguage0.LanguageCode))
        Next SupportedLanguage0

        For Each Language As GData.GDeclaration.EListLanguage In GGlobal.GDataGDGlobal_definst.GD.GetLanguagesInUse()
            Dim Found As Boolean = False
            For Each SupportedLanguage0 As GDta.GSupportedLanguage In SupportedLanguages
                If (Language = SupportedLanguage0.LanguageCode) Then
                    Found = True : Exit For
                End If
            Next SupportedLanguage0
            'le language n'existe pas dans la liste des language supportés, on vérifie qu'il est dans l'enumeration de DTA
            If Not Found AndAlso IsLanguageInDTAEnum(Language) Then
                lstLanguageList.Items.Add(New LanguageItem(Language))
            End If

        Next Language

    End Sub

    Private Function IsLanguageInDTAEnum(ByVal g7LanguageCode As GData.GDeclaration.EListLanguage) As Boolean
        Return GDta.GDTAPublisher.DTAPublisher.IsLanguageInDTAEnum(g7LanguageCode)
    End Function

    Private Sub cmdAddLanguage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddLanguage.Click
        ' Moves the selected language to the selected list. RemoveAt leaves the available list
        ' with no selection, which is why the add button is disabled again.
        Dim idx As Integer = lstSelectedLanguageList.Items.Add(lstLanguageList.SelectedItem)
        lstLanguageList.Items.RemoveAt(lstLanguageList.SelectedIndex)
        ' Setting -1 first makes SelectedIndexChanged fire even if idx equals the previous index.
        lstSelectedLanguageList.SelectedIndex = -1
        lstSelectedLanguageList.SelectedIndex = idx
        cmdAddLanguage.Enabled = False
        cmdRemoveLanguage.Enabled = True
        Modify = True
        NewPublishingRequired = True
        UpdateContext()
    End Sub

    Private Sub cmdRemoveLanguage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemoveLanguage.Click
        ' Moves the selected language back to the available list. UpdateContext then disables OK
        ' if the selected list is now empty.
        lstLanguageList.Items.Add(lstSelectedLanguageList.SelectedItem)
        lstSelectedLanguageList.Items.RemoveAt(lstSelectedLanguageList.SelectedIndex)
        cmdRemoveLanguage.Enabled = False
        Modify = True
        NewPublishingRequired = True
        UpdateContext()
    End Sub

    Private Sub cmdAddManufacturer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddManufacturer.Click
        ' Same move-and-reselect sequence as cmdAddLanguage_Click, applied to the manufacturer
        ' lists.
        Dim idx As Integer = lstSelectedManufacturerList.Items.Add(lstManufacturerList.SelectedItem)
        lstManufacturerList.Items.RemoveAt(lstManufacturerList.SelectedIndex)
        lstSelectedManufacturerList.SelectedIndex = -1
        lstSelectedManufacturerList.SelectedIndex = idx
        cmdAddManufacturer.Enabled = False
        cmdRemoveManufacturer.Enabled = True
        Modify = True
        NewPublishingRequired = True
        UpdateContext()
    End Sub

    Private Sub cmdRemoveManufacturer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRemoveManufacturer.Click
        lstManufacturerList.Items.Add(lstSelectedManufacturerList.SelectedItem)
        lstSelectedManufacturerList.Items.RemoveAt(lstSelectedManufacturerList.SelectedIndex)
        cmdRemoveManufacturer.Enabled = False
        Modify = True
        NewPublishingRequired = True
        UpdateContext()
    End Sub

    Private Sub lstLanguageList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstLanguageList.SelectedIndexChanged
        If lstLanguageList.SelectedIndex <> -1 Then
            cmdAddLanguage.Enabled = True
            cmdAddLanguage.Focus()
        End If 
    End Sub

    Private Sub lstLanguageList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstLanguageList.DoubleClick
        If cmdAddLanguage.Enabled Then
            cmdAddLanguage.PerformClick()
        End If 
    End Sub

    Private Sub lstManufacturerList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstManufacturerList.SelectedIndexChanged
        If lstManufacturerList.SelectedIndex <> -1 Then
            cmdAddManufacturer.Enabled = True
            cmdAddManufacturer.Focus()
        End If
    End Sub

    Private Sub lstManufacturerList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstManufacturerList.DoubleClick
        If cmdAddManufacturer.Enabled Then
            cmdAddManufacturer.PerformClick()
        End If
    End Sub

    Private Sub lstSelectedLanguageList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSelectedLanguageList.SelectedIndexChanged
        ' Removal is allowed only for a selected item whose language differs from the one
        ' GetLanguageFromString derives from GB.Language, so that language cannot be taken out.
        cmdRemoveLanguage.Enabled = lstSelectedLanguageList.Items.Count > 0 AndAlso lstSelectedLanguageList.SelectedIndex > -1 AndAlso DirectCast(lstSelectedLanguageList.SelectedItem, LanguageItem).Value <> GGlobal.GDataGDGlobal_definst.GD.GetLanguageFromString(GGlobal.GBasicGBGlobal_definst.GB.Language)
    End Sub

    Private Sub lstSelectedManufacturerList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSelectedManufacturerList.SelectedIndexChanged
        If lstSelectedManufacturerList.Items.Count > 0 Then cmdRemoveManufacturer.Enabled = True
    End Sub

    ''' <summary>
    ''' This and the other combo Change handlers only raise Modify. They do not call UpdateContext
    ''' because combo choices are not validated.
    ''' </summary>
    Private Sub GcmbB2CPaymentTypeCode_Change(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles GcmbB2CPaymentTypeCode.Change
        Modify = True
    End Sub

    Private Sub GcmbB2CPaymentMoreInfoCode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles GcmbB2CPaymentMoreInfoCode.Change
        Modify = True
    End Sub


    Private Sub gcmbOrderPaymentTypeCode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles gcmbOrderPaymentTypeCode.Change
        Modify = True
    End Sub

    Private Sub chkWarningList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkWarningList.SelectedIndexChanged
        Modify = True
    End Sub

    Private Sub mskLogo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskLogo.TextChanged
        Modify = True
    End Sub

    Private Sub txtWS370_URL_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUrl.TextChanged
        Modify = True
    End Sub

    ''' <summary>
    ''' Fires during the revert in cmbControlType_SelectedValueChanged too, so a cancelled change
    ''' still leaves Modify set.
    ''' </summary>
    Private Sub cmbControlType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbControlType.SelectedIndexChanged
        Modify = True
    End Sub

    ''' <summary>
    ''' Only a 370 configuration has desks to show. The array is resized to one row per desk, so
    ''' three desks give rows 0 to 2, and each row is filled in list order.
    ''' </summary>
    Private Sub LoadACWebCashDeskGrid()
        Dim it As Integer
        If GGlobal.DTAConfig.ACType = GDta.GDeclaration.EControlType.Control370 Then

            webCashDeskList = (DirectCast(GGlobal.DTAConfig, GDta.G370Config)).WebCashDesks

            Xacwcd.Redim(0, webCashDeskList.Count - 1, CACDOMAIN, NBCOL - 1)
            it = 0
            For Each WEBCASHDESK As GDta.G370WebCashDesk In webCashDeskList
                FillRowACWCD(it, WEBCASHDESK)
                it = it + 1
            Next WEBCASHDESK

        End If
    End Sub

    Private Sub InitAcWebCashDeskList()
        GUI.GTDBGrid.SetStandardStyle(WebCashDeskGrid, True)
        ' An upper bound of -1 gives an array with no rows, so the grid starts empty.
        Xacwcd.Redim(0, -1, CACDOMAIN, NBCOL - 1)
        Xacwcd.BindToGrid(WebCashDeskGrid)

        WebCashDeskGrid.RecordSelectors = True
        WebCashDeskGrid.AllowRowSelect = True
        WebCashDeskGrid.Splits(0).DisplayColumns(CACTICKSEID).AllowSizing = False
        WebCashDeskGrid.Splits(0).ExtendRightColumn = True
        WebCashDeskGrid.AllowUpdate = False


        WebCashDeskGrid.Splits(0).DisplayColumns(CACDOMAIN).Width = 53
        WebCashDeskGrid.Splits(0).DisplayColumns(CACDOMAINLABEL).Width = 180
        WebCashDeskGrid.Splits(0).DisplayColumns(CACCLIENTID).Width = 80
        WebCashDeskGrid.Splits(0).DisplayColumns(CACTICKSEID).Width = 60
        WebCashDeskGrid.Splits(0).DisplayColumns(CACASHDESKID).Width = 80

        WebCashDeskGrid.Splits(0).DisplayColumns(CACCLIENTID).Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Far
        WebCashDeskGrid.Splits(0).DisplayColumns(CACCLIENTID).HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Far
        Dim VI As C1.Win.C1TrueDBGrid.ValueItem = New C1.Win.C1TrueDBGrid.ValueItem
        ' With Translate on, a cell whose value matches a ValueItem's Value shows its
        ' DisplayValue. FillRowACWCD writes ContractorId into both domain columns, so one shows
        ' the raw ID and the other the label of the domain whose SDCompanyID matches.
        With WebCashDeskGrid.Columns(CACDOMAINLABEL).ValueItems
            .Translate = True
            For Each skiDomain As GSDControl.GACSkiDomain In GSDControl.GACSkiDomain.GetAllDomains
                VI = New C1.Win.C1TrueDBGrid.ValueItem()
                VI.Value = CStr(skiDomain.SDCompanyID)
                VI.DisplayValue = skiDomain.SDLabel
                .Values.Add(VI)
            Next skiDomain
        End With
        If TypeOf GGlobal.DTAConfig Is GDta.G370Config Then
            With WebCashDeskGrid.Columns(CACASHDESKID).ValueItems
                .Translate = True
                For Each WebCashDesk As GDta.G370WebCashDesk In DirectCast(GGlobal.DTAConfig, GDta.G370Config).WebCashDesks
                    VI = New C1.Win.C1TrueDBGrid.ValueItem()
                    VI.Value = WebCashDesk.CashDeskId.ToString
                    ' A cash desk ID of -1 is shown as "WEB SHOP"; other IDs show as their number.
                    ' Only desks present when the form loads get an entry.
                    If WebCashDesk.CashDeskId = -1 Then
                        VI.DisplayValue = "WEB SHOP"
                    Else
                        VI.DisplayValue = WebCashDesk.CashDeskId.ToString
                    End If
                    .Values.Add(VI)
                Next WebCashDesk
            End With
        End If

    End Sub
    ''' <summary>
    ''' Writes one desk into array row "row", which must already exist.
    ''' </summary>
    Private Sub FillRowACWCD(ByVal row As Integer, ByVal acwcd As GDta.G370WebCashDesk)

        Xacwcd.Value(row, CACDOMAIN) = acwcd.ContractorId
        Xacwcd.Value(row, CACDOMAINLABEL) = acwcd.ContractorId
        Xacwcd.Value(row, CACCLIENTID) = acwcd.ClientID.Value
        Xacwcd.Value(row, CACTICKSEID) = acwcd.TicketSellerId.Value
        Xacwcd.Value(row, CACASHDESKID) = acwcd.CashDeskId.ToString

    End Sub

    Private Sub cmdOpenACWebCashDesk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenACWebCashDesk.Click
        Dim ACWebCashDesk As New GDta.G370WebCashDesk
        Cursor = Cursors.WaitCursor
        ' Bookmark is the zero-based grid row and the desk collection is indexed from 1, so row 0
        ' is item 1.
        ACWebCashDesk = webCashDeskList(WebCashDeskGrid.Bookmark + 1)
        Dim ACWebCashDeskForm As frm370WebCashDesk
        ACWebCashDeskForm = New frm370WebCashDesk(ACWebCashDesk)
        If ACWebCashDeskForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' After OK the row is refilled from the same object that was passed to the dialog.
            FillRowACWCD(WebCashDeskGrid.Bookmark, ACWebCashDesk)
            UpdateContext()
            Modify = True
        End If
        Cursor = Cursors.Default
    End Sub

    Private Sub cmdNewACWebCashDesk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNewACWebCashDesk.Click
        Dim ACWebCashDesk As New GDta.G370WebCashDesk
        Dim ACWebCashDeskForm As frm370WebCashDesk
        ACWebCashDeskForm = New frm370WebCashDesk(ACWebCashDesk)

        Cursor = Cursors.WaitCursor



        If ACWebCashDeskForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            webCashDeskList.Add(ACWebCashDesk)
            ' The first desk sizes the empty array with Redim; later desks are inserted as a new
            ' last row.
            If webCashDeskList.Count <> 1 Then
                WebCashDeskGrid.Update()
                Xacwcd.Insert(GUI.GXArray.IDIM_Y, webCashDeskList.Count - 1)
            Else
                Xacwcd.Redim(0, webCashDeskList.Count - 1, CACDOMAIN, NBCOL - 1)
            End If
            FillRowACWCD(webCashDeskList.Count - 1, ACWebCashDesk)

            UpdateContext()
            Modify = True
        End If
        Cursor = Cursors.Default

    End Sub

    Private Sub cmdDeleteACWebCashDesk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeleteACWebCashDesk.Click
        Dim ACWebCashDesk As New GDta.G370WebCashDesk

        If GUI.GMessageBox.Display(GUI.GDeclaration.ETypeMessageBox.TYesNoDefaultNo) = MsgBoxResult.Yes Then

            Cursor = Cursors.WaitCursor
            Dim idx As Integer = WebCashDeskGrid.Bookmark

            ' Removes the desk from the collection at position idx + 1 and the array row at idx,
            ' which keeps the two aligned.
            webCashDeskList.Remove(idx + 1)

            Xacwcd.Delete(GUI.GXArray.IDIM_Y, idx)

            If webCashDeskList.Count > 0 Then
                ' The selection moves to the previous row, or stays on row 0 when the first row
                ' was deleted; it is left as is when no desk remains.
                If idx > 0 Then
                    WebCashDeskGrid.Bookmark = idx - 1
                Else
                    WebCashDeskGrid.Bookmark = 0
                End If
            End If

            WebCashDeskGrid.Refresh()
            Modify = True
            Cursor = Cursors.Default

        End If

        ' Runs even when the user answers No, so the button states are refreshed in every case.
        UpdateContext()

    End Sub

    Private Function IsSaleTimeLimitEmpty() As Boolean
        ' A sale time is empty when the mask still shows its blank-time placeholder or holds only
        ' spaces.
        Return (mskSaleTimeLimit.Text = GGlobal.GUIGUIGlobal_definst.GU.NOHOURMIN) Or (Trim(mskSaleTimeLimit.Text) = "")
    End Function

    Private Sub txtHostName_TextChanged(sender As Object, e As EventArgs) Handles txtHostName.TextChanged
        Modify = True
        UpdateContext()
    End Sub

    Private Sub txtPortNumber_Change(ByVal Sender As System.Object, e As GXNumeric.GNumeric.ChangeEventArgs) Handles txtPortNumber.Change
        Modify = True
        UpdateContext()
    End Sub

    Private Sub mskSaleTimeLimit_Change(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles mskSaleTimeLimit.Change
        Modify = True
        UpdateContext()
    End Sub

    Private Sub WebCashDeskGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles WebCashDeskGrid.DoubleClick
        If Me.cmdOpenACWebCashDesk.Enabled Then
            Me.cmdOpenACWebCashDesk.PerformClick()
        End If
    End Sub


    Private Sub gcmbPITCash_Change(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles gcmbPITCash.Change
        Modify = True
    End Sub

    Private Sub gcmbPITCreditCard_Change(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles gcmbPITCreditCard.Change
        Modify = True
    End Sub

    Private Sub gcmbAddPayment1_Change(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles gcmbAddPayment1.Change
        Modify = True
    End Sub

    Private Sub gcmbAddPayment2_Change(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles gcmbAddPayment2.Change
        Modify = True
    End Sub

    Private Sub gcmbAddPaym1Attribute_Change(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles gcmbAddPaym1Attribute.Change
        Modify = True
    End Sub

    Private Sub mskDayChange_Change(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles mskDayChange.Change
        Modify = True
    End Sub

    Private Sub cmdLoadHs2Config_Click(sender As Object, e As EventArgs) Handles cmdLoadHs2Config.Click
        If Not Me.InitHS2Conf Then MsgBox(GetMessage(frmConfig.EfrmConfig.EMsgBadConf), MsgBoxStyle.Exclamation, Me.Text)
    End Sub

    ''' <summary>
    ''' Asks the HS2 system at the host and port typed on the HS2 tab for its issuer, receiver and
    ''' day change, and puts them in the dialog. False, with nothing changed, when the host or the
    ''' port is empty or the HS2 system does not answer.
    ''' </summary>
    Private Function InitHS2Conf() As Boolean
        Dim issuerId, receiverId As Integer
        Dim dayChange As Date

        ' Or evaluates both tests, which does no harm here because both only compare text.
        If txtHostName.Text = "" Or txtPortNumber.Text = "" Then Return False
        ' GetHS2Config fills the three local values only when its result's Value is True; the
        ' fields are left unchanged otherwise.
        If Not GSDControl.GAccessControl.CurrentAccessControl.GetHS2Config(txtHostName.Text, CInt(txtPortNumber.Text), issuerId, receiverId, dayChange).Value Then Return False

        ' issuer and receiver are not shown; OK stores them in the new GHS2Config.
        issuer = issuerId
        receiver = receiverId
        ' In VB6 format strings, nn stands for minutes, so the day change shows as hours and
        ' minutes.
        mskDayChange.Text = VB6.Format(dayChange, "hh:nn")
        Modify = True
        Return True
    End Function

    Private Sub gcmbAddPay2Attribute_Change(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles gcmbAddPay2Attribute.Change
        Modify = True
    End Sub
End Class

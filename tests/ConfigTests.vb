Imports System.Data
Imports System.IO
Imports GData
Imports GUIDta

' The configuration dialog (with its web cash desk dialog and HS2 settings) and the 370 parameter
' check on a company of its own, C7: its configuration supplier is 01 (payment types); the
' access control knows it as contractor 107 (domain Seven Peaks, web cash desk 7001 / TS7 / POS7,
' online) and knows HS2 system hs2.c7:7007; its partner P7 (cash desk WEB) has contract K7.
Public Class ConfigTests
    Implements IDisposable

    Private ReadOnly AccessControl As GSDControl.GAccessControl = GSDControl.GAccessControl.CurrentAccessControl

    Public Sub New()
        Dim unused As String = TestHome.Folder
        For Each table As String In {"Company WHERE Code", "DTAConfig WHERE CompanyCode", "DTASupportedLanguage WHERE CompanyCode", "DTASupportedManufacturer WHERE CompanyCode",
                                     "G370WebCashDesk WHERE CompanyCode", "Partner WHERE CompanyCode", "PartnerContract WHERE Partner_CompanyCode", "PublishedTicket WHERE CompanyCode",
                                     "PublishedProperty WHERE Partner_CompanyCode", "ACContractor WHERE CompanyCode", "ACControlData WHERE CompanyCode", "ACProduct WHERE CompanyCode", "SupportedChipType WHERE CompanyCode"}
            GDatabase.Execute("DELETE FROM " & table & "='C7'")
        Next
        GDatabase.Execute("DELETE FROM ACWebCashDesk WHERE ContractorId='107'")
        GDatabase.Execute("DELETE FROM ACSkiDomain WHERE SDCompanyId=107")
        GDatabase.Execute("DELETE FROM ACHS2 WHERE HostName='hs2.c7'")
        GDatabase.Execute("INSERT INTO Company (Code, Name, ConfigCode) VALUES ('C7', 'Config test', '01')")
        GDatabase.Execute("INSERT INTO DTAConfig (CompanyCode, ACType) VALUES ('C7', 0)")
        GDatabase.Execute("INSERT INTO Partner (CompanyCode, Code, Label, CashDeskCode, CashDeskCompanyCode) VALUES ('C7', 'P7', 'Shop 7', 'WEB', 'C7')")
        GDatabase.Execute("INSERT INTO PartnerContract (Partner_CompanyCode, Partner_Code, Contract_CompanyCode, Contract_Code) VALUES ('C7', 'P7', 'C7', 'K7')")
        GDatabase.Execute("INSERT INTO DTASupportedLanguage (CompanyCode, LanguageCode) VALUES ('C7', @p0)", CInt(GGlobal.GDataGDGlobal_definst.GD.GetLanguageFromString(GGlobal.GBasicGBGlobal_definst.GB.Language)))
        GDatabase.Execute("INSERT INTO ACContractor (CompanyCode, ContractorId, Online) VALUES ('C7', '107', 1)")
        GDatabase.Execute("INSERT INTO ACSkiDomain (SDCompanyId, SDDomainCode, SDLabel) VALUES (107, 7, 'Seven Peaks')")
        GDatabase.Execute("INSERT INTO ACWebCashDesk (ContractorId, ClientID, TicketSellerId, PointOfSaleName) VALUES ('107', '7001', 'TS7', 'POS7')")
        GDatabase.Execute("INSERT INTO ACHS2 (HostName, PortNumber, IssuerId, ReceiverId, DayChange) VALUES ('hs2.c7', 7007, 71, 72, '05:30')")
        LoginAsC7("ADMIN", "admin01")
    End Sub

    ' A user of 01 working on company C7, with C7's configuration.
    Private Shared Sub LoginAsC7(ByVal user As String, ByVal password As String)
        TestHome.LoginAs("01", user, password)
        GGlobal.UI.Company = New GCompany
        GGlobal.GDataGDGlobal_definst.GD.FindCompany(New GBasic.GBString("C7"), GGlobal.UI.Company)
        GDta.GGDta.GetConfig(GGlobal.UI.Company.Code, GGlobal.DTAConfig)
    End Sub

    ' Puts back the logged-in company, its config and the access control.
    Public Sub Dispose() Implements IDisposable.Dispose
        GSDControl.GAccessControl.CurrentAccessControl = AccessControl
        GGlobal.Config.WriteString("Parameters", "Picture", "")
        GGlobal.UI.PictureName = ""
        GDatabase.Execute("DELETE FROM ACSkiDomain WHERE SDCompanyId=107")
        TestHome.LoginAs("01", "ADMIN", "admin01")
    End Sub

    ' Runs the action; the first modal form of type T that it opens is handed to fill.
    Private Shared Sub WithModal(Of T As Form)(ByVal action As Action, ByVal fill As Action(Of T))
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Modal)
                                   If f IsNot Nothing Then
                                       timer.Stop()
                                       fill(f)
                                   End If
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
        End Try
    End Sub

    ' Runs the action, answers every message box it opens with OK and returns their texts (Mono's
    ' message box keeps its text in a private field).
    Private Shared Function Messages(ByVal action As Action) As List(Of String)
        Dim texts As New List(Of String)
        Dim known As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       Dim field As Reflection.FieldInfo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                       If f.Modal AndAlso field IsNot Nothing AndAlso known.Add(f) Then
                                           texts.Add(CStr(field.GetValue(f)))
                                           f.DialogResult = DialogResult.OK
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
        End Try
        Return texts
    End Function

    Private Shared Function OpenConfig() As frmConfig
        Dim form As New frmConfig
        form.Show()
        Return form
    End Function

    Private Shared Function SavedConfig() As GDta.GConfig
        Dim config As GDta.GConfig = Nothing
        GDta.GGDta.GetConfig(New GBasic.GBString("C7"), config)
        Return config
    End Function

    Private Shared Sub FillDesk(ByVal desk As frm370WebCashDesk, ByVal values As String)
        Dim v() As String = values.Split(";"c)
        desk.txtClientID.Text = v(1)
        desk.txtUserName.Text = v(2)
        desk.txtPassword.Text = v(3)
        desk.txtTicketSellerId.Text = v(4)
        desk.txtTicketSellerName.Text = v(5)
        desk.txtPointOfSaleName.Text = v(6)
        ' Cash desk "": the web shop; "-": a cash desk left empty.
        desk.chkWebShop.Checked = v(7) = ""
        If v(7) <> "" Then desk.txtCashDesk.Text = v(7).Trim("-"c)
        ' Last, so that its own change must update OK.
        desk.txtContractorId.Text = v(0)
    End Sub

    ' As a user without administration, the dialog saves the sale and payment settings, warnings,
    ' languages, the picture (INI and main window) and the 370 type with a new web cash desk, telling
    ' that published catalogues must be published again; reopened it shows them; Cancel keeps them.
    <Fact> Public Sub ConfigDialogSavesAndReopens()
        LoginAsC7("USER1", "user01")
        GDatabase.Execute("UPDATE PartnerContract SET LastPublishDate='2026-01-01 10:00:00' WHERE Partner_CompanyCode='C7'")
        Dim picture As String = Path.Combine(TestHome.Folder, "c7.bmp")
        Using bmp As New System.Drawing.Bitmap(8, 8)
            bmp.Save(picture)
        End Using
        Dim form As frmConfig = OpenConfig()
        form.GcmbB2CPaymentTypeCode.Text = "WEB"
        form.gcmbOrderPaymentTypeCode.Text = "CC"
        form.GcmbB2CPaymentMoreInfoCode.Text = "ORD"
        form.gcmbPITCash.Text = "CASH"
        form.gcmbAddPaym1Attribute.Text = "TRX"
        form.mskSaleTimeLimit.Text = "18:30"
        form.chkWarningList.SetItemChecked(0, True)
        form.chkWarningList.SetItemChecked(2, True)
        ' Mono leaves the first page blank once the manufacturer page (administrators) is removed.
        form.SSTab.SelectedTab = form.TabPagePublish
        form.SSTab.SelectedTab = form.TabPageLanguage
        form.lstLanguageList.SelectedIndex = 0
        Dim added As String = form.lstLanguageList.SelectedItem.ToString()
        form.cmdAddLanguage.PerformClick()
        form.mskLogo.Text = picture
        Assert.Equal({"Changing the access control type clears its settings. Continue?"}, Messages(Sub() form.cmbControlType.SelectedIndex = 1))
        form.SSTab.SelectedTab = form.TabPage370
        form.txtUrl.Text = "http://127.0.0.1:8370/ws"
        WithModal(Of frm370WebCashDesk)(Sub() form.cmdNewACWebCashDesk.PerformClick(),
                                        Sub(desk)
                                            FillDesk(desk, "107;7001;web7;pw7;TS7;POS7;POS7;")
                                            desk.cmdOK.PerformClick()
                                        End Sub)
        Assert.Equal("7001", form.WebCashDeskGrid.Columns(2).CellText(0))
        Assert.Equal({"The catalogues must be published again."}, Messages(Sub() form.cmdOK.PerformClick()))
        Assert.True(form.IsDisposed)

        Dim saved As GDta.G370Config = Assert.IsType(Of GDta.G370Config)(SavedConfig())
        Assert.Equal("WEB|01|CC|ORD|CASH|TRX|5|18:30|2|http://127.0.0.1:8370/ws",
                     String.Join("|", saved.B2CPaymentTypeCode.Value, saved.B2CPaymentTypeCompanyCode.Value, saved.OrderPaymentTypeCode.Value, saved.B2CPaymentMoreInfoCode.Value,
                                 saved.PITCash.Value, saved.AddPay1Attribute.Value, saved.PublishWarning, saved.SaleTimeLimit.Value.ToString("HH:mm"), saved.SupportedLanguages.Count, saved.Url.Value))
        Dim desk7 As GDta.G370WebCashDesk = Assert.Single(saved.WebCashDesks)
        Assert.Equal("107|7001|web7|TS7|POS7|-1", String.Join("|", desk7.ContractorId, desk7.ClientID.Value, desk7.UserName.Value, desk7.TicketSellerId.Value, desk7.PointOfSaleName.Value, desk7.CashDeskId))
        Assert.Contains("Picture=" & picture, File.ReadAllText(Path.Combine(TestHome.Folder, "INI", "GUIDTA.ini")))
        Assert.NotNull(frmMain.DefInstance.BackgroundImage)
        frmMain.DefInstance.Dispose()

        form = OpenConfig()
        Assert.Equal("18:30|WEB|http://127.0.0.1:8370/ws|" & picture, String.Join("|", form.mskSaleTimeLimit.Text, form.GcmbB2CPaymentTypeCode.Text, form.txtUrl.Text, form.mskLogo.Text))
        Assert.True(form.chkWarningList.GetItemChecked(2))
        Assert.Contains(added, form.lstSelectedLanguageList.Items.Cast(Of Object)().Select(Function(i) i.ToString()))
        Assert.Equal("Seven Peaks", form.WebCashDeskGrid.Columns(1).CellText(0))
        form.txtUrl.Text = "http://changed"
        form.mskSaleTimeLimit.Text = "09:00"
        form.cmdCancel.PerformClick()
        saved = DirectCast(SavedConfig(), GDta.G370Config)
        Assert.Equal("http://127.0.0.1:8370/ws|18:30", saved.Url.Value & "|" & saved.SaleTimeLimit.Value.ToString("HH:mm"))
        form = OpenConfig()
        Assert.Equal("http://127.0.0.1:8370/ws|18:30", form.txtUrl.Text & "|" & form.mskSaleTimeLimit.Text)
        form.Close()
    End Sub

    ' OK needs a sale time limit that is empty or a time, at least one language and, when the company
    ' has Flexspace chips, a manufacturer (which an administrator picks and OK saves).
    <Theory>
    <InlineData("", True, False, True)>
    <InlineData("23:59", True, False, True)>
    <InlineData("24:10", True, False, False)>
    <InlineData("18:30", False, False, False)>
    <InlineData("18:30", True, True, False)>
    <InlineData("18:30", True, True, True)>
    Public Sub OkNeedsValidSettings(ByVal timeLimit As String, ByVal language As Boolean, ByVal flexspace As Boolean, ByVal enabled As Boolean)
        If Not language Then GDatabase.Execute("DELETE FROM DTASupportedLanguage WHERE CompanyCode='C7'")
        If flexspace Then GDatabase.Execute("INSERT INTO SupportedChipType (CompanyCode, ChipType) VALUES ('C7', @p0)", CInt(GDevice.GDeclaration.EChipType.Flexspace))
        GDta.GGDta.GetConfig(GGlobal.UI.Company.Code, GGlobal.DTAConfig)
        Dim form As frmConfig = OpenConfig()
        form.mskSaleTimeLimit.Text = timeLimit
        If flexspace AndAlso enabled Then
            form.SSTab.SelectedTab = form.TabPageManufacturer
            ' Add does nothing while no manufacturer is selected: before the first pick and after it.
            form.cmdAddManufacturer.PerformClick()
            form.lstManufacturerList.SelectedIndex = 0
            form.cmdAddManufacturer.PerformClick()
            form.cmdAddManufacturer.PerformClick()
        End If
        Assert.Equal(enabled, form.cmdOK.Enabled)
        form.cmdOK.PerformClick()
        Assert.Equal(If(flexspace AndAlso enabled, 1, 0), SavedConfig().SupportedManufacturers.Count)
        form.Close()
    End Sub

    ' HS2: Load (InitHS2Conf) asks the HS2 system at the typed host and port for its issuer,
    ' receiver and day change; an unknown one gives the "not complete" warning and changes nothing.
    <Theory>
    <InlineData("hs2.c7", "7007", "05:30", "")>
    <InlineData("hs2.c7", "7008", "", "The configuration is not complete.")>
    <InlineData("", "7007", "", "The configuration is not complete.")>
    Public Sub HS2ConfigurationLoads(ByVal host As String, ByVal port As String, ByVal dayChange As String, ByVal warning As String)
        GSDControl.GAccessControl.CurrentAccessControl = New GSDControl.GAccessControl(GSDControl.GAccessControl.AccessControlTypeEnum.ControlHS2)
        Dim form As frmConfig = OpenConfig()
        Assert.Equal({"Changing the access control type clears its settings. Continue?", "The configuration is not complete."}, Messages(Sub() form.cmbControlType.SelectedIndex = 1))
        form.SSTab.SelectedTab = form.TabPageHS2
        form.txtHostName.Text = host
        form.txtPortNumber.Text = port
        Assert.Equal(warning, String.Join("", Messages(Sub() form.cmdLoadHs2Config.PerformClick())))
        Assert.Equal(dayChange, form.mskDayChange.Text)
        If warning <> "" Then
            form.Close()
            Return
        End If
        form.cmdOK.PerformClick()
        Dim saved As GDta.GHS2Config = Assert.IsType(Of GDta.GHS2Config)(SavedConfig())
        Assert.Equal("hs2.c7|7007|71|72|05:30", String.Join("|", saved.HostName.Value, saved.PortNumber, saved.IssuerId, saved.ReceiverId, saved.DayChange.Value.ToString("HH:mm")))
        form = OpenConfig()
        Assert.Equal("hs2.c7|7007|05:30", String.Join("|", form.txtHostName.Text, form.txtPortNumber.Text, form.mskDayChange.Text))
        form.Close()
    End Sub

    ' The web cash desk dialog: each required field (the cash desk only when it is not the web shop)
    ' keeps OK disabled while it is empty, and the cash desk while it is not a number.
    <Theory>
    <InlineData("107;7001;web7;pw7;TS7;POS7;POS7;", True)>
    <InlineData("107;7001;web7;;TS7;POS7;POS7;", True)>
    <InlineData("107;7001;web7;pw7;TS7;POS7;POS7;3", True)>
    <InlineData("107;7001;web7;pw7;TS7;POS7;POS7;-", False)>
    <InlineData("107;7001;web7;pw7;TS7;POS7;POS7;A1", False)>
    <InlineData(";7001;web7;pw7;TS7;POS7;POS7;", False)>
    <InlineData("107;;web7;pw7;TS7;POS7;POS7;", False)>
    <InlineData("107;7001;;pw7;TS7;POS7;POS7;", False)>
    <InlineData("107;7001;web7;pw7;;POS7;POS7;", False)>
    <InlineData("107;7001;web7;pw7;TS7;;POS7;", False)>
    <InlineData("107;7001;web7;pw7;TS7;POS7;;", False)>
    Public Sub CashDeskRequiredFields(ByVal values As String, ByVal valid As Boolean)
        Dim desk As New frm370WebCashDesk(New GDta.G370WebCashDesk)
        desk.Show()
        FillDesk(desk, values)
        Assert.Equal(valid, desk.cmdOK.Enabled)
        desk.Close()
    End Sub

    ' On OK the access control checks the desk; each refusal shows its message, keeps the dialog open
    ' and leaves the desk unchanged.
    <Theory>
    <InlineData("107;7001;web7;pw7;TS7;POS7;POS7;4", "", "7001|4")>
    <InlineData("107;7999;web7;pw7;TS7;POS7;POS7;", "This cash desk is unknown to the access control.", "|-1")>
    <InlineData("107;7001;web7;pw7;TS7;Shop;POS7;", "Wrong point of sale (access control: POS7)", "|-1")>
    <InlineData("offline", "No connection to the access control.", "|-1")>
    Public Sub AccessControlChecksCashDesk(ByVal values As String, ByVal refusal As String, ByVal result As String)
        If values = "offline" Then
            GDatabase.Execute("UPDATE ACContractor SET Online=0 WHERE CompanyCode='C7'")
            values = "107;7001;web7;pw7;TS7;POS7;POS7;"
        End If
        Dim wcd As New GDta.G370WebCashDesk
        Dim shown As List(Of String) = Nothing
        Dim stillOpen As Boolean
        WithModal(Of frm370WebCashDesk)(Sub() Call New frm370WebCashDesk(wcd).ShowDialog(),
                                        Sub(desk)
                                            FillDesk(desk, values)
                                            shown = Messages(Sub() desk.cmdOK.PerformClick())
                                            stillOpen = desk.DialogResult = DialogResult.None
                                            If stillOpen Then desk.Close()
                                        End Sub)
        Assert.Equal(refusal, String.Join("", shown))
        Assert.Equal(refusal <> "", stillOpen)
        Assert.Equal(result, wcd.ClientID.Value & "|" & wcd.CashDeskId)
    End Sub
    ' A published ticket of K7 (price group AD), its 370 properties (D domain, C consumer, V validity),
    ' whether the access control knows who controls it, and its configuration answer (Nothing: none).
    Private Shared Sub AddPublishedTicket(ByVal ticket As String, ByVal usage As Integer, ByVal controlled As Boolean, ByVal properties As String, ByVal controlData As Boolean, ByVal answer As String)
        GDatabase.Execute("INSERT INTO PublishedTicket (InternalRef, CompanyCode, Partner_CompanyCode, Partner_Code, Contract_CompanyCode, Contract_Code, TicketCompanyCode, TicketCode, TicketUsage, PriceGroupCompanyCode, PriceGroupCode, IsControlled) " &
                          "VALUES (@p0, 'C7', 'C7', 'P7', 'C7', 'K7', 'C7', @p1, @p2, 'C7', 'AD', @p3)", "C7-" & ticket, ticket, usage, If(controlled, 1, 0))
        For Each key As Char In properties
            GDatabase.Execute("INSERT INTO PublishedProperty (InternalRef, Partner_CompanyCode, Partner_Code, Contract_CompanyCode, Contract_Code, PKey, PValue) VALUES (@p0, 'C7', 'P7', 'C7', 'K7', @p1, 'x')",
                              "C7-" & ticket, "370-" & If(key = "D"c, "Domain", If(key = "C"c, "Consumer", "Validity")))
        Next
        If controlData Then GDatabase.Execute("INSERT INTO ACControlData (CompanyCode, TicketCode, PriceGroupCode, EmitCompanyId) VALUES ('C7', @p0, 'AD', 107)", ticket & usage)
        If answer IsNot Nothing Then GDatabase.Execute("INSERT INTO ACProduct (CompanyCode, TicketCode, PriceGroupCode, TicketUsage, ErrorCode) VALUES ('C7', @p0, 'AD', @p1, @p2)", ticket, CStr(usage), answer)
    End Sub

    ' Runs the check's analysis; returns its rows (partner, contract, price group, ticket, usage,
    ' message) and the status text.
    Private Shared Function Analyse(ByVal check As frmCheck370, ByRef status As String) As List(Of String)
        check.cmdAnalyse.PerformClick()
        status = check.ToolStripStatusLabel.Text
        Dim rows As New List(Of String)
        For row As Integer = 0 To check.tdbgDef.VisibleRows - 1
            Dim r As Integer = row
            rows.Add(String.Join("|", Enumerable.Range(0, 6).Select(Function(c) check.tdbgDef.Columns(c).CellText(r))))
        Next
        Return rows
    End Function

    ' With the 370 type in Configuration mode, Tools > Check parameters analyses every controlled
    ' published ticket of the company's partner contracts: one row per ticket with a problem, the
    ' count in the status bar; without connection to the access control, its one row.
    <Fact> Public Sub CheckListsTicketsWithProblems()
        GDatabase.Execute("INSERT INTO G370WebCashDesk (CompanyCode, ContractorId, ClientID, CashDeskId) VALUES ('C7', 107, '7001', -1)")
        AddPublishedTicket("DAY", 1, True, "DCV", True, "0")
        AddPublishedTicket("WEEK", 6, True, "DCV", True, "5")
        AddPublishedTicket("FREE", 1, False, "", False, Nothing)
        Dim main As New frmMain
        main.Show()
        Assert.False(main.mnuCheckParam.Enabled)
        TestHome.AnswerDialogs(Sub() main.Close(), DialogResult.Yes)
        GDatabase.Execute("UPDATE DTAConfig SET ACType=1 WHERE CompanyCode='C7'")
        GDta.GGDta.GetConfig(GGlobal.UI.Company.Code, GGlobal.DTAConfig)
        main = New frmMain
        main.Show()
        Assert.True(main.mnuCheckParam.Enabled)
        Dim rows As List(Of String) = Nothing, offline As List(Of String) = Nothing
        Dim status As String = Nothing
        WithModal(Of frmCheck370)(Sub() main.mnuCheckParam.PerformClick(),
                                  Sub(check)
                                      rows = Analyse(check, status)
                                      GDatabase.Execute("UPDATE ACContractor SET Online=0 WHERE CompanyCode='C7'")
                                      offline = Analyse(check, Nothing)
                                      check.Close()
                                  End Sub)
        TestHome.AnswerDialogs(Sub() main.Close(), DialogResult.Yes)
        Assert.Equal({"P7|K7|AD|WEEK|6|Unknown consumer category"}, rows)
        Assert.Equal("1 line(s) with a problem", status)
        Assert.Equal({"|||||No connection to the access control"}, offline)
    End Sub

    ' The check's rows: a missing 370 property, an unknown device (no control data, or a client id the
    ' access control does not know), a product it does not know, and its answers 3 to 7; 0 is no row.
    <Theory>
    <InlineData("CV", True, "7001", "0", "No 370 domain")>
    <InlineData("DV", True, "7001", "0", "No 370 consumer category")>
    <InlineData("DC", True, "7001", "0", "No 370 validity")>
    <InlineData("DCV", False, "7001", "0", "Unknown company or device")>
    <InlineData("DCV", True, "7999", "0", "Unknown company or device")>
    <InlineData("DCV", True, "WEB7", "0", "Unknown company or device")>
    <InlineData("DCV", True, "7001", Nothing, "Unknown ticket")>
    <InlineData("DCV", True, "7001", "3", "Unknown validity")>
    <InlineData("DCV", True, "7001", "4", "Virtual validity")>
    <InlineData("DCV", True, "7001", "5", "Unknown consumer category")>
    <InlineData("DCV", True, "7001", "6", "Virtual consumer category")>
    <InlineData("DCV", True, "7001", "7", "OCC error")>
    <InlineData("DCV", True, "7001", "0", "")>
    Public Sub CheckRowPerProblem(ByVal properties As String, ByVal controlData As Boolean, ByVal clientId As String, ByVal answer As String, ByVal message As String)
        GDatabase.Execute("INSERT INTO G370WebCashDesk (CompanyCode, ContractorId, ClientID, CashDeskId) VALUES ('C7', 107, @p0, -1)", clientId)
        AddPublishedTicket("DAY", 1, True, properties, controlData, answer)
        Dim check As New frmCheck370
        check.Show()
        Dim status As String = Nothing
        Dim rows As List(Of String) = Analyse(check, status)
        check.Close()
        Assert.Equal(If(message = "", {}, {"P7|K7|AD|DAY|1|" & message}), rows)
        Assert.Equal(If(message = "", "0", "1") & " line(s) with a problem", status)
    End Sub
End Class

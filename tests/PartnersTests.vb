Imports System.IO
Imports C1.Win.C1TrueDBGrid
Imports GData
Imports GUIDta

' Partners, contracts and their links (and the print of a partner's contracts) as company 01's
' administrator, on the test's own rows: partners PTA (contract PTC1 as PT-A1, B2B link CC001) and
' PTB (PTC1 as PT-B1) of company 01, PTX of company 02 (PT-SAME / same / secret77), contracts PTC1
' and PTC2.
Public Class PartnersTests
    Implements IDisposable

    ''' <summary>
    ''' The fake viewer writes the path of each file it is asked to open into this file; the print
    ''' tests read it back.
    ''' </summary>
    Private Shared ReadOnly Opened As String = Path.Combine(TestHome.Folder, "opened-partners.txt")
    ''' <summary>
    ''' Holds the PATH in force before FakeViewer, which Dispose restores.
    ''' </summary>
    Private ReadOnly searchPath As String
    ''' <summary>
    ''' Every form opened through Shown, disposed in Dispose.
    ''' </summary>
    Private ReadOnly forms As New List(Of Form)

    Public Sub New()
        ' Cleaning up first removes leftovers from an aborted run that would otherwise collide
        ' with the inserts below.
        Cleanup()
        GDatabase.Execute("INSERT INTO Partner (CompanyCode, Code, Label, CashDeskCode, CashDeskCompanyCode, UserCode, UserCompanyCode) VALUES " &
                          "('01', 'PTA', 'Alpha shop', 'WEB', '01', 'USER1', '01'), ('01', 'PTB', 'Beta shop', 'WEB', '01', 'USER1', '01'), ('02', 'PTX', 'Other shop', 'WEB2', '02', 'ADMIN', '02')")
        GDatabase.Execute("INSERT INTO Contract (CompanyCode, Code, Label, CashDeskModelCode, CashDeskModelCompanyCode) VALUES ('01', 'PTC1', 'Day', 'WEBM', '01'), ('01', 'PTC2', 'Week', 'WEBM', '01')")
        ' PTX's credentials same/secret77 under client ID PT-SAME belong to company 02. The
        ' contract dialog test expects them to be refused as "Invalid credentials".
        GDatabase.Execute("INSERT INTO PartnerContract (Partner_CompanyCode, Partner_Code, Contract_CompanyCode, Contract_Code, ClientID, Login, Password, LastPublishState) VALUES " &
                          "('01', 'PTA', '01', 'PTC1', 'PT-A1', 'la', 'secret1', 1), ('01', 'PTB', '01', 'PTC1', 'PT-B1', 'lb', 'secret2', 1), ('02', 'PTX', '02', 'PTC9', 'PT-SAME', 'same', 'secret77', 1)")
        ' PTA's existing CC001 link. The rollback test adds a second CC001 link, which makes the
        ' save fail on a UNIQUE constraint.
        GDatabase.Execute("INSERT INTO PartnerB2B (Partner_CompanyCode, Partner_Code, ContracCustomer_CompanyCode, ContractCustomer_Code, TicketSellerID) VALUES ('01', 'PTA', '01', 'CC001', 'S-A')")
        searchPath = TestHome.FakeViewer(Opened)
        ' The file is deleted so that the single-line checks see only this test's opened files.
        If File.Exists(Opened) Then File.Delete(Opened)
        TestHome.LoginAs("01", "ADMIN", "admin01")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' PATH is restored first, then the forms are disposed and the rows are removed. Finally
        ' the session goes back to 01's administrator, because some tests log in as PTRO or as
        ' company 02.
        Environment.SetEnvironmentVariable("PATH", searchPath)
        For Each f As Form In forms
            f.Dispose()
        Next
        Cleanup()
        TestHome.LoginAs("01", "ADMIN", "admin01")
    End Sub

    ''' <summary>
    ''' The code lists also cover the rows that tests create: partner PTN, contract PTC3, sale
    ''' PT-SALE and cashier PTRO with its right.
    ''' </summary>
    Private Shared Sub Cleanup()
        GDatabase.Execute("DELETE FROM Partner WHERE Code IN ('PTA', 'PTB', 'PTX', 'PTN')")
        GDatabase.Execute("DELETE FROM PartnerContract WHERE Partner_Code IN ('PTA', 'PTB', 'PTX', 'PTN')")
        GDatabase.Execute("DELETE FROM PartnerB2B WHERE Partner_Code IN ('PTA', 'PTB', 'PTX', 'PTN')")
        GDatabase.Execute("DELETE FROM Contract WHERE Code IN ('PTC1', 'PTC2', 'PTC3')")
        GDatabase.Execute("DELETE FROM Sale WHERE InternalRef='PT-SALE'")
        GDatabase.Execute("DELETE FROM Cashier WHERE Code='PTRO'")
        GDatabase.Execute("DELETE FROM CashierRight WHERE CashierCode='PTRO'")
    End Sub

    Private Function Shown(Of T As Form)(ByVal form As T) As T
        forms.Add(form)
        form.Show()
        Return form
    End Function

    Private Function OpenPartner(ByVal code As String, Optional ByVal tab As Integer = 0, Optional ByVal company As String = "01") As frmPartner
        Dim partner As New GDta.GPartner
        ' Find must succeed; a partner that is missing fails the test here instead of opening an
        ' empty form.
        Assert.True(partner.Find(New GBasic.GBString(company), New GBasic.GBString(code)))
        Dim form As frmPartner = Shown(New frmPartner(partner))
        ' Tab index 1 is used for contracts and tab 2 for B2B links in the tests below.
        form.TabControl1.SelectedIndex = tab
        Return form
    End Function

    Private Shared Function Codes(ByVal grid As C1TrueDBGrid, Optional ByVal col As Integer = 0) As String()
        ' Cells are trimmed and only codes beginning with PT or CC are kept, so other partners or
        ' contracts in the shared database do not count.
        Return Enumerable.Range(0, grid.Rows.Count).Select(Function(r) grid.Columns(col).CellText(r).Trim()).Where(Function(c) c.StartsWith("PT") OrElse c.StartsWith("CC")).ToArray()
    End Function

    ' A click on the row of the code, as the user makes it.
    Private Shared Sub ClickRow(ByVal grid As C1TrueDBGrid, ByVal code As String)
        ' First throws when the code is not in the grid.
        Dim row As Integer = Enumerable.Range(0, grid.Rows.Count).First(Function(r) grid.Columns(0).CellText(r).Trim() = code)
        ' Scrolling the row into view first makes its display rectangle usable as a click
        ' position.
        grid.FirstDisplayedScrollingRowIndex = row
        Dim cell As System.Drawing.Rectangle = grid.GetCellDisplayRectangle(1, row, False)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, cell.X + 5, cell.Y + 5, 0)
        ' The mouse handlers are not public, so they are called through TestHome.Invoke with a
        ' point 5 pixels inside column 1 of the row.
        TestHome.Invoke(grid, "OnMouseDown", e)
        TestHome.Invoke(grid, "OnMouseUp", e)
    End Sub

    Private Shared Function Count(ByVal sql As String, ByVal ParamArray args() As Object) As Integer
        Return CInt(GDatabase.Scalar(sql, args))
    End Function

    ' The list sorts on a header click and reverses on the next; the clicked partner alone is
    ' deleted after Yes, with its contract and B2B links.
    <Fact>
    Public Sub PartnerListSortsAndDeletes()
        Dim list As frmPartnerList = Shown(New frmPartnerList)
        Assert.Equal({"PTA", "PTB"}, Codes(list.TDBGrid1))
        ' The first header click on column 1 keeps PTA before PTB, and the second reverses the
        ' order.
        TestHome.Invoke(list, "TDBGrid1_HeadClick", list.TDBGrid1, New ColEventArgs(1))
        Assert.Equal({"PTA", "PTB"}, Codes(list.TDBGrid1))
        TestHome.Invoke(list, "TDBGrid1_HeadClick", list.TDBGrid1, New ColEventArgs(1))
        Assert.Equal({"PTB", "PTA"}, Codes(list.TDBGrid1))

        ClickRow(list.TDBGrid1, "PTA")
        TestHome.AnswerDialogs(Sub() list.cmdDelete.PerformClick(), DialogResult.Yes)

        Assert.Equal({"PTB"}, Codes(list.TDBGrid1))
        ' The partner, its contract links and its B2B links must all be gone, so the sum of the
        ' three counts is 0. PTB's own contract link must remain.
        Assert.Equal(0, Count("SELECT COUNT(*) FROM Partner WHERE Code='PTA'") + Count("SELECT COUNT(*) FROM PartnerContract WHERE Partner_Code='PTA'") + Count("SELECT COUNT(*) FROM PartnerB2B WHERE Partner_Code='PTA'"))
        Assert.Equal(1, Count("SELECT COUNT(*) FROM PartnerContract WHERE Partner_Code='PTB'"))
    End Sub

    ' A partner or contract with sales is not deleted; the list says why.
    <Theory>
    <InlineData("partner", "PTB")>
    <InlineData("contract", "PTC1")>
    Public Sub DeleteRefusedWithSales(ByVal kind As String, ByVal code As String)
        ' The sale names both PTB and PTC1, so one row blocks both cases of the theory.
        GDatabase.Execute("INSERT INTO Sale (CompanyCode, InternalRef, Partner_CompanyCode, Partner_Code, Contract_CompanyCode, Contract_Code) VALUES ('01', 'PT-SALE', '01', 'PTB', '01', 'PTC1')")
        Dim list As Form = Shown(If(kind = "partner", CType(New frmPartnerList, Form), New frmContractList))
        Dim grid As C1TrueDBGrid = CType(list.Controls("TDBGrid1"), C1TrueDBGrid)
        ClickRow(grid, code)

        ' The refusal is the last box shown, after the confirmation is answered Yes.
        Dim texts As List(Of String) = TestHome.AnswerDialogs(Sub() CType(list.Controls("cmdDelete"), Button).PerformClick(), DialogResult.Yes)

        Assert.Contains("Deletion refused: sales exist for this object.", texts.Last())
        Assert.Contains(code, Codes(grid))
        Assert.Equal(1, Count("SELECT COUNT(*) FROM " & If(kind = "partner", "Partner", "Contract") & " WHERE Code=@p0", code))
    End Sub

    ' A new partner's OK waits for the required fields; the save commits and reopening shows it;
    ' closing with a change asks first (No keeps the form).
    <Fact>
    Public Sub NewPartnerIsSavedAndReopened()
        Dim form As frmPartner = Shown(New frmPartner(New GDta.GPartner))
        form.mskCode.Text = "PTN"
        form.txtLabel.Text = "New shop"
        ' Code and label alone are not enough; the user and the cash desk must also be chosen.
        Assert.False(form.cmdOK.Enabled)
        form.GcmbUserCode.SelectItemByCodeAndSuffix("USER1", "01")
        form.GcmbCashDeskCode.SelectItemByCodeAndSuffix("WEB", "01")
        Assert.True(form.cmdOK.Enabled)
        form.cmdOK.PerformClick()
        ' A successful OK disposes the form.
        Assert.True(form.IsDisposed)

        ' Read through another connection: the save is committed.
        Dim other As Process = Process.Start(New ProcessStartInfo("sqlite3", """" & Path.Combine(TestHome.Folder, "Database", "GUIDta.db") & """ ""SELECT Label || '|' || UserCode || '|' || CashDeskCode FROM Partner WHERE CompanyCode='01' AND Code='PTN'""") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Assert.Equal("New shop|USER1|WEB", other.StandardOutput.ReadToEnd().Trim())
        form = OpenPartner("PTN")
        Assert.Equal({"PTN", "New shop", "USER1", "WEB"}, {form.lblCodeValue.Text, form.txtLabel.Text, form.GcmbUserCode.GetSelectedCode(), form.GcmbCashDeskCode.GetSelectedCode()})

        form.txtLabel.Text = "Renamed shop"
        ' Cancel with an unsaved change asks first; answering No leaves the form open.
        Dim texts As List(Of String) = TestHome.AnswerDialogs(Sub() form.cmdCancel.PerformClick(), DialogResult.No)
        Assert.Contains("Les modifications ne sont pas enregistrées", texts.Single())
        Assert.True(form.Visible)
    End Sub

    ' Without the SIEIUpdate right the form cannot be saved.
    <Fact>
    Public Sub PartnerOkNeedsTheUpdateRight()
        GDatabase.Execute("INSERT INTO Cashier (CompanyCode, Code, Name, Password) VALUES ('01', 'PTRO', 'Reader', 'ro-pass1')")
        ' PTRO gets only the SIEI right and not SIEIUpdate.
        GDatabase.Execute("INSERT INTO CashierRight (CompanyCode, CashierCode, RightCode) VALUES ('01', 'PTRO', 'SIEI')")
        TestHome.LoginAs("01", "PTRO", "ro-pass1")
        Dim form As frmPartner = OpenPartner("PTA")
        form.txtLabel.Text = "Changed"
        Assert.False(form.cmdOK.Enabled)
    End Sub

    ' A save whose last step fails leaves nothing of the earlier steps (one transaction).
    <Fact>
    Public Sub FailedSaveRollsBack()
        Dim form As frmPartner = OpenPartner("PTA", 2)
        form.txtLabel.Text = "Half saved"
        ' A second CC001 link for PTA is added, which is what makes the later save fail.
        TestHome.AnswerDialogs(Sub() form.cmdAddB2B.PerformClick(), Function(f) FillB2B(f, "CC001", "S-DUP"))

        Dim texts As List(Of String) = TestHome.AnswerDialogs(Sub() form.cmdOK.PerformClick(), DialogResult.OK)

        Assert.Contains("UNIQUE", texts.Single())
        ' The label change was made before the failing B2B insert, and it is still the old label,
        ' so the whole save was rolled back.
        Assert.Equal("Alpha shop", CStr(GDatabase.Scalar("SELECT Label FROM Partner WHERE Code='PTA'")))
        Assert.Equal("S-A", CStr(GDatabase.Scalar("SELECT GROUP_CONCAT(TicketSellerID) FROM PartnerB2B WHERE Partner_Code='PTA'")))
    End Sub

    Private Shared Function FillContract(ByVal f As Form, ByVal contract As String, ByVal clientId As String, ByVal login As String, ByVal password As String) As DialogResult
        Dim dialog As frmPartnerContract = TryCast(f, frmPartnerContract)
        ' Any other window, such as a message box, gets OK. An empty argument leaves its field as
        ' it is.
        If dialog Is Nothing Then Return DialogResult.OK
        If contract <> "" Then dialog.GcmbWebContractCode.BoundText = contract
        If clientId <> "" Then dialog.txtClientID.Text = clientId
        If login <> "" Then dialog.txtLogin.Text = login
        If password <> "" Then dialog.txtPassword.Text = password
        ' The dialog's own OK button is clicked, and None is returned instead of a result set from
        ' outside.
        dialog.cmdOK.PerformClick()
        Return DialogResult.None
    End Function

    Private Shared Function FillB2B(ByVal f As Form, ByVal customer As String, ByVal seller As String) As DialogResult
        Dim dialog As frmPartnerB2B = TryCast(f, frmPartnerB2B)
        If dialog Is Nothing Then Return DialogResult.OK
        dialog.GcmbContractCustomer.SelectItemByCodeAndSuffix(customer, "01")
        dialog.txtTicketSellerID.Text = seller
        dialog.cmdOK.PerformClick()
        Return DialogResult.None
    End Function

    ' A contract link is added, edited and another removed on tab 2, then saved with the partner.
    <Fact>
    Public Sub ContractLinksAreSavedWithThePartner()
        Dim form As frmPartner = OpenPartner("PTA", 1)
        ' After the add, the new PTC2 link is the current row, so Edit changes its login to
        ' la2-new.
        TestHome.AnswerDialogs(Sub() form.cmdAddContract.PerformClick(), Function(f) FillContract(f, "PTC2", "PT-A2", "la2", "secret22"))
        TestHome.AnswerDialogs(Sub() form.cmdEditContract.PerformClick(), Function(f) FillContract(f, "", "", "la2-new", ""))
        ' Row 0 is PTC1's link, which is then removed, leaving only PTC2.
        form.TDBGridContract.Bookmark = 0
        form.cmdRemoveContract.PerformClick()
        Assert.Equal({"PTC2"}, Codes(form.TDBGridContract))

        form.cmdOK.PerformClick()

        ' The saved row keeps the password entered at add time, the edited login and a
        ' LastPublishState of 1.
        Assert.Equal("PTC2|PT-A2|la2-new|secret22|1", CStr(GDatabase.Scalar("SELECT GROUP_CONCAT(Contract_Code || '|' || ClientID || '|' || Login || '|' || Password || '|' || LastPublishState) FROM PartnerContract WHERE Partner_Code='PTA'")))
    End Sub

    ' The contract dialog, from the partner's Add, refuses a short password, a client id used by this
    ' partner or another one of the company (also for a partner not yet saved), and credentials used
    ' elsewhere; each with its message, and the dialog stays.
    <Theory>
    <InlineData("PTA", "PT-NEW", "abc", "The password must have at least 6 characters.")>
    <InlineData("PTA", "pt-a1", "secret5", "This client ID is already used by another contract. [01-PTA-01-PTC1]")>
    <InlineData("", "PT-B1", "secret5", "This client ID is already used by another contract. [01-PTB-01-PTC1]")>
    <InlineData("PTA", "PT-SAME", "secret77", "Invalid credentials [02-PTX-02-PTC9]")>
    Public Sub ContractDialogRefuses(ByVal partnerCode As String, ByVal clientId As String, ByVal password As String, ByVal expected As String)
        ' An empty partner code opens an unsaved new partner, which is what the client-ID case for
        ' PT-B1 needs.
        Dim form As frmPartner = If(partnerCode = "", Shown(New frmPartner(New GDta.GPartner)), OpenPartner(partnerCode))
        form.TabControl1.SelectedIndex = 1
        ' The grid is compared afterwards, so a refused link must not be added.
        Dim before As String() = Codes(form.TDBGridContract)
        ' OK is clicked from the dialog's own loop (so that the timer answers the box); a dialog that
        ' stays open is closed as Abort a moment later.
        Dim texts As List(Of String) = TestHome.AnswerDialogs(Sub() form.cmdAddContract.PerformClick(),
                                              Function(f)
                                                  Dim dialog As frmPartnerContract = TryCast(f, frmPartnerContract)
                                                  If dialog Is Nothing Then Return DialogResult.OK
                                                  ' The fill and OK are posted into the dialog's own
                                                  ' message loop. The 300 ms timer then aborts a
                                                  ' dialog that stayed open after its refusal.
                                                  dialog.BeginInvoke(New Action(Sub()
                                                                                    FillContract(f, "PTC2", clientId, "same", password)
                                                                                    Dim later As New Timer With {.Interval = 300}
                                                                                    AddHandler later.Tick, Sub()
                                                                                                               later.Stop()
                                                                                                               dialog.DialogResult = DialogResult.Abort
                                                                                                           End Sub
                                                                                    later.Start()
                                                                                End Sub))
                                                  Return DialogResult.None
                                              End Function)

        ' "pt-a1" matches PTA's PT-A1, so the client-ID check ignores case.
        Assert.StartsWith(expected, texts(1))
        Assert.Equal(before, Codes(form.TDBGridContract))
    End Sub

    ' For company 02, whose configuration comes from 01: a B2B link to 01's customer CC001 is shown
    ' with its on-credit flag and saved.
    <Fact>
    Public Sub B2BLinkToTheConfigSuppliersCustomer()
        ' Company 02 takes its configuration from 01, so 01's customer CC001 can be chosen.
        TestHome.LoginAs("02", "ADMIN", "admin02")
        Dim form As frmPartner = OpenPartner("PTX", 2, "02")
        TestHome.AnswerDialogs(Sub() form.cmdAddB2B.PerformClick(), Function(f) FillB2B(f, "CC001", "S-X"))
        ' Column 3 of the first row shows the on-credit flag as "Credit".
        Assert.Equal({"CC001", "Credit"}, {form.TDBGridB2B.Columns(0).CellText(0).Trim(), form.TDBGridB2B.Columns(3).CellText(0).Trim()})

        form.cmdOK.PerformClick()

        Assert.Equal("CC001|S-X", CStr(GDatabase.Scalar("SELECT ContractCustomer_Code || '|' || TicketSellerID FROM PartnerB2B WHERE Partner_Code='PTX'")))
    End Sub

    ' The partner's contracts: print entry "0" writes PartnerContracts.txt and opens it.
    <Fact>
    Public Sub PrintsTheContractList()
        Dim form As frmPartner = OpenPartner("PTA", 1)
        ' The report is written under the configured local path, in its Log folder.
        Dim file As String = Path.Combine(GUIDta.GGlobal.GBasicGBGlobal_definst.GB.GLocalPath, "Log", "PartnerContracts.txt")

        TestHome.AnswerDialogs(Sub() form.cmdPrint.PerformClick(), DialogResult.OK)

        Dim lines As String() = IO.File.ReadAllLines(file)
        Assert.StartsWith("Demo Mountain Lifts - Partner Alpha shop - ", lines(0))
        ' The last line pads the label to 40 characters and the client ID, login and password to
        ' 21 each, then adds the publish state.
        Assert.Equal("Day".PadRight(40) & "PT-A1".PadRight(21) & "la".PadRight(21) & "secret1".PadRight(21) & "Non publié", lines.Last())
        ' The viewer was asked to open exactly one file, and it is this report.
        Assert.EndsWith("PartnerContracts.txt", IO.File.ReadAllLines(Opened).Single())
    End Sub

    ' A B2B link is added, the header sorts and reverses (the link to an unknown customer is not
    ' shown, and the columns stay), print writes b2b.txt, a link is removed, and the rest is saved
    ' with the partner.
    <Fact>
    Public Sub B2BLinksSortPrintAndSave()
        ' CC999 is not a known customer, so this link stays out of the grid, and Codes shows only
        ' CC001 and CC002.
        GDatabase.Execute("INSERT INTO PartnerB2B (Partner_CompanyCode, Partner_Code, ContracCustomer_CompanyCode, ContractCustomer_Code, TicketSellerID) VALUES ('01', 'PTA', '01', 'CC999', 'S-Z')")
        Dim form As frmPartner = OpenPartner("PTA", 2)
        Dim columns As Integer = form.TDBGridB2B.Columns.Count
        TestHome.AnswerDialogs(Sub() form.cmdAddB2B.PerformClick(), Function(f) FillB2B(f, "CC002", "S-B"))
        ' Column 2 sorts ascending on the first click and reverses on the second; the column count
        ' must not change when the grid is rebuilt.
        TestHome.Invoke(form, "TDBGridB2B_HeadClick", form.TDBGridB2B, New ColEventArgs(2))
        Assert.Equal({"CC001", "CC002"}, Codes(form.TDBGridB2B))
        Assert.Equal(columns, form.TDBGridB2B.Columns.Count)
        TestHome.Invoke(form, "TDBGridB2B_HeadClick", form.TDBGridB2B, New ColEventArgs(2))
        Assert.Equal({"CC002", "CC001"}, Codes(form.TDBGridB2B))

        form.cmdPrintB2B.PerformClick()
        ' The single path recorded by the fake viewer is the B2B report that was just printed.
        Dim printed As String = IO.File.ReadAllText(IO.File.ReadAllLines(Opened).Single())
        Assert.Contains("CC002 Snow Hotel Group".PadRight(40) & "      S-B", printed)

        ' After the reversal the order is CC002, CC001, so row 1 is the CC001 link.
        form.TDBGridB2B.Bookmark = 1
        form.cmdRemoveB2B.PerformClick()
        form.cmdOK.PerformClick()

        ' Only CC002|S-B is left after the save; the hidden CC999 link is not kept either.
        Assert.Equal("CC002|S-B", CStr(GDatabase.Scalar("SELECT GROUP_CONCAT(ContractCustomer_Code || '|' || TicketSellerID) FROM PartnerB2B WHERE Partner_Code='PTA'")))
    End Sub

    ' A contract is created and edited from the list; deleting one linked to partners shows
    ' them first: Cancel keeps it (and says so), OK deletes it with its links.
    <Fact>
    Public Sub ContractListCreatesEditsAndDeletes()
        Dim list As frmContractList = Shown(New frmContractList)
        ' The new contract becomes the current row, which is the row Open edits next.
        TestHome.AnswerDialogs(Sub() list.cmdNew.PerformClick(), Function(f) FillContractForm(f, "PTC3", "Month"))
        Assert.Equal("PTC3", list.TDBGrid1.Columns(0).Text.Trim())
        TestHome.AnswerDialogs(Sub() list.cmdOpen.PerformClick(), Function(f) FillContractForm(f, "", "Month pass"))
        ' The edit changes only the label; the cash desk model WEBM chosen at creation is kept.
        Assert.Equal("Month pass|WEBM", CStr(GDatabase.Scalar("SELECT Label || '|' || CashDeskModelCode FROM Contract WHERE Code='PTC3'")))

        ClickRow(list.TDBGrid1, "PTC1")
        Dim linked As New List(Of String)
        ' Cancel on the delete list keeps the contract. The list named both partners linked to
        ' PTC1.
        Dim texts As List(Of String) = TestHome.AnswerDialogs(Sub() list.cmdDelete.PerformClick(), DeleteList(DialogResult.Cancel, linked))
        Assert.Equal({"Partner PTA Alpha shop", "Partner PTB Beta shop"}, linked)
        Assert.StartsWith("Suppression de PTC1 annulée.", texts.Last())
        Assert.Equal(1, Count("SELECT COUNT(*) FROM Contract WHERE Code='PTC1'"))

        ClickRow(list.TDBGrid1, "PTC1")
        ' OK deletes PTC1 together with its partner links.
        TestHome.AnswerDialogs(Sub() list.cmdDelete.PerformClick(), DeleteList(DialogResult.OK, New List(Of String)))
        Assert.Equal(0, Count("SELECT COUNT(*) FROM Contract WHERE Code='PTC1'") + Count("SELECT COUNT(*) FROM PartnerContract WHERE Contract_Code='PTC1'"))
        Assert.DoesNotContain("PTC1", Codes(list.TDBGrid1))
    End Sub

    ' Yes to the question, the answer to the delete list (whose objects go to linked).
    Private Shared Function DeleteList(ByVal answer As DialogResult, ByVal linked As List(Of String)) As Func(Of Form, DialogResult)
        Return Function(f)
                   ' Every window other than the delete list, such as the initial question, is
                   ' answered Yes.
                   If f.Name <> "GDeleteList" Then Return DialogResult.Yes
                   linked.AddRange(CType(f.Controls("lstObjects"), ListBox).Items.Cast(Of String)())
                   Return answer
               End Function
    End Function

    Private Shared Function FillContractForm(ByVal f As Form, ByVal code As String, ByVal label As String) As DialogResult
        Dim form As frmContract = TryCast(f, frmContract)
        If form Is Nothing Then Return DialogResult.OK
        ' An empty code means an existing contract is being edited, so the code and the model are
        ' left unchanged and only the label is set.
        If code <> "" Then
            form.mskCode.Text = code
            form.GcmbCaskDeskModelCode.SelectItemByCodeAndSuffix("WEBM", "01")
        End If
        form.txtLabel.Text = label
        form.cmdOK.PerformClick()
        Return DialogResult.None
    End Function

End Class

Imports System.Collections.ObjectModel
Imports System.IO
Imports System.Reflection
Imports GData
Imports GUIDta

' Monitoring start, order follow-up and audit log on a company of its own, M6 (admin
' ADMIN/m6admin): partner MP6 with contract MC6 and partner MQ6 with contract MC7; orders A (MP6/MC6,
' integrated, kiosk, a booking without identification that became a sale), B (MP6/MC6, web, a failed
' item) and C (MQ6/MC7, a cancellation); audit rows stamped 2099 whose state starts with "m6 ".
Public Class MonitoringTests

    ''' <summary>
    ''' The value read here is discarded; the property is only read once before the first database
    ''' statement runs.
    ''' </summary>
    Public Sub New()
        Dim unused As String = TestHome.Folder
        ' Each entry ends in its company column, so appending ='M6' gives, for example, DELETE
        ' FROM Partner WHERE CompanyCode='M6'. Clearing this company's rows first lets the
        ' constructor run again over rows an earlier test left behind.
        For Each table As String In {"Company WHERE Code", "Cashier WHERE CompanyCode", "DTAConfig WHERE CompanyCode", "Partner WHERE CompanyCode",
                                     "Contract WHERE CompanyCode", "PartnerContract WHERE Partner_CompanyCode", "WebOrder WHERE CompanyCode", "Sale WHERE CompanyCode"}
            GDatabase.Execute("DELETE FROM " & table & "='M6'")
        Next
        ' These child tables are matched by the M6- prefix that every order reference built below
        ' carries (M6-A, M6-B, M6-C).
        For Each table As String In {"WebOrderItem", "WebTicketItem", "WebAttribute"}
            GDatabase.Execute("DELETE FROM " & table & " WHERE InternalRef LIKE 'M6-%'")
        Next
        ' Audit rows are matched by their state text instead of a company, so the row stamped for
        ' company 01 ('m6 other company') is removed as well.
        GDatabase.Execute("DELETE FROM AuditLog WHERE State LIKE 'm6 %'")
        GDatabase.Execute("INSERT INTO Company (Code, Name) VALUES ('M6', 'Monitoring test')")
        ' IsAdmin 1 and this password are what the LoginAs call at the end of the constructor
        ' uses; the delete test also expects the delete button to be visible to this cashier.
        GDatabase.Execute("INSERT INTO Cashier (CompanyCode, Code, Password, IsAdmin) VALUES ('M6', 'ADMIN', 'm6admin', 1)")
        GDatabase.Execute("INSERT INTO DTAConfig (CompanyCode) VALUES ('M6')")
        ' Each partner gets exactly one contract through PartnerContract: MP6 with MC6 and MQ6
        ' with MC7.
        GDatabase.Execute("INSERT INTO Partner (CompanyCode, Code, Label) VALUES ('M6', 'MP6', 'Kiosk'), ('M6', 'MQ6', 'Agency')")
        GDatabase.Execute("INSERT INTO Contract (CompanyCode, Code, Label) VALUES ('M6', 'MC6', 'Day'), ('M6', 'MC7', 'Week')")
        GDatabase.Execute("INSERT INTO PartnerContract (Partner_CompanyCode, Partner_Code, Contract_CompanyCode, Contract_Code) VALUES ('M6', 'MP6', 'M6', 'MC6'), ('M6', 'MQ6', 'M6', 'MC7')")
        ' Fields per order: suffix, partner, contract, client name, ticket seller, order date,
        ' accounting/integration date (Nothing for B and C), operation type, amount. The amounts
        ' 40.5 + 20 - 10 give the 50.5 footer total, and the order dates give the grid order A, B,
        ' C.
        For Each o As Object() In {New Object() {"A", "MP6", "MC6", "Anna Muster", "M6-SELLER", "2026-02-01 10:00:00", "2026-02-02 08:00:00", 0, 40.5},
                                   New Object() {"B", "MP6", "MC6", "Bob Gruber", "M6-SELLER", "2026-02-03 10:00:00", Nothing, 0, 20},
                                   New Object() {"C", "MQ6", "MC7", "Carla Roth", "M6-OTHER", "2026-02-05 10:00:00", Nothing, 1, -10}}
            ' @p9 fills both OrderDate and InsertDate, and @p10 fills both AccountingDate and
            ' IntegrationDate, so A alone is integrated. The argument order passes o(4) before
            ' o(3) because TicketSellerId comes before ClientName in the column list.
            GDatabase.Execute("INSERT INTO WebOrder (InternalRef, CompanyCode, Partner_CompanyCode, Partner_Code, Contract_CompanyCode, Contract_Code, Id, ConfirmationNumber, PaymentTransactionCode, VoucherNumber, TicketSellerId, ClientName, ContactId, OrderDate, InsertDate, AccountingDate, IntegrationDate, OperationType, OrderAmount) " &
                              "VALUES (@p0, 'M6', 'M6', @p1, 'M6', @p2, @p3, @p4, @p5, @p6, @p7, @p8, '', @p9, @p9, @p10, @p10, @p11, @p12)",
                              "M6-" & o(0), o(1), o(2), "M6-ORD-" & o(0), "M6-CNF-" & o(0), "M6-PAY-" & o(0), "M6-V-" & o(0), o(4), o(3), o(5), o(6), o(7), o(8))
        Next
        ' Only A's item has a ValidFrom (02-05), which the validity filter ">2026-02-04" needs.
        ' B's first item failed (error code 5, not successful), which puts B alone under order
        ' state 2.
        GDatabase.Execute("INSERT INTO WebOrderItem (InternalRef, Id, ItemType, OrderType, ValidFrom, ErrorCode, SuccessfulFlag, ErrorMessage) VALUES " &
                          "('M6-A', 'I1', 'T', 2, '2026-02-05 00:00:00', 0, 1, ''), ('M6-B', 'I1', 'O', 0, NULL, 5, 0, 'Refused'), ('M6-B', 'I2', 'T', 0, NULL, 0, 1, ''), ('M6-C', 'I1', 'T', 1, NULL, 0, 1, '')")
        ' A and B are booked without identification, and only C has an identification code. This
        ' is what the details test and the identification filter rely on.
        GDatabase.Execute("INSERT INTO WebTicketItem (InternalRef, OrderItemId, Id, IdentificationCode, PermissionSerialNumber, IsBookingWithoutIdentification) VALUES " &
                          "('M6-A', 'I1', 'T1', NULL, 'M6-PSN-A', 1), ('M6-B', 'I2', 'T1', NULL, 'M6-PSN-B', 1), ('M6-C', 'I1', 'T1', 'M6-ID-C', 'M6-PSN-C', 0)")
        ' B has Channel=Web but Note=Kiosk. A value search for "kiosk" therefore keeps A and B,
        ' while the key-and-value search "Channel=kiosk" keeps only A; both expectations are
        ' matched in lower case.
        GDatabase.Execute("INSERT INTO WebAttribute (InternalRef, OwnerType, AKey, AValue) VALUES ('M6-A', 'O', 'Channel', 'Kiosk'), ('M6-B', 'O', 'Channel', 'Web'), ('M6-B', 'O', 'Note', 'Kiosk')")
        ' A sale for A under A's confirmation number. The details test expects A as produced and
        ' B, which has no sale, as waiting for production.
        GDatabase.Execute("INSERT INTO Sale (CompanyCode, InternalRef, Reference, Amount) VALUES ('M6', 'M6-A', 'M6-CNF-A', 40.5)")
        ' Newest first: order received (05), sale failed (04), link started (03), other company
        ' (02). A TOP 2 query keeps the first two. The '?' row with service -1 appears only when
        ' system rows are shown, and the last row belongs to company 01.
        GDatabase.Execute("INSERT INTO AuditLog (InsertDate, LogType, Service, Partner_CompanyCode, Partner_Code, Contract_Code, State) VALUES " &
                          "('2099-01-05 10:00:00', 1, 3, 'M6', 'MP6', 'MC6', 'm6 order received'), ('2099-01-04 10:00:00', 2, 4, 'M6', 'MP6', 'MC6', 'm6 sale failed'), " &
                          "('2099-01-03 10:00:00', 1, -1, '?', '?', '?', 'm6 link started'), ('2099-01-02 10:00:00', 1, 3, '01', 'WEBSH', 'WINTR', 'm6 other company')")
        ' Logging in as M6's administrator makes the forms below work on this company.
        TestHome.LoginAs("M6", "ADMIN", "m6admin")
    End Sub

    ' Runs the action; each window it shows is handed to answer, which closes it (a window shown again
    ' is handed again).
    Private Shared Sub WithWindows(ByVal action As Action, ByVal answer As Action(Of Form))
        ' Forms already open before the action are marked as handled so that they are never
        ' answered. watched records the forms whose VisibleChanged handler is already attached, so
        ' the handler is added only once per form.
        Dim handled As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim watched As New HashSet(Of Form)
        ' A Windows Forms timer ticks through the message loop, so answers arrive while the
        ' action's modal windows pump messages. An action that never pumps messages gets no
        ' answers.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   ' ToList takes a snapshot because answer may close forms, which
                                   ' changes OpenForms during the loop.
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       Dim window As Form = f
                                       ' Hiding a window removes it from handled, so the same
                                       ' instance is answered again when it is shown again.
                                       If watched.Add(window) Then AddHandler window.VisibleChanged, Sub() If Not window.Visible Then handled.Remove(window)
                                       ' HashSet.Add returns False for a window that is already
                                       ' handled, so each showing is answered only once.
                                       If window.Visible AndAlso handled.Add(window) Then answer(window)
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            ' The timer is stopped even when the action throws, so no stale answers reach later
            ' tests.
            timer.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' The form is shown modelessly, so the test can drive its controls directly without a dialog
    ''' loop.
    ''' </summary>
    Private Shared Function FollowUp() As frmOrderFollowUp
        Dim form As New frmOrderFollowUp
        form.Show()
        Return form
    End Function

    ' The order ids of the follow-up grid, in grid order.
    Private Shared Function Listed(ByVal form As frmOrderFollowUp) As String
        ' Column 4 holds the order id; stripping M6-ORD- turns three rows into "A,B,C", and an
        ' empty grid gives "".
        Return String.Join(",", Enumerable.Range(0, form.tdbgOrder.Rows.Count).Select(Function(i) CStr(form.tdbgOrder.Columns(4).CellValue(i))).Select(Function(id) id.Replace("M6-ORD-", "")).ToArray())
    End Function

    ' A control of the form by its name.
    Private Shared Function ControlOf(Of T)(ByVal form As Form, ByVal name As String) As T
        ' GetProperty returns Nothing for an unknown name, and GetValue then fails with a
        ' NullReferenceException.
        Return CType(form.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form, Nothing), T)
    End Function

    Private Shared Sub SelectOrder(ByVal form As frmOrderFollowUp, ByVal id As String)
        ' The bookmark is the row index of that order. First throws if the order is not listed, so
        ' the grid must be filtered before this is called.
        form.tdbgOrder.Bookmark = Enumerable.Range(0, form.tdbgOrder.Rows.Count).First(Function(i) CStr(form.tdbgOrder.Columns(4).CellValue(i)) = "M6-ORD-" & id)
    End Sub

    ' "monitoring" starts on the admin password, asked again after a wrong one; the right one opens
    ' the main window with the monitoring buttons, Cancel ends the program.
    <Theory>
    <InlineData("wrong1|admin01", True)>
    <InlineData("wrong1|", False)>
    Public Sub MonitoringStartAsksAdminPassword(ByVal answers As String, ByVal mainShown As Boolean)
        ' MyProject is not public, so its Application instance is reached by reflection.
        ' InternalCommandLine is then set on it so that GGlobal.main runs with the single argument
        ' monitoring.
        Dim app As Object = GetType(GGlobal).Assembly.GetType("GUIDta.My.MyProject").GetProperty("Application", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing, Nothing)
        Dim commandLine As PropertyInfo = GetType(Microsoft.VisualBasic.ApplicationServices.ConsoleApplicationBase).GetProperty("InternalCommandLine", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' main replaces these globals; they are put back in the same index order in the Finally
        ' block so later tests keep their state.
        Dim saved As Object() = {GGlobal.UI, GGlobal.MMessage, GGlobal.MHelp, GGlobal.DTAConfig, GGlobal.GBasicGBGlobal_definst, GGlobal.GUIGUIGlobal_definst, GGlobal.GGPLApplication_definst}
        ' "wrong1|admin01" queues wrong1 and then admin01. "wrong1|" queues wrong1 and then "",
        ' and an empty answer is taken as Cancel.
        Dim passwords As New Queue(Of String)(answers.Split("|"c))
        Dim prompts As Integer = 0
        Dim buttons As String = Nothing
        commandLine.SetValue(app, New ReadOnlyCollection(Of String)({"monitoring"}), Nothing)
        Try
            WithWindows(AddressOf GGlobal.main,
                        Sub(f As Form)
                            If f.Name = "GPassword" Then
                                prompts += 1
                                Dim password As String = passwords.Dequeue()
                                f.Controls("txtPassword").Text = password
                                ' Setting DialogResult on a modally shown form closes it with that
                                ' result.
                                f.DialogResult = If(password = "", DialogResult.Cancel, DialogResult.OK)
                            ElseIf TypeOf f Is frmMain Then
                                Dim main As frmMain = CType(f, frmMain)
                                ' Boolean & String concatenation yields "True"/"False". The
                                ' expected "True True True False" means both monitoring buttons
                                ' and the audit log menu are on, while the partner menu is
                                ' disabled.
                                buttons = main.ToolStripButtonOrderFollowUp.Visible & " " & main.ToolStripButtonAuditLog.Visible & " " & main.mnuAuditLog.Enabled & " " & main.mnuPartner.Enabled
                                ' The close is posted and runs after this timer tick returns.
                                main.BeginInvoke(New MethodInvoker(AddressOf main.Close))
                            Else
                                ' Any other window is answered Yes.
                                f.DialogResult = DialogResult.Yes
                            End If
                        End Sub)
        Finally
            ' Clearing the overridden command line keeps the monitoring argument from reaching
            ' later calls that read it.
            commandLine.SetValue(app, Nothing, Nothing)
            GGlobal.UI = CType(saved(0), GGUIDTA) : GGlobal.MMessage = CType(saved(1), GBasic.GMMessage) : GGlobal.MHelp = CType(saved(2), GBasic.GMHelp)
            GGlobal.DTAConfig = CType(saved(3), GDta.GConfig) : GGlobal.GBasicGBGlobal_definst = CType(saved(4), GBasic.GBGlobal)
            GGlobal.GUIGUIGlobal_definst = CType(saved(5), GUI.GUIGlobal) : GGlobal.GGPLApplication_definst = CType(saved(6), GPLApplication.GGPLApplication)
        End Try
        ' Both cases see two prompts: wrong then right, or wrong then cancelled. buttons stays
        ' Nothing when the main window never appears.
        Assert.Equal(2, prompts)
        Assert.Equal(If(mainShown, "True True True False", Nothing), buttons)
    End Sub

    ' Filter lists the company's orders by order date with the total in the footer; Reset empties it.
    <Fact> Public Sub FollowUpListsOrdersWithTotal()
        Dim form As frmOrderFollowUp = FollowUp()
        ' With no criteria set, Filter lists all three M6 orders by order date.
        form.cmdFilter.PerformClick()
        Assert.Equal("A,B,C", Listed(form))
        ' Column 9's footer total: 40.5 + 20 - 10 = 50.5.
        Assert.Contains("50.5", form.tdbgOrder.Columns(9).FooterText)
        Assert.True(form.cmdOpen.Enabled)
        form.txtClientName.Text = "roth"
        ' Reset clears both the criteria and the grid, which leaves Open with no row to act on.
        form.cmdReset.PerformClick()
        Assert.Equal("", form.txtClientName.Text)
        Assert.Equal("", Listed(form))
        Assert.False(form.cmdOpen.Enabled)
        form.Close()
    End Sub

    ' The criteria of the follow-up (standard and advanced) and the orders they keep.
    <Theory>
    <InlineData("chkOrderDate", ">=2026-02-03", "B,C")>
    <InlineData("chkInsertDate", "<2026-02-03", "A")>
    <InlineData("chkAccountingDate", "=2026-02-02", "A")>
    <InlineData("chkValidityDate", ">2026-02-04", "A")>
    <InlineData("cmbOrderStat", "1", "A,C")>
    <InlineData("cmbOrderStat", "2", "B")>
    <InlineData("cmbOperationType", "2", "C")>
    <InlineData("cmbIntegration", "1", "A")>
    <InlineData("cmbIntegration", "2", "B,C")>
    <InlineData("cmbOrderType", "3", "A")>
    <InlineData("cmbContract", "MC7", "C")>
    <InlineData("cmbPartner", "MP6", "A,B")>
    <InlineData("txtAttributeKey", "Channel=kiosk", "A")>
    <InlineData("txtAttributeValue", "kiosk", "A,B")>
    <InlineData("txtPermissionSerialNumber", " M6-PSN-C ", "C")>
    <InlineData("txtIdentification", "M6-ID-C", "C")>
    <InlineData("txtOrderID", "M6-ORD-B", "B")>
    <InlineData("txtTicketSellerId", "M6-OTHER", "C")>
    <InlineData("txtClientName", "muster", "A")>
    <InlineData("txtPaymentTransactionCode", "M6-PAY-B", "B")>
    <InlineData("txtVoucher", "M6-V-C", "C")>
    <InlineData("txtConfirmationNumber", "M6-CNF-A", "A")>
    Public Sub FollowUpCriteriaFilterOrders(ByVal control As String, ByVal value As String, ByVal expected As String)
        Dim form As frmOrderFollowUp = FollowUp()
        ' The advanced criteria are shown first, so their controls are set on the visible panel.
        form.cmdMoreCriteria.PerformClick()
        Dim target As Object = ControlOf(Of Object)(form, control)
        If TypeOf target Is CheckBox Then
            Dim dates As New Dictionary(Of String, String()) From {{"chkOrderDate", {"pkrOrderDate", "cmbCompOrdDate"}}, {"chkInsertDate", {"pkrInsertDate", "cmbCompInsertDate"}},
                                                                   {"chkAccountingDate", {"pkrAccountingDate", "cmbCompAccountingDate"}}, {"chkValidityDate", {"pkrStartValidityDate", "cmbCompValDate"}}}
            CType(target, CheckBox).Checked = True
            ' Trailing digits and dashes are trimmed, so ">=2026-02-03" leaves the comparator ">="
            ' and the date part "2026-02-03".
            Dim comparator As String = value.TrimEnd("0123456789-".ToCharArray())
            ControlOf(Of DateTimePicker)(form, dates(control)(0)).Value = Date.Parse(value.Substring(comparator.Length))
            ControlOf(Of ComboBox)(form, dates(control)(1)).SelectedItem = comparator
        ElseIf TypeOf target Is ComboBox Then
            Dim list As ComboBox = CType(target, ComboBox)
            Dim index As Integer
            ' A numeric value is used as an index. Otherwise the item with that text is selected,
            ' for example MC7, and a text that is not found gives -1, which clears the selection.
            list.SelectedIndex = If(Integer.TryParse(value, index), index, list.Items.Cast(Of Object)().ToList().FindIndex(Function(item) item.ToString() = value))
        ElseIf value.Contains("=") Then
            form.txtAttributeKey.Text = value.Split("="c)(0)
            form.txtAttributeValue.Text = value.Split("="c)(1)
        Else
            ' The serial number " M6-PSN-C " is entered with spaces and is still expected to find
            ' C.
            CType(target, TextBox).Text = value
        End If
        form.cmdFilter.PerformClick()
        Assert.Equal(expected, Listed(form))
        form.Close()
    End Sub

    ' A row opens the order's details: the order's properties, with the CRM production state of an
    ' order booked without identification.
    <Theory>
    <InlineData("A", "produced")>
    <InlineData("B", "waiting for production")>
    Public Sub FollowUpOpensOrderDetails(ByVal id As String, ByVal crm As String)
        Dim form As frmOrderFollowUp = FollowUp()
        form.cmdFilter.PerformClick()
        SelectOrder(form, id)
        Dim shown As New List(Of String)
        ' Every window opened by Open is cast to the detail form, so any other window would make
        ' the cast throw. The window's title and its property list are recorded before it is
        ' closed.
        WithWindows(Sub() form.cmdOpen.PerformClick(),
                    Sub(f As Form)
                        Dim detail As frmOrderFollowUpDetail = CType(f, frmOrderFollowUpDetail)
                        shown.Add(detail.Text)
                        shown.AddRange(detail.ListViewProperties.Items.Cast(Of ListViewItem)().Select(Function(item) item.Text & "=" & item.SubItems(1).Text))
                        detail.Close()
                    End Sub)
        form.Close()
        Assert.Equal("Order details", shown(0))
        Assert.Contains("Id=M6-ORD-" & id, shown)
        Assert.Contains("In CRM=" & crm, shown)
    End Sub

    ' The three print entries build their report from the grid (list, detailed list) or from the
    ' current row's order, and the viewer writes it out.
    <Theory>
    <InlineData("Order list", "OrderViewListReport", "Orders", "M6-ORD-A|M6-ORD-B|M6-ORD-C")>
    <InlineData("Order", "OrderViewReport", "Order", "M6-ORD-C")>
    <InlineData("Detailed order list", "DetailledOrderList", "Detailed order list", "M6-ID-C|M6-PSN-A|PLblPartner: Partner / contract")>
    Public Sub FollowUpPrintsReports(ByVal entry As String, ByVal report As String, ByVal title As String, ByVal expected As String)
        Dim file As String = Path.Combine(TestHome.Folder, "log", "Reports", report & ".txt")
        ' The old report is deleted, so reading the file afterwards proves that this run wrote it.
        If IO.File.Exists(file) Then IO.File.Delete(file)
        ' FakeViewer returns the previous PATH, which the Finally block restores.
        Dim searchPath As String = TestHome.FakeViewer(Path.Combine(TestHome.Folder, "opened-reports.txt"))
        Dim form As frmOrderFollowUp = FollowUp()
        Try
            form.cmdFilter.PerformClick()
            ' C is made the current row so the single-order report is built for C only; the last
            ' assertion checks that A is absent from it.
            SelectOrder(form, "C")
            WithWindows(Sub() form.cmdPrint.PerformClick(),
                        Sub(f As Form)
                            If f.Name = "GPrintList" Then
                                Dim list As ListBox = CType(f.Controls("lstReports"), ListBox)
                                list.SelectedIndex = list.Items.IndexOf(entry)
                            End If
                            ' Every window is answered OK; the report list first gets the entry
                            ' under test selected.
                            f.DialogResult = DialogResult.OK
                        End Sub)
        Finally
            Environment.SetEnvironmentVariable("PATH", searchPath)
            form.Close()
        End Try
        Dim text As String = IO.File.ReadAllText(file)
        ' CRLF is turned into LF, so the title line matches whichever line ending the report uses.
        Assert.StartsWith(title & vbLf, text.Replace(vbCrLf, vbLf))
        For Each part As String In expected.Split("|"c)
            Assert.Contains(part, text)
        Next
        If report = "OrderViewReport" Then Assert.DoesNotContain("M6-ORD-A", text)
    End Sub

    ' An administrator deletes the current row's order once confirmed; No keeps it.
    <Theory>
    <InlineData(DialogResult.Yes, "A,C")>
    <InlineData(DialogResult.No, "A,B,C")>
    Public Sub FollowUpDeletesOrderAfterConfirmation(ByVal answer As DialogResult, ByVal expected As String)
        Dim form As frmOrderFollowUp = FollowUp()
        form.cmdFilter.PerformClick()
        ' The delete button is visible because the M6 cashier is an administrator.
        Assert.True(form.cmdDelete.Visible)
        SelectOrder(form, "B")
        Dim asked As List(Of String) = TestHome.AnswerDialogs(Sub() form.cmdDelete.PerformClick(), answer)
        ' Exactly one confirmation is asked, whatever the answer.
        Assert.Single(asked)
        Assert.Equal(expected, Listed(form))
        ' Filtering again reloads from the database, so the deletion (or its absence) is checked
        ' beyond the grid alone.
        form.cmdFilter.PerformClick()
        Assert.Equal(expected, Listed(form))
        form.Close()
    End Sub

    ' The audit log's TOP n query with the company and system filters, the filter bar's text and
    ' the log type and service dropdowns (the State filter "m6*" keeps this test's rows).
    <Theory>
    <InlineData("*", False, 20, 0, 0, "order received,sale failed,other company")>
    <InlineData("*", True, 20, 0, 0, "order received,sale failed,link started,other company")>
    <InlineData("01", True, 20, 0, 0, "link started,other company")>
    <InlineData("*", True, 2, 0, 0, "order received,sale failed")>
    <InlineData("*", True, 20, 2, 0, "sale failed")>
    <InlineData("*", True, 20, 0, 4, "order received,other company")>
    Public Sub AuditLogFilters(ByVal company As String, ByVal system As Boolean, ByVal top As Integer, ByVal logType As Integer, ByVal service As Integer, ByVal expected As String)
        Dim form As New frmAuditLog
        form.Show()
        ' "*" keeps every company, while "01" limits the rows to that company's.
        form.cmbCompanyCode.SelectedItem = company
        form.chkDisplaySystemLog.Checked = system
        form.updTop.Value = top
        ' Column 5 is the state; the "m6*" filter leaves out rows from other tests.
        form.TDBGrid1.Columns(5).FilterText = "m6*"
        ' A pick in a dropdown of the filter bar: the dropdown's row and the column's filter text.
        If logType > 0 Then
            ' The bookmark is a row of the dropdown, and the column filter takes that row's
            ' display text. It does not take the row number: row 4 of the service dropdown keeps
            ' the two rows stored with service 3.
            form.C1TrueDBDropdownLogType.Bookmark = logType
            form.TDBGrid1.Columns(1).FilterText = form.C1TrueDBDropdownLogType.Columns(0).CellText(logType)
        End If
        If service > 0 Then
            form.C1TrueDBDropdownService.Bookmark = service
            form.TDBGrid1.Columns(2).FilterText = form.C1TrueDBDropdownService.Columns(0).CellText(service)
        End If
        form.cmdRefresh.PerformClick()
        ' Empty or DBNull cells are skipped, and Substring(3) drops the "m6 " prefix, so "m6 sale
        ' failed" becomes "sale failed".
        Dim states As String = String.Join(",", Enumerable.Range(0, form.TDBGrid1.Rows.Count).Select(Function(i) form.TDBGrid1.Columns(5).CellValue(i)).
                                                  Where(Function(s) s IsNot Nothing AndAlso Not IsDBNull(s)).Select(Function(s) CStr(s).Substring(3)).ToArray())
        form.Close()
        Assert.Equal(expected, states)
    End Sub
End Class

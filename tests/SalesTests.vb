Imports System.Data
Imports System.IO
Imports GData
Imports GUIDta

' Sale generation (from the menu's dialog, and automatic) on a company of its own, S5: partner P5
' (cash desk W5) linked to contracts C5A and C5B; orders A1 (C5A, two days ago), A2 (C5A, today) and
' B1 (C5B, two days ago, with a failed item, so it never integrates).
Public Class SalesTests

    Private Shared ReadOnly LockPath As String = Path.Combine(TestHome.Folder, "History", "Guidta", "SaleGenerator.txt")

    Public Sub New()
        For Each table As String In {"Company WHERE Code", "Cashier WHERE CompanyCode", "Partner WHERE CompanyCode", "Contract WHERE CompanyCode",
                                     "PartnerContract WHERE Partner_CompanyCode", "WebOrder WHERE CompanyCode", "Sale WHERE CompanyCode", "CashState WHERE CompanyCode"}
            GDatabase.Execute("DELETE FROM " & table & "='S5'")
        Next
        GDatabase.Execute("DELETE FROM WebOrderItem WHERE InternalRef LIKE 'S5-%'")
        GDatabase.Execute("INSERT INTO Company (Code, Name, Mail, MailServerName) VALUES ('S5', 'Sales test', 's5@sales.test', '')")
        GDatabase.Execute("INSERT INTO Cashier (CompanyCode, Code, Mail, DTAMailAlertOK, DTAMailAlertKO) VALUES ('S5', 'OKC', 'ok@s5.test', 1, 0), ('S5', 'KOC', 'ko@s5.test', 0, 1)")
        GDatabase.Execute("INSERT INTO Partner (CompanyCode, Code, Label, CashDeskCode, CashDeskCompanyCode, UserCode) VALUES ('S5', 'P5', 'Shop', 'W5', 'S5', 'OKC')")
        GDatabase.Execute("INSERT INTO Contract (CompanyCode, Code, Label) VALUES ('S5', 'C5A', 'Day'), ('S5', 'C5B', 'Week')")
        GDatabase.Execute("INSERT INTO PartnerContract (Partner_CompanyCode, Partner_Code, Contract_CompanyCode, Contract_Code) VALUES ('S5', 'P5', 'S5', 'C5A'), ('S5', 'P5', 'S5', 'C5B')")
        For Each o As Object() In {New Object() {"A1", "C5A", -2, 0}, New Object() {"A2", "C5A", 0, 0}, New Object() {"B1", "C5B", -2, 12}}
            GDatabase.Execute("INSERT INTO WebOrder (InternalRef, CompanyCode, Partner_CompanyCode, Partner_Code, Contract_CompanyCode, Contract_Code, Id, ConfirmationNumber, OrderDate, OrderAmount) VALUES (@p0, 'S5', 'S5', 'P5', 'S5', @p1, @p2, @p3, @p4, 10)",
                              "S5-" & o(0), o(1), o(0), "CNF-" & o(0), Today.AddDays(CInt(o(2))).ToString("yyyy-MM-dd 10:00:00"))
            GDatabase.Execute("INSERT INTO WebOrderItem (InternalRef, Id, ErrorCode, SuccessfulFlag, ErrorMessage) VALUES (@p0, 'OI-1', @p1, @p2, 'Refused')", "S5-" & o(0), o(3), If(CInt(o(3)) = 0, 1, 0))
        Next
        If File.Exists(LockPath) Then File.Delete(LockPath)
    End Sub

    Private Shared Function Integrated() As String
        Return String.Join(",", GDatabase.GetTable("SELECT Id FROM WebOrder WHERE CompanyCode='S5' AND IntegrationDate IS NOT NULL ORDER BY Id").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))))
    End Function

    ' The menu's dialog runs frmSaleGeneration for the ticked contracts (none: all), the date and
    ' the all-orders flag; the generation window shows the generator's events and the outcome.
    <Theory>
    <InlineData("C5A", -1, False, "A1", "Integration succeeded")>
    <InlineData("", -5, True, "A1,A2", "Integration failed")>
    Public Sub MenuDialogGeneratesSales(ByVal contract As String, ByVal days As Integer, ByVal allOrders As Boolean, ByVal expected As String, ByVal outcome As String)
        Dim title As String = Nothing
        Dim tree As New List(Of String)
        Dim form As frmSaleFollowUp = Nothing
        TestHome.AsCompany(Sub()
                 form = New frmSaleFollowUp
                 form.Show()
                 For i As Integer = 0 To form.lstContracts.Items.Count - 1
                     If contract <> "" AndAlso form.lstContracts.Items(i).ToString().StartsWith(contract) Then form.lstContracts.SetItemChecked(i, True)
                 Next
                 form.pkrAccountingDate.Value = Today.AddDays(days)
                 form.chkAllOrders.Checked = allOrders
                 Dim timer As New Timer With {.Interval = 100}
                 AddHandler timer.Tick, Sub()
                                            Dim gen As frmSaleGeneration = Application.OpenForms.OfType(Of frmSaleGeneration)().FirstOrDefault()
                                            If gen Is Nothing OrElse Not gen.cmdOK.Enabled Then Return
                                            timer.Stop()
                                            title = gen.lblTitle.Text
                                            Dim walk As Action(Of TreeNodeCollection) = Nothing
                                            walk = Sub(nodes)
                                                       For Each n As TreeNode In nodes
                                                           tree.Add(n.Text)
                                                           walk(n.Nodes)
                                                       Next
                                                   End Sub
                                            walk(gen.TraceTreeView.Nodes)
                                            gen.cmdOK.PerformClick()
                                        End Sub
                 timer.Start()
                 form.cmdOK.PerformClick()
             End Sub, "S5")
        Assert.Equal(expected, Integrated())
        Assert.Equal(outcome, title)
        Assert.Equal(DialogResult.OK, form.DialogResult)
        Assert.Contains(tree, Function(t) t.StartsWith("Cash state ") AndAlso t.Contains("Order A1"))
        Assert.Equal(allOrders, tree.Contains("OrderID : B1"))
        Assert.False(File.Exists(LockPath))
        form.Dispose()
    End Sub

    ' Lock file: none or this machine's key lets the run generate (and removes it); another key stops it.
    <Theory>
    <InlineData(Nothing, "A1,A2", False)>
    <InlineData("own", "A1,A2", False)>
    <InlineData("OTHERPC\bob", "", True)>
    Public Sub LockFileRules(ByVal content As String, ByVal expected As String, ByVal lockLeft As Boolean)
        If content IsNot Nothing Then
            Directory.CreateDirectory(Path.GetDirectoryName(LockPath))
            File.WriteAllText(LockPath, If(content = "own", GGlobal.GBasicGBGlobal_definst.GB.GetLockKey(), content))
        End If
        TestHome.RunAuto("S5")
        Assert.Equal(expected, Integrated())
        Assert.Equal(lockLeft, File.Exists(LockPath))
    End Sub

    ' accdate=N shifts today by N days (not a number: today); catalog= keeps the listed contracts'
    ' partner links (none found: all orders).
    <Theory>
    <InlineData("S5 accdate=-1", "A1")>
    <InlineData("S5 AccDate=x catalog=C5A", "A1,A2")>
    <InlineData("S5 catalog=C5B;C5A accdate=-1", "A1")>
    <InlineData("S5 catalog=NONE accdate=-3", "")>
    Public Sub AutoArguments(ByVal commandLine As String, ByVal expected As String)
        TestHome.RunAuto(commandLine)
        Assert.Equal(expected, Integrated())
    End Sub

    ' Automatic, from the program's start: the report mail with the generator's log goes to the OK
    ' subscribers when every order integrated, else to the KO ones.
    <Theory>
    <InlineData("catalog=C5A accdate=-1", "A1", "ok@s5.test")>
    <InlineData("catalog=C5B", "", "ko@s5.test")>
    Public Sub AutomaticRunMailsTheReport(ByVal arguments As String, ByVal expected As String, ByVal recipient As String)
        Dim mail As String
        Using sink As New SmtpSink
            GDatabase.Execute("UPDATE Company SET MailServerName='127.0.0.1', MailServerPort=@p0 WHERE Code='S5'", sink.Port)
            SmtpSink.StartProgram("S5 " & arguments)
            mail = sink.Mail()
        End Using

        Assert.Equal(expected, Integrated())
        Assert.NotNull(mail)
        Assert.Contains("RCPT TO:<" & recipient & ">", mail)
        Assert.Contains("Subject: Sales integration report", mail)
        Assert.Contains("filename=SaleGenerator_S5_", mail)
    End Sub

    ' When the active season is not the current one, the automatic run writes one line and stops.
    <Fact>
    Public Sub AutomaticRunStopsOutOfSeason()
        Dim logPath As String = Path.Combine(TestHome.Folder, "log", "GUIDTA.log")
        Dim lines As Integer = If(File.Exists(logPath), File.ReadAllLines(logPath).Length, 0)
        GDatabase.Execute("UPDATE Season SET Active=1-Active")
        Try
            SmtpSink.StartProgram("S5")
        Finally
            GDatabase.Execute("UPDATE Season SET Active=1-Active")
        End Try
        Assert.Equal("", Integrated())
        Assert.Equal(lines + 1, File.ReadAllLines(logPath).Length)
        Assert.Contains("saison active", File.ReadAllLines(logPath).Last())
    End Sub

End Class

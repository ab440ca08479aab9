Imports System.IO
Imports System.Reflection
Imports GData
Imports GUIDta

' Catalogue publication: from the partner form (and its prints) as company 01's administrator on partner
' PB9 (cash desk WEB) linked to PBA (ticket D1A: publishes), PBB (unknown ticket NOPE: fails) and
' PBC (favourite domain South Valley, not company 01's); automatic on company P4, partner PP
' linked to C4A and to C3F (unknown ticket NOPE: fails), with its OK and KO mail subscribers.
Public Class PublishTests
    Implements IDisposable

    Private Shared ReadOnly Platform As String = Path.Combine(TestHome.Folder, "DTA", "Platform")
    Private Shared ReadOnly Opened As String = Path.Combine(TestHome.Folder, "opened.txt")
    Private ReadOnly searchPath As String
    Private form As frmPartner

    Public Sub New()
        For Each table As String In {"Company WHERE Code", "Cashier WHERE CompanyCode", "Partner WHERE CompanyCode", "Contract WHERE CompanyCode", "PartnerContract WHERE Partner_CompanyCode", "ACContractor WHERE CompanyCode"}
            GDatabase.Execute("DELETE FROM " & table & " IN ('P4', 'P4X')")
        Next
        GDatabase.Execute("DELETE FROM Partner WHERE Code='PB9'")
        GDatabase.Execute("DELETE FROM PartnerContract WHERE Partner_Code='PB9'")
        GDatabase.Execute("DELETE FROM Contract WHERE Code IN ('PBA', 'PBB', 'PBC')")
        GDatabase.Execute("DELETE FROM PublishedTicket WHERE InternalRef LIKE 'PB-%'")
        GDatabase.Execute("DELETE FROM G370WebCashDesk WHERE ContractorId=9494")
        GDatabase.Execute("INSERT INTO Partner (CompanyCode, Code, Label, CashDeskCode, CashDeskCompanyCode, UserCode, UserCompanyCode) VALUES ('01', 'PB9', 'Publish shop', 'WEB', '01', 'USER1', '01')")
        GDatabase.Execute("INSERT INTO Contract (CompanyCode, Code, Label) VALUES ('01', 'PBA', 'Day'), ('01', 'PBB', 'Week'), ('01', 'PBC', 'Glacier')")
        GDatabase.Execute("INSERT INTO PartnerContract (Partner_CompanyCode, Partner_Code, Contract_CompanyCode, Contract_Code, ClientID, Login, Password, LastPublishState, FavouriteDomain) VALUES " &
                          "('01', 'PB9', '01', 'PBA', 'CA', 'la', 'secret1', 1, 0), ('01', 'PB9', '01', 'PBB', 'CB', 'lb', 'secret2', 1, 0), ('01', 'PB9', '01', 'PBC', 'CC', 'lc', 'secret3', 1, 102)")
        GDatabase.Execute("INSERT INTO PublishedTicket (InternalRef, Partner_CompanyCode, Partner_Code, Contract_CompanyCode, Contract_Code, ProductID, ConsumerCategoryID, PriceCategoryID, TicketCompanyCode, TicketCode, TicketMinUnit, PriceGroupCode) VALUES " &
                          "('PB-1', '01', 'PB9', '01', 'PBA', '701', '1', '1', '01', 'D1A', 1, 'HS'), ('PB-2', '01', 'PB9', '01', 'PBB', '702', '1', '1', '01', 'NOPE', 1, 'HS'), ('PB-4', 'P4', 'PP', 'P4', 'C4A', '704', '1', '1', '01', 'D1C', 1, 'HS'), ('PB-5', 'P4', 'PP', 'P4', 'C3F', '705', '1', '1', '01', 'NOPE', 1, 'HS')")
        GDatabase.Execute("INSERT INTO Company (Code, Name, Mail, MailServerName) VALUES ('P4', 'Publish test', 'p4@pub.test', '127.0.0.1')")
        GDatabase.Execute("INSERT INTO Cashier (CompanyCode, Code, Mail, DTAMailAlertOK, DTAMailAlertKO) VALUES ('P4', 'OKC', 'ok@p4.test', 1, 0), ('P4', 'KOC', 'ko@p4.test', 0, 1)")
        GDatabase.Execute("INSERT INTO Partner (CompanyCode, Code, Label, CashDeskCode) VALUES ('P4', 'PP', 'Auto shop', 'W4')")
        GDatabase.Execute("INSERT INTO Contract (CompanyCode, Code, Label) VALUES ('P4', 'C4A', 'Auto day'), ('P4', 'C3F', 'Auto fail')")
        GDatabase.Execute("INSERT INTO PartnerContract (Partner_CompanyCode, Partner_Code, Contract_CompanyCode, Contract_Code, ClientID, Login, Password) VALUES ('P4', 'PP', 'P4', 'C4A', 'C4', 'l4', 'secret4'), ('P4', 'PP', 'P4', 'C3F', 'C3', 'l3', 'secret3')")
        GDatabase.Execute("INSERT INTO ACContractor (CompanyCode, ContractorId) VALUES ('P4X', '555')")
        If Directory.Exists(Platform) Then Directory.Delete(Platform, True)
        For Each file As String In {Opened, Report("PB9"), Report("PP")}
            If IO.File.Exists(file) Then IO.File.Delete(file)
        Next
        searchPath = TestHome.FakeViewer(Opened)
        TestHome.LoginAs("01", "ADMIN", "admin01")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("PATH", searchPath)
        If form IsNot Nothing Then form.Dispose()
        GDatabase.Execute("DELETE FROM G370WebCashDesk WHERE ContractorId=9494")
        TestHome.LoginAs("01", "ADMIN", "admin01")
    End Sub

    Private Shared Function Report(ByVal partner As String) As String
        Return GDta.GDTAPublisher.DTAPublisher.GetFilePath(partner)
    End Function

    Private Shared Function State(ByVal partner As String, ByVal contract As String) As String
        Return CStr(GDatabase.Scalar("SELECT LastPublishState || '|' || IFNULL(LastPublishDate, '') FROM PartnerContract WHERE Partner_Code=@p0 AND Contract_Code=@p1", partner, contract))
    End Function

    ' Runs the action and answers every modal window with OK; onWindow may fill a window first.
    Private Shared Function Answer(ByVal action As Action, Optional ByVal onWindow As Action(Of Form) = Nothing) As List(Of String)
        Return TestHome.AnswerDialogs(action, Function(f)
                                                  If onWindow IsNot Nothing Then onWindow(f)
                                                  Return DialogResult.OK
                                              End Function)
    End Function

    ' PB9's form on its contracts tab with every row selected (Ctrl+A), then Publish.
    Private Function PublishAll() As List(Of String)
        Dim partner As New GDta.GPartner
        Assert.True(partner.Find(New GBasic.GBString("01"), New GBasic.GBString("PB9")))
        form = New frmPartner(partner)
        form.Show()
        form.TabControl1.SelectedTab = form.TabPage2
        TestHome.Invoke(form, "TDBGridContract_KeyDown", form.TDBGridContract, New KeyEventArgs(Keys.Control Or Keys.A))
        Return Answer(Sub() form.cmdPublish.PerformClick())
    End Function

    ' The selected contracts go to the platform (catalogue and contractor files), their state and
    ' date are saved and shown; the failure's reason is in the partner's report; the contract on
    ' another domain is held back with its message; Show log opens the report.
    <Fact>
    Public Sub PublishFromPartnerForm()
        Dim texts As List(Of String) = PublishAll()

        Assert.Equal({"The contract is not on the right domain (South Valley / North Valley)", "Publication ended with errors." & vbCrLf & "See the log for details."}.Select(Function(t) t.Replace(vbCrLf, vbLf)), texts.Select(Function(t) t.Replace(vbCrLf, vbLf)))
        Assert.StartsWith("2|" & Today.ToString("yyyy-MM-dd"), State("PB9", "PBA"))
        Assert.StartsWith("3|" & Today.ToString("yyyy-MM-dd"), State("PB9", "PBB"))
        Assert.Equal("1|", State("PB9", "PBC"))
        Dim folder As String = Path.Combine(Platform, "01-PB9", "01-PBA")
        Assert.Contains("Ticket=""D1A""", IO.File.ReadAllText(Path.Combine(folder, "catalogue.xml")))
        Assert.Contains("ClientID=""CA"" Login=""la""", IO.File.ReadAllText(Path.Combine(folder, "contractor.xml")))
        Assert.False(Directory.Exists(Path.Combine(Platform, "01-PB9", "01-PBB")))
        Dim grid As Object = GetType(frmPartner).GetField("XContract", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)
        Assert.Equal({"Publication done", "Error", ""}, Enumerable.Range(0, 3).Select(Function(r) CStr(CallByName(grid, "Value", CallType.Get, r, 6))))
        Dim log As String = IO.File.ReadAllText(Report("PB9"))
        Assert.Contains("=> OK", log)
        Assert.Contains("Ticket NOPE (unit 1) of contract PBB is unknown to the back office.", log)
        Assert.DoesNotContain("PBC", log)

        Assert.True(form.cmdShowLog.Enabled)
        form.cmdShowLog.PerformClick()
        Assert.EndsWith("Publish_PB9.txt", IO.File.ReadAllText(Opened).Trim())
    End Sub

    ' With the 370 access control the partner's cash desk must be a web cash desk of the company.
    <Theory>
    <InlineData(False, "1|")>
    <InlineData(True, "2|")>
    Public Sub Publish370ChecksTheCashDesk(ByVal webCashDesk As Boolean, ByVal expected As String)
        If webCashDesk Then GDatabase.Execute("INSERT INTO G370WebCashDesk (CompanyCode, ContractorId, CashDeskId) VALUES ('01', 9494, -1)")
        GGlobal.DTAConfig = New GDta.G370Config("01")
        Dim texts As List(Of String) = PublishAll()
        Assert.Equal(Not webCashDesk, texts.Contains("Bad configuration"))
        Assert.StartsWith(expected, State("PB9", "PBA"))
    End Sub

    ' Print entries 1 and 2 read the published catalogue back and open catalogue.txt.
    <Theory>
    <InlineData(1, "Catalogue copy (PBA)", "701      1         1      D1A ")>
    <InlineData(2, "Catalogue translation (PBA)", "Password: secret1")>
    Public Sub PrintPublishedCatalogue(ByVal entry As Integer, ByVal title As String, ByVal expected As String)
        PublishAll()
        form.TDBGridContract.Bookmark = 0
        Dim entries As New List(Of String)
        Answer(Sub() form.cmdPrint.PerformClick(),
               Sub(f)
                   If f.Name <> "GPrintList" Then Return
                   Dim list As ListBox = CType(f.Controls("lstReports"), ListBox)
                   entries.AddRange(list.Items.Cast(Of String)())
                   list.SelectedIndex = entry
               End Sub)
        Assert.Equal(title, entries(entry))
        Dim file As String = IO.File.ReadAllText(Opened).Trim()
        Assert.EndsWith("catalogue.txt", file)
        Dim text As String = IO.File.ReadAllText(file)
        Assert.StartsWith("Catalogue PBA - Day (company 01)", text)
        Assert.Contains(expected, text)
    End Sub

    ' Automatic, from the program's start: the run's log and one mail with the partner's report attached, to
    ' the subscribers of the outcome.
    <Fact>
    Public Sub AutomaticPublicationMailsTheReports()
        Dim mail As String
        Using sink As New SmtpSink
            GDatabase.Execute("UPDATE Company SET MailServerPort=@p0 WHERE Code='P4'", sink.Port)
            SmtpSink.StartProgram("P4 pubcat=C4A")
            mail = sink.Mail()
        End Using
        Assert.StartsWith("2|", State("PP", "C4A"))
        Assert.True(IO.File.Exists(Path.Combine(Platform, "P4-PP", "P4-C4A", "catalogue.xml")))
        Assert.Contains("Publication du catalogue C4A pour le partenaire PP", IO.File.ReadAllText(LastRunLog()))
        Assert.NotNull(mail)
        Assert.Contains("RCPT TO:<ok@p4.test>", mail)
        Assert.DoesNotContain("ko@p4.test", mail)
        Assert.Contains("Subject: Compte rendu de la publication des catalogues", mail)
        Assert.Contains("filename=Publish_PP.txt", mail)
    End Sub

    Private Shared Function LastRunLog() As String
        Return New DirectoryInfo(Path.Combine(TestHome.Folder, "History", "Guidta")).GetDirectories("Pub_*").OrderBy(Function(d) d.Name).Last().FullName & Path.DirectorySeparatorChar & "log.txt"
    End Function

    ' The mail needs a sender, a server and recipients: a missing one writes its message to the run's
    ' log and nothing is sent. Nothing to publish logs "Aucun catalogue" and reports to the KO list, as
    ' does a failed catalogue published before one that succeeds.
    <Theory>
    <InlineData("UPDATE Company SET Mail='' WHERE Code='P4'", "P4 pubcat=C4A", "No sender address: no mail sent.", Nothing)>
    <InlineData("UPDATE Company SET MailServerName='' WHERE Code='P4'", "P4 pubcat=C4A", "No mail server: no mail sent.", Nothing)>
    <InlineData("UPDATE Cashier SET DTAMailAlertOK=0 WHERE CompanyCode='P4'", "P4 pubcat=C4A", "No recipient: no mail sent.", Nothing)>
    <InlineData("", "P4 pubcat=NONE", "Aucun catalogue n'est a publier", "ko@p4.test")>
    <InlineData("", "P4 pubcat=C3F;C4A", "La publication a réussie", "ko@p4.test")>
    Public Sub MailRules(ByVal change As String, ByVal commandLine As String, ByVal lastLine As String, ByVal recipient As String)
        If change <> "" Then GDatabase.Execute(change)
        Dim mail As String
        Using sink As New SmtpSink
            GDatabase.Execute("UPDATE Company SET MailServerPort=@p0 WHERE Code='P4'", sink.Port)
            TestHome.RunAuto(commandLine)
            mail = sink.Mail(If(recipient Is Nothing, 300, 5000))
        End Using
        Assert.EndsWith(lastLine, File.ReadAllLines(LastRunLog()).Last())
        If recipient Is Nothing Then
            Assert.Null(mail)
        Else
            Assert.Contains("RCPT TO:<" & recipient & ">", mail)
        End If
    End Sub

    ' TestDomain: 0 when the favourite domain is the company's (its contractor's, or in multi-activity
    ' one it emits); -1 unknown domain; -2 another domain (labels given); -3 no match in multi-activity
    ' or no contractor; -10 a contractor that is no domain.
    <Theory>
    <InlineData("01", 101, 0, "")>
    <InlineData("01", 102, -2, " (South Valley / North Valley)")>
    <InlineData("01", 999, -1, "")>
    <InlineData("02", 103, 0, "")>
    <InlineData("02", 101, -3, "")>
    <InlineData("P4", 101, -3, "")>
    <InlineData("P4X", 101, -10, "")>
    Public Sub TestDomainOutcomes(ByVal company As String, ByVal domain As Integer, ByVal expected As Integer, ByVal labels As String)
        Dim result As Integer
        Dim text As String = ""
        TestHome.AsCompany(Sub() result = GGlobal.TestDomain(domain, "ANY", text), company)
        Assert.Equal(expected, result)
        Assert.Equal(labels, text)
    End Sub

End Class

Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Xml.Linq
Imports GUIDta

' The partner form's OCC tab against the configuration service stand-in (stubs/OccServer), which
' each test starts on a free loopback port with its own data file.
Public Class OccTests
    Implements IDisposable

    Private Const ServicePath As String = "/dta7/webservice/mgmt/v7/services/DTAConfigurationServicePort"
    Private ReadOnly dataFile As String = Path.GetTempFileName()
    Private ReadOnly serverLines As New List(Of String)
    Private server As Process
    Private port As Integer
    Private form As frmPartner

    ' Company 01 (which has the OCC right) as an administrator, on a new partner's form (as the list's
    ' New opens it) with the credentials of the stand-in's account filled in.
    Private Sub Start(ByVal contractorExternalId As String, ByVal path_ As String, ByVal password As String)
        TestHome.LoginAs("01", "ADMIN", "admin01")
        Dim data As XElement =
            <OccData SystemName="DTA" ServiceName="DTAConfigurationService" MajorVersion="7" MinorVersion="3">
                <Login ClientName="DEMO" UserName="occadmin" Password="occ-secret1"/>
                <Contractor Id="C-100" ExternalId=<%= contractorExternalId %> ShortName="DML" Name="Demo Mountain Lifts"/>
                <SalesChannel Id="SC-110" ContractorId="C-100" ShortName="WEBSHOP"/>
                <SalesChannel Id="SC-120" ContractorId="C-100" ShortName="PARTNERS"/>
                <PointOfSale Id="POS-1" SalesChannelId="SC-120" Name="Partner desk">
                    <ContractorPosMap ContractorId="C-100" CashDeskId="C01"/>
                </PointOfSale>
            </OccData>
        data.Save(dataFile)
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        port = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        Dim bin As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Dim exe As String = Path.Combine(bin.Parent.Parent.Parent.Parent.FullName, "stubs", "OccServer", "bin", bin.Parent.Name, "net48", "OccServer.exe")
        server = Process.Start(New ProcessStartInfo("mono", """" & exe & """ " & port & " """ & dataFile & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        AddHandler server.OutputDataReceived, Sub(s, e)
                                                  SyncLock serverLines
                                                      If e.Data IsNot Nothing Then serverLines.Add(e.Data)
                                                  End SyncLock
                                              End Sub
        server.BeginOutputReadLine()
        For waited As Integer = 1 To 100
            If serverLines.Count > 0 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        form = New frmPartner(New GDta.GPartner)
        form.Show()
        form.TabControl1.SelectedTab = form.TabPage4
        form.txtUrl.Text = "http://127.0.0.1:" & port & path_
        form.txtClientName.Text = "DEMO"
        form.txtUserName.Text = "occadmin"
        form.txtPassword.Text = password
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If form IsNot Nothing Then form.Dispose()
        If server IsNot Nothing AndAlso Not server.HasExited Then server.Kill()
        File.Delete(dataFile)
    End Sub

    ' Clicks the button and answers OK to each message box it opens; returns their texts.
    Private Function Click(ByVal button As Button) As String
        Return String.Join(" | ", TestHome.AnswerDialogs(Sub() button.PerformClick()))
    End Function

    ' Test connection, then Update points of sale: the channel without a point of sale gets a new
    ' one for the contractor with cash desk 63 (the number a partner without one gets) and its OCC
    ' workstation and private key, the existing one those of cash desk C01. Then Send public keys: the
    ' 2 demo keys and 53 of the test's own go as 50 and 5.
    <Fact> Public Sub OccTabTestsUpdatesAndSendsKeys()
        Start("01", ServicePath, "occ-secret1")
        Dim errorPos As String = Path.Combine(TestHome.Folder, "Log", "DTA", "ErrorPOS.txt")
        For i As Integer = 1 To 53
            GData.GDatabase.Execute("INSERT INTO OccKey (RegionId, WorkstationId, KeyType, PKey) VALUES (12, @p0, 1, @p1)", 9000 + i, "PUB-T" & i)
        Next
        GData.GDatabase.Execute("INSERT INTO OccCashDesk (CompanyCode, CashDeskCode, WorkstationId) VALUES ('01', '63', 5)")
        Try
            Assert.Contains("Connection succeeded.", Click(form.cmdConnectionTest))
            Assert.Contains("Points of sale updated: 2", Click(form.cmdUpdatePointOfSale))
            Assert.Contains("Public keys sent: 55", Click(form.cmdSavePublicKeyList))
        Finally
            GData.GDatabase.Execute("DELETE FROM OccKey WHERE WorkstationId > 9000")
            GData.GDatabase.Execute("DELETE FROM OccCashDesk WHERE CashDeskCode='63'")
        End Try
        Assert.Equal("", File.ReadAllText(errorPos))
        Dim data As XElement = XElement.Load(dataFile)
        Dim created As XElement = data.Elements("PointOfSale").Single(Function(p) p.@SalesChannelId = "SC-110")
        Dim map As XElement = created.<ContractorPosMap>.Single()
        Assert.Equal({"C-100", "63", "12-5", "PRIV-12-5-77d1e2"}, {map.@ContractorId, map.@CashDeskId, map.@ExternalId, map.@PrivateKey})
        Dim updated As XElement = data.Elements("PointOfSale").Single(Function(p) p.@Id = "POS-1").<ContractorPosMap>.Single()
        Assert.Equal({"C01", "12-6", "PRIV-12-6-c2a580"}, {updated.@CashDeskId, updated.@ExternalId, updated.@PrivateKey})
        Assert.Equal(55, data.<PublicKey>.Count())
        Assert.Equal("PUB-12-5-3a9f0c", data.<PublicKey>.Single(Function(k) k.@ExternalId = "12-5").@Value)
        SyncLock serverLines
            Assert.Equal({"  50 keys saved", "  5 keys saved"}, serverLines.Where(Function(l) l.EndsWith("keys saved")).ToArray())
        End SyncLock
    End Sub

    ' A URL where the service is not, and a password the service refuses.
    <Theory>
    <InlineData("/dta7/webservice/mgmt/v7/services/Elsewhere", "occ-secret1", "Invalid URL")>
    <InlineData(ServicePath, "occ-wrong", "Authentication failed: wrong password for user 'occadmin'")>
    Public Sub ConnectionTestShowsTheError(ByVal path_ As String, ByVal password As String, ByVal expected As String)
        Start("01", path_, password)
        Dim shown As String = Click(form.cmdConnectionTest)
        Assert.Contains(expected, shown)
        Assert.DoesNotContain("Connection succeeded.", shown)
    End Sub

    ' No contractor has the company code as its external id: nothing is read or saved.
    <Fact> Public Sub UpdateWithoutContractorStops()
        Start("99", ServicePath, "occ-secret1")
        Assert.Contains("Contractor not found.", Click(form.cmdUpdatePointOfSale))
        Assert.DoesNotContain(serverLines.ToArray(), Function(l) l.StartsWith("GetContractorSalesChannels") OrElse l.StartsWith("SavePointOfSale"))
    End Sub
End Class

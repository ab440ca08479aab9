Imports System.IO
Imports GUIDta

Public Class TestContractorTests

    ' Tools > Test contractor: the stand-in tool beside the program gets four arguments per contract of
    ' every partner of the administrator's company, or of every company in monitoring mode (where no
    ' company is chosen), and writes them, one contract a line, to GUIDTATestContractor.txt in the
    ' current folder. Quotes, spaces and backslashes reach it unchanged.
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub ToolGetsEveryContractsCredentials(ByVal monitoring As Boolean)
        TestHome.LoginAs("01", "ADMIN", "admin01")
        Dim lines As String() = {"client ""7""" & vbTab & "lo\""g" & vbTab & "pa""ss\w d\" & vbTab & "01",
                                 "C8" & vbTab & "" & vbTab & "x\y" & vbTab & "02"}
        Dim expected As String() = If(monitoring, lines, {lines(0)})
        Dim partners As New List(Of GDta.GPartner)
        Dim folder As String = Path.Combine(TestHome.Folder, "contractor")
        Directory.CreateDirectory(folder)
        Dim outFile As String = Path.Combine(folder, "GUIDTATestContractor.txt")
        Dim before As String = Environment.CurrentDirectory
        ' The program looks for the tool beside its own executable, here the test host: the built tool
        ' is put there and left (a test run beside this one may be using it).
        Dim built As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "GUIDTATestContractor.exe")
        Dim tool As String = Path.Combine(Path.GetDirectoryName(Environment.GetCommandLineArgs()(0)), "GUIDTATestContractor.exe")
        If Not File.Exists(tool) OrElse Not File.ReadAllBytes(tool).SequenceEqual(File.ReadAllBytes(built)) Then File.Copy(built, tool, True)
        Dim main As New frmMain
        Try
            For Each line As String In lines
                Dim values As String() = line.Split(CChar(vbTab))
                Dim partner As New GDta.GPartner
                partner.CompanyCode.Value = values(3)
                partner.Code.Value = "TCT" & partners.Count
                partners.Add(partner)
                Dim pc As New GDta.GPartnerContract
                pc.Partner_CompanyCode.Value = values(3)
                pc.Partner_Code.Value = partner.Code.Value
                pc.Contract_CompanyCode.Value = values(3)
                pc.Contract_Code.Value = "SEASN"
                pc.ClientID.Value = values(0)
                pc.Login.Value = values(1)
                pc.Password.Value = values(2)
                Assert.True(partner.AddNew() AndAlso pc.AddNew())
            Next
            If File.Exists(outFile) Then File.Delete(outFile)
            Dim run As Action = Sub()
                                    main.Show()
                                    Assert.True(main.mnuTestContractor.Visible AndAlso main.mnuTestContractor.Enabled)
                                    Environment.CurrentDirectory = folder
                                    main.mnuTestContractor.PerformClick()
                                End Sub
            If monitoring Then
                GGlobal.UI.RunningMode = GGUIDTA.RunningModeEnum.Monitoring
                TestHome.AsCompany(run)
            Else
                run()
            End If
            Dim got As String() = {}
            For waited As Integer = 1 To 100
                Threading.Thread.Sleep(200)
                If File.Exists(outFile) Then got = File.ReadAllLines(outFile)
                If expected.All(Function(line) got.Contains(line)) Then Exit For
            Next
            Assert.Equal(expected, got.Where(Function(line) lines.Contains(line)))
        Finally
            GGlobal.UI.RunningMode = GGUIDTA.RunningModeEnum.Configuration
            Environment.CurrentDirectory = before
            TestHome.AnswerDialogs(Sub() main.Close(), DialogResult.Yes)
            For Each partner As GDta.GPartner In partners
                partner.DeleteCascade()
            Next
        End Try
    End Sub
End Class

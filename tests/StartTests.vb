Imports GUIDta

''' <summary>
''' Tests the login window and the main window's start. TryLogin fills frmConnect and clicks OK
''' while collecting the dialogs shown; a right login closes the form with OK and sets the global
''' cashier and company, while a wrong password or a refused user gets one message and leaves the
''' form open. Other tests log in through TestHome and check the About box and the confirmation
''' asked before closing.
''' </summary>
Public Class StartTests

    Private Shared Function TryLogin(ByVal company As String, ByVal user As String, ByVal password As String, ByRef dialogs As List(Of String)) As frmConnect
        ' Reading Folder runs TestHome's shared setup, which prepares the home and the program's
        ' global state before the form is built.
        Dim unused As String = TestHome.Folder
        Dim form As New frmConnect
        form.Show()
        ' Called by reflection so the company list is filled before BoundText picks a code.
        TestHome.Invoke(form, "loadGcmbCompany")
        form.GcmbCompany.BoundText = company
        form.mskUserCode.Text = user
        form.mskPassword.Text = password
        dialogs = TestHome.AnswerDialogs(Sub() form.cmdOK.PerformClick())
        Return form
    End Function

    <Fact> Public Sub RightPasswordLogsIn()
        Dim dialogs As List(Of String) = Nothing
        Dim form As frmConnect = TryLogin("01", "USER1", "user01", dialogs)
        Assert.Empty(dialogs)
        Assert.True(form.IsDisposed)
        Assert.Equal(DialogResult.OK, form.DialogResult)
        Assert.Equal("Ugo", GGlobal.UI.Cashier.Name.Value)
        Assert.Equal("Demo Mountain Lifts", GGlobal.UI.Company.Name.Value)
        ' The main window needs the company's DTA config, loaded here as TestHome.LoginAs does.
        GDta.GGDta.GetConfig(GGlobal.UI.Company.Code, GGlobal.DTAConfig)
        Dim main As New frmMain
        main.Show()
        Assert.Contains("Demo Mountain Lifts", main.Text)
        Assert.Contains("Ugo", main.Text)
        Assert.Equal(GGlobal.MMessage.FindMessage(1, 1), main.mnuConfig.Text)
        ' Closing asks for confirmation; Yes lets it close.
        TestHome.AnswerDialogs(Sub() main.Close(), DialogResult.Yes)
    End Sub

    <Theory>
    <InlineData("USER1", "wrong1")>
    <InlineData("USER2", "user02")>
    Public Sub LoginIsRefused(ByVal user As String, ByVal password As String)
        Dim dialogs As List(Of String) = Nothing
        Dim form As frmConnect = TryLogin("01", user, password, dialogs)
        Assert.Single(dialogs)
        Assert.False(form.IsDisposed)
        form.Close()
        ' The form is closed without OK, so its result stays Cancel.
        Assert.Equal(DialogResult.Cancel, form.DialogResult)
    End Sub

    <Fact> Public Sub AboutShowsTheApplicationTitle()
        TestHome.LoginAs("01", "ADMIN", "admin01")
        Dim main As New frmMain
        main.Show()
        Dim dialogs As List(Of String) = TestHome.AnswerDialogs(Sub() main.mnuAbout.PerformClick())
        Assert.Contains(GGlobal.GGPLApplication_definst.GetApplicationTitle(GPLApplication.ApplicationEnum.eDTA), Assert.Single(dialogs))
        TestHome.AnswerDialogs(Sub() main.Close(), DialogResult.Yes)
    End Sub

    <Fact> Public Sub ExitAndEscapeAskBeforeClosing()
        TestHome.LoginAs("01", "ADMIN", "admin01")
        Dim main As New frmMain
        main.Show()
        Assert.Single(TestHome.AnswerDialogs(Sub() main.mnuExit.PerformClick(), DialogResult.No))
        Assert.False(main.IsDisposed)
        Assert.Single(TestHome.AnswerDialogs(Sub() TestHome.Invoke(main, "frmMain_KeyDown", main, New KeyEventArgs(Keys.Escape)), DialogResult.Yes))
        Assert.True(main.IsDisposed)
    End Sub
End Class

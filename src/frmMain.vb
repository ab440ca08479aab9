' Main window of the application: on load it enables or shows menu items and toolbar buttons
' according to the running mode, the database driver, the control type and whether the cashier is
' an admin, then fills captions from message group 1 and sets the title. Menu handlers open their
' form modally and dispose it afterwards. Toolbar buttons forward to a menu item through
' PerformClick, so both run the same handler. A shared default instance is kept in a static field,
' set by the first constructor or created on demand by DefInstance. Closing asks for confirmation
' in non-Debug builds.
Option Strict Off
Option Explicit On

#Region "Imports"
Imports GBasic.GDeclaration
Imports GBasic.GConstante
Imports GUI
Imports GUI.GForm
Imports GUI.GMessageBox
Imports GBasic.GException
Imports GUI.GDeclaration
Imports GPLApplication
Imports GPLApplication.GPLApplication
Imports GDta
Imports GDta.GDeclaration
Imports GBasic.GMessage
Imports GBasic.GMessage.EMessageSource
Imports GBasic.GMHelp
Imports GUI.GDeclaration.FormDisplayEnum
Imports GUI.GDeclaration.DataActivated
Imports GUI.GDeclaration.EResultWF
Imports GUI.GDeclaration.EContext
Imports GUI.GTranslator
Imports System.Diagnostics
Imports System.IO
Imports System.Text.RegularExpressions
#End Region

Friend Class frmMain
    Inherits System.Windows.Forms.Form

    Public MyStatusBar As GStatusBar
    Private myForm As New GForm
    ''' <summary>
    ''' Members are numbered from 1 in declaration order, and GetMessage uses that number as the
    ''' message code, so EmnuConfig is 1, EmnuTools is 10 and EmnuTestContractor is 12; inserting a
    ''' member shifts the code of every member after it.
    ''' </summary>
    Private Enum EfrmMain
        EmnuConfig = 1
        EmnuAbout
        EmnuExit
        EmnuHelpSummary
        EmnuDesign
        EmnuSale
        EmnuSaleFollowUp
        EmnuMain
        EmnuSaleGeneration
        EmnuTools
        EmnuChekParam
		EmnuTestContractor
End Enum
	''' <summary>
	''' When True, the Closing handler skips the confirmation box and the form closes without
	''' asking.
	''' </summary>
	Private bUnloadBecauseDongle As Boolean
	''' <summary>
	''' Returns the stored instance, building a new one when there is none or the stored one was
	''' disposed; m_InitializingDefInstance is True only while that constructor runs.
	''' </summary>
	Public Shared Property DefInstance() As frmMain
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmMain
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmMain)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	Shared m_vb6FormDefInstance As frmMain
	Shared m_InitializingDefInstance As Boolean

	Public Sub New()
		MyBase.New()
		' The first frmMain built becomes the default instance, so the constructor run from
		' DefInstance has already stored Me before the getter assigns the same object again.
		If m_vb6FormDefInstance Is Nothing Then
			m_vb6FormDefInstance = Me
		End If
		InitializeComponent()
	End Sub

	''' <summary>
	''' Most captions come from message group 1; the audit log, partner and contract captions use
	''' the plural object type names instead.
	''' </summary>
	Private Sub loadMessage()
		mnuMain.Text = GetMessage(EfrmMain.EmnuMain)
        mnuConfig.Text = GetMessage(EfrmMain.EmnuConfig)
        mnuExit.Text = GetMessage(EfrmMain.EmnuExit)
        mnuTools.Text = GetMessage(EfrmMain.EmnuTools)
        mnuAuditLog.Text = GGlobal.UI.GetPluralObjectTypeName(EObjectType.EAuditLog)
        mnuCheckParam.Text = GetMessage(EfrmMain.EmnuChekParam)
        mnuTestContractor.Text = GetMessage(EfrmMain.EmnuTestContractor)
		mnuAbout.Text = GetMessage(EfrmMain.EmnuAbout)
		mnuHelpSummary.Text = GetMessage(EfrmMain.EmnuHelpSummary)
        mnuPartner.Text = GGlobal.UI.GetPluralObjectTypeName(EObjectType.EPartner)
        mnuContract.Text = GGlobal.UI.GetPluralObjectTypeName(EObjectType.EContract)
        mnuSale.Text = GetMessage(EfrmMain.EmnuSale)
        mnuOrderFollowUp.Text = GetMessage(EfrmMain.EmnuSaleFollowUp)
        mnuSaleFollowUp.Text = GetMessage(EfrmMain.EmnuSaleGeneration)

        With GUIGUIGlobal_definst.GU.Translator
            ToolStripButtonConfig.ToolTipText = .GetCleanMessage(GetMessage(EfrmMain.EmnuConfig))
            ToolStripButtonPartner.ToolTipText = .GetCleanMessage(GGlobal.UI.GetPluralObjectTypeName(EObjectType.EPartner))
            ToolStripButtonContract.ToolTipText = .GetCleanMessage(GGlobal.UI.GetPluralObjectTypeName(EObjectType.EContract))
            ToolStripButtonSaleGeneration.ToolTipText = .GetCleanMessage(GetMessage(EfrmMain.EmnuSaleGeneration))
            ' Reuses the menu captions set above, so these tooltips must be filled after
            ' mnuOrderFollowUp and mnuAuditLog get their Text.
            ToolStripButtonOrderFollowUp.ToolTipText = .GetCleanMessage(mnuOrderFollowUp.Text)
            ToolStripButtonAuditLog.ToolTipText = .GetCleanMessage(mnuAuditLog.Text)
        End With
    End Sub

    Private Function GetMessage(ByVal code As EfrmMain) As String
        ' For example, EmnuTools becomes FindMessage(1, 10).
        GetMessage = MMessage.FindMessage(1, CShort(code))
    End Function

	Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Escape goes through Close, so the Closing confirmation still applies.
        If (e.KeyCode = Keys.Escape) Then
            Close()
        End If
	End Sub

    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        Icon = GGPLApplication_definst.GetApplicationIcon(ApplicationEnum.eDTA)

        myForm.Frm = Me
        MyStatusBar = New GStatusBar(StatusBar1)
        ' The audit log menu is unavailable when the database driver is SQLite.
        mnuAuditLog.Enabled = GGDta.BaseType <> GBasic.GDeclaration.EDBDriverType.eSQLite
        ' Parameter checking needs both the Eurotest control type and Configuration mode.
        mnuCheckParam.Enabled = DTAConfig.ACType = EControlType.Eurotest And UI.RunningMode = GGUIDTA.RunningModeEnum.Configuration
        ' Starts disabled and is enabled further down only when the contractor test program is
        ' found; it is shown only to an admin or in Monitoring mode.
        mnuTestContractor.Enabled = False
        mnuTestContractor.Visible = UI.Cashier.IsAdmin() Or UI.RunningMode = GGUIDTA.RunningModeEnum.Monitoring
        ' These items and buttons are usable only in Configuration mode.
        mnuConfig.Enabled = UI.RunningMode = GGUIDTA.RunningModeEnum.Configuration
        mnuHelpSummary.Enabled = UI.RunningMode = GGUIDTA.RunningModeEnum.Configuration
        mnuSaleFollowUp.Enabled = UI.RunningMode = GGUIDTA.RunningModeEnum.Configuration
        mnuPartner.Enabled = UI.RunningMode = GGUIDTA.RunningModeEnum.Configuration
        mnuContract.Enabled = UI.RunningMode = GGUIDTA.RunningModeEnum.Configuration
        ToolStripButtonContract.Enabled = UI.RunningMode = GGUIDTA.RunningModeEnum.Configuration
        ToolStripButtonPartner.Enabled = UI.RunningMode = GGUIDTA.RunningModeEnum.Configuration
        ToolStripButtonSaleGeneration.Enabled = UI.RunningMode = GGUIDTA.RunningModeEnum.Configuration
        ToolStripSeparator1.Enabled = UI.RunningMode = GGUIDTA.RunningModeEnum.Configuration
        ToolStripButtonConfig.Enabled = UI.RunningMode = GGUIDTA.RunningModeEnum.Configuration

        ' The order follow-up and audit log buttons, with their separator, appear only in
        ' Monitoring mode.
        ToolStripButtonOrderFollowUp.Visible = UI.RunningMode = GGUIDTA.RunningModeEnum.Monitoring
        ToolStripButtonAuditLog.Visible = UI.RunningMode = GGUIDTA.RunningModeEnum.Monitoring
        ToolStripSeparator2.Visible = UI.RunningMode = GGUIDTA.RunningModeEnum.Monitoring

        Dim ExeName As String
        ' If argv(0) contains no backslash or slash, Substring raises an error that is skipped. File.Exists
        ' then tests a path that does not exist and returns False.
        On Error Resume Next
        ExeName = System.Environment.GetCommandLineArgs(0)
        ' Keeps the directory part of the program path, for example C:\App\prog.exe becomes
        ' C:\App.
        ExeName = ExeName.Substring(0, ExeName.LastIndexOfAny("\/".ToCharArray()))
        mnuTestContractor.Enabled = File.Exists(ExeName & "\GUIDTATestContractor.exe")
        ' Restores normal error raising, so later errors are no longer skipped.
        On Error GoTo 0
        If Not UI.Cashier.IsAdmin() Then
            On Error Resume Next
            ' Non-admin users get the configured background picture; if it cannot be loaded, the
            ' error is skipped and the form has no background image.
            Me.BackgroundImage = System.Drawing.Image.FromFile(UI.PictureName)
            On Error GoTo 0
        End If
        loadMessage()
        DisplayTitle()

        Cursor = Cursors.Default
	End Sub

    ''' <summary>
    ''' Admins are shown by cashier code, other users by surname and name separated by a space; it
    ''' is Public so the title can be refreshed after load.
    ''' </summary>
    Public Sub DisplayTitle()
        If UI.Cashier.IsAdmin() Then
            myForm.Title(ApplicationEnum.eDTA, UI.Company.Name.Value, UI.Cashier.Code.Value, "")
        Else
            myForm.Title(ApplicationEnum.eDTA, UI.Company.Name.Value, UI.Cashier.Surname.Value & " " & UI.Cashier.Name.Value, "")
        End If
	End Sub

	''' <summary>
	''' Starts from the incoming Cancel value; answering No to the confirmation cancels the close.
	''' In Debug builds the prompt is compiled out and the value passes through unchanged.
	''' </summary>
	Private Sub frmMain_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
		Dim Cancel As Boolean = eventArgs.Cancel
		Dim msgBox As New GMessageBox

#If Not Debug Then
        If Not (bUnloadBecauseDongle) Then
            Cancel = msgBox.Display(ETypeMessageBox.EConfirmation) = MsgBoxResult.No
        End If
#End If

		eventArgs.Cancel = Cancel
	End Sub

	Private Sub frmMain_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
		' Drops the references to the helper form wrapper and the status bar once the window has
		' closed.
		myForm = Nothing
		MyStatusBar = Nothing
	End Sub

	''' <summary>
	''' Opening the About menu as a popup acts like clicking it.
	''' </summary>
	Public Sub mnuAbout_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAbout.Popup
		mnuAbout_Click(eventSender, eventArgs)
	End Sub


	Public Sub mnuAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAbout.Click
		GUIGUIGlobal_definst.GU.ShowAbout(ApplicationEnum.eDTA)
	End Sub


    Public Sub mnuConfig_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuConfig.Popup
        mnuConfig_Click(eventSender, eventArgs)
    End Sub

	''' <summary>
	''' ShowDialog does not dispose the form on close, so Dispose is called explicitly here and in
	''' the other menu handlers.
	''' </summary>
	Public Sub mnuConfig_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuConfig.Click
		Dim configForm As New frmConfig

		configForm.ShowDialog()
		configForm.Dispose()
	End Sub


	Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
		Close()
	End Sub


    Public Sub mnuPartner_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPartner.Click
        Dim partnerList As New frmPartnerList
        partnerList.ShowDialog()
        partnerList.Dispose()
    End Sub

    ''' <summary>
    ''' Despite its name, this handler serves mnuContract.
    ''' </summary>
    Private Sub mnuWebContract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuContract.Click
        Dim contractList As New frmContractList
        contractList.ShowDialog()
        contractList.Dispose()
    End Sub

    Public Sub mnuHelpSummary_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpSummary.Click
        MHelp.Display(Me.Handle.ToInt32)
	End Sub

	Private Sub tmrDongle_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrDongle.Tick
	End Sub


    Private Sub mnuOrderFollowUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOrderFollowUp.Click
        Dim orderFollowUp As New frmOrderFollowUp
        orderFollowUp.ShowDialog()
        orderFollowUp.Dispose()
    End Sub

    ''' <summary>
    ''' This item carries the sale generation caption but opens the sale follow-up form.
    ''' </summary>
    Private Sub mnuSaleFollowUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaleFollowUp.Click
        Dim saleFollowUp As New frmSaleFollowUp
        saleFollowUp.ShowDialog()
        saleFollowUp.Dispose()
    End Sub

    Private Sub mnuAuditLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAuditLog.Click
        Dim auditLog As New frmAuditLog
        auditLog.ShowDialog()
        auditLog.Dispose()
    End Sub

    Private Sub mnuCheckParam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCheckParam.Click
        Dim frmCheck As New frmCheck370
        frmCheck.ShowDialog()
        frmCheck.Dispose()
    End Sub

    Private Sub mnuTestContractor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTestContractor.Click
        Dim proc As New Process
        Dim argument As String
        Dim ExeName As String

        ExeName = System.Environment.GetCommandLineArgs(0)
        ExeName = ExeName.Substring(0, ExeName.LastIndexOfAny("\/".ToCharArray()))
        proc.StartInfo.FileName = ExeName & "\GUIDTATestContractor.exe"
        argument = ""
        ' Adds four quoted values per contract of each partner of the current company, each
        ' preceded by a space; for example, one partner with two contracts gives eight arguments,
        ' and no contracts gives an empty argument string.
        For Each partner As GPartner In GGDta.GetPartners(UI.Company.Code)
            For Each PC As GPartnerContract In partner.GetContracts()
                argument = argument & " " & QuoteArgument(PC.ClientID.Value)
                argument = argument & " " & QuoteArgument(PC.Login.Value)
                argument = argument & " " & QuoteArgument(PC.Password.Value)
                argument = argument & " " & QuoteArgument(PC.Contract_CompanyCode.Value)
            Next
        Next
        proc.StartInfo.Arguments = argument
        Call proc.Start()
        ' Disposing the Process object only releases its handle; the started program keeps
        ' running.
        proc.Dispose()
    End Sub

    ''' <summary>
    ''' Quotes a value following the usual Windows command-line rules: Nothing becomes "",
    ''' backslashes before a quote are doubled and the quote is escaped, and trailing backslashes
    ''' are doubled so they do not escape the closing quote.
    ''' </summary>
    Private Shared Function QuoteArgument(ByVal value As String) As String
        If value Is Nothing Then value = ""
        ' For example, a\"b becomes a\\\"b.
        value = Regex.Replace(value, "(\\*)""", "$1$1\""")
        ' For example, ab\ becomes ab\\, so the result is "ab\\".
        value = Regex.Replace(value, "(\\+)$", "$1$1")
        Return """" & value & """"
    End Function

    ''' <summary>
    ''' Toolbar buttons forward to the matching menu item, so menu and toolbar share one handler.
    ''' </summary>
    Private Sub ToolStripButtonConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonConfig.Click
        mnuConfig.PerformClick()
    End Sub

    Private Sub ToolStripButtonPartner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonPartner.Click
        mnuPartner.PerformClick()
    End Sub

    Private Sub ToolStripButtonContract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonContract.Click
        mnuContract.PerformClick()
    End Sub

    Private Sub ToolStripButtonSaleGeneration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonSaleGeneration.Click
        mnuSaleFollowUp.PerformClick()
    End Sub

    Private Sub ToolStripButtonOrderFollowUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonOrderFollowUp.Click
        ' Checks Enabled first, so the button does nothing while the menu item is disabled.
        If mnuOrderFollowUp.Enabled Then
            mnuOrderFollowUp.PerformClick()
        End If
    End Sub

    Private Sub ToolStripButtonAuditLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonAuditLog.Click
        ' Under SQLite the audit log menu item is disabled, so the button does nothing there.
        If mnuAuditLog.Enabled Then
            mnuAuditLog.PerformClick()
        End If
    End Sub

End Class

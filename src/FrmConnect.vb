' Login dialog that validates the chosen company, the cashier code and the password, and reports
' the outcome to its caller through DialogResult. On load it sets the title and icon and, when
' there are no command-line arguments, it fills the captions and the company list. The OK handler
' chains a company lookup, a connection and a permission check, stopping at the first failure.
' mContinue links the handlers: Load clears it, OK sets it, and Closed turns it into OK or Cancel.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Friend Class frmConnect
	Inherits System.Windows.Forms.Form
	'--------------------------------------------------------------------------------
	' frmConnect
	' Login Form
	'--------------------------------------------------------------------------------
	
	Private mContinue As Boolean '19/09/2007
	
    ''' <summary>
    ''' These values are message ids that loadMessage passes to FindMessage with message group 2.
    ''' </summary>
    Private Enum EfrmConnect
		EcmdCancel = 1
		EcmdOK = 2
		ElblCompany = 3
		ElblPassword = 4
		ElblUserCode = 5
		EfraUser = 6
	End Enum
	
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close() 'Abort program execution
	End Sub
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim mObjGError As New GUI.GErrorMessage
		Dim mOK As Boolean
		Dim mPassword As New GBasic.GBString
		Dim mObjCashDesk As New GData.GCashDesk
		
		mOK = True
		
		'----scelta della ditta
		UI.Company.Code.Value = GcmbCompany.Text
		UI.Cashier.Code.Value = mskUserCode.Text
		mPassword.Value = mskPassword.Text
		
		' Each later step runs only while mOK is still True, so the first failure skips the rest
		' and the error in GB.Error is shown.
		mOK = GDataGDGlobal_definst.GD.FindCompany(UI.Company.Code, UI.Company)
		If mOK Then
			mOK = GDataGDGlobal_definst.GD.Connect(UI.Company.Code, UI.Cashier.Code, mPassword, True, UI.Cashier, mObjCashDesk)
		End If
		If mOK Then
			mOK = UI.Cashier.Allow("SIEI")
		End If
		If mOK Then
			mContinue = True '19/09/2007
			' Carico la lista dei tipi carta per l'operatore corrente

            MyGGCardSystem.GGCS.LoadCardSystemList(UI.Cashier)

            'Legge certificati Dongle
            If UI.Company.WithDongle.Value And Not UI.Cashier.IsAdmin() Then
                ' The dongle check runs only for a company flagged WithDongle and a non-admin
                ' cashier. Its result replaces mContinue, so a failed check still closes the form
                ' but the caller gets Cancel.
                mContinue = GBasicGBGlobal_definst.GB.Dongle.CheckDongleMsgBox(UI.Company.Code.Value, False, 0)
            End If

            '19/09/2007
            Me.Close() 'Switch to Application
        Else
			mObjGError.Display(GBasicGBGlobal_definst.GB.Error)
		End If
	End Sub
	Private Sub frmConnect_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		'carico il Title che varia a secondo del programma che si sta utilizzando
		mContinue = False '19/09/2007
		Text = GGPLApplication_definst.GetApplicationTitle(GPLApplication.ApplicationEnum.AnagraficheTessere)
        Icon = GGPLApplication_definst.GetApplicationIcon(GPLApplication.ApplicationEnum.AnagraficheTessere)
        ' If the program was started with command-line arguments, the captions and the company
        ' list are not loaded.
        If Command() = "" Then
            loadMessage()
            loadGcmbCompany()
        End If
	End Sub
    
    Private Sub frmConnect_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
        '19/09/2007
        If mContinue Then
            ' The Cancel button and a window close both leave mContinue False, so they yield
            ' Cancel.
            DialogResult = System.Windows.Forms.DialogResult.OK
        Else
            DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If
        GcmbCompany.GConnectClose()
    End Sub
	
	Private Sub loadMessage()
		cmdOK.Text = MMessage.FindMessage(2, EfrmConnect.EcmdOK)
		cmdCancel.Text = MMessage.FindMessage(2, EfrmConnect.EcmdCancel)
		fraUser.Text = MMessage.FindMessage(2, EfrmConnect.EfraUser)
		lblUserCode.Text = MMessage.FindMessage(2, EfrmConnect.ElblUserCode)
		lblPassword.Text = MMessage.FindMessage(2, EfrmConnect.ElblPassword)
		lblCompany.Text = MMessage.FindMessage(2, EfrmConnect.ElblCompany)
	End Sub
	
	Private Sub loadGcmbCompany()
		Dim mSQL As String
		
		' The bound value is the trimmed code, while the list shows the code followed by the name.
		mSQL = "SELECT ltrim(rtrim(Code)) as CCode,Code+' '+Name As CodeLabel"
		mSQL = mSQL & " FROM Company "
		mSQL = mSQL & " ORDER BY Code,Name"
		GcmbCompany.DSN = GDataGDGlobal_definst.GD.DSN
		GcmbCompany.SQL = mSQL
		GcmbCompany.BoundColumn = "CCode"
		GcmbCompany.ListField = "CodeLabel"
		
		' With a single company, it is preselected and the combo is locked.
		If GDataGDGlobal_definst.GD.NumberOfCompany = 1 Then
			GcmbCompany.BoundText = GDataGDGlobal_definst.GD.CompanyCode.Value
			GcmbCompany.GEnabled = False
		End If
	End Sub
End Class

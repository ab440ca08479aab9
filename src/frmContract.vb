' A Windows form that edits the contract object passed to its constructor, either creating a new
' contract when its code is empty or updating an existing one. On load it picks create or edit
' mode, reads the cashier's update permission, fills the cash desk model combo and the fields,
' translates the captions and validates. Each input change sets the shared Modify flag and
' revalidates. OK writes the fields back and calls AddNew or Update. Closing with unsaved changes
' asks a saving question, and a No answer keeps the form open.
Option Strict Off
Option Explicit On

Imports GUI.GDeclaration
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.VisualBasic.Compatibility
Imports System.Windows.Forms

Public Class frmContract
    Inherits Form

    Private webContract As GDta.GContract
    ''' <summary>
    ''' True when the contract's code was empty at load, so OK calls AddNew instead of Update.
    ''' </summary>
    Private GCreate As Boolean
    ''' <summary>
    ''' Set by every input change handler and cleared after loading and after a successful OK.
    ''' </summary>
    Private Modify As Boolean
    Private AllowUpd As Boolean

    Private Enum EfrmContract
        ElblCashDeskModelCode = 4
    End Enum

    Public Sub New(webContract As GDta.GContract)
        MyBase.New()
        InitializeComponent()
        Me.webContract = webContract
    End Sub

    Private Sub cmdOK_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdOK.Click

        Dim bReturn As Boolean = True

        ' With no edits, bReturn stays True, so OK just closes without saving.
        If Modify Then

            Me.Cursor = Cursors.WaitCursor

            webContract.CashDeskModelCode.Value = GcmbCaskDeskModelCode.GetSelectedCode
            webContract.CashDeskModelCompanyCode.Value = GcmbCaskDeskModelCode.GetSelectedSuffix
            webContract.Label.Value = txtLabel.Text

            If GCreate Then
                ' The code is only written when creating, since edit mode shows it as a read-only
                ' label.
                webContract.Code.Value = Trim(mskCode.Text)
                webContract.CompanyCode.Value = GGlobal.UI.Company.Code.Value
                bReturn = webContract.AddNew(True)
            Else
                bReturn = webContract.Update(True)
            End If

            Me.Cursor = Cursors.Default
        End If

        If Not bReturn Then
            GUI.GErrorMessage.Display(GGlobal.GBasicGBGlobal_definst.GB.Error, True, "", "", Nothing)
            Exit Sub
        End If

        ' Cleared before Close so FormClosing does not ask about saving.
        Modify = False

        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub


    Private Sub LoadMessage()

        Me.Text = GGlobal.UI.GetFormTitle(GDeclaration.EObjectType.EContract, webContract.Code.Value)

        With GGlobal.GUIGUIGlobal_definst.GU.Translator
            cmdOK.Text = .GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EcmdOK)
            cmdCancel.Text = .GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EcmdCancel)

            fraIdentification.Text = .GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EMMGIDENTIFICATION)

            lblCode.Text = .GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EGCode)
            lblLabel.Text = .GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EGDescription)

        End With

        lblCashDeskModelCode.Text = GetMessage(EfrmContract.ElblCashDeskModelCode)

    End Sub


    Private Function GetMessage(code As EfrmContract) As String

        ' Looks up this form's own texts, using the enum value as the message key.
        Return GGlobal.MMessage.FindMessage(7, code)

    End Function

    Private Sub UpdateContext()

        Dim bEnable As Boolean = True

        ' And does not short-circuit, so IsFieldValid runs for all three fields and each label is
        ' marked. The code is required only when creating: with GCreate True and mskCode empty,
        ' this check fails.
        bEnable = bEnable And _
                  GGlobal.GUIGUIGlobal_definst.GU.IsFieldValid(Not (GCreate And mskCode.Text = ""), lblCode)
        bEnable = bEnable And _
                  GGlobal.GUIGUIGlobal_definst.GU.IsFieldValid(txtLabel.Text <> "", lblLabel)
        bEnable = bEnable And _
                  GGlobal.GUIGUIGlobal_definst.GU.IsFieldValid(GcmbCaskDeskModelCode.Text <> "", lblCashDeskModelCode)

        ' With all fields filled but no SIEIUpdate permission, OK stays disabled.
        cmdOK.Enabled = bEnable And AllowUpd

    End Sub

    Private Sub LoadGcmbCashDeskModelCode()

        Dim sSQL As String

        ' Models are limited to the company configuration and keyed by Code with CompanyCode as
        ' the suffix, matching GetSelectedCode and GetSelectedSuffix in cmdOK_Click.
        sSQL = "SELECT Code, Label, CompanyCode FROM CashDeskModel" _
               & " WHERE CompanyCode" & GGlobal.UI.Company.ConfigCodeToSQLEgal(True) _
               & " ORDER BY CompanyCode, Code"

        GcmbCaskDeskModelCode.SetItemList(GData.GGData.MakeItemList(True, GGlobal.UI.Company.IsOtherConfigSuppliers(), sSQL, "Code", "CompanyCode", "Label"))

    End Sub

    Private Sub GcmbCaskDeskModelCode_Change(Sender As System.Object, e As System.EventArgs) Handles GcmbCaskDeskModelCode.Change
        Modify = True
        UpdateContext()
    End Sub

    Private Sub mskCode_Change(Sender As Object, e As EventArgs) Handles mskCode.Change
        Modify = True
        UpdateContext()
    End Sub

    Private Sub frmContract_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Without update permission, the form closes without asking.
        If Modify And AllowUpd Then
            If GUI.GMessageBox.Display(ETypeMessageBox.EQuestionSaving) = MsgBoxResult.No Then
                e.Cancel = True
            End If
        End If

    End Sub

    Private Sub txtLabel_TextChanged(eventSender As Object, eventArgs As EventArgs) Handles txtLabel.TextChanged
        Modify = True
        UpdateContext()
    End Sub

    Private Sub frmContract_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load

        ' An empty code means a new contract.
        GCreate = (webContract.Code.Value = "")
        AllowUpd = GGlobal.UI.Cashier.Allow("SIEIUpdate")
        LoadGcmbCashDeskModelCode()

        If GCreate Then
            lblCodeValue.Visible = False
        Else
            mskCode.Visible = False
            lblCodeValue.Text = webContract.Code.Value
            txtLabel.Text = webContract.Label.Value
            GcmbCaskDeskModelCode.SelectItemByCodeAndSuffix(webContract.CashDeskModelCode.Value, webContract.CashDeskModelCompanyCode.Value)
        End If

        LoadMessage()
        UpdateContext()

        ' Reset because filling the fields above fires the change handlers, which set Modify.
        Modify = False


    End Sub
End Class

' Edits a G370WebCashDesk handed to the constructor. Load copies its values into the text boxes,
' and every later edit re-runs UpdateContext, which enables OK only when the required fields are
' filled, and sets the modify flag. On OK, changed values can first be checked against the server
' through CurrentAccessControl. Then they are written back into the same object held in wcd. A
' cash desk id of -1 stands for webshop mode, which chkWebShop switches on and off.
Imports GSDControl.GAccessControl
Imports GDta
Imports GUI.GDeclaration.EGGUIDglobalMessages

Public Class frm370WebCashDesk
    Private wcd As G370WebCashDesk
    ''' <summary>
    ''' Set by each edit handler and cleared at the end of Load, because filling the boxes in Load
    ''' fires those same handlers.
    ''' </summary>
    Private modify As Boolean
    ''' <summary>
    ''' The implicit values 0, 1, 2… are the message codes looked up in GetMessage, so reordering or
    ''' inserting members changes which text each label shows.
    ''' </summary>
    Private Enum Efrm370WebCashDesk
        ElblClientID
        ElblContractorId
        ElblUserName
        ElblPassword
        ElblTicketSellerId
        ElblTicketSellerName
        ElblPointOfSaleName
        ErrNoCashDesk
        ErrNoConnection
        lblCashDesk
        lblChkWebshop
        ErrWrongPointOfSale
    End Enum
    Public Sub New(ByVal acwcd As G370WebCashDesk)
        MyBase.New()
        InitializeComponent()
        wcd = acwcd
    End Sub

    Private Sub LoadMessage()
        Text = UI.GetFormTitle(EObjectType.E370WebCashDesk, CStr(wcd.ContractorId))
        lblClientID.Text = GetMessage(Efrm370WebCashDesk.ElblClientID)
        lblContractorId.Text = GetMessage(Efrm370WebCashDesk.ElblContractorId)
        lblUserName.Text = GetMessage(Efrm370WebCashDesk.ElblUserName)
        lblPassword.Text = GetMessage(Efrm370WebCashDesk.ElblPassword)
        lblTicketSellerId.Text = GetMessage(Efrm370WebCashDesk.ElblTicketSellerId)
        lblTicketSellerName.Text = GetMessage(Efrm370WebCashDesk.ElblTicketSellerName)
        lblPointOfSaleName.Text = GetMessage(Efrm370WebCashDesk.ElblPointOfSaleName)
        chkWebShop.Text = GetMessage(Efrm370WebCashDesk.lblChkWebshop)
        lblCashDesk.Text = GetMessage(Efrm370WebCashDesk.lblCashDesk)
        cmdOK.Text = GUIGUIGlobal_definst.GU.Translator.GetGlobalMessage(EG_GUI_Dglobal_OK)
        cmdCancel.Text = GUIGUIGlobal_definst.GU.Translator.GetGlobalMessage(EG_GUI_Dglobal_CANCEL)
    End Sub

    ''' <summary>
    ''' Looks the code up as a Short in message group 14.
    ''' </summary>
    Private Function GetMessage(ByVal code As Efrm370WebCashDesk) As String
        Return MMessage.FindMessage(14, CShort(code))
    End Function

    Private Sub frm370WebCashDesk_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadMessage()
        txtUserName.Text = wcd.UserName.Value
        txtPassword.Text = wcd.Password.Value
        txtClientID.Text = wcd.ClientID.Value
        txtContractorId.Text = CStr(wcd.ContractorId)
        txtTicketSellerId.Text = wcd.TicketSellerId.Value
        txtTicketSellerName.Text = wcd.TicketSellerName.Value
        ' Falls back to the seller name when no point-of-sale name is stored. For example,
        ' PointOfSaleName "" and TicketSellerName "North" shows "North".
        If String.IsNullOrEmpty(wcd.PointOfSaleName.Value) _
            AndAlso Not String.IsNullOrEmpty(wcd.TicketSellerName.Value) Then
                txtPointOfSaleName.Text = wcd.TicketSellerName.Value
        Else
            txtPointOfSaleName.Text = wcd.PointOfSaleName.Value
        End If
        ' -1 means webshop, so there is no cash desk number to show or edit.
        If wcd.CashDeskId = -1 Then
            chkWebShop.Checked = True
            lblCashDesk.Visible = False
            txtCashDesk.Visible = False
        Else
            chkWebShop.Checked = False
            lblCashDesk.Visible = True
            txtCashDesk.Visible = True
            txtCashDesk.Text = wcd.CashDeskId.ToString
        End If
        UpdateContext()
        ' Stops the user shrinking the form below its loaded size.
        MinimumSize = Size
        modify = False
    End Sub

    ''' <summary>
    ''' Uses And rather than AndAlso, so IsFieldValid runs for every field and marks each label even
    ''' after one has failed. Password is not required. The cash desk must be numeric only when
    ''' webshop is off.
    ''' </summary>
    Private Sub UpdateContext()
        Dim valid As Boolean = True
        valid = valid And GUIGUIGlobal_definst.GU.IsFieldValid(txtUserName.Text <> "", lblUserName)
        valid = valid And GUIGUIGlobal_definst.GU.IsFieldValid(txtClientID.Text <> "", lblClientID)
        valid = valid And GUIGUIGlobal_definst.GU.IsFieldValid(txtContractorId.Text <> "", lblContractorId)
        valid = valid And GUIGUIGlobal_definst.GU.IsFieldValid(txtTicketSellerId.Text <> "", lblTicketSellerId)
        valid = valid And GUIGUIGlobal_definst.GU.IsFieldValid(txtTicketSellerName.Text <> "", lblTicketSellerName)
        valid = valid And GUIGUIGlobal_definst.GU.IsFieldValid(txtPointOfSaleName.Text <> "", lblPointOfSaleName)
        If Not chkWebShop.Checked Then
            valid = valid And GUIGUIGlobal_definst.GU.IsFieldValid(IsNumeric(txtCashDesk.Text), lblCashDesk)
        End If
        cmdOK.Enabled = valid
    End Sub

    Private Sub txtClientID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtClientID.TextChanged
        UpdateContext()
        modify = True
    End Sub

    Private Sub txtUserName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserName.TextChanged
        UpdateContext()
        modify = True
    End Sub

    Private Sub txtPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged
        UpdateContext()
        modify = True
    End Sub

    ''' <summary>
    ''' Unchanged data skips all checks and saving but still closes with OK. If CurrentAccessControl
    ''' is Nothing, the server checks are skipped and the values are saved directly.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If modify Then
            If (CurrentAccessControl IsNot Nothing) Then
                ' A failed connection keeps the dialog open and leaves wcd untouched.
                If Not CurrentAccessControl.Connect(UI.Company.Code.Value).Value Then
                    GUI.GErrorMessage.DisplaySingleMessage(GetMessage(Efrm370WebCashDesk.ErrNoConnection))
                    Exit Sub
                Else
                    ' Filled by GetWebCashDeskConfig with the name the server holds for this
                    ' contractor, client and seller.
                    Dim PointOfSaleName As String = String.Empty
                    If Not CurrentAccessControl.GetWebCashDeskConfig(txtContractorId.Text, txtClientID.Text,
                                                                     txtTicketSellerId.Text,
                                                                     PointOfSaleName).Value Then
                        GUI.GErrorMessage.DisplaySingleMessage(GetMessage(Efrm370WebCashDesk.ErrNoCashDesk))
                        Exit Sub
                    Else
                        ' The server's name must match the ticket seller box exactly, so a case
                        ' difference also rejects.
                        If PointOfSaleName <> txtTicketSellerName.Text Then
                            ' Appends the server's name and a closing parenthesis to the message.
                            GUI.GErrorMessage.DisplaySingleMessage(GetMessage(Efrm370WebCashDesk.ErrWrongPointOfSale) & " " & PointOfSaleName & ")")
                            Exit Sub
                        End If
                    End If
                End If
            End If

            ' Writes only after every check passed, so a rejected OK leaves wcd as loaded.
            wcd.CompanyCode.Value = UI.Company.Code.Value
            wcd.UserName.Value = txtUserName.Text
            wcd.Password.Value = txtPassword.Text
            wcd.ClientID.Value = txtClientID.Text
            wcd.ContractorId = CInt(txtContractorId.Text)
            wcd.TicketSellerId.Value = txtTicketSellerId.Text
            wcd.TicketSellerName.Value = txtTicketSellerName.Text
            wcd.PointOfSaleName.Value = txtPointOfSaleName.Text
            If chkWebShop.Checked Then
                wcd.CashDeskId = -1
            Else
                ' OK is only enabled when IsNumeric accepted this text. CInt rounds a decimal
                ' entry, for example 3.7 becomes 4.
                wcd.CashDeskId = CInt(txtCashDesk.Text)
            End If
        End If
        modify = False
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without setting DialogResult and without writing anything to wcd.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub txtContractorId_Change(Sender As Object, e As GXNumeric.GNumeric.ChangeEventArgs) Handles txtContractorId.Change
        UpdateContext()
        modify = True
    End Sub

    Private Sub txtTicketSellerId_TextChanged(sender As Object, e As EventArgs) Handles txtTicketSellerId.TextChanged
        UpdateContext()
        modify = True
    End Sub


    Private Sub txtTicketSellerName_TextChanged(sender As Object, e As EventArgs) Handles txtTicketSellerName.TextChanged
        UpdateContext()
        modify = True
    End Sub

    ''' <summary>
    ''' Also handles txtCashDesk, so typing a cash desk number re-validates it.
    ''' </summary>
    Private Sub txtPointOfSaleName_TextChanged(sender As Object, e As EventArgs) Handles txtPointOfSaleName.TextChanged, txtCashDesk.TextChanged
        UpdateContext()
        modify = True
    End Sub

    ''' <summary>
    ''' Setting the text here fires txtCashDesk.TextChanged as well. Unchecking clears the box, so
    ''' OK stays disabled until a number is typed.
    ''' </summary>
    Private Sub chkWebShop_CheckedChanged(sender As Object, e As EventArgs) Handles chkWebShop.CheckedChanged
        If chkWebShop.Checked Then
            lblCashDesk.Visible = False
            txtCashDesk.Text = "-1"
            txtCashDesk.Visible = False
        Else
            lblCashDesk.Visible = True
            txtCashDesk.Text = ""
            txtCashDesk.Visible = True
        End If
        UpdateContext()
        modify = True
    End Sub
End Class

' Searches orders with the criteria typed into the form, shows them in a read-only grid with a
' footer total, and lets the user open, delete or print the current order or the list. The
' Refresh, Filter and F5 paths build a filter object from the controls in GetFilter, fetch the
' matching order views, sort them by order date and then insert date, and copy them into the
' shared XArray that the grid is bound to. The print reports read their rows back from that same
' XArray, so they show the last loaded search exactly as displayed. Form load must run LoadMessage
' before Loadcombos and Loadcombos before InitValues, because the combo texts and default
' selections depend on what the earlier steps prepared. UpdateContext keeps the enabled state of
' the date pickers, comparators and action buttons in step with the checkboxes and the grid's row
' count.
Imports GDta.GDeclaration
Imports GDta.GDataProxy
Imports GUI.GDeclaration
Imports CrystalDecisions.CrystalReports.Engine
Imports GDta
Imports GUI
Imports GBasic
Imports GUI.GGUI.RunningModeEnum
Imports GUIDta.GGUIDTA

''' <summary>
''' Every row of the grid is one order; hidden columns carry the keys that the Open, Print and
''' Delete actions read from the current row.
''' </summary>
Public Class frmOrderFollowUp


    ''' <summary>
    ''' Backing array bound to tdbgOrder; rows are orders and columns are addressed by the C*
    ''' constants below. LoadGrid rewrites it, Reset empties it, and the report builders read it row
    ''' by row.
    ''' </summary>
    Private XArray As GXArray = New GXArray
    ''' <summary>
    ''' Column indexes into XArray and tdbgOrder; they must stay within 0 to NBCOL - 1. CCOLOR holds
    ''' the operation type name, which InitGrid translates to empty text and FetchCellStyle turns
    ''' into a background colour.
    ''' </summary>
    Private Const CCOLOR As Integer = 0
    Private Const CORDER_IREF As Integer = 1
    Private Const CORDER_CONF As Integer = 2
    Private Const CVOUCHER As Integer = 3
    Private Const CORDER_ID As Integer = 4
    Private Const CPARTNER As Integer = 5
    Private Const CCONTRACT As Integer = 6
    Private Const CORDER_DATE As Integer = 7
    Private Const CINTEGRATION As Integer = 8
    Private Const CTOTAL_AMOUNT As Integer = 9
    ''' <summary>
    ''' Column count; every Redim call uses NBCOL - 1 as the upper column bound, so adding a column
    ''' means raising this and adding a constant.
    ''' </summary>
    Private Const NBCOL As Int16 = 10
    ''' <summary>
    ''' Filled by LoadMessage. Until then these are empty, so any caller that needs the localized
    ''' texts, such as Loadcombos and GetIntegrationMsg, must run after LoadMessage.
    ''' </summary>
    Dim IntegrationDoneMsg As String = ""
    Dim IntegrationPendingMsg As String = ""
    Dim cmdMoreCriteriaMsg As String = ""


    ''' <summary>
    ''' Orders persisted entities by their Date field, ascending, falling back to InsertDate when
    ''' two orders carry the same date.
    ''' </summary>
    Private Class OrderComparer
        Implements IComparer(Of GDTAPersist.Order)
        Function Compare(ByVal x As GDTAPersist.Order, ByVal y As GDTAPersist.Order) As Integer Implements System.Collections.Generic.IComparer(Of GDTAPersist.Order).Compare
            'Select on datetime (field Date) order by date ascending
            Compare = x.Date.CompareTo(y.Date)
            ' Tie-break example: two orders both dated 10:00 compare by InsertDate, so the one
            ' inserted first sorts first.
            If Compare = 0 Then
                'If date time was equal, then compare insert date
                Compare = x.InsertDate.Value.CompareTo(y.InsertDate.Value)
            End If
        End Function
    End Class

    ''' <summary>
    ''' Sort used by LoadGrid; grid sorting is switched off in InitGrid, so this order is the only
    ''' one the user sees.
    ''' </summary>
    Private Class OrderViewComparer
        Implements IComparer(Of GDTAFollowUp.GOrderView)
        Function Compare(ByVal x As GDTAFollowUp.GOrderView, ByVal y As GDTAFollowUp.GOrderView) As Integer Implements System.Collections.Generic.IComparer(Of GDTAFollowUp.GOrderView).Compare
            'Select on order date, order by date ascending
            Compare = x.OrderDate.Value.CompareTo(y.OrderDate.Value)
            ' Equal order dates fall back to InsertDate so the row order stays stable between
            ' refreshes of the same data.
            If Compare = 0 Then
                'If date time was equal, then compare insert date
                Compare = x.InsertDate.Value.CompareTo(y.InsertDate.Value)
            End If
        End Function
    End Class

    ''' <summary>
    ''' Reloads the whole grid: fetches the filtered order views, sorts them, resizes XArray to the
    ''' result count, fills each column, sums the amounts for the footer, and refreshes the enabled
    ''' state of the buttons.
    ''' </summary>
    Private Sub LoadGrid()
        Dim totAmount As Decimal = 0
        ' GetFilter reads the current control values at call time, so the result always matches
        ' what is on screen when Refresh or Filter is pressed.
        Dim xList As List(Of GDTAFollowUp.GOrderView) = GDTAFollowUp.GOrderFilter.GetAllOrders(Me.GetFilter())
        xList.Sort(New OrderViewComparer())
        ' Row upper bound is count - 1, so an empty result gives Redim(0, -1, ...), the same empty
        ' state InitGrid and Reset use.
        Me.XArray.Redim(0, xList.Count - 1, 0, NBCOL - 1)
        Dim l As Integer = 0
        For Each o As GDTAFollowUp.GOrderView In xList
            ' Stored as the enum name so it matches the ValueItems registered in InitGrid and the
            ' comparison in FetchCellStyle.
            XArray.Value(l, CCOLOR) = o.OperationType.ToString()
            ' Internal reference goes into a hidden column; Open, Print and Delete read it from
            ' the current row to load or remove the full order.
            XArray.Value(l, CORDER_IREF) = o.InternalRef.Value
            XArray.Value(l, CORDER_ID) = o.Id.Value
            XArray.Value(l, CORDER_CONF) = o.ConfirmationNumber.Value
            XArray.Value(l, CPARTNER) = o.Partner.Value
            XArray.Value(l, CCONTRACT) = o.Contract.Value
            XArray.Value(l, CINTEGRATION) = GetIntegrationMsg(o.IsIntegrated)
            XArray.Value(l, CVOUCHER) = o.VoucherNumber
            ' Stored as a display string; sorting has already been done on the DateTime values,
            ' since string order would not follow date order.
            XArray.Value(l, CORDER_DATE) = o.OrderDate.Value.ToShortDateString
            ' Per-row amount is formatted for display, while the sum below keeps the raw Decimal.
            XArray.Value(l, CTOTAL_AMOUNT) = FormatCurreny(o.OrderAmount)
            ' Summing the Decimal values avoids parsing formatted strings back; for rows of 10.50
            ' and 4.25 the footer shows the formatted 14.75.
            totAmount = totAmount + o.OrderAmount
            l = l + 1
        Next
        LoadFooter(totAmount)
        ' Re-evaluates button states now that the grid has new rows or none.
        UpdateContext()
    End Sub

    ''' <summary>
    ''' Maps the integration flag to the localized "accounted" or "waiting" text loaded by
    ''' LoadMessage; the same texts appear in the integration filter combo.
    ''' </summary>
    Private Function GetIntegrationMsg(ByVal IsIntegrated As Boolean) As String
        If IsIntegrated Then
            GetIntegrationMsg = IntegrationDoneMsg
        Else
            GetIntegrationMsg = IntegrationPendingMsg
        End If
    End Function

    ''' <summary>
    ''' Footer of the amount column shows the formatted sum passed in; InitValues calls it with zero
    ''' to clear the previous total.
    ''' </summary>
    Private Sub LoadFooter(ByVal totalAmount As Decimal)
        tdbgOrder.Columns(CTOTAL_AMOUNT).FooterText = FormatCurreny(totalAmount)
    End Sub

    ''' <summary>
    ''' In Configuration mode amounts are formatted through the main currency of the data layer,
    ''' converted to Double first; in any other mode the plain Decimal ToString of the current
    ''' culture is used.
    ''' </summary>
    Private Function FormatCurreny(ByVal amount As Decimal) As String
        If GGlobal.UI.RunningMode = RunningModeEnum.Configuration Then
            FormatCurreny = GGlobal.GDataGDGlobal_definst.GD.MainCurrency.FormatCurrency(CDbl(amount), False)
        Else
            FormatCurreny = amount.ToString
        End If
    End Function

    ''' <summary>
    ''' Configures tdbgOrder as a read-only row-selection grid with footers, binds it to an empty
    ''' XArray and sets per-column alignment, widths, visibility and the colour-strip behaviour.
    ''' </summary>
    Private Sub InitGrid(ByVal Noresult As Boolean)
        GTDBGrid.SetStandardStyle(Me.tdbgOrder, True)
        Me.tdbgOrder.MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.HighlightRow
        Me.tdbgOrder.AllowUpdate = False
        Me.tdbgOrder.AllowSort = False
        Me.tdbgOrder.AllowColSelect = False
        Me.tdbgOrder.AllowColMove = False
        Me.tdbgOrder.RecordSelectors = True
        Me.tdbgOrder.AllowRowSelect = True
        Me.tdbgOrder.ColumnFooters = True
        ' Redim to zero rows before binding so the grid receives NBCOL columns; the column
        ' settings that follow index Columns and DisplayColumns by the C* constants and need those
        ' columns to exist.
        XArray.Redim(0, -1, 0, NBCOL - 1)
        XArray.BindToGrid(tdbgOrder)
        ' The amount, colour and internal reference columns keep fixed widths.
        Me.tdbgOrder.Splits(0).DisplayColumns(CTOTAL_AMOUNT).AllowSizing = False
        Me.tdbgOrder.Splits(0).DisplayColumns(CCOLOR).AllowSizing = False
        Me.tdbgOrder.Splits(0).DisplayColumns(CORDER_IREF).AllowSizing = False

        'Partner
        Me.tdbgOrder.Splits(0).DisplayColumns(CPARTNER).HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
        Me.tdbgOrder.Splits(0).DisplayColumns(CPARTNER).Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
        Me.tdbgOrder.Splits(0).DisplayColumns(CPARTNER).Width = 90

        'Contract
        Me.tdbgOrder.Splits(0).DisplayColumns(CCONTRACT).HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
        Me.tdbgOrder.Splits(0).DisplayColumns(CCONTRACT).Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
        Me.tdbgOrder.Splits(0).DisplayColumns(CCONTRACT).Width = 90

        'Total_Amount
        Me.tdbgOrder.Splits(0).DisplayColumns(CTOTAL_AMOUNT).HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Far
        Me.tdbgOrder.Splits(0).DisplayColumns(CTOTAL_AMOUNT).FooterStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Far
        Me.tdbgOrder.Splits(0).DisplayColumns(CTOTAL_AMOUNT).Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Far

        'ORDER_DATE
        Me.tdbgOrder.Splits(0).DisplayColumns(CORDER_DATE).HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
        Me.tdbgOrder.Splits(0).DisplayColumns(CORDER_DATE).Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
        Me.tdbgOrder.Splits(0).DisplayColumns(CORDER_DATE).Width = 160

        'INTEGRATION
        Me.tdbgOrder.Splits(0).DisplayColumns(CINTEGRATION).HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
        Me.tdbgOrder.Splits(0).DisplayColumns(CINTEGRATION).Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center

        'ORDER_CONF
        Me.tdbgOrder.Splits(0).DisplayColumns(CORDER_CONF).HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Near
        Me.tdbgOrder.Splits(0).DisplayColumns(CORDER_CONF).Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Near
        Me.tdbgOrder.Splits(0).DisplayColumns(CORDER_CONF).Width = 140

        'VOUCHER
        Me.tdbgOrder.Splits(0).DisplayColumns(CVOUCHER).HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Near
        Me.tdbgOrder.Splits(0).DisplayColumns(CVOUCHER).Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Near
        Me.tdbgOrder.Splits(0).DisplayColumns(CVOUCHER).Width = 100

        'ORDER_ID
        Me.tdbgOrder.Splits(0).DisplayColumns(CORDER_ID).HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Near
        Me.tdbgOrder.Splits(0).DisplayColumns(CORDER_ID).Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Near
        Me.tdbgOrder.Splits(0).DisplayColumns(CORDER_ID).Width = 250
        ' Order id stays in the data for the reports but is hidden in the grid.
        Me.tdbgOrder.Splits(0).DisplayColumns(CORDER_ID).Visible = False


        ' Narrow colour strip that shows only the operation type's background colour.
        Me.tdbgOrder.Splits(0).DisplayColumns(CCOLOR).Width = 4
        ' Internal reference is hidden but still read through Columns(CORDER_IREF).Text for the
        ' current row.
        Me.tdbgOrder.Splits(0).DisplayColumns(CORDER_IREF).Visible = False

        ' Enabling FetchStyle on the colour column makes the grid raise FetchCellStyle for its
        ' cells; row-level style fetching stays off so only that column is restyled.
        Me.tdbgOrder.Splits(0).DisplayColumns(CCOLOR).FetchStyle = True
        Me.tdbgOrder.Splits(0).FetchRowStyles = False

        'Operation type values are translated to an empty display text
        With Me.tdbgOrder.Columns(CCOLOR).ValueItems
            ' With Translate on, both known operation type names display as empty text, leaving
            ' only the back colour; any other value would be shown as its raw text.
            .Translate = True
            Dim Vitem As C1.Win.C1TrueDBGrid.ValueItem
            Vitem = New C1.Win.C1TrueDBGrid.ValueItem
            Vitem.Value = EOperationType.ESale.ToString
            Vitem.DisplayValue = ""
            .Values.Add(Vitem)
            Vitem = New C1.Win.C1TrueDBGrid.ValueItem
            Vitem.Value = EOperationType.ECancel.ToString
            Vitem.DisplayValue = ""
            .Values.Add(Vitem)
        End With
    End Sub

    ''' <summary>
    ''' Resets the data proxy when the form closes.
    ''' </summary>
    Private Sub frmOrderFollowUp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        GDataProxy.Reset()
    End Sub

    Private Sub frmOrderFollowUp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F5 reuses the Refresh button's click handler, so both paths run the same load and cursor
        ' handling.
        If e.KeyCode = Keys.F5 Then
            cmdRefresh.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Sets panel colours, hides the advanced criteria panel, chooses visible buttons by running
    ''' mode and cashier rights, then prepares texts, combos, default criteria and the empty grid.
    ''' </summary>
    Private Sub frmOrderFollowUp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.pnlButtons.BackColor = Drawing.SystemColors.Control
        Me.pnlStandardCriteria.BackColor = Drawing.SystemColors.Control
        Me.pnlAdvancedCriteria.BackColor = Drawing.SystemColors.Control
        Me.pnlAdvancedCriteria.Visible = False
        ' Printing is offered only in Configuration mode; UpdateContext later only enables or
        ' disables the button, it never changes its visibility.
        If GGlobal.UI.RunningMode = GGUIDTA.RunningModeEnum.Configuration Then
            Me.cmdPrint.Visible = True
        Else
            Me.cmdPrint.Visible = False
        End If

        ' Delete is visible only to admin cashiers; for others the button stays hidden even when
        ' UpdateContext enables it.
        If GGlobal.UI.Cashier.IsAdmin() Then
            cmdDelete.Visible = True
        Else
            cmdDelete.Visible = False
        End If


        ' Order matters: Loadcombos uses the integration texts set here, and InitValues sets
        ' SelectedIndex = 0 on combos that must already have items, which would otherwise throw.
        LoadMessage()
        Loadcombos()
        InitValues()
        InitGrid(True)
        Me.tdbgOrder.Refresh()
        ' Freezes the design size as the minimum so the form cannot shrink below its initial
        ' layout.
        Me.MinimumSize = Me.Size
    End Sub

    ''' <summary>
    ''' Refresh and Filter share this handler; both reload the grid with the current criteria.
    ''' </summary>
    Private Sub cmdRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefresh.Click, cmdFilter.Click
        Me.Cursor = Cursors.WaitCursor
        LoadGrid()
        tdbgOrder.Refresh()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds the search filter from the controls; each optional criterion is set together with its
    ''' Specified flag only when the user activated it, so an inactive control adds no condition.
    ''' </summary>
    Private Function GetFilter() As GDta.GDTAFollowUp.GOrderFilter
        Dim o As New GDTAFollowUp.GOrderFilter
        With o
            ' In Configuration mode the search is limited to the current company; otherwise no
            ' company code is set.
            If GGlobal.UI.RunningMode = RunningModeEnum.Configuration Then
                .CompanyCode = GGlobal.UI.Company.Code.Value
            End If

            If chkInsertDate.Checked Then
                .InsertDateSpecified = True
                .InsertDate = pkrInsertDate.Value
                ' Comparator is the combo's text, "=" by default after InitValues.
                .InsertDateComparator = cmbCompInsertDate.Text
            End If

            If chkAccountingDate.Checked Then
                .AccountingDateSpecified = True
                .AccountingDate = pkrAccountingDate.Value
                .AccountingDateComparator = cmbCompAccountingDate.Text
            End If

            If chkOrderDate.Checked Then
                .OrderDateSpecified = True
                .OrderDate = pkrOrderDate.Value
                .OrderDateComparator = cmbCompOrdDate.Text
            End If

            If chkValidityDate.Checked Then
                .ValidFromSpecified = True
                .ValidFrom = pkrStartValidityDate.Value
                .ValidFromComparator = cmbCompValDate.Text
            End If

            ' Order status combo: index 0 is blank, 1 means no errors, 2 means with errors;
            ' WithErr is true only at index 2, so selecting "no errors" sends WithErr = False.
            If cmbOrderStat.Text <> "" Then
                .WithErrSpecified = True
                .WithErr = (cmbOrderStat.SelectedIndex = 2)
            End If

            If cmbOperationType.Text <> "" Then
                .OperationTypeSpecified = True
                ' The combo item's code is the EOperationType value stored by Loadcombos, cast
                ' back to the enum.
                .OperationType = CType(CType(cmbOperationType.SelectedItem, ComboItem).Code, EOperationType)
            End If

            ' Integration combo: index 1 is the "accounted" item and index 2 the "waiting" item,
            ' so the done flag is true only at index 1.
            If cmbIntegration.Text <> "" Then
                .IntegrationStatusDone = (cmbIntegration.SelectedIndex = 1)
                .IntegrationStatusDoneSpecified = True
            End If

            ' Index 0 is the blank string entry, not a ListItem, so the cast is only attempted for
            ' a real selection.
            If cmbContract.SelectedIndex > 0 Then
                Dim item As ListItem = CType(cmbContract.SelectedItem, ListItem)
                .Catalog = New GBasic.GCodeAndCompany(item.Code, item.CompagnyCode)
            End If

            If cmbPartner.SelectedIndex > 0 Then
                Dim item As ListItem = CType(cmbPartner.SelectedItem, ListItem)
                .Partner = New GCodeAndCompany(item.Code, item.CompagnyCode)
            End If

            If cmbOrderType.SelectedIndex > 0 Then
                ' Order type is the position among the three names added in Loadcombos, minus one
                ' for the blank entry: ProductOrder gives 0, TicketReservation 1, TicketProduction
                ' 2; reordering those entries changes the value sent.
                .OrderType = cmbOrderType.SelectedIndex - 1
                .OrderTypeSpecified = True
            End If

            ' Text criteria are always passed, empty when blank; identification, ids, names and
            ' payment code are trimmed, while attribute, voucher and confirmation texts are passed
            ' as typed.
            .AttributeKey = txtAttributeKey.Text
            .AttributeValue = txtAttributeValue.Text
            .PermissionSerialNumber = txtPermissionSerialNumber.Text.Trim()
            .Identification = txtIdentification.Text.Trim()
            .OrderId = txtOrderID.Text.Trim()
            .TicketSellerId = txtTicketSellerId.Text.Trim()
            .ClientName = txtClientName.Text.Trim()
            .PaymentTransactionCode = txtPaymentTransactionCode.Text.Trim()
            .Voucher = txtVoucher.Text
            .ConfirmationNumber = txtConfirmationNumber.Text
        End With
        GetFilter = o
    End Function


    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Double-click opens the order only when the Open button is enabled, that is when the grid has
    ''' visible rows.
    ''' </summary>
    Private Sub tdbgOrder_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tdbgOrder.DoubleClick
        If cmdOpen.Enabled = True Then
            cmdOpen.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Loads the localized window, button, label and column texts, and keeps three texts in fields
    ''' for later use by the grid, the combos and the More Criteria button.
    ''' </summary>
    Private Sub LoadMessage()
        Me.Text = GetMessage(EfrmOrderFollowUp.ETitle)

        'Common SEL Code

        Dim translator As GTranslator = GGlobal.GUIGUIGlobal_definst.GU.Translator
        Me.cmdCancel.Text = translator.GetGlobalMessage(EGGUIDglobalMessages.EcmdCancel)
        Me.cmdPrint.Text = translator.GetGlobalMessage(EGGUIDglobalMessages.EcmdPrint)
        Me.cmdRefresh.Text = translator.GetGlobalMessage(EGGUIDglobalMessages.EcmdRefresh)
        Me.cmdReset.Text = translator.GetGlobalMessage(EGGUIDglobalMessages.EcmdReset)
        Me.cmdFilter.Text = translator.GetGlobalMessage(EGGUIDglobalMessages.EcmdFilter)
        Me.cmdOpen.Text = translator.GetGlobalMessage(EGGUIDglobalMessages.EcmdOpen)
        Me.cmdDelete.Text = translator.GetGlobalMessage(EGGUIDglobalMessages.EcmdDelete)

        Me.fraFilters.Text = GetMessage(EfrmOrderFollowUp.EfraFilters)
        Me.lblIdentification.Text = GetMessage(EfrmOrderFollowUp.ElblIdentification)
        Me.chkValidityDate.Text = GetMessage(EfrmOrderFollowUp.ELblStartValidityDate)
        Me.chkOrderDate.Text = GetMessage(EfrmOrderFollowUp.ElblOrderDate)
        Me.chkInsertDate.Text = GetMessage(EfrmOrderFollowUp.EchkInsertDate)
        Me.chkAccountingDate.Text = GetMessage(EfrmOrderFollowUp.EchkAccountingDate)
        Me.lblPermissionSerialNumber.Text = GetMessage(EfrmOrderFollowUp.ElblPermission)
        Me.lblClientName.Text = GetMessage(EfrmOrderFollowUp.ElblContractName)
        Me.lblOrderId.Text = GetMessage(EfrmOrderFollowUp.ElblOrderID)
        Me.lblSeller.Text = GetMessage(EfrmOrderFollowUp.ElblSeller)
        Me.lblOperationType.Text = GetMessage(EfrmOrderFollowUp.EOperationType)
        Me.lblOrderStat.Text = GetMessage(EfrmOrderFollowUp.ElblOrderStat)
        Me.lblAccountingStat.Text = GetMessage(EfrmOrderFollowUp.ElblAccountingStat)

        ' Contract and partner labels use the application's object type names instead of form
        ' messages.
        Me.lblContract.Text = GGlobal.UI.GetSingleObjectTypeName(GDeclaration.EObjectType.EContract) + " :"
        Me.lblPartner.Text = GGlobal.UI.GetSingleObjectTypeName(GDeclaration.EObjectType.EPartner) + " :"
        Me.lblPaymentTransactionCode.Text = GetMessage(EfrmOrderFollowUp.ElblPaymentTransactionCode)
        Me.lblVoucher.Text = GetMessage(EfrmOrderFollowUp.ElblVoucher)
        Me.lblConfirmationNumber.Text = GetMessage(EfrmOrderFollowUp.ElblConfirmationNumber)
        Me.lblAttributeKey.Text = GetMessage(EfrmOrderFollowUp.ElblAttributeKey)
        Me.lblAttributeValue.Text = GetMessage(EfrmOrderFollowUp.ElblAttributeValue)
        Me.lblOrderType.Text = GetMessage(EfrmOrderFollowUp.ElblOrderType)

        ' Column captions reuse label messages passed through GetCleanMessage; the reports later
        ' copy these captions as their column headers.
        Me.tdbgOrder.Columns(CVOUCHER).Caption = translator.GetCleanMessage(GetMessage(EfrmOrderFollowUp.ElblVoucher))
        Me.tdbgOrder.Columns(CORDER_CONF).Caption = translator.GetCleanMessage(GetMessage(EfrmOrderFollowUp.ElblConfirmationNumber))
        Me.tdbgOrder.Columns(CORDER_ID).Caption = translator.GetCleanMessage(GetMessage(EfrmOrderFollowUp.ElblOrderID))
        Me.tdbgOrder.Columns(CINTEGRATION).Caption = translator.GetCleanMessage(GetMessage(EfrmOrderFollowUp.ElblAccountingStat))
        Me.tdbgOrder.Columns(CORDER_DATE).Caption = translator.GetCleanMessage(GetMessage(EfrmOrderFollowUp.ElblOrderDate))
        Me.tdbgOrder.Columns(CTOTAL_AMOUNT).Caption = GetMessage(EfrmOrderFollowUp.EColTotalAmount)
        Me.tdbgOrder.Columns(CCONTRACT).Caption = GGlobal.UI.GetSingleObjectTypeName(GDeclaration.EObjectType.EContract)
        Me.tdbgOrder.Columns(CPARTNER).Caption = GGlobal.UI.GetSingleObjectTypeName(GDeclaration.EObjectType.EPartner)
        Me.tdbgOrder.Columns(CCOLOR).Caption = ""

        ' Kept in fields because GetIntegrationMsg, Loadcombos and UpdateContext need them after
        ' loading.
        IntegrationDoneMsg = GetMessage(EfrmOrderFollowUp.ElblcmbAccounted)
        IntegrationPendingMsg = GetMessage(EfrmOrderFollowUp.ElblcmbWaiting)
        cmdMoreCriteriaMsg = GetMessage(EfrmOrderFollowUp.EcmdMoreCriteria)

    End Sub

    ''' <summary>
    ''' Every form text comes from the same message group passed as the first argument, keyed by the
    ''' position of the code in EfrmOrderFollowUp.
    ''' </summary>
    Private Function GetMessage(ByVal code As EfrmOrderFollowUp) As String
        Return GGlobal.MMessage.FindMessage(10, code)
    End Function

    ''' <summary>
    ''' Clears the criteria, empties the grid data and re-evaluates the buttons, which become
    ''' disabled once no rows remain.
    ''' </summary>
    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset.Click
        InitValues()
        XArray.Redim(0, -1, 0, NBCOL - 1)
        UpdateContext()
    End Sub


    ''' <summary>
    ''' Restores default criteria: all date pickers to now, date filters unchecked with "="
    ''' comparators, text boxes empty and every combo on its blank first entry, then clears the
    ''' footer total.
    ''' </summary>
    Private Sub InitValues()
        pkrOrderDate.Value = Now
        pkrStartValidityDate.Value = Now
        pkrInsertDate.Value = Now
        pkrAccountingDate.Value = Now

        chkInsertDate.Checked = False
        chkAccountingDate.Checked = False
        chkOrderDate.Checked = False
        chkValidityDate.Checked = False
        cmbCompValDate.Text = "="
        cmbCompOrdDate.Text = "="
        cmbCompInsertDate.Text = "="
        cmbCompAccountingDate.Text = "="

        txtClientName.Text = ""
        txtIdentification.Text = ""
        txtPermissionSerialNumber.Text = ""
        cmbOperationType.Text = ""
        cmbOrderStat.Text = ""
        ' SelectedIndex = 0 requires the items added by Loadcombos; setting it on an empty combo
        ' throws.
        cmbIntegration.SelectedIndex = 0
        txtOrderID.Text = ""
        txtTicketSellerId.Text = ""
        txtPaymentTransactionCode.Text = ""
        txtConfirmationNumber.Text = ""
        txtVoucher.Text = ""
        txtAttributeKey.Text = ""
        txtAttributeValue.Text = ""
        cmbContract.SelectedIndex = 0
        cmbPartner.SelectedIndex = 0
        cmbOrderType.SelectedIndex = 0
        ' Pickers and comparators are disabled again because every date checkbox was just cleared.
        UpdateContext()
        LoadFooter(0D)
    End Sub

    ''' <summary>
    ''' Derives control states from other controls: each date picker and comparator follows its
    ''' checkbox, the action buttons follow whether the grid shows any row, and the More Criteria
    ''' caption shows which way the panel will toggle.
    ''' </summary>
    Private Sub UpdateContext()
        pkrOrderDate.Enabled = chkOrderDate.Checked
        pkrInsertDate.Enabled = chkInsertDate.Checked
        pkrAccountingDate.Enabled = chkAccountingDate.Checked
        cmbCompOrdDate.Enabled = chkOrderDate.Checked
        cmbCompInsertDate.Enabled = chkInsertDate.Checked
        cmbCompAccountingDate.Enabled = chkAccountingDate.Checked
        cmbCompValDate.Enabled = chkValidityDate.Checked
        pkrStartValidityDate.Enabled = chkValidityDate.Checked

        ' VisibleRows is zero for an empty grid, so Open, Print and Delete cannot act without a
        ' current row to read the internal reference from.
        cmdOpen.Enabled = (tdbgOrder.VisibleRows > 0)
        cmdPrint.Enabled = (tdbgOrder.VisibleRows > 0)
        cmdDelete.Enabled = (tdbgOrder.VisibleRows > 0)
        ' Arrow points left while the advanced panel is open and right while it is closed.
        If pnlAdvancedCriteria.Visible = True Then
            cmdMoreCriteria.Text = "< " & cmdMoreCriteriaMsg
        Else
            cmdMoreCriteria.Text = cmdMoreCriteriaMsg & " >"
        End If
    End Sub

    ''' <summary>
    ''' Criteria changes only refresh enabled states; UpdateContext derives everything from current
    ''' control values, so calling it repeatedly is harmless.
    ''' </summary>
    Private Sub pkrOrderDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pkrOrderDate.ValueChanged, pkrInsertDate.ValueChanged
        UpdateContext()
    End Sub


    Private Sub pkrStartValidityDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pkrStartValidityDate.ValueChanged
        UpdateContext()
    End Sub


    Private Sub txtContractName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtClientName.TextChanged
        UpdateContext()
    End Sub


    Private Sub txtKCNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIdentification.TextChanged
        UpdateContext()
    End Sub


    Private Sub txtOrderID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOrderID.TextChanged
        UpdateContext()
    End Sub


    Private Sub chkOrderDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOrderDate.CheckedChanged
        UpdateContext()
    End Sub

    Private Sub chkInsertDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkInsertDate.CheckedChanged
        UpdateContext()
    End Sub


    Private Sub chkValidityDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkValidityDate.CheckedChanged
        UpdateContext()
    End Sub


    Private Sub cmbCompOrdDate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCompOrdDate.SelectedIndexChanged, cmbCompInsertDate.SelectedIndexChanged
        UpdateContext()
    End Sub


    Private Sub cmbCompValDate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCompValDate.SelectedIndexChanged
        UpdateContext()
    End Sub


    Private Sub cmbCompanyCode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        UpdateContext()
    End Sub


    Private Sub chkAccountingDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAccountingDate.CheckedChanged
        UpdateContext()
    End Sub

    ''' <summary>
    ''' Fills the criteria combos, each starting with a blank entry that GetFilter treats as no
    ''' criterion; must run after LoadMessage because item texts come from loaded messages.
    ''' </summary>
    Private Sub Loadcombos()

        Dim C As ComboItem
        C = New ComboItem("", "")
        cmbOperationType.Items.Add(C)
        ' The item code is the EOperationType that GetFilter casts back.
        C = New ComboItem(EOperationType.ESale, GetMessage(EfrmOrderFollowUp.ElblcmbSale))
        cmbOperationType.Items.Add(C)
        C = New ComboItem(EOperationType.ECancel, GetMessage(EfrmOrderFollowUp.ElblcmbCancel))
        cmbOperationType.Items.Add(C)

        ' The item codes here are condition fragments, while the item positions are what GetFilter
        ' relies on.
        C = New ComboItem("", "")
        cmbOrderStat.Items.Add(C)
        ' GetFilter reads only the position of these items.
        C = New ComboItem("='0'", GetMessage(EfrmOrderFollowUp.ElblcmbNoErrors))
        cmbOrderStat.Items.Add(C)
        C = New ComboItem("<>'0'", GetMessage(EfrmOrderFollowUp.ElblCmbError))
        cmbOrderStat.Items.Add(C)

        C = New ComboItem("", "")
        cmbIntegration.Items.Add(C)
        ' Codes compare against the null date rendered for the database type; GetFilter uses only
        ' the selected index of this combo.
        Dim GBDate As New GBasic.GBDate
        GBDate.SetDateNull()
        ' Uses the same texts as the grid's integration column, so the filter choices read like
        ' the displayed values.
        C = New ComboItem("<>" & GBDate.DateVBtoSQL(GDta.GGDta.BaseType), IntegrationDoneMsg)
        cmbIntegration.Items.Add(C)
        C = New ComboItem("=" & GBDate.DateVBtoSQL(GDta.GGDta.BaseType), IntegrationPendingMsg)
        cmbIntegration.Items.Add(C)
        cmbContract.Items.Clear()
        cmbContract.Items.Add("")
        ' In Configuration mode only the current company's contracts are listed; otherwise all
        ' contracts are offered.
        If GGlobal.UI.RunningMode = RunningModeEnum.Configuration Then
            For Each o As GDta.GContract In GDta.GGDta.GetContracts(GGlobal.UI.Company.Code)
                cmbContract.Items.Add(New ListItem(o))
            Next
        Else
            For Each o As GDta.GContract In GDta.GGDta.GetContracts
                cmbContract.Items.Add(New ListItem(o))
            Next
        End If

        cmbPartner.Items.Clear()
        cmbPartner.Items.Add("")
        ' Same company restriction as for contracts.
        If GGlobal.UI.RunningMode = RunningModeEnum.Configuration Then

            For Each o As GPartner In GDta.GGDta.GetPartners(GGlobal.UI.Company.Code)
                cmbPartner.Items.Add(New ListItem(o))
            Next
        Else
            For Each o As GPartner In GDta.GGDta.GetPartners
                cmbPartner.Items.Add(New ListItem(o))
            Next
        End If

        ' Order type entries are plain strings whose positions define the value GetFilter sends.
        cmbOrderType.Items.Clear()
        cmbOrderType.Items.Add("")
        cmbOrderType.Items.Add("ProductOrder")
        cmbOrderType.Items.Add("TicketReservation")
        cmbOrderType.Items.Add("TicketProduction")
    End Sub

    ''' <summary>
    ''' Combo entry carrying a code and its company code; GetFilter rebuilds a GCodeAndCompany from
    ''' both fields, and ToString makes the combo display the code.
    ''' </summary>
    Private Class ListItem
        Public CompagnyCode As String
        Public Code As String
        ''' <summary>
        ''' Note the parameter order: company code first, then code.
        ''' </summary>
        Public Sub New(ByVal CompagnyCode As String, ByVal Code As String)
            Me.Code = Code
            Me.CompagnyCode = CompagnyCode
        End Sub
        Public Sub New(ByVal partner As GPartner)
            Me.Code = partner.Code.Value
            Me.CompagnyCode = partner.CompanyCode.Value
        End Sub
        Public Sub New(ByVal contract As GContract)
            Me.Code = contract.Code.Value
            Me.CompagnyCode = contract.CompanyCode.Value
        End Sub
        Public Overrides Function ToString() As String
            Return Code
        End Function
    End Class


    ''' <summary>
    ''' Called only for the colour column because FetchStyle is enabled there alone; a sale gets a
    ''' blue background and every other operation type a yellow one.
    ''' </summary>
    Private Sub tdbgOrder_FetchCellStyle(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles tdbgOrder.FetchCellStyle
        Select Case e.Col
            Case CCOLOR
                ' Cell value is trimmed before comparing with the enum name so padded values still
                ' match.
                If Trim((tdbgOrder.Columns(CCOLOR).CellValue(e.Row).ToString)) = EOperationType.ESale.ToString() Then
                    e.CellStyle.BackColor = Drawing.Color.FromArgb(183, 183, 255)
                Else
                    e.CellStyle.BackColor = Drawing.Color.FromArgb(240, 242, 177)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Loads the current row's order fully by its internal reference and shows it in a modal detail
    ''' window; the cursor returns to default after that window closes.
    ''' </summary>
    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click

        Me.Cursor = Cursors.WaitCursor

        Dim orderWindows As New GUIDta.frmOrderFollowUpDetail()

        orderWindows.order = GDTAPersist.Order.RetrieveOrderByInternalRef(tdbgOrder.Columns(CORDER_IREF).Text, GDTAPersist.PersistenceDepthEnum.Full)
        orderWindows.ShowDialog()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Message codes for GetMessage. Members have no explicit values, so each one's number is its
    ''' position from zero; inserting or reordering members changes which message every later code
    ''' fetches.
    ''' </summary>
    Private Enum EfrmOrderFollowUp
        ETitle
        EcmdRefresh
        EcmdPrint
        EcmdCancel
        EfraFilters
        ElblCmbError
        ElblIdentification
        ELblStartValidityDate
        ElblOrderDate
        ElblContractName
        ETotalAmount
        EProduct
        EPriceGroup
        EUnitPrice
        EQuantity
        EDepot
        ElblConfirmationNumber
        ElblOrderID
        ElblSale
        ElblCancel
        EOperationType
        ElblcmbSale
        ElblcmbCancel
        ElblcmbNoErrors
        ElblOrderStat
        ElblAccountingStat
        ElblcmbAccounted
        ElblcmbWaiting
        EColTotalAmount
        EDetails
        ElblPaymentTransactionCode
        EReportOrder
        EReportOrderList
        EchkInsertDate
        ElblVoucher
        ElblPermission
        EchkAccountingDate
        ElblSeller
        ElblAttributeKey
        ElblAttributeValue
        EcmdMoreCriteria
        ElblOrderType
        EReportDetailledOrderList
        'GOrderItemView columns
        ETicketCode
        ETicketPrice
        EIdentification
        ESerialNumber
        EErrorMessage
        EPartnerContract
    End Enum


    ''' <summary>
    ''' Asks the user for a report and destination, builds the chosen report, then prints it through
    ''' a report viewer; nothing is printed when no report results.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Me.Cursor = Cursors.WaitCursor
        Dim xPrintType As GUI.GReportViewer.DestinationEnum
        Dim xReportCode As String = ""
        Dim IFrm As GGUI = GGlobal.GUIGUIGlobal_definst.GU
        Dim xReport As ReportClass

        ' The list order defines the codes returned: "0" order list, "1" single order, "2"
        ' detailed order list, matching the cases below.
        Dim xList() As String = {GetMessage(EfrmOrderFollowUp.EReportOrderList), GetMessage(EfrmOrderFollowUp.EReportOrder), GetMessage(EfrmOrderFollowUp.EReportDetailledOrderList)}
        ' The destination and chosen report code come back through xPrintType and xReportCode.
        IFrm.ShowPrintList(xList, xPrintType, xReportCode, True, "")

        Select Case xReportCode
            Case "0" 'Order list
                xReport = GetOrderViewListReport()
            Case "1" 'Order 
                ' The single-order report uses the order of the current grid row, loaded fully by
                ' internal reference.
                xReport = GetOrderViewReport(GDTAPersist.Order.RetrieveOrderByInternalRef(tdbgOrder.Columns(CORDER_IREF).Text, GDTAPersist.PersistenceDepthEnum.Full))
            Case "2" 'Detailled order list
                xReport = GetDetailledOrderListReport()
            Case Else
                xReport = Nothing
        End Select

        Me.Cursor = Cursors.Default

        ' A detailed list whose lookups failed also arrives here as Nothing, so no viewer is
        ' created.
        If Not xReport Is Nothing Then
            Dim viewer As GUI.GReportViewer = New GUI.GReportViewer(xReport)
            viewer.Icon = Me.Icon
            viewer.Size = Me.Size
            viewer.WindowState = FormWindowState.Maximized

            viewer.Print(xPrintType, Nothing)
        End If
    End Sub


    ''' <summary>
    ''' Builds the order list report from the rows currently in XArray, using the displayed, already
    ''' formatted values, and labels its columns with the grid's captions.
    ''' </summary>
    Private Function GetOrderViewListReport() As OrderViewListReport
        GetOrderViewListReport = New OrderViewListReport()
        Dim oDataSet As New OrderViewListDataSet
        ' Company row: code, logo and the form icon converted for the report.
        oDataSet.Company.Rows.Add(New Object() {GGlobal.UI.Company.Code.Value, GGlobal.UI.Company.Logo, GReportViewer.GetReportIcon(Me.Icon)})
        For l As Integer = 0 To XArray.NumberOfRows - 1 Step 1
            ' Values must follow the column order of the OrderView table in the dataset; moving
            ' one shifts every value after it into the wrong report field.
            oDataSet.OrderView.Rows.Add(New Object() {XArray.Value(l, CPARTNER), XArray.Value(l, CCONTRACT), XArray.Value(l, CINTEGRATION), XArray.Value(l, CTOTAL_AMOUNT), XArray.Value(l, CORDER_DATE), XArray.Value(l, CORDER_ID), XArray.Value(l, CORDER_CONF), XArray.Value(l, CVOUCHER)})
        Next
        GetOrderViewListReport.SetDataSource(oDataSet)
        GetOrderViewListReport.SummaryInfo.ReportTitle = GGlobal.UI.GetPluralObjectTypeName(GDeclaration.EObjectType.EOrder)

        ' Report objects are found by name, so each name must exist in the report definition.
        CType(GetOrderViewListReport.ReportDefinition.ReportObjects("CompanyName"), TextObject).Text = GGlobal.UI.Company.Name.Value
        CType(GetOrderViewListReport.ReportDefinition.ReportObjects("SeasonName"), TextObject).Text = GGlobal.GBasicGBGlobal_definst.GB.ActiveSeasonLabel
        CType(GetOrderViewListReport.ReportDefinition.ReportObjects("VoucherNumberColumn"), TextObject).Text = Me.tdbgOrder.Columns(CVOUCHER).Caption
        CType(GetOrderViewListReport.ReportDefinition.ReportObjects("ConfirmationNumberColumn"), TextObject).Text = Me.tdbgOrder.Columns(CORDER_CONF).Caption
        CType(GetOrderViewListReport.ReportDefinition.ReportObjects("PartnerColumn"), TextObject).Text = Me.tdbgOrder.Columns(CPARTNER).Caption
        CType(GetOrderViewListReport.ReportDefinition.ReportObjects("ContractColumn"), TextObject).Text = Me.tdbgOrder.Columns(CCONTRACT).Caption
        CType(GetOrderViewListReport.ReportDefinition.ReportObjects("IntegrationColumn"), TextObject).Text = Me.tdbgOrder.Columns(CINTEGRATION).Caption
        CType(GetOrderViewListReport.ReportDefinition.ReportObjects("AmountColumn"), TextObject).Text = Me.tdbgOrder.Columns(CTOTAL_AMOUNT).Caption
        CType(GetOrderViewListReport.ReportDefinition.ReportObjects("OrderDateColumn"), TextObject).Text = Me.tdbgOrder.Columns(CORDER_DATE).Caption

        CType(GetOrderViewListReport.ReportDefinition.ReportObjects("TotalAmount"), TextObject).Text = GetMessage(EfrmOrderFollowUp.ETotalAmount)

    End Function

    ''' <summary>
    ''' Builds the detailed list: one OrderView row per grid row, plus order item rows and ticket
    ''' item rows read from the data layer through the partner contract of each order.
    ''' </summary>
    Private Function GetDetailledOrderListReport() As DetailledOrderList
        GetDetailledOrderListReport = New DetailledOrderList()
        Dim oDataSet As New OrderViewListDataSet
        oDataSet.Company.Rows.Add(New Object() {GGlobal.UI.Company.Code.Value, GGlobal.UI.Company.Logo, GReportViewer.GetReportIcon(Me.Icon)})
        For l As Integer = 0 To XArray.NumberOfRows - 1 Step 1
            oDataSet.OrderView.Rows.Add(New Object() {XArray.Value(l, CPARTNER), XArray.Value(l, CCONTRACT), XArray.Value(l, CINTEGRATION), XArray.Value(l, CTOTAL_AMOUNT), XArray.Value(l, CORDER_DATE), XArray.Value(l, CORDER_ID), XArray.Value(l, CORDER_CONF), XArray.Value(l, CVOUCHER)})

            'Get contracts
            Dim partnerCatlg As New GDta.GPartnerContract
            ' Partner and contract codes come from the displayed grid texts and are looked up
            ' within the current company.
            Dim partnerCode As New GBasic.GBString(CStr(XArray.Value(l, CPARTNER)))
            Dim catlgCode As New GBasic.GBString(CStr(XArray.Value(l, CCONTRACT)))

            ' If any row's partner contract or order cannot be found, the whole report is
            ' abandoned and Nothing is returned.
            If Not partnerCatlg.Find(GGlobal.UI.Company.Code, partnerCode, GGlobal.UI.Company.Code, catlgCode) Then
                Return Nothing
            End If

            Dim orderId As New GBasic.GBString(CStr(XArray.Value(l, CORDER_ID)))
            Dim order As New GDta.GOrder
            If Not partnerCatlg.GetOrder(orderId, order) Then
                Return Nothing
            End If

            Dim orderItems As New GDta.GCollectionGOrderItem
            If order.GetAllOrderItems(orderItems) Then
                'Add the orders items to dataset
                For Each orderItem As GDta.GOrderItem In orderItems
                    ' Quantity is reduced to its sign: -3 becomes -1, while 5 and 0 both become 1.
                    Dim qty As Integer = 1
                    If orderItem.Quantity < 0 Then
                        qty = -1
                    End If
                    ' The order id links these rows to their OrderView row; the last column is
                    ' left empty.
                    oDataSet.OrderItemView.Rows.Add(New Object() {orderId.Value, _
                                                                   orderItem.TicketPrice.Value, _
                                                                   qty, _
                                                                   orderItem.ProductID.Value, _
                                                                   orderItem.OrderItemID.Value, _
                                                                   ""})

                    'Now, add the ticket items to the dataset
                    Dim ticketItems As GBasic.GGenericCollection(Of GDta.GTicketItem) = New GBasic.GGenericCollection(Of GDta.GTicketItem)
                    If orderItem.GetAllTicketItems(ticketItems) Then
                        For Each ticketItem As GDta.GTicketItem In ticketItems
                            ' Ticket rows are keyed by OrderItemID, which links them to the order
                            ' item row added just above.
                            oDataSet.TicketItemView.Rows.Add(New Object() {orderItem.OrderItemID.Value, _
                                                                           ticketItem.Identification.Value, _
                                                                           ticketItem.PermissionSerialNumber.Value, _
                                                                           ticketItem.ErrorMessage.Value, _
                                                                           ticketItem.TicketItemID.Value})
                        Next
                    End If
                Next
            End If
        Next
        ' The data source is set after all rows are added so the report receives the complete
        ' dataset.
        GetDetailledOrderListReport.SetDataSource(oDataSet)
        GetDetailledOrderListReport.SummaryInfo.ReportTitle = GetMessage(EfrmOrderFollowUp.EReportDetailledOrderList)

        CType(GetDetailledOrderListReport.ReportDefinition.ReportObjects("CompanyName"), TextObject).Text = GGlobal.UI.Company.Name.Value
        CType(GetDetailledOrderListReport.ReportDefinition.ReportObjects("SeasonName"), TextObject).Text = GGlobal.GBasicGBGlobal_definst.GB.ActiveSeasonLabel
        CType(GetDetailledOrderListReport.ReportDefinition.ReportObjects("TotalAmount"), TextObject).Text = GetMessage(EfrmOrderFollowUp.ETotalAmount)
        CType(GetDetailledOrderListReport.ReportDefinition.ReportObjects("IntegrationColumn"), TextObject).Text = Me.tdbgOrder.Columns(CINTEGRATION).Caption
        CType(GetDetailledOrderListReport.ReportDefinition.ReportObjects("AmountColumn"), TextObject).Text = Me.tdbgOrder.Columns(CTOTAL_AMOUNT).Caption

        CType(GetDetailledOrderListReport.ReportDefinition.ReportObjects("TicketCodeColumn"), TextObject).Text = GetMessage(EfrmOrderFollowUp.ETicketCode)
        CType(GetDetailledOrderListReport.ReportDefinition.ReportObjects("QuantityColumn"), TextObject).Text = GetMessage(EfrmOrderFollowUp.EQuantity)
        CType(GetDetailledOrderListReport.ReportDefinition.ReportObjects("TicketPriceColumn"), TextObject).Text = GetMessage(EfrmOrderFollowUp.ETicketPrice)
        CType(GetDetailledOrderListReport.ReportDefinition.ReportObjects("IdentificationColumn"), TextObject).Text = GetMessage(EfrmOrderFollowUp.EIdentification)
        CType(GetDetailledOrderListReport.ReportDefinition.ReportObjects("SerialNumberColumn"), TextObject).Text = GetMessage(EfrmOrderFollowUp.ESerialNumber)
        CType(GetDetailledOrderListReport.ReportDefinition.ReportObjects("ErrorColumn"), TextObject).Text = GetMessage(EfrmOrderFollowUp.EErrorMessage)
        GetDetailledOrderListReport.SetParameterValue("PLblPartner", GetMessage(EfrmOrderFollowUp.EPartnerContract))
        GetDetailledOrderListReport.SetParameterValue("PLblDate", GetMessage(EfrmOrderFollowUp.ElblOrderDate))
        GetDetailledOrderListReport.SetParameterValue("PLblConfirmationNumber", GetMessage(EfrmOrderFollowUp.ElblConfirmationNumber))
    End Function

    ''' <summary>
    ''' Builds the report for one persisted order: a header row with its keys and integration text,
    ''' then detail rows for its items and, one level down, for the items nested inside each of
    ''' them.
    ''' </summary>
    Private Function GetOrderViewReport(ByVal order As GDta.GDTAPersist.Order) As OrderViewReport
        GetOrderViewReport = New OrderViewReport()

        Dim oDataSet As New OrderViewDataSet
        ' Company code is left empty for this report; only logo and icon are supplied.
        oDataSet.Company.Rows.Add(New Object() {"", GGlobal.UI.Company.Logo, GReportViewer.GetReportIcon(Me.Icon)})

        With order
            ' The amount column is set to 0 here.
            oDataSet.OrderView.Rows.Add(New Object() {.PartnerKey.Code, .ContractKey.Code, GetIntegrationMsg(.IsIntegrated), 0, .Date, .Id, .VoucherNumber, .ConfirmationNumber})
        End With

        For Each orderItem As GDta.GDTAPersist.AbstractOrderItem In order.OrderItems
            AddNewOrderDetail(orderItem, oDataSet)
            ' Nested items are walked only one level deep; items inside them are not added.
            For Each packOrderItem As GDta.GDTAPersist.AbstractOrderItem In orderItem.OrderItems
                AddNewOrderDetail(packOrderItem, oDataSet)
            Next
        Next

        GetOrderViewReport.SetDataSource(oDataSet)
        GetOrderViewReport.SummaryInfo.ReportTitle = GGlobal.UI.GetSingleObjectTypeName(GDeclaration.EObjectType.EOrder)

        CType(GetOrderViewReport.ReportDefinition.ReportObjects("CompanyName"), TextObject).Text = GGlobal.UI.Company.Name.Value
        CType(GetOrderViewReport.ReportDefinition.ReportObjects("SeasonName"), TextObject).Text = GGlobal.GBasicGBGlobal_definst.GB.ActiveSeasonLabel
        CType(GetOrderViewReport.ReportDefinition.ReportObjects("Order"), TextObject).Text = GGlobal.UI.GetSingleObjectTypeName(GDeclaration.EObjectType.EOrder)
        CType(GetOrderViewReport.ReportDefinition.ReportObjects("OrderId"), TextObject).Text = GGlobal.GUIGUIGlobal_definst.GU.Translator.GetCleanMessage(GetMessage(EfrmOrderFollowUp.ElblOrderID))
        CType(GetOrderViewReport.ReportDefinition.ReportObjects("ConfirmationNumber"), TextObject).Text = Me.tdbgOrder.Columns(CORDER_CONF).Caption
        CType(GetOrderViewReport.ReportDefinition.ReportObjects("Partner"), TextObject).Text = Me.tdbgOrder.Columns(CPARTNER).Caption
        CType(GetOrderViewReport.ReportDefinition.ReportObjects("Contract"), TextObject).Text = Me.tdbgOrder.Columns(CCONTRACT).Caption
        CType(GetOrderViewReport.ReportDefinition.ReportObjects("Integration"), TextObject).Text = Me.tdbgOrder.Columns(CINTEGRATION).Caption
        CType(GetOrderViewReport.ReportDefinition.ReportObjects("OrderDate"), TextObject).Text = Me.tdbgOrder.Columns(CORDER_DATE).Caption
        CType(GetOrderViewReport.ReportDefinition.ReportObjects("Voucher"), TextObject).Text = GGlobal.GUIGUIGlobal_definst.GU.Translator.GetCleanMessage(Me.lblVoucher.Text)
        CType(GetOrderViewReport.ReportDefinition.ReportObjects("Details"), TextObject).Text = GetMessage(EfrmOrderFollowUp.EDetails)
        CType(GetOrderViewReport.ReportDefinition.ReportObjects("ProductColumn"), TextObject).Text = GetMessage(EfrmOrderFollowUp.EProduct)
        CType(GetOrderViewReport.ReportDefinition.ReportObjects("PricecategoryColumn"), TextObject).Text = GetMessage(EfrmOrderFollowUp.EPriceGroup)
        CType(GetOrderViewReport.ReportDefinition.ReportObjects("DatacarrierColumn"), TextObject).Text = GGlobal.GUIGUIGlobal_definst.GU.Translator.GetCleanMessage(GetMessage(EfrmOrderFollowUp.ElblIdentification))
        CType(GetOrderViewReport.ReportDefinition.ReportObjects("UnitPriceColumn"), TextObject).Text = GetMessage(EfrmOrderFollowUp.EUnitPrice)
        CType(GetOrderViewReport.ReportDefinition.ReportObjects("QuantityColumn"), TextObject).Text = GetMessage(EfrmOrderFollowUp.EQuantity)
        CType(GetOrderViewReport.ReportDefinition.ReportObjects("AmountColumn"), TextObject).Text = tdbgOrder.Columns(CTOTAL_AMOUNT).Caption
        CType(GetOrderViewReport.ReportDefinition.ReportObjects("DepotColumn"), TextObject).Text = GetMessage(EfrmOrderFollowUp.EDepot)
        CType(GetOrderViewReport.ReportDefinition.ReportObjects("TotalAmount"), TextObject).Text = GetMessage(EfrmOrderFollowUp.ETotalAmount)
    End Function

    ''' <summary>
    ''' Converts a flag into the localized global true or false text, used for the depot column.
    ''' </summary>
    Private Function GetBooleanValue(ByVal b As Boolean) As String
        If b Then
            GetBooleanValue = GGlobal.GUIGUIGlobal_definst.GU.Translator.GetGlobalMessage(EGGUIDglobalMessages.ETrue)
        Else
            GetBooleanValue = GGlobal.GUIGUIGlobal_definst.GU.Translator.GetGlobalMessage(EGGUIDglobalMessages.EFalse)
        End If
    End Function

    ''' <summary>
    ''' Adds detail rows for one order item: a ticket order item gives one row per ticket with
    ''' quantity 1 and that ticket's identification, any other item gives a single row with its own
    ''' quantity and empty identification and depot fields.
    ''' </summary>
    Private Sub AddNewOrderDetail(ByVal item As GDTAPersist.AbstractOrderItem, ByVal dataSet As OrderViewDataSet)
        If TypeOf item Is GDTAPersist.TicketOrderItem Then
            Dim ticketOrderItem As GDTAPersist.TicketOrderItem = CType(item, GDTAPersist.TicketOrderItem)
            ' Example: a ticket order item holding three tickets adds three rows, each with
            ' quantity 1.
            For Each barcodeTicket As GDTAPersist.TicketItem In ticketOrderItem.TicketItems
                With ticketOrderItem
                    dataSet.OrderDetail.Rows.Add(New Object() {.ProductId, .PriceCategoryId, .TicketPrice, 1, barcodeTicket.Identification, GetBooleanValue(.IsDepotTicket)})
                End With
            Next
        Else
            With item
                dataSet.OrderDetail.Rows.Add(New Object() {.ProductId, .PriceCategoryId, .TicketPrice, .Quantity, "", ""})
            End With
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides the advanced criteria panel; UpdateContext then flips the arrow on the button
    ''' caption.
    ''' </summary>
    Private Sub cmdMoreCriteria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoreCriteria.Click
        pnlAdvancedCriteria.Visible = Not pnlAdvancedCriteria.Visible
        UpdateContext()
    End Sub

    ''' <summary>
    ''' After the user confirms, deletes the current row's order by internal reference and reloads
    ''' the grid on success, or shows the data layer error otherwise.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim errorId As GBasic.GBString = New GBasic.GBString

        If GUI.GMessageBox.Display(ETypeMessageBox.EConfirmation) = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            If GGDta.DeleteOrder(New GBasic.GBString(tdbgOrder.Columns(CORDER_IREF).Text), True) Then
                LoadGrid()
                tdbgOrder.Refresh()
            Else
                GUI.GErrorMessage.Display(GGlobal.GDataGDGlobal_definst.GD.Error, True, "", "", Nothing)
            End If
            Me.Cursor = Cursors.Default
        End If
        ' Runs whether or not the user confirmed, so button states always match the grid's current
        ' row count.
        UpdateContext()
    End Sub
End Class

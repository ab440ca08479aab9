''' <summary>
''' Shows the newest rows of the AuditLog table in a grid and lets the user narrow them by company,
''' by a system-log checkbox, by a row count and by the grid's filter bar. On load the company list
''' is filled first, then InitGrid builds the first query from MakeReq and fills the filter
''' dropdowns, captions are translated, and RefreshList fetches the rows. The Refresh button (or F5)
''' rebuilds the query from the current filters before fetching again, so filter edits take effect
''' only then. CurRow carries the last bookmark from RowColChange to RefreshList. formLoaded holds
''' back dropdown reloads from company changes until Load has finished.
''' </summary>
Public Class frmAuditLog
    Private MyList As New GUI.GTDBGrid
    ''' <summary>
    ''' Grid column indexes, shared by InitGrid (data fields and widths), LoadMessage (captions) and
    ''' the Select Case blocks in MakeReq and FetchCellStyle.
    ''' </summary>
    Private Const CINSERTDATE As Short = 0
    Private Const CLOGTYPE As Short = 1
    Private Const CSERVICE As Short = 2
    Private Const CSTATE As Short = 5
    Private Const CPARTNER As Short = 3
    Private Const CCONTRACT As Short = 4
    Private Const NBCOL As Short = 6
    Private CurRow As Integer
    Private formLoaded As Boolean = False

    ''' <summary>
    ''' Message numbers that GetMessage looks up in message group 13.
    ''' </summary>
    Private Enum EfrmAuditLog
        ECINSERTDATE = 1
        ECLOGTYPE = 2
        ECSTATE = 3
        ECSERVICE = 4
        ElblNbVisibleLines = 5
        EchkDisplaySystemLog = 6
    End Enum

    Private Sub LoadMessage()

        Text = GGlobal.UI.GetSingleObjectTypeName(GDeclaration.EObjectType.EAuditLog)
        With GGlobal.GUIGUIGlobal_definst.GU.Translator
            cmdCancel.Text = .GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EGLBERR)
            cmdRefresh.Text = .GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EGLBREFRESH)
            lblCompany.Text = .GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EGLBCOMPANY)
        End With

        ' Captions are set by column index, so they must stay in line with the DataField mapping
        ' in InitGrid.
        TDBGrid1.Columns(CINSERTDATE).Caption = GetMessage(EfrmAuditLog.ECINSERTDATE)
        TDBGrid1.Columns(CSERVICE).Caption = GetMessage(EfrmAuditLog.ECSERVICE)
        TDBGrid1.Columns(CLOGTYPE).Caption = GetMessage(EfrmAuditLog.ECLOGTYPE)
        TDBGrid1.Columns(CSTATE).Caption = GetMessage(EfrmAuditLog.ECSTATE)
        TDBGrid1.Columns(CPARTNER).Caption = GGlobal.UI.GetSingleObjectTypeName(GDeclaration.EObjectType.EPartner)
        TDBGrid1.Columns(CCONTRACT).Caption = GGlobal.UI.GetSingleObjectTypeName(GDeclaration.EObjectType.EContract)
        lblNbVisibleLines.Text = GetMessage(EfrmAuditLog.ElblNbVisibleLines)
        chkDisplaySystemLog.Text = GetMessage(EfrmAuditLog.EchkDisplaySystemLog)
    End Sub

    Private Function GetMessage(ByVal code As EfrmAuditLog) As String
        GetMessage = GGlobal.MMessage.FindMessage(13, CShort(code))
    End Function

    Private Sub frmAuditLog_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F5 does nothing while the Refresh button is disabled.
        If e.KeyCode = System.Windows.Forms.Keys.F5 And cmdRefresh.Enabled Then
            cmdRefresh.PerformClick()
        End If
    End Sub

    Private Sub frmAuditLog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadcmbCompanyCode()
        InitGrid()
        LoadMessage()
        ' No row has been visited yet, so RefreshList starts from bookmark -1.
        CurRow = -1
        RefreshList()
        UpdateContext()
        ' The size reached after loading becomes the smallest the user can shrink the form to.
        Me.MinimumSize = Me.Size
        ' Set last, so the SelectedIndexChanged raised while LoadcmbCompanyCode picks a company
        ' does not reload dropdowns before InitGrid has created them.
        formLoaded = True
    End Sub

    ''' <summary>
    ''' Builds the SQL from the current filter controls. For example, with updTop at 200, company
    ''' "*" and the system-log box unchecked, only the row limit and the Service&lt;&gt; condition
    ''' are added after "WHERE 1=1".
    ''' </summary>
    Private Function MakeReq() As String
        Dim query As String
        Dim ColumnField As String
        Dim C1Column As C1.Win.C1TrueDBGrid.C1DataColumn


        query = ""
        query = "SELECT TOP " & updTop.Value.ToString
        query = query & " InsertDate, LogType, Service, rtrim(Partner_Code) as Partner_Code, rtrim(Contract_Code) as Contract_Code, State"
        query = query & " FROM AuditLog"
        ' The always-true condition lets each optional filter below begin with " AND ".
        query = query & " WHERE 1=1"

        If Me.cmbCompanyCode.Text <> "*" Then
            query &= " AND (Partner_CompanyCode" & New GBasic.GBString(Me.cmbCompanyCode.Text).VBtoSQLEgal
            ' Rows whose partner company is "?" are kept for every company; "?" is the value the
            ' partner and contract columns show as blank.
            query &= " OR Partner_CompanyCode" & GBasic.GBString.VBtoSQLEgal("?")
            query &= ")"
        End If
        If Not chkDisplaySystemLog.Checked Then
            ' Hides rows logged by the system service unless the checkbox asks for them.
            query &= " AND Service<>" & CInt(GDta.GDeclaration.EContractorService.ESystem)
        End If

        ' Filter-bar text becomes SQL here because InitGrid turns off the grid's own filtering. A
        ' filter typed in the date column adds no condition.
        For i As Integer = 0 To MyList.List.Columns.Count - 1
            C1Column = MyList.List.Columns(i)
            If C1Column.FilterText.Length > 0 Then
                Select Case i
                    Case CPARTNER, CCONTRACT, CSTATE
                        ' Partner, contract and state use LIKE on the typed text, turned into a
                        ' pattern by TranslateLikeCriteria.
                        query = query & " AND " & C1Column.DataField & " LIKE " & New GBasic.GBString(C1Column.FilterText).TranslateLikeCriteria(False)
                    Case CLOGTYPE
                        ' The log type and service cells show translated names, so the condition
                        ' uses the code held in the dropdown's first column rather than the typed
                        ' text.
                        query = query & " AND " & C1Column.DataField & "=" & C1TrueDBDropdownLogType.Columns(0).Value.ToString
                    Case CSERVICE
                        query = query & " AND " & C1Column.DataField & "=" & C1TrueDBDropdownService.Columns(0).Value.ToString
                End Select
            End If
        Next i
        query = query & " ORDER BY InsertDate DESC"

        MakeReq = query
    End Function

    Private Function MakeFilter() As String
        Dim Col As C1.Win.C1TrueDBGrid.C1DataColumn
        Dim filterText As String = ""

        For Each Col In MyList.List.Columns
            If Col.FilterText.Length > 0 Then
                If filterText.Length > 0 Then
                    filterText &= " AND "
                End If
                filterText &= Col.DataField & " LIKE " & New GBasic.GBString(Col.FilterText & "*").TranslateLikeCriteria(False)
            End If
        Next

        Return filterText
    End Function

    Private Sub RefreshList()
        ' A failed refresh is reported to the user. Any error from the move is ignored, and the
        ' sub always returns normally.
        On Error Resume Next

        Err.Clear()
        MyList.Refresh()
        If Err.Number <> 0 Then
            MsgBox(Err.Description, MsgBoxStyle.Exclamation, Text)
            Exit Sub
        End If

        ' With a single visible row the grid goes to the first row; otherwise an offset of 0 from
        ' bookmark CurRow returns to the row the user was on before the refresh.
        If MyList.List.VisibleRows = 1 Then
            TDBGrid1.MoveFirst()
        Else
            TDBGrid1.MoveRelative(0, CurRow)
        End If
    End Sub


    Private Sub UpdateContext()
        ' Only administrators, or any user in monitoring mode, may switch companies; others stay
        ' on the company picked in LoadcmbCompanyCode.
        cmbCompanyCode.Enabled = GGlobal.UI.Cashier.IsAdmin() Or GGlobal.UI.RunningMode = GGUIDTA.RunningModeEnum.Monitoring
    End Sub

    Private Sub TDBGrid1_FetchCellStyle(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles TDBGrid1.FetchCellStyle
        ' Only the log type column reaches here, since InitGrid sets FetchStyle on that column
        ' alone. Audit entries are blue, errors red, the rest black.
        Select Case e.Col
            Case CLOGTYPE
                Select Case CType(MyList.List.Columns(CLOGTYPE).CellValue(e.Row), GDta.GDeclaration.ELogType)
                    Case GDta.GDeclaration.ELogType.ltrAudit : e.CellStyle.ForeColor = Color.Blue
                    Case GDta.GDeclaration.ELogType.ltrErr : e.CellStyle.ForeColor = Color.Red
                    Case Else : e.CellStyle.ForeColor = Color.Black
                End Select
        End Select
    End Sub

    Private Sub TDBGrid1_FilterChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles TDBGrid1.FilterChange
    End Sub


    Private Sub LoadcmbCompanyCode()
        cmbCompanyCode.Items.Clear()
        ' "*" stands for all companies in MakeReq and LoadPartnersAndContracts.
        cmbCompanyCode.Items.Add("*")
        cmbCompanyCode.Sorted = True
        For Each config As GDta.GConfig In GDta.GGDta.GetAllConfigs()
            cmbCompanyCode.Items.Add(config.CompanyCode.Value)
        Next
        ' Monitoring mode starts with all companies; otherwise the current company is selected.
        If GGlobal.UI.RunningMode = GGUIDTA.RunningModeEnum.Monitoring Then
            cmbCompanyCode.SelectedItem = "*"
        Else
            cmbCompanyCode.SelectedItem = GGlobal.UI.Company.Code.Value
        End If
    End Sub

    Private Sub TDBGrid1_RowColChange(ByVal eventSender As System.Object, ByVal eventArgs As C1.Win.C1TrueDBGrid.RowColChangeEventArgs) Handles TDBGrid1.RowColChange
        ' Adds the current row to the selection as long as fewer rows are selected than the grid
        ' holds.
        If MyList.SelBookmarks.Count < MyList.RowCount Then
            MyList.SelBookmarks.Add((Me.MyList.List.Bookmark))
        End If

        On Error Resume Next

        ' Saves the bookmark so RefreshList can return to this row; errors from reading it are
        ' ignored.
        CurRow = TDBGrid1.Bookmark
        UpdateContext()
    End Sub

    Private Sub TDBGrid1_SelChange(ByVal eventSender As System.Object, ByVal eventArgs As C1.Win.C1TrueDBGrid.CancelEventArgs) Handles TDBGrid1.SelChange
        UpdateContext()
    End Sub


    Private Sub InitGrid()
        MyList.List = Me.TDBGrid1
        ' The query has to be set before Init.
        MyList.Req = GDta.GGDta.MakeQueryUnicode(MakeReq)
        MyList.Init(GDta.GGDta.DSN, CSTATE, 0.3)

        GUI.GTDBGrid.SetStandardStyle(MyList.List, True)

        With MyList.List
            .RecordSelectors = True
            .AllowRowSelect = True
            .AllowSort = True
            ' The grid does not apply filter-bar text itself; MakeReq reads it and sends it to the
            ' database on refresh.
            .AllowFilter = False
            .AllowUpdate = True
            .FilterBar = True
            .FilterBarStyle.BackColor = cmdCancel.BackColor
            .MarqueeStyle = C1.Win.C1TrueDBGrid.MarqueeEnum.NoMarquee

            .Columns(CSTATE).DataField = "State"
            .Columns(CLOGTYPE).DataField = "LogType"
            .Columns(CSERVICE).DataField = "Service"
            .Columns(CINSERTDATE).DataField = "InsertDate"
            .Columns(CPARTNER).DataField = "Partner_Code"
            .Columns(CCONTRACT).DataField = "Contract_Code"

            .Columns(CINSERTDATE).SortDirection = C1.Win.C1TrueDBGrid.SortDirEnum.Descending

            .Columns(CINSERTDATE).NumberFormat = "dd\/MM\/yyyy HH\:mm\:ss"

            .Splits(0).FilterBorderStyle = Border3DStyle.Raised
            .Splits(0).DisplayColumns(CSTATE).Style.WrapText = True
            .Splits(0).HighLightRowStyle.WrapText = True
            ' Every column except State is locked below, and State alone wraps text and has a
            ' fixed width.
            .Splits(0).DisplayColumns(CSTATE).AllowSizing = False

            .Splits(0).DisplayColumns(CLOGTYPE).Width = 70
            .Splits(0).DisplayColumns(CINSERTDATE).Width = 130
            .Splits(0).DisplayColumns(CSERVICE).Width = 150
            .Splits(0).DisplayColumns(CPARTNER).Width = 65
            .Splits(0).DisplayColumns(CCONTRACT).Width = 65

            .Splits(0).DisplayColumns(CLOGTYPE).Locked = True
            .Splits(0).DisplayColumns(CINSERTDATE).Locked = True
            .Splits(0).DisplayColumns(CSERVICE).Locked = True
            .Splits(0).DisplayColumns(CPARTNER).Locked = True
            .Splits(0).DisplayColumns(CCONTRACT).Locked = True

            .Splits(0).AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.AllRows

            .Splits(0).DisplayColumns(CINSERTDATE).HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Near
            .Splits(0).DisplayColumns(CINSERTDATE).Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Near
            .Splits(0).DisplayColumns(CLOGTYPE).HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Far
            .Splits(0).DisplayColumns(CLOGTYPE).Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Far
            .Splits(0).DisplayColumns(CSERVICE).HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
            .Splits(0).DisplayColumns(CSERVICE).Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center

            .Splits(0).DisplayColumns(CLOGTYPE).FetchStyle = True

            Dim dt As New DataTable
            InitC1TrueDBDropdown(CSERVICE, dt, C1TrueDBDropdownService)
            Dim valueItem As C1.Win.C1TrueDBGrid.ValueItem
            Dim ValueItems As C1.Win.C1TrueDBGrid.ValueItems = MyList.List.Columns(CSERVICE).ValueItems
            ValueItems.Translate = True
            C1TrueDBDropdownService.Columns(0).ValueItems.Translate = True
            Dim Service As GDta.GDeclaration.EContractorService
            ' Each enum value arrives as its number in text form. Its name, minus the first
            ' character, is what the user sees; for example ESystem shows as "System".
            For Each ServiceValue As String In [Enum].GetValues(GetType(GDta.GDeclaration.EContractorService))
                valueItem = New C1.Win.C1TrueDBGrid.ValueItem
                valueItem.Value = ServiceValue
                Service = ServiceValue
                valueItem.DisplayValue = Service.ToString.Substring(1)
                dt.Rows.Add(dt.NewRow())
                ' The raw number fills the dropdown's data row; with Translate on, the name is
                ' displayed.
                dt.Rows(dt.Rows.Count - 1).Item(0) = valueItem.Value
                C1TrueDBDropdownService.Columns(0).ValueItems.Values.Add(valueItem)
                ' The same ValueItem goes to the grid column and to the dropdown, so both show the
                ' name while holding the number.
                ValueItems.Values.Add(valueItem)
            Next
            ValueItems = Nothing
            dt = New DataTable
            InitC1TrueDBDropdown(CLOGTYPE, dt, C1TrueDBDropdownLogType)
            Dim Message As New GBasic.GMessage
            ValueItems = MyList.List.Columns(CLOGTYPE).ValueItems
            ValueItems.Translate = True
            C1TrueDBDropdownLogType.Columns(0).ValueItems.Translate = True
            ' Log types come from message group 3: each message code is the stored value and its
            ' text is the displayed name.
            Dim bOK As Boolean = GDta.GGDta.MMessage.FindFirstMessage(3, Message)
            While bOK
                valueItem = New C1.Win.C1TrueDBGrid.ValueItem
                valueItem.Value = Message.Code
                valueItem.DisplayValue = Message.Message
                ValueItems.Values.Add(valueItem)
                C1TrueDBDropdownLogType.Columns(0).ValueItems.Values.Add(valueItem)
                dt.Rows.Add(dt.NewRow())
                dt.Rows(dt.Rows.Count - 1).Item(0) = valueItem.Value
                bOK = GDta.GGDta.MMessage.FindNextMessage(Message)
            End While
            ValueItems = Nothing
            ValueItems = MyList.List.Columns(CCONTRACT).ValueItems
            ValueItems.Translate = True
            valueItem = New C1.Win.C1TrueDBGrid.ValueItem
            ' A stored "?" in the contract and partner columns is shown as a blank cell.
            valueItem.Value = "?"
            valueItem.DisplayValue = " "
            ValueItems.Values.Add(valueItem)
            ValueItems = MyList.List.Columns(CPARTNER).ValueItems
            ValueItems.Translate = True
            valueItem = New C1.Win.C1TrueDBGrid.ValueItem
            valueItem.Value = "?"
            valueItem.DisplayValue = " "
            ValueItems.Values.Add(valueItem)

        End With
        LoadPartnersAndContracts()
    End Sub

    Private Sub LoadPartnersAndContracts()
        ' Nothing to load if the company list has not been filled yet.
        If cmbCompanyCode.Items.Count = 0 Then Exit Sub
        Dim dt As DataTable
        Dim partners As List(Of GDta.GPartner)

        dt = New DataTable
        InitC1TrueDBDropdown(CPARTNER, dt, C1TrueDBDropdownPartner)
        partners = Nothing
        ' "*" loads the partners of every company; otherwise only those of the selected company.
        If cmbCompanyCode.Text = "*" Then
            partners = GDta.GGDta.GetPartners()
        Else
            partners = GDta.GGDta.GetPartners(New GBasic.GBString(cmbCompanyCode.Text))
        End If
        ' Each call binds a fresh table, so the dropdown's list is replaced rather than extended.
        For Each p As GDta.GPartner In partners
            dt.Rows.Add(dt.NewRow())
            dt.Rows(dt.Rows.Count - 1).Item(0) = p.Code.Value
        Next p

        dt = New DataTable
        InitC1TrueDBDropdown(CCONTRACT, dt, C1TrueDBDropdownContract)
        Dim Contracts As GDta.GCollectionGContract = Nothing
        ' Contracts follow the same company rule as partners.
        If cmbCompanyCode.Text = "*" Then
            Contracts = GDta.GGDta.GetContracts()
        Else
            Contracts = GDta.GGDta.GetContracts(New GBasic.GBString(cmbCompanyCode.Text))
        End If
        For Each Ctr As GDta.GContract In Contracts
            dt.Rows.Add(dt.NewRow())
            dt.Rows(dt.Rows.Count - 1).Item(0) = Ctr.Code.Value
        Next Ctr

    End Sub

    ''' <summary>
    ''' Binds a one-column "Value" table to the dropdown as both value and display and attaches the
    ''' dropdown to the grid column. The column gets a button in the filter bar and none in its
    ''' cells. Rows added later by the caller go into this same bound table.
    ''' </summary>
    Private Sub InitC1TrueDBDropdown(ByVal Column As Integer, ByVal dt As DataTable, ByVal DropDown As C1.Win.C1TrueDBGrid.C1TrueDBDropdown)
        dt.Columns.Add(New DataColumn("Value"))
        DropDown.DataSource = dt
        DropDown.ValueMember = "Value"
        DropDown.DisplayMember = "Value"
        DropDown.Height = 210
        DropDown.Width = 190
        With Me.MyList.List
            .Columns(Column).DropDown = DropDown
            .Splits(0).DisplayColumns(Column).FilterButton = True
            .Splits(0).DisplayColumns(Column).ButtonAlways = False
            .Splits(0).DisplayColumns(Column).Button = False
            .Splits(0).DisplayColumns(Column).ButtonText = False
            .Splits(0).DisplayColumns(Column).ButtonHeader = False
        End With
        ' Add a blank line.
        dt.Rows.Add(dt.NewRow())
        dt.Rows(dt.Rows.Count - 1).Item(0) = ""

        SetStandardStyle(DropDown, 8)
    End Sub

    ''' <summary>
    ''' Header text uses bold Tahoma, and list rows use Courier New at the same size, so codes line
    ''' up. Selected rows use the system highlight colours.
    ''' </summary>
    Private Sub SetStandardStyle(ByVal TGrid As C1.Win.C1TrueDBGrid.C1TrueDBDropdown, ByVal FontSize As Integer)
        Dim oFont As New System.Drawing.Font("Tahoma", FontSize, FontStyle.Bold)
        Dim oFontLine As New System.Drawing.Font("Courier New", FontSize, FontStyle.Regular)

        TGrid.ColumnHeaders = False
        TGrid.ExtendRightColumn = True
        With TGrid
            .HeadingStyle.Font = oFont
            .Font = oFontLine
            With .HighLightRowStyle
                .Font = oFontLine
                .ForeColor = System.Drawing.SystemColors.HighlightText
                .BackColor = System.Drawing.SystemColors.Highlight
            End With
            .RowHeight = 0
        End With
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefresh.Click
        ' The query is rebuilt first so that changes to the filters, company, checkbox and row
        ' count take effect.
        Me.Cursor = Cursors.WaitCursor
        MyList.Req = GDta.GGDta.MakeQueryUnicode(MakeReq)
        RefreshList()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmbCompanyCode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCompanyCode.SelectedIndexChanged
        ' Changing company reloads only the partner and contract filter lists; the grid rows
        ' change on the next refresh.
        If formLoaded Then
            LoadPartnersAndContracts()
        End If
    End Sub

End Class

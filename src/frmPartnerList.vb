' Lists a company's partners in a sortable, multi-select grid and lets the user open, create or
' delete them. InitGrid binds the grid wrapper MyList to TDBGrid1 and gives it the query built by
' MakeReq; header clicks rebuild that query with a new sort column and direction. After each open,
' create, delete or sort, RefreshList reloads the rows and tries to return to the bookmark kept in
' CurRow. UpdateContext then enables the buttons from the row count, the selection size and the
' update right read at load. The load handler runs InitGrid before LoadMessage and RefreshList,
' because both of those use the grid columns and TL.
Imports VB = Microsoft.VisualBasic
Imports C1.Win.C1TrueDBGrid
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports GUI.GDeclaration
Imports GDta
Imports GBasic
Imports GUI
Imports GData
Imports GDevice

Friend Class frmPartnerList
    Inherits System.Windows.Forms.Form

    Private MyList As New GTDBGrid
    ''' <summary>
    ''' Set in InitGrid to MyList.List, the same grid as TDBGrid1; it is Nothing until InitGrid
    ''' runs.
    ''' </summary>
    Private TL As C1TrueDBGrid

    'LOCAL CONSTANT FOR COL NO
    Private Const CCODE As Short = 0
    Private Const CLABEL As Short = 1

    ''' <summary>
    ''' Column count passed to MyList.Init; CCODE and CLABEL index these columns.
    ''' </summary>
    Private Const NBCOL As Short = 2

    'LOCAL VARIABLE FOR THE SORT
    Private ColOrder As Short
    ''' <summary>
    ''' Starts at 0 (CCODE) with DescOrder False, so the first load sorts by Code ascending.
    ''' </summary>
    Private DescOrder As Boolean
    Private CurRow As String 'USE TO SAVE THE ROW CHAOSEN
    ''' <summary>
    ''' Read once at load; gates New and Delete in UpdateContext.
    ''' </summary>
    Private AllowUpd As Boolean

    Private Sub LoadMessage()

        Text = UI.GetFormListTitle(GDeclaration.EObjectType.EPartner)

        cmdOpen.Text = GUIGUIGlobal_definst.GU.Translator.GetGlobalMessage(EGGUIDglobalMessages.EGRMOpen)
        cmdNew.Text = GUIGUIGlobal_definst.GU.Translator.GetGlobalMessage(EGGUIDglobalMessages.EGRMNew)
        cmdDelete.Text = GUIGUIGlobal_definst.GU.Translator.GetGlobalMessage(EGGUIDglobalMessages.EGRMDelete)
        cmdClose.Text = GUIGUIGlobal_definst.GU.Translator.GetGlobalMessage(EGGUIDglobalMessages.EGRMClose)
        cmdPrint.Text = GUIGUIGlobal_definst.GU.Translator.GetGlobalMessage(EGGUIDglobalMessages.EGRMPrint)

        ' Captions pass through GetCleanMessage, unlike the button texts above.
        TDBGrid1.Columns(CCODE).Caption = GUIGUIGlobal_definst.GU.Translator.GetCleanMessage(GUIGUIGlobal_definst.GU.Translator.GetGlobalMessage(EGGUIDglobalMessages.EGRMCode))
        TDBGrid1.Columns(CLABEL).Caption = GUIGUIGlobal_definst.GU.Translator.GetCleanMessage(GUIGUIGlobal_definst.GU.Translator.GetGlobalMessage(EGGUIDglobalMessages.EGRMLabel))

    End Sub

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub CmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
        Dim PartnerTmp As New GPartner
        Dim bOk As Boolean
        Dim aCode As New GBasic.GBString
        Dim Index As Integer
        bOk = True
        If GMessageBox.Display(ETypeMessageBox.EGMBDelete) = MsgBoxResult.Yes Then

            Cursor = Cursors.WaitCursor

            ' Each selected row goes through find, delete check and cascade delete in turn. The
            ' first failure stops the loop, and rows deleted before it stay deleted.
            For Each Index In MyList.SelBookmarks
                aCode.Value = TL.Columns(CCODE).CellText(Index)
                bOk = PartnerTmp.Find(UI.Company.Code, aCode)
                If bOk Then bOk = IsDeleteValid(PartnerTmp)
                If bOk Then bOk = PartnerTmp.DeleteCascade(True)
                If Not bOk Then Exit For
            Next

            ' The list is refreshed after both success and failure, so partners already deleted
            ' disappear from it.
            If Not bOk Then GErrorMessage.Display(GDataGDGlobal_definst.GD.Error, True, "", "", Nothing)
            RefreshList()
            Cursor = Cursors.Default
        End If
        UpdateContext()
    End Sub

    Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click
        Dim PartnerTmp As New GPartner
        Dim FrmPar As frmPartner

        FrmPar = New frmPartner(PartnerTmp)
        Cursor = Cursors.WaitCursor

        FrmPar.ShowDialog()

        ' A non-empty code after the dialog is taken as a saved partner; otherwise the list is
        ' left unchanged.
        If PartnerTmp.Code.Value <> "" Then
            MyList.Refresh()
            TL.MoveFirst()
            ' Walks every row of the list to find the new partner's bookmark and stores it in
            ' CurRow, so RefreshList can reselect it.
            While TL.Row < MyList.RowCount
                If Trim(TL.Columns(CCODE).CellText(TL.Bookmark)) = PartnerTmp.Code.Value Then
                    CurRow = TL.Bookmark
                    Exit While
                Else
                    TL.MoveNext()
                End If
            End While

            RefreshList()
            UpdateContext()
        End If

        Cursor = Cursors.Default

    End Sub

    Private Sub cmdOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOpen.Click
        Dim PartnerTmp As New GPartner
        Dim FrmPar As frmPartner
        Dim SCode As New GBasic.GBString
        Dim bOk As Boolean
        Dim savedTop As Integer

        Cursor = Cursors.WaitCursor

        ' Uses the code in the current row, not the selected bookmarks; UpdateContext allows Open
        ' only with fewer than two rows selected.
        SCode.Value = TL.Columns(CCODE).Text
        bOk = PartnerTmp.Find(UI.Company.Code, SCode)
        If bOk Then
            'Move the form in order to avoid its several moves
            savedTop = Me.Top
            Me.Top = -800000
            FrmPar = New frmPartner(PartnerTmp)
            FrmPar.ShowDialog()
            ' The form is put back at its saved position once the dialog closes.
            Me.Top = savedTop

            RefreshList()
            UpdateContext()
        End If

        Cursor = Cursors.Default

        ' Shown after the cursor is reset; it reports the GB error object, while delete reports
        ' the GD one.
        If Not bOk Then GErrorMessage.Display(GBasicGBGlobal_definst.GB.Error, True, "", "", Nothing)

    End Sub


    Private Sub frmBatchList_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        AllowUpd = UI.Cashier.Allow("SIEIUpdate")

        InitGrid()

        LoadMessage()

        CurRow = ""

        RefreshList()
        UpdateContext()
        ' The size at load becomes the minimum size, so the form can grow but not shrink.
        MyBase.MinimumSize = New System.Drawing.Size(Me.Size.Width, Me.Size.Height)

    End Sub

    Private Function MakeReq() As String
        Dim Req As String

        Req = "SELECT Code, Label"
        Req = Req & " FROM Partner"

        ' Nothing separates CompanyCode from the appended text, so VBtoSQLEgal's result must
        ' supply the comparison.
        Req = Req & " WHERE CompanyCode" & UI.Company.Code.VBtoSQLEgal

        Req = Req & " ORDER BY "

        ' Any column index other than CLABEL sorts by Code. For example, ColOrder = 1 with
        ' DescOrder True ends the query with "ORDER BY Label DESC".
        Select Case ColOrder
            Case CLABEL
                Req = Req & "Label"
            Case Else
                Req = Req & "Code"
        End Select
        Req = Req & VB.IIf(DescOrder, " DESC", " ASC")
        Return (Req)

    End Function

    Private Sub RefreshList()
        ' Errors from refreshing or repositioning are skipped, so a stale or empty CurRow raises
        ' no error out of this method.
        On Error Resume Next
        MyList.Refresh()
        ' With exactly one visible row the grid goes to the first row; otherwise it moves to the
        ' CurRow bookmark with no offset.
        If TL.VisibleRows = 1 Then
            TDBGrid1.MoveFirst()
        Else
            TDBGrid1.MoveRelative(0, CurRow)
        End If

    End Sub

    Private Sub UpdateContext()

        ' Delete needs visible rows and the update right. Open needs visible rows and at most one
        ' selected row. Print stays disabled.
        cmdDelete.Enabled = (TL.VisibleRows > 0 And AllowUpd)
        cmdNew.Enabled = AllowUpd
        cmdOpen.Enabled = (TL.VisibleRows > 0) And (MyList.SelBookmarks.Count < 2)
        cmdPrint.Enabled = False

    End Sub

    Private Sub TDBGrid1_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TDBGrid1.DoubleClick
        ' Double-click opens a partner only when Open is enabled, so it does nothing when several
        ' rows are selected.
        If cmdOpen.Enabled Then
            cmdOpen_Click(cmdOpen, New System.EventArgs())
        End If
    End Sub

    Private Sub TDBGrid1_RowColChange(ByVal eventSender As System.Object, ByVal eventArgs As C1.Win.C1TrueDBGrid.RowColChangeEventArgs) Handles TDBGrid1.RowColChange
        ' The current row is added to the selection unless every row is already selected. CurRow
        ' then records it for RefreshList.
        If MyList.SelBookmarks.Count < MyList.RowCount Then
            MyList.SelBookmarks.Add(TL.Bookmark, Nothing, Nothing, Nothing)
        End If
        CurRow = TDBGrid1.Bookmark
        UpdateContext()
    End Sub

    Private Sub TDBGrid1_SelChange(ByVal eventSender As System.Object, ByVal eventArgs As C1.Win.C1TrueDBGrid.CancelEventArgs) Handles TDBGrid1.SelChange
        UpdateContext()
    End Sub

    Private Sub TDBGrid1_HeadClick(ByVal eventSender As System.Object, ByVal eventArgs As C1.Win.C1TrueDBGrid.ColEventArgs) Handles TDBGrid1.HeadClick
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Clicking the current sort column toggles the direction, and a new column starts
        ' ascending. From the start state, a click on Code gives Code DESC, and a click on Label
        ' gives Label ASC.
        If eventArgs.ColIndex = ColOrder Then
            DescOrder = Not DescOrder
        Else
            DescOrder = False
        End If
        ColOrder = eventArgs.ColIndex
        MyList.Req = GGDta.MakeQueryUnicode(MakeReq)
        RefreshList()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub InitGrid()

        MyList.MultipleSelect = True
        MyList.List = TDBGrid1
        TL = MyList.List
        ' Req is assigned before Init is called with the data source and column count.
        MyList.Req = GGDta.MakeQueryUnicode(MakeReq)
        MyList.Init(GGDta.DSN, NBCOL, 0.3)
        TL.RecordSelectors = True
        TL.AllowRowSelect = True
        ' The last column (Label) cannot be resized by the user.
        TL.Splits(0).DisplayColumns(NBCOL - 1).AllowSizing = False

        ' Mapping
        TL.Columns(CCODE).DataField = "Code"
        TL.Columns(CLABEL).DataField = "Label"

        TDBGrid1.Splits(0).DisplayColumns(CCODE).Width = 53
        TDBGrid1.Splits(0).DisplayColumns(CLABEL).Width = 267

    End Sub

    Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
    End Sub
End Class

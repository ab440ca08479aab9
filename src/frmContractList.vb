Option Strict Off
Option Explicit On

Imports C1.Win.C1TrueDBGrid

Friend Class frmContractList
    Inherits System.Windows.Forms.Form

    Dim MyList As New GUI.GTDBGrid
    Dim TL As C1TrueDBGrid

    ''' <summary>
    ''' Column indexes follow the DataField order set in InitGrid.
    ''' </summary>
    Const CCODE As Short = 0
    Const CLABEL As Short = 1
    Const NBCOL As Short = 2

    ''' <summary>
    ''' Defaults of 0 and False give the first load a Code ascending order.
    ''' </summary>
    Dim ColOrder As Short
    Dim DescOrder As Boolean
    Dim CurRow As String

    Dim AllowUpd, AllowPublish As Boolean

    '=========================================================================
    ' Titre : Initialisation de form
    '
    ' Description : Initialisation des textes (Caption, etc.), de la Grille
    '
    '=========================================================================
    Private Sub LoadMessage()
        Me.Text = GGlobal.UI.GetFormListTitle(GDeclaration.EObjectType.EContract)
        Me.cmdNew.Text = GGlobal.GUIGUIGlobal_definst.GU.Translator.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EGNew)
        Me.cmdDelete.Text = GGlobal.GUIGUIGlobal_definst.GU.Translator.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EGDelete)
        Me.cmdClose.Text = GGlobal.GUIGUIGlobal_definst.GU.Translator.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EGClose)
        Me.cmdOpen.Text = GGlobal.GUIGUIGlobal_definst.GU.Translator.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EGOpen)
        Me.cmdPrint.Text = GGlobal.GUIGUIGlobal_definst.GU.Translator.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EGPrint)

        Me.TDBGrid1.Columns(CCODE).Caption = GGlobal.GUIGUIGlobal_definst.GU.Translator.GetCleanMessage(GGlobal.GUIGUIGlobal_definst.GU.Translator.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EGCode))
        Me.TDBGrid1.Columns(CLABEL).Caption = GGlobal.GUIGUIGlobal_definst.GU.Translator.GetCleanMessage(GGlobal.GUIGUIGlobal_definst.GU.Translator.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EGDescription))

    End Sub

    '=========================================================================
    ' Titre : Action sur le bouton cmdClose
    '=========================================================================
    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    '=========================================================================
    ' Titre : Action sur le bouton cmdDelete
    '
    ' Description : Supprime les contrats sélectionnés
    '
    '=========================================================================
    Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
        Dim Contract As New GDta.GContract
        Dim myCode As New GBasic.GBString
        Dim ret As Boolean
        Dim bookmark As Object

        ret = True
        If GUI.GMessageBox.Display(GUI.GDeclaration.ETypeMessageBox.EQuestionYesNo) = MsgBoxResult.Yes Then
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' Stops at the first contract that cannot be found, validated or deleted. Contracts
            ' already deleted stay deleted, one error is shown, and the list is refreshed either
            ' way.
            For Each bookmark In MyList.SelBookmarks
                myCode.Value = Trim(TL.Columns(CCODE).CellText(bookmark))
                ret = Contract.Find(GGlobal.UI.Company.Code, myCode)
                ' Each step runs only if the previous one succeeded: find, then the delete check,
                ' then the cascading delete.
                If ret = True Then ret = GGlobal.IsDeleteValid(Contract)
                If ret = True Then ret = Contract.DeleteCascade
                If ret = False Then Exit For
            Next bookmark
            If ret = False Then
                GUI.GErrorMessage.Display(GGlobal.GDataGDGlobal_definst.GD.Error, True)
            End If
            RefreshList()
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
        ' Runs even when the user answers No, so buttons match the current selection.
        UpdateContext()
    End Sub
    '=========================================================================
    ' Titre : Action sur le bouton cmdNew
    '
    ' Description : Creation d'un nouveau contrat
    '
    '=========================================================================
    Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click
        Dim Contract As New GDta.GContract
        Dim myform As frmContract
        Dim Save_Top As Integer

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        myform = New frmContract(Contract)
        Save_Top = Me.Top
        Me.Top = -80000 'Move form offscreen because SetFocusedControl() does not work
                        'while form is still invisible (before the showdialog is realy done)
        myform.ShowDialog()
        Me.Top = Save_Top

        'If user post the new contract, Find its Row in the List
        If Contract.Code.Value <> ("") Then
            MyList.Refresh()
            TL.MoveFirst()
            ' Every row of the list is searched. If the code is not found,
            ' CurRow keeps its previous bookmark.
            Do While TL.Row < MyList.RowCount
                If Trim(TL.Columns(CCODE).CellText(TL.Bookmark)) = Contract.Code.Value Then
                    CurRow = TL.Bookmark
                    Exit Do
                End If
                TL.MoveNext()
            Loop
            RefreshList()
            UpdateContext()
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    '=========================================================================
    ' Titre : Action sur le bouton cmdOpen
    '
    ' Description : Ouverture en modification du contrat selectionné
    '
    '=========================================================================
    Private Sub cmdOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOpen.Click

        Dim Contract As New GDta.GContract
        Dim MyCode As New GBasic.GBString
        Dim myform As frmContract
        Dim ret As Boolean
        Dim TmpStr As New GBasic.GBString
        Dim Record_Top As Integer

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Opens the contract on the current row, read from the Code column, not from the selection
        ' set.
        MyCode.Value = Trim(TL.Columns(CCODE).Text)
        ret = Contract.Find(GGlobal.UI.Company.Code, MyCode)
        If ret Then
            myform = New frmContract(Contract)
            Record_Top = Me.Top
            Me.Top = -80000 'Move form offscreen because SetFocusedControl() does not work
                            'while form is still invisible (before the showdialog is realy done)
            myform.ShowDialog()
            Me.Top = Record_Top
            RefreshList()
            UpdateContext()
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
        If Not ret Then
            GUI.GErrorMessage.Display(GGlobal.GBasicGBGlobal_definst.GB.Error, True, "", "", Nothing)
        End If
    End Sub

    Private Sub frmBatchList_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Rights are read once at load; a change takes effect only when the window is reopened.
        AllowUpd = GGlobal.UI.Cashier.Allow("SIEIUpdate")
        AllowPublish = GGlobal.UI.Cashier.Allow("SIEIPublishing")
        ' The grid must be bound and its query set before the first refresh loads rows.
        InitGrid()
        LoadMessage()
        CurRow = ""
        RefreshList()
        ' The window can grow but never shrink below its designed size.
        Me.MinimumSize = Me.Size
        UpdateContext()
    End Sub
    '=========================================================================
    ' Titre : Creation de la requete de chargement des donnees
    '
    ' Description : Formule la requete de chargement des donnees en fonction
    ' des parametres de tri
    '
    '=========================================================================
    Function MakeReq() As String
        MakeReq = "SELECT Code, Label"
        MakeReq = MakeReq & " FROM Contract"
        MakeReq = MakeReq & " WHERE CompanyCode" & GGlobal.UI.Company.Code.VBtoSQLEgal()
        MakeReq = MakeReq & " ORDER BY "
        ' Any column other than CLABEL sorts by Code. For example, ColOrder 1 with DescOrder True
        ' gives "ORDER BY Label DESC".
        Select Case ColOrder
            Case CLABEL
                MakeReq = MakeReq & "Label"
            Case Else
                MakeReq = MakeReq & "Code"
        End Select
        MakeReq = MakeReq & IIf(DescOrder, " DESC", " ASC")
    End Function
    '=========================================================================
    ' Titre : Rafraichit le contenu de la liste apres modifications
    '=========================================================================
    Private Sub RefreshList()
        On Error Resume Next
        MyList.Refresh()
        ' With a single visible row there is no remembered position worth restoring, so the first
        ' row is used.
        If TL.VisibleRows = 1 Then
            TDBGrid1.MoveFirst()
        Else
            ' Restores the remembered row by moving zero rows from the bookmark stored in CurRow.
            ' On Error Resume Next lets the refresh finish even when CurRow cannot be converted,
            ' as with the empty value set at load.
            TDBGrid1.MoveRelative(0, CInt(CurRow))
        End If
    End Sub
    '=========================================================================
    ' Titre : Réajuste le contexte selon l'état de la liste
    '
    ' Description : S'il n'y a aucun contrat, rends inaccessible les
    ' boutons des commandes du contrat
    '=========================================================================
    Private Sub UpdateContext()
        ' Delete needs rows and the update right. Open needs rows and at most one selected row.
        ' Print is never enabled.
        cmdDelete.Enabled = (TL.VisibleRows > 0) And AllowUpd
        cmdNew.Enabled = AllowUpd
        cmdOpen.Enabled = ((TL.VisibleRows > 0) And (MyList.SelBookmarks.Count < 2))
        cmdPrint.Enabled = False

    End Sub
    '=========================================================================
    ' Titre : Action en double-cliquant sur une ligne de la grille
    '
    ' Description : Ouvre le contrat sur lequel on a double-cliqué
    '
    '=========================================================================
    Private Sub TDBGrid1_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TDBGrid1.DoubleClick
        ' Double-click follows the same rules as the Open button.
        If cmdOpen.Enabled = True Then
            cmdOpen_Click(cmdOpen, New System.EventArgs)
        End If
    End Sub
    '=========================================================================
    ' Titre : Changement de la ligne courante
    '
    ' Description : Change l'état des boutons de commandes en fonction
    ' de la ligne choisie
    '
    '=========================================================================
    Private Sub TDBGrid1_RowColChange(ByVal eventSender As System.Object, ByVal eventArgs As C1.Win.C1TrueDBGrid.RowColChangeEventArgs) Handles TDBGrid1.RowColChange
        ' Adds the current row to the selection so the row the cursor is on counts as selected. It
        ' is skipped once every row is already selected.
        If MyList.SelBookmarks.Count < MyList.RowCount Then
            MyList.SelBookmarks.Add(TL.Bookmark)
        End If
        On Error Resume Next
        CurRow = Me.TDBGrid1.Bookmark
        UpdateContext()
    End Sub
    '=========================================================================
    ' Titre : Changement du nombre de lignes selectionnees
    '
    ' Description : Change l'état des boutons de commandes en fonction
    ' du nombre de lignes courantes sélectionnées
    '
    '=========================================================================
    Private Sub TDBGrid1_SelChange(ByVal eventSender As System.Object, ByVal eventArgs As C1.Win.C1TrueDBGrid.CancelEventArgs) Handles TDBGrid1.SelChange
        UpdateContext()
    End Sub
    '=========================================================================
    ' Titre : Action en cliquant sur l'en-tête d'une colonne
    '
    ' Description : Permet de classer la liste selon la colonne cliquée
    '
    '=========================================================================
    Private Sub TDBGrid1_HeadClick(ByVal eventSender As System.Object, ByVal eventArgs As C1.Win.C1TrueDBGrid.ColEventArgs) Handles TDBGrid1.HeadClick
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Clicking the sorted column again flips the direction; another column starts ascending.
        ' For example, Code ASC, then Code gives Code DESC, then Label gives Label ASC.
        If eventArgs.ColIndex = ColOrder Then
            DescOrder = Not DescOrder
        Else
            DescOrder = False
        End If
        ColOrder = eventArgs.ColIndex
        ' The query is rebuilt before refreshing so the new order is applied.
        MyList.Req = GDta.GGDta.MakeQueryUnicode(MakeReq)
        RefreshList()
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub
    '=========================================================================
    ' Titre : Initialisation de la grille
    '=========================================================================
    Private Sub InitGrid()
        ' From here TL and TDBGrid1 are the same grid.
        MyList.List = TDBGrid1
        TL = MyList.List
        MyList.Req = GDta.GGDta.MakeQueryUnicode(MakeReq)
        MyList.Init(GDta.GGDta.DSN, CLABEL, 0.3)
        TL.RecordSelectors = True
        TL.AllowRowSelect = True
        TL.Splits(0).DisplayColumns(CLABEL).AllowSizing = False
        ' These DataField names must match the column names selected in MakeReq.
        TL.Columns(CCODE).DataField = "Code"
        TL.Columns(CLABEL).DataField = "Label"
        TL.Splits(0).DisplayColumns(CCODE).Width = 50
        TL.Splits(0).DisplayColumns(CLABEL).Width = 220
        TDBGrid1.Splits(0).FetchRowStyles = True
    End Sub
End Class

' Runs sale generation for one accounting date in a window and logs the generator's events into a
' tree view. Load starts a 500 ms timer, and its first tick creates the generator. The tick then
' calls Generate either once with no contract or once per partner contract given to the
' constructor, and combines the results. Event handlers append nodes under lastNode, which the
' tick and each start-of-cash-state event replace. Handlers that append therefore rely on lastNode
' having been set first. The final label and picture show whether any Generate call returned
' false.
Option Strict Off
Option Explicit On

Imports GBasic.GBasicGlobal
Imports GBasic.GErrorManager
Imports GBasic.GDeclaration
Imports GDta.GDtaGlobal

Public Class frmSaleGeneration
Inherits System.Windows.Forms.Form

    Private enum EPictures
        EPBlank
        EPCritical
        EPWarning
        EPInformation
    End Enum

    Private Enum EfrmSaleGeneration
        ETitle
        EMsgGenarating
        EIntegrationSucceed
        EIntegrationFailed
        ETransacFailed
        ECashState
        ETransaction
    End Enum

    Private WithEvents saleGenerator As GdtaSale.GSaleGenerator
    Private accountingDate As New GBasic.GBDate
    Private lastNode As TreeNode
    Private PartnerContracts As GDta.GCollectionGPartnerContract
    Public allOrders As Boolean


    Public Sub New(ByVal accountingDate As GBasic.GBDate)

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The form keeps its own GBDate instance and takes only the caller's Value into it.
        Me.accountingDate.Value = accountingDate.Value
        ' A Nothing collection makes Timer1_Tick call Generate a single time with no partner
        ' contract.
        Me.PartnerContracts = Nothing
    End Sub
    Public Sub New(ByVal accountingDate As GBasic.GBDate, ByVal PC As GDta.GCollectionGPartnerContract)

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.accountingDate.Value = accountingDate.Value
        Me.PartnerContracts = PC
    End Sub

    Sub LoadMessage()
        With Me
            .Text = GetMessage(EfrmSaleGeneration.ETitle)
            .cmdOK.Text = GGlobal.GUIGUIGlobal_definst.GU.Translator.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EGMclose)
        End With
    End Sub

    Private Sub frmSaleGeneration_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblTitle.Text = ""
        LoadMessage()
        ' The current size becomes the minimum, so the window cannot be shrunk below it.
        MinimumSize = Size
        ' Generation is started from the timer rather than here, so Load returns and the form can
        ' be shown before the long work begins.
        Timer1.Interval = 500
        Timer1.Start()

    End Sub

    Private Function GetMessage(ByVal code As EfrmSaleGeneration) As String
        ' The text is looked up in the main frame module, with the enum's ordinal converted to
        ' Short as the message code.
        Return (GGlobal.MMessage.FindMessage(GBasic.GMessage.EGSModules.EGSmoduleMainFrame, CShort(code)))
    End Function

    Private Sub frmWorking_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
    End Sub

    Private Sub saleGenerator_CashStateEvent(ByVal CashStateId As String, ByVal TransactionId As String, ByVal message As String) Handles saleGenerator.CashStateEvent
        Dim msg As String
        msg = GetMessage(EfrmSaleGeneration.ECashState) + CashStateId
        msg = msg + " " + GetMessage(EfrmSaleGeneration.ETransaction) + TransactionId + " " + message
        ' Appends under the current cash state node, or under the root title node if no cash state
        ' has started yet.
        lastNode.Nodes.Add(New TreeNode(msg))
        lastNode.Expand()
        TraceTreeView.Refresh()
    End Sub

    Private Sub saleGenerator_MessageEvent(ByVal message As String) Handles saleGenerator.MessageEvent
        lastNode.Nodes.Add(New TreeNode(message))
        lastNode.Expand()
        TraceTreeView.Refresh()
    End Sub

    Private Sub saleGenerator_ErrorEvent(ByVal err As GBasic.GError) Handles saleGenerator.ErrorEvent
        Dim tmpNode As New TreeNode
        tmpNode = New TreeNode(err.message.Message + " [" + err.Info + "]")
        ' Only the ELError level gets the critical icon; every other level is shown with the
        ' warning icon.
        If err.Level = EErrorLevel.ELError Then
            tmpNode.SelectedImageIndex = EPictures.EPCritical
            tmpNode.ImageIndex = EPictures.EPCritical
        Else
            tmpNode.SelectedImageIndex = EPictures.EPWarning
            tmpNode.ImageIndex = EPictures.EPWarning
        End If
        lastNode.Nodes.Add(tmpNode)
        lastNode.ExpandAll()
        TraceTreeView.Refresh()
    End Sub

    Private Sub saleGenerator_StartCashStateEvent(ByVal message As String) Handles saleGenerator.StartCashStateEvent
        ' Each cash state gets its own node under the root title node and becomes lastNode. Later
        ' messages, errors and order item failures then nest beneath it.
        lastNode = New TreeNode(message)
        TraceTreeView.Nodes(0).Nodes.Add(lastNode)
        lastNode.Expand()
        TraceTreeView.ExpandAll()
        TraceTreeView.Refresh()
    End Sub

    Private Sub saleGenerator_ProgressEvent(ByVal tot As Integer, ByVal val As Integer) Handles saleGenerator.ProgressEvent
        ' A val of zero restarts the bar and already advances it one step. Any other val just adds
        ' one step. For example, tot = 40 leaves Value at 1 after the reset call and at 40 after
        ' 39 more calls.
        If val = 0 Then
            pgrBrSale.Value = 0
            pgrBrSale.Maximum = tot
            pgrBrSale.Step = 1
            pgrBrSale.PerformStep()
        Else
            pgrBrSale.PerformStep()
            ' Repaints the form so the bar is seen advancing while generation continues.
            Refresh()
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

    Private Sub saleGenerator_OrderItemErrorEvent(ByVal OrderItem As GDta.GOrderItem, ByVal Order As GDta.GOrder) Handles saleGenerator.OrderItemErrorEvent
        Dim nodeError As New TreeNode(GetMessage(EfrmSaleGeneration.ETransacFailed))
        nodeError.SelectedImageIndex = EPictures.EPWarning
        nodeError.ImageIndex = EPictures.EPWarning

        nodeError.Nodes.Add(New TreeNode("OrderID : " + Order.OrderID.Value))
        nodeError.Nodes.Add(New TreeNode("OrderItemID : " + OrderItem.OrderItemID.Value))
        nodeError.Nodes.Add(New TreeNode("Error Message : " + OrderItem.ErrorMessage.Value))

        lastNode.Nodes.Add(nodeError)
        TraceTreeView.Refresh()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The Static flag survives between ticks and is never cleared, so generation runs at most
        ' once for this form instance.
        Static InProgress As Boolean = False
        Dim OK As Boolean
        Dim PC As GDta.GPartnerContract

        ' Stopping first keeps the timer from firing again during or after the run.
        Timer1.Stop()

        If Not InProgress Then
            InProgress = True
            Me.Cursor = Cursors.WaitCursor
            ' Disabling the form blocks all input, including cmdOK, until the run ends. cmdOK is
            ' re-enabled explicitly afterwards.
            Me.Enabled = False

            lastNode = New TreeNode(GetMessage(EfrmSaleGeneration.ETitle))
            lblTitle.Text = GetMessage(EfrmSaleGeneration.EMsgGenarating) + "..."
            TraceTreeView.Nodes.Add(lastNode)

            ' A new generator is attached to the WithEvents field, so its events reach the
            ' handlers above during Generate.
            saleGenerator = New GdtaSale.GSaleGenerator(GGlobal.UI.Company.Code, Me.allOrders)

            OK = True
            If PartnerContracts Is Nothing Then
                OK = saleGenerator.Generate(Me.accountingDate, Nothing)
            Else
                For Each PC In Me.PartnerContracts
                    Dim LocalOK As Boolean
                    LocalOK = saleGenerator.Generate(Me.accountingDate, PC)
                    ' Every contract is still processed after a failure, and a single false makes
                    ' OK false. An empty collection leaves OK True.
                    OK = OK And LocalOK
                Next
            End If

            If OK Then
                ' integration successed
                lblTitle.Text = GetMessage(EfrmSaleGeneration.EIntegrationSucceed)
                picWorking.Image = My.Resources.Resources.ImageInfo
            Else
                ' integration failded
                lblTitle.Text = GetMessage(EfrmSaleGeneration.EIntegrationFailed)
                picWorking.Image = My.Resources.Resources.ImageError
            End If

            Me.Cursor = Cursors.Default
            Me.Enabled = True
            cmdOK.Enabled = True
        End If
    End Sub

End Class

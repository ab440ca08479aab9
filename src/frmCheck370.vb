' Checks every controlled published DTA ticket from all partner contracts of the current company
' against the access-control configuration, and lists each problem in a read-only grid. Clicking
' Analyse resets the grid through InitTdbg and then runs Checker. Checker loads tickets through
' LoadAllControledTicket, connects to access control, and then, for each ticket, validates its
' three 370 properties, finds the device through GetWebCashDesk and asks for a configuration
' check. Each reported problem goes through SetXArrayValue, which appends one row to X, the array
' bound to tdbgDef, and counts it in NbLine. Captions and status texts come from message group 18
' through GetMessage.
Option Strict On
Option Explicit On

Imports GUI
Imports GUI.GUITranslation
Imports GBasic
Imports GData
Imports System.Collections.Generic
Imports GDta
Imports GDevice
Imports GSDControl
Imports GSDControl.GSDCGlobal

''' <summary>Contrôle des produits DTA publié vs produits DTA autorisés dans la configuration.</summary>
Public Class frmCheck370

#Region "Declarations"

    ''' <summary>
    ''' Each member's position is its message number in group 18 of the message table. GetMessage
    ''' passes the member. Inserting or reordering members therefore shifts every caption and error text.
    ''' </summary>
    Private Enum EfrmCheck370
        ETitle
        EcmdAnalyse
        ElblProcess1
        ElblProcess2
        ElblProcess3
        ErrNoDomain
        ErrNoConSumer
        ErrNoValidity
        ErrUCompany
        ErrUTicket
        ErrUValidity
        ErrVirtValidity
        ErrUConsumer
        ErrVirtConsumer
        ErrOCC
        ErrNoConnection
        ElblCPRGR
        ElblCTICO
        ElblCTIUS
        ElblCMESS
    End Enum

    ''' <summary>
    ''' Column indexes into X and tdbgDef.
    ''' </summary>
    Private Const CPART As Short = 0
    Private Const CONTR As Short = 1
    Private Const CPRGR As Short = 2
    Private Const CTICO As Short = 3
    Private Const CTIUS As Short = 4
    Private Const CMESS As Short = 5
    Private Const CNBCOL As Short = 6

    ''' <summary>
    ''' Replaced by a new collection on every run, because LoadAllControledTicket receives it ByRef
    ''' and assigns a fresh instance before filling it.
    ''' </summary>
    Private TicketsColl As GGenericCollection(Of GPublishedTicketAndProperties)
    ''' <summary>
    ''' Backing array for tdbgDef, bound in InitTdbg; it starts with zero rows and SetXArrayValue
    ''' grows it by one row per message.
    ''' </summary>
    Private X As New GXArray

    ''' <summary>
    ''' Number of rows written to X since the last InitTdbg; SetXArrayValue uses it to choose
    ''' between Redim and Insert, and Checker shows it in the final status.
    ''' </summary>
    Private NbLine As Integer

#End Region

#Region "Constructeur"

    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().

    End Sub

#End Region

#Region "Evènements"

    Private Sub frmCheck370_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Icon = GGlobal.GGPLApplication_definst.GetApplicationIcon(GPLApplication.ApplicationEnum.EDta)
        LoadMessage()
        InitTdbg()
        ' The size the form has at load becomes the smallest size the user can shrink it to.
        MinimumSize = Size

    End Sub

#End Region

#Region "Traitement"

    ''' <summary>Contrôle des produits DTA publié vs produits DTA autorisés</summary>
    Private Sub Checker()

        Dim Filter As New GProductFilter
        Dim VV As ValidationView
        Dim Msg As String
        Dim DeviceSerial As Integer
        Dim WebCashDesk As G370WebCashDesk

        ' Built here but shown only after loading and connecting succeed, because
        ' LoadAllControledTicket displays its own ElblProcess1 status first.
        Msg = GetMessage(EfrmCheck370.ElblProcess2) & "..."
        If Not LoadAllControledTicket(TicketsColl) Then
            ' Sortie du formulaire si problème de connexion
            Me.Close()
            Return
        End If

        'test de connexion
        If Not GSDControl.GAccessControl.CurrentAccessControl.Connect(GGlobal.UI.Company.Code.Value).Value Then
            ' Passing Nothing writes a row that holds only the message column, since
            ' SetXArrayValue fills ticket columns only for a non-null ticket.
            SetXArrayValue(Nothing, GetMessage(EfrmCheck370.ErrNoConnection))
            Return
        End If


        DisplayStatus(Msg)
        ToolStripProgressBar.Value = 0
        ' The bar is stepped at the top of each iteration, so it reaches Maximum on the last
        ' ticket; with no tickets, Maximum is 0 and the loop does not run.
        ToolStripProgressBar.Maximum = TicketsColl.Count

        For Each PT As GPublishedTicketAndProperties In TicketsColl

            ToolStripProgressBar.Value += 1

            ' The three property checks run in this order, and only the first empty one is
            ' reported; GoTo NextTicket jumps to the label just before Next, skipping the service
            ' call.
            If PT.Domain.Value = "" Then SetXArrayValue(PT, GetMessage(EfrmCheck370.ErrNoDomain)) : GoTo NextTicket

            If PT.ConsumerCategory.Value = "" Then SetXArrayValue(PT, GetMessage(EfrmCheck370.ErrNoConSumer)) : GoTo NextTicket

            If PT.Validity.Value = "" Then SetXArrayValue(PT, GetMessage(EfrmCheck370.ErrNoValidity)) : GoTo NextTicket

            'Verification for precheck
            Filter.PriceGroup = New GPriceGroup
            Filter.PriceGroup.Code.Value = PT.PriceGroupCode.Value
            Filter.PriceGroup.CompanyCode.Value = PT.PriceGroupCompanyCode.Value


            Filter.Ticket = New GTicket
            Filter.Ticket.Code.Value = PT.TicketCode.Value
            Filter.Ticket.CompanyCode.Value = PT.TicketCompanyCode.Value

            Filter.TicketUsage = PT.TicketUsage

            'Ajout de la verification dynamique
            WebCashDesk = Me.GetWebCashDesk(PT)
            ' When no cash desk comes back or its ClientID is not an integer, a failed
            ' ValidationView with ErrorCode "1" is built, so the ticket is reported with the same
            ' ErrUCompany text as service code 1.
            If Not WebCashDesk Is Nothing AndAlso Int32.TryParse(WebCashDesk.ClientID.Value, DeviceSerial) Then
                'Appel à la nouvelle fonction de checke
                VV = GSDControl.GAccessControl.CurrentAccessControl.CheckDTAProductConfiguration(GGlobal.UI.Company.Code.Value, Filter, DeviceSerial)
            Else
                'impossible de retrouver l'appareil de l'utilisatuer
                VV = New ValidationView
                VV.Value = False
                VV.ErrorCode = "1"
            End If

            ' Codes "1" to "7" map in order to ErrUCompany through ErrOCC; any other ErrorCode
            ' adds no row for the ticket.
            Select Case VV.ErrorCode
                Case "1"
                    SetXArrayValue(PT, GetMessage(EfrmCheck370.ErrUCompany))
                    GoTo NextTicket
                Case "2"
                    SetXArrayValue(PT, GetMessage(EfrmCheck370.ErrUTicket))
                    GoTo NextTicket
                Case "3"
                    SetXArrayValue(PT, GetMessage(EfrmCheck370.ErrUValidity))
                    GoTo NextTicket
                Case "4"
                    SetXArrayValue(PT, GetMessage(EfrmCheck370.ErrVirtValidity))
                    GoTo NextTicket
                Case "5"
                    SetXArrayValue(PT, GetMessage(EfrmCheck370.ErrUConsumer))
                    GoTo NextTicket
                Case "6"
                    SetXArrayValue(PT, GetMessage(EfrmCheck370.ErrVirtConsumer))
                    GoTo NextTicket
                Case "7"
                    SetXArrayValue(PT, GetMessage(EfrmCheck370.ErrOCC))
                    GoTo NextTicket
            End Select

NextTicket:
        Next

        ' NbLine equals the number of error rows, so 10 tickets with 3 failures show "3" followed
        ' by the ElblProcess3 text.
        DisplayStatus(NbLine.ToString & " " & GetMessage(EfrmCheck370.ElblProcess3))

    End Sub

    ''' <summary>
    ''' Builds a request from the ticket, asks GSDControl for control data, and uses the answer's
    ''' EmitCompanyId together with the partner's cash desk code to look up the web cash desk.
    ''' Nothing is returned only when FindControlData fails; otherwise the object is returned
    ''' whatever Find reports, and Checker then depends on its ClientID parsing as an integer.
    ''' </summary>
    Private Function GetWebCashDesk(ByVal pubTick As GPublishedTicketAndProperties) As GDta.G370WebCashDesk

        Dim devGRequest As GRequest
        Dim DevCashdesk As GDta.G370WebCashDesk
        Dim defaultCashDeskCode As GBasic.GBString
        Dim partner As GDta.GPartner
        Dim FindDeviceAns As GFindControlDataSki370Answer

        'creation d'un request pour afficher la chercher webCashdesk
        devGRequest = New GRequest
        devGRequest.CompanyCode.Value = pubTick.TicketCompanyCode.Value
        ' The request ticket code is the ticket code followed by the text of TicketUsage, and the
        ' same combined value is passed again to FindControlData.
        devGRequest.TicketCode.Value = pubTick.TicketCode.Value & pubTick.TicketUsage.ToString
        devGRequest.ContractCustomerCode.Value = ""
        devGRequest.PriceGroupCode.Value = pubTick.PriceGroupCode.Value

        'recherche du default cash desk code
        defaultCashDeskCode = New GBasic.GBString
        partner = New GDta.GPartner
        ' If the partner is not found, defaultCashDeskCode stays a new, unset GBString and is
        ' still passed to Find.
        If partner.Find(pubTick.Partner_CompanyCode, pubTick.Partner_Code) Then
            defaultCashDeskCode.Value = partner.CashDeskCode.Value
        End If

        'load du findDevice
        If GGlobal.GSDControlGSDGlobal_definst.GGSDC.FindControlData(devGRequest, _
                          devGRequest.TicketCode.Value, _
                          FindDeviceAns) Then

            DevCashdesk = New GDta.G370WebCashDesk
            DevCashdesk.Find(GGlobal.UI.Company.Code, FindDeviceAns.EmitCompanyId, defaultCashDeskCode)
            Return DevCashdesk
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>Affichage des messages de l'utilitaire</summary>
    Private Sub LoadMessage()

        ' Window title and grid captions for the ticket-derived columns come from group 18, Cancel
        ' uses the shared global message, and the partner and contract columns use object type
        ' names.
        Text = GetMessage(EfrmCheck370.ETitle)

        DisplayStatus("")

#Region "Boutons"

        With GGlobal.GUIGUIGlobal_definst.GU.Translator
            cmdCancel.Text = .GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EGCancel)
        End With

        cmdAnalyse.Text = GetMessage(EfrmCheck370.EcmdAnalyse)

#End Region

#Region "Grille"

        tdbgDef.Columns(CPART).Caption = GGlobal.UI.GetSingleObjectTypeName(GDeclaration.EObjectType.EPartner)
        tdbgDef.Columns(CONTR).Caption = GGlobal.UI.GetSingleObjectTypeName(GDeclaration.EObjectType.EContract)
        tdbgDef.Columns(CPRGR).Caption = GetMessage(EfrmCheck370.ElblCPRGR)
        tdbgDef.Columns(CTICO).Caption = GetMessage(EfrmCheck370.ElblCTICO)
        tdbgDef.Columns(CTIUS).Caption = GetMessage(EfrmCheck370.ElblCTIUS)
        tdbgDef.Columns(CMESS).Caption = GetMessage(EfrmCheck370.ElblCMESS)

#End Region

    End Sub

    ''' <summary>Retourne le message passé en paramètre</summary>
    ''' <param name="code">Code du message</param>
    Private Function GetMessage(ByVal code As EfrmCheck370) As String

        ' The enum member's value is its message number within group 18.
        Return GGlobal.MMessage.FindMessage(18, code)

    End Function

    ''' <summary>Affichage du message dans la zone de statut</summary>
    ''' <param name="msg">Msg à afficher</param>
    Private Sub DisplayStatus(ByVal msg As String)

        ToolStripStatusLabel.Text = msg
        ' Refresh repaints immediately; Checker runs inside the click handler on the UI thread, so
        ' without it status changes would not appear until the loop ends.
        Refresh()

    End Sub

    ''' <summary>Chargement de tous les tickets DTA publiés controlés</summary>
    ''' <param name="TickCol">Collection de tickets/propriétés</param>
    Private Function LoadAllControledTicket(ByRef TickCol As GGenericCollection(Of GPublishedTicketAndProperties)) As Boolean

        Dim ParCol As New List(Of GPartnerContract)
        Dim PTC As New GCollectionGPublishedTicket
        Dim properties As GDta.GCollectionGPublishedProperty
        Dim NewPT As GPublishedTicketAndProperties

        ' The caller receives a new empty collection even when the method later returns False.
        TickCol = New GGenericCollection(Of GPublishedTicketAndProperties)

        DisplayStatus(GetMessage(EfrmCheck370.ElblProcess1) & "...")

        ParCol = GDta.GGDta.GetPartnerContracts(GGlobal.UI.Company.Code)

        'une erreur est survenue
        If ParCol Is Nothing Then
            ' Nothing signals a read error and makes Checker close the form, whereas an empty list
            ' returns True with no tickets.
            Return False
        End If

        'pas de contrat dans la base, on sort.
        If ParCol.Count = 0 Then
            Return True
        End If

        'dans le cas ou on a trouver des contrats dans la base.
        For Each PC As GPartnerContract In ParCol
            ' The same PTC collection is handed to each contract in turn, and the loop below then
            ' walks it once.
            PC.GetAllPublishedTicket(PTC)
        Next

        'preparation des propriétés pro-ticket
        properties = New GCollectionGPublishedProperty

        'pour chaque ticket issue de la collection.
        For Each PT As GPublishedTicket In PTC

            ' Only tickets flagged as controlled are copied field by field into the subclass that
            ' also carries the 370 properties.
            If PT.IsControlled.Value Then

                NewPT = New GPublishedTicketAndProperties
                NewPT.CompanyCode.Value = PT.CompanyCode.Value
                NewPT.ConsumerCategoryID.Value = PT.ConsumerCategoryID.Value
                NewPT.Contract_Code.Value = PT.Contract_Code.Value
                NewPT.Contract_CompanyCode.Value = PT.Contract_CompanyCode.Value
                NewPT.InternalRef.Value = PT.InternalRef.Value
                NewPT.Partner_Code.Value = PT.Partner_Code.Value
                NewPT.Partner_CompanyCode.Value = PT.Partner_CompanyCode.Value
                NewPT.PriceCategoryID.Value = PT.PriceCategoryID.Value
                NewPT.PriceGroupCode.Value = PT.PriceGroupCode.Value
                NewPT.PriceGroupCompanyCode.Value = PT.PriceGroupCompanyCode.Value
                NewPT.ProductID.Value = PT.ProductID.Value
                NewPT.TicketCode.Value = PT.TicketCode.Value
                NewPT.TicketCompanyCode.Value = PT.TicketCompanyCode.Value
                NewPT.TicketMinUnit = PT.TicketMinUnit
                NewPT.TicketUsage = PT.TicketUsage

                'Récupération des propriétés propre au ticket DTA venant du partenaire
                properties = PT.GetProperties
                If properties IsNot Nothing Then
                    For Each prop As GPublishedProperty In properties
                        ' Keys must match exactly, other keys are ignored, and a repeated key
                        ' keeps its last value; a missing key leaves the field empty, which
                        ' Checker reports as ErrNoDomain, ErrNoConSumer or ErrNoValidity.
                        Select Case prop.PKey.Value

                            Case "370-Domain"
                                NewPT.Domain.Value = prop.PValue.Value

                            Case "370-Consumer"
                                NewPT.ConsumerCategory.Value = prop.PValue.Value

                            Case "370-Validity"
                                NewPT.Validity.Value = prop.PValue.Value

                        End Select

                    Next
                End If

                TickCol.Add(NewPT)

            End If

        Next
        Return True
    End Function

#Region "Tableau"

    ''' <summary>
    ''' Appends one row to X and shows it. The first call redimensions X from the empty state left
    ''' by InitTdbg to one row; later calls commit pending grid edits and insert at the end. For
    ''' example, the third call sets NbLine to 3, inserts at row index 2, and writes columns 0 to 5
    ''' of that row.
    ''' </summary>
    Private Sub SetXArrayValue(ByVal ptt As GPublishedTicketAndProperties, _
                        ByVal Message As String)

        NbLine += 1

        If NbLine > 1 Then
            tdbgDef.Update()
            X.Insert(GXArray.IDIM_Y, NbLine - 1)
        Else
            X.Redim(0, 0, 0, CNBCOL - 1)
        End If

        If Not ptt Is Nothing Then
            X.Value(NbLine - 1, CPART) = ptt.Partner_Code.Value
            X.Value(NbLine - 1, CONTR) = ptt.Contract_Code.Value
            X.Value(NbLine - 1, CPRGR) = ptt.PriceGroupCode.Value
            X.Value(NbLine - 1, CTICO) = ptt.TicketCode.Value
            X.Value(NbLine - 1, CTIUS) = ptt.TicketUsage
        End If

        X.Value(NbLine - 1, CMESS) = Message
        ' Moving the bookmark to the new row scrolls it into view while the check runs.
        tdbgDef.Bookmark = NbLine - 1
        tdbgDef.Refresh()

    End Sub

    ''' <summary>Initialisation du tableau des paramètres</summary>
    Private Sub InitTdbg()

        ' Called on load and before every analysis, so each run starts from an empty grid and
        ' NbLine 0.
        GTDBGrid.SetStandardStyle(tdbgDef, True)

        NbLine = 0
        ' An upper row bound of -1 gives zero rows with CNBCOL columns, which is why the first
        ' SetXArrayValue call takes the Redim branch.
        X.Redim(0, -1, 0, CNBCOL - 1)
        X.BindToGrid(tdbgDef)

        tdbgDef.Splits.Item(0).ExtendRightColumn = True

        tdbgDef.Splits.Item(0).DisplayColumns(CPART).Width = 100
        tdbgDef.Splits.Item(0).DisplayColumns(CONTR).Width = 100
        tdbgDef.Splits.Item(0).DisplayColumns(CPRGR).Width = 100
        tdbgDef.Splits.Item(0).DisplayColumns(CTICO).Width = 100
        tdbgDef.Splits.Item(0).DisplayColumns(CTIUS).Width = 100
        tdbgDef.Splits.Item(0).DisplayColumns(CMESS).Width = 200

        ' The grid only displays results; cells cannot be edited.
        tdbgDef.AllowUpdate = False

    End Sub

#End Region

#Region "Bouttons"

    Private Sub cmdOK_Click(ByVal sender As Object, _
                            ByVal e As System.EventArgs) Handles cmdAnalyse.Click

        ' The wait cursor covers both the grid reset and the full check, which runs synchronously.
        Cursor = Cursors.WaitCursor

        InitTdbg()

        Checker()

        Cursor = Cursors.Default

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, _
                                ByVal e As System.EventArgs) Handles cmdCancel.Click

        Close()

    End Sub

#End Region

#End Region

End Class

#Region "Class"

''' <summary>
''' Published ticket extended with the three "370-" property values; LoadAllControledTicket fills it
''' and Checker reads it to detect empty properties and to build the filter.
''' </summary>
Friend Class GPublishedTicketAndProperties
    Inherits GDta.GPublishedTicket

    Public Domain As New GBasic.GBString
    Public ConsumerCategory As New GBasic.GBString
    Public Validity As New GBasic.GBString

End Class

#End Region

' Holds the application-wide shared objects and the entry point, which picks one of three run
' modes from the command line. With no arguments, configuration mode runs after a login dialog. A
' first argument of "monitoring" runs monitoring mode after an administrator password loop. Any
' other first argument starts an unattended batch run for that company code. A batch run either
' generates sales, guarded by a lock file, or publishes catalogs partner by partner, and then
' mails a report built from the log to the cashiers registered for success or failure alerts. The
' routines share state through UI (running mode, company, cashier), DTAConfig and the global error
' object GB.Error, so UI must be initialised and the company resolved before configuration, card
' systems or mail settings are read.
Imports System.Windows.Forms
Imports GBasic
Imports GDta
Imports GDevice
Imports GData
Imports System.Collections.ObjectModel
Imports GUI
Imports GSDControl
Imports GGCardSystem

Module GGlobal

    ''' <summary>
    ''' Shared instances of each library's global object, read throughout this module: GB for paths,
    ''' errors and the lock key, GD for company and cashier lookups, GU for dialogs and
    ''' translations.
    ''' </summary>
    Public GBasicGBGlobal_definst As GBasic.GBGlobal
    Public GDataGDGlobal_definst As GData.GDGlobal
    Public GDeviceGDevGlobal_definst As GDevice.GDevGlobal
    Public GUIGUIGlobal_definst As GUI.GUIGlobal
    Public GSafeGSGlobal_definst As GSafe.GSGlobal
    Public GSDControlGSDGlobal_definst As GSDControl.GSDGlobal
    Public GGPLApplication_definst As GPLApplication.GGPLApplication
    Public MyGGCardSystem As GGCardSystem.GCSGlobal

    ''' <summary>
    ''' Created at the start of main before any mode runs; every other routine here reads its
    ''' running mode, company and cashier.
    ''' </summary>
    Public UI As GGUIDTA

    Public MMessage As GBasic.GMMessage
    Public Config As GBasic.GConfig
    Public MHelp As GBasic.GMHelp
    Public DTAConfig As GDta.GConfig ' configuration Guidta (identique pour toutes les sociétés)

    ''' <summary>
    ''' Passed with DTAConfig to GPublisherBase.CreateDTAPublisher to obtain the publisher used by
    ''' PublishAuto.
    ''' </summary>
    Public DTAVersion As String

    Public Trace As New GBasicCS.GTrace(GBasicCS.TraceSourceEnum.EGTSGuiDTA)

    Private Enum ERunningMode
        ERMExit
        ERMStandard
        ERMAutoPublish
    End Enum

    <STAThread()> Public Sub main()

        GBasicCS.HandleException.ActivateExceptionHandler()

        ' WinForms requires these two calls before the first window is created, so they must stay
        ' ahead of any form or dialog below.
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)

        Try
            ' GetProcessesByName includes the current process, so UBound is 0 when this is the
            ' only instance; a second instance skips all modes and goes straight to Finally.
            If UBound(Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)) <= 0 Then

                Dim Args As ReadOnlyCollection(Of String)

                Args = My.Application.CommandLineArgs

                UI = New GGUIDTA

                If Args.Count = 0 Then

                    UI.RunningMode = GGUIDTA.RunningModeEnum.Configuration

                    ' Mode standard
                    If UI.Init(True) Then

                        ' Card systems and the company configuration are loaded only after the
                        ' connection dialog returns OK, since they use UI.Cashier and UI.Company;
                        ' any other result ends the program without the main form.
                        Dim frm As New frmConnect
                        If frm.ShowDialog() = DialogResult.OK Then

                            MyGGCardSystem.GGCS.LoadCardSystemList(UI.Cashier)

                            GDta.GGDta.GetConfig(UI.Company.Code, DTAConfig)

                            Application.Run(frmMain.DefInstance)

                        End If
                    End If

                ElseIf Args(0).ToLower = "monitoring" Then

                    ' Mode Monitoring
                    UI.RunningMode = GGUIDTA.RunningModeEnum.Monitoring

                    ' The company code for monitoring is optional; with a single "monitoring"
                    ' argument an empty code is passed to InitForMonitoring.
                    Dim MonitoringCompanyCode As String = String.Empty

                    If Args.Count > 1 Then
                        MonitoringCompanyCode = Args(1)
                    End If

                    If UI.InitForMonitoring(MonitoringCompanyCode) = False Then
                        ' InitForMonitoring reports failure through the shared GB.Error object,
                        ' which is shown here before the program ends.
                        GErrorMessage.Display(GBasicGBGlobal_definst.GB.Error, True, "", "", Nothing)
                    Else

                        ' Demande du mot de passe administrateur 
                        Dim pwdOK As Boolean = False
                        Dim PasswordWnd As New GUI.GPassword
                        ' The prompt repeats with no attempt limit until an administrator password
                        ' matches or the user cancels; only a match opens the main form.
                        Do
                            PasswordWnd.Ask(False, String.Empty)
                            pwdOK = GData.GCashier.IsAdminPassword(PasswordWnd.Password)
                        Loop Until (pwdOK Or PasswordWnd.canceled)


                        If Not PasswordWnd.canceled Then

                            ' Monitoring does not load a company configuration; it builds one from
                            ' an empty code instead.
                            DTAConfig = New GDta.GConfig(String.Empty)
                            Application.Run(frmMain.DefInstance)
                        End If
                    End If
                Else ' Mode Integration automatique des ventes
                    ' Here Args(0) is the company code (see RunAuto), and automatic processing
                    ' runs only when the active season is the current one.
                    UI.RunningMode = GGUIDTA.RunningModeEnum.SalesAutoIntegration

                    If UI.Init(False) Then
                        If IsSeasonCurrent() Then RunAuto(Args)
                    End If

                End If
            End If
        Finally
            ' Runs on every path, including the early exit of a second instance.
            Skidata.Internationalization.ResourceFileManager.MyInstance.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Looks up the text of a global error in message group 4, using the enum's numeric value as
    ''' the message index.
    ''' </summary>
    Private Function GetGlobalError(ByVal code As GDeclaration.EGlobalError) As String
        Return MMessage.FindMessage(4, CShort(code))
    End Function

    ''' <summary>
    ''' When the active season is not current, writes a line to G7Path\log\GUIDTA.log and returns
    ''' False so RunAuto is not called.
    ''' </summary>
    Private Function IsSeasonCurrent() As Boolean
        If Not GBasicGBGlobal_definst.GB.IsSeasonCurrent Then
            Dim m_LogFile As New GLogFile
            Dim LogPath As String = GBasicGBGlobal_definst.GB.G7Path & "\log\GUIDTA.log"

            m_LogFile.Init(LogPath)
            m_LogFile.Log("La saison active n'est pas la saison courante, le traitement automatique est stoppé", True, True)
            m_LogFile.CloseLog()

            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' A contract with sales is refused with an information-level error in GB.Error. Otherwise each
    ''' linked partner that can be found is listed. If the list is empty the result is True;
    ''' otherwise the result is True only when the user confirms the delete list with OK.
    ''' </summary>
    Public Function IsDeleteValid(ByVal contract As GContract) As Boolean
        Dim Ret As Boolean = True
        Dim RefList As New Microsoft.VisualBasic.Collection
        Dim DList As New GUI.GDeleteList
        Dim partner As New GPartner

        If contract.ExistSales() Then
            GBasicGBGlobal_definst.GB.Error.InitWithString(GetGlobalError(GDeclaration.EGlobalError.ENoDeleteWithSales), GBasic.GDeclaration.EErrorLevel.EInformation, "GGlobal", "", UI.GetSingleObjectTypeName(GDeclaration.EObjectType.EContract) & " " & contract.Code.Value, "", 0, "")
            Ret = False
        Else
            ' One GPartner instance is reused for every lookup; only links whose partner Find
            ' succeeds are added to the list.
            For Each contractlink As GPartnerContract In contract.GetPartnerContracts
                If partner.Find(contractlink.Partner_CompanyCode, contractlink.Partner_Code) Then
                    RefList.Add(UI.GetSingleObjectTypeName(GDeclaration.EObjectType.EPartner) & " " & partner.Code.Value & " " & partner.Label.Value)
                End If
            Next

            If RefList.Count > 0 Then
                DList.EnableDelete = True
                DList.ObjectCode = contract.Code.Value
                Ret = (GUIGUIGlobal_definst.GU.ShowDeleteList(DList, RefList) = DialogResult.OK)
            End If
        End If

        Return Ret
    End Function

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' 
    ' IsDeleteValid
    '
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function IsDeleteValid(ByVal webPartner As GPartner) As Boolean

        ' The partner overload only checks for sales and never asks the user, returning False with
        ' an information-level error in GB.Error when sales exist.
        Dim bRet As Boolean = True

        If webPartner.ExistSales() Then
            GBasicGBGlobal_definst.GB.Error.InitWithString(GetGlobalError(GDeclaration.EGlobalError.ENoDeleteWithSales), GBasic.GDeclaration.EErrorLevel.EInformation, "GGlobal", "", _
                                    UI.GetSingleObjectTypeName(GDeclaration.EObjectType.EPartner) & " " & webPartner.Code.Value, "", 0, "")
            bRet = False
        End If

        Return bRet
    End Function

    ''' <summary>
    ''' Args(0) is always taken as the company code, trimmed but with its case kept. Other arguments
    ''' are matched by lowercase prefix, and the last match wins. Each stored value keeps its prefix
    ''' and "=". For example, "ACME accdate=-1 catalog=C1;C2" gives company ACME, accdate
    ''' "accdate=-1" and catalog "catalog=C1;C2".
    ''' </summary>
    Private Sub RunAuto(ByVal Args As ReadOnlyCollection(Of String))
        Dim CompanyCode As String = String.Empty
        Dim CatalogArgument As String = String.Empty
        Dim accdate As String = String.Empty
        Dim PubCat As String = String.Empty
        Dim i As Integer

        For i = 0 To Args.Count - 1
            Dim arg As String = Trim(Args(i).ToLower)

            If i = 0 Then CompanyCode = Trim(Args(i))

            If arg.StartsWith("accdate") Then
                accdate = Args(i)
            End If

            If arg.StartsWith("catalog") Then
                CatalogArgument = Args(i)
            End If
            If arg.StartsWith("pubcat") Then
                PubCat = Args(i)
            End If
        Next

        Dim LogPath As String = String.Empty
        Dim TreatmentsOK As Boolean = True
        Dim MailTitle As String = String.Empty
        Dim Attachments As String = String.Empty

        ' Nothing runs and no mail is sent when the company code is unknown.
        If GDataGDGlobal_definst.GD.FindCompany(New GBasic.GBString(CompanyCode), UI.Company) Then
            ' A tray icon, using the follow-up form's icon, is shown for the duration of the run
            ' and disposed at the end.
            Dim NotifyIcon As New System.Windows.Forms.NotifyIcon
            Dim dlg As New frmSaleFollowUp

            NotifyIcon.Icon = dlg.Icon
            NotifyIcon.Visible = True

            ' A synthetic cashier "AUTO" of the found company stands in for a logged-in user
            ' during card system loading and generation.
            UI.Cashier.CompanyCode.Value = UI.Company.Code.Value

            UI.Cashier.Code.Value = "AUTO"
            UI.Cashier.Name.Value = "AutoRun"

            GGDta.GetConfig(UI.Company.Code, DTAConfig)

            ' An empty pubcat selects sales generation; any pubcat argument selects catalog
            ' publication instead.
            If String.IsNullOrEmpty(PubCat) Then

                MyGGCardSystem.GGCS.LoadCardSystemList(UI.Cashier)

                Dim accdateVal As New GBasic.GBDate(Today)
                ' The accounting date is today shifted by the integer after "=": "accdate=-1"
                ' gives yesterday. A non-integer value, or a missing "=", leaves today unchanged.
                If Not String.IsNullOrEmpty(accdate) AndAlso accdate.IndexOf("="c) > 0 Then
                    Dim strAccDate As String = accdate.Substring(accdate.IndexOf("="c) + 1)
                    Dim countDays As Integer
                    If Integer.TryParse(strAccDate, countDays) Then
                        accdateVal.Value = accdateVal.Value.AddDays(countDays)
                    End If
                End If

                Dim CatalogList As New GCollectionGPartnerContract
                ' The codes after "=" are split on ";" and looked up in the company. The key
                ' deduplicates partner-contract links, so a link reached through two listed codes
                ' is generated only once.
                If Not String.IsNullOrEmpty(CatalogArgument) AndAlso CatalogArgument.IndexOf("="c) > 0 Then
                    CatalogArgument = CatalogArgument.Substring(CatalogArgument.IndexOf("="c) + 1)
                    Dim ContractCodes As String() = CatalogArgument.Split(";"c)

                    If ContractCodes.Length > 0 Then

                        Dim contractlink As GPartnerContract
                        Dim webContract As GContract
                        For Each ContractString As String In ContractCodes
                            webContract = New GContract

                            If webContract.Find(UI.Company.Code, New GBasic.GBString(ContractString)) Then
                                For Each contractlink In webContract.GetPartnerContracts
                                    Dim strKey As String = contractlink.Partner_CompanyCode.Value & "-" & contractlink.Partner_Code.Value & "-" & contractlink.Contract_CompanyCode.Value & contractlink.Contract_Code.Value

                                    If Not CatalogList.ExistItem(strKey) Then CatalogList.Add(contractlink, strKey)
                                Next
                            End If
                        Next
                    End If
                End If

                ' Created before the lock test so GetLogFilePath can supply the mail attachment
                ' even when generation is skipped.
                Dim SaleGenerator As New GdtaSale.GSaleGenerator(UI.Company.Code, False)

                ' When another lock key holds the lock file, no generation runs and TreatmentsOK
                ' stays True, so the report goes to the success recipients. Lock and unlock
                ' bracket every Generate call.
                If GGlobal.TestSaleGeneration() Then
                    GGlobal.LockSaleGenerator()

                    ' An empty catalog list means one generation for all contracts, signalled by
                    ' Nothing.
                    If CatalogList.Count = 0 Then
                        TreatmentsOK = SaleGenerator.Generate(accdateVal, Nothing)
                    Else
                        For Each contractlink As GPartnerContract In CatalogList
                            ' And, not AndAlso, so every listed contract is still generated after
                            ' a failure; the result ends False if any call failed.
                            TreatmentsOK = TreatmentsOK And SaleGenerator.Generate(accdateVal, contractlink)
                        Next
                    End If

                    GGlobal.UnlockSaleGenerator()
                End If

                LogPath = SaleGenerator.GetLogFilePath
                ' The subject comes from message group 20, label ESubject, followed by the current
                ' date and time.
                MailTitle = MMessage.FindMessage(20, Elabel.ESubject) & " " & Now.ToShortDateString() & " " & Now.ToShortTimeString()
            Else
                ' publication automatique

                TreatmentsOK = PublishAuto(PubCat, LogPath, Attachments)
                MailTitle = "Compte rendu de la publication des catalogues du " & Now.ToShortDateString() & " " & Now.ToShortTimeString()
            End If

            Dim MMailPar As MSMailParam
            ' InitMailParam returns Nothing when the sender, the mail server or the recipient list
            ' is missing, and then no mail is sent.
            MMailPar = InitMailParam(TreatmentsOK, LogPath, MailTitle, Attachments)

            If MMailPar IsNot Nothing Then
                GGUI.SendToEMail(MMailPar)
            End If

            NotifyIcon.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Message indexes within group 20 of MMessage, used for the mail subject and the mail setup
    ''' errors.
    ''' </summary>
    Private Enum Elabel
        ERRNoSender = 1
        ESubject = 2
        ERRNoServer = 3
        ERRNoReceiver = 4
    End Enum

    ''' <summary>
    ''' Reassigned by each PublishAuto call that finds catalogs, using CreateDTAPublisher with
    ''' DTAVersion and DTAConfig.
    ''' </summary>
    Private WithEvents publisher As GDta.GPublisherBase

    ''' <summary>
    ''' Publication automatique
    ''' </summary>
    ''' <param name="Cat">categie du catalogue</param>
    ''' <param name="filePath">Chemin de fichier de log</param>
    ''' <param name="attachments">Chemin de fichier pour l'attachement</param>
    Private Function PublishAuto(ByVal Cat As String, ByRef filePath As String, ByRef attachments As String) As Boolean
        Dim Ret As Boolean = False
        Dim AnyFailed As Boolean = False

        ' Sorted by key, and keys begin with the partner company and code, so consecutive catalogs
        ' of one partner share the header written at the partner change below.
        Dim CatalogList As New SortedDictionary(Of String, GDta.GPartnerContract)

        ' Seconds are fixed to "00", so two runs within the same minute write to the same folder
        ' and log file.
        filePath = GBasicGBGlobal_definst.GB.GPath & "\History\Guidta\Pub_" & Now.ToString("yyyyMMddHHmm") & "00\log.txt"
        Dim m_traceFile As New GBasic.GLogFile
        m_traceFile.Init(filePath)

        ' Cat arrives as "pubcat=C1;C2". Without an "=" after the first character, the list stays
        ' empty and only "Aucun catalogue" is logged.
        If Cat.IndexOf("="c) > 0 Then
            Cat = Cat.Substring(Cat.IndexOf("="c) + 1)
            Dim catList As String() = Cat.Split(";"c)

            If catList.Length > 0 Then
                Dim contractlink As GPartnerContract
                Dim webContract As GContract
                For Each ContractString As String In catList
                    webContract = New GContract
                    If webContract.Find(UI.Company.Code, New GBasic.GBString(ContractString)) Then
                        For Each contractlink In webContract.GetPartnerContracts
                            Dim strKey As String = contractlink.Partner_CompanyCode.Value & "-" & contractlink.Partner_Code.Value & "-" & contractlink.Contract_CompanyCode.Value & "-" & contractlink.Contract_Code.Value
                            If Not CatalogList.ContainsKey(strKey) Then
                                CatalogList.Add(strKey, contractlink)
                            End If
                        Next
                    End If
                Next
            End If
        End If

        Dim currentPartnerCode As String = String.Empty
        Dim CurrentPartner As GDta.GPartner = Nothing
        Dim attachmentList As New List(Of String)
        If CatalogList.Count > 0 Then
            publisher = GDta.GPublisherBase.CreateDTAPublisher(DTAVersion, DTAConfig)

            For Each currentCatalog As GDta.GPartnerContract In CatalogList.Values
                ' A catalog whose favourite domain fails TestDomain is skipped with a log line.
                ' The skip does not set AnyFailed.
                If currentCatalog.FavouriteDomain > 0 Then
                    Dim ErrMess As String = String.Empty
                    If TestDomain(currentCatalog.FavouriteDomain, currentCatalog.Contract_Code.Value, ErrMess) < 0 Then
                        m_traceFile.Log("Le catalogue " & currentCatalog.Contract_Code.Value & " n'est pas sur le bon domaine", True, True)
                        Continue For
                    End If
                End If

                ' A new partner is detected by partner code only. When it is found, its log maker
                ' and table header are started and its file path becomes an attachment. When it is
                ' not, CurrentPartner is Nothing, so its catalogs are skipped until the code
                ' changes.
                If currentPartnerCode <> currentCatalog.Partner_Code.Value Then

                    CurrentPartner = New GDta.GPartner

                    currentPartnerCode = currentCatalog.Partner_Code.Value
                    If CurrentPartner.Find(currentCatalog.Partner_CompanyCode, currentCatalog.Partner_Code) Then
                        GDta.GDTAPublisher.DTAPublisher.LogMakerInit(CurrentPartner.Code.Value)
                        GDta.GDTAPublisher.DTAPublisher.AddTableHead(CurrentPartner)

                        attachmentList.Add(GDta.GDTAPublisher.DTAPublisher.GetFilePath(CurrentPartner.Code.Value))
                    Else
                        m_traceFile.Log("Le partenaire " & currentCatalog.Partner_Code.Value & " est introuvable", True, True)
                        CurrentPartner = Nothing
                    End If
                End If

                If CurrentPartner IsNot Nothing Then
                    m_traceFile.Log("Publication du catalogue " & currentCatalog.Contract_Code.Value & " pour le partenaire " & currentCatalog.Partner_Code.Value, True, True)

                    GDta.GDTAPublisher.DTAPublisher.AddContractLine(currentCatalog)
                    GDta.GDTAPublisher.DTAPublisher.AddLine(GUIGUIGlobal_definst.GU.Translator.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.ECatalogNotFound))
                    ' Ret is overwritten for each catalog and any failure is kept in AnyFailed,
                    ' so the function returns False if a catalog failed or none was published.
                    Ret = publisher.Publish(CurrentPartner.CashDeskCode.Value, currentCatalog)
                    ' The result is written to the partner's file; on failure the details of
                    ' GB.Error go to both that file and the trace log.
                    GDta.GDTAPublisher.DTAPublisher.AddLineResult(Ret)

                    If (Ret) Then
                        m_traceFile.Log("La publication a réussie", True, True)
                    Else
                        m_traceFile.Log("La publication a échouée", True, True)
                        AnyFailed = True
                        GDta.GDTAPublisher.DTAPublisher.AddErrorLine(GBasicGBGlobal_definst.GB.Error)
                        m_traceFile.Log(GBasicGBGlobal_definst.GB.Error.message.Message, True, True)
                    End If
                End If
            Next
        Else
            m_traceFile.Log("Aucun catalogue n'est a publier", True, True)
        End If

        ' Partner file paths are joined with ";", for example two partners give "path1;path2". The
        ' result stays empty when no partner was found.
        attachments = String.Empty
        For Each Att As String In attachmentList
            If Not String.IsNullOrEmpty(attachments) Then
                attachments &= ";"
            End If

            attachments &= Att
        Next

        m_traceFile.CloseLog()

        Return Ret AndAlso Not AnyFailed
    End Function


    ''' <summary>
    ''' Mail setup errors are appended to the log at logPath. The attachment is the log itself
    ''' unless attachment paths are given. The log text is added to the body only in that case:
    ''' publication puts the text in the body, while generation attaches the log with the title
    ''' alone as body.
    ''' </summary>
    Private Function InitMailParam(ByVal AllIsOK As Boolean, ByVal logPath As String, ByVal Title As String, ByVal AttachmentPath As String) As MSMailParam
        Dim mLogFile As New GLogFile

        mLogFile.Init(logPath)

        Dim MMailPar As New MSMailParam

        If String.IsNullOrEmpty(AttachmentPath) Then
            MMailPar.MSMail_AttachmentName = logPath
        Else
            MMailPar.MSMail_AttachmentName = AttachmentPath
        End If

        MMailPar.MSMail_DeliveryNotification = False

        MMailPar.MSMail_From = UI.Company.Mail.Value
        If String.IsNullOrEmpty(MMailPar.MSMail_From) Then
            mLogFile.Log(MMessage.FindMessage(20, Elabel.ERRNoSender), True, True)
            mLogFile.CloseLog()
            Return Nothing
        End If

        Dim txt As String = String.Empty
        ' A failed read of the log leaves the body with the title only.
        If (Not String.IsNullOrEmpty(AttachmentPath)) AndAlso Not mLogFile.GetText(txt) Then txt = String.Empty

        MMailPar.MSMail_Message = Title & ControlChars.NewLine & txt   'synthese arrivant de l'application

        MMailPar.MSMail_Password = UI.Company.MailServerPwd.Value
        MMailPar.MSMail_Port = UI.Company.MailServerPort
        MMailPar.MSMail_Server = UI.Company.MailServerName.Value
        If String.IsNullOrEmpty(MMailPar.MSMail_Server) Then
            mLogFile.Log(MMessage.FindMessage(20, Elabel.ERRNoServer), True, True)
            mLogFile.CloseLog()
            Return Nothing
        End If

        MMailPar.MSMail_SSL = UI.Company.MailSSL.Value

        MMailPar.MSMail_Subject = Title
        MMailPar.MSMail_ToList = GetMailToList(AllIsOK)

        If String.IsNullOrEmpty(MMailPar.MSMail_ToList) Then
            mLogFile.Log(MMessage.FindMessage(20, Elabel.ERRNoReceiver), True, True)
            mLogFile.CloseLog()
            Return Nothing
        End If

        MMailPar.MSMail_User = UI.Company.MailServerLogin.Value

        mLogFile.CloseLog()

        Return MMailPar
    End Function

    ''' <summary>
    ''' Recipients are the company's cashiers registered for the OK alert when all went well and for
    ''' the KO alert otherwise, joined with ";". The result is empty when none is registered.
    ''' </summary>
    Private Function GetMailToList(ByVal AllIsOk As Boolean) As String
        Dim Ret As String = String.Empty
        Dim advert As GData.GCashier.EMailAdvertType
        If AllIsOk Then
            advert = GData.GCashier.EMailAdvertType.EMAT_OK
        Else
            advert = GData.GCashier.EMailAdvertType.EMAT_KO
        End If

        Dim cashiers As List(Of GData.GCashier) = GDataGDGlobal_definst.GD.GetCashiersWithDTAMailAlert(UI.Company.Code, advert)
        If cashiers Is Nothing OrElse cashiers.Count = 0 Then Return Ret

        Dim first As Boolean = True
        For Each c As GData.GCashier In cashiers
            If Not first Then Ret &= ";"
            Ret &= c.Mail.Value
            first = False
        Next

        Return Ret
    End Function

    ''' <summary>
    ''' The lock file is GPath\History\Guidta\SaleGenerator.txt, holding the key returned by
    ''' GB.GetLockKey.
    ''' </summary>
    Const LOCKDIRECTORY As String = "\History\Guidta\"
    Const LOCKFILENAME As String = "SaleGenerator.txt"

    ''' <summary>
    ''' Creates the folder if needed and overwrites the lock file with this instance's lock key.
    ''' </summary>
    Public Sub LockSaleGenerator()
        If Not System.IO.Directory.Exists(GBasicGBGlobal_definst.GB.GPath & LOCKDIRECTORY) Then System.IO.Directory.CreateDirectory(GBasicGBGlobal_definst.GB.GPath & LOCKDIRECTORY)

        Dim stLockPath As String = GBasicGBGlobal_definst.GB.GPath & "\History\Guidta\" & LOCKFILENAME
        Dim sw As New IO.StreamWriter(stLockPath)
        sw.Write(GBasicGBGlobal_definst.GB.GetLockKey())
        sw.Flush()
        sw.Close()
        sw.Dispose()
    End Sub

    ''' <summary>
    ''' Removes the lock file if present; a missing file is not an error.
    ''' </summary>
    Public Sub UnlockSaleGenerator()
        Dim stLockPath As String = GBasicGBGlobal_definst.GB.GPath & "\History\Guidta\" & LOCKFILENAME

        If IO.File.Exists(stLockPath) Then IO.File.Delete(stLockPath)
    End Sub

    ''' <summary>
    ''' No lock file returns True. A file holding this instance's own key is treated as stale,
    ''' deleted, and returns True. Any other key returns False. An I/O error shows its message and
    ''' returns False.
    ''' </summary>
    Public Function TestSaleGeneration() As Boolean
        Dim stLockPath As String = GBasicGBGlobal_definst.GB.GPath & "\History\Guidta\" & LOCKFILENAME
        Try
            If IO.File.Exists(stLockPath) Then
                Dim sr As New IO.StreamReader(stLockPath)
                Dim st As String = sr.ReadToEnd()
                sr.Close()
                sr.Dispose()
                If st = GBasicGBGlobal_definst.GB.GetLockKey() Then
                    IO.File.Delete(stLockPath)
                    Return True
                Else
                    Return False
                End If
            Else
                Return True
            End If
        Catch ex As Exception
            GErrorMessage.DisplaySingleMessage(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns 0 when the publication domain matches the company's domain. It returns -1 when
    ''' PubDomain is unknown. It returns -2 on a mismatch, with both labels in stErr, -3 when no
    ''' current domain is available, and -10 when the current domain cannot be found.
    ''' </summary>
    Public Function TestDomain(ByVal PubDomain As Integer, ByVal CatalogCode As String, ByRef stErr As String) As Integer
        Dim WebDomain As New GSDControl.GACSkiDomain
        If Not WebDomain.FindByCompanyID(PubDomain) Then Return -1

        Dim CurrentDomain As String = String.Empty

        ' In multi-activity mode a match is sought among all emitting domain IDs. CurrentDomain
        ' then stays empty, so no match ends with -3.
        If GSDControl.GACSkiPool.MultiActivity(UI.Company.Code.Value) Then
            Dim DomainIDList As Short() = GSDControl.GACSkiPool.GetAllEmitDomain(UI.Company.Code.Value)

            For Each DomainID As Short In DomainIDList
                If WebDomain.SDDomainCode = DomainID Then Return 0
            Next
        Else
            ' Otherwise the contractor id is compared as text: PubDomain 12 matches only "12".
            CurrentDomain = GSDControl.GAccessControl.CurrentAccessControl.GetDTAContractorId(UI.Company.Code.Value)
            If CurrentDomain = PubDomain.ToString() Then Return 0
        End If

        Dim CurrentSkiDomain As New GACSkiDomain
        If Not String.IsNullOrEmpty(CurrentDomain) Then
            If Not CurrentSkiDomain.FindByCompanyID(CType(CurrentDomain, Integer)) Then Return -10
            stErr = " (" & WebDomain.SDLabel & " / " & CurrentSkiDomain.SDLabel & ")"
            Return -2
        Else
            Return -3
        End If
    End Function

End Module

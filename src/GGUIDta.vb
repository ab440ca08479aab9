' Holds the shared session state of a program and prepares its subsystems before use. The
' constructor creates the message, help, cashier and company objects. After that, one of the two
' start-up paths is called: InitForMonitoring builds a reduced set of globals from web services,
' and Init builds the full set from local configuration. Both set the shared *_definst globals and
' chain initialisation steps through LRet, so the first failure skips the later steps. The title
' helpers then read object type names from the initialised message database.
Imports System.IO
Imports System.Windows.Forms

Public Class GGUIDTA
  
  Public Company As GData.GCompany
  Public Cashier As GData.GCashier
  ''' <summary>
  ''' Filled by Init from the Parameters/Picture setting. It is set to an empty string when that
  ''' setting cannot be read.
  ''' </summary>
  Public PictureName As String
  ''' <summary>
  ''' Holds the setting value at first, then the full path built under G7Path.
  ''' </summary>
  Public MDataBaseName As String
  

  Public Enum RunningModeEnum
    Configuration = 0
    SalesAutoIntegration = 1
    Monitoring = 2
    PublicationAuto = 3
  End Enum

  ''' <summary>
  ''' Starts in Configuration, and nothing in this class changes it.
  ''' </summary>
  Public RunningMode As RunningModeEnum = RunningModeEnum.Configuration

  Public Const DEFAULT_DTA_VERSION As String = "9"

  ''' <summary>
  ''' MMessage and MHelp must exist before either start-up path runs, because both paths call
  ''' MMessage.Init.
  ''' </summary>
  Public Sub New()
    MMessage = New GBasic.GMMessage()
    MHelp = New GBasic.GMHelp()
    Cashier = New GData.GCashier()
    Company = New GData.GCompany()
  End Sub

  ''' <summary>
  ''' Initialises only the basic, UI and application globals, plus the DTA layer for the given data
  ''' source, and reads no INI file. Both message databases are expected under G7Path\Message.
  ''' </summary>
  Public Function InitForMonitoring(ByVal dsn As String) As Boolean
    Dim LRet As Boolean
    Dim errObj As GBasic.GError

    GBasicGBGlobal_definst = New GBasic.GBGlobal
    GUIGUIGlobal_definst = New GUI.GUIGlobal
    GGPLApplication_definst = New GPLApplication.GGPLApplication()

    LRet = GBasicGBGlobal_definst.GB.InitFromWebService()
    
    If LRet Then LRet = GUIGUIGlobal_definst.GU.Init()

    If LRet Then LRet = MMessage.Init(Path.Combine(Path.Combine(GBasicGBGlobal_definst.GB.G7Path, "Message"), "GMGUIDTA.mdb"))

    If LRet Then
      LRet = GDta.GGDta.InitFromWebService(dsn)
      errObj = GBasicGBGlobal_definst.GB.Error
      ' When DTA init failed and left no error text, this records a generic message and keeps the
      ' other error details.
      If Not LRet AndAlso String.IsNullOrEmpty(errObj.message.Message) Then
        GBasicGBGlobal_definst.GB.Error.InitWithString("Init DTA failed", GBasic.GDeclaration.EErrorLevel.ELError, errObj.Class, errObj.Method, errObj.Info, errObj.System, errObj.ErrNumber, errObj.MoreDetails)
      End If
      errObj = Nothing
    End If

    ' DTA's own message database is opened only after GGDta has initialised successfully.
    If LRet Then LRet = GDta.GGDta.MMessage.Init(Path.Combine(Path.Combine(GBasicGBGlobal_definst.GB.G7Path, "Message"), "GMGDTA.mdb"))

    Return LRet
  End Function

  Public Function Init(Optional ByVal RunInteractive As Boolean = True) As Boolean
    Dim LRet As Boolean
    Dim LHelpFile As String = ""

    GBasicGBGlobal_definst = New GBasic.GBGlobal
    Config = New GBasic.GConfig()
    GDataGDGlobal_definst = New GData.GDGlobal()
    GDeviceGDevGlobal_definst = New GDevice.GDevGlobal()
    GUIGUIGlobal_definst = New GUI.GUIGlobal()
    GSafeGSGlobal_definst = New GSafe.GSGlobal()
    GSDControlGSDGlobal_definst = New GSDControl.GSDGlobal()
    GGPLApplication_definst = New GPLApplication.GGPLApplication()
    MyGGCardSystem = New GGCardSystem.GCSGlobal()

    ' The application layer must initialise before the UI global and before the splash screen.
    LRet = GGPLApplication_definst.Init()
    If LRet Then LRet = GUIGUIGlobal_definst.GU.Init()

    ' The splash is shown even if the earlier steps failed. It is closed at the end of the
    ' interactive block whether or not start-up succeeded.
    If RunInteractive Then
      GUIGUIGlobal_definst.GU.ShowSplash(GPLApplication.ApplicationEnum.TicketOfficeManager)
    End If


    If LRet Then LRet = GBasicGBGlobal_definst.GB.Init(True)
    If LRet Then LRet = GDta.GGDta.Init()
    If LRet Then LRet = GdtaSale.GGDtaSale.Init()
    If LRet Then LRet = GDataGDGlobal_definst.GD.Init()
    If LRet Then LRet = GSDControlGSDGlobal_definst.GGSDC.Init()
    If LRet Then LRet = GDeviceGDevGlobal_definst.GDev.Init()
    If LRet Then LRet = MyGGCardSystem.GGCS.Init()

    If LRet Then
      ' The return value of Config.Init is not checked. A missing INI file only shows up when the
      ' ReadString calls below fail.
      Config.Init(GBasicGBGlobal_definst.GB.GPath & "\INI\GUIDTA.ini")
    End If

    If LRet Then
      LRet = Config.ReadString("Database", "Message", "", MDataBaseName, False)
      ' The path is built even when the read failed. For example, G7Path "C:\G7" and the value
      ' "Msg\GM.mdb" give "C:\G7\Msg\GM.mdb".
      MDataBaseName = GBasicGBGlobal_definst.GB.G7Path & "\" & MDataBaseName
      If LRet Then LRet = MMessage.Init(MDataBaseName)
      If Not LRet Then
        GBasicGBGlobal_definst.GB.ErrorInitMessage(GBasic.GGBasic.MessageForInit(GBasic.GGBasic.EInitMessages.IModule) & " GUIDTA", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod().Name, "")
      End If
    End If

    If LRet Then
      ' If VersionDTA/Version is absent, DTAVersion falls back to DEFAULT_DTA_VERSION "9". Only
      ' CreatePublisher's result decides LRet here.
      LRet = Config.ReadString("VersionDTA", "Version", DEFAULT_DTA_VERSION, DTAVersion, False)
      LRet = GDta.GGDta.CreatePublisher(DTAVersion)
    End If

    If RunInteractive Then
      If LRet Then
        LRet = Config.ReadString("Parameters", "Picture", "", PictureName, False)
        ' A missing picture setting is tolerated. It clears the name and keeps start-up going.
        If Not (LRet) Then
          PictureName = ""
          LRet = True
        End If
      End If

      If LRet Then
        Config.ReadString("Help", "HelpFile", "", LHelpFile, False)
        ' Without a HelpFile entry, MHelp.FileName keeps whatever value it already had.
        If LHelpFile <> "" Then
          MHelp.FileName = GBasicGBGlobal_definst.GB.GHelpPath & "\" & LHelpFile
        End If
      End If
      GUIGUIGlobal_definst.GU.UnloadSplash()
    End If

    Return LRet
  End Function

  ''' <summary>
  ''' Builds "&lt;type name&gt; - &lt;code&gt;". When the code is empty, the translated FndName
  ''' message takes its place.
  ''' </summary>
  Friend Function GetFormTitle(ByVal ObjectType As GDeclaration.EObjectType, ByVal ObjectCode As String) As String
    Dim LRet As String

    LRet = GetSingleObjectTypeName(ObjectType) & " - "
    If ObjectCode = "" Then
      LRet = LRet & GUIGUIGlobal_definst.GU.Translator.GetCleanMessage(GUIGUIGlobal_definst.GU.Translator.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.FndName))
    Else
      LRet = LRet & ObjectCode
    End If

    Return LRet

  End Function

  Friend Function GetFormListTitle(ByVal ObjectType As GDeclaration.EObjectType) As String
    ' Builds, for example, "<plural type name> - <name of EList>".
    Return GetPluralObjectTypeName(ObjectType) & " - " & GetSingleObjectTypeName(GDeclaration.EObjectType.EList)
  End Function

  Friend Function GetSingleObjectTypeName(ByVal ObjectType As GDeclaration.EObjectType) As String
    ' Looks up the message in group 11 using the enum's numeric value. The plural form below uses
    ' group 19 with the same value.
    Return MMessage.FindMessage(11, CShort(ObjectType))
  End Function

  Friend Function GetPluralObjectTypeName(ByVal ObjectType As GDeclaration.EObjectType) As String
    Return MMessage.FindMessage(19, CShort(ObjectType))
  End Function
End Class

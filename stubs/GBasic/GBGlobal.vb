' Stand-in for the GBasic library's global object (not the real library): the paths under the home
' folder, the language, the shared error, the season and lock key, and a dongle check that finds none.
Imports System.IO

Namespace GBasic

    Public Class GBGlobal
        Public ReadOnly Property GB As New GGBasic
    End Class

    Public Class GGBasic

        Public Enum EInitMessages
            IModule = 1
        End Enum

        ' The opening words of a start-up error: "<words> <module name>".
        Public Shared Function MessageForInit(ByVal kind As EInitMessages) As String
            Select Case kind
                Case EInitMessages.IModule
                    Return "Initialisation failed for module"
                Case Else
                    Return "Initialisation failed:"
            End Select
        End Function

        Public Property GPath As String = ""
        Public Property G7Path As String = ""
        Public Property GHelpPath As String = ""
        Public Property GLocalPath As String = ""
        ' Two-letter code of the user-interface language, e.g. "EN" or "FR".
        Public Property Language As String = "EN"
        Public ReadOnly Property Dongle As New GDongle

        Public ReadOnly Property [Error] As GError
            Get
                Return GError.Current
            End Get
        End Property

        Private mShowInitErrors As Boolean

        ' Every path lies under the home folder; [Parameters] Language of the home INI gives the language.
        ' With showError, start-up errors (this one's and ErrorInitMessage's) are also shown to the user.
        Public Function Init(ByVal showError As Boolean) As Boolean
            Dim home As String = GHome.Folder
            mShowInitErrors = showError
            If String.IsNullOrEmpty(home) OrElse Not Directory.Exists(home) Then
                ErrorInitMessage("Home folder not found (environment variable GUIDTA_HOME): " & home, "GGBasic", "Init", "")
                Return False
            End If
            home = home.TrimEnd("\"c, "/"c)
            GPath = home
            G7Path = home
            GLocalPath = home
            GHelpPath = home & "\Help"
            Dim ini As New GConfig
            Dim lang As String = ""
            ini.Init(GPath & "\INI\GUIDTA.ini")
            ini.ReadString("Parameters", "Language", "EN", lang, False)
            Language = lang.ToUpperInvariant()
            Return True
        End Function

        ' Monitoring takes its settings from the same home folder as the configuration mode.
        Public Function InitFromWebService() As Boolean
            Return Init(False)
        End Function

        ' Records a start-up failure in the shared error, the error left before it as its details, and
        ' shows both when Init was asked to.
        Public Sub ErrorInitMessage(ByVal text As String, ByVal className As String, ByVal method As String, ByVal info As String)
            Dim cause As String = GError.Current.message.Message
            GError.Current.InitWithString(text, GDeclaration.EErrorLevel.ELError, className, method, info, "", 0, cause)
            If mShowInitErrors Then MsgBox(text & If(cause <> "", Environment.NewLine & cause, ""), MsgBoxStyle.Critical)
        End Sub

        ' Same text on every run from this machine and user.
        Public Function GetLockKey() As String
            Return Environment.MachineName & "\" & Environment.UserName
        End Function

        ' The season flagged active in the Season table (Small.sql) whose dates hold today.
        Public ReadOnly Property IsSeasonCurrent As Boolean
            Get
                Return CInt(GData.GDatabase.Scalar("SELECT COUNT(*) FROM Season WHERE Active=1 AND StartDate<=@p0 AND EndDate>=@p0", Today.ToString("yyyy-MM-dd"))) > 0
            End Get
        End Property

        Public ReadOnly Property ActiveSeasonLabel As String
            Get
                Dim label As Object = GData.GDatabase.Scalar("SELECT Label FROM Season WHERE Active=1")
                Return If(label Is Nothing OrElse IsDBNull(label), "", CStr(label))
            End Get
        End Property
    End Class

    ' The names the start-up code reads (GGUIDTA.InitForMonitoring) for the lead's ClassName and Number.
    Partial Public Class GError
        Public ReadOnly Property [Class] As String
            Get
                Return ClassName
            End Get
        End Property

        Public ReadOnly Property ErrNumber As Integer
            Get
                Return Number
            End Get
        End Property
    End Class

    ' The licence dongle: none is ever present on this machine.
    Public Class GDongle
        Public Function CheckDongleMsgBox(ByVal companyCode As String, ByVal silent As Boolean, ByVal application As Integer) As Boolean
            GError.Current.InitWithString("No licence dongle found for company " & companyCode, GDeclaration.EErrorLevel.EError, "GDongle", "CheckDongleMsgBox")
            If Not silent Then MsgBox(GError.Current.message.Message, MsgBoxStyle.Exclamation)
            Return False
        End Function
    End Class

End Namespace

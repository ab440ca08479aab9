Imports System.IO
Imports System.Reflection

' The program's state is process-wide (GGlobal), so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The program started as in Configuration mode, on a home prepared by stubs/make-home.sh.
Public Class TestHome
    Public Shared ReadOnly Folder As String = Prepare()

    Private Shared Function Prepare() As String
        Dim repo As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
        Dim home As String = Path.Combine(Path.GetTempPath(), "guidta-test-" & Process.GetCurrentProcess().Id)
        Process.Start(New ProcessStartInfo("bash", """" & Path.Combine(repo, "stubs", "make-home.sh") & """ """ & home & """") With {.UseShellExecute = False}).WaitForExit()
        Environment.SetEnvironmentVariable("GUIDTA_HOME", home)
        GUIDta.GGlobal.UI = New GUIDta.GGUIDTA
        GUIDta.GGlobal.UI.RunningMode = GUIDta.GGUIDTA.RunningModeEnum.Configuration
        If Not GUIDta.GGlobal.UI.Init(False) Then Throw New InvalidOperationException(GBasic.GError.Current.ToString())
        Return home
    End Function

    ' The login that frmConnect makes (tested in StartTests), then the company's DTA config as main reads it.
    Public Shared Sub LoginAs(ByVal company As String, ByVal user As String, ByVal password As String)
        Dim unused As String = Folder
        Dim UI As GUIDta.GGUIDTA = GUIDta.GGlobal.UI
        UI.Company.Code.Value = company
        UI.Cashier.Code.Value = user
        If Not (GUIDta.GGlobal.GDataGDGlobal_definst.GD.FindCompany(UI.Company.Code, UI.Company) AndAlso
                GUIDta.GGlobal.GDataGDGlobal_definst.GD.Connect(UI.Company.Code, UI.Cashier.Code, New GBasic.GBString(password), True, UI.Cashier, New GData.GCashDesk)) Then
            Throw New InvalidOperationException(GBasic.GError.Current.ToString())
        End If
        GDta.GGDta.GetConfig(UI.Company.Code, GUIDta.GGlobal.DTAConfig)
    End Sub

    ' Puts first on PATH an xdg-open that notes each file it is asked to open in the record file (and
    ' fails, as the real one, on a missing file); returns the PATH to put back.
    Public Shared Function FakeViewer(ByVal record As String) As String
        Dim bin As String = Path.Combine(Folder, "bin")
        Directory.CreateDirectory(bin)
        File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "[ -f ""$1"" ] || exit 2" & vbLf & "echo ""$1"" >> """ & record & """" & vbLf)
        Process.Start("chmod", "+x """ & Path.Combine(bin, "xdg-open") & """").WaitForExit()
        Dim searchPath As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", bin & ":" & searchPath)
        Return searchPath
    End Function

    ' Runs the action with new company and cashier objects and puts back the logged-in ones and the DTA
    ' config; with a code, the company is that one (read from the database when it is there).
    Public Shared Sub AsCompany(ByVal action As Action, Optional ByVal code As String = Nothing)
        Dim company As GData.GCompany = GUIDta.GGlobal.UI.Company, cashier As GData.GCashier = GUIDta.GGlobal.UI.Cashier, config As GDta.GConfig = GUIDta.GGlobal.DTAConfig
        GUIDta.GGlobal.UI.Company = New GData.GCompany
        GUIDta.GGlobal.UI.Cashier = New GData.GCashier
        Try
            If code IsNot Nothing Then
                GUIDta.GGlobal.UI.Company.Code.Value = code
                GUIDta.GGlobal.GDataGDGlobal_definst.GD.FindCompany(New GBasic.GBString(code), GUIDta.GGlobal.UI.Company)
            End If
            action()
        Finally
            GUIDta.GGlobal.UI.Company = company
            GUIDta.GGlobal.UI.Cashier = cashier
            GUIDta.GGlobal.DTAConfig = config
        End Try
    End Sub

    ' The automatic run of the command line (company first), as the program's start makes it.
    Public Shared Sub RunAuto(ByVal commandLine As String)
        AsCompany(Sub() GetType(GUIDta.GGlobal).GetMethod("RunAuto", BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, New Object() {New ObjectModel.ReadOnlyCollection(Of String)(commandLine.Split(" "c))}))
    End Sub

    Public Shared Function Invoke(ByVal target As Object, ByVal method As String, ByVal ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(target, args)
    End Function

    ' Runs the action; each modal window it opens is handed once to onWindow, which may fill it and
    ' gives the answer (None: the window closes itself). Returns the windows' texts (Mono's message
    ' box draws its text itself, so it is read from its field).
    Public Shared Function AnswerDialogs(ByVal action As Action, ByVal onWindow As Func(Of Form, DialogResult)) As List(Of String)
        Dim texts As New List(Of String)
        Dim seen As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso Not seen.Contains(f)).ToList()
                                       seen.Add(box)
                                       Dim field As FieldInfo = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                       texts.Add(If(field Is Nothing, box.Text, CStr(field.GetValue(box))))
                                       Dim result As DialogResult = onWindow(box)
                                       If result <> DialogResult.None Then box.DialogResult = result
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
        End Try
        Return texts
    End Function

    Public Shared Function AnswerDialogs(ByVal action As Action, Optional ByVal answer As DialogResult = DialogResult.OK) As List(Of String)
        Return AnswerDialogs(action, Function(f) answer)
    End Function
End Class

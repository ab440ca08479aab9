' Stand-in for the GUI library's global object and its helpers (not the real library): catalogue
' loading, splash, about box, delete list, print list, field checks, picture chooser, report mail.
Imports System.IO

Namespace GUI

    Public Class GUIGlobal
        Public GU As New GGUI
    End Class

    Public Class GGUI

        ' Modes of the programs of the suite.
        Public Enum RunningModeEnum
            Configuration = 0
            SalesAutoIntegration = 1
            Monitoring = 2
            PublicationAuto = 3
        End Enum

        ' Text of an empty "##:##" time mask (the mask stand-in, GXMask.GMask, shows no prompts).
        Public ReadOnly NOHOURMIN As String = ""

        Public ReadOnly Translator As New GTranslator

        Private Splash As Form

        ' Loads the GUI catalogue (Message\GMGUI.txt under the home folder).
        Public Function Init() As Boolean
            GBoxOwners.Watch()
            Return GTranslator.Load(GBasic.GHome.PathOf("Message", "GMGUI.txt"))
        End Function

        Friend Shared Function ApplicationTitle(ByVal application As GPLApplication.ApplicationEnum) As String
            Dim applications As New GPLApplication.GGPLApplication
            applications.Init()
            Return applications.GetApplicationTitle(application)
        End Function

        Private Shared Function ApplicationVersion() As String
            Dim exe As Reflection.Assembly = Reflection.Assembly.GetEntryAssembly()
            If exe Is Nothing Then exe = Reflection.Assembly.GetExecutingAssembly()
            Return exe.GetName().Version.ToString()
        End Function

        ' A small borderless window with the application's title while the program starts.
        Public Sub ShowSplash(ByVal application As GPLApplication.ApplicationEnum)
            Splash = New Form
            Splash.Name = "GSplash"
            Splash.FormBorderStyle = FormBorderStyle.None
            Splash.StartPosition = FormStartPosition.CenterScreen
            Splash.ShowInTaskbar = False
            Splash.ClientSize = New Size(360, 120)
            Splash.BackColor = Color.White
            Dim lbl As New Label
            lbl.Dock = DockStyle.Fill
            lbl.TextAlign = ContentAlignment.MiddleCenter
            lbl.Font = New Font(lbl.Font.FontFamily, 12, FontStyle.Bold)
            lbl.Text = ApplicationTitle(application) & ControlChars.NewLine & GTranslator.Text(GTranslator.GROUP_FORM, 11)
            Splash.Controls.Add(lbl)
            Splash.Show()
            Splash.Refresh()
        End Sub

        Public Sub UnloadSplash()
            If Splash IsNot Nothing Then
                Splash.Close()
                Splash.Dispose()
                Splash = Nothing
            End If
        End Sub

        ' A modal box with the application's title and version.
        Public Sub ShowAbout(ByVal application As GPLApplication.ApplicationEnum)
            Using about As New Form
                about.Name = "GAbout"
                about.FormBorderStyle = FormBorderStyle.FixedDialog
                about.StartPosition = FormStartPosition.CenterParent
                about.MaximizeBox = False
                about.MinimizeBox = False
                about.ShowInTaskbar = False
                about.ClientSize = New Size(340, 130)
                Dim title As String = ApplicationTitle(application)
                about.Text = GTranslator.Text(GTranslator.GROUP_FORM, 9) & " " & title
                Dim lbl As New Label
                lbl.SetBounds(12, 12, 316, 70)
                lbl.TextAlign = ContentAlignment.MiddleCenter
                lbl.Text = title & ControlChars.NewLine & GTranslator.Text(GTranslator.GROUP_FORM, 10) & " " & ApplicationVersion()
                Dim cmdOK As New Button
                cmdOK.Name = "cmdOK"
                cmdOK.SetBounds(128, 92, 85, 26)
                cmdOK.Text = GTranslator.Text(GTranslator.GROUP_GLOBAL, GDeclaration.EGGUIDglobalMessages.EcmdOK)
                cmdOK.DialogResult = DialogResult.OK
                about.Controls.AddRange(New Control() {lbl, cmdOK})
                about.AcceptButton = cmdOK
                about.CancelButton = cmdOK
                about.ShowDialog()
            End Using
        End Sub

        ' Shows the objects that the delete reaches; OK (only when allowed) means delete.
        Public Function ShowDeleteList(ByVal deleteList As GDeleteList, ByVal objects As Microsoft.VisualBasic.Collection) As DialogResult
            Return deleteList.ShowList(objects)
        End Function

        ' A modal choice among the reports named by the items (their text); code gets the index of
        ' the chosen one ("" when cancelled), and destination the output chosen when asked.
        Public Sub ShowPrintList(ByVal items As IEnumerable, ByRef destination As GReportViewer.DestinationEnum, ByRef code As String, ByVal askDestination As Boolean, ByVal title As String)
            code = ""
            Using list As New Form
                list.Name = "GPrintList"
                list.FormBorderStyle = FormBorderStyle.FixedDialog
                list.StartPosition = FormStartPosition.CenterParent
                list.MaximizeBox = False
                list.MinimizeBox = False
                list.ShowInTaskbar = False
                list.ClientSize = New Size(360, 250)
                list.Text = If(title <> "", title, GTranslator.Text(GTranslator.GROUP_FORM, 6))

                Dim lstReports As New ListBox
                lstReports.Name = "lstReports"
                lstReports.SetBounds(12, 12, 336, 150)
                For Each item As Object In items
                    lstReports.Items.Add(item.ToString())
                Next
                If lstReports.Items.Count > 0 Then lstReports.SelectedIndex = 0

                Dim optScreen As New RadioButton
                optScreen.Name = "optScreen"
                optScreen.SetBounds(12, 170, 160, 22)
                optScreen.Text = GTranslator.Text(GTranslator.GROUP_FORM, 7)
                optScreen.Checked = True
                optScreen.Visible = askDestination
                Dim optPrinter As New RadioButton
                optPrinter.Name = "optPrinter"
                optPrinter.SetBounds(180, 170, 160, 22)
                optPrinter.Text = GTranslator.Text(GTranslator.GROUP_FORM, 8)
                optPrinter.Visible = askDestination

                Dim cmdOK As New Button
                cmdOK.Name = "cmdOK"
                cmdOK.SetBounds(168, 212, 85, 26)
                cmdOK.Text = GTranslator.Text(GTranslator.GROUP_GLOBAL, GDeclaration.EGGUIDglobalMessages.EcmdOK)
                cmdOK.DialogResult = DialogResult.OK
                Dim cmdCancel As New Button
                cmdCancel.Name = "cmdCancel"
                cmdCancel.SetBounds(263, 212, 85, 26)
                cmdCancel.Text = GTranslator.Text(GTranslator.GROUP_GLOBAL, GDeclaration.EGGUIDglobalMessages.EcmdCancel)
                cmdCancel.DialogResult = DialogResult.Cancel
                AddHandler lstReports.DoubleClick, Sub() list.DialogResult = DialogResult.OK

                list.Controls.AddRange(New Control() {lstReports, optScreen, optPrinter, cmdOK, cmdCancel})
                list.AcceptButton = cmdOK
                list.CancelButton = cmdCancel

                If list.ShowDialog() = DialogResult.OK AndAlso lstReports.SelectedIndex >= 0 Then
                    code = CStr(lstReports.SelectedIndex)
                    destination = If(optPrinter.Checked, GReportViewer.DestinationEnum.EPrinter, GReportViewer.DestinationEnum.EScreen)
                End If
            End Using
        End Sub

        ' Gives the condition back; the label of a wrong field turns red.
        Public Function IsFieldValid(ByVal condition As Boolean, ByVal lbl As Label) As Boolean
            lbl.ForeColor = If(condition, SystemColors.ControlText, Color.Red)
            Return condition
        End Function

        ' True when the text is a time "HH:MM" (00:00 to 23:59) not before the minimum.
        Public Function IsTimeFieldValid(ByVal text As String, ByVal min As String) As Boolean
            Dim time As Integer
            Dim minimum As Integer
            Return MinutesOf(text, time) AndAlso MinutesOf(min, minimum) AndAlso time >= minimum
        End Function

        Private Shared Function MinutesOf(ByVal text As String, ByRef minutes As Integer) As Boolean
            Dim parts() As String = text.Split(":"c)
            Dim h As Integer
            Dim m As Integer
            If parts.Length <> 2 OrElse parts(0).Length <> 2 OrElse parts(1).Length <> 2 Then Return False
            If Not Integer.TryParse(parts(0), Globalization.NumberStyles.None, Nothing, h) Then Return False
            If Not Integer.TryParse(parts(1), Globalization.NumberStyles.None, Nothing, m) Then Return False
            If h > 23 OrElse m > 59 Then Return False
            minutes = h * 60 + m
            Return True
        End Function

        ' Lets the user choose a picture file; the path changes only when one is chosen.
        Public Shared Sub PicBrowser(ByRef fileName As String)
            Using dlg As New OpenFileDialog
                dlg.Filter = GTranslator.Text(GTranslator.GROUP_FORM, 12) & "|*.bmp;*.jpg;*.jpeg;*.gif;*.png;*.ico|*.*|*.*"
                If fileName <> "" Then dlg.FileName = fileName
                If dlg.ShowDialog() = DialogResult.OK Then fileName = dlg.FileName
            End Using
        End Sub

        ' Sends the mail by SMTP; False (with the error set) when it could not be sent.
        Public Shared Function SendToEMail(ByVal param As MSMailParam) As Boolean
            Try
                ' Mono's MailMessage.Dispose leaves the attachments' files open: the collection closes them.
                Using mail As New Net.Mail.MailMessage, attachments As Net.Mail.AttachmentCollection = mail.Attachments
                    mail.From = New Net.Mail.MailAddress(param.MSMail_From)
                    For Each address As String In param.MSMail_ToList.Split(";"c)
                        If address.Trim() <> "" Then mail.To.Add(address.Trim())
                    Next
                    mail.Subject = param.MSMail_Subject
                    mail.SubjectEncoding = New Text.UTF8Encoding(False)
                    mail.Body = param.MSMail_Message
                    mail.BodyEncoding = New Text.UTF8Encoding(False)
                    For Each fileName As String In param.MSMail_AttachmentName.Split(";"c)
                        If fileName.Trim() <> "" Then mail.Attachments.Add(New Net.Mail.Attachment(fileName.Trim()))
                    Next
                    If param.MSMail_DeliveryNotification Then
                        mail.DeliveryNotificationOptions = Net.Mail.DeliveryNotificationOptions.OnSuccess Or Net.Mail.DeliveryNotificationOptions.OnFailure
                        mail.Headers.Add("Disposition-Notification-To", param.MSMail_From)
                    End If

                    Using client As New Net.Mail.SmtpClient(param.MSMail_Server, If(param.MSMail_Port > 0, param.MSMail_Port, 25))
                        client.EnableSsl = param.MSMail_SSL
                        If param.MSMail_User <> "" Then client.Credentials = New Net.NetworkCredential(param.MSMail_User, param.MSMail_Password)
                        client.Send(mail)
                    End Using
                End Using
                Return True
            Catch ex As Exception
                GBasic.GError.Current.InitWithString(ex.Message, GBasic.GDeclaration.EErrorLevel.EError, "GGUI", "SendToEMail", param.MSMail_Server)
                Return False
            End Try
        End Function

    End Class

End Namespace

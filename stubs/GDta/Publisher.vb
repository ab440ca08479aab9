' Stand-in for the GDta library's catalogue publisher (not the real library): the publisher object
' and its events, publication to the web-sales platform's stand-in (XML files under <home>\DTA\Platform),
' the per-partner publication report files and the catalogue reports under the home's log\DTA folder.
Imports System.IO
Imports System.Xml.Linq
Imports GBasic

Namespace GDta

    Public MustInherit Class GPublisherBase

        Public Event PublishingStep()
        Public Event PublishingMicroStep()
        Public Event AfterAllSteps()
        Public Event ErrorEvent(ByVal err As GError)
        Public Event MessageEvent(ByVal message As String)
        ' Raised first for each publication, with the number of steps that follow (> 0).
        Public Event BeforePublishing(ByVal nbStep As Long)

        Public ReadOnly Property Version As String
        Public ReadOnly Property Config As GConfig

        Protected Sub New(ByVal version As String, ByVal config As GConfig)
            Me.Version = version
            Me.Config = config
        End Sub

        Public Shared Function CreateDTAPublisher(ByVal version As String, ByVal config As GConfig) As GPublisherBase
            Return New GDTAPublisher(version, config)
        End Function

        ' Publishes the contract's catalogue and updates its LastPublishState and LastPublishDate.
        Public MustOverride Function Publish(ByVal cashDeskCode As String, ByVal partnerContract As GPartnerContract) As Boolean

        ' The web-sales platform's stand-in: a folder per partner contract under <home>\DTA\Platform
        ' holding the published catalogue.xml and contractor.xml.
        Friend Shared Function PlatformFolder(ByVal pc As GPartnerContract) As String
            Return GHome.PathOf("DTA", "Platform", Trim(pc.Partner_CompanyCode.Value) & "-" & Trim(pc.Partner_Code.Value),
                                Trim(pc.Contract_CompanyCode.Value) & "-" & Trim(pc.Contract_Code.Value))
        End Function

        Protected Sub OnBeforePublishing(ByVal nbStep As Long)
            RaiseEvent BeforePublishing(nbStep)
        End Sub

        Protected Sub OnStep(Optional ByVal micro As Boolean = False)
            If micro Then RaiseEvent PublishingMicroStep() Else RaiseEvent PublishingStep()
        End Sub

        Protected Sub OnAfterAllSteps()
            RaiseEvent AfterAllSteps()
        End Sub

        Protected Sub OnError(ByVal err As GError)
            RaiseEvent ErrorEvent(err)
        End Sub

        Protected Sub OnMessage(ByVal message As String)
            RaiseEvent MessageEvent(message)
        End Sub

    End Class

    Public Class GDTAPublisher
        Inherits GPublisherBase

        ' The shared publisher (GGDta.CreatePublisher).
        Public Shared DTAPublisher As GDTAPublisher

        Private mReportPath As String

        Public Sub New(ByVal version As String, ByVal config As GConfig)
            MyBase.New(version, config)
        End Sub

        ' Warnings of DTAConfig.PublishWarning (GMGDTA group 2).
        Private Const WarnNoPrice As Integer = 1
        Private Const WarnNoTranslation As Integer = 2
        Private Const WarnNoTicket As Integer = 4

        ' The catalogue is the link's published tickets (PublishedTicket, PublishedProperty) with the
        ' back office's ticket texts in each platform language of the company; the contractor is the
        ' partner's account (credentials, cash desk). The platform refuses a login without client id
        ' and login or with a password under 6 characters, and a ticket the back office does not know.
        Public Overrides Function Publish(ByVal cashDeskCode As String, ByVal partnerContract As GPartnerContract) As Boolean
            Dim pc As GPartnerContract = partnerContract
            Dim contractCode As String = Trim(pc.Contract_Code.Value)
            Dim warnings As Integer = If(Config Is Nothing, 0, Config.PublishWarning)
            Dim tickets As New GCollectionGPublishedTicket
            Dim ok As Boolean = False
            Try
                pc.GetAllPublishedTicket(tickets)
                OnBeforePublishing(tickets.Count + 2)
                If Trim(pc.ClientID.Value) = "" OrElse Trim(pc.Login.Value) = "" OrElse Len(Trim(pc.Password.Value)) < 6 Then
                    Throw New InvalidOperationException("The platform refused the login of client '" & pc.ClientID.Value & "' (client id, login and a password of 6 characters or more are needed).")
                End If
                OnStep()

                Dim languages As New List(Of GData.GDeclaration.EListLanguage)
                For Each row As DataRow In GData.GDatabase.GetTable("SELECT LanguageCode FROM DTASupportedLanguage WHERE CompanyCode=@p0 ORDER BY LanguageCode", pc.Contract_CompanyCode.Value).Rows
                    Dim language As GData.GDeclaration.EListLanguage = CType(CInt(row(0)), GData.GDeclaration.EListLanguage)
                    If IsLanguageInDTAEnum(language) Then languages.Add(language)
                Next
                If languages.Count = 0 Then languages.Add(GData.GDeclaration.EListLanguage.ELEnglish)

                Dim contract As New GContract
                contract.Find(pc.Contract_CompanyCode, pc.Contract_Code)
                Dim catalogue As New XElement("Catalogue", New XAttribute("Company", Trim(pc.Contract_CompanyCode.Value)), New XAttribute("Contract", contractCode),
                                              New XAttribute("Label", contract.Label.Value), New XAttribute("PublishType", CInt(pc.PublishType)),
                                              New XAttribute("Version", If(Version, "")), New XAttribute("Published", Now),
                                              New XElement("Languages", languages.Select(Function(l) New XElement("Language", New XAttribute("Code", CInt(l)), New XAttribute("Name", l.ToString().Substring(2))))))
                If tickets.Count = 0 AndAlso (warnings And WarnNoTicket) <> 0 Then Warn("Contract " & contractCode & " has no ticket.")
                For Each ticket As GPublishedTicket In tickets
                    Dim found As DataTable = GData.GDatabase.GetTable("SELECT t.Label, c.Label FROM Ticket t LEFT JOIN CustomerType c ON c.CompanyCode=t.CustomerType_CompanyCode AND c.Code=t.CustomerType_Code" &
                                                                     " WHERE t.CompanyCode=@p0 AND t.Code=@p1 AND t.MinUnit=@p2", ticket.TicketCompanyCode.Value, ticket.TicketCode.Value, ticket.TicketMinUnit)
                    If found.Rows.Count = 0 Then Throw New InvalidOperationException("Ticket " & ticket.TicketCode.Value & " (unit " & ticket.TicketMinUnit & ") of contract " & contractCode & " is unknown to the back office.")
                    Dim label As String = If(IsDBNull(found.Rows(0)(0)), "", CStr(found.Rows(0)(0)))
                    If Trim(ticket.PriceCategoryID.Value) = "" AndAlso (warnings And WarnNoPrice) <> 0 Then Warn("Ticket " & ticket.TicketCode.Value & " has no price.")
                    If Trim(label) = "" AndAlso (warnings And WarnNoTranslation) <> 0 Then Warn("Ticket " & ticket.TicketCode.Value & " has no translation.")
                    Dim product As New XElement("Product", New XAttribute("Id", ticket.ProductID.Value), New XAttribute("ConsumerCategoryId", ticket.ConsumerCategoryID.Value),
                                                New XAttribute("PriceCategoryId", ticket.PriceCategoryID.Value), New XAttribute("InternalRef", ticket.InternalRef.Value),
                                                New XAttribute("Ticket", ticket.TicketCode.Value), New XAttribute("MinUnit", ticket.TicketMinUnit), New XAttribute("Usage", ticket.TicketUsage),
                                                New XAttribute("PriceGroup", ticket.PriceGroupCode.Value), New XAttribute("Controlled", ticket.IsControlled.Value),
                                                New XAttribute("ConsumerCategory", If(IsDBNull(found.Rows(0)(1)), "", CStr(found.Rows(0)(1)))),
                                                languages.Select(Function(l) New XElement("Name", New XAttribute("Language", CInt(l)), label)))
                    For Each prop As GPublishedProperty In ticket.GetProperties()
                        product.Add(New XElement("Property", New XAttribute("Key", prop.PKey.Value), prop.PValue.Value))
                        OnStep(True)
                    Next
                    catalogue.Add(product)
                    OnStep()
                Next

                Dim partner As New GPartner
                partner.Find(pc.Partner_CompanyCode, pc.Partner_Code)
                Dim contractor As New XElement("Contractor", New XAttribute("Company", Trim(pc.Partner_CompanyCode.Value)), New XAttribute("Partner", Trim(pc.Partner_Code.Value)),
                                               New XAttribute("Label", partner.Label.Value), New XAttribute("ClientID", pc.ClientID.Value), New XAttribute("Login", pc.Login.Value),
                                               New XAttribute("Password", pc.Password.Value), New XAttribute("CashDesk", If(cashDeskCode, "")), New XAttribute("Contract", contractCode),
                                               New XAttribute("PublishType", CInt(pc.PublishType)), New XAttribute("DepotAllowed", pc.DepotAllowed.Value), New XAttribute("FavouriteDomain", pc.FavouriteDomain))

                OnAfterAllSteps()
                Dim folder As String = PlatformFolder(pc)
                Directory.CreateDirectory(folder)
                catalogue.Save(Path.Combine(folder, "catalogue.xml"))
                contractor.Save(Path.Combine(folder, "contractor.xml"))
                OnStep()
                OnMessage(tickets.Count & " product(s) published in " & languages.Count & " language(s).")
                ok = True
            Catch ex As Exception
                GError.Current.InitWithString(ex.Message, GBasic.GDeclaration.EErrorLevel.EError, "GDTAPublisher", "Publish", contractCode)
                OnError(GError.Current)
            End Try

            pc.LastPublishDate.Value = Now
            pc.LastPublishState = If(ok, GDeclaration.ELastPublishState.ESucces, GDeclaration.ELastPublishState.EKO)
            GData.GDatabase.Execute("UPDATE PartnerContract SET LastPublishDate=@p0, LastPublishState=@p1 WHERE Partner_CompanyCode=@p2 AND Partner_Code=@p3 AND Contract_CompanyCode=@p4 AND Contract_Code=@p5",
                                    GPersistBase.ToSQL(pc.LastPublishDate), CInt(pc.LastPublishState), pc.Partner_CompanyCode.Value, pc.Partner_Code.Value, pc.Contract_CompanyCode.Value, pc.Contract_Code.Value)
            Return ok
        End Function

        Private Sub Warn(ByVal text As String)
            Dim warning As New GError
            warning.InitWithString(text, GBasic.GDeclaration.EErrorLevel.EWarning, "GDTAPublisher", "Publish")
            OnError(warning)
        End Sub

        ' A language code in use that the language enumeration does not name cannot be published.
        Public Function IsLanguageInDTAEnum(ByVal language As GData.GDeclaration.EListLanguage) As Boolean
            Return [Enum].IsDefined(GetType(GData.GDeclaration.EListLanguage), language)
        End Function

        ' The publication report of a partner.
        Public Function GetFilePath(ByVal partnerCode As String) As String
            Return GHome.PathOf("Log", "DTA", "Publish_" & Trim(partnerCode) & ".txt")
        End Function

        Private Sub Write(ByVal text As String)
            If mReportPath IsNot Nothing Then File.AppendAllText(mReportPath, text & Environment.NewLine)
        End Sub

        ' Starts a new report for the partner; the following lines go to it.
        Public Sub LogMakerInit(ByVal partnerCode As String)
            mReportPath = GetFilePath(partnerCode)
            Directory.CreateDirectory(Path.GetDirectoryName(mReportPath))
            File.WriteAllText(mReportPath, "Publication " & Now.ToString("G") & " (DTA version " & Version & ")" & Environment.NewLine)
        End Sub

        Public Sub AddTableHead(ByVal partner As GPartner)
            Write("Partner " & partner.CompanyCode.Value & "-" & partner.Code.Value & " " & partner.Label.Value)
            Write("Contract".PadRight(12) & "ClientID".PadRight(17) & "Login".PadRight(17) & "Result")
        End Sub

        Public Sub AddContractLine(ByVal partnerContract As GPartnerContract)
            Write(partnerContract.Contract_Code.Value.PadRight(12) & partnerContract.ClientID.Value.PadRight(17) & partnerContract.Login.Value.PadRight(17))
        End Sub

        Public Sub AddLine(ByVal text As String)
            Write("    " & text)
        End Sub

        Public Sub AddLineResult(ByVal ok As Boolean)
            Write("    => " & If(ok, "OK", "KO"))
        End Sub

        Public Sub AddErrorLine(ByVal err As GError)
            Write("    [" & err.Level.ToString() & "] " & err.ToString())
        End Sub

        ' Ends the report.
        Public Sub LogMakerDispose()
            Write("End " & Now.ToString("G"))
            mReportPath = Nothing
        End Sub

        ' Writes the contractor's account and the catalogue's texts per language to log\DTA\catalogue.txt.
        Public Function PrintObjectInLanguage(ByVal catalogue As GTicketCatalogue, ByVal contractor As GContractor) As Boolean
            Return PrintCatalogue(catalogue, contractor,
                Sub(cat, cont, lines)
                    lines.Add("Client ID: " & cont.@ClientID & "   Login: " & cont.@Login & "   Password: " & cont.@Password)
                    For Each language As XElement In cat.Element("Languages").Elements("Language")
                        lines.Add("")
                        lines.Add("[" & language.@Name & "]")
                        For Each product As XElement In cat.Elements("Product")
                            Dim name As XElement = product.Elements("Name").FirstOrDefault(Function(n) n.@Language = language.@Code)
                            lines.Add("  " & (product.@Id & "/" & product.@ConsumerCategoryId & "/" & product.@PriceCategoryId).PadRight(14) & If(name Is Nothing, "", name.Value))
                        Next
                    Next
                End Sub)
        End Function

        ' Writes the catalogue in detail to log\DTA\catalogue.txt.
        Public Function PrintDetailledCatalogue(ByVal catalogue As GTicketCatalogue, ByVal contractor As GContractor) As Boolean
            Return PrintCatalogue(catalogue, contractor,
                Sub(cat, cont, lines)
                    lines.Add("Partner " & cont.@Partner & " " & cont.@Label & ", client ID " & cont.@ClientID & ", cash desk " & cont.@CashDesk)
                    lines.Add("")
                    lines.Add("Product".PadRight(9) & "Consumer".PadRight(10) & "Price".PadRight(7) & "Ticket".PadRight(8) & "Unit".PadRight(6) & "Usage".PadRight(7) & "Price group".PadRight(13) & "Controlled")
                    For Each product As XElement In cat.Elements("Product")
                        lines.Add(product.@Id.PadRight(9) & product.@ConsumerCategoryId.PadRight(10) & product.@PriceCategoryId.PadRight(7) & product.@Ticket.PadRight(8) &
                                  product.@MinUnit.PadRight(6) & product.@Usage.PadRight(7) & product.@PriceGroup.PadRight(13) & product.@Controlled)
                        For Each prop As XElement In product.Elements("Property")
                            lines.Add("    " & prop.@Key & " = " & prop.Value)
                        Next
                    Next
                    lines.Add("")
                    lines.Add(cat.Elements("Product").Count() & " product(s)")
                End Sub)
        End Function

        Private Function PrintCatalogue(ByVal catalogue As GTicketCatalogue, ByVal contractor As GContractor, ByVal body As Action(Of XElement, XElement, List(Of String))) As Boolean
            Try
                Dim cat As XElement = XElement.Parse(catalogue.Catalogue.Value)
                Dim cont As XElement = XElement.Parse(contractor.Contractor.Value)
                Dim lines As New List(Of String)
                lines.Add("Catalogue " & cat.@Contract & " - " & cat.@Label & " (company " & cat.@Company & "), published " & cat.@Published)
                body(cat, cont, lines)
                ' The path the forms open (GLocalPath & "\Log\DTA\catalogue.txt"), spelt the same.
                Dim file As String = If(GHome.Folder, "").TrimEnd("\"c, "/"c) & "\Log\DTA\catalogue.txt"
                Directory.CreateDirectory(Path.GetDirectoryName(file))
                IO.File.WriteAllLines(file, lines.ToArray())
                Return True
            Catch ex As Exception
                GError.Current.InitWithString(ex.Message, GBasic.GDeclaration.EErrorLevel.EError, "GDTAPublisher", "PrintCatalogue")
                Return False
            End Try
        End Function

    End Class

    ' The published catalogue of a contract, as XML.
    Public Class GTicketCatalogue
        Public Property Catalogue As New GBString
    End Class

    ' The published contractor (partner contract) description, as XML.
    Public Class GContractor
        Public Property Contractor As New GBString
    End Class

End Namespace

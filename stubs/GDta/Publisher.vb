' Stand-in for the GDta library's catalogue publisher (not the real library): the publisher object
' and its events, and the per-partner publication report files under the home's log\DTA folder.
Imports System.IO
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

    End Class

    Public Class GDTAPublisher
        Inherits GPublisherBase

        ' The shared publisher (GGDta.CreatePublisher).
        Public Shared DTAPublisher As GDTAPublisher

        ' Languages the platform can show a catalogue in.
        Private Shared ReadOnly DTALanguages As GData.GDeclaration.EListLanguage() = {
            GData.GDeclaration.EListLanguage.ELEnglish, GData.GDeclaration.EListLanguage.ELFrench,
            GData.GDeclaration.EListLanguage.ELGerman, GData.GDeclaration.EListLanguage.ELItalian,
            GData.GDeclaration.EListLanguage.ELSpanish, GData.GDeclaration.EListLanguage.ELDutch}

        Private mReportPath As String

        Public Sub New(ByVal version As String, ByVal config As GConfig)
            MyBase.New(version, config)
        End Sub

        Public Overrides Function Publish(ByVal cashDeskCode As String, ByVal partnerContract As GPartnerContract) As Boolean
            Throw New NotImplementedException("J9/J4 catalogue publication")
        End Function

        Public Function IsLanguageInDTAEnum(ByVal language As GData.GDeclaration.EListLanguage) As Boolean
            Return Array.IndexOf(DTALanguages, language) >= 0
        End Function

        ' The publication report of a partner.
        Public Function GetFilePath(ByVal partnerCode As String) As String
            Return Path.Combine(Path.Combine(Path.Combine(If(GHome.Folder, ""), "log"), "DTA"), "Publish_" & Trim(partnerCode) & ".txt")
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

        ' Writes the catalogue's texts per language to log\DTA\catalogue.txt.
        Public Function PrintObjectInLanguage(ByVal catalogue As GTicketCatalogue, ByVal contractor As GContractor) As Boolean
            Throw New NotImplementedException("J10 contract reports (translation)")
        End Function

        ' Writes the catalogue in detail to log\DTA\catalogue.txt.
        Public Function PrintDetailledCatalogue(ByVal catalogue As GTicketCatalogue, ByVal contractor As GContractor) As Boolean
            Throw New NotImplementedException("J10 contract reports (catalogue)")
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

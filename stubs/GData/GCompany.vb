' Stand-in for the GData library's company (not the real library): one row of the Company table.
Imports GBasic

Namespace GData

    Public Class GCompany
        Public Code As New GBString
        Public Name As New GBString
        Public WithDongle As New GBBoolean
        Public Mail As New GBString
        Public MailServerName As New GBString
        Public MailServerPort As Integer
        Public MailServerLogin As New GBString
        Public MailServerPwd As New GBString
        Public MailSSL As New GBBoolean
        Public Logo As Byte()

        ' The company whose configuration lists (cash desks, payment types...) this one also uses.
        Private mConfigCode As New GBString

        Friend Sub Load(ByVal row As DataRow)
            Code.SQLToVB(row("Code"))
            Code.Value = Trim(Code.Value)
            Name.SQLToVB(row("Name"))
            mConfigCode.SQLToVB(row("ConfigCode"))
            mConfigCode.Value = Trim(mConfigCode.Value)
            WithDongle.SQLToVB(row("WithDongle"))
            Mail.SQLToVB(row("Mail"))
            MailServerName.SQLToVB(row("MailServerName"))
            MailServerPort = If(IsDBNull(row("MailServerPort")), 0, CInt(row("MailServerPort")))
            MailServerLogin.SQLToVB(row("MailServerLogin"))
            MailServerPwd.SQLToVB(row("MailServerPwd"))
            MailSSL.SQLToVB(row("MailSSL"))
            Logo = If(IsDBNull(row("Logo")), Nothing, CType(row("Logo"), Byte()))
        End Sub

        ' True when the company also uses the configuration lists of another company.
        Public Function IsOtherConfigSuppliers() As Boolean
            Return mConfigCode.Value <> "" AndAlso mConfigCode.Value <> Code.Value
        End Function

        ' The comparison that follows "CompanyCode" in a WHERE clause: the configuration supplier's
        ' code, with the company's own code too when withOwnCode.
        Public Function ConfigCodeToSQLEgal(ByVal withOwnCode As Boolean) As String
            If Not IsOtherConfigSuppliers() Then Return Code.VBtoSQLEgal()
            If Not withOwnCode Then Return mConfigCode.VBtoSQLEgal()
            Return " IN (" & Code.VBtoSQL() & "," & mConfigCode.VBtoSQL() & ")"
        End Function

        ' A licensed feature of the company (CompanyRight rows).
        Public Function Allow(ByVal right As String) As Boolean
            Return CInt(GDatabase.Scalar("SELECT COUNT(*) FROM CompanyRight WHERE CompanyCode=@p0 AND RightCode=@p1", Code.Value, right)) > 0
        End Function
    End Class

End Namespace

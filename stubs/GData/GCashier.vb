' Stand-in for the GData library's cashier (not the real library): a back-office user, its rights
' and its DTA mail alerts (Cashier and CashierRight tables).
Imports GBasic

Namespace GData

    Public Class GCashier

        ' Which DTA report mails a cashier receives: runs that went well, runs that failed.
        Public Enum EMailAdvertType
            EMAT_OK = 0
            EMAT_KO = 1
        End Enum

        Public Code As New GBString
        Public CompanyCode As New GBString
        Public Name As New GBString
        Public Surname As New GBString
        Public Mail As New GBString
        Public CashDeskCode As New GBString
        Private mIsAdmin As New GBBoolean

        Friend Sub Load(ByVal row As DataRow)
            CompanyCode.SQLToVB(row("CompanyCode"))
            CompanyCode.Value = Trim(CompanyCode.Value)
            Code.SQLToVB(row("Code"))
            Code.Value = Trim(Code.Value)
            Name.SQLToVB(row("Name"))
            Surname.SQLToVB(row("Surname"))
            Mail.SQLToVB(row("Mail"))
            CashDeskCode.SQLToVB(row("CashDeskCode"))
            CashDeskCode.Value = Trim(CashDeskCode.Value)
            mIsAdmin.SQLToVB(row("IsAdmin"))
        End Sub

        Public Function IsAdmin() As Boolean
            Return mIsAdmin.Value
        End Function

        ' True when the cashier holds the right; otherwise the reason is left in the shared error.
        Public Function Allow(ByVal right As String) As Boolean
            If CInt(GDatabase.Scalar("SELECT COUNT(*) FROM CashierRight WHERE CompanyCode=@p0 AND CashierCode=@p1 AND RightCode=@p2", CompanyCode.Value, Code.Value, right)) > 0 Then Return True
            GGData.SetError("User '" & Code.Value & "' has no right '" & right & "'.", "Allow")
            Return False
        End Function

        ' Checks the password of an administrator; opens the home's database when nothing opened it yet.
        Public Shared Function IsAdminPassword(ByVal password As String) As Boolean
            If GDatabase.FilePath = "" AndAlso Not GDatabase.Open(GGData.DatabasePath()) Then Return False
            If CInt(GDatabase.Scalar("SELECT COUNT(*) FROM Cashier WHERE IsAdmin=1 AND Password=@p0", If(password, ""))) > 0 Then Return True
            GGData.SetError("Wrong administrator password.", "IsAdminPassword")
            Return False
        End Function

    End Class

End Namespace

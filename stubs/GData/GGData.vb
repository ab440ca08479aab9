' Stand-in for the GData library's global object (not the real library): the back-office database
' (companies, cashiers, reference lists) read through the one query path GData.GDatabase.
Imports System.IO
Imports GBasic

Namespace GData

    Public Class GDGlobal
        Public GD As New GGData
    End Class

    Public Class GGData

        ' ISO codes of each EListLanguage value (index = value), used to read a language name.
        Private Shared ReadOnly LanguageCodes As String() = {"", "it", "fr", "de", "en", "es", "nl"}

        Public DSN As String = ""
        Public NumberOfCompany As Integer
        Public CompanyCode As New GBString
        Public MMessage As New GMMessage
        Public MainCurrency As New GCurrency

        ' The libraries share one error object.
        Public ReadOnly Property [Error] As GError
            Get
                Return GError.Current
            End Get
        End Property

        Friend Shared Function DatabasePath() As String
            Return GHome.PathOf("Database", "GUIDta.db")
        End Function

        Friend Shared Sub SetError(ByVal text As String, ByVal method As String, Optional ByVal info As String = "")
            GError.Current.InitWithString(text, GBasic.GDeclaration.EErrorLevel.EError, "GGData", method, info)
        End Sub

        ' Opens the database of the home folder, counts the companies, loads the main currency and
        ' the GData message catalogue.
        Public Function Init() As Boolean
            Dim file As String = DatabasePath()
            If Not GDatabase.Open(file) Then Return False
            DSN = file

            Dim companies As DataTable = GDatabase.GetTable("SELECT Code FROM Company ORDER BY Code")
            NumberOfCompany = companies.Rows.Count
            CompanyCode.Value = If(NumberOfCompany = 1, Trim(CStr(companies.Rows(0)("Code"))), "")

            Dim currency As DataTable = GDatabase.GetTable("SELECT Code, Symbol, Decimals FROM Currency WHERE IsMain=1")
            If currency.Rows.Count > 0 Then MainCurrency.Load(currency.Rows(0))

            Return MMessage.Init(GHome.PathOf("Message", "GMGData.txt"))
        End Function

        ' Fills the company row into the object. The key may belong to that object, so it is read first.
        Public Function FindCompany(ByVal code As GBString, ByVal company As GCompany) As Boolean
            Dim key As String = Trim(code.Value)
            Dim table As DataTable = GDatabase.GetTable("SELECT * FROM Company WHERE Code=@p0", key)
            If table.Rows.Count = 0 Then
                SetError("Company '" & key & "' not found.", "FindCompany")
                Return False
            End If
            company.Load(table.Rows(0))
            Return True
        End Function

        ' Checks the cashier's password (when asked) and fills the cashier and its cash desk.
        Public Function Connect(ByVal companyCode As GBString, ByVal cashierCode As GBString, ByVal password As GBString, ByVal checkPassword As Boolean, ByVal cashier As GCashier, ByVal cashDesk As GCashDesk) As Boolean
            Dim company As String = Trim(companyCode.Value)
            Dim code As String = Trim(cashierCode.Value)
            Dim table As DataTable = GDatabase.GetTable("SELECT * FROM Cashier WHERE CompanyCode=@p0 AND Code=@p1", company, code)
            If table.Rows.Count = 0 Then
                SetError("User '" & code & "' unknown for company '" & company & "'.", "Connect")
                Return False
            End If
            Dim row As DataRow = table.Rows(0)
            If checkPassword AndAlso If(IsDBNull(row("Password")), "", CStr(row("Password"))) <> password.Value Then
                SetError("Wrong password for user '" & code & "'.", "Connect")
                Return False
            End If
            cashier.Load(row)

            Dim desk As DataTable = GDatabase.GetTable("SELECT * FROM CashDesk WHERE CompanyCode=@p0 AND Code=@p1", company, cashier.CashDeskCode.Value)
            If desk.Rows.Count > 0 Then cashDesk.Load(desk.Rows(0))
            Return True
        End Function

        Public Function GetCashiersWithDTAMailAlert(ByVal companyCode As GBString, ByVal advertType As GCashier.EMailAdvertType) As List(Of GCashier)
            Dim column As String = If(advertType = GCashier.EMailAdvertType.EMAT_OK, "DTAMailAlertOK", "DTAMailAlertKO")
            Dim result As New List(Of GCashier)
            For Each row As DataRow In GDatabase.GetTable("SELECT * FROM Cashier WHERE CompanyCode=@p0 AND " & column & "=1 ORDER BY Code", Trim(companyCode.Value)).Rows
                Dim cashier As New GCashier
                cashier.Load(row)
                result.Add(cashier)
            Next
            Return result
        End Function

        ' The customers the company can use: its own and its configuration supplier's.
        Public Function FindAllContractCustomer(ByVal companyCode As GBString, ByVal list As List(Of GContractCustomer)) As Boolean
            For Each row As DataRow In GDatabase.GetTable("SELECT * FROM ContractCustomer WHERE CompanyCode=@p0 OR CompanyCode=(SELECT ConfigCode FROM Company WHERE Code=@p0) ORDER BY Code", Trim(companyCode.Value)).Rows
                Dim customer As New GContractCustomer
                customer.Load(row)
                list.Add(customer)
            Next
            Return True
        End Function

        ' Runs the SQL and hands back its rows as a result set to walk.
        Public Function ExecuteQueryWithResultNoNbr(ByVal sql As String, ByRef result As GMDBResultSet) As Boolean
            Try
                result = New GMDBResultSet(GDatabase.GetTable(sql))
                Return True
            Catch ex As Exception
                SetError(ex.Message, "ExecuteQueryWithResultNoNbr", sql)
                Return False
            End Try
        End Function

        Public Function GetLanguagesInUse() As GDeclaration.EListLanguage()
            Dim result As New List(Of GDeclaration.EListLanguage)
            For Each row As DataRow In GDatabase.GetTable("SELECT LanguageCode FROM LanguageInUse ORDER BY LanguageCode").Rows
                result.Add(CType(CInt(row("LanguageCode")), GDeclaration.EListLanguage))
            Next
            Return result.ToArray()
        End Function

        ' Reads a language given by its two-letter ISO code (the INI's Language, e.g. "EN").
        Public Function GetLanguageFromString(ByVal text As String) As GDeclaration.EListLanguage
            Dim i As Integer = Array.IndexOf(LanguageCodes, If(text, "").Trim().ToLowerInvariant())
            If i > 0 Then Return CType(i, GDeclaration.EListLanguage)
            SetError("Unknown language '" & text & "'.", "GetLanguageFromString")
            Return Nothing
        End Function

        ' Runs the SQL and builds the list of a combo: code, suffix (the company code) and label per row;
        ' the combo shows the code and, when other companies supply the rows, the company.
        Public Shared Function MakeItemList(ByVal showCode As Boolean, ByVal showSuffix As Boolean, ByVal sql As String, ByVal codeField As String, ByVal suffixField As String, ByVal labelField As String) As GItemList
            Dim list As New GItemList(showCode, showSuffix)
            Dim text As New GBString
            For Each row As DataRow In GDatabase.GetTable(sql).Rows
                Dim item As New GItem
                text.SQLToVB(row(codeField))
                item.Code = Trim(text.Value)
                text.SQLToVB(row(suffixField))
                item.Suffix = Trim(text.Value)
                text.SQLToVB(row(labelField))
                item.Label = text.Value
                list.Add(item)
            Next
            Return list
        End Function

    End Class

    ' The main currency of the back office.
    Public Class GCurrency
        Public Code As New GBString
        Public Symbol As New GBString
        Public Decimals As Integer = 2

        Friend Sub Load(ByVal row As DataRow)
            Code.SQLToVB(row("Code"))
            Symbol.SQLToVB(row("Symbol"))
            Decimals = If(IsDBNull(row("Decimals")), 2, CInt(row("Decimals")))
        End Sub

        Public Function FormatCurrency(ByVal amount As Double, ByVal withSymbol As Boolean) As String
            Dim text As String = amount.ToString("N" & Decimals)
            If withSymbol AndAlso Symbol.Value <> "" Then text &= " " & Symbol.Value
            Return text
        End Function
    End Class

End Namespace

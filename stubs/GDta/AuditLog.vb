' Stand-in for the GDta library's audit log writer (not the real library): what the web-sales link
' did (sales made from orders, orders deleted...) becomes an AuditLog row, which the audit log
' window reads.
Imports GData

Namespace GDta

    Friend NotInheritable Class GAuditLog

        ' One entry stamped now; an empty partner company, partner or contract is stored as "?" (none).
        Friend Shared Sub Write(ByVal logType As GDeclaration.ELogType, ByVal service As GDeclaration.EContractorService, ByVal partnerCompanyCode As Object, ByVal partnerCode As Object, ByVal contractCode As Object, ByVal state As String)
            GDatabase.Execute("INSERT INTO AuditLog (InsertDate, LogType, Service, Partner_CompanyCode, Partner_Code, Contract_Code, State) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6)",
                              GPersistBase.ToSQL(Now), CInt(logType), CInt(service), NoneIfEmpty(partnerCompanyCode), NoneIfEmpty(partnerCode), NoneIfEmpty(contractCode), state)
        End Sub

        Private Shared Function NoneIfEmpty(ByVal code As Object) As String
            Dim text As String = If(code Is Nothing OrElse IsDBNull(code), "", Trim(CStr(code)))
            Return If(text = "", "?", text)
        End Function

    End Class

End Namespace

' Stand-in for the GDta library's data proxy (not the real library): cached look-ups of partners and
' published tickets for the order windows.
Imports GBasic
Imports GData

Namespace GDta

    Public NotInheritable Class GDataProxy

        Private Shared ReadOnly Partners As New Dictionary(Of String, GPartner)

        ' Forgets what was looked up, so the next look-ups read the database again.
        Public Shared Sub Reset()
            Partners.Clear()
        End Sub

        ' The partner of a key (code and company), or Nothing.
        Public Shared Function GetPartner(ByVal partnerKey As GCodeAndCompany) As GPartner
            Dim key As String = partnerKey.CompanyCode & "-" & partnerKey.Code
            If Not Partners.ContainsKey(key) Then
                Dim partner As New GPartner
                Partners(key) = If(partner.Find(New GBString(partnerKey.CompanyCode), New GBString(partnerKey.Code)), partner, Nothing)
            End If
            Return Partners(key)
        End Function

        ' The ticket the partner contract published for this product, consumer and price category, or Nothing.
        Public Shared Function GetPublishedTicket(ByVal partnerKey As GCodeAndCompany, ByVal contractKey As GCodeAndCompany, ByVal productId As Object, ByVal consumerCategoryId As Object, ByVal priceCategoryId As Object) As GPublishedTicket
            Dim list As List(Of GPublishedTicket) = GPersistBase.LoadList(Of GPublishedTicket)(
                "SELECT * FROM PublishedTicket WHERE Partner_CompanyCode=@p0 AND Partner_Code=@p1 AND Contract_CompanyCode=@p2 AND Contract_Code=@p3" &
                " AND ProductID=@p4 AND ConsumerCategoryID=@p5 AND PriceCategoryID=@p6",
                partnerKey.CompanyCode, partnerKey.Code, contractKey.CompanyCode, contractKey.Code, CStr(productId), CStr(consumerCategoryId), CStr(priceCategoryId))
            Return If(list.Count > 0, list(0), Nothing)
        End Function

    End Class

End Namespace

' Stand-in for the GDevice library (not the real library): device manufacturers and chip types from
' its own table (Manufacturer, see stubs/Demo/Small.sql), and the access-control request.
Imports GBasic

Namespace GDevice.GDeclaration

    Public Enum EChipType
        Magnetic = 1
        Barcode = 2
        Mifare = 3
        Flexspace = 4
    End Enum

End Namespace

Namespace GDevice

    Public Class GDevGlobal
        Public ReadOnly Property GDev As New GGDevice
    End Class

    Public Class GGDevice
        ' Checks that the manufacturers can be read.
        Public Function Init() As Boolean
            Try
                GData.GDatabase.Scalar("SELECT COUNT(*) FROM Manufacturer")
                Return True
            Catch ex As Exception
                GError.Current.InitWithString(ex.Message, GBasic.GDeclaration.EErrorLevel.ELError, "GGDevice", "Init")
                Return False
            End Try
        End Function

        ' Code = the manufacturer's number, Label = its name; withEmpty adds a blank first item.
        Public Function MakeItemListManufacturers(ByVal withEmpty As Boolean) As GItemList
            Dim list As New GItemList(True, False)
            If withEmpty Then list.Add(New GItem)
            For Each row As DataRow In GData.GDatabase.GetTable("SELECT Code, Label FROM Manufacturer ORDER BY Label").Rows
                list.Add(New GItem With {.Code = CStr(row("Code")), .Label = CStr(row("Label"))})
            Next
            Return list
        End Function
    End Class

    ' What the access control is asked about: a ticket of a company for a price group and customer.
    Public Class GRequest
        Public Property CompanyCode As New GBString
        Public Property TicketCode As New GBString
        Public Property ContractCustomerCode As New GBString
        Public Property PriceGroupCode As New GBString
    End Class

End Namespace

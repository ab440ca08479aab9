' Stand-in for the GGCardSystem library (not the real library): the card systems a cashier's company
' works with, from its own table (CardSystem, see stubs/Demo/Small.sql).
Imports GData

Namespace GGCardSystem

    Public Class GCSGlobal
        Public ReadOnly Property GGCS As New GGCardSystem
    End Class

    Public Class GCardSystem
        Public Property CompanyCode As String = ""
        Public Property Code As String = ""
        Public Property Label As String = ""
    End Class

    Public Class GGCardSystem
        Public ReadOnly Property CardSystems As New List(Of GCardSystem)

        ' Checks that the card systems can be read.
        Public Function Init() As Boolean
            Try
                GDatabase.Scalar("SELECT COUNT(*) FROM CardSystem")
                Return True
            Catch ex As Exception
                GBasic.GError.Current.InitWithString(ex.Message, GBasic.GDeclaration.EErrorLevel.ELError, "GGCardSystem", "Init")
                Return False
            End Try
        End Function

        ' The card systems of the cashier's company.
        Public Function LoadCardSystemList(ByVal cashier As GCashier) As Boolean
            CardSystems.Clear()
            For Each row As DataRow In GDatabase.GetTable("SELECT CompanyCode, Code, Label FROM CardSystem WHERE CompanyCode=@p0 ORDER BY Code", Trim(cashier.CompanyCode.Value)).Rows
                CardSystems.Add(New GCardSystem With {.CompanyCode = CStr(row("CompanyCode")), .Code = CStr(row("Code")), .Label = CStr(row("Label"))})
            Next
            Return True
        End Function
    End Class

End Namespace

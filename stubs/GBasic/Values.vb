' Stand-in for the GBasic library's typed values (not the real library): a value that knows its SQL form.
Imports System.Globalization

Namespace GBasic

    Public Class GBString
        Public Property Value As String = ""

        Public Sub New()
        End Sub

        Public Sub New(ByVal value As String)
            Me.Value = value
        End Sub

        Public Sub SQLToVB(ByVal field As Object)
            Value = If(IsDBNull(field) OrElse field Is Nothing, "", CStr(field))
        End Sub

        ' SQL literal of a text: quoted, inner quotes doubled.
        Public Shared Function VBtoSQL(ByVal text As String) As String
            Return "'" & If(text, "").Replace("'", "''") & "'"
        End Function

        Public Function VBtoSQL() As String
            Return VBtoSQL(Value)
        End Function

        ' The comparison that follows a column name in a WHERE clause.
        Public Shared Function VBtoSQLEgal(ByVal text As String) As String
            Return "=" & VBtoSQL(text)
        End Function

        Public Function VBtoSQLEgal() As String
            Return VBtoSQLEgal(Value)
        End Function

        ' LIKE criteria from a value typed with * or ? jokers; withOperator puts " LIKE " before it.
        Public Function TranslateLikeCriteria(ByVal withOperator As Boolean) As String
            Dim pattern As String = Value.Replace("*", "%").Replace("?", "_")
            Return If(withOperator, " LIKE ", "") & VBtoSQL(pattern)
        End Function

        Public Overrides Function ToString() As String
            Return Value
        End Function
    End Class

    Public Class GBDate
        Private Shared ReadOnly NullDate As Date = Date.MinValue
        Public Property Value As Date = NullDate

        Public Sub New()
        End Sub

        Public Sub New(ByVal value As Date)
            Me.Value = value
        End Sub

        Public Sub SetDateNull()
            Value = NullDate
        End Sub

        Public Function DateIsNull() As Boolean
            Return Value = NullDate
        End Function

        Public Sub SetDateTimeNull()
            SetDateNull()
        End Sub

        Public Function DateTimeIsNull() As Boolean
            Return DateIsNull()
        End Function

        ' A VB6-style format: "hh" is the 24-hour clock (the configuration's "hh:mm" sale time limit).
        Public Function FormatString(ByVal format As String) As String
            Return If(DateIsNull(), "", Value.ToString(format.Replace("hh", "HH")))
        End Function

        ' The null date formats like any other, as the text a grid cell shows for it.
        Public Function DateFormatString() As String
            Return Value.ToString("d")
        End Function

        Public Function DateTimeFormatString() As String
            Return Value.ToString()
        End Function

        Public Sub SQLToVB(ByVal field As Object)
            Value = If(IsDBNull(field) OrElse field Is Nothing OrElse CStr(field) = "", NullDate, CDate(field))
        End Sub

        ' SQL literal of the date for the given driver (ISO text, which both drivers compare in order).
        Public Function DateVBtoSQL(Optional ByVal driver As Object = Nothing) As String
            Return If(DateIsNull(), "NULL", "'" & Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "'")
        End Function

        Public Overrides Function ToString() As String
            Return DateTimeFormatString()
        End Function
    End Class

    Public Class GBBoolean
        Public Property Value As Boolean

        Public Sub SQLToVB(ByVal field As Object)
            Value = Not (IsDBNull(field) OrElse field Is Nothing) AndAlso CBool(field)
        End Sub

        Public Overrides Function ToString() As String
            Return Value.ToString()
        End Function
    End Class

    Public Class GBInteger
        Public Property Value As Integer

        Public Sub SQLToVB(ByVal field As Object)
            Value = If(IsDBNull(field) OrElse field Is Nothing, 0, CInt(field))
        End Sub

        Public Overrides Function ToString() As String
            Return Value.ToString()
        End Function
    End Class

    Public Class GBDouble
        Public Property Value As Double

        Public Sub SQLToVB(ByVal field As Object)
            Value = If(IsDBNull(field) OrElse field Is Nothing, 0, CDbl(field))
        End Sub

        Public Overrides Function ToString() As String
            Return Value.ToString()
        End Function
    End Class

End Namespace

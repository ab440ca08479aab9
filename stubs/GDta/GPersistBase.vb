' Stand-in for the GDta library's persistence (not the real library): one base class gives every
' persisted object Find, AddNew, Update and Delete on its table through GData.GDatabase. The columns
' are the object's properties named like the table's columns.
Imports System.Globalization
Imports System.Reflection
Imports GBasic
Imports GData

Namespace GDta

    Public MustInherit Class GPersistBase

        Protected MustOverride ReadOnly Property TableName As String
        Protected MustOverride ReadOnly Property KeyColumns As String()

        Private Shared ReadOnly TableColumns As New Dictionary(Of String, HashSet(Of String))(StringComparer.OrdinalIgnoreCase)

        ' Column names of a table, read once from the database.
        Friend Shared Function ColumnsOf(ByVal table As String) As HashSet(Of String)
            SyncLock TableColumns
                If Not TableColumns.ContainsKey(table) Then
                    Dim names As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
                    For Each r As DataRow In GDatabase.GetTable("PRAGMA table_info(" & table & ")").Rows
                        names.Add(CStr(r("name")))
                    Next
                    TableColumns(table) = names
                End If
                Return TableColumns(table)
            End SyncLock
        End Function

        Private Function Columns() As List(Of PropertyInfo)
            Dim names As HashSet(Of String) = ColumnsOf(TableName)
            Return (From p In Me.GetType().GetProperties(BindingFlags.Public Or BindingFlags.Instance)
                    Where p.GetIndexParameters().Length = 0 AndAlso names.Contains(p.Name)).ToList()
        End Function

        ' SQL value of a property value: a typed value gives its Value, a null date NULL, enums and
        ' Booleans numbers, dates ISO text.
        Friend Shared Function ToSQL(ByVal value As Object) As Object
            If value Is Nothing Then Return DBNull.Value
            If TypeOf value Is GBDate Then
                If DirectCast(value, GBDate).DateIsNull() Then Return DBNull.Value
                value = DirectCast(value, GBDate).Value
            ElseIf value.GetType().Namespace = "GBasic" AndAlso value.GetType().GetProperty("Value") IsNot Nothing Then
                value = value.GetType().GetProperty("Value").GetValue(value, Nothing)
            End If
            If TypeOf value Is Boolean Then Return If(CBool(value), 1, 0)
            If TypeOf value Is [Enum] Then Return Convert.ToInt32(value)
            If TypeOf value Is Date Then Return CDate(value).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
            Return value
        End Function

        ' Value of a column for a plain property type (typed values read themselves with SQLToVB).
        Friend Shared Function FromSQL(ByVal field As Object, ByVal type As Type) As Object
            If field Is Nothing OrElse IsDBNull(field) Then
                If type Is GetType(String) Then Return ""
                If type.IsValueType Then Return Activator.CreateInstance(type)
                Return Nothing
            End If
            If type.IsEnum Then Return [Enum].ToObject(type, Convert.ToInt32(field))
            If type Is GetType(Date) AndAlso TypeOf field Is String Then Return Date.Parse(CStr(field), CultureInfo.InvariantCulture)
            If type Is GetType(Boolean) AndAlso TypeOf field Is String Then Return CBool(field)
            If type Is GetType(Object) OrElse type.IsInstanceOfType(field) Then Return field
            Return Convert.ChangeType(field, type, CultureInfo.InvariantCulture)
        End Function

        ' Fills every public property of obj named like a column of the row.
        Friend Shared Sub Fill(ByVal obj As Object, ByVal row As DataRow)
            For Each p As PropertyInfo In obj.GetType().GetProperties(BindingFlags.Public Or BindingFlags.Instance)
                If p.GetIndexParameters().Length > 0 OrElse Not row.Table.Columns.Contains(p.Name) Then Continue For
                Dim sqlToVB As MethodInfo = p.PropertyType.GetMethod("SQLToVB")
                If sqlToVB IsNot Nothing Then
                    Dim current As Object = p.GetValue(obj, Nothing)
                    If current Is Nothing Then
                        current = Activator.CreateInstance(p.PropertyType)
                        p.SetValue(obj, current, Nothing)
                    End If
                    sqlToVB.Invoke(current, New Object() {row(p.Name)})
                ElseIf p.CanWrite Then
                    p.SetValue(obj, FromSQL(row(p.Name), p.PropertyType), Nothing)
                End If
            Next
        End Sub

        ' One new object per row of the query.
        Friend Shared Function LoadList(Of T As New)(ByVal sql As String, ByVal ParamArray args() As Object) As List(Of T)
            Dim list As New List(Of T)
            For Each row As DataRow In GDatabase.GetTable(sql, args).Rows
                Dim item As New T
                Fill(item, row)
                list.Add(item)
            Next
            Return list
        End Function

        Friend Shared Sub SetError(ByVal text As String, ByVal className As String, ByVal method As String, Optional ByVal info As String = "")
            GError.Current.InitWithString(text, GBasic.GDeclaration.EErrorLevel.EError, className, method, info)
        End Sub

        ' Runs the work, in its own transaction when asked and none is open. An error goes to the
        ' shared error object and gives False.
        Friend Shared Function Run(ByVal ownTransaction As Boolean, ByVal className As String, ByVal method As String, ByVal work As Action) As Boolean
            Dim own As Boolean = ownTransaction AndAlso Not GGDta.InTransaction
            Try
                If own Then GGDta.BeginTransaction()
                work()
                If own Then GGDta.EndTransaction(True)
                Return True
            Catch ex As Exception
                If own Then GGDta.EndTransaction(False)
                SetError(ex.Message, className, method)
                Return False
            End Try
        End Function

        Protected Function KeyValues() As Object()
            Return KeyColumns.Select(Function(k) ToSQL(Me.GetType().GetProperty(k).GetValue(Me, Nothing))).ToArray()
        End Function

        Protected Shared Function WhereKeys(ByVal keys As String(), Optional ByVal first As Integer = 0) As String
            Return String.Join(" AND ", keys.Select(Function(k, i) k & "=@p" & (first + i)).ToArray())
        End Function

        ' Reads the row with these key values (in KeyColumns order) into the object.
        Protected Function FindByKey(ByVal ParamArray keys() As Object) As Boolean
            Dim args() As Object = keys.Select(Function(k) ToSQL(k)).ToArray()
            Try
                Dim table As DataTable = GDatabase.GetTable("SELECT * FROM " & TableName & " WHERE " & WhereKeys(KeyColumns), args)
                If table.Rows.Count = 0 Then
                    SetError(TableName & " " & String.Join("-", args.Select(Function(a) Convert.ToString(a)).ToArray()) & " not found.", Me.GetType().Name, "Find")
                    Return False
                End If
                Fill(Me, table.Rows(0))
                Return True
            Catch ex As Exception
                SetError(ex.Message, Me.GetType().Name, "Find")
                Return False
            End Try
        End Function

        Protected Friend Sub InsertRow()
            Dim cols As List(Of PropertyInfo) = Columns()
            Dim sql As String = "INSERT INTO " & TableName & " (" & String.Join(",", cols.Select(Function(p) p.Name).ToArray()) &
                ") VALUES (" & String.Join(",", cols.Select(Function(p, i) "@p" & i).ToArray()) & ")"
            GDatabase.Execute(sql, cols.Select(Function(p) ToSQL(p.GetValue(Me, Nothing))).ToArray())
        End Sub

        Protected Friend Sub UpdateRow()
            Dim cols As List(Of PropertyInfo) = Columns().Where(Function(p) Not KeyColumns.Contains(p.Name, StringComparer.OrdinalIgnoreCase)).ToList()
            Dim args As New List(Of Object)(cols.Select(Function(p) ToSQL(p.GetValue(Me, Nothing))))
            args.AddRange(KeyValues())
            Dim sql As String = "UPDATE " & TableName & " SET " & String.Join(",", cols.Select(Function(p, i) p.Name & "=@p" & i).ToArray()) &
                " WHERE " & WhereKeys(KeyColumns, cols.Count)
            If GDatabase.Execute(sql, args.ToArray()) = 0 Then Throw New InvalidOperationException(TableName & " " & KeyText() & " not found.")
        End Sub

        Protected Friend Sub DeleteRow()
            GDatabase.Execute("DELETE FROM " & TableName & " WHERE " & WhereKeys(KeyColumns), KeyValues())
        End Sub

        ' The Boolean asks for a transaction of its own; False inside GGDta.BeginTransaction/EndTransaction.
        Public Overridable Function AddNew(Optional ByVal ownTransaction As Boolean = True) As Boolean
            Return Run(ownTransaction, Me.GetType().Name, "AddNew", AddressOf InsertRow)
        End Function

        Public Overridable Function Update(Optional ByVal ownTransaction As Boolean = True) As Boolean
            Return Run(ownTransaction, Me.GetType().Name, "Update", AddressOf UpdateRow)
        End Function

        Public Overridable Function Delete(Optional ByVal ownTransaction As Boolean = True) As Boolean
            Return Run(ownTransaction, Me.GetType().Name, "Delete", AddressOf DeleteRow)
        End Function

        Private Function KeyText() As String
            Return String.Join("-", KeyValues().Select(Function(v) Convert.ToString(v, CultureInfo.InvariantCulture).Trim().ToUpperInvariant()).ToArray())
        End Function

        ' Two objects of one type are equal when their keys are.
        Public Overrides Function Equals(ByVal obj As Object) As Boolean
            Dim other As GPersistBase = TryCast(obj, GPersistBase)
            Return other IsNot Nothing AndAlso other.GetType() Is Me.GetType() AndAlso other.KeyText() = KeyText()
        End Function

        Public Overrides Function GetHashCode() As Integer
            Return KeyText().GetHashCode()
        End Function

    End Class

End Namespace

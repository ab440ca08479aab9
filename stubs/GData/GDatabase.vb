' Stand-in for the back office's SQL Server (not the real database): the one query path of every
' stand-in, on an SQLite file. Given T-SQL is turned into SQLite's for "SELECT TOP n" and "a+' '+b" joins.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace GData

    Public Module GDatabase

        Private mConnection As SqliteConnection
        Private mTransaction As SqliteTransaction

        Public ReadOnly Property FilePath As String
            Get
                Return If(mConnection Is Nothing, "", mConnection.DataSource)
            End Get
        End Property

        Public Function Open(ByVal path As String) As Boolean
            If Not IO.File.Exists(path) Then
                GBasic.GError.Current.InitWithString("Database not found: " & path, GBasic.GDeclaration.EErrorLevel.EError, "GDatabase", "Open")
                Return False
            End If
            If mConnection IsNot Nothing Then mConnection.Dispose()
            mConnection = New SqliteConnection("Data Source=" & path)
            mConnection.Open()
            Return True
        End Function

        ' SELECT TOP n ... -> SELECT ... LIMIT n; a + next to a string literal -> ||.
        Public Function Translate(ByVal sql As String) As String
            Dim top As Match = Regex.Match(sql, "^\s*SELECT\s+TOP\s+(\d+)\s+", RegexOptions.IgnoreCase)
            If top.Success Then
                sql = "SELECT " & sql.Substring(top.Length).TrimEnd().TrimEnd(";"c) & " LIMIT " & top.Groups(1).Value
            End If
            ' A + between two columns, with no quoted literal beside it, is left as is, so SQLite
            ' adds the values as numbers where SQL Server would join the texts; likewise only a
            ' TOP right after the first SELECT becomes LIMIT.
            Return Regex.Replace(sql, "\s*\+\s*(?='(?:[^']|'')*')|(?<='(?:[^']|'')*')\s*\+\s*", "||")
        End Function

        Private Function NewCommand(ByVal sql As String, ByVal args() As Object) As SqliteCommand
            Dim cmd As New SqliteCommand(Translate(sql), mConnection, mTransaction)
            For i As Integer = 0 To args.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, If(args(i), DBNull.Value))
            Next
            Return cmd
        End Function

        Public Function GetTable(ByVal sql As String, ByVal ParamArray args() As Object) As DataTable
            Dim table As New DataTable
            Using cmd As SqliteCommand = NewCommand(sql, args)
                Using adapter As New SqliteDataAdapter(cmd)
                    adapter.Fill(table)
                End Using
            End Using
            Return table
        End Function

        Public Function Execute(ByVal sql As String, ByVal ParamArray args() As Object) As Integer
            Using cmd As SqliteCommand = NewCommand(sql, args)
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Function Scalar(ByVal sql As String, ByVal ParamArray args() As Object) As Object
            Using cmd As SqliteCommand = NewCommand(sql, args)
                Return cmd.ExecuteScalar()
            End Using
        End Function

        Public Sub BeginTransaction()
            mTransaction = mConnection.BeginTransaction()
        End Sub

        Public Sub CommitTransaction()
            mTransaction.Commit()
            mTransaction = Nothing
        End Sub

        Public Sub RollbackTransaction()
            mTransaction.Rollback()
            mTransaction = Nothing
        End Sub

    End Module

End Namespace

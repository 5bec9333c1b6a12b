' STAND-IN for System.Data.OleDb, compiled into Trader only off Windows (see Trader.vbproj and README).
' Access through the Microsoft.ACE.OLEDB.12.0 provider can't be had under Mono, so these classes hand
' the work to SQLite through Mono.Data.Sqlite: the Data Source file (Trader.accdb) is a SQLite file,
' made from Trader.sql beside it when it is missing. Only the members Trader calls are here.
' AccessSql.vb turns the Access SQL the code sends into SQLite's.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend ReadOnly DbPath As String
        Friend Sqlite As SqliteConnection
        Friend ReadOnly Pending As New List(Of IDisposable)

        Public Sub New(ByVal connectionString As String)
            Dim m = Text.RegularExpressions.Regex.Match(connectionString, "Data Source\s*=\s*([^;]+)", Text.RegularExpressions.RegexOptions.IgnoreCase)
            ' Only the Data Source value is taken. Provider and every other key are ignored here,
            ' whereas the real class uses the named OLE DB provider.
            DbPath = m.Groups(1).Value.Trim().Replace("\"c, IO.Path.DirectorySeparatorChar)
        End Sub

        Public Sub Open()
            ' A second Open on an open connection just returns here, whereas the real
            ' OleDbConnection throws InvalidOperationException.
            If Sqlite IsNot Nothing Then Return
            Dim isNew As Boolean = Not IO.File.Exists(DbPath)
            AccessSql.Register()
            Sqlite = New SqliteConnection("Data Source=" & DbPath)
            Sqlite.Open()
            AccessSql.Run(Sqlite, "PRAGMA busy_timeout = 5000")
            If isNew Then
                AccessSql.Run(Sqlite, "PRAGMA journal_mode = WAL")
                Dim script As String = IO.File.ReadAllText(IO.Path.Combine(IO.Path.GetDirectoryName(DbPath), "Trader.sql"))
                For Each stmt As String In Text.RegularExpressions.Regex.Split(script, ";\s*(?:\r?\n|$)")
                    Dim body As String = Text.RegularExpressions.Regex.Replace(stmt, "(?m)^\s*--.*$", "").Trim()
                    If body <> "" Then AccessSql.Run(Sqlite, body)
                Next
            End If
        End Sub

        ' SQLite keeps its locks while a reader or command is left open, so they go before the connection.
        Public Sub Close()
            Pending.ForEach(Sub(p) p.Dispose())
            Pending.Clear()
            If Sqlite IsNot Nothing Then Sqlite.Close()
            Sqlite = Nothing
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Values As New List(Of Object)

        ''' <summary>
        ''' Returns the value itself rather than an OleDbParameter as the real method does. The name
        ''' is not kept, and values bind by position as they do in OLE DB.
        ''' </summary>
        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As Object
            Values.Add(value)
            Return value
        End Function
    End Class

    Public Class OleDbCommand
        Public Property Connection As OleDbConnection
        Public Property CommandText As String
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal sql As String, ByVal conn As OleDbConnection)
            CommandText = sql
            Connection = conn
        End Sub

        Friend Function ToSqlite() As SqliteCommand
            Dim cmd As New SqliteCommand(AccessSql.Translate(CommandText), Connection.Sqlite)
            Connection.Pending.Add(cmd)
            For Each v As Object In Parameters.Values
                cmd.Parameters.Add(New SqliteParameter With {.Value = AccessSql.ParamValue(v)})
            Next
            Return cmd
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Dim r As SqliteDataReader = ToSqlite().ExecuteReader()
            Connection.Pending.Insert(0, r)
            Return New OleDbDataReader(r)
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return ToSqlite().ExecuteNonQuery()
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly r As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            r = reader
        End Sub

        Public Function Read() As Boolean
            Return r.Read()
        End Function

        Default Public ReadOnly Property Item(ByVal index As Integer) As Object
            Get
                Return AccessSql.Value(r, index)
            End Get
        End Property
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand
        Public Property InsertCommand As OleDbCommand
        Public Property UpdateCommand As OleDbCommand
        Public Property DeleteCommand As OleDbCommand

        Public Sub New()
        End Sub

        Public Sub New(ByVal sql As String, ByVal conn As OleDbConnection)
            SelectCommand = New OleDbCommand(sql, conn)
        End Sub

        Public Sub New(ByVal sql As String, ByVal connectionString As String)
            Me.New(sql, New OleDbConnection(connectionString))
        End Sub

        Public Function Fill(ByVal ds As DataSet, ByVal srcTable As String) As Integer
            If Not ds.Tables.Contains(srcTable) Then ds.Tables.Add(srcTable)
            Return Fill(ds.Tables(srcTable))
        End Function

        ' Like the real adapter: opens the connection for the fill when it is closed, and closes it again.
        Public Function Fill(ByVal dt As DataTable) As Integer
            Dim conn As OleDbConnection = SelectCommand.Connection
            Dim wasClosed As Boolean = conn.Sqlite Is Nothing
            conn.Open()
            Try
                Using r As SqliteDataReader = SelectCommand.ToSqlite().ExecuteReader()
                    Dim rows As New List(Of Object())
                    While r.Read()
                        Dim vals(r.FieldCount - 1) As Object
                        For i As Integer = 0 To r.FieldCount - 1
                            vals(i) = AccessSql.Value(r, i)
                        Next
                        rows.Add(vals)
                    End While
                    Dim cols(r.FieldCount - 1) As Integer
                    For i As Integer = 0 To r.FieldCount - 1
                        Dim name As String = r.GetName(i)
                        If Not dt.Columns.Contains(name) Then
                            Dim t As Type = Nothing
                            For Each row As Object() In rows
                                If row(i) IsNot DBNull.Value Then
                                    t = If(t Is Nothing OrElse t Is row(i).GetType(), row(i).GetType(), If(IsNumeric(row(i)), GetType(Double), GetType(String)))
                                End If
                            Next
                            If t Is Nothing Then t = AccessSql.DeclaredType(r, i)
                            ' Column types come from the values read rather than from the
                            ' provider's schema as in the real adapter. The type is that of the
                            ' non-null values, Double or String where they differ, and Long is
                            ' narrowed to Integer.
                            dt.Columns.Add(name, If(t Is GetType(Long), GetType(Integer), t))
                        End If
                        cols(i) = dt.Columns.IndexOf(name)
                    Next
                    For Each row As Object() In rows
                        Dim dr As DataRow = dt.NewRow()
                        For i As Integer = 0 To row.Length - 1
                            dr(cols(i)) = row(i)
                        Next
                        dt.Rows.Add(dr)
                    Next
                    Return rows.Count
                End Using
            Finally
                If wasClosed Then conn.Close()
            End Try
        End Function
    End Class

End Namespace

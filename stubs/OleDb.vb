' Stands in for System.Data.OleDb (Jet 4.0 / Access), which Mono does not implement: each class hands on to SQLite through Mono.Data.Sqlite, and the Jet SQL the program sends is translated before it runs.
Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Only the two types the program names. The values are the real OleDbType values.
    ''' </summary>
    Public Enum OleDbType
        [Date] = 7
        VarWChar = 202
    End Enum

    ''' <summary>
    ''' Raised for every failure of the data file or of the SQL, so the callers'
    ''' Catch x As OleDbException blocks see them. Message is the SQLite message.
    ''' </summary>
    Public Class OleDbException
        Inherits System.Data.Common.DbException

        Public Sub New(ByVal message As String, Optional ByVal inner As Exception = Nothing)
            MyBase.New(message, inner)
        End Sub
    End Class

    ''' <summary>
    ''' Reads "Data Source = path" from a Jet connection string. Open fails when that file is
    ''' missing, as Jet does, instead of letting SQLite create an empty file.
    ''' </summary>
    Public Class OleDbConnection
        Implements IDisposable

        Private ReadOnly path As String
        Friend sqlite As Mono.Data.Sqlite.SqliteConnection

        Public Sub New(ByVal connectionString As String)
            For Each part As String In connectionString.Split(";"c)
                Dim eq As Integer = part.IndexOf("="c)
                If eq > 0 AndAlso part.Substring(0, eq).Trim().ToLowerInvariant() = "data source" Then
                    path = part.Substring(eq + 1).Trim()
                End If
            Next
            If String.IsNullOrEmpty(path) Then Throw New ArgumentException("The connection string has no Data Source.")
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                If sqlite Is Nothing Then Return ConnectionState.Closed
                Return sqlite.State
            End Get
        End Property

        Public Sub Open()
            If State = ConnectionState.Open Then Return
            Dim file As String = path
            ' Windows paths built with "\" also name the file on Linux.
            If Not System.IO.File.Exists(file) AndAlso System.IO.Path.DirectorySeparatorChar <> "\"c Then file = file.Replace("\"c, System.IO.Path.DirectorySeparatorChar)
            If Not System.IO.File.Exists(file) Then Throw New OleDbException("Could not find file '" & path & "'.")
            Try
                sqlite = New Mono.Data.Sqlite.SqliteConnection("Data Source=" & file)
                sqlite.Open()
            Catch ex As Exception
                sqlite = Nothing
                Throw New OleDbException(ex.Message, ex)
            End Try
        End Sub

        Public Sub Close()
            If sqlite IsNot Nothing Then sqlite.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If sqlite IsNot Nothing Then sqlite.Dispose()
            sqlite = Nothing
        End Sub
    End Class

    Public Class OleDbParameter
        Public Property Value As Object
    End Class

    ''' <summary>
    ''' Jet binds ? placeholders by position, so the names and types are not kept.
    ''' </summary>
    Public Class OleDbParameterCollection
        Inherits System.Collections.ObjectModel.Collection(Of OleDbParameter)

        Public Overloads Function Add(ByVal name As String, ByVal type As OleDbType) As OleDbParameter
            Dim p As New OleDbParameter
            Add(p)
            Return p
        End Function

        Public Function AddWithValue(ByVal name As String, ByVal value As Object) As OleDbParameter
            Dim p As New OleDbParameter With {.Value = value}
            Add(p)
            Return p
        End Function
    End Class

    ''' <summary>
    ''' A TableDirect command's text names a table, whose rows it reads, as in OleDb.
    ''' </summary>
    Public Class OleDbCommand
        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public Property CommandType As CommandType = CommandType.Text
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New(ByVal sql As String, ByVal conn As OleDbConnection)
            CommandText = sql
            Connection = conn
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Return Guarded(Function()
                               Using cmd As Mono.Data.Sqlite.SqliteCommand = ToSqlite()
                                   Return cmd.ExecuteNonQuery()
                               End Using
                           End Function)
        End Function

        ''' <summary>
        ''' Runs work, raising any failure as an OleDbException, which is what the callers catch.
        ''' </summary>
        Friend Shared Function Guarded(Of T)(ByVal work As Func(Of T)) As T
            Try
                Return work()
            Catch ex As OleDbException
                Throw
            Catch ex As Exception
                Throw New OleDbException(ex.Message, ex)
            End Try
        End Function

        ''' <summary>
        ''' Dates go in as 'yyyy-MM-dd HH:mm:ss' text, the form the program's own SQL writes.
        ''' </summary>
        Friend Function ToSqlite() As Mono.Data.Sqlite.SqliteCommand
            If Connection Is Nothing OrElse Connection.State <> ConnectionState.Open Then Throw New OleDbException("The connection is not open.")
            Dim sql As String = If(CommandType = CommandType.TableDirect, "SELECT * FROM [" & CommandText & "]", CommandText)
            Dim cmd As New Mono.Data.Sqlite.SqliteCommand(JetSql.Translate(sql), Connection.sqlite)
            For Each p As OleDbParameter In Parameters
                Dim v As Object = p.Value
                If v Is Nothing Then v = DBNull.Value
                If TypeOf v Is DateTime Then v = CDate(v).ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
                cmd.Parameters.Add(New Mono.Data.Sqlite.SqliteParameter With {.Value = v})
            Next
            Return cmd
        End Function

        Public Sub Dispose()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand

        Public Function Fill(ByVal dataSet As DataSet) As Integer
            Return Run(Function(da) da.Fill(dataSet))
        End Function

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Return Run(Function(da) da.Fill(dataTable))
        End Function

        Private Function Run(ByVal fill As Func(Of Mono.Data.Sqlite.SqliteDataAdapter, Integer)) As Integer
            Return OleDbCommand.Guarded(Function()
                                            Using cmd As Mono.Data.Sqlite.SqliteCommand = SelectCommand.ToSqlite(), da As New Mono.Data.Sqlite.SqliteDataAdapter(cmd)
                                                Return fill(da)
                                            End Using
                                        End Function)
        End Function

        Public Sub Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' Rewrites the Jet SQL the program sends into SQLite SQL. Outside quoted text:
    ''' #MM/dd/yyyy HH:mm# dates become 'yyyy-MM-dd HH:mm:ss' text, "double-quoted" strings become
    ''' 'single-quoted' ones, and &amp; becomes ||, a [column] beside it IFNULL([column],''), since
    ''' Jet's &amp; treats Null as empty text while SQLite's || gives NULL. ? stays.
    ''' </summary>
    Friend NotInheritable Class JetSql

        Public Shared Function Translate(ByVal sql As String) As String
            Dim tokens As New List(Of String)
            Dim i As Integer = 0
            While i < sql.Length
                Dim c As Char = sql(i)
                Dim j As Integer = i + 1
                Select Case c
                    Case "'"c, """"c
                        ' A doubled quote inside the string is an escaped quote.
                        While j < sql.Length
                            If sql(j) = c Then
                                If j + 1 < sql.Length AndAlso sql(j + 1) = c Then j += 1 Else Exit While
                            End If
                            j += 1
                        End While
                        j = Math.Min(j + 1, sql.Length)
                    Case "["c, "#"c
                        Dim close As Integer = sql.IndexOf(If(c = "["c, "]"c, "#"c), i + 1)
                        j = If(close < 0, sql.Length, close + 1)
                End Select
                tokens.Add(sql.Substring(i, j - i))
                i = j
            End While

            For k As Integer = 0 To tokens.Count - 1
                Dim t As String = tokens(k)
                If t.StartsWith("""") Then
                    tokens(k) = "'" & t.Substring(1, Math.Max(t.Length - 2, 0)).Replace("""""", """").Replace("'", "''") & "'"
                ElseIf t.StartsWith("#") Then
                    tokens(k) = JetDate(t)
                End If
            Next

            For k As Integer = 0 To tokens.Count - 1
                If tokens(k) = "&" Then
                    tokens(k) = "||"
                    WrapNull(tokens, k, -1)
                    WrapNull(tokens, k, 1)
                End If
            Next
            Return String.Concat(tokens)
        End Function

        ''' <summary>
        ''' Wraps the operand next to the &amp; at k (step -1 for the left, 1 for the right) when it
        ''' is a [column].
        ''' </summary>
        Private Shared Sub WrapNull(ByVal tokens As List(Of String), ByVal k As Integer, ByVal stepBy As Integer)
            Dim n As Integer = k + stepBy
            While n >= 0 AndAlso n < tokens.Count AndAlso tokens(n).Trim() = ""
                n += stepBy
            End While
            If n >= 0 AndAlso n < tokens.Count AndAlso tokens(n).StartsWith("[") Then tokens(n) = "IFNULL(" & tokens(n) & ",'')"
        End Sub

        ''' <summary>
        ''' #01/31/2026 23:59# (month first, as Jet reads it) gives '2026-01-31 23:59:00'.
        ''' </summary>
        Private Shared Function JetDate(ByVal token As String) As String
            Dim d As DateTime
            If Not DateTime.TryParseExact(token.Trim("#"c), "MM/dd/yyyy HH:mm", System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.None, d) Then
                Throw New OleDbException("Syntax error in date in query expression '" & token & "'.")
            End If
            Return "'" & d.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "'"
        End Function
    End Class

End Namespace

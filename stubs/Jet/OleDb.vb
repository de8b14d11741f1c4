' Stands in for the Microsoft Jet 4.0 OLE DB provider behind System.Data.OleDb (Mono's OleDb is not
' implemented): just the members the program calls, done by SQLite through Mono.Data.Sqlite.
' Data Source is taken from the Jet connection string; Provider and the password are ignored. The Jet
' dialect of the program's SQL is rewritten on the way; values read back have Jet's types.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Private ReadOnly cs As String
        Friend Db As SqliteConnection
        Friend Types As Dictionary(Of String, String)   ' column name -> declared type, for aggregates

        Public Sub New(connectionString As String)
            cs = connectionString
        End Sub

        Friend Shared Function FileOf(connectionString As String) As String
            Dim m = Regex.Match(connectionString, "Data Source\s*=\s*([^;]*)", RegexOptions.IgnoreCase)
            Return m.Groups(1).Value.Trim().Replace("\"c, "/"c)
        End Function

        Public Sub Open()
            If Db IsNot Nothing Then Throw New InvalidOperationException("The connection is already open.")
            ' Like Jet, a missing file is an error, not a new empty database.
            Dim c As New SqliteConnection("Data Source=" & FileOf(cs) & ";FailIfMissing=True")
            c.Open()
            Types = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Using cmd As New SqliteCommand("PRAGMA foreign_keys = ON", c)
                cmd.ExecuteNonQuery()
                cmd.CommandText = "SELECT p.name, p.type FROM sqlite_master m, pragma_table_info(m.name) p WHERE m.type = 'table'"
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        Types(r.GetString(0)) = r.GetString(1)
                    End While
                End Using
            End Using
            Db = c
        End Sub

        Public Sub Close()
            If Db IsNot Nothing Then Db.Dispose()
            Db = Nothing
        End Sub
    End Class

    Public Class OleDbCommand
        Private ReadOnly sql As String
        Private ReadOnly conn As OleDbConnection

        Public Sub New(cmdText As String, connection As OleDbConnection)
            sql = cmdText
            conn = connection
        End Sub

        ' Jet SQL to SQLite, outside the '...' literals: #date# (as VB writes a Date, current culture)
        ' becomes 'yyyy-MM-dd', Now() the local time, text + '...' (or '...' + text) ||, and True and
        ' False Jet's -1 and 0 (so Order By a Yes/No column puts True first ascending, as in Jet).
        Friend Shared Function ToSqlite(jetSql As String) As String
            Dim parts = Regex.Split(jetSql, "('(?:[^']|'')*')")
            For i = 0 To parts.Length - 1 Step 2
                Dim p = Regex.Replace(parts(i), "#([^#]*)#", Function(m) "'" & Date.Parse(m.Groups(1).Value, CultureInfo.CurrentCulture).ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & "'")
                p = Regex.Replace(p, "\bNow\s*\(\s*\)", "datetime('now', 'localtime')", RegexOptions.IgnoreCase)
                p = Regex.Replace(p, "\b(True|False)\b", Function(m) If(m.Value.ToLowerInvariant() = "true", "-1", "0"), RegexOptions.IgnoreCase)
                If i > 0 Then p = Regex.Replace(p, "^\s*\+", " ||")
                If i < parts.Length - 1 Then p = Regex.Replace(p, "\+\s*$", "|| ")
                parts(i) = p
            Next
            Return String.Concat(parts)
        End Function

        ' Positional ? parameters, in the order they are added, as Jet takes them.
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Private Function Make() As SqliteCommand
            If conn.Db Is Nothing Then Throw New InvalidOperationException("The connection is not open.")
            Dim c As New SqliteCommand(ToSqlite(sql), conn.Db)
            For Each v In Parameters.Values
                c.Parameters.Add(New SqliteParameter With {.Value = v})
            Next
            Return c
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Make().ExecuteReader(), sql, conn.Types)
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using c = Make()
                Return c.ExecuteNonQuery()
            End Using
        End Function
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Values As New List(Of Object)

        Public Sub AddWithValue(parameterName As String, value As Object)
            Values.Add(value)
        End Sub
    End Class

    Public Class OleDbDataReader
        Private ReadOnly r As SqliteDataReader
        Private ReadOnly jetTypes() As Type   ' Nothing: as SQLite gives it

        Friend Sub New(reader As SqliteDataReader, jetSql As String, types As Dictionary(Of String, String))
            r = reader
            ' An aggregate (Sum, Min, Max, Avg) of a column has that column's type, as in Jet.
            Dim agg As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each m As Match In Regex.Matches(jetSql, "\b(?:Sum|Min|Max|Avg)\s*\(\s*(?:\w+\.)?(\w+)\s*\)(?:\s+As\s+(\w+))?", RegexOptions.IgnoreCase)
                agg(If(m.Groups(2).Success, m.Groups(2).Value, m.Value)) = m.Groups(1).Value
            Next
            ReDim jetTypes(r.FieldCount - 1)
            For i = 0 To r.FieldCount - 1
                Dim decl = r.GetDataTypeName(i)
                If String.IsNullOrEmpty(decl) AndAlso agg.ContainsKey(r.GetName(i)) Then types.TryGetValue(agg(r.GetName(i)), decl)
                Select Case Regex.Match(If(decl, "").ToUpperInvariant(), "^\w*").Value
                    Case "CURRENCY" : jetTypes(i) = GetType(Decimal)
                    Case "DATETIME" : jetTypes(i) = GetType(Date)
                    Case "BIT" : jetTypes(i) = GetType(Boolean)
                    Case "INTEGER", "INT" : jetTypes(i) = GetType(Integer)
                    Case "TEXT" : jetTypes(i) = GetType(String)
                End Select
            Next
        End Sub

        Public Function Read() As Boolean
            Return r.Read()
        End Function

        Public Sub Close()
            r.Close()
        End Sub

        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Function GetOrdinal(name As String) As Integer
            Return r.GetOrdinal(name)
        End Function

        Public Function GetValue(ordinal As Integer) As Object
            Dim v = r.GetValue(ordinal)
            Dim t = If(jetTypes(ordinal), If(TypeOf v Is Long, GetType(Integer), Nothing))   ' Count: Long in Jet
            If t Is Nothing OrElse TypeOf v Is DBNull Then Return v
            Return Convert.ChangeType(v, t, CultureInfo.InvariantCulture)
        End Function

        Public Function GetInt32(ordinal As Integer) As Integer
            Return DirectCast(GetValue(ordinal), Integer)
        End Function

        Public Function GetString(ordinal As Integer) As String
            Return DirectCast(GetValue(ordinal), String)
        End Function

        Public Function IsDBNull(ordinal As Integer) As Boolean
            Return r.IsDBNull(ordinal)
        End Function

        Friend ReadOnly Property FieldCount As Integer
            Get
                Return r.FieldCount
            End Get
        End Property

        Friend Function GetName(ordinal As Integer) As String
            Return r.GetName(ordinal)
        End Function

        Friend Function FieldType(ordinal As Integer) As Type
            Return If(jetTypes(ordinal), GetType(Object))
        End Function
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly sql As String
        Private ReadOnly cs As String

        Public Sub New(selectCommandText As String, selectConnectionString As String)
            sql = selectCommandText
            cs = selectConnectionString
        End Sub

        ' Fills a table of that name with the rows, typed as the reader gives them, on a connection of its own.
        Public Function Fill(dataSet As DataSet, srcTable As String) As Integer
            Dim c As New OleDbConnection(cs)
            c.Open()
            Try
                Dim r = New OleDbCommand(sql, c).ExecuteReader()
                Dim t = If(dataSet.Tables(srcTable), dataSet.Tables.Add(srcTable))
                Dim names(r.FieldCount - 1) As String
                For i = 0 To names.Length - 1
                    names(i) = r.GetName(i)
                    If Not t.Columns.Contains(names(i)) Then t.Columns.Add(names(i), r.FieldType(i))
                Next
                Dim n = 0
                While r.Read()
                    Dim row = t.NewRow()
                    For i = 0 To names.Length - 1
                        row(names(i)) = r.GetValue(i)
                    Next
                    t.Rows.Add(row)
                    n += 1
                End While
                r.Close()
                t.AcceptChanges()
                Return n
            Finally
                c.Close()
            End Try
        End Function
    End Class

End Namespace

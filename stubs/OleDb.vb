' Stand-in for the Jet 4.0 OLE DB provider, which exists only on Windows: the System.Data.OleDb
' classes and members that Registrar calls, handing on to SQLite through Mono.Data.Sqlite. Here a
' .mdb file is an SQLite database. Registrar.vbproj compiles this file in only off Windows, where
' these types win over the same names in System.Data.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbSchemaGuid
        Public Shared ReadOnly Tables As Guid = Guid.NewGuid()
    End Class

    Public Class OleDbConnection
        Friend ReadOnly Inner As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            ' Only Data Source is used; the path may hold backslashes, and the password is not read.
            Dim source As String = ""
            For Each part As String In connectionString.Split(";"c)
                Dim pair() As String = part.Split(New Char() {"="c}, 2)
                If pair.Length = 2 AndAlso String.Compare(pair(0).Trim(), "Data Source", True) = 0 Then
                    source = pair(1).Trim().Replace("\"c, Path.DirectorySeparatorChar)
                End If
            Next
            ' As with Jet, a missing file is an error, not a new database.
            Inner = New SqliteConnection("Data Source=" & source & ";FailIfMissing=True")
        End Sub

        Public Sub Open()
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        ' The user tables in a TABLE_NAME column, whatever the schema and restrictions asked.
        Public Function GetOleDbSchemaTable(ByVal schema As Guid, ByVal restrictions() As Object) As DataTable
            Dim tables As New DataTable
            Using cmd As New SqliteCommand("SELECT name AS TABLE_NAME FROM sqlite_master " & _
                    "WHERE type='table' AND name NOT LIKE 'sqlite%' ORDER BY name", Inner)
                tables.Load(cmd.ExecuteReader())
            End Using
            Return tables
        End Function
    End Class

    Public Class OleDbCommand
        Friend ReadOnly Inner As SqliteCommand
        Private ReadOnly _parameters As OleDbParameterCollection

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            Inner = New SqliteCommand(ToSqlite(cmdText), connection.Inner)
            _parameters = New OleDbParameterCollection(Inner)
        End Sub

        Public ReadOnly Property Parameters() As OleDbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        ' Jet SQL to SQLite: each "?" outside a literal becomes @p1, @p2... in order, and a table
        ' named by a number is bracketed (FROM 25 becomes FROM [25]).
        Private Shared Function ToSqlite(ByVal sql As String) As String
            Dim text As New StringBuilder
            Dim quoted As Boolean = False
            Dim count As Integer = 0
            For Each c As Char In sql
                If c = "'"c Then quoted = Not quoted
                If c = "?"c AndAlso Not quoted Then
                    count += 1
                    text.Append("@p" & count)
                Else
                    text.Append(c)
                End If
            Next
            Return Regex.Replace(text.ToString(), "\b(FROM|INTO|UPDATE)\s+(\d+)\b", "$1 [$2]", RegexOptions.IgnoreCase)
        End Function
    End Class

    Public Class OleDbParameterCollection
        Private ReadOnly command As SqliteCommand

        Friend Sub New(ByVal command As SqliteCommand)
            Me.command = command
        End Sub

        ' Parameters are bound by position, as Jet binds them: the name given is not used.
        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            command.Parameters.AddWithValue("@p" & (command.Parameters.Count + 1), value)
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Friend ReadOnly Inner As New SqliteDataAdapter
        Private _selectCommand As OleDbCommand

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Property SelectCommand() As OleDbCommand
            Get
                Return _selectCommand
            End Get
            Set(ByVal value As OleDbCommand)
                _selectCommand = value
                Inner.SelectCommand = value.Inner
            End Set
        End Property

        Public Function Fill(ByVal dataSet As DataSet) As Integer
            Return Inner.Fill(dataSet)
        End Function

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return Inner.Fill(dataSet, srcTable)
        End Function

        Public Function Update(ByVal dataSet As DataSet) As Integer
            Return Inner.Update(dataSet)
        End Function
    End Class

    Public Class OleDbCommandBuilder
        Private ReadOnly Inner As SqliteCommandBuilder

        Public Sub New(ByVal adapter As OleDbDataAdapter)
            Inner = New SqliteCommandBuilder(adapter.Inner)
        End Sub

        Public Property QuotePrefix() As String
            Get
                Return Inner.QuotePrefix
            End Get
            Set(ByVal value As String)
                Inner.QuotePrefix = value
            End Set
        End Property

        Public Property QuoteSuffix() As String
            Get
                Return Inner.QuoteSuffix
            End Get
            Set(ByVal value As String)
                Inner.QuoteSuffix = value
            End Set
        End Property
    End Class

End Namespace

' Stand-in for the Jet OLE DB provider (System.Data.OleDb), which is Windows' own and cannot be had
' here. It holds the members the program calls, in the program's namespace so that its unqualified
' names reach these classes, and hands the work to SQLite through Mono.Data.Sqlite.
Imports System.Text.RegularExpressions

Public Class OleDbConnection
    Friend ReadOnly sqlite As SqliteConnection

    ''' <summary>
    ''' Only the Data Source counts: backslashes become path separators, and a missing file fails
    ''' to open as it does under Jet.
    ''' </summary>
    Public Sub New(ByVal connection_string As String)
        Dim data_source As String = Regex.Match(connection_string, "Data Source=([^;]*)").Groups(1).Value
        sqlite = New SqliteConnection("Data Source=" & data_source.Replace("\"c, IO.Path.DirectorySeparatorChar) & ";FailIfMissing=True")
    End Sub

    Public ReadOnly Property State As ConnectionState
        Get
            Return sqlite.State
        End Get
    End Property

    Public Sub Open()
        sqlite.Open()
    End Sub

    Public Sub Close()
        sqlite.Close()
    End Sub
End Class

Public Class OleDbCommand
    Friend ReadOnly sqlite As SqliteCommand
    Public ReadOnly Property Parameters As OleDbParameterCollection

    ''' <summary>
    ''' Jet's "select top N ..." becomes SQLite's "select ... limit N".
    ''' </summary>
    Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
        Dim top As Match = Regex.Match(sql, "^select\s+top\s+(\d+)\s+(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        If top.Success Then sql = "select " & top.Groups(2).Value & " limit " & top.Groups(1).Value
        sqlite = New SqliteCommand(sql, connection.sqlite)
        Parameters = New OleDbParameterCollection(sqlite)
    End Sub

    Public Function ExecuteReader() As OleDbDataReader
        Return New OleDbDataReader(sqlite.ExecuteReader())
    End Function
End Class

Public Class OleDbParameterCollection
    Private ReadOnly command As SqliteCommand

    Friend Sub New(ByVal command As SqliteCommand)
        Me.command = command
    End Sub

    ''' <summary>
    ''' The "?" placeholders take their values by position, so the name is not passed on.
    ''' </summary>
    Public Sub AddWithValue(ByVal parameter_name As String, ByVal value As Object)
        command.Parameters.Add(New SqliteParameter() With {.Value = value})
    End Sub
End Class

Public Class OleDbDataReader
    Private ReadOnly reader As SqliteDataReader

    Friend Sub New(ByVal reader As SqliteDataReader)
        Me.reader = reader
    End Sub

    Public Function Read() As Boolean
        Return reader.Read()
    End Function

    Default Public ReadOnly Property Item(ByVal column_name As String) As Object
        Get
            Return reader(column_name)
        End Get
    End Property

    Public Sub Close()
        reader.Close()
    End Sub
End Class

Public Class OleDbDataAdapter
    Public ReadOnly Property SelectCommand As OleDbCommand

    Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
        SelectCommand = New OleDbCommand(sql, connection)
    End Sub

    Public Function Fill(ByVal data_set As DataSet, ByVal table_name As String) As Integer
        Return New SqliteDataAdapter(SelectCommand.sqlite).Fill(data_set, table_name)
    End Function
End Class

' STAND-IN for the Jet OLE DB provider (System.Data.OleDb over Microsoft.Jet.OLEDB.4.0), which Mono
' does not implement. Blocker and WelreLor compile this file in, so their code stays as written. Only
' the members the programs call; the work is handed to SQLite through Mono.Data.Sqlite, and the SQL
' is answered as Jet would: "Delete * From", Yes/No, ? bound by position, DateValue(), Sum over
' amounts stored as currency text. A reader holds its rows in memory, so it blocks no later write.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        [Date] = 7
    End Enum

    Public Class OleDbConnection
        Implements IDisposable

        Friend ReadOnly Sqlite As SqliteConnection

        Shared Sub New()
            SqliteFunction.RegisterFunction(GetType(JetDateValue))
            SqliteFunction.RegisterFunction(GetType(JetNumber))
        End Sub

        Public Sub New(ByVal connectionString As String)
            ' The database password is not needed; a path written with backslashes is taken as it is meant.
            Dim source As String = Regex.Match(connectionString, "Data Source=([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value
            Sqlite = New SqliteConnection("Data Source=" & source.Replace("\", "/") & ";FailIfMissing=True")
        End Sub

        Public Sub Open()
            Sqlite.Open()
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Sqlite.Dispose()
        End Sub
    End Class

    Public Class OleDbParameter
        Public Property Value As Object
    End Class

    Public Class OleDbParameterCollection
        Inherits List(Of OleDbParameter)

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Dim p As New OleDbParameter With {.Value = value}
            MyBase.Add(p)
            Return p
        End Function

        Public Overloads Function Add(ByVal parameterName As String, ByVal type As OleDbType) As OleDbParameter
            Return AddWithValue(parameterName, Nothing)
        End Function
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, Optional ByVal connection As OleDbConnection = Nothing)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Using c As SqliteCommand = ToSqlite()
                Return c.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Load())
        End Function

        Friend Function Load() As DataTable
            Dim table As New DataTable
            Using c As SqliteCommand = ToSqlite(), r As SqliteDataReader = c.ExecuteReader()
                For i As Integer = 0 To r.FieldCount - 1
                    table.Columns.Add(r.GetName(i), GetType(Object))
                Next
                While r.Read()
                    Dim values(r.FieldCount - 1) As Object
                    r.GetValues(values)
                    table.Rows.Add(values)
                End While
            End Using
            Return table
        End Function

        ''' <summary>Jet SQL to SQLite: each ? becomes @pN, bound by position to the Nth parameter.</summary>
        Private Function ToSqlite() As SqliteCommand
            Dim sql As String = Regex.Replace(CommandText, "\bDelete\s+\*\s+From\b", "Delete From", RegexOptions.IgnoreCase)
            sql = Regex.Replace(sql, "=\s*Yes\b", "= 1", RegexOptions.IgnoreCase)
            sql = Regex.Replace(sql, "=\s*No\b", "= 0", RegexOptions.IgnoreCase)
            sql = Regex.Replace(sql, "DateValue\s*\(([^)]*)\)\s*=\s*(\?|'[^']*')", "DateValue($1) = DateValue($2)", RegexOptions.IgnoreCase)
            sql = Regex.Replace(sql, "\bSum\s*\(([^)]*)\)", Function(m) "Sum(" & Regex.Replace(m.Groups(1).Value, "\b[A-Za-z_]\w*\b", "JetNumber($0)") & ")", RegexOptions.IgnoreCase)
            Dim count As Integer = 0
            sql = Regex.Replace(sql, "'[^']*'|\?", Function(m)
                                                       If m.Value <> "?" Then Return m.Value
                                                       count += 1
                                                       Return "@p" & count
                                                   End Function)
            Dim c As New SqliteCommand(sql, Connection.Sqlite)
            For i As Integer = 0 To Math.Min(count, Parameters.Count) - 1
                Dim value As Object = Parameters(i).Value
                If TypeOf value Is Date Then value = CDate(value).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
                If TypeOf value Is Boolean Then value = If(CBool(value), 1, 0)
                c.Parameters.Add(New SqliteParameter("@p" & (i + 1), If(value, DBNull.Value)))
            Next
            Return c
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class OleDbDataReader
        Private ReadOnly rows As DataTable
        Private at As Integer = -1

        Friend Sub New(ByVal rows As DataTable)
            Me.rows = rows
        End Sub

        Public Function Read() As Boolean
            at += 1
            Return at < rows.Rows.Count
        End Function

        Default Public ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return rows.Rows(at)(ordinal)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return rows.Rows(at)(name)
            End Get
        End Property

        Public Sub Close()
            at = rows.Rows.Count
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable

        Public Property SelectCommand As OleDbCommand

        Public Function Fill(ByVal dataSet As DataSet) As Integer
            Dim table As DataTable = SelectCommand.Load()
            dataSet.Tables.Add(table)
            Return table.Rows.Count
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ''' <summary>Jet's DateValue: the date part of a date or of date text, so that the two sides compare.</summary>
    <SqliteFunction(Name:="DateValue", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetDateValue
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim d As Date
            If Date.TryParse(Convert.ToString(args(0), CultureInfo.CurrentCulture), d) Then Return d.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
            Return Nothing
        End Function
    End Class

    ''' <summary>Jet turns amount text such as "$1,234.50" into the column's number type before it adds.</summary>
    <SqliteFunction(Name:="JetNumber", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetNumber
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim n As Double
            If TypeOf args(0) Is String AndAlso Double.TryParse(CStr(args(0)), NumberStyles.Any, CultureInfo.CurrentCulture, n) Then Return n
            If TypeOf args(0) Is String Then Return Nothing
            Return args(0)
        End Function
    End Class
End Namespace

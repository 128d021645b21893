' Stand-in for the Jet database engine behind System.Data.OleDb, which Mono does not have.
' The file named by the connection string's Data Source is a DataSet in XML with its schema:
' it is read on Open and written back on Close, and the statements that the program uses run on its tables.
Imports System.IO
Imports System.Text.RegularExpressions

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Public Property ConnectionString As String
        Friend Data As DataSet

        Private ReadOnly Property DataSource As String
            Get
                Return Regex.Match(ConnectionString, "Data Source=([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value
            End Get
        End Property

        ''' <summary>
        ''' A second Open rereads the file and drops unsaved changes, unlike OleDb, which throws
        ''' InvalidOperationException on an open connection.
        ''' </summary>
        Public Sub Open()
            Data = New DataSet()
            Using file As New FileStream(DataSource, FileMode.Open, FileAccess.Read)
                Data.ReadXml(file, XmlReadMode.ReadSchema)
            End Using
        End Sub

        Public Sub Close()
            If Data Is Nothing Then Return
            Using file As New FileStream(DataSource, FileMode.Create, FileAccess.Write)
                Data.WriteXml(file, XmlWriteMode.WriteSchema)
            End Using
            Data = Nothing
        End Sub

        Public Function CreateCommand() As OleDbCommand
            Return New OleDbCommand(Nothing, Me)
        End Function
    End Class

    Public Class OleDbParameterCollection
        Inherits List(Of Object)

        ''' <summary>
        ''' The name is dropped and the value appended, so values bind to the ? markers by position
        ''' as in OleDb, but nothing is returned, unlike the real method.
        ''' </summary>
        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Add(value)
        End Sub
    End Class

    Public Class OleDbCommand
        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Query())
        End Function

        ' SELECT columns FROM table, with an optional WHERE column=?
        Friend Function Query() As DataTable
            Dim m As Match = Parse("^\s*SELECT\s+(.+?)\s+FROM\s+(\w+)(?:\s+WHERE\s+(\w+)\s*=\s*\?)?\s*$")
            Dim table As DataTable = Connection.Data.Tables(m.Groups(2).Value)
            Dim result As DataTable = table.Clone()
            For Each row As DataRow In table.Rows
                If Not m.Groups(3).Success OrElse Object.Equals(row(m.Groups(3).Value), Parameters(0)) Then result.ImportRow(row)
            Next
            Return New DataView(result).ToTable(table.TableName, False, m.Groups(1).Value.Split(","c).Select(Function(column) column.Trim()).ToArray())
        End Function

        ' INSERT INTO table(columns)values(?, ...) and Jet's DELETE columns FROM table
        Public Function ExecuteNonQuery() As Integer
            ' Every row is removed, and a WHERE clause fails to parse, unlike Jet, which deletes
            ' only the matching rows.
            If Regex.IsMatch(CommandText, "^\s*DELETE\b", RegexOptions.IgnoreCase) Then
                Dim table As DataTable = Connection.Data.Tables(Parse("^\s*DELETE\s+(?:.*?\s+)?FROM\s+(\w+)\s*$").Groups(1).Value)
                Dim count As Integer = table.Rows.Count
                table.Rows.Clear()
                Return count
            End If
            Dim m As Match = Parse("^\s*INSERT\s+INTO\s+(\w+)\s*\(([^)]*)\)\s*VALUES\s*\(([^)]*)\)\s*$")
            Dim row As DataRow = Connection.Data.Tables(m.Groups(1).Value).NewRow()
            Dim columns As String() = m.Groups(2).Value.Split(","c)
            Dim values As String() = m.Groups(3).Value.Split(","c)
            For i As Integer = 0 To columns.Length - 1
                If values(i).Trim() <> "?" Then Throw New InvalidOperationException("Only ? values are supported: " & CommandText)
                row(columns(i).Trim()) = Parameters(i)
            Next
            row.Table.Rows.Add(row)
            Return 1
        End Function

        Private Function Parse(ByVal pattern As String) As Match
            Dim m As Match = Regex.Match(CommandText, pattern, RegexOptions.IgnoreCase)
            If Not m.Success Then Throw New InvalidOperationException("Syntax error in SQL statement: " & CommandText)
            Return m
        End Function
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand

        ''' <summary>
        ''' The new table keeps the source table's name rather than OleDb's default "Table".
        ''' </summary>
        Public Function Fill(ByVal dataSet As DataSet) As Integer
            Dim table As DataTable = SelectCommand.Query()
            dataSet.Tables.Add(table)
            Return table.Rows.Count
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly table As DataTable

        Public Sub New(ByVal table As DataTable)
            Me.table = table
        End Sub

        Public ReadOnly Property HasRows As Boolean
            Get
                Return table.Rows.Count > 0
            End Get
        End Property
    End Class

End Namespace

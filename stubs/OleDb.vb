' Stand-in for the Access database engine (the ACE OLE DB provider), which Mono lacks: Mono's
' System.Data.OleDb throws NotImplementedException in every member. Compiled into the program,
' these classes are taken instead of System.Data's. The database file is a DataSet written as
' XML with its schema, and a command runs the few SQL forms that Form1 sends.
Imports System.Data.Common
Imports System.Text.RegularExpressions
Imports Microsoft.VisualBasic.CompilerServices

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Private ReadOnly source As String
        Friend Data As DataSet

        Public Sub New(ByVal connectionString As String)
            Dim builder As New DbConnectionStringBuilder()
            builder.ConnectionString = connectionString
            source = CStr(builder("Data Source"))
        End Sub

        Public ReadOnly Property State() As ConnectionState
            Get
                Return If(Data Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        ' As the Access engine does, a connection that is already open is not opened again.
        Public Sub Open()
            If Data IsNot Nothing Then Throw New InvalidOperationException("The connection is already open.")
            Data = New DataSet()
            Data.ReadXml(source)
        End Sub

        Public Sub Close()
            Data = Nothing
        End Sub
    End Class

    ' OleDb binds ? placeholders by position, so only the values are kept.
    Public Class OleDbParameterCollection
        Inherits List(Of Object)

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

        Public Function ExecuteReader(Optional ByVal behavior As CommandBehavior = CommandBehavior.Default) As OleDbDataReader
            Return New OleDbDataReader(Execute())
        End Function

        ' Runs "select * from <table>" or "select <column> from <table>", with an optional
        ' "where <column> = ?" or "where <column> like ?", then an optional "order by <column>".
        Friend Function Execute() As DataTable
            Dim sql As Match = Regex.Match(CommandText, "^\s*select\s+(\*|\w+)\s+from\s+(\w+)(?:\s+where\s+(\w+)\s+(=|like)\s+\?)?(?:\s+order\s+by\s+(\w+))?\s*$", RegexOptions.IgnoreCase)
            If Not sql.Success Then Throw New InvalidOperationException("Syntax not supported: " & CommandText)
            Dim table As DataTable = Connection.Data.Tables(sql.Groups(2).Value)
            Dim result As DataTable = table.Clone()
            For Each row As DataRow In table.Rows
                If Not sql.Groups(3).Success OrElse Matches(row(sql.Groups(3).Value), sql.Groups(4).Value, Parameters(0)) Then
                    result.ImportRow(row)
                End If
            Next
            If sql.Groups(5).Success Then result.DefaultView.Sort = sql.Groups(5).Value
            If sql.Groups(1).Value = "*" Then Return result.DefaultView.ToTable()
            Return result.DefaultView.ToTable(False, sql.Groups(1).Value)
        End Function

        ' As Access does, = compares text without regard to case, and like matches the value's
        ' text form, as Visual Basic converts it, against the pattern.
        Private Shared Function Matches(ByVal value As Object, ByVal op As String, ByVal parameter As Object) As Boolean
            If IsDBNull(value) Then Return False
            If op = "=" Then Return String.Compare(CStr(value), CStr(parameter), True) = 0
            Return LikeOperator.LikeString(CStr(value), CStr(parameter), CompareMethod.Text)
        End Function
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand

        ' Adds the result's rows to the named table, which Merge creates the first time, and
        ' leaves the connection as it found it.
        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Dim connection As OleDbConnection = SelectCommand.Connection
            Dim wasClosed As Boolean = connection.State = ConnectionState.Closed
            If wasClosed Then connection.Open()
            Try
                Dim result As DataTable = SelectCommand.Execute()
                result.TableName = srcTable
                dataSet.Merge(result)
                Return result.Rows.Count
            Finally
                If wasClosed Then connection.Close()
            End Try
        End Function
    End Class

    ' GetString, GetDouble and GetDateTime throw InvalidCastException on an empty field or a
    ' value of another type.
    Public Class OleDbDataReader
        Private ReadOnly reader As DataTableReader

        Friend Sub New(ByVal result As DataTable)
            reader = result.CreateDataReader()
        End Sub

        Public Function Read() As Boolean
            Return reader.Read()
        End Function

        Default Public ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return reader(ordinal)
            End Get
        End Property

        Public Function GetString(ByVal ordinal As Integer) As String
            Return reader.GetString(ordinal)
        End Function

        Public Function GetDouble(ByVal ordinal As Integer) As Double
            Return reader.GetDouble(ordinal)
        End Function

        Public Function GetDateTime(ByVal ordinal As Integer) As Date
            Return reader.GetDateTime(ordinal)
        End Function
    End Class
End Namespace

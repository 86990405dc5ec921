' Stand-in for the Access database engine (System.Data.OleDb with the ACE provider), which Mono does
' not implement. It keeps the OleDb names the program calls and hands the work on to SQLite through
' Mono.Data.Sqlite: the Data Source file (TC_DB.accdb) is a SQLite file. Parameters are positional,
' in the order they were added, as in OleDb.
Imports Mono.Data.Sqlite

Public Module OleDb

    Public Enum OleDbType
        [Integer] = 3
        SmallInt = 2
        WChar = 130
        [Date] = 7
    End Enum

    Public Class OleDbConnection
        Implements IDisposable
        Private str_ConnectionString As String = ""
        Friend Inner As SqliteConnection

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Property ConnectionString As String
            Get
                Return str_ConnectionString
            End Get
            Set(value As String)
                str_ConnectionString = value
                ' Only the Data Source of the OleDb string means anything to SQLite.
                Dim source As String = ""
                For Each part As String In value.Split(";"c)
                    Dim pair() As String = part.Split(New Char() {"="c}, 2)
                    If pair.Length = 2 AndAlso pair(0).Trim().Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then source = pair(1).Trim()
                Next
                Inner = New SqliteConnection("Data Source=" & source & ";Version=3;FailIfMissing=True")
            End Set
        End Property

        Public ReadOnly Property State As ConnectionState
            Get
                If Inner Is Nothing Then Return ConnectionState.Closed
                Return Inner.State
            End Get
        End Property

        Public Sub Open()
            Inner.Open()
        End Sub

        Public Sub Close()
            If Inner IsNot Nothing Then Inner.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    Public Class OleDbParameter
        Public Property ParameterName As String
        Public Property OleDbType As OleDbType
        Public Property Size As Integer
        Public Property Value As Object
    End Class

    Public Class OleDbParameterCollection
        Inherits System.Collections.ObjectModel.Collection(Of OleDbParameter)

        Public Overloads Function Add(name As String, type As OleDbType, Optional size As Integer = 0) As OleDbParameter
            Dim prm As New OleDbParameter With {.ParameterName = name, .OleDbType = type, .Size = size}
            MyBase.Add(prm)
            Return prm
        End Function

        Public Function AddWithValue(name As String, value As Object) As OleDbParameter
            ' The type is always WChar here, whereas OleDb infers it from the value; Build never
            ' reads the type, so the value reaches SQLite as its own .NET type.
            Dim prm As New OleDbParameter With {.ParameterName = name, .OleDbType = OleDbType.WChar, .Value = value}
            MyBase.Add(prm)
            Return prm
        End Function

        Default Public Overloads ReadOnly Property Item(name As String) As OleDbParameter
            Get
                For Each prm As OleDbParameter In Me
                    If prm.ParameterName = name Then Return prm
                Next
                Throw New IndexOutOfRangeException(name)
            End Get
        End Property
    End Class

    Public Class OleDbCommand
        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(sql As String, connection As OleDbConnection)
            CommandText = sql
            Me.Connection = connection
        End Sub

        ' Each "?" takes the next parameter, by its place in the collection.
        Friend Function Build() As SqliteCommand
            Dim cmd As New SqliteCommand(CommandText, Connection.Inner)
            For Each prm As OleDbParameter In Parameters
                Dim value As Object = prm.Value
                If value Is Nothing Then value = DBNull.Value
                ' Only Value is passed on, so the name, OleDbType and Size are dropped, and no
                ' conversion to the declared type happens as it would in OleDb.
                cmd.Parameters.Add(New SqliteParameter() With {.Value = value})
            Next
            Return cmd
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Build().ExecuteNonQuery()
        End Function

        Public Function ExecuteScalar() As Object
            Return Build().ExecuteScalar()
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Build().ExecuteReader())
        End Function
    End Class

    Public Class OleDbDataReader
        Implements IDisposable
        Private ReadOnly Inner As SqliteDataReader

        Friend Sub New(reader As SqliteDataReader)
            Inner = reader
        End Sub

        Public Function Read() As Boolean
            Return Inner.Read()
        End Function

        Public ReadOnly Property HasRows As Boolean
            Get
                Return Inner.HasRows
            End Get
        End Property

        Public Function GetString(ordinal As Integer) As String
            ' Any column type comes back as its text, and a NULL column as an empty string, where
            ' OleDb's GetString throws InvalidCastException for both.
            Return Convert.ToString(Inner.GetValue(ordinal))
        End Function

        Public Function GetValue(ordinal As Integer) As Object
            Return Inner.GetValue(ordinal)
        End Function

        Public Function IsDBNull(ordinal As Integer) As Boolean
            Return Inner.IsDBNull(ordinal)
        End Function

        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return Inner(name)
            End Get
        End Property

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand

        Public Sub New()
        End Sub

        Public Sub New(sql As String, connection As OleDbConnection)
            SelectCommand = New OleDbCommand(sql, connection)
        End Sub

        Public Function Fill(dataSet As DataSet, tableName As String) As Integer
            Return New SqliteDataAdapter(SelectCommand.Build()).Fill(dataSet, tableName)
        End Function

        Public Function Fill(dataTable As DataTable) As Integer
            Return New SqliteDataAdapter(SelectCommand.Build()).Fill(dataTable)
        End Function
    End Class

End Module

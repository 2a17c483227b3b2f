' Stand-in for the Access database engine (the Jet/ACE OLE DB provider behind System.Data.OleDb),
' which Mono does not have. It keeps the database in a SQLite file at the connection string's
' Data Source and, the first time, creates its tables from the schema file of the same name with
' the ending .sql. Only the members that the program calls are here.
Imports System.Data.Common
Imports System.Data.SQLite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend ReadOnly Inner As SQLiteConnection
        Private ReadOnly file As String

        Public Sub New(ByVal connectionString As String)
            Dim builder As New DbConnectionStringBuilder()
            builder.ConnectionString = connectionString
            file = builder("Data Source").ToString()
            Inner = New SQLiteConnection("Data Source=" & file)
        End Sub

        Public Sub Open()
            Dim isNew As Boolean = Not IO.File.Exists(file)
            Inner.Open()
            If isNew Then
                Using create As New SQLiteCommand(IO.File.ReadAllText(IO.Path.ChangeExtension(file, ".sql")), Inner)
                    create.ExecuteNonQuery()
                End Using
            End If
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Values As New List(Of Object)

        ' OLE DB parameters bind by position to the ? marks; the name is not used.
        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Values.Add(value)
        End Sub
    End Class

    Public Class OleDbCommand
        Private ReadOnly sql As String
        Private ReadOnly connection As OleDbConnection
        Public ReadOnly Parameters As New OleDbParameterCollection

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            sql = cmdText
            Me.connection = connection
        End Sub

        Friend Function Prepared() As SQLiteCommand
            Dim cmd As New SQLiteCommand(sql, connection.Inner)
            For Each value As Object In Parameters.Values
                cmd.Parameters.Add(New SQLiteParameter With {.Value = value})
            Next
            Return cmd
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Prepared().ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Prepared().ExecuteNonQuery()
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly reader As SQLiteDataReader

        Friend Sub New(ByVal reader As SQLiteDataReader)
            Me.reader = reader
        End Sub

        Public Function Read() As Boolean
            Return reader.Read()
        End Function

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return reader(name)
            End Get
        End Property

        Public Sub Close()
            reader.Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly command As OleDbCommand

        Public Sub New(ByVal selectCommandText As String, ByVal connection As OleDbConnection)
            command = New OleDbCommand(selectCommandText, connection)
        End Sub

        Public Function Fill(ByVal table As DataTable) As Integer
            Using adapter As New SQLiteDataAdapter(command.Prepared())
                Return adapter.Fill(table)
            End Using
        End Function
    End Class
End Namespace

' Stand-in for SQL Server Compact: the SqlCe classes the program calls, handing on to SQLite
' (Mono.Data.Sqlite); the database is one SQLite file named by the connection string.
Imports Mono.Data.Sqlite

Public Class SqlCeConnection
    Implements IDisposable
    Friend ReadOnly Inner As New SqliteConnection()

    Public Sub New()
    End Sub

    Public Sub New(ByVal sConnectionString As String)
        Inner.ConnectionString = sConnectionString
    End Sub

    Public Property ConnectionString As String
        Get
            Return Inner.ConnectionString
        End Get
        Set(value As String)
            Inner.ConnectionString = value
        End Set
    End Property

    Public ReadOnly Property State As ConnectionState
        Get
            Return Inner.State
        End Get
    End Property

    Public Sub Open()
        Inner.Open()
    End Sub

    Public Sub Close()
        Inner.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Inner.Dispose()
    End Sub
End Class

Public Class SqlCeCommand
    Implements IDisposable
    Friend ReadOnly Inner As SqliteCommand
    Private cConnection As SqlCeConnection

    Public Sub New()
        Inner = New SqliteCommand()
    End Sub

    Friend Sub New(ByVal cmd As SqliteCommand)
        Inner = cmd
    End Sub

    Public Sub New(ByVal sSQL As String, ByVal Conn As SqlCeConnection)
        Me.New()
        CommandText = sSQL
        Connection = Conn
    End Sub

    Public Property CommandText As String
        Get
            Return Inner.CommandText
        End Get
        Set(value As String)
            Inner.CommandText = value
        End Set
    End Property

    Public Property Connection As SqlCeConnection
        Get
            Return cConnection
        End Get
        Set(value As SqlCeConnection)
            ' Setting Nothing here throws NullReferenceException from value.Inner, unlike
            ' SqlCeCommand, which accepts a null connection.
            cConnection = value
            Inner.Connection = value.Inner
        End Set
    End Property

    Public ReadOnly Property Parameters As New SqlCeParameterCollection(Me)

    Public Function ExecuteNonQuery() As Integer
        Try
            Return Inner.ExecuteNonQuery()
        Catch ex As SqliteException
            Throw New SqlCeException(ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Errors reach the caller as SqliteException, unlike SQL Server Compact, which raises
    ''' SqlCeException; of these wrappers, only ExecuteNonQuery converts the exception.
    ''' </summary>
    Public Function ExecuteScalar() As Object
        Return Inner.ExecuteScalar()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Inner.Dispose()
    End Sub
End Class

Public Class SqlCeDataAdapter
    Implements IDisposable
    Friend ReadOnly Inner As SqliteDataAdapter

    Public Sub New(ByVal sSQL As String, ByVal Conn As SqlCeConnection)
        Inner = New SqliteDataAdapter(sSQL, Conn.Inner)
        SelectCommand = New SqlCeCommand(Inner.SelectCommand)
    End Sub

    Public ReadOnly Property SelectCommand As SqlCeCommand

    Public Function Fill(ByVal dt As DataTable) As Integer
        Return Inner.Fill(dt)
    End Function

    Public Function Update(ByVal dt As DataTable) As Integer
        Return Inner.Update(dt)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Inner.Dispose()
    End Sub
End Class

Public Class SqlCeParameterCollection
    Private ReadOnly cCommand As SqlCeCommand

    Friend Sub New(ByVal cmd As SqlCeCommand)
        cCommand = cmd
    End Sub

    Public Sub AddWithValue(ByVal sName As String, ByVal oValue As Object)
        cCommand.Inner.Parameters.AddWithValue(sName, oValue)
    End Sub

    Public Sub Clear()
        cCommand.Inner.Parameters.Clear()
    End Sub
End Class

Public Class SqlCeCommandBuilder
    Private ReadOnly Inner As SqliteCommandBuilder

    Public Sub New(ByVal da As SqlCeDataAdapter)
        Inner = New SqliteCommandBuilder(da.Inner)
    End Sub
End Class

Public Class SqlCeException
    Inherits System.Data.Common.DbException

    Public Sub New(ByVal sMessage As String, ByVal inner As Exception)
        MyBase.New(sMessage, inner)
    End Sub
End Class

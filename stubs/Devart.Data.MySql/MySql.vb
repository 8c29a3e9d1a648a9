' Stand-in for Devart dotConnect for MySQL (Devart.Data.MySql), which no package registry serves.
' It has only the members that TELRIRIA calls and hands every query on to MySqlConnector.
' Every connection goes to the database named by the TELRIRIA_DB environment variable (a
' MySqlConnector connection string); the connection strings written in the forms are not used.
Imports System.ComponentModel
Imports System.Data
Imports System.Text.RegularExpressions

Namespace Devart.Common
    ''' <summary>
    ''' Designer-side properties shared by the connections.
    ''' </summary>
    Public MustInherit Class DbConnectionBase
        Inherits Component

        Public Property Name As String
        Public Property Owner As Object
    End Class
End Namespace

Namespace Devart.Data.MySql
    Public Enum MySqlProtocol
        Tcp = 0
        Http = 1
    End Enum

    Public Class MySqlConnection
        Inherits Devart.Common.DbConnectionBase

        Public Const DefaultDatabase As String = "Server=127.0.0.1;Port=3306;Database=telriria;User ID=telriria;Password=telriria"

        Friend ReadOnly Inner As New MySqlConnector.MySqlConnection()

        ''' <summary>
        ''' Kept as the designer wrote it; the database actually used comes from TELRIRIA_DB.
        ''' </summary>
        Public Property ConnectionString As String
        Public Property Protocol As MySqlProtocol

        Public ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        ''' <summary>
        ''' Opening an open connection leaves it as it is.
        ''' </summary>
        Public Sub Open()
            If Inner.State = ConnectionState.Open Then Return
            Inner.ConnectionString = If(Environment.GetEnvironmentVariable("TELRIRIA_DB"), DefaultDatabase)
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Inner.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class MySqlCommand
        Private ReadOnly Inner As New MySqlConnector.MySqlCommand()
        Private Shared ReadOnly ColonParameter As New Regex("('(?:[^'\\]|\\.|'')*'|""(?:[^""\\]|\\.)*""|`[^`]*`)|:(\w+)")

        Public Sub New()
        End Sub

        Public Sub New(text As String, connection As MySqlConnection)
            CommandText = text
            Me.Connection = connection
        End Sub

        Public Property Connection As MySqlConnection
        Public Property CommandText As String

        Public ReadOnly Property Parameters As MySqlConnector.MySqlParameterCollection
            Get
                Return Inner.Parameters
            End Get
        End Property

        ''' <summary>
        ''' The MySqlConnector command for this text, with :name parameters written @name; text
        ''' in quotes is left alone.
        ''' </summary>
        Friend Function Prepared() As MySqlConnector.MySqlCommand
            Inner.Connection = Connection.Inner
            Inner.CommandText = ColonParameter.Replace(CommandText, Function(m) If(m.Groups(1).Success, m.Value, "@" & m.Groups(2).Value))
            Return Inner
        End Function

        Public Function ExecuteReader() As MySqlDataReader
            Return New MySqlDataReader(Prepared().ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Prepared().ExecuteNonQuery()
        End Function
    End Class

    ''' <summary>
    ''' Holds all the rows of its query, read at once, so the connection is free for the next
    ''' command whether or not the reader is closed.
    ''' </summary>
    Public Class MySqlDataReader
        Private ReadOnly Rows As Integer
        Private Position As Integer

        Friend Sub New(inner As MySqlConnector.MySqlDataReader)
            Using inner
                Do While inner.Read()
                    Rows += 1
                Loop
            End Using
        End Sub

        Public ReadOnly Property HasRows As Boolean
            Get
                Return Rows > 0
            End Get
        End Property

        Public Function Read() As Boolean
            Position += 1
            Return Position <= Rows
        End Function

        Public Sub Close()
        End Sub
    End Class

    Public Class MySqlDataAdapter
        Public Property SelectCommand As MySqlCommand

        ''' <summary>
        ''' Opens a closed connection for the query and closes it again, as ADO.NET adapters do.
        ''' </summary>
        Public Function Fill(table As DataTable) As Integer
            Using adapter As New MySqlConnector.MySqlDataAdapter(SelectCommand.Prepared())
                Dim closed = SelectCommand.Connection.State = ConnectionState.Closed
                If closed Then SelectCommand.Connection.Open()
                Try
                    Return adapter.Fill(table)
                Finally
                    If closed Then SelectCommand.Connection.Close()
                End Try
            End Using
        End Function
    End Class

    Public Class MySqlException
        Inherits Exception
    End Class
End Namespace

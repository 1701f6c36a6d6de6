' A stand-in for System.Data.OleDb that hands the work to SQLite through Mono.Data.Sqlite.
' Mono has no OleDb (New OleDbConnection throws NotImplementedException) and the Access
' database can't be had here, so the forms' OleDb calls land on these classes instead.
' Only the members the forms call are here. Compiled from source, these types win over the
' same names in System.Data.dll; Global. keeps them out of the VelnoTro root namespace.
Imports System.Collections.Generic
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend ReadOnly Inner As New SqliteConnection

        Shared Sub New()
            ' Access's Year() and Month(), which SQLite lacks; bound to each connection on Open.
            SqliteFunction.RegisterFunction(GetType(YearFunction))
            SqliteFunction.RegisterFunction(GetType(MonthFunction))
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

        ' SQLite's Close also ends any reader still open on the connection.
        Public Sub Close()
            Inner.Close()
        End Sub

        Public Function BeginTransaction(ByVal isolationLevel As IsolationLevel) As OleDbTransaction
            Return New OleDbTransaction(Inner.BeginTransaction(isolationLevel))
        End Function
    End Class

    Public Class OleDbTransaction
        Friend ReadOnly Inner As SqliteTransaction

        Friend Sub New(ByVal transaction As SqliteTransaction)
            Inner = transaction
        End Sub

        Public Sub Commit()
            Inner.Commit()
        End Sub

        Public Sub Rollback()
            Inner.Rollback()
        End Sub
    End Class

    ''' <summary>Holds the settings; a fresh SqliteCommand is made at each Execute, so the forms can
    ''' set them in any order and reuse the object.</summary>
    Public Class OleDbCommand
        Public Property CommandType As CommandType = CommandType.Text
        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public Property Transaction As OleDbTransaction
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Friend Function MakeCommand() As SqliteCommand
            Dim mCmd As New SqliteCommand(CommandText, Connection.Inner)
            If Transaction IsNot Nothing Then mCmd.Transaction = Transaction.Inner
            ' Unnamed, so each binds to the next ? by position, as OLE DB does.
            For Each mValue In Parameters.Values
                mCmd.Parameters.Add(New SqliteParameter() With {.Value = mValue})
            Next
            Return mCmd
        End Function

        ''' <summary>Runs every statement in CommandText, so a whole script can go in one call.</summary>
        Public Function ExecuteNonQuery() As Integer
            Using mCmd = MakeCommand()
                Return mCmd.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(MakeCommand())
        End Function
    End Class

    Public Class OleDbParameterCollection
        ' Only the values count: OLE DB ignores the names and binds by position.
        Friend ReadOnly Values As New List(Of Object)

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Values.Add(value)
        End Sub

        Public Sub Clear()
            Values.Clear()
        End Sub
    End Class

    Public Class OleDbDataReader
        Private ReadOnly mCmd As SqliteCommand
        Private ReadOnly mReader As SqliteDataReader
        Private ReadOnly mHasRows As Boolean

        Friend Sub New(ByVal cmd As SqliteCommand)
            mCmd = cmd
            mReader = cmd.ExecuteReader()
            ' SQLite's HasRows turns False once Read has passed the last row; OLE DB's stays.
            mHasRows = mReader.HasRows
        End Sub

        Public ReadOnly Property HasRows As Boolean
            Get
                Return mHasRows
            End Get
        End Property

        Public Function Read() As Boolean
            Return mReader.Read()
        End Function

        ''' <summary>The column's value by name, any case; NULL comes back as DBNull.</summary>
        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return mReader.GetValue(mReader.GetOrdinal(name))
            End Get
        End Property

        Public Sub Close()
            mReader.Close()
            mCmd.Dispose()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Public ReadOnly Property SelectCommand As New OleDbCommand

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand.CommandText = selectCommandText
            SelectCommand.Connection = selectConnection
        End Sub

        ''' <summary>Column types come from the declared types, so an empty result still gives
        ''' DateTime, Decimal and String columns.</summary>
        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Using mCmd = SelectCommand.MakeCommand(), mAdapter As New SqliteDataAdapter(mCmd)
                Return mAdapter.Fill(dataSet, srcTable)
            End Using
        End Function
    End Class

    ''' <summary>Access's Year(date). Dates are stored as text like 2026-12-14.</summary>
    <SqliteFunction(Name:="Year", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class YearFunction
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If args(0) Is DBNull.Value Then Return DBNull.Value
            Return Date.Parse(CStr(args(0)), CultureInfo.InvariantCulture).Year
        End Function
    End Class

    ''' <summary>Access's Month(date), read the same way as Year.</summary>
    <SqliteFunction(Name:="Month", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class MonthFunction
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If args(0) Is DBNull.Value Then Return DBNull.Value
            Return Date.Parse(CStr(args(0)), CultureInfo.InvariantCulture).Month
        End Function
    End Class

End Namespace

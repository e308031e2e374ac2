' Stand-in for the Jet OLE DB provider (System.Data.OleDb) over SQLite: a command. The SQL goes
' to SQLite (Mono.Data.Sqlite) after the Jet-only forms are rewritten (JetSql.vb); the
' parameters are bound by position to the "?" marks. "SELECT * INTO [Excel 8.0;Database=f].[s]"
' and reads of "[Sheet$]" on a workbook connection go to the Excel stand-in (JetExcel.vb).
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbCommand
        Inherits DbCommand

        Private _commandText As String = ""
        Private _commandTimeout As Integer = 30
        Private _commandType As CommandType = CommandType.Text
        Private _connection As OleDbConnection
        Private _transaction As DbTransaction
        Private ReadOnly _parameters As New OleDbParameterCollection()
        Private _updatedRowSource As UpdateRowSource = UpdateRowSource.Both
        Private _designTimeVisible As Boolean = True

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            _connection = connection
        End Sub

        Public Overrides Property CommandText As String
            Get
                Return _commandText
            End Get
            Set(ByVal value As String)
                _commandText = If(value, "")
            End Set
        End Property

        Public Overrides Property CommandTimeout As Integer
            Get
                Return _commandTimeout
            End Get
            Set(ByVal value As Integer)
                _commandTimeout = value
            End Set
        End Property

        Public Overrides Property CommandType As CommandType
            Get
                Return _commandType
            End Get
            Set(ByVal value As CommandType)
                _commandType = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return _connection
            End Get
            Set(ByVal value As DbConnection)
                _connection = DirectCast(value, OleDbConnection)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return _transaction
            End Get
            Set(ByVal value As DbTransaction)
                _transaction = value
            End Set
        End Property

        Public Overrides Property DesignTimeVisible As Boolean
            Get
                Return _designTimeVisible
            End Get
            Set(ByVal value As Boolean)
                _designTimeVisible = value
            End Set
        End Property

        Public Overrides Property UpdatedRowSource As UpdateRowSource
            Get
                Return _updatedRowSource
            End Get
            Set(ByVal value As UpdateRowSource)
                _updatedRowSource = value
            End Set
        End Property

        ''' <summary>
        ''' Cancel does nothing in this stub, while the real OleDbCommand asks the provider to stop
        ''' a running command.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

        ''' <summary>
        ''' Prepare does nothing here and checks nothing, while the real OleDbCommand prepares the
        ''' command on the provider and throws if the connection is not open.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Dim cn As OleDbConnection = OpenConnection()
            If cn.IsExcel Then Throw New NotSupportedException("Su una cartella di lavoro Excel sono gestite solo le letture.")
            Dim into As JetSql.SelectIntoExcel = JetSql.MatchSelectIntoExcel(_commandText)
            If into IsNot Nothing Then
                ' The rows come from the archive; only the workbook is written.
                Using cmd As SqliteCommand = BuildSqliteCommand(cn, "SELECT * FROM " & into.Rest)
                    Using r As SqliteDataReader = cmd.ExecuteReader()
                        Return JetExcelWorkbook.WriteSheet(OleDbConnection.JetPath(into.Path), into.Sheet, r)
                    End Using
                End Using
            End If
            Using cmd As SqliteCommand = BuildSqliteCommand(cn, JetSql.Translate(_commandText))
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using r As DbDataReader = ExecuteDbDataReader(CommandBehavior.Default)
                If r.Read() AndAlso r.FieldCount > 0 Then Return r.GetValue(0)
                Return Nothing
            End Using
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return DirectCast(ExecuteDbDataReader(CommandBehavior.Default), OleDbDataReader)
        End Function

        ' The behaviour (KeyInfo, SchemaOnly ...) reaches SQLite, which is how Fill with
        ' MissingSchemaAction.AddWithKey and the command builder get the key columns.
        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Dim cn As OleDbConnection = OpenConnection()
            If cn.IsExcel Then
                Dim t As DataTable = cn.ExcelWorkbook.ReadSheet(JetSql.ExcelSheetOf(_commandText))
                Return New OleDbDataReader(t.CreateDataReader())
            End If
            Dim cmd As SqliteCommand = BuildSqliteCommand(cn, JetSql.Translate(_commandText))
            Return New OleDbDataReader(cmd.ExecuteReader(behavior))
        End Function

        Private Function OpenConnection() As OleDbConnection
            If _connection Is Nothing Then
                Throw New InvalidOperationException("ExecuteReader: la proprietà Connection non è stata inizializzata.")
            End If
            If _connection.State <> ConnectionState.Open Then
                Throw New InvalidOperationException("ExecuteReader richiede una connessione aperta e disponibile. Lo stato corrente della connessione è chiuso.")
            End If
            Return _connection
        End Function

        Private Function BuildSqliteCommand(ByVal cn As OleDbConnection, ByVal sql As String) As SqliteCommand
            Dim cmd As SqliteCommand = cn.SqliteConnection.CreateCommand()
            cmd.CommandText = sql
            cmd.CommandTimeout = _commandTimeout
            Dim tr As SqliteTransaction = TryCast(_transaction, SqliteTransaction)
            ' A command with no Transaction set still runs on the connection, while the real
            ' OleDbCommand throws when its connection has a pending local transaction.
            If tr IsNot Nothing Then cmd.Transaction = tr
            ' Positional: no names reach SQLite, so each "?" takes the next parameter added.
            For Each p As OleDbParameter In _parameters
                Dim sp As New SqliteParameter()
                sp.Value = JetSql.ToSqliteValue(p.Value)
                cmd.Parameters.Add(sp)
            Next
            Return cmd
        End Function

    End Class

End Namespace

' Stand-in for the Jet OLE DB provider (System.Data.OleDb) over SQLite: Mono has no OleDb, so
' this connection opens the archive named by "Data Source" as a SQLite file through
' Mono.Data.Sqlite. The Jet password is read and dropped. An Excel workbook ("Extended
' Properties=Excel ...") is opened through the Excel stand-in in JetExcel.vb.
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbConnection
        Inherits DbConnection

        Private _connectionString As String = ""
        Private _dataSource As String = ""
        Private _sqlite As SqliteConnection
        Private _excel As JetExcelWorkbook
        Private _state As ConnectionState = ConnectionState.Closed

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(ByVal value As String)
                If _state <> ConnectionState.Closed Then
                    Throw New InvalidOperationException("Impossibile modificare la proprietà ConnectionString mentre la connessione è aperta.")
                End If
                _connectionString = If(value, "")
                _dataSource = ""
                Dim ds As String = Nothing
                If TryParse(_connectionString, "data source", ds) Then _dataSource = ds
            End Set
        End Property

        ' The Data Source text as it was given (the program writes it back to its settings file).
        Public Overrides ReadOnly Property DataSource As String
            Get
                Return _dataSource
            End Get
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                ' A fixed text is returned even while the connection is closed, while the real
                ' OleDbConnection gets the version from the provider and throws when closed.
                Return "04.00.0000"
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return _state
            End Get
        End Property

        Friend ReadOnly Property SqliteConnection As SqliteConnection
            Get
                Return _sqlite
            End Get
        End Property

        Friend ReadOnly Property ExcelWorkbook As JetExcelWorkbook
            Get
                Return _excel
            End Get
        End Property

        Friend ReadOnly Property IsExcel As Boolean
            Get
                Return _excel IsNot Nothing
            End Get
        End Property

        Public Overrides Sub Open()
            If _state <> ConnectionState.Closed Then
                Throw New InvalidOperationException("La connessione non è stata chiusa. Lo stato corrente della connessione è aperto.")
            End If
            Dim extended As String = Nothing
            TryParse(_connectionString, "extended properties", extended)
            extended = If(extended, "").Trim()
            If extended <> "" AndAlso Not extended.StartsWith("Excel", StringComparison.OrdinalIgnoreCase) Then
                Throw New NotSupportedException("Formato esterno non gestito: " & extended)
            End If
            Dim path As String = JetPath(_dataSource)
            If path = "" OrElse Not File.Exists(path) Then
                ' A missing file raises InvalidOperationException here, where the real Jet
                ' provider raises OleDbException.
                Throw New InvalidOperationException("Impossibile trovare il file '" & _dataSource & "'.")
            End If
            If extended <> "" Then
                _excel = JetExcelWorkbook.OpenExisting(path)
            Else
                Dim b As New SqliteConnectionStringBuilder()
                b.DataSource = path
                b.FailIfMissing = True
                Dim cn As New SqliteConnection(b.ConnectionString)
                Try
                    cn.Open()
                    Using cmd As SqliteCommand = cn.CreateCommand()
                        cmd.CommandText = "PRAGMA foreign_keys = ON"
                        cmd.ExecuteNonQuery()
                    End Using
                Catch ex As SqliteException
                    cn.Dispose()
                    Throw New InvalidOperationException("Impossibile aprire l'archivio '" & _dataSource & "': " & ex.Message, ex)
                End Try
                _sqlite = cn
            End If
            _state = ConnectionState.Open
        End Sub

        Public Overrides Sub Close()
            If _state = ConnectionState.Closed Then Return
            If _sqlite IsNot Nothing Then _sqlite.Dispose()
            _sqlite = Nothing
            _excel = Nothing
            _state = ConnectionState.Closed
        End Sub

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException("ChangeDatabase non è gestito.")
        End Sub

        ''' <summary>
        ''' The isolation level is ignored. Nothing checks that the connection is open or not a
        ''' workbook, while the real OleDbConnection throws InvalidOperationException on a closed
        ''' connection.
        ''' </summary>
        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            Return _sqlite.BeginTransaction()
        End Function

        Public Shadows Function CreateCommand() As OleDbCommand
            Return New OleDbCommand("", Me)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return CreateCommand()
        End Function

        ' The program asks only for "Tables": the sheets of a workbook as Jet lists them ("Sheet$",
        ' type TABLE), or the tables and views of a SQLite archive.
        Public Overrides Function GetSchema(ByVal collectionName As String) As DataTable
            ' collectionName is ignored, so any collection name gives this table. The real
            ' provider's Tables collection also carries columns such as TABLE_GUID, DESCRIPTION,
            ' DATE_CREATED and DATE_MODIFIED, which are absent here.
            Dim t As New DataTable("Tables")
            t.Columns.Add("TABLE_CATALOG", GetType(String))
            t.Columns.Add("TABLE_SCHEMA", GetType(String))
            t.Columns.Add("TABLE_NAME", GetType(String))
            t.Columns.Add("TABLE_TYPE", GetType(String))
            If _excel IsNot Nothing Then
                For Each s As String In _excel.SheetNames()
                    t.Rows.Add(DBNull.Value, DBNull.Value, s & "$", "TABLE")
                Next
            Else
                Using cmd As SqliteCommand = _sqlite.CreateCommand()
                    cmd.CommandText = "SELECT name, type FROM sqlite_master WHERE type IN ('table','view') AND name NOT LIKE 'sqlite_%' ORDER BY name"
                    Using r As SqliteDataReader = cmd.ExecuteReader()
                        While r.Read()
                            t.Rows.Add(DBNull.Value, DBNull.Value, r.GetString(0), If(r.GetString(1) = "view", "VIEW", "TABLE"))
                        End While
                    End Using
                End Using
            End If
            Return t
        End Function

        ' Jet paths use "\"; the native SQLite open does not go through MONO_IOMAP, so the
        ' separators are turned here. A relative name is taken from the current directory.
        Friend Shared Function JetPath(ByVal dataSource As String) As String
            Dim p As String = If(dataSource, "").Trim()
            If p.Length >= 2 AndAlso p.StartsWith("""") AndAlso p.EndsWith("""") Then p = p.Substring(1, p.Length - 2)
            If p = "" Then Return ""
            p = p.Replace("\"c, Path.DirectorySeparatorChar)
            Try
                Return Path.GetFullPath(p)
            Catch
                Return p
            End Try
        End Function

        Friend Shared Function TryParse(ByVal connectionString As String, ByVal key As String, ByRef value As String) As Boolean
            value = Nothing
            If String.IsNullOrEmpty(connectionString) Then Return False
            Dim b As New DbConnectionStringBuilder()
            Try
                b.ConnectionString = connectionString
            Catch
                Return ParseLoose(connectionString, key, value)
            End Try
            Dim o As Object = Nothing
            If b.TryGetValue(key, o) AndAlso o IsNot Nothing Then
                value = CStr(o).Trim()
                Return True
            End If
            Return False
        End Function

        ' Fallback for strings DbConnectionStringBuilder refuses: split on ";" and "=".
        Private Shared Function ParseLoose(ByVal connectionString As String, ByVal key As String, ByRef value As String) As Boolean
            For Each part As String In connectionString.Split(";"c)
                Dim i As Integer = part.IndexOf("="c)
                If i > 0 AndAlso String.Equals(part.Substring(0, i).Trim(), key, StringComparison.OrdinalIgnoreCase) Then
                    value = part.Substring(i + 1).Trim().Trim("'"c, """"c)
                    Return True
                End If
            Next
            Return False
        End Function

    End Class

End Namespace

Imports CALDATO.Termostrisce.Common.LogProvider
Imports CALDATO.Termostrisce.UI.Modules

Namespace Services
''' <summary>
''' Wraps one SQLite database file. Most data methods take an optional ByRef connection. When the
''' caller passes Nothing, the method opens its own connection and closes it in Finally. When the
''' caller passes a connection from CreateConnection, several calls share it, and with it any
''' transaction opened by BeginTransaction. Most failures are logged and turned into a return value
''' such as False, -1, Nothing or an empty string, rather than thrown.
''' </summary>
Public Class SqlDatabaseProvider

    Private ReadOnly _mdbPassword As String
    Private ReadOnly _targetFilePath As String
    ''' <summary>
    ''' Built once in the constructor and reused by every method that opens its own connection.
    ''' </summary>
    Private ReadOnly _databaseConnection As String
    Public ReadOnly Property TargetFile As String
        Get
            Return _targetFilePath
        End Get
    End Property


    ''' <summary>
    ''' Both constructors are private, so GetInstance is the only way to obtain an instance.
    ''' </summary>
    Private Sub New()

    End Sub

    Private Sub New(targetFilePath As String, password As String)
        _mdbPassword = password
        _targetFilePath = targetFilePath

        ' For a file path C:\data\t.db the string becomes "Data Source=C:\data\t.db;Version=3".
        _databaseConnection = "Data Source=" + targetFilePath + ";Version=3"

        ' Opening a throwaway connection here checks early that the file can be reached. A failure
        ' is only logged, so the instance is still returned, and later calls report their own
        ' failures.
        Dim testConnection = New SQLite.SQLiteConnection(_databaseConnection)
        Try
            testConnection.Open()
        Catch ex As Exception
            LogException(String.Format("{0}.{1}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod), ex)
        Finally
            testConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns an already opened connection that the caller owns. It is meant to be passed as cnn
    ''' to the other methods and then released with CloseConnection. If opening fails, the error is
    ''' logged and Nothing is returned.
    ''' </summary>
    Public Function CreateConnection() As SQLite.SQLiteConnection
        Dim ret As SQLite.SQLiteConnection = Nothing

        Try
            ret = New SQLite.SQLiteConnection(_databaseConnection)
            ret.Open()
        Catch ex As Exception
            ret.Close()
            ret = Nothing
            LogException(String.Format("{0}.{1}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod), ex)
        End Try

        Return ret
    End Function

    ''' <summary>
    ''' Returns False for Nothing or when Close throws. The caller's variable is not reset, so it
    ''' still refers to the closed connection afterwards.
    ''' </summary>
    Public Function CloseConnection(ByRef cnn As SQLite.SQLiteConnection) As Boolean
        Dim ret As Boolean = False

        If Not IsNothing(cnn) Then
            Try
                cnn.Close()
                ret = True
            Catch ex As Exception
                LogException(String.Format("{0}.{1}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod), ex)
                ret = False
            End Try
        End If

        Return ret
    End Function

    ''' <summary>
    ''' The transaction is started by plain SQL, so it belongs to this one connection. Every
    ''' statement meant to be inside it must receive the same cnn. A call that receives Nothing
    ''' opens a separate connection that is outside the transaction.
    ''' </summary>
    Public Function BeginTransaction(ByRef cnn As SQLite.SQLiteConnection) As Boolean
        Dim ret As Boolean = False

        If Not IsNothing(cnn) Then
            Try
                Dim thisCmd As New SQLite.SQLiteCommand(cnn)
                thisCmd.CommandText = "BEGIN TRANSACTION"
                thisCmd.ExecuteNonQuery()
                ret = True
            Catch ex As Exception
                LogException(String.Format("{0}.{1}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod), ex)
                ret = False
            End Try
        End If

        Return ret
    End Function

    ''' <summary>
    ''' CommitValues chooses between COMMIT and ROLLBACK. Either way, True means only that the
    ''' statement ran without an exception.
    ''' </summary>
    Public Function EndTransaction(ByRef cnn As SQLite.SQLiteConnection, CommitValues As Boolean) As Boolean
        Dim ret As Boolean = False

        If Not IsNothing(cnn) Then
            Try
                Dim thisCmd As New SQLite.SQLiteCommand(cnn)
                If CommitValues Then
                    thisCmd.CommandText = "COMMIT TRANSACTION"
                Else
                    thisCmd.CommandText = "ROLLBACK TRANSACTION"
                End If
                thisCmd.ExecuteNonQuery()
                ret = True
            Catch ex As Exception
                LogException(String.Format("{0}.{1}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod), ex)
                ret = False
            End Try
        End If

        Return ret
    End Function

    ''' <summary>
    ''' The returned Boolean separates success from failure. retValue stays Nothing when the query
    ''' returns no row. A SQL NULL comes back from the provider as DBNull rather than Nothing, so it
    ''' is passed through as DBNull.
    ''' </summary>
    Public Function ExecuteScalar(sqlText As String, ByRef retValue As Object, Optional ByRef cnn As SQLite.SQLiteConnection = Nothing) As Boolean
        retValue = Nothing

        Dim closeConnection As Boolean = False
        Dim ret As Boolean = False
        Try
            ' Because cnn is ByRef, a connection opened here is written back to a caller's
            ' variable. After the call that variable holds a closed connection rather than
            ' Nothing.
            If IsNothing(cnn) Then
                closeConnection = True
                cnn = New SQLite.SQLiteConnection(_databaseConnection)
                cnn.Open()
            End If

            Dim cmd As New SQLite.SQLiteCommand(cnn)
            cmd.CommandText = sqlText
            Dim value As Object = cmd.ExecuteScalar()
            If value IsNot Nothing Then
                retValue = value
            End If
            ret = True
        Catch ex As Exception
            LogException(String.Format("{0}.{1}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod), ex)
            ret = False
        Finally
            ' Logged in Finally so the statement text is recorded whether the query succeeded or
            ' failed.
            LogDebug(String.Format("{0}.{1}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod), String.Format("Query: {0}", sqlText))
            If closeConnection Then
                cnn.Close()
            End If
        End Try

        Return ret
    End Function

    ''' <summary>
    ''' An empty string is returned for several cases: no row, a NULL value (DBNull formats as
    ''' empty), empty text, or a failure that was caught and logged. Callers cannot tell these cases
    ''' apart.
    ''' </summary>
    Public Function ExecuteScalar(sqlText As String, Optional ByRef cnn As SQLite.SQLiteConnection = Nothing) As String
        Dim ret As String = String.Empty
        Dim closeConnection As Boolean = False
        Try
            If IsNothing(cnn) Then
                closeConnection = True
                cnn = New SQLite.SQLiteConnection(_databaseConnection)
                cnn.Open()
            End If

            Dim cmd As New SQLite.SQLiteCommand(cnn)
            cmd.CommandText = sqlText
            Dim value As Object = cmd.ExecuteScalar()
            If value IsNot Nothing Then
                ret = value.ToString()
            End If
        Catch ex As Exception
            LogException(String.Format("{0}.{1}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod), ex)
        Finally
            LogDebug(String.Format("{0}.{1}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod), String.Format("Query: {0}", sqlText))

            If closeConnection Then
                cnn.Close()
            End If
        End Try

        Return ret
    End Function

    ''' <summary>
    ''' The result is the affected-row count reported by the provider, or -1 when opening or
    ''' executing throws. Update, Insert and Delete rely on that -1 to detect failure.
    ''' </summary>
    Public Function ExecuteNonQuery(sqlText As String, Optional ByRef cnn As SQLite.SQLiteConnection = Nothing) As Integer
        Dim ret As Integer = -1

        Dim closeConnection As Boolean = False
        Try
            If IsNothing(cnn) Then
                closeConnection = True
                cnn = New SQLite.SQLiteConnection(_databaseConnection)
                cnn.Open()
            End If

            Dim cmd As New SQLite.SQLiteCommand(cnn)
            cmd.CommandText = sqlText
            ret = cmd.ExecuteNonQuery()
        Catch ex As Exception
            LogException(String.Format("{0}.{1}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod), ex)
        Finally
            LogDebug(String.Format("{0}.{1}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod), String.Format("Query: {0}", sqlText))

            If closeConnection Then
                cnn.Close()
            End If
        End Try

        Return ret
    End Function

    ''' <summary>
    ''' Same execution path as the Integer overload. Success and the row count are returned
    ''' separately, and rowsUpdated stays -1 on failure.
    ''' </summary>
    Public Function ExecuteNonQuery(sqlText As String, ByRef rowsUpdated As Integer, Optional ByRef cnn As SQLite.SQLiteConnection = Nothing) As Boolean
        rowsUpdated = -1

        Dim closeConnection As Boolean = False
        Dim ret As Boolean = False
        Try
            If IsNothing(cnn) Then
                closeConnection = True
                cnn = New SQLite.SQLiteConnection(_databaseConnection)
                cnn.Open()
            End If

            Dim cmd As New SQLite.SQLiteCommand(cnn)
            cmd.CommandText = sqlText
            rowsUpdated = cmd.ExecuteNonQuery()
            ret = True
        Catch ex As Exception
            LogException(String.Format("{0}.{1}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod), ex)
            ret = False
        Finally
            LogDebug(String.Format("{0}.{1}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod), String.Format("Query: {0}", sqlText))

            If closeConnection Then
                cnn.Close()
            End If
        End Try

        Return ret
    End Function

    ''' <summary>
    ''' whereCondition is the bare condition without the keyword, because WHERE is added here.
    ''' Delete differs: there the caller supplies the keyword.
    ''' </summary>
    Public Function Update(tableName As String, dataCollection As Dictionary(Of String, Object), whereCondition As String, Optional ByRef cnn As SQLite.SQLiteConnection = Nothing) As Boolean
        Dim ret As Boolean = True

        Dim sqlText As String = String.Empty

        Dim setCondition As String = ""
        ' An empty dictionary leaves setCondition empty. The resulting "UPDATE t SET  WHERE ..."
        ' fails inside ExecuteNonQuery, which yields -1 and therefore False.
        If dataCollection.Count >= 1 Then
            For Each kvp As KeyValuePair(Of String, Object) In dataCollection
                Dim sColumnName = "[" & kvp.Key & "]"
                Dim sColumnValue As String = ""

                ' The value's runtime type picks its SQL form. Nothing becomes NULL. A String is
                ' passed through modUtils.TrimText2SQL and wrapped in single quotes. A Double goes
                ' through modUtils.Float2SQL. Any other type uses TrimText2SQL on its ToString
                ' text without quotes. For example {"Name": "A", "Level": Nothing} becomes "[Name]
                ' = '…', [Level] = NULL".
                If kvp.Value Is Nothing Then
                    sColumnValue = "NULL"
                ElseIf TypeOf (kvp.Value) Is String Then
                    sColumnValue = "'" & modUtils.TrimText2SQL(kvp.Value.ToString) & "'"
                ElseIf TypeOf (kvp.Value) Is Double Then
                    sColumnValue = modUtils.Float2SQL(kvp.Value.ToString)
                Else
                    sColumnValue = modUtils.TrimText2SQL(kvp.Value.ToString)
                End If

                ' The separator goes before every pair except the first, so no trailing comma is
                ' left.
                If setCondition.Length > 0 Then
                    setCondition &= ", "
                End If
                setCondition &= sColumnName & " = " & sColumnValue
            Next
        End If
        sqlText = "UPDATE " & tableName & " SET " & setCondition & " WHERE " & whereCondition

        Try
            ' True only when at least one row changed. A WHERE that matches nothing gives 0 and so
            ' False, the same result as a failure. ExecuteNonQuery catches its own exceptions, so
            ' failures normally arrive here as -1 rather than through this Catch.
            ret = ExecuteNonQuery(sqlText, cnn) > 0
        Catch ex As Exception
            LogException(String.Format("{0}.{1}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod), ex)
            ret = False
        Finally
            LogDebug(String.Format("{0}.{1}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod), String.Format("Query: {0}", sqlText))
        End Try

        Return ret
    End Function

    ''' <summary>
    ''' Columns and values are built in the same dictionary order, so the nth column lines up with
    ''' the nth value. Values get the same per-type formatting as in Update.
    ''' </summary>
    Public Function Insert(tableName As String, dataCollection As Dictionary(Of String, Object), Optional ByRef cnn As SQLite.SQLiteConnection = Nothing) As Boolean
        Dim ret As Boolean = True

        Dim sqlText As String = ""

        Try
            Dim lColumns As String = ""
            Dim lValues As String = ""
            For Each kvp As KeyValuePair(Of String, Object) In dataCollection
                If lColumns.Length > 0 Then
                    lColumns &= ", "
                End If
                lColumns &= "[" & kvp.Key & "]"

                If lValues.Length > 0 Then
                    lValues &= ", "
                End If

                If kvp.Value Is Nothing Then
                    lValues &= "NULL"
                ElseIf TypeOf (kvp.Value) Is String Then
                    lValues &= "'" & modUtils.TrimText2SQL(kvp.Value.ToString) & "'"
                ElseIf TypeOf (kvp.Value) Is Double Then
                    lValues &= modUtils.Float2SQL(kvp.Value.ToString)
                Else
                    lValues &= modUtils.TrimText2SQL(kvp.Value.ToString)
                End If
            Next

            ' For {"Id": 1, "Note": "x"} the shape is "INSERT INTO t ([Id], [Note]) values (…,
            ' '…')".
            sqlText = "INSERT INTO " & tableName & " (" & lColumns & ") values (" & lValues & ")"
        Catch ex As Exception
            LogException(String.Format("{0}.{1}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod), ex)
            ret = False
        End Try


        ' The statement runs only when building it raised no exception. Success again means at
        ' least one row was affected.
        If ret AndAlso sqlText.Length > 0 Then
            Try
                ret = ExecuteNonQuery(sqlText, cnn) > 0
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                LogException(String.Format("{0}.{1}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod), ex)
                ret = False
            Finally
                LogDebug(String.Format("{0}.{1}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod), String.Format("Query: {0}", sqlText))
            End Try
        Else
            ret = False
        End If

        Return ret
    End Function

    ''' <summary>
    ''' whereCondition is appended as given, so it must include the WHERE keyword. With the default
    ''' empty string, every row of the table is deleted.
    ''' </summary>
    Public Function Delete(tableName As String, Optional whereCondition As String = "", Optional ByRef cnn As SQLite.SQLiteConnection = Nothing) As Boolean
        Dim ret As Boolean = True

        Dim sqlText As String = "DELETE FROM " & tableName & " " & whereCondition

        Try
            ' Unlike Update and Insert, deleting zero rows still counts as success. Only the -1
            ' failure value gives False.
            ret = ExecuteNonQuery(sqlText, cnn) >= 0
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            LogException(String.Format("{0}.{1}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod), ex)
            ret = False
        Finally
            LogDebug(String.Format("{0}.{1}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod), String.Format("Query: {0}", sqlText))
        End Try

        Return ret
    End Function

    ''' <summary>
    ''' Returns the first row, or Nothing when there are no rows. A failed query also gives Nothing:
    ''' GetDataTable returns Nothing, reading Rows throws, and the Catch here logs it.
    ''' </summary>
    Public Function GetRowTable(sqlText As String, Optional ByRef cnn As SQLite.SQLiteConnection = Nothing) As DataRow
        Dim ret As DataTable = Nothing
        Dim retRow As DataRow = Nothing
        Try
            ret = GetDataTable(sqlText, cnn)
            If ret.Rows.Count > 0 Then
                retRow = ret.Rows(0)
            End If
        Catch ex As Exception
            LogException(String.Format("{0}.{1}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod), ex)
        End Try

        Return retRow
    End Function

    ''' <summary>
    ''' The whole result set is loaded into memory. Success always gives a table, which is empty
    ''' when there are no rows. Nothing is returned only on failure.
    ''' </summary>
    Public Function GetDataTable(sqlText As String, Optional ByRef cnn As SQLite.SQLiteConnection = Nothing) As DataTable
        Dim ret As DataTable = Nothing

        Dim closeConnection As Boolean = False
        Try
            If IsNothing(cnn) Then
                closeConnection = True
                cnn = New SQLite.SQLiteConnection(_databaseConnection)
                cnn.Open()
            End If

            Dim cmd As New SQLite.SQLiteCommand(cnn)
            cmd.CommandText = sqlText
            ' The reader is fully consumed by Load before it is closed, so the returned table no
            ' longer depends on the connection.
            Dim dr As SQLite.SQLiteDataReader = cmd.ExecuteReader()

            ret = New DataTable()
            ret.Load(dr)
            dr.Close()
        Catch ex As Exception
            ret = Nothing
            LogException(String.Format("{0}.{1}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod), ex)
        Finally
            LogDebug(String.Format("{0}.{1}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod), String.Format("Query: {0}", sqlText))

            If closeConnection Then
                cnn.Close()
            End If
        End Try

        Return ret
    End Function

    ''' <summary>
    ''' Only the reader's field metadata is used, so the column names come back without any row
    ''' being read. columns stays Nothing when the query fails or yields no fields.
    ''' </summary>
    Public Sub GetColumns(tableName As String, ByRef columns As String(), Optional ByRef cnn As SQLite.SQLiteConnection = Nothing)
        Dim closeConnection As Boolean = False
        columns = Nothing

        Try
            If IsNothing(cnn) Then
                closeConnection = True
                cnn = New SQLite.SQLiteConnection(_databaseConnection)
                cnn.Open()
            End If

            Dim cmd As New SQLite.SQLiteCommand(cnn)
            cmd.CommandText = String.Format("SELECT * FROM {0}", tableName)
            Dim dr As SQLite.SQLiteDataReader = cmd.ExecuteReader
            For i As Integer = 0 To dr.FieldCount - 1
                ' The array grows by one slot per field. For fields Id and Name it becomes {"Id"}
                ' and then {"Id", "Name"}, keeping the reader's column order.
                If columns Is Nothing Then
                    ReDim columns(0)
                Else
                    ReDim Preserve columns(UBound(columns) + 1)
                End If
                columns(UBound(columns)) = dr.GetName(i)
            Next
            dr.Close()
        Catch ex As Exception
            LogException(String.Format("{0}.{1}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod), ex)
        Finally
            If closeConnection Then
                cnn.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The password is stored by the constructor, but the connection string built there does not
    ''' include it.
    ''' </summary>
    Public Shared Function GetInstance(inputFile As String, pwd As String) As SqlDatabaseProvider
        Return New SqlDatabaseProvider(inputFile, pwd)
    End Function

    ''' <summary>
    ''' Writes a text report framed by separator lines. Inside the frame, CreateTableReport appends
    ''' one section per table it finds, and each table is read on its own new connection.
    ''' </summary>
    Public Sub CreateDatabaseReport(title As String)
        Dim connection = New SQLite.SQLiteConnection(_databaseConnection)

        Dim reportPath As String
        Try
            reportPath = BuildTargetPath(title)
            ' Writing the opening separator also confirms that the file can be written before any
            ' table is read.
            System.IO.File.AppendAllText(reportPath, StrDup(50, "-") + Environment.NewLine)
        Catch ex As Exception
            ' No report where the reports folder cannot be written (a common folder, for a plain user).
            LogException(String.Format("{0}.{1}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod), ex)
            Return
        End Try

        Try

            Dim dtTables As New DataTable()
            Dim sqlCmd As New SQLite.SQLiteCommand(connection)
            Dim dr As SQLite.SQLiteDataReader

            connection.Open()

            ' sqlite_master lists every table in the file, including internal ones such as
            ' sqlite_sequence when present, so those are reported too.
            sqlCmd.CommandText = "SELECT name FROM sqlite_master WHERE type='table'"
            dr = sqlCmd.ExecuteReader()
            ' Loading the names first means the table list is complete before the per-table
            ' reports start opening their own connections.
            dtTables.Load(dr)

            For Each rowTable As DataRow In dtTables.Rows
                Dim tableName As String = CType(rowTable.Item(0), String)
                CreateTableReport(tableName, reportPath)
            Next

            dr.Close()

        Catch ex As Exception
            LogException(String.Format("{0}.{1}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod), ex)
        Finally
            connection.Close()
        End Try

        ' The closing separator is written even when listing the tables failed, so the frame in
        ' the file stays balanced.
        System.IO.File.AppendAllText(reportPath, StrDup(50, "-") + Environment.NewLine)
    End Sub

    ''' <summary>
    ''' Appends one section to filePath: a separator line, then "TABLE: 'name' Rows: n", then a
    ''' tab-separated header line, then one tab-separated line per row, each with a trailing tab.
    ''' For table T with columns A and B and two rows, this gives four lines after the separator.
    ''' The file is opened and closed again for every line appended.
    ''' </summary>
    Public Sub CreateTableReport(tableName As String, filePath As String)
        Dim tableData As DataTable = Nothing
        Dim connection = New SQLite.SQLiteConnection(_databaseConnection)

        System.IO.File.AppendAllText(filePath, StrDup(50, "-") + Environment.NewLine)

        Try
            tableData = New DataTable()
            Dim sqlCmd As New SQLite.SQLiteCommand(connection)
            Dim dr As SQLite.SQLiteDataReader

            connection.Open()

            ' The whole table is loaded into memory before anything is written, so the row count
            ' in the title line matches the lines that follow.
            sqlCmd.CommandText = String.Format("SELECT * FROM {0}", tableName)
            dr = sqlCmd.ExecuteReader()
            tableData.Load(dr)


            System.IO.File.AppendAllText(filePath, String.Format("TABLE: '{0}' Rows: {1}", tableName, tableData.Rows.Count) + Environment.NewLine)

            Dim headerRowLine As String = String.Empty
            For Each col As DataColumn In tableData.Columns
                headerRowLine &= String.Format("{0}", col.ColumnName) & vbTab
            Next
            System.IO.File.AppendAllText(filePath, headerRowLine + Environment.NewLine)

            For Each row As DataRow In tableData.Rows
                Dim dataRowLine As String = String.Empty
                For i As Integer = 0 To tableData.Columns.Count - 1
                    ' Formatting through "{0}" turns a DBNull cell into an empty field, so the tab
                    ' columns stay aligned.
                    dataRowLine &= String.Format("{0}", row(i)) & vbTab
                Next
                System.IO.File.AppendAllText(filePath, dataRowLine + Environment.NewLine)
            Next

            dr.Close()
        Catch ex As Exception
            LogException(String.Format("{0}.{1}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod), ex)
        Finally
            connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The folder comes from FolderAndFilePathProvider under the key "DatabaseReports" and is
    ''' created when missing. The file name is prefix_ticks.txt. Because DateTime.Now.Ticks counts
    ''' 100-nanosecond steps, two reports with the same title made at different moments get
    ''' different files.
    ''' </summary>
    Private Function BuildTargetPath(prefix As String)
        Dim target As String = FolderAndFilePathProvider.GetLocal("DatabaseReports")

        If Not IO.Directory.Exists(target) Then
            IO.Directory.CreateDirectory(target)
        End If

        Return IO.Path.Combine(target, $"{prefix}_{DateTime.Now.Ticks}.txt")
    End Function
End Class
End Namespace

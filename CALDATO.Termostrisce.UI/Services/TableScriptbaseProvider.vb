' Gives derived classes row-level access to one database table, with the table fixed at
' construction and the key column held in mRowID. Each method builds a SQL string from TableName,
' the key column and an integer id, then hands it to the matching SqlDatabaseProvider call. Every
' method catches its own exceptions, logs them through LogProvider and returns Nothing or False
' instead. RowID should be set before any call if the key column is not named "ID", since every
' query reads it.
Imports CALDATO.Termostrisce.Common

Namespace Services
    Public MustInherit Class TableScriptBaseProvider
        ''' <summary>
        ''' Key column name used in every WHERE clause and in the MAX query of InsertRow; it is
        ''' protected, so subclasses can also change it directly.
        ''' </summary>
        Protected mRowID As String
        Private _TableName As String
        ''' <summary>
        ''' The table name cannot change after construction; the key column starts as "ID".
        ''' </summary>
        Public Sub New(ByVal tableName As String)
            mRowID = "ID"
            _tableName = tableName
        End Sub

        Protected ReadOnly Property TableName() As String
            Get
                Return _TableName
            End Get
        End Property


        Public Property RowID() As String
            Get
                Return mRowID
            End Get
            Set(ByVal value As String)
                mRowID = value
            End Set
        End Property


        Protected Function LoadRow(ByVal idRow As Integer, ByVal databaseProvider As SqlDatabaseProvider) As DataRow
            Dim sqlText As String

            Try
                ' With TableName "T", mRowID "ID" and idRow 5 this builds "SELECT * FROM T WHERE
                ' (ID = 5)".
                sqlText = "SELECT * FROM " & TableName & " WHERE (" & mRowID & " = " & idRow.ToString & ")"
                Return databaseProvider.GetRowTable(sqlText)
            Catch ex As Exception
                LogProvider.LogException(String.Format("{0}.{1} Table={2}", Me.[GetType]().Name, System.Reflection.MethodInfo.GetCurrentMethod(), TableName), ex)
                Return Nothing
            End Try

        End Function

        Protected Function InsertRow(ByRef idRow As Integer, ByVal dictData As Dictionary(Of String, Object), ByVal databaseProvider As SqlDatabaseProvider) As Boolean
            Dim sRes As String
            InsertRow = False
            ' idRow stays -1 when Insert returns False, when anything throws, or when no key value
            ' can be read back.
            idRow = -1
            Try

                InsertRow = databaseProvider.Insert(TableName, dictData)

                ' The new id is taken as the table's largest key value read right after the
                ' insert.
                If InsertRow Then
                    'acquisisco ultimo idRow
                    sRes = databaseProvider.ExecuteScalar("SELECT MAX(" & mRowID & ") FROM " & TableName)
                    ' An empty result marks the insert as failed even though Insert returned True;
                    ' text that CInt cannot convert throws and is caught below, leaving idRow at
                    ' -1.
                    If sRes.Length > 0 Then
                        idRow = CInt(sRes)
                    Else
                        idRow = -1
                        InsertRow = False
                    End If
                End If

            Catch ex As Exception
                InsertRow = False
                LogProvider.LogException(String.Format("{0}.{1} Table={2}", Me.[GetType]().Name, System.Reflection.MethodInfo.GetCurrentMethod(), TableName), ex)
            End Try

        End Function

        Protected Function UpdateRow(ByVal idRow As Integer, ByVal dictData As Dictionary(Of String, Object), ByVal databaseProvider As SqlDatabaseProvider) As Boolean

            UpdateRow = False
            Dim sWhere As String = ""
            Try
                ' Update receives only the condition, without the WHERE keyword: id 5 gives "(ID =
                ' 5)".
                sWhere = "(" & mRowID & " = " & idRow.ToString & ")"
                UpdateRow = databaseProvider.Update(TableName, dictData, sWhere)

            Catch ex As Exception
                LogProvider.LogException(String.Format("{0}.{1}", Me.[GetType]().Name, System.Reflection.MethodInfo.GetCurrentMethod()), ex)
            End Try

        End Function

        Protected Function DeleteRow(ByVal idRow As Integer, ByVal databaseProvider As SqlDatabaseProvider) As Boolean
            DeleteRow = False
            Dim sWhere As String = ""
            Try
                ' Delete receives the clause with the WHERE keyword: id 5 gives "WHERE (ID = 5)".
                sWhere = "WHERE (" & mRowID & " = " & idRow.ToString & ")"
                DeleteRow = databaseProvider.Delete(TableName, sWhere)
            Catch ex As Exception
                LogProvider.LogException(String.Format("{0}.{1} Table={2}", Me.[GetType]().Name, System.Reflection.MethodInfo.GetCurrentMethod(), TableName), ex)
            End Try
        End Function

        Protected Function DeleteRow(ByVal Where As String, ByVal databaseProvider As SqlDatabaseProvider) As Boolean
            DeleteRow = False
            Try

                ' The caller's string goes to Delete unchanged, so it should have the same form as
                ' the "WHERE (...)" clause built by the id overload.
                DeleteRow = databaseProvider.Delete(TableName, Where)
            Catch ex As Exception
                LogProvider.LogException(String.Format("{0}.{1} Table={2}", Me.[GetType]().Name, System.Reflection.MethodInfo.GetCurrentMethod(), TableName), ex)
            End Try
        End Function

        Protected Overridable Function RowExists(ByVal idRow As Integer, ByVal databaseProvider As SqlDatabaseProvider) As Boolean
            RowExists = False
            Dim sSqlText As String = "SELECT * FROM " & TableName & " WHERE (" & mRowID & " = " & idRow.ToString & ")"

            Try
                Dim recs As DataRow = databaseProvider.GetRowTable(sSqlText)
                ' True only when GetRowTable returned a row; an exception leaves the result False.
                If recs IsNot Nothing Then
                    RowExists = True
                End If

            Catch ex As Exception
                LogProvider.LogException(String.Format("{0}.{1} Table={2}", Me.[GetType]().Name, System.Reflection.MethodInfo.GetCurrentMethod(), TableName), ex)
            End Try
        End Function

    End Class

End Namespace

' Reads and writes the single row of general project data in the table named by the base
' constructor, moving its columns into and out of the model object given at construction. Load and
' Save both call Exists, a row count, so Save updates when a row is present and inserts otherwise,
' while Update always updates. Load and Save log any exception and return False; Update does not
' catch.
Imports CALDATO.Termostrisce.Common

Namespace Services
    Public Class ProjectDataProvider
        Inherits TableScriptBaseProvider

        ''' <summary>
        ''' Load fills this object, and Save and Update read its Id and getData.
        ''' </summary>
        Private _projectDataGenerali As CALDATO.Termostrisce.UI.Models.ProjectDataGenerali

        Public Sub New(ByRef source As CALDATO.Termostrisce.UI.Models.ProjectDataGenerali)
            MyBase.New("DatiGenerali")
            _projectDataGenerali = source
        End Sub

        Public Function Load(ByRef databaseProvider As SqlDatabaseProvider) As Boolean
            Dim sqCommand As String
            Dim dt As DataTable
            Dim fRet As Boolean = False

            Try

                ' Only the first row is read. An empty table leaves the model untouched, yet Load
                ' still returns True.
                If Exists(databaseProvider) Then
                    sqCommand = "SELECT * FROM " & TableName & ";"
                    dt = databaseProvider.GetDataTable(sqCommand)
                    If dt.Rows.Count > 0 Then
                        ' ID and the other columns read without ToString are assigned as raw
                        ' values through implicit conversion. A DBNull in any of them throws, and
                        ' the exception is logged and makes Load return False, possibly after
                        ' earlier properties were already set.
                        _projectDataGenerali.Id = dt.Rows(0)("ID")
                        _projectDataGenerali.Progettista = dt.Rows(0)("Progettista").ToString
                        _projectDataGenerali.Edificio = dt.Rows(0)("Edificio").ToString
                        _projectDataGenerali.Indirizzo = dt.Rows(0)("Indirizzo").ToString
                        _projectDataGenerali.Note = dt.Rows(0)("Note").ToString
                        _projectDataGenerali.DataProgetto = dt.Rows(0)("Data").ToString
                        _projectDataGenerali.TemperaturaMandata = dt.Rows(0)("TemperaturaMandata")
                        _projectDataGenerali.SaltoTermico = dt.Rows(0)("SaltoTermico")
                        _projectDataGenerali.TipoEsecuzione = CType(dt.Rows(0)("TipoEsecuzione"), CALDATO.Termostrisce.UI.Modules.SbConstants.eTipoEsecuzione)
                        _projectDataGenerali.TipoDiamTermo = CType(dt.Rows(0)("TipoDiamTermo"), CALDATO.Termostrisce.UI.Modules.SbConstants.eTipoDiamTermo)
                        _projectDataGenerali.TipoProgetto = dt.Rows(0)("TipoProgetto")
                        _projectDataGenerali.IgaUnit = dt.Rows(0)("IGA_Unit").ToString
                        _projectDataGenerali.IgaNumberFormat = dt.Rows(0)("IGA_NumberFormat").ToString
                        _projectDataGenerali.IgaGridStep = dt.Rows(0)("IGA_GridStep").ToString
                        _projectDataGenerali.DPLineare = dt.Rows(0)("DPLineare")
                        _projectDataGenerali.IncrFabbisogno = dt.Rows(0)("IncrFabbisogno")
                    End If
                End If
                ' True means no exception occurred, not that data was loaded.
                fRet = True
            Catch ex As Exception
                LogProvider.LogException(String.Format("{0}.{1}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod()), ex)
            End Try
            Return fRet
        End Function

        Public Function Save(ByRef databaseProvider As SqlDatabaseProvider) As Boolean
            Dim fRet As Boolean = False

            Try
                If Exists(databaseProvider) Then
                    ' Exists also returns False when its count query fails, so a query error leads
                    ' Save to attempt an insert.
                    fRet = UpdateRow(_projectDataGenerali.Id, _projectDataGenerali.getData, databaseProvider)
                Else
                    fRet = InsertRow(_projectDataGenerali.Id, _projectDataGenerali.getData, databaseProvider)
                End If

            Catch ex As Exception
                LogProvider.LogException(String.Format("{0}.{1}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod()), ex)
            End Try
            Save = fRet
        End Function

        Public Function Update(ByRef databaseProvider As SqlDatabaseProvider) As Boolean
            ' This path skips the existence check and the Try block, so exceptions from UpdateRow
            ' reach the caller.
            Return UpdateRow(_projectDataGenerali.Id, _projectDataGenerali.getData, databaseProvider)
        End Function

        Private Function Exists(ByRef databaseProvider As SqlDatabaseProvider) As Boolean
            Dim sqCommand As String
            Dim rows As String = ""
            Dim fRet As Boolean = False

            Try
                sqCommand = "SELECT COUNT(*) FROM " & TableName & ";"
                rows = databaseProvider.ExecuteScalar(sqCommand)

                ' The result is compared with "" before CInt so that an empty result counts as no
                ' rows. A non-numeric result throws, is logged, and gives False.
                If Not rows.Equals("") AndAlso CInt(rows) > 0 Then
                    fRet = True
                End If

            Catch ex As Exception
                LogProvider.LogException(String.Format("{0}.{1}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod()), ex)
            End Try
            Return fRet
        End Function

    End Class
End Namespace

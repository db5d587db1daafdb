' Loads pipe technical data from the Tubazioni table and caches it in memory grouped by Gruppo,
' then answers lookups from that cache. LoadModelliTubazioni must run first: it lists the distinct
' groups, then loads each group's rows sorted by DInt into a list of DatiTecniciTubazione. The
' default property finds one group's list, and CercaTubazione by group picks the first pipe whose
' rounded inner diameter reaches a requested value. CercaTubazione by id scans every group, while
' LoadDatiTecniciTubazione reads a single row straight from the database.
Imports CALDATO.Termostrisce.UI.Classes
Imports CALDATO.Termostrisce.UI.Modules
Imports CALDATO.Termostrisce.UI.Services
Imports CALDATO.Termostrisce.Common.LogProvider

Namespace Managers
    <System.Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)>
    Public Class ArchivioTubazioniManager

        Private table As String
        ''' <summary>
        ''' Each element is a List(Of DatiTecniciTubazione) for one group, added in ascending Gruppo
        ''' order. It is Nothing until a load succeeds and is set back to Nothing when a load fails.
        ''' </summary>
        Private gruppiTubazioni As ArrayList = Nothing

        Public Sub New()
            table = "Tubazioni"
            gruppiTubazioni = Nothing
        End Sub

        ''' <summary>
        ''' Matches a group by the Gruppo of the list's first element and returns the cached list
        ''' itself, so a caller that changes it changes the cache. Returns Nothing when nothing is
        ''' loaded or the group is absent.
        ''' </summary>
        Default Public ReadOnly Property GruppoTubazioni(ByVal gruppo As Integer) As System.Collections.Generic.List(Of CALDATO.Termostrisce.UI.Classes.DatiTecniciTubazione)
            Get
                Dim result As System.Collections.Generic.List(Of CALDATO.Termostrisce.UI.Classes.DatiTecniciTubazione) = Nothing
                If Not gruppiTubazioni Is Nothing AndAlso gruppiTubazioni.Count > 0 Then
                    For Each singoloGruppo As System.Collections.Generic.List(Of CALDATO.Termostrisce.UI.Classes.DatiTecniciTubazione) In gruppiTubazioni
                        If Not singoloGruppo Is Nothing AndAlso singoloGruppo.Count > 0 AndAlso singoloGruppo(0).Gruppo = gruppo Then
                            result = singoloGruppo
                            Exit For
                        End If
                    Next
                End If
                Return result
            End Get
        End Property

        ''' <summary>
        ''' Clears the previous cache first, so any failure leaves it Nothing. Returns False on
        ''' error and also when the table has no rows.
        ''' </summary>
        Public Function LoadModelliTubazioni(ByVal Lingua As String,
                                              ByVal databaseProvider As SqlDatabaseProvider) As Boolean

            Dim success As Boolean = False

            gruppiTubazioni = Nothing

            Dim listGruppiTubazioni As List(Of Integer) = Nothing
            Dim query As String
            Dim indexGroup As Integer
            Dim rows As DataTable
            Dim cnn As System.Data.SQLite.SQLiteConnection

            Try

                query = "SELECT Gruppo FROM " + table + " GROUP BY Gruppo ORDER BY Gruppo"
                rows = databaseProvider.GetDataTable(query, Nothing)
                If rows.Rows.Count > 0 Then
                    If listGruppiTubazioni Is Nothing Then
                        listGruppiTubazioni = New List(Of Integer)
                    Else
                        listGruppiTubazioni.Clear()
                    End If

                    For Each row As DataRow In rows.Rows
                        ' A Gruppo value that CInt cannot convert throws, and the Catch turns the
                        ' whole load into False.
                        indexGroup = CInt(row("Gruppo"))
                        listGruppiTubazioni.Add(indexGroup)
                    Next

                    success = True

                End If

            Catch ex As Exception
                success = False
                listGruppiTubazioni = Nothing
            End Try

            If success AndAlso Not listGruppiTubazioni Is Nothing AndAlso listGruppiTubazioni.Count > 0 Then

                For Each gruppo As Integer In listGruppiTubazioni
                    Try
                        query = "SELECT * FROM " + table + " WHERE Gruppo = " + gruppo.ToString + " ORDER BY DInt"
                        rows = databaseProvider.GetDataTable(query, Nothing)
                        ' A group that now returns no rows is skipped without changing success.
                        If rows.Rows.Count > 0 Then
                            Dim elencoTubazioni As System.Collections.Generic.List(Of CALDATO.Termostrisce.UI.Classes.DatiTecniciTubazione) = New System.Collections.Generic.List(Of CALDATO.Termostrisce.UI.Classes.DatiTecniciTubazione)
                            For Each row As DataRow In rows.Rows
                                Dim modelloTubazione As New CALDATO.Termostrisce.UI.Classes.DatiTecniciTubazione
                                success = modelloTubazione.LoadDatiTecnici(Lingua, row)
                                ' One row that LoadDatiTecnici rejects abandons the whole load,
                                ' discarding the groups already cached.
                                If Not success Then Exit For
                                elencoTubazioni.Add(modelloTubazione)
                            Next
                            If success Then
                                If gruppiTubazioni Is Nothing Then gruppiTubazioni = New ArrayList
                                gruppiTubazioni.Add(elencoTubazioni)
                            Else
                                gruppiTubazioni = Nothing
                                Exit For
                            End If
                        End If
                    Catch ex As Exception
                        success = False
                        gruppiTubazioni = Nothing
                        LogException($"{Me.GetType.Name}.{System.Reflection.MethodInfo.GetCurrentMethod()}", ex)
                        Exit For
                    End Try
                Next
            End If

            Return success

        End Function

        ''' <summary>
        ''' Looks a pipe up by IDDatiTubo when that is positive, otherwise by Gruppo together with
        ''' DInt formatted to two decimals. With neither set, it returns False without a query. The
        ''' passed object is filled in place by LoadDatiTecnici, and errors are logged and give
        ''' False.
        ''' </summary>
        Public Function LoadDatiTecniciTubazione(ByVal Lingua As String, ByRef DatiTecniciTubo As DatiTecniciTubazione, ByVal databaseProvider As SqlDatabaseProvider) As Boolean
            Dim success As Boolean = False

            Try
                Dim query As String = ""

                If DatiTecniciTubo.IDDatiTubo > 0 Then
                    query = "SELECT * FROM " + table + " WHERE IDTubazione = " + DatiTecniciTubo.IDDatiTubo.ToString
                ElseIf DatiTecniciTubo.Gruppo > 0 AndAlso DatiTecniciTubo.DInt > 0 Then
                    query = "SELECT * FROM " + table + " WHERE ((Gruppo = " + DatiTecniciTubo.Gruppo.ToString + ") AND (DInt = " + Float2SQL(DatiTecniciTubo.DInt.ToString, 2) + "))"
                End If

                If query.Length > 0 Then
                    Dim row As DataRow = databaseProvider.GetRowTable(query, Nothing)
                    If Not row Is Nothing Then
                        success = DatiTecniciTubo.LoadDatiTecnici(Lingua, row)
                    End If
                End If

            Catch ex As Exception
                LogException($"{Me.GetType.Name}.{System.Reflection.MethodInfo.GetCurrentMethod()}", ex)
            End Try

            Return success
        End Function

        ''' <summary>
        ''' Each group list is sorted by DInt at load time, so this returns the smallest pipe whose
        ''' DIntRounded is at least DcApprox rounded to two decimals. With pipes of 20.0, 25.5 and
        ''' 32.0 and a DcApprox of 24.996, the rounded 25.0 selects 25.5. The result is a new
        ''' instance filled through Clone, and it is Nothing if the group is missing or every pipe
        ''' is too small.
        ''' </summary>
        Public Function CercaTubazione(ByVal Gruppo As Integer, ByVal DcApprox As Double) As CALDATO.Termostrisce.UI.Classes.DatiTecniciTubazione
            Dim modelloTubazione As CALDATO.Termostrisce.UI.Classes.DatiTecniciTubazione = Nothing

            Dim elencoTubazioni As System.Collections.Generic.List(Of CALDATO.Termostrisce.UI.Classes.DatiTecniciTubazione) = GruppoTubazioni(Gruppo)
            If Not elencoTubazioni Is Nothing AndAlso elencoTubazioni.Count > 0 Then
                ' Math.Round with no mode rounds a midpoint to the even neighbour.
                DcApprox = Math.Round(DcApprox, 2)
                For Each tubazione As CALDATO.Termostrisce.UI.Classes.DatiTecniciTubazione In elencoTubazioni
                    If tubazione.DIntRounded >= DcApprox Then
                        modelloTubazione = New CALDATO.Termostrisce.UI.Classes.DatiTecniciTubazione : modelloTubazione.Clone(tubazione)
                        Exit For
                    End If
                Next
            End If
            Return modelloTubazione
        End Function

        ''' <summary>
        ''' Searches the groups in order and returns the cached instance itself, not a clone, for
        ''' the first matching IDDatiTubo, or Nothing when nothing is loaded or nothing matches.
        ''' </summary>
        Public Function CercaTubazione(IDTubo As Integer) As CALDATO.Termostrisce.UI.Classes.DatiTecniciTubazione
            Dim modelloTubazione As CALDATO.Termostrisce.UI.Classes.DatiTecniciTubazione = Nothing

            If Not gruppiTubazioni Is Nothing AndAlso gruppiTubazioni.Count > 0 Then
                For Each elencoTubazioni As System.Collections.Generic.List(Of CALDATO.Termostrisce.UI.Classes.DatiTecniciTubazione) In gruppiTubazioni
                    If Not elencoTubazioni Is Nothing AndAlso elencoTubazioni.Count > 0 Then
                        For Each tubazione As CALDATO.Termostrisce.UI.Classes.DatiTecniciTubazione In elencoTubazioni
                            If tubazione.IDDatiTubo = IDTubo Then
                                modelloTubazione = tubazione
                                Exit For
                            End If
                        Next
                    End If
                    ' The inner Exit For leaves only the inner loop, so this line stops the outer
                    ' scan once a pipe is found.
                    If modelloTubazione IsNot Nothing Then Exit For
                Next
            End If
            Return modelloTubazione
        End Function

    End Class
End Namespace

' Builds an in-memory network graph of one network type from the Nodi, Tratti and
' LunghezzaStriscie tables. The three CaricaPartenze methods pick start nodes by joining node rows
' to strip rows, each in its own grouping, and CercaNodiFigli expands one node into its downstream
' children. CaricaDatiNodo is the shared loader behind all of them: it picks the node subclass
' from the stored node type. CercaNodiFigli only takes segments whose Passato flag is 0 and sets
' the flag on each segment it attaches, so InizializzaRicerca must clear the flags before a new
' search. Each method returns a Boolean and logs exceptions instead of rethrowing them.
Imports System.Data.SQLite
Imports Termostrisce_net
Imports CALDATO.Termostrisce.Services
Imports CALDATO.Termostrisce.Common
Imports CALDATO.Termostrisce.Models
Imports CALDATO.Termostrisce.UI.Classes
Imports CALDATO.Termostrisce.UI.Modules
Imports CALDATO.Termostrisce.UI.Services

Namespace Managers

    <System.Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)>
    Public Class ReteManager


        ''' <summary>
        ''' Reset dello stato delle tratte e di tutte le proprietà utili per indicare lo stato
        ''' di avanzamento della ricerca dei nodi e delle tratte
        ''' </summary>
        Public Function InizializzaRicerca(ByVal TipoRete As SbConstants.eTipoRete, ByVal databaseProvider As SqlDatabaseProvider) As Boolean

            Dim returnValue As Boolean = False
            Dim strQuery As String
            ' Clears the visited flag only for segments of this network type; segments of other
            ' types keep theirs, so searches on different network types do not reset each other.
            strQuery = "UPDATE Tratti SET Passato = 0 WHERE (TipoRete = " & DirectCast(TipoRete, Integer).ToString & ")"
            Try
                ' Reset dello stato delle tratte
                databaseProvider.ExecuteNonQuery(strQuery)
                returnValue = True
            Catch ex As Exception
                LogProvider.LogException($"{Me.GetType.Name}.{System.Reflection.MethodBase.GetCurrentMethod()}", ex)
                returnValue = False
            Finally
                ' Logging in Finally records the executed query on success and on failure alike.
                LogProvider.LogDebug($"{Me.GetType.Name}.{System.Reflection.MethodBase.GetCurrentMethod()}", $"Query: {strQuery}")
            End Try
            Return returnValue
        End Function

        ''' <summary>
        ''' Reads the one node row matching the network's type and the node number, then replaces
        ''' the ByRef nodo with a fresh instance of the matching subclass. Any instance the caller
        ''' passed in is discarded. When no row matches, nodo is left as it was and the result is
        ''' False.
        ''' </summary>
        Public Function CaricaDatiNodo(ByVal ParentRete As Rete, ByVal NumNodo As Integer, ByVal databaseProvider As SqlDatabaseProvider, ByRef nodo As Nodo) As Boolean
            Dim returnValue As Boolean = False
            Dim strQuery As String
            strQuery = "SELECT * FROM Nodi WHERE ((TipoRete = " & DirectCast(ParentRete.TipoRete, Integer).ToString & ") AND (NumNodo = " & NumNodo.ToString & "))"
            Try
                Dim dtTabella As DataTable = databaseProvider.GetDataTable(strQuery, Nothing)
                If dtTabella IsNot Nothing AndAlso dtTabella.Rows.Count > 0 Then
                    ' Start points, strips and barrier units get their own classes. Any other
                    ' stored type falls back to the base Nodo.
                    Select Case CType(dtTabella.Rows(0)("TipoNodo"), enumWhichTERMONTT)
                        Case enumWhichTERMONTT.NTT_PIniRete
                            nodo = New NodoPartenza(ParentRete)
                        Case enumWhichTERMONTT.NTT_Termostriscia
                            nodo = New NodoTermo(ParentRete)
                        Case enumWhichTERMONTT.NTT_UnitaSbarramento
                            nodo = New NodoUSP(ParentRete)
                        Case Else
                            nodo = New Nodo(ParentRete)
                    End Select
                    returnValue = nodo.LoadData(dtTabella.Rows(0))
                    ' Calculation data is loaded only when the row itself loaded and the node has
                    ' a terminal ID above zero. A node without a terminal succeeds on its row data
                    ' alone.
                    If returnValue = True Then
                        If nodo.IDTerminale > 0 Then
                            returnValue = nodo.LoadCalcData(databaseProvider)
                        End If
                    End If
                End If
            Catch ex As Exception
                returnValue = False
                LogProvider.LogException($"{Me.GetType.Name}.{System.Reflection.MethodBase.GetCurrentMethod()} Table={"Nodi"}", ex)
            End Try
            Return returnValue
        End Function

        ''' <summary>
        ''' Cerca e carica l'elenco dei nodi partenza delle D'Serie se ce ne sono e la loro posizione relativa
        ''' </summary>
        ''' <param name="ParentRete">Oggetto rete parent</param>
        ''' <param name="databaseProvider">Connessione attiva al db che deve contenere la tabella</param>
        ''' <param name="partenze">Elenco in restituzione</param>
        ''' <returns>TRUE, operazione riuscita/FALSE, operazione non riuscita</returns>
        Public Function CaricaPartenzeDSerie(ByVal ParentRete As Rete, ByVal databaseProvider As SqlDatabaseProvider, ByRef partenze As List(Of Nodo)) As Boolean

            Dim returnValue As Boolean = False
            Dim strQuery As String
            ' Only strips with TipoAndataRitorno 1 are read. Ordering by IDCalc and then
            ' ProgrDSerie puts the rows of each calculation's first series progress ahead of its
            ' later ones, which the loop below relies on.
            strQuery = "SELECT [Nodi].*, [LunghezzaStriscie].[IDCalc], [LunghezzaStriscie].[ProgrDSerie] " _
                         & "FROM [Nodi] INNER JOIN [LunghezzaStriscie] ON [Nodi].[IDTerminale] = [LunghezzaStriscie].[IDLinea] WHERE [Nodi].[TipoRete] = " & DirectCast(ParentRete.TipoRete, Integer).ToString _
                         & " AND [LunghezzaStriscie].[TipoAndataRitorno] = " & (1).ToString _
                         & " ORDER BY [LunghezzaStriscie].[IDCalc], [LunghezzaStriscie].[ProgrDSerie], [LunghezzaStriscie].[NumeroLinea]"
            Try
                Dim dtTabella As DataTable = databaseProvider.GetDataTable(strQuery, Nothing)
                If dtTabella IsNot Nothing Then
                    ' A result with no rows still counts as success, and partenze is returned as
                    ' it came in.
                    returnValue = True
                    If dtTabella.Rows.Count > 0 Then
                        ' Example: rows (IDCalc 5, ProgrDSerie 2), (5, 2), (5, 3), (7, 1) give
                        ' nodes for the first, second and fourth rows. A new IDCalc resets
                        ' OldProgrDSerie to its first value, so (5, 3) is skipped. Because both
                        ' trackers start at 0, a first row with IDCalc 0 takes its progress from
                        ' 0.
                        Dim OldIDCalc As Integer = 0
                        Dim OldProgrDSerie As Integer = 0
                        For Each Row As DataRow In dtTabella.Rows
                            If CInt(Row("IDCalc")) <> OldIDCalc Then
                                OldIDCalc = CInt(Row("IDCalc"))
                                OldProgrDSerie = CInt(Row("ProgrDSerie"))
                            End If
                            If CInt(Row("ProgrDSerie")) = OldProgrDSerie Then
                                ' CaricaDatiNodo replaces this NodoTermo with an instance built
                                ' from the node row, so the subclass actually added depends on the
                                ' stored TipoNodo.
                                Dim nodo As New NodoTermo(ParentRete, CInt(Row("IDNodo")))
                                returnValue = CaricaDatiNodo(ParentRete, CInt(Row("NumNodo")), databaseProvider, nodo)
                                If returnValue = True Then
                                    nodo.TipoRete = ParentRete.TipoRete
                                    nodo.ReteManager = Me
                                    ' The list is created only when the first node is ready, so a
                                    ' caller passing Nothing gets Nothing back if no row
                                    ' qualifies.
                                    If partenze Is Nothing Then
                                        partenze = New List(Of Nodo)
                                    End If
                                    partenze.Add(nodo)
                                Else
                                    nodo = Nothing
                                End If
                                ' If any single node fails to load, the whole list is discarded,
                                ' so callers get either every start node or Nothing.
                                If returnValue = False Then
                                    partenze = Nothing
                                    Exit For
                                End If
                            End If
                        Next
                    End If
                End If
            Catch ex As Exception
                ' An exception also discards any nodes already gathered.
                returnValue = False
                partenze = Nothing
                LogProvider.LogException($"{Me.GetType.Name}.{System.Reflection.MethodBase.GetCurrentMethod()} Table={"Tratti"}", ex)
            End Try
            Return returnValue
        End Function


        Public Function CaricaPartenzeBSerie(ByVal ParentRete As Rete, ByVal databaseProvider As SqlDatabaseProvider, ByRef partenze As List(Of Nodo)) As Boolean

            Dim returnValue As Boolean = False
            Dim strQuery As String
            strQuery = "SELECT [Nodi].*, [LunghezzaStriscie].[IDCalc], [LunghezzaStriscie].[NumeroLinea] " _
                         & "FROM [Nodi] INNER JOIN [LunghezzaStriscie] ON [Nodi].[IDTerminale] = [LunghezzaStriscie].[IDLinea] WHERE [Nodi].[TipoRete] = " & DirectCast(ParentRete.TipoRete, Integer).ToString _
                         & " AND [LunghezzaStriscie].[TipoAndataRitorno] = " & (4).ToString _
                         & " ORDER BY [LunghezzaStriscie].[IDCalc], [LunghezzaStriscie].[NumeroLinea]"
            Try
                Dim dtTabella As DataTable = databaseProvider.GetDataTable(strQuery, Nothing)
                If dtTabella IsNot Nothing Then
                    returnValue = True
                    If dtTabella.Rows.Count > 0 Then
                        Dim OldIDCalc As Integer = 0
                        For Each Row As DataRow In dtTabella.Rows
                            ' OldIDCalc starts at 0, so a first row whose IDCalc is 0 does not
                            ' produce a node.
                            If CInt(Row("IDCalc")) <> OldIDCalc Then
                                OldIDCalc = CInt(Row("IDCalc"))
                                Dim nodo As New NodoTermo(ParentRete, CInt(Row("IDNodo")))
                                returnValue = CaricaDatiNodo(ParentRete, CInt(Row("NumNodo")), databaseProvider, nodo)
                                If returnValue = True Then
                                    nodo.TipoRete = ParentRete.TipoRete
                                    nodo.ReteManager = Me
                                    If partenze Is Nothing Then
                                        partenze = New List(Of Nodo)
                                    End If
                                    partenze.Add(nodo)
                                Else
                                    nodo = Nothing
                                End If
                                ' One failed node load clears partenze and stops the scan.
                                If returnValue = False Then
                                    partenze = Nothing
                                    Exit For
                                End If
                            End If
                        Next
                    End If
                End If
            Catch ex As Exception
                returnValue = False
                partenze = Nothing
                LogProvider.LogException($"{Me.GetType.Name}.{System.Reflection.MethodBase.GetCurrentMethod()} Table={"Tratti"}", ex)
            End Try
            Return returnValue
        End Function

        ''' <summary>
        ''' Applies no TipoAndataRitorno filter. It yields one start node for each distinct (IDCalc,
        ''' IndiceCoppia) pair, taken from that pair's row with the lowest NumeroLinea.
        ''' </summary>
        Public Function CaricaPartenzeBAbbin(ByVal ParentRete As Rete, ByVal databaseProvider As SqlDatabaseProvider, ByRef partenze As List(Of Nodo)) As Boolean

            Dim returnValue As Boolean = False
            Dim strQuery As String
            strQuery = "SELECT [Nodi].*, [LunghezzaStriscie].[IndiceCoppia], [LunghezzaStriscie].[IDCalc] " _
                         & "FROM [Nodi] INNER JOIN [LunghezzaStriscie] ON [Nodi].[IDTerminale] = [LunghezzaStriscie].[IDLinea] WHERE [Nodi].[TipoRete] = " & DirectCast(ParentRete.TipoRete, Integer).ToString _
                         & " ORDER BY [LunghezzaStriscie].[IDCalc],  [LunghezzaStriscie].[IndiceCoppia],  [LunghezzaStriscie].[NumeroLinea]"
            Try
                Dim dtTabella As DataTable = databaseProvider.GetDataTable(strQuery, Nothing)
                If dtTabella IsNot Nothing Then
                    returnValue = True
                    If dtTabella.Rows.Count > 0 Then
                        Dim OldIDCalc As Integer = 0
                        Dim OldIndiceCoppia As Integer = 0
                        For Each Row As DataRow In dtTabella.Rows
                            ' Example: rows (1,1), (1,1), (1,2), (2,1) give nodes from the first,
                            ' third and fourth rows. Because both trackers start at 0, a first row
                            ' with pair (0,0) is skipped.
                            If CInt(Row("IDCalc")) <> OldIDCalc OrElse CInt(Row("IndiceCoppia")) <> OldIndiceCoppia Then
                                OldIDCalc = CInt(Row("IDCalc"))
                                OldIndiceCoppia = CInt(Row("IndiceCoppia"))
                                Dim nodo As New NodoTermo(ParentRete, CInt(Row("IDNodo")))
                                returnValue = CaricaDatiNodo(ParentRete, CInt(Row("NumNodo")), databaseProvider, nodo)
                                If returnValue = True Then
                                    nodo.TipoRete = ParentRete.TipoRete
                                    nodo.ReteManager = Me
                                    If partenze Is Nothing Then
                                        partenze = New List(Of Nodo)
                                    End If
                                    partenze.Add(nodo)
                                Else
                                    nodo = Nothing
                                End If
                                ' As in the other loaders, one failed node load clears the list
                                ' and stops the scan.
                                If returnValue = False Then
                                    partenze = Nothing
                                    Exit For
                                End If
                            End If
                        Next
                    End If
                End If
            Catch ex As Exception
                returnValue = False
                partenze = Nothing
                LogProvider.LogException($"{Me.GetType.Name}.{System.Reflection.MethodBase.GetCurrentMethod()} Table={"Tratti"}", ex)
            End Try
            Return returnValue
        End Function

        ''' <summary>
        ''' Ricerca nella tabella delle tratte dati i nodi figli a valle, collegati al nodo corrente
        ''' </summary>
        ''' <param name="ParentRete">Oggetto parent Rete</param>
        ''' <param name="nodo">Nodo su cui bisogna cercare i nodi figli</param>
        ''' <param name="SQLiteDBLav">Connessione al database di lavoro del progetto attivo, attivo</param>
        ''' <param name="SQLiteDBArch">Connessione al database di archivio Preferenze, attivo</param>
        Public Function CercaNodiFigli(ByVal Lingua As String, ByVal ParentRete As Rete, ByVal TipoTrattoDSerie As Modules.SbConstants.eSubTipoDSerie, ByVal SQLiteDBLav As SqlDatabaseProvider, ByVal SQLiteDBArch As SqlDatabaseProvider, ByRef nodo As Nodo) As Boolean
            ' Finds every unvisited segment of this network that starts or ends at nodo. Each
            ' segment is turned so nodo is its IN end, the node at its OUT end is loaded as a
            ' child, and the segment is marked visited in the working database. Plan names come
            ' from the working database; the archive database is used only while each segment
            ' loads its data.
            Dim returnValue As Boolean = False
            ' Clearing first means the call rebuilds the child list rather than appending to an
            ' old one.
            nodo.NodiFigli = Nothing
            ' The D-series subtype only matters for eCollegamento_DSerie networks. For any other
            ' type it is forced to eUnknown, so the TipoTrattoDSerie filter matches rows stored
            ' with that value.
            If ParentRete.TipoRete <> Modules.SbConstants.eTipoRete.eCollegamento_DSerie Then
                TipoTrattoDSerie = Modules.SbConstants.eSubTipoDSerie.eUnknown
            End If

            Dim strQuery As String
            ' The inner join with DatiPiani drops segments whose Piano has no matching plan row.
            strQuery = "SELECT [Tratti].*, ([DatiPiani].NomePiano) AS DescrPiano FROM Tratti INNER JOIN [DatiPiani] ON [DatiPiani].NumeroPiano = [Tratti].Piano " _
                       & "WHERE ((TipoRete = " & DirectCast(ParentRete.TipoRete, Integer).ToString & ") " _
                       & "AND (TipoTrattoDSerie = " & DirectCast(TipoTrattoDSerie, Integer).ToString & ") " _
                       & "AND ((NI = " & nodo.NumNodo.ToString & ") OR (NF = " & nodo.NumNodo.ToString & ")) AND (Passato = 0))"
            Try
                Dim dtTabella As DataTable = SQLiteDBLav.GetDataTable(strQuery, Nothing)
                If dtTabella IsNot Nothing Then
                    returnValue = True
                    If dtTabella.Rows.Count > 0 Then
                        For Each Row As DataRow In dtTabella.Rows
                            Dim tratto As New Tratto(ParentRete)
                            returnValue = tratto.LoadData(Lingua, Row, SQLiteDBArch)
                            If returnValue = True Then
                                tratto.DescrPiano = CStr(Row("DescrPiano"))
                                ' A segment stored with nodo at its NF end is swapped so the
                                ' parent is always the IN side. Example: NI=12, NF=7 with nodo 7
                                ' becomes IN 7, OUT 12.
                                If tratto.NumNodoOUT = nodo.NumNodo Then
                                    tratto.SwapNodiInOut()
                                End If
                                tratto.TipoNodoIN = nodo.TipoNodo
                                tratto.IDTerminaleIN = nodo.IDTerminale
                                tratto.NumTerminaleIN = nodo.NumTerminale
                                ' An OUT node number of zero or below ends the search with False.
                                If tratto.NumNodoOUT > 0 Then
                                    Dim nodoFiglio As Nodo = Nothing
                                    returnValue = CaricaDatiNodo(ParentRete, tratto.NumNodoOUT, SQLiteDBLav, nodoFiglio)
                                    If returnValue = True Then
                                        tratto.TipoNodoOUT = nodoFiglio.TipoNodo
                                        tratto.IDTerminaleOUT = nodoFiglio.IDTerminale
                                        tratto.NumTerminaleOUT = nodoFiglio.NumTerminale

                                        nodoFiglio.TipoRete = ParentRete.TipoRete
                                        nodoFiglio.ReteManager = Me
                                        ' The child keeps a link to the segment above it, and the
                                        ' segment carries the terminal data of both ends.
                                        nodoFiglio.SetTrattoMonte(tratto)
                                        nodo.AddFiglio(nodoFiglio)
                                        ' The flag is written to the working database, so later
                                        ' calls on any node skip this segment until
                                        ' InizializzaRicerca runs again. This is what stops the
                                        ' walk from climbing back up to the parent.
                                        tratto.SetPassato(True, SQLiteDBLav)
                                        nodoFiglio = Nothing : tratto = Nothing
                                    Else
                                        nodoFiglio = Nothing : tratto = Nothing
                                    End If
                                Else
                                    ' Errore: Nodo finale non definito
                                    returnValue = False
                                End If
                            Else
                                tratto = Nothing
                            End If
                            ' The first failure ends the loop. Children added before it stay
                            ' attached, and their segments stay marked visited.
                            If returnValue = False Then
                                Exit For
                            End If
                        Next Row
                    End If
                End If
            Catch ex As Exception
                ' Only an exception clears the children. A plain False result keeps whatever was
                ' attached before the failure.
                nodo.NodiFigli = Nothing
                returnValue = False
                LogProvider.LogException($"{Me.GetType.Name}.{System.Reflection.MethodBase.GetCurrentMethod()} Table={"Tratti"}", ex)
            End Try
            Return returnValue
        End Function

        ''' <summary>
        ''' Returns True when at least one segment exists for the network type. For D-series
        ''' networks it also filters by the given subtype; other types are counted under eUnknown,
        ''' the same normalisation CercaNodiFigli uses. A missing result or an exception gives
        ''' False.
        ''' </summary>
        Public Function DisegnatoRete(ByVal TipoRete As Modules.SbConstants.eTipoRete, ByVal TipoDSerie As Modules.SbConstants.eSubTipoDSerie, ByVal databaseProvider As SqlDatabaseProvider) As Boolean
            Dim returnValue As Boolean = False
            If TipoRete <> Modules.SbConstants.eTipoRete.eCollegamento_DSerie Then
                TipoDSerie = Modules.SbConstants.eSubTipoDSerie.eUnknown
            End If

            Dim strQuery As String
            strQuery = "SELECT COUNT(IDTratto) AS NumTratti FROM Tratti WHERE ((TipoRete = " & DirectCast(TipoRete, Integer).ToString & ") AND (TipoTrattoDSerie = " & DirectCast(TipoDSerie, Integer).ToString & "))"
            Try
                Dim dtTabella As DataTable = databaseProvider.GetDataTable(strQuery, Nothing)
                If dtTabella IsNot Nothing AndAlso dtTabella.Rows.Count > 0 Then
                    returnValue = (CInt(dtTabella.Rows(0)("NumTratti")) > 0)
                End If
            Catch ex As Exception
                returnValue = False
                LogProvider.LogException($"{Me.GetType.Name}.{System.Reflection.MethodBase.GetCurrentMethod()} Table={"Tratti"}", ex)
            End Try
            Return returnValue
        End Function

    End Class
End Namespace

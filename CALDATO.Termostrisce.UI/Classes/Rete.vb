Imports Valvano.EcBase
Imports CALDATO.Termostrisce.UI.Modules
Imports CALDATO.Termostrisce.UI.Modules.SbConstants

Namespace Classes
''' <summary>
''' One network of a plant: supply, return or one of the connection types. It holds the start nodes,
''' each the root of a subtree loaded from the working database.
''' </summary>
<System.Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)> _
Public Class Rete
    ''' <summary>
    ''' Impianto padre di sta renbza
    ''' </summary>
    ''' <remarks></remarks>
    Private mParentImpianto As Impianto = Nothing

    ''' <summary>
    ''' tipo rete
    ''' </summary>
    ''' <remarks></remarks>
    Private mTipoRete As CALDATO.Termostrisce.UI.Modules.SbConstants.eTipoRete
    ''' <summary>
    ''' eventuale sottotipo per collegamento a circuito a D serie
    ''' </summary>
    ''' <remarks></remarks>
    Private mTipoDSerie As CALDATO.Termostrisce.UI.Modules.SbConstants.eSubTipoDSerie

    ''' <summary>
    ''' Collezione degli eventuali nodi di partenza
    ''' </summary>
    ''' <remarks></remarks>
    Private mPartenze As List(Of Nodo) = Nothing

    ''' <summary>
    ''' Created in the constructor and filled with pipe models when SQLiteDBArch is assigned;
    ''' CambiaDNTratto looks up replacement pipes here.
    ''' </summary>
    Private mTubazioniManager As Managers.ArchivioTubazioniManager = Nothing

    Public ReadOnly Property ParentImpianto() As Impianto
        Get
            Return mParentImpianto
        End Get
    End Property


    Public Property TipoRete() As SbConstants.eTipoRete
        Get
            Return mTipoRete
        End Get
        Set(value As SbConstants.eTipoRete)
            mTipoRete = value
        End Set
    End Property

    ''' <summary>
    ''' eUnknown and any type not listed give an empty string.
    ''' </summary>
    Public ReadOnly Property DescrTipoRete() As String
        Get
            Select Case TipoRete
                Case SbConstants.eTipoRete.eAndata
                    Return ECStringFormat(My.Resources.Resources.strTxt_TipoReteMandata)

                Case SbConstants.eTipoRete.eRitorno
                    Return ECStringFormat(My.Resources.Resources.strTxt_TipoReteRitorno)

                Case SbConstants.eTipoRete.eCollegamento_BAbbin
                    Return ECStringFormat(My.Resources.Resources.strTxt_TipoReteBAbbin)

                Case SbConstants.eTipoRete.eCollegamento_BSerie
                    Return ECStringFormat(My.Resources.Resources.strTxt_TipoReteBSerie)

                Case SbConstants.eTipoRete.eCollegamento_DSerie
                    Return ECStringFormat(My.Resources.Resources.strTxt_TipoReteDSerie)

                Case Else
                    Return ""
            End Select
        End Get
    End Property

    Public Property TipoDSerie() As SbConstants.eSubTipoDSerie
        Get
            Return mTipoDSerie
        End Get
        Set(value As SbConstants.eSubTipoDSerie)
            mTipoDSerie = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing until CaricaRete finds the starts. This is the live list, so changes made by callers
    ''' change the network.
    ''' </summary>
    Public ReadOnly Property Partenze() As List(Of Nodo)
        Get
            Return mPartenze
        End Get
    End Property

    Private mReteManager As Managers.ReteManager
    Public ReadOnly Property Manager() As Managers.ReteManager
        Get
            Return mReteManager
        End Get
    End Property

    Dim _sqLiteDBLav As Services.SqlDatabaseProvider = Nothing
    ''' <summary>
    ''' Must be assigned before CaricaRete, since both the search initialisation and the node
    ''' loading read it.
    ''' </summary>
    Public WriteOnly Property SQLiteDBLav() As Services.SqlDatabaseProvider
        Set(ByVal value As Services.SqlDatabaseProvider)
            _sqLiteDBLav = value
        End Set
    End Property

    Dim _sqLiteDBArch As Services.SqlDatabaseProvider = Nothing
    Public WriteOnly Property SQLiteDBArch() As Services.SqlDatabaseProvider
        Set(ByVal value As Services.SqlDatabaseProvider)
            _sqLiteDBArch = value

            ' The pipe models are loaded in the language from the ini file. Any exception is
            ' caught and discarded, and the database reference is kept either way.
            Try
                ' carica i modelli di tubazione che verranno successivamente utilizzati nel corso della generazione
                ' del computo metrico
                mTubazioniManager.LoadModelliTubazioni(modUtils.IniGetLanguage(), _sqLiteDBArch)
            Catch ex As Exception

            End Try


        End Set
    End Property

    ''' <summary>
    ''' Restituisce il contenuto H2O della sottorete 
    ''' a partire da ...
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property ContH2ORete() As Double
        Get
            ' Sum over all starts; 0 when nothing is loaded.
            Dim res As Double = 0
            If Not mPartenze Is Nothing Then
                If mPartenze.Count > 0 Then
                    For Each nd As Nodo In mPartenze
                        res += nd.ContH2ORete
                    Next
                End If
            End If

            Return res

        End Get
    End Property

    ''' <summary>
    ''' Restituisce la portata della sottorete 
    ''' a partire da ...
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property PortataPompa() As Double
        Get
            ' Flows of the starts add up, e.g. starts of 0.5 and 0.3 give 0.8; 0 when nothing is
            ' loaded.
            Dim res As Double = 0
            If Not mPartenze Is Nothing Then
                If mPartenze.Count > 0 Then
                    For Each nd As Nodo In mPartenze
                        res += nd.PortataRete
                    Next
                End If
            End If

            Return res

        End Get
    End Property

    ''' <summary>
    ''' Restituisce la prevalenza della sottorete 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property PrevalenzaPompa() As Double
        Get
            ' Head is the largest DPRete among the starts, not their sum, e.g. 12 and 20 give 20.
            ' Because res starts at 0, the result is never negative.
            Dim res As Double = 0
            If Not mPartenze Is Nothing Then
                If mPartenze.Count > 0 Then
                    For Each nd As Nodo In mPartenze
                        res = Math.Max(nd.DPRete, res)
                    Next
                End If
            End If

            Return res

        End Get
    End Property

    ''' <summary>
    ''' The type starts as eUnknown and both databases as Nothing, so CaricaRete returns False until
    ''' TipoRete is set.
    ''' </summary>
    Public Sub New(ByVal ParentImpianto As Impianto)
        mParentImpianto = ParentImpianto

        mTipoRete = SbConstants.eTipoRete.eUnknown
        mTipoDSerie = eSubTipoDSerie.eUnknown

        mPartenze = Nothing
        _sqLiteDBLav = Nothing
        _sqLiteDBArch = Nothing

        mReteManager = New Managers.ReteManager()
        mTubazioniManager = New Managers.ArchivioTubazioniManager()

    End Sub

    ''' <summary>
    ''' Caricamento della rete 
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CaricaRete() As Boolean
        Dim res As Boolean = False

        ' Unknown type: return at once without touching the database.
        If mTipoRete = eTipoRete.eUnknown Then
            Return False

        End If

        Dim lang As String = Modules.modUtils.IniGetLanguage()

        ' The search must be initialised for this type before any start or node is read.
        res = mReteManager.InizializzaRicerca(mTipoRete, _sqLiteDBLav)
        If res Then
            Select Case TipoRete
                ' Supply and return have a single start node, and only the first entry of
                ' mPartenze gets its subtree loaded.
                Case eTipoRete.eAndata, eTipoRete.eRitorno
                    res = CercaNodoPartenza()

                    If res AndAlso Not mPartenze Is Nothing AndAlso mPartenze.Count > 0 Then
                        res = mPartenze(0).CaricaSottoRete(lang, mTipoDSerie, _sqLiteDBLav, _sqLiteDBArch)
                    End If

                Case eTipoRete.eCollegamento_DSerie
                    res = CercaPartenzeDSerie()
                    If res AndAlso Not mPartenze Is Nothing AndAlso mPartenze.Count > 0 Then
                        ' Stops at the first start that fails; later starts stay unloaded and the
                        ' result is False.
                        For Each nd As Nodo In mPartenze
                            res = nd.CaricaSottoRete(lang, mTipoDSerie, _sqLiteDBLav, _sqLiteDBArch)
                            If Not res Then
                                Exit For
                            End If
                        Next

                        If res Then
                            ' ci possono essere delle uscite che non hanno nodi figli, queste vanno eliminate dalla rete
                            ' perchè un sanitario senza terminale non giustifica la partenza di un tubo.
                            Dim exist As Boolean = True
                            ' Removing inside For Each would invalidate the enumerator, so each
                            ' removal exits the loop and the scan restarts. It ends after a full
                            ' pass that removes nothing. If every start is removed, the list is
                            ' left empty and the totals return 0.
                            Do While exist
                                exist = False
                                For Each nd As Nodo In mPartenze
                                    If nd.NodiFigli Is Nothing OrElse nd.NodiFigli.Count = 0 Then
                                        ' va eliminato
                                        mPartenze.Remove(nd)
                                        exist = True
                                        Exit For
                                    End If
                                Next
                            Loop
                        End If

                    End If

                Case eTipoRete.eCollegamento_BSerie
                    ' Same loading and pruning as the D series case.
                    res = CercaPartenzeBSerie()
                    If res AndAlso Not mPartenze Is Nothing AndAlso mPartenze.Count > 0 Then
                        For Each nd As Nodo In mPartenze
                            res = nd.CaricaSottoRete(lang, mTipoDSerie, _sqLiteDBLav, _sqLiteDBArch)
                            If Not res Then
                                Exit For
                            End If
                        Next

                        If res Then
                            ' ci possono essere delle uscite che non hanno nodi figli, queste vanno eliminate dalla rete
                            ' perchè un sanitario senza terminale non giustifica la partenza di un tubo.
                            Dim exist As Boolean = True
                            Do While exist
                                exist = False
                                For Each nd As Nodo In mPartenze
                                    If nd.NodiFigli Is Nothing OrElse nd.NodiFigli.Count = 0 Then
                                        ' va eliminato
                                        mPartenze.Remove(nd)
                                        exist = True
                                        Exit For
                                    End If
                                Next
                            Loop
                        End If

                    End If


                Case eTipoRete.eCollegamento_BAbbin
                    ' Same loading and pruning as the D series case.
                    res = CercaPartenzeBAbbin()
                    If res AndAlso Not mPartenze Is Nothing AndAlso mPartenze.Count > 0 Then
                        For Each nd As Nodo In mPartenze
                            res = nd.CaricaSottoRete(lang, mTipoDSerie, _sqLiteDBLav, _sqLiteDBArch)
                            If Not res Then
                                Exit For
                            End If
                        Next
                        If res Then
                            ' ci possono essere delle uscite che non hanno nodi figli, queste vanno eliminate dalla rete
                            ' perchè un sanitario senza terminale non giustifica la partenza di un tubo.
                            Dim exist As Boolean = True
                            Do While exist
                                exist = False
                                For Each nd As Nodo In mPartenze
                                    If nd.NodiFigli Is Nothing OrElse nd.NodiFigli.Count = 0 Then
                                        ' va eliminato
                                        mPartenze.Remove(nd)
                                        exist = True
                                        Exit For
                                    End If
                                Next
                            Loop
                        End If
                    End If

            End Select

        End If

        Return res
    End Function

    ''' <summary>
    ''' Aggiorna i valori di DP dei singoli nodi della rete
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub AggiornaDpNodi()

        ' Does nothing when no starts are loaded.
        If Not mPartenze Is Nothing AndAlso mPartenze.Count > 0 Then
            For Each nd As Nodo In mPartenze
                nd.AggiornaDpNodo()
            Next
        End If

    End Sub

#Region "Gestione calcolo"

    ''' <summary>
    ''' Ottiene la lista di tutti i tratti della rete
    ''' </summary>
    ''' <param name="tratti"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function LoadAllTrattiRete(ByRef tratti As ArrayList) As Boolean
        Dim res As Boolean = False

        ' mPartenze must have been loaded, since it is read without a null check. With no starts
        ' the result is False. On failure the whole list is cleared, including entries the caller
        ' had added before.
        If mPartenze.Count > 0 Then
            For Each nd As Nodo In mPartenze
                res = nd.LoadTrattiFigli(tratti)
                If Not res Then
                    Exit For
                End If
            Next
        End If

        If Not res Then
            tratti.Clear()
        End If

        Return res
    End Function

    ''' <summary>
    ''' Carica la struttura di un tratto scendendo ricorsivamente
    ''' di nodo in nodo
    ''' </summary>
    ''' <param name="IDTratto">ID del tratto richiesto</param>
    ''' <param name="trattoData">Dati del tratto richiesto</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function LoadTrattoData(ByVal IDTratto As Integer, ByRef trattoData As mdStrutture.gridTrattoData) As Boolean
        Dim res As Boolean = False

        ' Returns True from the first start whose subtree contains the segment, and False when
        ' none does or there are no starts.
        If mPartenze.Count > 0 Then
            For Each nd As Nodo In mPartenze
                res = nd.LoadTrattoData(IDTratto, trattoData)
                If res Then
                    Exit For
                End If
            Next
        End If
        Return res
    End Function

    ''' <summary>
    ''' Only starts that are NodoTerminale are matched, by NumTerminale. The first match is
    ''' returned, or Nothing when there is none.
    ''' </summary>
    Public Function CercaPartenza(ByVal NumNodo As String) As Nodo
        Dim res As Nodo = Nothing

        If mPartenze.Count > 0 Then
            For Each nd As Nodo In mPartenze
                If TypeOf (nd) Is NodoTerminale Then
                    If nd.NumTerminale = NumNodo Then
                        res = nd
                    End If
                End If

                If Not res Is Nothing Then
                    Exit For
                End If
            Next
        End If

        Return res

    End Function

    Public Function AzzeraCalcoli(ByVal bAlsoDiametri As Boolean) As Boolean
        Dim res As Boolean = False

        ' Stops at the first start that fails; starts already reset stay reset. False when there
        ' are no starts.
        If mPartenze.Count > 0 Then
            For Each nd As Nodo In mPartenze
                res = nd.AzzeraCalcoli(bAlsoDiametri)
                If Not res Then
                    Exit For
                End If
            Next
        End If

        Return res
    End Function

    ''' <summary>
    ''' Sizing uses the manager passed in, not mTubazioniManager.
    ''' </summary>
    Public Function DimensionaTubi(ByVal DpLineare As Double, ByVal tubazioniManager As Managers.ArchivioTubazioniManager) As Boolean
        Dim res As Boolean = False
        If mPartenze.Count > 0 Then
            For Each nd As Nodo In mPartenze
                res = nd.DimensionaTubi(DpLineare, tubazioniManager)
                If Not res Then
                    Exit For
                End If
                ' Totals are recomputed after each start is sized, so flow and head reflect the
                ' new diameters. A start whose sizing fails skips this step.
                nd.CalcolaDatiRete()
            Next
        End If
        Return res
    End Function

    Public Function CalcolaTubi() As Boolean
        Dim res As Boolean = False

        If mPartenze.Count > 0 Then
            For Each nd As Nodo In mPartenze
                res = nd.CalcolaTubi()
                If Not res Then
                    Exit For
                End If
                ' Totals are recomputed after each start is calculated; a failing start ends the
                ' loop before this step.
                nd.CalcolaDatiRete()
            Next
        End If

        Return res
    End Function

    Public Function SalvaCalcoliTubazioni() As Boolean
        Dim res As Boolean = False

        If mPartenze.Count > 0 Then
            For Each nd As Nodo In mPartenze
                ' Writes to the working database start by start. On failure, starts already
                ' written are not rolled back here.
                res = nd.SalvaCalcoliTubazioni(_sqLiteDBLav)
                If Not res Then
                    Exit For
                End If
            Next
        End If

        Return res
    End Function
#End Region

    ''' <summary>
    ''' A partire dai parametri impostati, viene localizzata all'interno della 
    ''' base dati di lavoro la linea di mandata da cui partire per la ricerca
    ''' della sottorete
    ''' </summary>
    ''' <remarks></remarks>
    Private Function CercaNodoPartenza() As Boolean
        Dim res As Boolean = False

        Dim nd As Nodo = Nothing
        ' The supply or return line is read as node 1. On success it is tagged with this type and
        ' the shared manager, so its subtree searches use the same initialised search.
        res = mReteManager.CaricaDatiNodo(Me, 1, _sqLiteDBLav, nd)
        If res Then
            nd.TipoRete = mTipoRete
            nd.ReteManager = mReteManager
            If mPartenze Is Nothing Then
                mPartenze = New List(Of Nodo)
            End If

            mPartenze.Add(nd)
        Else
            nd = Nothing
        End If

        Return res
    End Function

    ''' <summary>
    ''' Per il collegamento a circuito a D serie, viene trovato 
    ''' l'elenco delle partenze
    ''' </summary>
    ''' <remarks></remarks>
    Private Function CercaPartenzeDSerie() As Boolean
        Return mReteManager.CaricaPartenzeDSerie(Me, _sqLiteDBLav, mPartenze)
    End Function

    ''' <summary>
    ''' Per il collegamento a circuito a B abbinato, viene trovato 
    ''' l'elenco delle partenze
    ''' </summary>
    ''' <remarks></remarks>
    Private Function CercaPartenzeBAbbin() As Boolean
        Return mReteManager.CaricaPartenzeBAbbin(Me, _sqLiteDBLav, mPartenze)
    End Function

    ''' <summary>
    ''' Per il collegamento a circuito a B serie, viene trovato 
    ''' l'elenco delle partenze
    ''' </summary>
    ''' <remarks></remarks>
    Private Function CercaPartenzeBSerie() As Boolean
        Return mReteManager.CaricaPartenzeBSerie(Me, _sqLiteDBLav, mPartenze)
    End Function

    ''' <summary>
    ''' Riscrive l'attributo DN del tratto indicato 
    ''' con il valore indicato
    ''' </summary>
    ''' <param name="DBCId"></param>
    ''' <param name="Piano"></param>
    ''' <param name="newIDTubazione"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CambiaDNTratto(ByVal DBCId As String, _
                                   ByVal Piano As Integer, _
                                   ByVal newIDTubazione As Integer) As Boolean
        Dim res As Boolean = False
        Dim tr As Tratto = Nothing

        ' The first segment matching both DBCId and Piano in any start is used.
        If mPartenze.Count > 0 Then
            For Each nd As Nodo In mPartenze
                tr = nd.CercaTratto(DBCId, Piano)
                If tr IsNot Nothing Then
                    Exit For
                End If
            Next
        End If

        ' True only when the pipe really changes and the new ID exists among the models loaded
        ' through SQLiteDBArch. The same ID, an unknown ID or a segment without pipe data returns
        ' False and leaves the segment untouched.
        If tr IsNot Nothing AndAlso Not tr.DatiTubazione Is Nothing AndAlso tr.DatiTubazione.IDDatiTubo <> newIDTubazione Then
            Dim newDatiTub As DatiTecniciTubazione = mTubazioniManager.CercaTubazione(newIDTubazione)
            If Not newDatiTub Is Nothing Then
                tr.DatiTubazione = newDatiTub
                res = True
            End If

        End If

        Return res
    End Function


End Class
End Namespace

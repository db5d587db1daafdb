Imports Termostrisce_net
Imports CALDATO.Termostrisce.UI.Modules
Imports CALDATO.Termostrisce.UI.Modules.SbConstants
Imports CALDATO.Termostrisce.UI.Services

Namespace Classes

    ''' <summary>
    ''' A node of a network (a Nodi row): the start, a branch point or a terminal. Each node holds the
    ''' section that feeds it from upstream (tratto monte) and its children, so a start node is the
    ''' root of a tree of sections. The walkers below recurse over that tree.
    ''' </summary>
    <System.Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)>
    Public Class Nodo

        Protected mParentRete As Rete = Nothing
        Protected mNodiFigli As List(Of Nodo) = Nothing
        Protected mIDTerminale As Integer = 0
        Protected mNumTerminale As String = ""
        Protected mTipoRete As eTipoRete = eTipoRete.eUnknown

        Private mIDNodo As Integer = -1
        Private mDBCID As String = ""
        Private mPiano As Integer = -1
        Private mNumNodo As Integer = -1
        Private mTipoNodo As enumWhichTERMONTT = enumWhichTERMONTT.NTT_Undefined
        Private mReteManager As Managers.ReteManager = Nothing
        Private mTrattoMonte As Tratto = Nothing

        Public Sub New(ParentRete As Rete)
            mParentRete = ParentRete
        End Sub

        Public Sub New(ParentRete As Rete, ByVal id As Integer)
            mParentRete = ParentRete
            mIDNodo = id
        End Sub

#Region "Proprieta"

        Public Property IDNodo() As Integer
            Get
                Return mIDNodo
            End Get
            Set(ByVal value As Integer)
                mIDNodo = value
            End Set
        End Property

        Public Property DBCID() As String
            Get
                Return mDBCID
            End Get
            Set(ByVal value As String)
                mDBCID = value
            End Set
        End Property

        Public Property Piano() As Integer
            Get
                Return mPiano
            End Get
            Set(ByVal value As Integer)
                mPiano = value
            End Set
        End Property

        Public Property NumNodo() As Integer
            Get
                Return mNumNodo
            End Get
            Set(ByVal value As Integer)
                mNumNodo = value
            End Set
        End Property

        Public Property TipoNodo() As enumWhichTERMONTT
            Get
                Return mTipoNodo
            End Get
            Set(ByVal value As enumWhichTERMONTT)
                mTipoNodo = value
            End Set
        End Property

        Public Property IDTerminale() As Integer
            Get
                Return mIDTerminale
            End Get
            Set(ByVal value As Integer)
                mIDTerminale = value
            End Set
        End Property

        Public Property NumTerminale() As String
            Get
                Return mNumTerminale
            End Get
            Set(ByVal value As String)
                mNumTerminale = value
            End Set
        End Property

        Public Property TipoRete() As eTipoRete
            Get
                Return mTipoRete
            End Get
            Set(ByVal value As eTipoRete)
                mTipoRete = value
            End Set
        End Property

        ''' <summary>
        ''' The network's search, shared by every node of the network so that sections already walked
        ''' stay marked.
        ''' </summary>
        Public Property ReteManager() As Managers.ReteManager
            Get
                Return mReteManager
            End Get
            Set(ByVal value As Managers.ReteManager)
                mReteManager = value
            End Set
        End Property

        Public Property NodiFigli() As List(Of Nodo)
            Get
                Return mNodiFigli
            End Get
            Set(ByVal value As List(Of Nodo))
                mNodiFigli = value
            End Set
        End Property

        ''' <summary>
        ''' Flow entering the subtree of this node (kg/h).
        ''' </summary>
        Public ReadOnly Property PortataRete() As Double
            Get
                Return GetPortataNodo()
            End Get
        End Property

        ''' <summary>
        ''' Pressure drop from this node to the farthest terminal (daPa).
        ''' </summary>
        Public ReadOnly Property DPRete() As Double
            Get
                Return GetDPValle()
            End Get
        End Property

        ''' <summary>
        ''' Water held downstream of this node (litres): the pipes of every section of the subtree plus
        ''' the terminals reached. A terminal counts on every network but the return one, where the
        ''' same strip or heater is reached a second time.
        ''' </summary>
        Public ReadOnly Property ContH2ORete() As Double
            Get
                Dim res As Double = 0
                If mNodiFigli IsNot Nothing Then
                    For Each nd As Nodo In mNodiFigli
                        With nd.mTrattoMonte
                            If .DatiTubazione IsNot Nothing Then
                                res += Math.PI / 4 * .DatiTubazione.DInt ^ 2 * .Lunghezza / 1000
                            End If
                        End With
                        If nd.mTipoRete <> eTipoRete.eRitorno Then
                            res += nd.CalcolaContH2OTerminale()
                        End If
                        res += nd.ContH2ORete
                    Next
                End If
                Return res
            End Get
        End Property

#End Region

#Region "Caricamento"

        ''' <summary>
        ''' Reads a Nodi row. False when a column is missing or cannot be converted.
        ''' </summary>
        Public Function LoadData(ByVal row As DataRow) As Boolean
            Try
                mIDNodo = CInt(row("IDNodo"))
                mDBCID = If(IsDBNull(row("DBCID")), "", CStr(row("DBCID")))
                mPiano = CInt(row("Piano"))
                mNumNodo = CInt(row("NumNodo"))
                mTipoNodo = CType(CInt(row("TipoNodo")), enumWhichTERMONTT)
                mIDTerminale = CInt(row("IDTerminale"))
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' A plain node has no terminal data; terminals read theirs from LunghezzaStriscie or DatiUSP.
        ''' </summary>
        Public Overridable Function LoadCalcData(ByVal databaseProvider As SqlDatabaseProvider) As Boolean
            Return True
        End Function

        Public Sub SetTrattoMonte(ByVal tratto As Tratto)
            mTrattoMonte = tratto
        End Sub

        Public Sub AddFiglio(ByVal figlio As Nodo)
            If mNodiFigli Is Nothing Then
                mNodiFigli = New List(Of Nodo)
            End If
            mNodiFigli.Add(figlio)
        End Sub

        ''' <summary>
        ''' Loads the children of this node through the sections not yet walked, then the children's
        ''' subtrees, depth first. Stops at the first failure.
        ''' </summary>
        Public Function CaricaSottoRete(ByVal Lingua As String, ByVal TipoDSerie As eSubTipoDSerie,
                                        ByVal SQLiteDBLav As SqlDatabaseProvider, ByVal SQLiteDBArch As SqlDatabaseProvider) As Boolean
            Dim res As Boolean = mReteManager.CercaNodiFigli(Lingua, mParentRete, TipoDSerie, SQLiteDBLav, SQLiteDBArch, Me)
            If res AndAlso mNodiFigli IsNot Nothing Then
                For Each nd As Nodo In mNodiFigli
                    res = nd.CaricaSottoRete(Lingua, TipoDSerie, SQLiteDBLav, SQLiteDBArch)
                    If Not res Then Exit For
                Next
            End If
            Return res
        End Function

        ''' <summary>
        ''' Copies the node's own data (not its tree) from srcNodo.
        ''' </summary>
        Public Overridable Sub Clone(ByVal srcNodo As Nodo)
            mParentRete = srcNodo.mParentRete
            mIDNodo = srcNodo.IDNodo
            mDBCID = srcNodo.DBCID
            mPiano = srcNodo.Piano
            mNumNodo = srcNodo.NumNodo
            mTipoNodo = srcNodo.TipoNodo
            mIDTerminale = srcNodo.IDTerminale
            mNumTerminale = srcNodo.NumTerminale
            mTipoRete = srcNodo.TipoRete
            mReteManager = srcNodo.ReteManager
        End Sub

#End Region

#Region "Valori di nodo"

        ''' <summary>
        ''' Flow through the node: the sum of its children's flows.
        ''' </summary>
        Public Overridable Function GetPortataNodo() As Double
            Dim res As Double = 0
            If mNodiFigli IsNot Nothing Then
                For Each nd As Nodo In mNodiFigli
                    res += nd.GetPortataNodo()
                Next
            End If
            Return res
        End Function

        ''' <summary>
        ''' Pressure drop downstream of the node: the largest, over the children, of the drop along the
        ''' child's section (pipe and fittings) plus the drop downstream of the child. 0 for a leaf.
        ''' </summary>
        Public Overridable Function GetDPValle() As Double
            Dim res As Double = 0
            If mNodiFigli IsNot Nothing Then
                For Each nd As Nodo In mNodiFigli
                    res = Math.Max(res, nd.DPPercorso())
                Next
            End If
            Return res
        End Function

        Public Overridable Function GetDPTerminale() As Double
            Return 0
        End Function

        Public Overridable Function CalcolaContH2OTerminale() As Double
            Return 0
        End Function

        ''' <summary>
        ''' Drop from the parent node down through this node's section to the end of this subtree.
        ''' </summary>
        Private Function DPPercorso() As Double
            Return mTrattoMonte.DPTubo + mTrattoMonte.DPAccid + GetDPValle()
        End Function

#End Region

#Region "Calcolo"

        ''' <summary>
        ''' Refreshes, after loading, the terminal and downstream drops held by each section.
        ''' </summary>
        Public Sub AggiornaDpNodo()
            If mNodiFigli IsNot Nothing Then
                For Each nd As Nodo In mNodiFigli
                    nd.mTrattoMonte.DPTermo = nd.GetDPTerminale()
                    nd.mTrattoMonte.DPValle = nd.GetDPValle()
                    nd.AggiornaDpNodo()
                Next
            End If
        End Sub

        ''' <summary>
        ''' Runs passo on each child node in turn (passo goes on into the child's subtree); False at
        ''' the first that fails.
        ''' </summary>
        Private Function PerFigli(ByVal passo As Func(Of Nodo, Boolean)) As Boolean
            If mNodiFigli IsNot Nothing Then
                For Each nd As Nodo In mNodiFigli
                    If Not passo(nd) Then Return False
                Next
            End If
            Return True
        End Function

        Public Function AzzeraCalcoli(ByVal bAlsoDiametri As Boolean) As Boolean
            Return PerFigli(Function(nd) nd.mTrattoMonte.AzzeraCalcoli(bAlsoDiametri) AndAlso nd.AzzeraCalcoli(bAlsoDiametri))
        End Function

        ''' <summary>
        ''' Chooses the pipe of every section of the subtree for the flow it carries.
        ''' </summary>
        Public Function DimensionaTubi(ByVal DpLineare As Double, ByVal tubazioniManager As Managers.ArchivioTubazioniManager) As Boolean
            Return PerFigli(Function(nd) nd.mTrattoMonte.DimensionaTubo(nd.GetPortataNodo(), DpLineare, tubazioniManager) AndAlso nd.DimensionaTubi(DpLineare, tubazioniManager))
        End Function

        ''' <summary>
        ''' Velocity and pipe drop of every section of the subtree with the pipes it has.
        ''' </summary>
        Public Function CalcolaTubi() As Boolean
            Return PerFigli(Function(nd) nd.mTrattoMonte.CalcolaTubo(nd.GetPortataNodo()) AndAlso nd.CalcolaTubi())
        End Function

        ''' <summary>
        ''' Fills, once the pipes are calculated, the drops of each section of the subtree: fittings
        ''' (KCSI_ACCIDENTALITA velocity heads, daPa), terminal, downstream, and the balancing drop that
        ''' brings the section's path up to the largest among the sections leaving the same node.
        ''' </summary>
        Public Sub CalcolaDatiRete()
            If mNodiFigli Is Nothing Then Exit Sub
            Dim dpMax As Double = 0
            For Each nd As Nodo In mNodiFigli
                nd.CalcolaDatiRete()
                With nd.mTrattoMonte
                    ' xi * rho * v^2 / 2 with rho = 1000 kg/m3, from Pa to daPa.
                    .DPAccid = KCSI_ACCIDENTALITA * 1000 * .Velocita ^ 2 / 2 / 10
                    .DPTermo = nd.GetDPTerminale()
                    .DPValle = nd.GetDPValle()
                End With
                dpMax = Math.Max(dpMax, nd.DPPercorso())
            Next
            For Each nd As Nodo In mNodiFigli
                nd.mTrattoMonte.DPBil = dpMax - nd.DPPercorso()
            Next
        End Sub

        Public Function SalvaCalcoliTubazioni(ByVal SQLiteDBLav As SqlDatabaseProvider) As Boolean
            Return PerFigli(Function(nd) nd.mTrattoMonte.SalvaDatiCalcolo(SQLiteDBLav) AndAlso nd.SalvaCalcoliTubazioni(SQLiteDBLav))
        End Function

#End Region

#Region "Ricerca tratti"

        ''' <summary>
        ''' Appends one grid element per section of the subtree, in walk order.
        ''' </summary>
        Public Function LoadTrattiFigli(ByRef tratti As ArrayList) As Boolean
            If mNodiFigli IsNot Nothing Then
                For Each nd As Nodo In mNodiFigli
                    Dim el As New mdStrutture.gridElementData
                    el.ID = nd.mTrattoMonte.IDTratto
                    el.IDUnivoco = nd.mTrattoMonte.DBCID
                    el.Piano = nd.mTrattoMonte.Piano
                    el.NTTType = GruppoNTT(nd.mTrattoMonte.TipoRete)
                    el.NTTRete = CInt(nd.mTrattoMonte.TipoRete)
                    tratti.Add(el)
                    nd.LoadTrattiFigli(tratti)
                Next
            End If
            Return True
        End Function

        ''' <summary>
        ''' Fills the grid row of the section IDTratto when it is in this subtree.
        ''' </summary>
        Public Function LoadTrattoData(ByVal IDTratto As Integer, ByRef trattoData As mdStrutture.gridTrattoData) As Boolean
            If mNodiFigli IsNot Nothing Then
                For Each nd As Nodo In mNodiFigli
                    Dim t As Tratto = nd.mTrattoMonte
                    If t.IDTratto = IDTratto Then
                        trattoData.ID = t.IDTratto
                        trattoData.IDUnivoco = t.DBCID
                        trattoData.Piano = t.Piano
                        trattoData.NTTType = GruppoNTT(t.TipoRete)
                        trattoData.NTTRete = CInt(t.TipoRete)
                        trattoData.DescrPiano = t.DescrPiano
                        trattoData.NodoIn = t.NumNodoIN
                        trattoData.NumTerminaleIN = t.NumTerminaleIN
                        trattoData.NodoOut = t.NumNodoOUT
                        trattoData.NumTerminaleOUT = t.NumTerminaleOUT
                        trattoData.Lunghezza = t.Lunghezza
                        trattoData.Gruppo = t.Gruppo
                        If t.DatiTubazione IsNot Nothing Then
                            trattoData.IDtubo = t.DatiTubazione.IDDatiTubo
                            trattoData.DNTubo = t.DatiTubazione.DNom
                            trattoData.DescrTubo = t.DatiTubazione.Descrizione
                        End If
                        trattoData.Portata = t.Portata
                        trattoData.Velocita = t.Velocita
                        trattoData.DPTubo = t.DPTubo
                        trattoData.DPAccid = t.DPAccid
                        trattoData.DPBil = t.DPBil
                        trattoData.DPValle = t.DPValle
                        trattoData.DPTerminale = t.DPTermo
                        Return True
                    End If
                    If nd.LoadTrattoData(IDTratto, trattoData) Then Return True
                Next
            End If
            Return False
        End Function

        Public Function CercaTratto(ByVal DBCId As String, ByVal Piano As Integer) As Tratto
            If mNodiFigli IsNot Nothing Then
                For Each nd As Nodo In mNodiFigli
                    If nd.mTrattoMonte.DBCID = DBCId AndAlso nd.mTrattoMonte.Piano = Piano Then
                        Return nd.mTrattoMonte
                    End If
                    Dim res As Tratto = nd.CercaTratto(DBCId, Piano)
                    If res IsNot Nothing Then Return res
                Next
            End If
            Return Nothing
        End Function

        ''' <summary>
        ''' Drawing group of a section, as the results grid and the drawing select it: supply (hot),
        ''' return (cold) or connection.
        ''' </summary>
        Private Shared Function GruppoNTT(ByVal tipo As eTipoRete) As Integer
            Select Case tipo
                Case eTipoRete.eAndata
                    Return mdlGlobals.GruppoReteCalda
                Case eTipoRete.eRitorno
                    Return mdlGlobals.GruppoReteFredda
                Case Else
                    Return mdlGlobals.GruppoReteCollegamento
            End Select
        End Function

#End Region

    End Class

End Namespace

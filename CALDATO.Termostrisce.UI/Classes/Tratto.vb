' Models one pipe section of a Rete: its upstream (IN) and downstream (OUT) node, floor and
' terminal data, its length plus a correction length, its pipe group and selected pipe data, and
' the calculation results (flow, velocity and pressure drops). LoadData fills it from a
' work-database row and, through ArchivioTubazioniManager, loads the pipe referenced by
' IDArchTubo. getData goes the other way, producing a key/value map that uses the row's column
' names. DimensionaTubo derives a diameter from a flow and a target drop per unit length, has the
' manager pick a pipe, then calls CalcolaTubo to derive velocity and DPTubo from that pipe. Saving
' results and the passed flag is delegated to a TrattoManager bound to this instance at
' construction.
Imports CALDATO.Termostrisce.UI.Modules.SbConstants
Imports System.Reflection
Imports Termostrisce_net
Imports CALDATO.Termostrisce.UI.Services
Imports CALDATO.Termostrisce.UI.Managers

Namespace Classes

<Obfuscation(Exclude:=True, ApplyToMembers:=True)> Public Class Tratto
    ''' <summary>
    ''' Exposed read-only through ParentRete; only the constructor and Clone set it.
    ''' </summary>
    Protected mParentRete As Rete = Nothing

    ''' <summary>
    ''' LoadData reads it from "IDTratto", but getData does not write it back.
    ''' </summary>
    Private mIDTratto As Integer        'ID nel database di lavoro

    Private mDBCID As String            'cid del tratto
    Private mPiano As Integer           'n. piano cui appartiene il tratto

    Private mDescrPiano As String

    '------- Dati del nodo di monte
    Private mNumNodoIN As Integer
    Private mPianoIN As Integer
    Private mTipoNodoIN As enumWhichTERMONTT
    ''' <summary>
    ''' Terminal ID, terminal number and node type are neither read by LoadData nor written by
    ''' getData; they change only through their properties or Clone.
    ''' </summary>
    Private mIDTerminaleIN As Integer
    Private mNumTerminaleIN As String

    '------- Dati del nodo di valle
    Private mNumNodoOUT As Integer
    Private mPianoOUT As Integer
    Private mTipoNodoOUT As enumWhichTERMONTT
    Private mIDTerminaleOUT As Integer
    Private mNumTerminaleOUT As String

    Private mTipoRete As eTipoRete
    Private mTipoTratto As Integer      'non considera il nodo di END come un tratto, ma come una strisce e/o DK
    Private mLunghezza As Double        'lunhezza effettiva del tubo [m]
    Private mCorrLunghezza As Double    'lunghezza aggiuntiva per tener conto di pezzi speciali, pezzi di tubazione troppo corti, ecc [m]

    Private mGruppo As Integer
    ''' <summary>
    ''' Nothing means no pipe has been chosen. getData then writes IDArchTubo 0, and LoadData treats
    ''' any IDArchTubo of 0 or less the same way.
    ''' </summary>
    Private mDatiTubazione As DatiTecniciTubazione = Nothing


    ''' <summary>
    ''' Calculation results. AzzeraCalcoli zeroes all seven; within this class only CalcolaTubo
    ''' computes any of them (Portata, Velocita and DPTubo), and the rest come from their setters or
    ''' from LoadData.
    ''' </summary>
    Private mPortata As Double
    Private mVelocita As Double
    Private mDPTubo As Double
    Private mDPAccid As Double
    Private mDPBil As Double
    Private mDPTermo As Double
    Private mDPValle As Double


    ''' <summary>
    ''' Built in the constructor with Me, so it always works on this instance; Clone does not
    ''' replace it.
    ''' </summary>
    Private mTrattoManager As TrattoManager


    '--- proprietà della classe

    Public Property IDTratto() As Integer
        Get
            Return mIDTratto
        End Get
        Set(ByVal value As Integer)
            mIDTratto = value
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
    Public Property DescrPiano() As String
        Get
            Return mDescrPiano
        End Get
        Set(ByVal value As String)
            mDescrPiano = value
        End Set
    End Property
    Public ReadOnly Property ParentRete() As Rete
        Get
            Return mParentRete
        End Get
    End Property

    Public Property TipoRete() As eTipoRete
        Get
            Return mTipoRete
        End Get
        Set(ByVal value As eTipoRete)
            mTipoRete = value
        End Set
    End Property
    Public Property TipoTratto() As Integer
        Get
            Return mTipoTratto
        End Get
        Set(ByVal value As Integer)
            mTipoTratto = value
        End Set
    End Property

    Public Property NumNodoIN() As Integer
        Get
            Return mNumNodoIN
        End Get
        Set(ByVal value As Integer)
            mNumNodoIN = value
        End Set
    End Property
    Public Property PianoIN() As Integer
        Get
            Return mPianoIN
        End Get
        Set(ByVal value As Integer)
            mPianoIN = value
        End Set
    End Property
    Public Property TipoNodoIN() As enumWhichTERMONTT
        Get
            Return mTipoNodoIN
        End Get
        Set(ByVal value As enumWhichTERMONTT)
            mTipoNodoIN = value
        End Set
    End Property
    Public Property IDTerminaleIN() As Integer
        Get
            Return mIDTerminaleIN
        End Get
        Set(ByVal value As Integer)
            mIDTerminaleIN = value
        End Set
    End Property
    Public Property NumTerminaleIN() As String
        Get
            Return mNumTerminaleIN
        End Get
        Set(ByVal value As String)
            mNumTerminaleIN = value
        End Set
    End Property

    Public Property NumNodoOUT() As Integer
        Get
            Return mNumNodoOUT
        End Get
        Set(ByVal value As Integer)
            mNumNodoOUT = value
        End Set
    End Property
    Public Property PianoOUT() As Integer
        Get
            Return mPianoOUT
        End Get
        Set(ByVal value As Integer)
            mPianoOUT = value
        End Set
    End Property
    Public Property TipoNodoOUT() As enumWhichTERMONTT
        Get
            Return mTipoNodoOUT
        End Get
        Set(ByVal value As enumWhichTERMONTT)
            mTipoNodoOUT = value
        End Set
    End Property
    Public Property IDTerminaleOUT() As Integer
        Get
            Return mIDTerminaleOUT
        End Get
        Set(ByVal value As Integer)
            mIDTerminaleOUT = value
        End Set
    End Property
    Public Property NumTerminaleOUT() As String
        Get
            Return mNumTerminaleOUT
        End Get
        Set(ByVal value As String)
            mNumTerminaleOUT = value
        End Set
    End Property

    Public Property Lunghezza() As Double
        Get
            Return mLunghezza
        End Get
        Set(ByVal value As Double)
            mLunghezza = value
        End Set
    End Property
    Public Property CorrLunghezza() As Double
        Get
            Return mCorrLunghezza
        End Get
        Set(ByVal value As Double)
            mCorrLunghezza = value
        End Set
    End Property
    Public Property Gruppo() As Integer
        Get
            Return mGruppo
        End Get
        Set(ByVal value As Integer)
            mGruppo = value
        End Set
    End Property
    Public Property DatiTubazione() As DatiTecniciTubazione
        Get
            Return mDatiTubazione
        End Get
        Set(ByVal value As DatiTecniciTubazione)
            mDatiTubazione = value
        End Set
    End Property
    Public Property Portata() As Double
        Get
            Return mPortata
        End Get
        Set(ByVal value As Double)
            mPortata = value
        End Set
    End Property
    Public Property Velocita() As Double
        Get
            Return mVelocita
        End Get
        Set(ByVal value As Double)
            mVelocita = value
        End Set
    End Property
    Public Property DPTubo() As Double
        Get
            Return mDPTubo
        End Get
        Set(ByVal value As Double)
            mDPTubo = value
        End Set
    End Property
    Public Property DPAccid() As Double
        Get
            Return mDPAccid
        End Get
        Set(ByVal value As Double)
            mDPAccid = value
        End Set
    End Property
    Public Property DPBil() As Double
        Get
            Return mDPBil
        End Get
        Set(ByVal value As Double)
            mDPBil = value
        End Set
    End Property
    Public Property DPTermo() As Double
        Get
            Return mDPTermo
        End Get
        Set(ByVal value As Double)
            mDPTermo = value
        End Set
    End Property
    Public Property DPValle() As Double
        Get
            Return mDPValle
        End Get
        Set(ByVal value As Double)
            mDPValle = value
        End Set
    End Property

    ''' <summary>
    ''' The -1 marks IDs, node numbers and floors that have not been loaded, and the terminal IDs
    ''' start at 0. The manager is created last, after every field has its default.
    ''' </summary>
    Sub New(ParentRete As Rete)
        mParentRete = ParentRete

        mIDTratto = -1

        mDBCID = ""
        mPiano = -1
        mDescrPiano = ""

        mNumNodoIN = -1
        mPianoIN = -1
        mTipoNodoIN = enumWhichTERMONTT.NTT_Undefined
        mIDTerminaleIN = 0
        mNumTerminaleIN = ""

        mNumNodoOUT = -1
        mPianoOUT = -1
        mTipoNodoOUT = enumWhichTERMONTT.NTT_Undefined
        mIDTerminaleOUT = 0
        mNumTerminaleOUT = ""

        mTipoRete = eTipoRete.eUnknown
        mTipoTratto = 0

        mLunghezza = 0.0
        mCorrLunghezza = 0.0

        mGruppo = 0
        mDatiTubazione = Nothing

        mPortata = 0.0
        mVelocita = 0.0
        mDPTubo = 0.0
        mDPAccid = 0.0
        mDPBil = 0.0
        mDPTermo = 0.0
        mDPValle = 0.0

        mTrattoManager = New TrattoManager(Me)
    End Sub

    ''' <summary>
    ''' Keys follow the work-database column names, with NI/NF and PianoI/PianoF for the two nodes.
    ''' IDTratto, DescrPiano and the terminal data are left out. TipoRete is stored as its Integer
    ''' value, which LoadData casts back to the enum.
    ''' </summary>
    Public Function getData() As Dictionary(Of String, Object)
        Dim trattoRow As New Dictionary(Of String, Object)

        trattoRow.Add("DBCID", mDBCID)

        trattoRow.Add("Piano", mPiano)

        trattoRow.Add("NI", mNumNodoIN)
        trattoRow.Add("PianoI", mPianoIN)

        trattoRow.Add("NF", mNumNodoOUT)
        trattoRow.Add("PianoF", mPianoOUT)

        trattoRow.Add("TipoRete", CInt(mTipoRete))
        trattoRow.Add("TipoTratto", mTipoTratto)

        trattoRow.Add("Gruppo", mGruppo)
        If mDatiTubazione IsNot Nothing Then
            trattoRow.Add("IDArchTubo", mDatiTubazione.IDDatiTubo)
        Else
            trattoRow.Add("IDArchTubo", 0)
        End If

        trattoRow.Add("Lunghezza", mLunghezza)
        trattoRow.Add("CorrLunghezza", mCorrLunghezza)

        trattoRow.Add("Portata", mPortata)
        trattoRow.Add("Velocita", mVelocita)
        trattoRow.Add("DPTubo", mDPTubo)
        trattoRow.Add("DPAccid", mDPAccid)
        trattoRow.Add("DPBil", mDPBil)
        trattoRow.Add("DPTermo", mDPTermo)
        trattoRow.Add("DPValle", mDPValle)

        Return trattoRow
    End Function

    ''' <summary>
    ''' Overwrites this instance from the source. The parent Rete is shared by reference, while the
    ''' pipe data is copied into a new DatiTecniciTubazione, so changing the copy's pipe leaves the
    ''' source's untouched.
    ''' </summary>
    Public Sub Clone(ByVal srcTratto As Classes.Tratto)
        mParentRete = srcTratto.ParentRete

        mIDTratto = srcTratto.IDTratto

        mDBCID = srcTratto.DBCID

        mPiano = srcTratto.Piano
        mDescrPiano = srcTratto.DescrPiano
        mTipoRete = srcTratto.TipoRete
        mTipoTratto = srcTratto.TipoTratto

        mNumNodoIN = srcTratto.NumNodoIN
        mPianoIN = srcTratto.PianoIN
        mTipoNodoIN = srcTratto.TipoNodoIN
        mIDTerminaleIN = srcTratto.IDTerminaleIN
        mNumTerminaleIN = srcTratto.NumTerminaleIN

        mNumNodoOUT = srcTratto.NumNodoOUT
        mPianoOUT = srcTratto.PianoOUT
        mTipoNodoOUT = srcTratto.TipoNodoOUT
        mIDTerminaleOUT = srcTratto.IDTerminaleOUT
        mNumTerminaleOUT = srcTratto.NumTerminaleOUT

        mLunghezza = srcTratto.Lunghezza
        mCorrLunghezza = srcTratto.CorrLunghezza

        mGruppo = srcTratto.Gruppo

        If srcTratto.DatiTubazione IsNot Nothing Then
            mDatiTubazione = New DatiTecniciTubazione()
            mDatiTubazione.Clone(srcTratto.DatiTubazione)
        Else
            mDatiTubazione = Nothing
        End If

        mPortata = srcTratto.Portata
        mVelocita = srcTratto.Velocita
        mDPTubo = srcTratto.DPTubo
        mDPAccid = srcTratto.DPAccid
        mDPBil = srcTratto.DPBil
        mDPTermo = srcTratto.DPTermo
        mDPValle = srcTratto.DPValle
    End Sub

    ''' <summary>
    ''' Lingua and SQLiteDBArch are used only to load the referenced pipe from the archive, and
    ''' trattoRow is passed ByRef but never reassigned. A missing column, a DBNull value or a failed
    ''' conversion is caught and gives False, and the fields read before it stay overwritten.
    ''' </summary>
    Public Function LoadData(ByVal Lingua As String, ByRef trattoRow As DataRow, SQLiteDBArch As SqlDatabaseProvider) As Boolean
        Dim bRetValue As Boolean = False

        Try
            mIDTratto = CType(trattoRow.Item("IDTratto"), Integer)
            mDBCID = CType(trattoRow.Item("DBCID"), String)
            mPiano = CType(trattoRow.Item("Piano"), Integer)
            mTipoRete = CType(trattoRow.Item("TipoRete"), eTipoRete)
            mTipoTratto = CType(trattoRow.Item("TipoTratto"), Integer)
            mNumNodoIN = CType(trattoRow.Item("NI"), Integer)
            mPianoIN = CType(trattoRow.Item("PianoI"), Integer)
            mNumNodoOUT = CType(trattoRow.Item("NF"), Integer)
            mPianoOUT = CType(trattoRow.Item("PianoF"), Integer)
            mLunghezza = CType(trattoRow.Item("Lunghezza"), Double)
            mCorrLunghezza = CType(trattoRow.Item("CorrLunghezza"), Double)
            mGruppo = CType(trattoRow.Item("Gruppo"), Integer)

            mPortata = CType(trattoRow.Item("Portata"), Double)
            mVelocita = CType(trattoRow.Item("Velocita"), Double)
            mDPTubo = CType(trattoRow.Item("DPTubo"), Double)
            mDPAccid = CType(trattoRow.Item("DPAccid"), Double)
            mDPBil = CType(trattoRow.Item("DPBil"), Double)
            mDPTermo = CType(trattoRow.Item("DPTermo"), Double)
            mDPValle = CType(trattoRow.Item("DPValle"), Double)

            Dim IDArchTubo As Integer
            IDArchTubo = CType(trattoRow.Item("IDArchTubo"), Integer)
            ' A positive ID loads the pipe. If the archive lookup fails, the pipe drops to Nothing
            ' but LoadData still returns True, so a pipe that is missing from the archive looks
            ' the same as a row with no pipe.
            If IDArchTubo > 0 Then
                mDatiTubazione = New DatiTecniciTubazione()

                mDatiTubazione.IDDatiTubo = IDArchTubo
                Dim archTubazioniMgr As New ArchivioTubazioniManager
                If archTubazioniMgr.LoadDatiTecniciTubazione(Lingua, mDatiTubazione, SQLiteDBArch) = False Then
                    mDatiTubazione = Nothing
                End If
            Else
                mDatiTubazione = Nothing
            End If

            bRetValue = True
        Catch ex As Exception
            bRetValue = False
        End Try

        Return bRetValue
    End Function

    ''' <summary>
    ''' Persistence goes through the TrattoManager built for this instance, and the result is
    ''' whatever the manager returns.
    ''' </summary>
    Public Function SalvaDatiCalcolo(sqliteDBLav As SqlDatabaseProvider) As Boolean
        Return mTrattoManager.UpdateDatiCalcolo(sqliteDBLav, mTrattoManager)
    End Function

    ''' <summary>
    ''' Delegated in the same way; the passed flag is kept by the manager, not in a field of this
    ''' class.
    ''' </summary>
    Public Function SetPassato(bPassato As Boolean, databaseProvider As SqlDatabaseProvider) As Boolean
        Return mTrattoManager.SetPassato(bPassato, databaseProvider)
    End Function

    ''' <summary>
    ''' Only node numbers and floors are swapped; node types, terminal IDs and terminal numbers stay
    ''' on their original side.
    ''' </summary>
    Public Sub SwapNodiInOut()
        Dim TempNumNodoIN As Integer
        Dim TempPianoIN As Integer

        TempNumNodoIN = mNumNodoIN
        TempPianoIN = mPianoIN

        mNumNodoIN = mNumNodoOUT
        mPianoIN = mPianoOUT

        mNumNodoOUT = TempNumNodoIN
        mPianoOUT = TempPianoIN
    End Sub

    ''' <summary>
    ''' Always returns True. With bAlsoDiametri the selected pipe is dropped as well, so a later
    ''' getData writes IDArchTubo 0 and CalcolaTubo returns False until a pipe is chosen again.
    ''' </summary>
    Public Function AzzeraCalcoli(ByVal bAlsoDiametri As Boolean) As Boolean
        Dim bRetValue As Boolean = True

        mPortata = 0.0
        mVelocita = 0.0
        mDPTubo = 0.0
        mDPAccid = 0.0
        mDPBil = 0.0
        mDPTermo = 0.0
        mDPValle = 0.0

        If bAlsoDiametri Then
            mDatiTubazione = Nothing
        End If

        Return bRetValue
    End Function

    ''' <summary>
    ''' Returns False and leaves DatiTubazione unchanged when the group has no pipe list or an empty
    ''' one. If CercaTubazione finds no pipe, DatiTubazione becomes Nothing and the result is also
    ''' False.
    ''' </summary>
    Public Function DimensionaTubo(ByVal PortataTratto As Double, ByVal DPLineare As Double, ByVal tubazioniManager As ArchivioTubazioniManager) As Boolean
        Dim bRetValue As Boolean = False

        Dim ListaTubi As List(Of DatiTecniciTubazione)
        Dim a, b, c As Double
        Dim dummy As Double
        Dim D As Double

        ' The manager's default indexer gives the pipe list for this section's group.
        ListaTubi = tubazioniManager(mGruppo)
        If ListaTubi IsNot Nothing AndAlso ListaTubi.Count > 0 Then
            '------ Troviamo a,b,c della relazione y = a * x^b * D^c
            Select Case ListaTubi(0).NumFormDp
                Case 1
                    a = 501
                    b = 1.87
                    c = -5.01
                Case Else
                    a = 394
                    b = 1.75
                    c = -4.75
            End Select

            '----- Dal diametro interno in funzione della portata e della lunghezza
            dummy = DPLineare / (a * Math.Pow(PortataTratto, b))
            D = Math.Pow(dummy, (1.0 / c))

            ' Maps the computed diameter to an archive pipe of the same group. CalcolaTubo then
            ' uses that pipe's own DInt and NumFormDp, which may differ from the first pipe's used
            ' above.
            mDatiTubazione = tubazioniManager.CercaTubazione(Me.Gruppo, D)
            If mDatiTubazione IsNot Nothing Then
                bRetValue = CalcolaTubo(PortataTratto)
            End If
        End If

        Return bRetValue
    End Function

    ''' <summary>
    ''' Portata is stored even when no pipe is set. In that case the method returns False, and
    ''' Velocita and DPTubo keep their previous values.
    ''' </summary>
    Public Function CalcolaTubo(ByVal PortataTratto As Double) As Boolean
        Dim bRetValue As Boolean = False

        Dim a, b, c As Double

        Portata = PortataTratto
        If mDatiTubazione IsNot Nothing Then
            '------ Troviamo velocità e perdite di carico
            Velocita = 0.36 * Portata * Math.Pow(mDatiTubazione.DInt, -2)
            Select Case mDatiTubazione.NumFormDp
                Case 1
                    a = 501
                    b = 1.87
                    c = -5.01
                Case Else
                    a = 394
                    b = 1.75
                    c = -4.75
            End Select

            ' Applies the same relation DimensionaTubo inverts, scaled by Lunghezza +
            ' CorrLunghezza. Example with the second set, Portata 1000, DInt 20 and lengths 10 +
            ' 2: 394*1000^1.75*20^-4.75 ≈ 7.006e7*6.61e-7 ≈ 46.3, and 46.3 times 12 ≈ 556. When
            ' DInt equals the diameter DimensionaTubo computed, the drop per unit length equals
            ' its DPLineare.
            DPTubo = (Lunghezza + CorrLunghezza) * (a * Math.Pow(Portata, b) * Math.Pow(mDatiTubazione.DInt, c))
            bRetValue = True
        End If

        Return bRetValue
    End Function
End Class

End Namespace

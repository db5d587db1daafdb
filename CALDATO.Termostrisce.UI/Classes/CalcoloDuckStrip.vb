' Holds one calculation record tied to a zone: its enum settings, a set of numeric result fields,
' two status flags and the list of LineaDuckStrip lines that belong to it. Values come in from a
' DataRow through LoadData or from another instance through Clone, and go out through GetData as a
' dictionary whose keys match the column names LoadData reads, so the two must be changed
' together. The line list is loaded, saved, updated and deleted through a LineeDuckStripManager
' keyed on IDCalc, so IDCalc has to be set before any of those calls. The read-only ...Str
' properties turn enums and numbers into display text using resource strings and format constants
' from SbConstants.
Imports CALDATO.Termostrisce.UI.Modules
Imports CALDATO.Termostrisce.UI.Managers

Namespace Classes
<System.Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)> _
Public Class CalcoloDuckStrip
    Inherits DatiTecniciDuckStrip

    ''' <summary>
    ''' Both IDs start at -1 and stay there until LoadData, Clone or the property setters assign
    ''' them, so a freshly built instance does not point at any stored record or zone.
    ''' </summary>
    Private mIDCalc As Integer = -1
    Private mIDZona As Integer = -1
    ''' <summary>
    ''' Filled only by Clone, the property setter or LoadDescrZona; LoadData does not read it and
    ''' GetData does not write it.
    ''' </summary>
    Private mDescrZona As String = ""
    Private mNLinee As Integer = 0
    Private mOrientamento As SbConstants.eOrientamentoTermostriscia = SbConstants.eOrientamentoTermostriscia.eHAttaccoDx
    Private mResaTot As Double = 0
    Private mResaLin As Double = 0
    Private mResaColl As Double = 0
    Private mDpLinea As Double = 0
    Private mDpLineaAlM As Double = 0
    Private mLunghezzaLinee As Integer = 0
    Private mTipoDiCalcolo As SbConstants.ETipoCalcoloTermostriscia = SbConstants.ETipoCalcoloTermostriscia.eAuto
    Private mTipoAndataRitorno As SbConstants.eTipoPosAttTermostriscia = SbConstants.eTipoPosAttTermostriscia.eDStessoLato
    ''' <summary>
    ''' Derived from mTipoAndataRitorno by the TipoAndataRitorno setter (2 for eBAbbinati, 1
    ''' otherwise), but it can also be set directly, so the two can disagree.
    ''' </summary>
    Private mValoreY As Double = 0
    Private mPortataTot As Double = 0
    Private mPortataLin As Double = 0
    Private mContH2OTot As Double = 0
    Private mContH2OAlM As Double = 0
    Private mContH2OColl As Double = 0
    Private mAltezza As Double = 0
    Private mInterasseLinee As Double = 0
    ''' <summary>
    ''' The two flags are stored as 1/0 by GetData and read back by LoadData.
    ''' </summary>
    Private mDaRicalcolare As Boolean = False
    Private mAvvisatoTroppoLunghe As Boolean = False

    ''' <summary>
    ''' Stays Nothing until LoadLineeDuckStrip, AddLineaDuckStrip or the property setter provides a
    ''' list; every method that walks it checks for Nothing first.
    ''' </summary>
    Private mLineeDuckStrip As List(Of LineaDuckStrip) = Nothing

    ''' <summary>
    ''' Built in the field initializer with a reference to this instance and exposed through
    ''' CalcoloManager.
    ''' </summary>
    Private mCalcoloDuckStripManager As New CalcoloDuckStripManager(Me)
    ''' <summary>
    ''' Does the database work for the line list; this class only passes it IDCalc, the list or
    ''' single lines, and the provider.
    ''' </summary>
    Private mLineeDuckStripManager As New LineeDuckStripManager()

    Public Property IDCalc() As Integer
        Get
            Return mIDCalc
        End Get
        Set(ByVal value As Integer)
            mIDCalc = value
        End Set
    End Property

    Public Property IDZona() As Integer
        Get
            Return mIDZona
        End Get
        Set(ByVal value As Integer)
            mIDZona = value
        End Set
    End Property
    Public Property DescrZona() As String
        Get
            Return mDescrZona
        End Get
        Set(ByVal value As String)
            mDescrZona = value
        End Set
    End Property

    Public Property NLinee() As Integer
        Get
            Return mNLinee
        End Get
        Set(ByVal value As Integer)
            mNLinee = value
        End Set
    End Property
    Public Property Orientamento() As SbConstants.eOrientamentoTermostriscia
        Get
            Return mOrientamento
        End Get
        Set(ByVal value As SbConstants.eOrientamentoTermostriscia)
            mOrientamento = value
        End Set
    End Property

    Public Property ResaTot() As Double
        Get
            Return mResaTot
        End Get
        Set(ByVal value As Double)
            mResaTot = value
        End Set
    End Property
    Public Property ResaLin() As Double
        Get
            Return mResaLin
        End Get
        Set(ByVal value As Double)
            mResaLin = value
        End Set
    End Property
    Public Property ResaColl() As Double
        Get
            Return mResaColl
        End Get
        Set(ByVal value As Double)
            mResaColl = value
        End Set
    End Property

    Public Property DpLinea() As Double
        Get
            Return mDpLinea
        End Get
        Set(ByVal value As Double)
            mDpLinea = value
        End Set
    End Property
    Public Property DpLineaAlM() As Double
        Get
            Return mDpLineaAlM
        End Get
        Set(ByVal value As Double)
            mDpLineaAlM = value
        End Set
    End Property

    Public Property LunghezzaLinee() As Integer
        Get
            Return mLunghezzaLinee
        End Get
        Set(ByVal value As Integer)
            mLunghezzaLinee = value
        End Set
    End Property
    Public Property TipoDiCalcolo() As SbConstants.ETipoCalcoloTermostriscia
        Get
            Return mTipoDiCalcolo
        End Get
        Set(ByVal value As SbConstants.ETipoCalcoloTermostriscia)
            mTipoDiCalcolo = value
        End Set
    End Property

    Public Property TipoAndataRitorno() As SbConstants.eTipoPosAttTermostriscia
        Get
            Return mTipoAndataRitorno
        End Get
        Set(ByVal value As SbConstants.eTipoPosAttTermostriscia)
            ' The setter stores the value and then recomputes mValoreY. For example, setting
            ' eBAbbinati gives ValoreY = 2, and any other position gives 1. LoadData and Clone
            ' write the field directly, so they keep the stored ValoreY instead of recomputing it.
            mTipoAndataRitorno = value
            Select Case mTipoAndataRitorno
                Case SbConstants.eTipoPosAttTermostriscia.eBAbbinati
                    mValoreY = 2
                Case Else
                    mValoreY = 1
            End Select
        End Set
    End Property
    ''' <summary>
    ''' A direct assignment here overrides the value the TipoAndataRitorno setter derived. The last
    ''' write wins.
    ''' </summary>
    Public Property ValoreY() As Double
        Get
            Return mValoreY
        End Get
        Set(ByVal value As Double)
            mValoreY = value
        End Set
    End Property
    Public Property PortataTot() As Double
        Get
            Return mPortataTot
        End Get
        Set(ByVal value As Double)
            mPortataTot = value
        End Set
    End Property
    Public Property PortataLin() As Double
        Get
            Return mPortataLin
        End Get
        Set(ByVal value As Double)
            mPortataLin = value
        End Set
    End Property
    Public Property ContH2OAlM() As Double
        Get
            Return mContH2OAlM
        End Get
        Set(ByVal value As Double)
            mContH2OAlM = value
        End Set
    End Property
    Public Property ContH2OColl() As Double
        Get
            Return mContH2OColl
        End Get
        Set(ByVal value As Double)
            mContH2OColl = value
        End Set
    End Property
    Public Property ContH2OTot() As Double
        Get
            Return mContH2OTot
        End Get
        Set(ByVal value As Double)
            mContH2OTot = value
        End Set
    End Property

    Public Property Altezza() As Double
        Get
            Return mAltezza
        End Get
        Set(ByVal value As Double)
            mAltezza = value
        End Set
    End Property

    Public Property InterasseLinee() As Double
        Get
            Return mInterasseLinee
        End Get
        Set(ByVal value As Double)
            mInterasseLinee = value
        End Set
    End Property

    Public Property AvvisatoTroppoLunghe() As Boolean
        Get
            Return mAvvisatoTroppoLunghe
        End Get
        Set(ByVal value As Boolean)
            mAvvisatoTroppoLunghe = value
        End Set
    End Property
    Public Property DaRicalcolare() As Boolean
        Get
            Return mDaRicalcolare
        End Get
        Set(ByVal value As Boolean)
            mDaRicalcolare = value
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the list itself rather than a copy, so callers who change it also change
    ''' the list that SaveLineeDuckStrip and DeleteLineeDuckStrip walk.
    ''' </summary>
    Public Property LineeDuckStrip() As List(Of LineaDuckStrip)
        Get
            Return mLineeDuckStrip
        End Get
        Set(ByVal value As List(Of LineaDuckStrip))
            mLineeDuckStrip = value
        End Set
    End Property
    Public ReadOnly Property CalcoloManager() As CalcoloDuckStripManager
        Get
            Return mCalcoloDuckStripManager
        End Get
    End Property
    ''' <summary>
    ''' Returns an empty string when there are no lines. When all lines share one length it shows
    ''' mLunghezzaLinee rather than a line's own length. Otherwise it lists each distinct length
    ''' once, separated by " - ".
    ''' </summary>
    Public ReadOnly Property LunghezzaLineeStr() As String
        Get
            Dim strTxt As String = ""
            If mLineeDuckStrip IsNot Nothing Then
                Dim sortedLineeDuckStrip As List(Of LineaDuckStrip) = Nothing
                ' The sorted copy is only used for the equality test. The text below is built by
                ' walking mLineeDuckStrip in its own order.
                OrdinaLineeDuckStrip(sortedLineeDuckStrip)
                If sortedLineeDuckStrip IsNot Nothing Then
                    If LunghezzeLineeDuckStripUguali(sortedLineeDuckStrip) Then
                        'è già il nda che usiamo ora (modif del 6.01.2016)
                        strTxt = mLunghezzaLinee.ToString()
                    Else
                        'Le lunghezze sono differenti, le accodiamo, separando una dall'altra con delle freccette/trattini
                        Dim aLunghezze As New List(Of Integer)
                        For Each lineaDL As LineaDuckStrip In mLineeDuckStrip
                            ' Skips repeated values. For example, lengths 4, 6, 4, 8 give "4 - 6 -
                            ' 8".
                            If Not LunghezzaGiaInserita(lineaDL.Lunghezza, aLunghezze) Then
                                If strTxt.Length > 0 Then
                                    strTxt &= " - "
                                End If
                                strTxt &= lineaDL.Lunghezza.ToString()
                                aLunghezze.Add(lineaDL.Lunghezza)
                            End If
                        Next
                    End If
                End If
            End If
            Return strTxt
        End Get
    End Property

    ''' <summary>
    ''' Maps each position enum to its localized label. A value not listed in the cases returns an
    ''' empty string.
    ''' </summary>
    Public ReadOnly Property TipoAndataRitornoStr() As String
        Get
            Dim strTxt As String = ""
            Select Case mTipoAndataRitorno
                Case SbConstants.eTipoPosAttTermostriscia.eDStessoLato
                    strTxt = My.Resources.Resources.strLab_TipoPosAttTermostriscia_DStessoLato
                Case SbConstants.eTipoPosAttTermostriscia.eDSerie
                    strTxt = My.Resources.Resources.strLab_TipoPosAttTermost_DSerie
                Case SbConstants.eTipoPosAttTermostriscia.eBLatiOpposti
                    strTxt = My.Resources.Resources.strLab_TipoPosAttTermost_BLatiOpposti
                Case SbConstants.eTipoPosAttTermostriscia.eBAbbinati
                    strTxt = My.Resources.Resources.strLab_TipoPosAttTermost_BAbbinati
                Case SbConstants.eTipoPosAttTermostriscia.eBSerire
                    strTxt = My.Resources.Resources.strLab_TipoPosAttTermost_BSerie
            End Select
            Return strTxt
        End Get
    End Property

    ''' <summary>
    ''' Maps each orientation enum to its localized label. An unlisted value returns an empty
    ''' string.
    ''' </summary>
    Public ReadOnly Property OrientamentoStr() As String
        Get
            Dim strTxt As String = ""
            Select Case mOrientamento
                Case SbConstants.eOrientamentoTermostriscia.eHAttaccoSx
                    strTxt = My.Resources.Resources.strLab_OrientamentoTermos_HSX
                Case SbConstants.eOrientamentoTermostriscia.eHAttaccoDx
                    strTxt = My.Resources.Resources.strLab_OrientamentoTermos_HDX
                Case SbConstants.eOrientamentoTermostriscia.eVAttaccoTop
                    strTxt = My.Resources.Resources.strLab_OrientamentoTermos_VTop
                Case SbConstants.eOrientamentoTermostriscia.eVAttaccoButtom
                    strTxt = My.Resources.Resources.strLab_OrientamentoTermos_VButtom
            End Select
            Return strTxt
        End Get
    End Property

    ''' <summary>
    ''' These display strings rely on format patterns kept in SbConstants, so changing a pattern
    ''' there changes every screen that shows these values.
    ''' </summary>
    Public ReadOnly Property ResaTotStr() As String
        Get
            Return mResaTot.ToString(SbConstants.CALCOLO_DS_RESA_TOT_W_FORMAT)
        End Get
    End Property
    Public ReadOnly Property ResaLinStr() As String
        Get
            Return mResaLin.ToString(SbConstants.CALCOLO_DS_RESA_LIN_Wm_FORMAT)
        End Get
    End Property

    Public ReadOnly Property DpLineaStr() As String
        Get
            Return mDpLinea.ToString(SbConstants.CALCOLO_DP_LIN_daPa_FORMAT)
        End Get
    End Property
    Public ReadOnly Property ContH2OTotStr() As String
        Get
            Return mContH2OTot.ToString(SbConstants.CALCOLO_CONTH2O_TOT_dm3_FORMAT)
        End Get
    End Property
    Public ReadOnly Property PortataLinStr() As String
        Get
            ' Unlike its neighbours, this one uses a fixed two-decimal pattern. For example, 3.5
            ' is shown as "3.50".
            Return mPortataLin.ToString("0.00")
        End Get
    End Property
    Public ReadOnly Property PortataTotStr() As String
        Get
            Return mPortataTot.ToString(SbConstants.CALCOLO_PORTATA_TOT_kgh_FORMAT)
        End Get
    End Property

    Public ReadOnly Property InterasseLineeStr() As String
        Get
            Return mInterasseLinee.ToString(SbConstants.CALCOLO_INTERASSE_LIN_m_FORMAT)
        End Get
    End Property

    ''' <summary>
    ''' Builds the name/value set used to store the record. Every key here has a matching column
    ''' read in LoadData. Note that the total water content goes under "ContH2O", not "ContH2OTot".
    ''' IDCalc and DescrZona are left out.
    ''' </summary>
    Public Function GetData() As Dictionary(Of String, Object)
        Dim dictParams As New Dictionary(Of String, Object)

        dictParams.Add("IDZona", mIDZona)
        ' mGruppoDatiTecnici, mIDDatiArch and mModel are inherited from DatiTecniciDuckStrip and
        ' are written here alongside this class's own fields.
        dictParams.Add("GruppoDatiTecnici", mGruppoDatiTecnici)
        dictParams.Add("IDDatiArch", mIDDatiArch)
        dictParams.Add("Modello", mModel)
        ' Enums are stored as their integer values. LoadData turns them back into enums through
        ' implicit conversion.
        dictParams.Add("Orientamento", CInt(mOrientamento))
        dictParams.Add("TipoDiCalcolo", CInt(mTipoDiCalcolo))
        dictParams.Add("TipoAndataRitorno", CInt(mTipoAndataRitorno))
        dictParams.Add("NLinee", mNLinee)
        dictParams.Add("ResaTot", mResaTot)
        dictParams.Add("ResaLin", mResaLin)
        dictParams.Add("ResaColl", mResaColl)
        dictParams.Add("DpLinea", mDpLinea)
        dictParams.Add("DpLineaAlM", mDpLineaAlM)
        dictParams.Add("LunghezzaLinee", mLunghezzaLinee)
        dictParams.Add("ValoreY", mValoreY)
        dictParams.Add("PortataTot", mPortataTot)
        dictParams.Add("PortataLin", mPortataLin)
        dictParams.Add("ContH2O", mContH2OTot)
        dictParams.Add("ContH2OAlM", mContH2OAlM)
        dictParams.Add("ContH2OColl", mContH2OColl)
        dictParams.Add("Altezza", mAltezza)
        dictParams.Add("InterasseLinee", mInterasseLinee)
        ' Booleans go out as 1 or 0. IIf returns Object, which the dictionary accepts as is.
        dictParams.Add("AvvisatoTroppoLunghe", IIf(mAvvisatoTroppoLunghe, 1, 0))
        dictParams.Add("DaRicalcolare", IIf(mDaRicalcolare, 1, 0))

        Return dictParams
    End Function

    ''' <summary>
    ''' Copies every scalar field from srcCalc, including the IDs and the inherited identification
    ''' fields. It does not copy the line list or either manager, so this instance keeps its own
    ''' lines.
    ''' </summary>
    Public Sub Clone(ByVal srcCalc As CalcoloDuckStrip, _
                     Optional ByVal bAlsoDatiTecnici As Boolean = True)

        mIDCalc = srcCalc.IDCalc
        mIDZona = srcCalc.IDZona
        mDescrZona = srcCalc.DescrZona
        ' These three inherited fields are copied even when bAlsoDatiTecnici is False. Only the
        ' rest of the base data depends on the flag.
        mIDDatiArch = srcCalc.IDDatiArch
        mGruppoDatiTecnici = srcCalc.GruppoDatiTecnici
        mModel = srcCalc.Model
        mOrientamento = srcCalc.Orientamento
        mTipoDiCalcolo = srcCalc.TipoDiCalcolo
        mTipoAndataRitorno = srcCalc.TipoAndataRitorno
        mNLinee = srcCalc.NLinee
        mResaTot = srcCalc.ResaTot
        mResaLin = srcCalc.ResaLin
        mResaColl = srcCalc.ResaColl
        mDpLinea = srcCalc.DpLinea
        mDpLineaAlM = srcCalc.DpLineaAlM
        mLunghezzaLinee = srcCalc.LunghezzaLinee
        mValoreY = srcCalc.ValoreY
        mPortataTot = srcCalc.PortataTot
        mPortataLin = srcCalc.PortataLin
        mContH2OTot = srcCalc.ContH2OTot
        mContH2OAlM = srcCalc.ContH2OAlM
        mContH2OColl = srcCalc.ContH2OColl
        mAltezza = srcCalc.Altezza
        mInterasseLinee = srcCalc.InterasseLinee
        mAvvisatoTroppoLunghe = srcCalc.AvvisatoTroppoLunghe
        mDaRicalcolare = srcCalc.DaRicalcolare

        ' With the default True, the base class's own Clone also runs and copies the rest of the
        ' inherited data.
        If bAlsoDatiTecnici Then
            MyBase.Clone(srcCalc)
        End If
    End Sub

    ''' <summary>
    ''' Reads each column by name and relies on implicit conversion from Object. A missing column, a
    ''' DBNull value or a failed conversion jumps to the Catch and returns False. Any fields already
    ''' assigned before the failure keep their new values, so the object can end up half-loaded.
    ''' </summary>
    Public Overrides Function LoadData(ByVal calcData As System.Data.DataRow) As Boolean
        Dim bRetVal As Boolean = False
        Try
            mIDCalc = calcData.Item("IDCalc")
            mIDZona = calcData.Item("IDZona")
            mIDDatiArch = calcData.Item("IDDatiArch")
            mGruppoDatiTecnici = calcData.Item("GruppoDatiTecnici")
            mModel = calcData.Item("Modello")
            mOrientamento = calcData.Item("Orientamento")
            mTipoDiCalcolo = calcData.Item("TipoDiCalcolo")
            mTipoAndataRitorno = calcData.Item("TipoAndataRitorno")
            mNLinee = calcData.Item("NLinee")
            mResaTot = calcData.Item("ResaTot")
            mResaLin = calcData.Item("ResaLin")
            mResaColl = calcData.Item("ResaColl")
            mDpLinea = calcData.Item("DpLinea")
            mDpLineaAlM = calcData.Item("DpLineaAlM")
            mLunghezzaLinee = calcData.Item("LunghezzaLinee")
            mValoreY = calcData.Item("ValoreY")
            mPortataTot = calcData.Item("PortataTot")
            mPortataLin = calcData.Item("PortataLin")
            mContH2OTot = calcData.Item("ContH2O")
            mContH2OAlM = calcData.Item("ContH2OAlM")
            mContH2OColl = calcData.Item("ContH2OColl")
            mAltezza = calcData.Item("Altezza")
            mInterasseLinee = calcData.Item("InterasseLinee")
            ' The flags are stored as 1/0 by GetData and turned back into Boolean here through
            ' implicit conversion.
            mAvvisatoTroppoLunghe = calcData.Item("AvvisatoTroppoLunghe")
            mDaRicalcolare = calcData.Item("DaRicalcolare")
            bRetVal = True
        Catch ex As Exception
            bRetVal = False
        End Try

        Return bRetVal
    End Function

    ''' <summary>
    ''' Looks up the zone description for mIDZona, so mIDZona must be loaded first. The ID is an
    ''' Integer turned into text, so the query holds only digits for it.
    ''' </summary>
    Public Function LoadDescrZona(databaseProvider As CALDATO.Termostrisce.UI.Services.SqlDatabaseProvider) As Boolean
        Dim bRetVal As Boolean = False
        Dim qry As String = "SELECT [DatiZone].[Descrizione] AS DescrZona " & _
            "FROM [DatiZone] " & _
            "WHERE [DatiZone].[ID] = " & mIDZona.ToString()
        Try
            Dim dtCalc As System.Data.DataTable = databaseProvider.GetDataTable(qry)
            If dtCalc IsNot Nothing Then
                ' True means only that the query returned a table. With zero or several matching
                ' rows, mDescrZona is left unchanged and the result is still True.
                bRetVal = True
                If dtCalc.Rows.Count = 1 Then
                    mDescrZona = CStr(dtCalc.Rows(0).Item("DescrZona"))
                End If
            End If
        Catch ex As Exception
            bRetVal = False
        End Try
        Return bRetVal
    End Function

    ''' <summary>
    ''' Drops the current list and asks the manager to load the lines stored under IDCalc, returning
    ''' the manager's result.
    ''' </summary>
    Public Function LoadLineeDuckStrip(databaseProvider As CALDATO.Termostrisce.UI.Services.SqlDatabaseProvider) As Boolean
        mLineeDuckStrip = Nothing
        Return mLineeDuckStripManager.LoadLineeDuckStripInCalcolo(IDCalc, databaseProvider, mLineeDuckStrip)
    End Function
    ''' <summary>
    ''' This overload fills a BindingSource for the caller and leaves mLineeDuckStrip unchanged.
    ''' </summary>
    Public Function LoadLineeDuckStrip(databaseProvider As CALDATO.Termostrisce.UI.Services.SqlDatabaseProvider, ByRef bsLineeDS As System.Windows.Forms.BindingSource) As Boolean
        bsLineeDS = Nothing
        Return mLineeDuckStripManager.LoadLineeDuckStripInCalcolo(IDCalc, databaseProvider, bsLineeDS)
    End Function
    ''' <summary>
    ''' Saves lines one at a time and stops at the first failure. Lines saved before the failure
    ''' stay saved. An empty or missing list returns False, unlike DeleteLineeDuckStrip, which
    ''' returns True in that case.
    ''' </summary>
    Public Function SaveLineeDuckStrip(ByRef databaseProvider As CALDATO.Termostrisce.UI.Services.SqlDatabaseProvider) As Boolean
        Dim bRetVal As Boolean = False
        If mLineeDuckStrip IsNot Nothing AndAlso mLineeDuckStrip.Count > 0 Then
            For Each lineaDS As LineaDuckStrip In mLineeDuckStrip
                bRetVal = mLineeDuckStripManager.SaveLineaDuckStrip(lineaDS, databaseProvider)
                If Not bRetVal Then
                    Exit For
                End If
            Next
        End If
        Return bRetVal
    End Function
    ''' <summary>
    ''' Changes memory only, with no database call. It finds the first line with the same IDLinea,
    ''' copies srcLineaDS into it, and returns False when no line matches or the list is empty.
    ''' </summary>
    Public Function UpdateLineaDuckStripData(ByVal srcLineaDS As LineaDuckStrip) As Boolean
        Dim bRetVal As Boolean = False
        If mLineeDuckStrip IsNot Nothing AndAlso mLineeDuckStrip.Count > 0 Then
            For Each lineaDS As LineaDuckStrip In mLineeDuckStrip
                If lineaDS.IDLinea = srcLineaDS.IDLinea Then
                    lineaDS.Clone(srcLineaDS)
                    bRetVal = True
                    Exit For
                End If
            Next
        End If
        Return bRetVal
    End Function
    ''' <summary>
    ''' Passes a single line straight to the manager. This instance's list is not touched, so use
    ''' UpdateLineaDuckStripData to keep the in-memory copy in step.
    ''' </summary>
    Public Function UpdateLineaDuckStrip(ByRef lineaDS As LineaDuckStrip, ByRef databaseProvider As CALDATO.Termostrisce.UI.Services.SqlDatabaseProvider) As Boolean

        Return mLineeDuckStripManager.UpdateLineaDuckStrip(lineaDS, databaseProvider)
    End Function

    ''' <summary>
    ''' Passes the whole current list, which may be Nothing, to the manager in one call.
    ''' </summary>
    Public Function UpdateLineeDuckStrip(ByRef databaseProvider As CALDATO.Termostrisce.UI.Services.SqlDatabaseProvider) As Boolean
        'ATTENZIONE !! si aspetta in ingresso un array di DuckStrip
        Return mLineeDuckStripManager.UpdateLineeDuckStrip(mLineeDuckStrip, databaseProvider)
    End Function

    ''' <summary>
    ''' Creates the list on first use, so adding a line always works even before any load.
    ''' </summary>
    Public Sub AddLineaDuckStrip(ByRef lineaDS As LineaDuckStrip)
        If mLineeDuckStrip Is Nothing Then
            mLineeDuckStrip = New List(Of LineaDuckStrip)
        End If
        mLineeDuckStrip.Add(lineaDS)
    End Sub
    ''' <summary>
    ''' A missing or empty list counts as success. Otherwise lines are deleted in order until one
    ''' fails.
    ''' </summary>
    Public Function DeleteLineeDuckStrip(ByRef databaseProvider As CALDATO.Termostrisce.UI.Services.SqlDatabaseProvider) As Boolean
        Dim bRetVal As Boolean = False
        If mLineeDuckStrip Is Nothing Then
            Return True
        ElseIf mLineeDuckStrip.Count = 0 Then
            Return True
        Else
            For Each lineaDS As LineaDuckStrip In mLineeDuckStrip
                bRetVal = mLineeDuckStripManager.DeleteLineaDuckStrip(lineaDS, databaseProvider)
                If Not bRetVal Then
                    Exit For
                End If
            Next
            ' The in-memory list is emptied only when every delete succeeded. After a failure it
            ' still holds all lines, including those already deleted from the database.
            If bRetVal Then
                mLineeDuckStrip.Clear()
            End If
        End If
        Return bRetVal
    End Function

    ''' <summary>
    ''' Linear membership test used to drop repeated lengths. A Nothing or empty list returns False.
    ''' </summary>
    Private Function LunghezzaGiaInserita(ByVal Lunghezza As Integer, _
                                          ByVal Lunghezze As List(Of Integer)) As Boolean

        Dim bRetVal As Boolean = False
        If Lunghezze IsNot Nothing AndAlso Lunghezze.Count > 0 Then
            For Each lung As Integer In Lunghezze
                If lung = Lunghezza Then
                    bRetVal = True
                    Exit For
                End If
            Next
        End If

        Return bRetVal
    End Function

    ''' <summary>
    ''' Makes a shallow copy of the list, holding the same LineaDuckStrip objects, and bubble-sorts
    ''' it by Lunghezza, shortest first, leaving mLineeDuckStrip in its original order. The result
    ''' is Nothing when there are no lines.
    ''' </summary>
    Private Sub OrdinaLineeDuckStrip(ByRef sortedLineeDuckStrip As List(Of LineaDuckStrip))
        'Ordiniamo le linee del DuckStrip rispetto alla loro lunghezza 
        'in modo crescente
        sortedLineeDuckStrip = Nothing
        If mLineeDuckStrip IsNot Nothing AndAlso mLineeDuckStrip.Count > 0 Then
            sortedLineeDuckStrip = New List(Of LineaDuckStrip)
            For Each lineaDL As LineaDuckStrip In mLineeDuckStrip
                sortedLineeDuckStrip.Add(lineaDL)
            Next
            For i As Integer = 0 To (sortedLineeDuckStrip.Count - 0)
                ' Each inner pass walks from the end towards position i and swaps neighbours that
                ' are out of order, so the shortest remaining line moves down to i. For example,
                ' 7, 3, 5 becomes 3, 7, 5 after the first pass and 3, 5, 7 after the second.
                For j As Integer = (sortedLineeDuckStrip.Count - 1) To (i + 1) Step -1
                    If sortedLineeDuckStrip(j).Lunghezza < sortedLineeDuckStrip(j - 1).Lunghezza Then
                        Dim hVal As New LineaDuckStrip
                        hVal = sortedLineeDuckStrip(j)
                        sortedLineeDuckStrip(j) = sortedLineeDuckStrip(j - 1)
                        sortedLineeDuckStrip(j - 1) = hVal
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Compares every line against the first one. For example, 5, 5, 5 gives True and 5, 5, 8 gives
    ''' False. A Nothing or empty list also gives True, though LunghezzaLineeStr only calls it with
    ''' a non-empty list.
    ''' </summary>
    Private Function LunghezzeLineeDuckStripUguali(ByVal sortedLineeDuckStrip As List(Of LineaDuckStrip)) As Boolean
        Dim bRetVal As Boolean = True
        If sortedLineeDuckStrip IsNot Nothing AndAlso sortedLineeDuckStrip.Count > 0 Then
            ' The first length is kept as a Double, so the comparison converts each integer
            ' Lunghezza to Double before comparing.
            Dim hLunghezza As Double = sortedLineeDuckStrip(0).Lunghezza
            For i As Integer = 1 To (sortedLineeDuckStrip.Count - 1)
                If sortedLineeDuckStrip(i).Lunghezza <> hLunghezza Then
                    bRetVal = False
                    Exit For
                End If
            Next
        End If
        Return bRetVal
    End Function

End Class
End Namespace

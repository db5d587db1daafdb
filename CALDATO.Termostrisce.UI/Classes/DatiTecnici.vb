' Holds technical data records for two kinds of catalogue item, each filled field by field from a
' DataRow whose column names the load methods expect, and copyable from another instance through
' Clone. DatiTecniciAerotermo can also reread its own row by IDDatiArch through a
' SqlDatabaseProvider and then derive Resa, Portata and DP from ambient, supply and
' temperature-drop values. The load methods catch any conversion or missing-column error and
' report it only through their Boolean result, so callers must check it. Fields assigned before
' the failing column keep their new values. GraphicInput adds nothing to its base PlantInput.
Imports CALDATO.Termostrisce.UI.Modules
Imports CALDATO.Termostrisce.Models
Imports CALDATO.Termostrisce.UI.Services
Imports System.Data.SQLite

Namespace Classes

    ''' <summary>
    ''' Technical data for one DatiTecniciAerotermo catalogue row, plus the calculation that turns
    ''' its stored ratings into Resa, Portata and DP for given operating temperatures.
    ''' </summary>
    <Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)>
    Public Class DatiTecniciAerotermo

#Region "Variabili protette"

        ''' <summary>
        ''' Stays -1 until set or loaded. CalcolaDati uses it as the IDDatiArch filter of its query,
        ''' so it must hold a real key before that call.
        ''' </summary>
        Protected mIDDatiArch As Integer = -1
        Protected mGruppoDatiTecnici As Integer = -1
        ''' <summary>
        ''' Defaults to eSconosciuto, for which TipoBatteriaDescr returns an empty string.
        ''' </summary>
        Protected mTipoBatteria As SbConstants.eTipoTubiBatteriaUSP = SbConstants.eTipoTubiBatteriaUSP.eSconosciuto
        Protected mNumeroPoli As SbConstants.eNumeroPoliMotoreUSP = SbConstants.eNumeroPoliMotoreUSP.eSconosciuto
        ''' <summary>
        ''' LoadDatiTecnici never reads a column into this field, so after a load it keeps whatever
        ''' was set through Model or Clone.
        ''' </summary>
        Protected mModel As String = ""

        Protected mAreaLancioVerticale As Double = 0
        Protected mLancioVerticale As Double = 0
        Protected mLancioOrizzontale As Double = 0
        Protected mPortataAria As Double = 0
        Protected mLivelloSonoro As Double = 0
        ''' <summary>
        ''' CalcolaDati uses this rating when the mean temperature is below 100.
        ''' </summary>
        Protected mResaAcqua As Double = 0
        ''' <summary>
        ''' CalcolaDati uses this rating instead of mResaAcqua when the mean temperature is 100 or
        ''' more.
        ''' </summary>
        Protected mResaVapore As Double = 0
        ''' <summary>
        ''' Coefficient in DP = Kae * Portata ^ Esp, computed at the end of CalcolaDati.
        ''' </summary>
        Protected mKae As Double = 0
        ''' <summary>
        ''' Exponent applied to Portata in the same DP formula.
        ''' </summary>
        Protected mEsp As Double = 0
        Protected mContenutoAcqua As Double = 0
        Protected mHMinPorta As Double = 0
        Protected mHMaxPorta As Double = 0
        Protected mLMaxPorta As Double = 0
        Protected mClasse As String = ""
        Protected mGrandezza As Integer = 0
        Protected mRango As Integer = 0
        Protected mVelocita As Integer = 0
        Protected mTAcqua As Double = 0

#End Region

#Region "Proprieta pubbliche"

        Public Property IDDatiArch() As Integer
            Get
                Return Me.mIDDatiArch
            End Get
            Set(ByVal Value As Integer)
                Me.mIDDatiArch = Value
            End Set
        End Property

        Public Property GruppoDatiTecnici() As Integer
            Get
                Return Me.mGruppoDatiTecnici
            End Get
            Set(ByVal Value As Integer)
                Me.mGruppoDatiTecnici = Value
            End Set
        End Property

        Public Property TipoBatteria() As SbConstants.eTipoTubiBatteriaUSP
            Get
                Return Me.mTipoBatteria
            End Get
            Set(ByVal Value As SbConstants.eTipoTubiBatteriaUSP)
                Me.mTipoBatteria = Value
            End Set
        End Property

        Public Property NumeroPoli() As SbConstants.eNumeroPoliMotoreUSP
            Get
                Return Me.mNumeroPoli
            End Get
            Set(ByVal Value As SbConstants.eNumeroPoliMotoreUSP)
                Me.mNumeroPoli = Value
            End Set
        End Property

        Public Property Model() As String
            Get
                Return Me.mModel
            End Get
            Set(ByVal Value As String)
                Me.mModel = Value
            End Set
        End Property

        Public Property AreaLancioVerticale() As Double
            Get
                Return Me.mAreaLancioVerticale
            End Get
            Set(ByVal Value As Double)
                Me.mAreaLancioVerticale = Value
            End Set
        End Property

        Public Property LancioVerticale() As Double
            Get
                Return Me.mLancioVerticale
            End Get
            Set(ByVal Value As Double)
                Me.mLancioVerticale = Value
            End Set
        End Property

        Public Property LancioOrizzontale() As Double
            Get
                Return Me.mLancioOrizzontale
            End Get
            Set(ByVal Value As Double)
                Me.mLancioOrizzontale = Value
            End Set
        End Property

        Public Property PortataAria() As Double
            Get
                Return Me.mPortataAria
            End Get
            Set(ByVal Value As Double)
                Me.mPortataAria = Value
            End Set
        End Property

        Public Property LivelloSonoro() As Double
            Get
                Return Me.mLivelloSonoro
            End Get
            Set(ByVal Value As Double)
                Me.mLivelloSonoro = Value
            End Set
        End Property

        Public Property ResaAcqua() As Double
            Get
                Return Me.mResaAcqua
            End Get
            Set(ByVal Value As Double)
                Me.mResaAcqua = Value
            End Set
        End Property

        Public Property ResaVapore() As Double
            Get
                Return Me.mResaVapore
            End Get
            Set(ByVal Value As Double)
                Me.mResaVapore = Value
            End Set
        End Property

        Public Property Kae() As Double
            Get
                Return Me.mKae
            End Get
            Set(ByVal Value As Double)
                Me.mKae = Value
            End Set
        End Property

        Public Property Esp() As Double
            Get
                Return Me.mEsp
            End Get
            Set(ByVal Value As Double)
                Me.mEsp = Value
            End Set
        End Property

        Public Property ContenutoAcqua() As Double
            Get
                Return Me.mContenutoAcqua
            End Get
            Set(ByVal Value As Double)
                Me.mContenutoAcqua = Value
            End Set
        End Property

        Public Property HMinPorta() As Double
            Get
                Return Me.mHMinPorta
            End Get
            Set(ByVal Value As Double)
                Me.mHMinPorta = Value
            End Set
        End Property

        Public Property HMaxPorta() As Double
            Get
                Return Me.mHMaxPorta
            End Get
            Set(ByVal Value As Double)
                Me.mHMaxPorta = Value
            End Set
        End Property

        Public Property LMaxPorta() As Double
            Get
                Return Me.mLMaxPorta
            End Get
            Set(ByVal Value As Double)
                Me.mLMaxPorta = Value
            End Set
        End Property

        Public Property Classe() As String
            Get
                Return Me.mClasse
            End Get
            Set(ByVal Value As String)
                Me.mClasse = Value
            End Set
        End Property

        Public Property Grandezza() As Integer
            Get
                Return Me.mGrandezza
            End Get
            Set(ByVal Value As Integer)
                Me.mGrandezza = Value
            End Set
        End Property

        Public Property Rango() As Integer
            Get
                Return Me.mRango
            End Get
            Set(ByVal Value As Integer)
                Me.mRango = Value
            End Set
        End Property

        Public Property Velocita() As Integer
            Get
                Return Me.mVelocita
            End Get
            Set(ByVal Value As Integer)
                Me.mVelocita = Value
            End Set
        End Property

        Public Property TAcqua() As Double
            Get
                Return Me.mTAcqua
            End Get
            Set(ByVal Value As Double)
                Me.mTAcqua = Value
            End Set
        End Property

        'ACCESSIBILE
        Public ReadOnly Property TipoBatteriaDescr() As String
            Get
                Dim SLBDescr As String = ""
                ' Only the two listed enum values get a label. eSconosciuto, and any integer cast
                ' in from the database that matches neither value, yields an empty string.
                Select Case Me.mTipoBatteria
                    Case SbConstants.eTipoTubiBatteriaUSP.eRame : SLBDescr = "Rame"
                    Case SbConstants.eTipoTubiBatteriaUSP.eAcciaio : SLBDescr = "Acciaio"
                End Select
                Return SLBDescr
            End Get
        End Property

        Public ReadOnly Property NumeroPoliDescr() As String
            Get
                Dim SLBDescr As String = ""
                ' As with TipoBatteriaDescr, any value other than e6Poli or e8Poli, including
                ' eSconosciuto, gives an empty string.
                Select Case Me.mNumeroPoli
                    Case SbConstants.eNumeroPoliMotoreUSP.e6Poli : SLBDescr = "6 Poli"
                    Case SbConstants.eNumeroPoliMotoreUSP.e8Poli : SLBDescr = "8 Poli"
                End Select
                Return SLBDescr
            End Get
        End Property

#End Region

#Region "Subroutine pubbliche"

        ''' <summary>
        ''' Copies every field, Model included, from srcAero into this existing instance rather than
        ''' creating a new one. Passing Nothing throws a NullReferenceException on the first
        ''' property read.
        ''' </summary>
        Public Sub Clone(ByVal srcAero As DatiTecniciAerotermo)

            Me.mIDDatiArch = srcAero.IDDatiArch
            Me.mGruppoDatiTecnici = srcAero.GruppoDatiTecnici
            Me.mTipoBatteria = srcAero.TipoBatteria
            Me.mNumeroPoli = srcAero.NumeroPoli
            Me.mModel = srcAero.Model

            Me.mAreaLancioVerticale = srcAero.AreaLancioVerticale
            Me.mLancioVerticale = srcAero.LancioVerticale
            Me.mLancioOrizzontale = srcAero.LancioOrizzontale
            Me.mPortataAria = srcAero.PortataAria
            Me.mLivelloSonoro = srcAero.LivelloSonoro
            Me.mResaAcqua = srcAero.ResaAcqua
            Me.mResaVapore = srcAero.ResaVapore
            Me.mKae = srcAero.Kae
            Me.mEsp = srcAero.Esp
            Me.mContenutoAcqua = srcAero.ContenutoAcqua
            Me.mHMinPorta = srcAero.HMinPorta
            Me.mHMaxPorta = srcAero.HMaxPorta
            Me.mLMaxPorta = srcAero.LMaxPorta
            Me.mClasse = srcAero.Classe
            Me.mGrandezza = srcAero.Grandezza
            Me.mRango = srcAero.Rango
            Me.mVelocita = srcAero.Velocita
            Me.mTAcqua = srcAero.TAcqua

        End Sub

        ''' <summary>
        ''' Fills the fields from a DataRow. CType throws on a DBNull or unconvertible cell, and
        ''' indexing throws on a missing column; either error is caught and gives False. Earlier
        ''' assignments are not rolled back, so a partial load leaves mixed old and new values.
        ''' Model is not read.
        ''' </summary>
        Public Function LoadDatiTecnici(ByVal tmrData As DataRow) As Boolean

            Dim Ris As Boolean = False

            Try

                Me.mIDDatiArch = CType(tmrData("IDDatiArch"), Integer)
                Me.mGruppoDatiTecnici = CType(tmrData("GruppoDatiTecnici"), Integer)
                ' The stored integer is cast straight to the enum without checking that it is a
                ' defined member.
                Me.mTipoBatteria = CType(CType(tmrData("Batteria"), Integer), SbConstants.eTipoTubiBatteriaUSP)
                Me.mNumeroPoli = CType(CType(tmrData("Poli"), Integer), SbConstants.eNumeroPoliMotoreUSP)

                Me.mAreaLancioVerticale = CType(tmrData("AreaLancioVerticale"), Double)
                Me.mLancioVerticale = CType(tmrData("LancioVerticale"), Double)
                Me.mLancioOrizzontale = CType(tmrData("LancioOrizzontale"), Double)
                Me.mPortataAria = CType(tmrData("PortataAria"), Double)
                Me.mLivelloSonoro = CType(tmrData("LivelloSonoro"), Double)
                Me.mResaAcqua = CType(tmrData("ResaAcqua"), Double)
                Me.mResaVapore = CType(tmrData("ResaVapore"), Double)
                Me.mKae = CType(tmrData("Kae"), Double)
                Me.mEsp = CType(tmrData("Esp"), Double)
                Me.mContenutoAcqua = CType(tmrData("ContenutoAcqua"), Double)
                Me.mHMinPorta = CType(tmrData("HMinPorta"), Double)
                Me.mHMaxPorta = CType(tmrData("HMaxPorta"), Double)
                Me.mLMaxPorta = CType(tmrData("LMaxPorta"), Double)
                Me.mClasse = CType(tmrData("Classe"), String)
                Me.mGrandezza = CType(tmrData("Grandezza"), Integer)
                Me.mRango = CType(tmrData("Rango"), Integer)
                Me.mVelocita = CType(tmrData("Velocita"), Integer)
                Me.mTAcqua = CType(tmrData("TAcqua"), Double)

                Ris = True

            Catch ex As Exception

                Ris = False

            End Try

            Return Ris

        End Function

        ''' <summary>
        ''' Overridable entry point for loading. The base version only delegates to LoadDatiTecnici,
        ''' so a derived class can read extra columns and still call it.
        ''' </summary>
        Public Overridable Function LoadData(ByVal tmrData As DataRow) As Boolean
            Return LoadDatiTecnici(tmrData)
        End Function

        ''' <summary>
        ''' Returns True only when the row for mIDDatiArch is found, loads, and the arithmetic
        ''' completes. The ByRef outputs are zeroed first, so on a False return they stay 0.
        ''' </summary>
        Public Function CalcolaDati(ByVal TAmbZona As Double, ByVal TMand As Double, ByVal DT As Double, ByVal sqlDatabaseProviderArchivio As SqlDatabaseProvider,
         ByRef Resa As Double, ByRef Portata As Double, ByRef DP As Double) As Boolean

            Dim Ris As Boolean = False

            Resa = 0
            Portata = 0
            DP = 0

            ' The row is reloaded from the archive on every call. Any field changed through the
            ' properties since the last load is overwritten by the stored values before
            ' calculating.
            Dim sSQL As String = "SELECT * FROM DatiTecniciAero WHERE (IDDatiArch = " & Me.mIDDatiArch.ToString & ")"

            Dim myTable As DataTable = sqlDatabaseProviderArchivio.GetDataTable(sSQL)

            ' A Nothing table or zero rows leaves Ris False, which skips the calculation and
            ' leaves the outputs at 0.
            If Not myTable Is Nothing Then
                If myTable.Rows.Count > 0 Then
                    Ris = LoadDatiTecnici(myTable.Rows(0))
                End If
            End If

            If Ris Then

                Try

                    Dim ResaUnitaria As Double = 0
                    Dim SLBuni As Double = 0
                    ' Mean temperature is the supply temperature minus half the drop. For example,
                    ' TMand 90 and DT 20 give TMedSL 80.
                    Dim TMedSL As Double = TMand - (DT / 2)

                    ' The mean temperature selects both the rating and its reference difference.
                    ' With TMedSL 80 the else branch applies, giving SLBuni 62.5 and mResaAcqua.
                    If TMedSL >= 100 Then

                        SLBuni = 105

                        ResaUnitaria = mResaVapore

                    Else

                        SLBuni = 62.5

                        ResaUnitaria = mResaAcqua

                    End If

                    Dim DTAMB As Double = 0

                    DTAMB = (TMedSL - TAmbZona)

                    ' FCDT scales the rating by the ratio of the actual to the reference
                    ' temperature difference. TMedSL 80 with TAmbZona 17.5 gives DTAMB 62.5 and
                    ' FCDT 1, so Resa equals mResaAcqua. If TAmbZona exceeds TMedSL, FCDT and Resa
                    ' come out negative.
                    Dim FCDT As Double = DTAMB / SLBuni

                    Resa = ResaUnitaria * FCDT

                    ' With Resa 10000 and DT 20, Portata = 10000 * 0.86 / 20 = 430. Division of
                    ' Doubles does not throw, so DT = 0 yields Infinity or NaN rather than
                    ' reaching the Catch.
                    Portata = Resa * 0.86 / DT

                    ' Math.Pow returns NaN for a negative Portata with a non-integer Esp, and that
                    ' value is returned as DP without raising an error.
                    DP = Me.mKae * (Math.Pow(Portata, Me.mEsp))

                Catch ex As Exception

                    ' Any exception during the arithmetic resets all three outputs so callers
                    ' never see a partial result alongside False.
                    Resa = 0
                    Portata = 0
                    DP = 0
                    Ris = False

                End Try

            End If

            Return Ris

        End Function

#End Region

    End Class

    ''' <summary>
    ''' Technical data for one pipe row, with its descriptive text read in the language chosen at
    ''' load time.
    ''' </summary>
    <Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)>
    Public Class DatiTecniciTubazione

#Region "Variabili protette"

        ''' <summary>
        ''' Stays -1 until set or loaded. LoadDatiTecnici fills it from the IDTubazione column, not
        ''' from a column named like the field.
        ''' </summary>
        Protected mIDDatiTubo As Integer = -1
        Protected mGruppo As Integer = -1

        Protected mDescrizione As String = ""
        Protected mUso As String = ""
        ''' <summary>
        ''' Defaults to -1. It is loaded from the NumFormulaDp column and is only stored here, never
        ''' interpreted.
        ''' </summary>
        Protected mNumFormDp As Integer = -1

        Protected mRugosita As Double = 0
        Protected mMassaVol As Double = 0
        Protected mDNom As String = ""
        Protected mDExt As Double = 0
        Protected mDInt As Double = 0

#End Region

#Region "Proprieta pubbliche"

        Public Property IDDatiTubo() As Integer
            Get
                Return Me.mIDDatiTubo
            End Get
            Set(ByVal Value As Integer)
                Me.mIDDatiTubo = Value
            End Set
        End Property

        Public Property Gruppo() As Integer
            Get
                Return Me.mGruppo
            End Get
            Set(ByVal Value As Integer)
                Me.mGruppo = Value
            End Set
        End Property

        Public Property Descrizione() As String
            Get
                Return Me.mDescrizione
            End Get
            Set(ByVal Value As String)
                Me.mDescrizione = Value
            End Set
        End Property

        Public Property Uso() As String
            Get
                Return Me.mUso
            End Get
            Set(ByVal Value As String)
                Me.mUso = Value
            End Set
        End Property

        Public Property NumFormDp() As Integer
            Get
                Return Me.mNumFormDp
            End Get
            Set(ByVal Value As Integer)
                Me.mNumFormDp = Value
            End Set
        End Property

        Public Property Rugosita() As Double
            Get
                Return Me.mRugosita
            End Get
            Set(ByVal Value As Double)
                Me.mRugosita = Value
            End Set
        End Property

        Public Property MassaVol() As Double
            Get
                Return Me.mMassaVol
            End Get
            Set(ByVal Value As Double)
                Me.mMassaVol = Value
            End Set
        End Property

        Public Property DNom() As String
            Get
                Return Me.mDNom
            End Get
            Set(ByVal Value As String)
                Me.mDNom = Value
            End Set
        End Property

        Public Property DExt() As Double
            Get
                Return Me.mDExt
            End Get
            Set(ByVal Value As Double)
                Me.mDExt = Value
            End Set
        End Property

        Public Property DInt() As Double
            Get
                Return Me.mDInt
            End Get
            Set(ByVal Value As Double)
                Me.mDInt = Value
            End Set
        End Property

        'ACCESSIBILE
        Public ReadOnly Property DExtRounded() As Double
            Get
                ' Math.Round with two digits uses the default to-even midpoint rule, so 0.125
                ' becomes 0.12. The stored mDExt is left unrounded.
                Return Math.Round(Me.mDExt, 2)
            End Get
        End Property

        'ACCESSIBILE
        Public ReadOnly Property DIntRounded() As Double
            Get
                ' Same to-even rounding as DExtRounded, applied to mDInt. The field itself keeps
                ' full precision.
                Return Math.Round(Me.mDInt, 2)
            End Get
        End Property

#End Region

#Region "Subroutine pubbliche"

        ''' <summary>
        ''' Copies all ten fields from srcTubo into this instance. A Nothing source throws on the
        ''' first property read.
        ''' </summary>
        Public Sub Clone(ByVal srcTubo As DatiTecniciTubazione)

            Me.mIDDatiTubo = srcTubo.IDDatiTubo
            Me.mGruppo = srcTubo.Gruppo

            Me.mDescrizione = srcTubo.Descrizione
            Me.mUso = srcTubo.Uso
            Me.mNumFormDp = srcTubo.NumFormDp

            Me.mRugosita = srcTubo.Rugosita
            Me.mMassaVol = srcTubo.MassaVol
            Me.mDNom = srcTubo.DNom
            Me.mDExt = srcTubo.DExt
            Me.mDInt = srcTubo.DInt

        End Sub

        ''' <summary>
        ''' Lingua is appended to the Descrizione_ and Uso_ column names. A suffix with no matching
        ''' column makes the indexer throw, which is caught as False after IDDatiTubo and Gruppo
        ''' have already been overwritten. DBNull in any read column fails the same way.
        ''' </summary>
        Public Function LoadDatiTecnici(ByVal Lingua As String, ByVal tubData As DataRow) As Boolean

            Dim Ris As Boolean = False

            Try

                Me.mIDDatiTubo = CType(tubData("IDTubazione"), Integer)
                Me.mGruppo = CType(tubData("Gruppo"), Integer)

                Me.mDescrizione = CType(tubData("Descrizione_" & Lingua), String)
                Me.mUso = CType(tubData("Uso_" & Lingua), String)
                Me.mNumFormDp = CType(tubData("NumFormulaDp"), Integer)
                Me.mRugosita = CType(tubData("Rugosita"), Double)
                Me.mMassaVol = CType(tubData("MassaVol"), Double)
                Me.mDNom = CType(tubData("DNom"), String)
                Me.mDExt = CType(tubData("DExt"), Double)
                Me.mDInt = CType(tubData("DInt"), Double)

                Ris = True

            Catch ex As Exception

                Ris = False

            End Try

            Return Ris

        End Function

#End Region

    End Class

    ''' <summary>
    ''' Declares no members of its own and behaves exactly like PlantInput; only its type differs.
    ''' </summary>
    <Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)>
    Public Class GraphicInput
        Inherits PlantInput

    End Class

End Namespace

' Holds one zone's dimensional and calculation fields together with the list of Sottozona objects
' that belong to it. Data comes in through the full constructor, through Clone from another Zona,
' or through LoadData from a DataRow. It goes out through GetData as a name/value dictionary.
' Subzone persistence is delegated to a SottozoneManager owned by the zone. LoadSottozone fetches
' subzones by the zone's ID, so ID must already be set, and the save, update and delete methods
' walk the same in-memory list. ElencoSottozone and ElencoSottolinee turn that list into text
' joined with "; ".
Imports System.ComponentModel
Imports CALDATO.Termostrisce.UI.Managers
Imports System.Reflection
Imports CALDATO.Termostrisce.UI.Services

Namespace Classes
<Obfuscation(Exclude:=True, ApplyToMembers:=True)>
Public Class Zona
    ''' <summary>
    ''' -1 means the ID has not been assigned or loaded yet. LoadSottozone looks up subzones with
    ''' this value.
    ''' </summary>
    Private mID As Integer = -1
    Private mZona As Integer = -1
    Private mDescrizione As String = ""
    Private mLunghezza As Integer = 0
    Private mLarghezza As Integer = 0
    Private mSupPianta As Integer = 0
    Private mAltezza As Integer = 0
    Private mVolume As Integer = 0
    Private mTemperatura As Integer = 0
    Private mFabbisogno As Integer = 0
    Private mPercentuale As Double = 0
    ''' <summary>
    ''' Like the IDs, this starts at -1 rather than 0 until it is set.
    ''' </summary>
    Private mTipoDiCalcolo As Integer = -1
    Private mResa As Integer = 0
    Private mContTotH2O As Integer = 0
    Private mIDUnivoco As String = ""
    Private mNumPiano As Integer = 0

    ''' <summary>
    ''' Stays Nothing until it is loaded or until AddSottozona creates it. Every method that walks
    ''' it checks for Nothing first.
    ''' </summary>
    Private mSottozone As List(Of Sottozona) = Nothing

    ''' <summary>
    ''' Receives this zone instance at construction and is exposed read-only through Manager.
    ''' </summary>
    Private mZonaManager As ZonaManager = New ZonaManager(Me)
    ''' <summary>
    ''' A single instance is used by every subzone load, save, update and delete call below.
    ''' </summary>
    Private mSottozoneManager As SottozoneManager = New SottozoneManager()

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Only the zone fields listed here are stored. Resa, ContTotH2O, IDUnivoco, NumPiano and the
    ''' subzone list keep their defaults.
    ''' </summary>
    Public Sub New(id As Integer, zona As Integer, desc As String, lung As Integer, larg As Integer, sPianta As Integer, alt As Integer, volZona As Integer, temp As Integer, fab As Integer, qTotSC As Double, volZonaCB As Double, percCC As Double, tipoCalc As Integer, mostraSud As Boolean)
        mID = id
        mZona = zona
        mDescrizione = desc
        mLunghezza = lung
        mLarghezza = larg
        mSupPianta = sPianta
        mAltezza = alt
        mVolume = volZona
        mTemperatura = temp
        mFabbisogno = fab
        mPercentuale = percCC
        mTipoDiCalcolo = tipoCalc
    End Sub

    Public Property ID As Integer
        Get
            Return mID
        End Get
        Set(value As Integer)
            mID = value
        End Set
    End Property

    ''' <summary>
    ''' Exposes mZona, which GetData and LoadData map to the "Zona" key and column. This is a
    ''' separate value from ID.
    ''' </summary>
    Public Property pz As Integer
        Get
            Return mZona
        End Get
        Set(value As Integer)
            mZona = value
        End Set
    End Property

    Public Property Descrizione As String
        Get
            Return mDescrizione
        End Get
        Set(value As String)
            mDescrizione = value
        End Set
    End Property

    Public Property Lunghezza As Integer
        Get
            Return mLunghezza
        End Get
        Set(value As Integer)
            mLunghezza = value
        End Set
    End Property

    Public Property Larghezza As Integer
        Get
            Return mLarghezza
        End Get
        Set(value As Integer)
            mLarghezza = value
        End Set
    End Property

    Public Property SupPianta As Integer
        Get
            Return mSupPianta
        End Get
        Set(value As Integer)
            mSupPianta = value
        End Set
    End Property

    Public Property Altezza As Integer
        Get
            Return mAltezza
        End Get
        Set(value As Integer)
            mAltezza = value
        End Set
    End Property

    Public Property Volume As Integer
        Get
            Return mVolume
        End Get
        Set(value As Integer)
            mVolume = value
        End Set
    End Property

    Public Property Temperatura As Integer
        Get
            Return mTemperatura
        End Get
        Set(value As Integer)
            mTemperatura = value
        End Set
    End Property

    Public Property Fabbisogno As Integer
        Get
            Return mFabbisogno
        End Get
        Set(value As Integer)
            mFabbisogno = value
        End Set
    End Property

    Public Property Percentuale As Double
        Get
            Return mPercentuale
        End Get
        Set(value As Double)
            mPercentuale = value
        End Set
    End Property

    Public Property TipoDiCalcolo As Integer
        Get
            Return mTipoDiCalcolo
        End Get
        Set(value As Integer)
            mTipoDiCalcolo = value
        End Set
    End Property

    Public Property Resa As Integer
        Get
            Return mResa
        End Get
        Set(value As Integer)
            mResa = value
        End Set
    End Property

    Public Property ContTotH2O As Integer
        Get
            Return mContTotH2O
        End Get
        Set(value As Integer)
            mContTotH2O = value
        End Set
    End Property

    Public Property IDUnivoco As String
        Get
            Return mIDUnivoco
        End Get
        Set(value As String)
            mIDUnivoco = value
        End Set
    End Property

    Public Property NumPiano As Integer
        Get
            Return mNumPiano
        End Get
        Set(value As Integer)
            mNumPiano = value
        End Set
    End Property

    Public Property Sottozone As List(Of Sottozona)
        Get
            Return mSottozone
        End Get
        Set(value As List(Of Sottozona))
            mSottozone = value
        End Set
    End Property

    Public ReadOnly Property Manager As ZonaManager
        Get
            Return mZonaManager
        End Get
    End Property

    ''' <summary>
    ''' Joins each item's LunghSZonaFormatted with "; ". For example, two items formatted "3,5" and
    ''' "4" give "3,5; 4". A Nothing or empty source gives an empty string. Every item must be a
    ''' Sottozona, or the cast throws.
    ''' </summary>
    Public ReadOnly Property ElencoSottozone(bsSottozone As BindingSource) As String
        Get
            Dim rValue As String = ""
            Dim obj As Object
            If (bsSottozone IsNot Nothing) AndAlso (bsSottozone.Count > 0) Then
                For Each obj In bsSottozone
                    If (rValue.Length > 0) Then
                        rValue += "; "
                    End If
                    rValue += CType(obj, Sottozona).LunghSZonaFormatted.ToString()
                Next
            End If
            Return rValue
        End Get
    End Property

    ''' <summary>
    ''' Copies the internal list into a new BindingSource so the overload above can format it. The
    ''' list itself is not changed, and a Nothing or empty list returns an empty string.
    ''' </summary>
    Public ReadOnly Property ElencoSottozone() As String
        Get
            Dim rValue As String = ""
            Dim bsSottozone As BindingSource
            Dim obj As Sottozona
            If (mSottozone IsNot Nothing) AndAlso (mSottozone.Count > 0) Then
                bsSottozone = New BindingSource()
                For Each obj In mSottozone
                    bsSottozone.Add(obj)
                Next
                rValue = ElencoSottozone(bsSottozone)
            End If
            Return rValue
        End Get
    End Property

    ''' <summary>
    ''' Same joining rule as ElencoSottozone, but it reads LunghSLineaFormatted from each item.
    ''' </summary>
    Public ReadOnly Property ElencoSottolinee(bsSottozone As BindingSource) As String
        Get
            Dim rValue As String = ""
            Dim obj As Object
            If (bsSottozone IsNot Nothing) AndAlso (bsSottozone.Count > 0) Then
                For Each obj In bsSottozone
                    If (rValue.Length > 0) Then
                        rValue += "; "
                    End If
                    rValue += CType(obj, Sottozona).LunghSLineaFormatted.ToString()
                Next
            End If
            Return rValue
        End Get
    End Property

    ''' <summary>
    ''' Wraps the internal list the same way as ElencoSottozone() and formats it with the
    ''' LunghSLineaFormatted overload.
    ''' </summary>
    Public ReadOnly Property ElencoSottolinee() As String
        Get
            Dim rValue As String = ""
            Dim bsSottozone As BindingSource
            Dim obj As Sottozona
            If (mSottozone IsNot Nothing) AndAlso (mSottozone.Count > 0) Then
                bsSottozone = New BindingSource()
                For Each obj In mSottozone
                    bsSottozone.Add(obj)
                Next
                rValue = ElencoSottolinee(bsSottozone)
            End If
            Return rValue
        End Get
    End Property


    ''' <summary>
    ''' Leaves out ID, Resa, ContTotH2O and the subzone list. NumPiano is written under the key
    ''' "NumeroPiano", the same column name LoadData reads.
    ''' </summary>
    Public Function GetData() As Dictionary(Of String, Object)
        Return New Dictionary(Of String, Object) From {
                {"Zona", mZona},
                {"Descrizione", mDescrizione},
                {"Lunghezza", mLunghezza},
                {"Larghezza", mLarghezza},
                {"SupPianta", mSupPianta},
                {"Altezza", mAltezza},
                {"Volume", mVolume},
                {"Temperatura", mTemperatura},
                {"Fabbisogno", mFabbisogno},
                {"Percentuale", mPercentuale},
                {"TipoDiCalcolo", mTipoDiCalcolo},
                {"IDUnivoco", mIDUnivoco},
                {"NumeroPiano", mNumPiano}
        }
    End Function

    ''' <summary>
    ''' Copies ID plus the same fields GetData exports. Resa, ContTotH2O and the subzone list are
    ''' left as they were. srcZona must not be Nothing, or the first line throws.
    ''' </summary>
    Public Sub Clone(srcZona As Zona)
        mID = srcZona.ID
        mZona = srcZona.pz
        mDescrizione = srcZona.Descrizione
        mLunghezza = srcZona.Lunghezza
        mLarghezza = srcZona.Larghezza
        mSupPianta = srcZona.SupPianta
        mAltezza = srcZona.Altezza
        mVolume = srcZona.Volume
        mTemperatura = srcZona.Temperatura
        mFabbisogno = srcZona.Fabbisogno
        mPercentuale = srcZona.Percentuale
        mTipoDiCalcolo = srcZona.TipoDiCalcolo
        mIDUnivoco = srcZona.IDUnivoco
        mNumPiano = srcZona.NumPiano
    End Sub

    ''' <summary>
    ''' Reads each column by name with CType. A missing column, a DBNull value or an unconvertible
    ''' value throws, which is logged and turned into False. Fields assigned before the failing
    ''' column keep their new values, so a False result can leave the zone partly loaded.
    ''' </summary>
    Public Function LoadData(ByRef znData As DataRow) As Boolean
        Dim rValue As Boolean = False

        Try
            mID = CType(znData("ID"), Integer)
            mZona = CType(znData("Zona"), Integer)
            mDescrizione = CType(znData("Descrizione"), String)
            mSupPianta = CType(znData("SupPianta"), Integer)
            mAltezza = CType(znData("Altezza"), Integer)
            mVolume = CType(znData("Volume"), Integer)
            mTemperatura = CType(znData("Temperatura"), Integer)
            mFabbisogno = CType(znData("Fabbisogno"), Integer)
            mPercentuale = CType(znData("Percentuale"), Double)
            mTipoDiCalcolo = CType(znData("TipoDiCalcolo"), Integer)
            mLunghezza = CType(znData("Lunghezza"), Integer)
            mLarghezza = CType(znData("Larghezza"), Integer)
            mIDUnivoco = CType(znData("IDUnivoco"), String)
            mNumPiano = CType(znData("NumeroPiano"), Integer)

            rValue = True
        Catch ex As Exception
            Termostrisce.Common.LogProvider.LogException($"{Me.GetType().Name}.{MethodBase.GetCurrentMethod()}", ex)
            rValue = False
        End Try
        Return rValue
    End Function

    Public Function LoadSottozone(databaseProvider As SqlDatabaseProvider) As Boolean
        ' The list is reset to Nothing before the manager call looks up subzones by Me.ID. This
        ' way a previously loaded list does not survive in mSottozone.
        mSottozone = Nothing
        Return mSottozoneManager.LoadSottozoneInZona(Me.ID, databaseProvider, mSottozone)
    End Function

    Public Function LoadSottozone(databaseProvider As SqlDatabaseProvider, ByRef bsSottozone As BindingSource) As Boolean
        ' Does the same lookup but targets the caller's BindingSource, which is reset to Nothing
        ' first. The internal mSottozone list is not touched.
        bsSottozone = Nothing
        Return mSottozoneManager.LoadSottozoneInZona(Me.ID, databaseProvider, bsSottozone)
    End Function

    Public Function SaveSottozone(ByRef databaseProvider As SqlDatabaseProvider) As Boolean
        Dim rValue As Boolean = False
        Dim obj As Sottozona
        ' Saves the subzones in list order and stops at the first failure. Earlier subzones stay
        ' saved, later ones are not attempted, and the result is that of the last save tried. A
        ' Nothing or empty list returns False.
        If (mSottozone IsNot Nothing) AndAlso (mSottozone.Count > 0) Then
            For Each obj In mSottozone
                rValue = mSottozoneManager.SaveSottozona(obj, databaseProvider)
                If Not rValue Then Exit For
            Next
        End If
        Return rValue
    End Function

    Public Function UpdateSottozonaData(srcSZona As Sottozona) As Boolean
        Dim rValue As Boolean = False
        Dim obj As Sottozona
        If (mSottozone IsNot Nothing) AndAlso (mSottozone.Count > 0) Then
            For Each obj In mSottozone
                ' Matches on IDSZona and copies srcSZona into the first match in place, so other
                ' references to that object see the new values. Returns False when no subzone has
                ' that ID or the list is Nothing or empty.
                If (obj.IDSZona = srcSZona.IDSZona) Then
                    obj.Clone(srcSZona)
                    rValue = True
                    Exit For
                End If
            Next
        End If
        Return rValue
    End Function

    Public Function UpdateSottozona(ByRef sZona As Sottozona, ByRef databaseProvider As SqlDatabaseProvider) As Boolean
        Return mSottozoneManager.UpdateSottozona(sZona, databaseProvider)
    End Function

    Public Function UpdateSottozone(ByRef databaseProvider As SqlDatabaseProvider) As Boolean
        ' Hands the whole list, which may be Nothing, to the manager in one call.
        Return mSottozoneManager.UpdateSottozone(mSottozone, databaseProvider)
    End Function

    Public Sub AddSottozona(ByRef sZona As Sottozona)
        ' Creates the list on demand so a zone whose subzones were never loaded can still collect
        ' them. The same subzone can be added more than once.
        If mSottozone Is Nothing Then
            mSottozone = New List(Of Sottozona)
        End If
        mSottozone.Add(sZona)
    End Sub

    Public Function DeleteSottozone(ByRef databaseProvider As SqlDatabaseProvider) As Boolean
        Dim rValue As Boolean = False
        Dim obj As Sottozona

        ' Deletes the subzones one at a time and stops at the first failure. The list is cleared
        ' only when every delete succeeded, so after a failure it still holds all its entries,
        ' including any already deleted. A Nothing or empty list counts as success.
        If mSottozone IsNot Nothing Then
            If mSottozone.Count > 0 Then
                For Each obj In mSottozone
                    rValue = mSottozoneManager.DeleteSottozona(obj, databaseProvider)
                    If Not rValue Then Exit For
                Next
            Else
                rValue = True
            End If

            If rValue Then mSottozone.Clear()
        Else
            rValue = True
        End If

        Return rValue
    End Function

End Class
End Namespace

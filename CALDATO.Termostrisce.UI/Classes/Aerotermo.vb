' Holds one Aerotermo record: its identity within a zone and its operating values, plus the
' technical data inherited from DatiTecniciAerotermo. Values come in from a DataRow through
' LoadData or from another instance through Clone. They go out through GetData as a dictionary
' whose keys match the columns LoadData reads. The zone description is not in that row:
' LoadDescrZona fetches it by zone ID through the supplied provider, so IDZona must be set first.
' Each instance creates its own AerotermoManager, bound to itself, during construction.
Imports System.Data.SQLite
Imports CALDATO.Termostrisce.UI.Managers
Imports CALDATO.Termostrisce.UI.Modules
Imports CALDATO.Termostrisce.UI.Services
Imports CALDATO.Termostrisce.UI.Classes

Namespace Classes
<System.Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)>
Public Class Aerotermo
    Inherits DatiTecniciAerotermo

    ''' <summary>
    ''' -1 marks an ID that has not been assigned yet; the parameterless constructor sets both IDs
    ''' to it.
    ''' </summary>
    Private mIDAero As Integer
    Private mIDZona As Integer
    Private mDescrZona As String
    Private mProgressivo As Integer
    Private mNumero As String
    Private mDP As Double

    Private mPortata As Double
    Private mResa As Double

    Private mAeroManager As AerotermoManager

    ''' <summary>
    ''' Gives the IDs and Progressivo the sentinel -1, the strings empty values and the numeric
    ''' values zero, then creates the manager.
    ''' </summary>
    Public Sub New()
        MyBase.New
        mIDAero = -1
        mIDZona = -1
        mDescrZona = ""
        mProgressivo = -1
        mNumero = ""
        mDP = 0.0
        mPortata = 0.0
        mResa = 0.0
        ' The manager receives this instance, so it stays tied to this object; Clone does not
        ' replace it.
        Me.mAeroManager = New AerotermoManager(Me)
    End Sub
    ''' <summary>
    ''' Sets only the IDs and the zone description. Progressivo, Numero and the numeric values keep
    ''' their type defaults (0, Nothing and 0.0), not the -1 and empty string of the other
    ''' constructor.
    ''' </summary>
    Public Sub New(ByVal _IDAero As Integer, ByVal _IDZona As Integer)
        mIDAero = _IDAero
        mIDZona = _IDZona
        mDescrZona = ""
        Me.mAeroManager = New AerotermoManager(Me)
    End Sub
    Public Property IDAero As Integer
        Get
            Return Me.mIDAero
        End Get
        Set(value As Integer)
            Me.mIDAero = value
        End Set
    End Property
    Public Property IDZona() As Integer
        Get
            Return Me.mIDZona
        End Get
        Set(value As Integer)
            Me.mIDZona = value
        End Set
    End Property
    Public Property DescrZona() As String
        Get
            Return Me.mDescrZona
        End Get
        Set(value As String)
            Me.mDescrZona = value
        End Set
    End Property

    Public Property Progressivo() As Integer
        Get
            Return Me.mProgressivo
        End Get
        Set(value As Integer)
            Me.mProgressivo = value
        End Set
    End Property
    Public Property Numero() As String
        Get
            Return Me.mNumero
        End Get
        Set(value As String)
            Me.mNumero = value
        End Set
    End Property
    Public Property DP() As Double
        Get
            Return Me.mDP
        End Get
        Set(value As Double)
            Me.mDP = value
        End Set
    End Property
    Public Property Portata() As Double
        Get
            Return Me.mPortata
        End Get
        Set(value As Double)
            Me.mPortata = value
        End Set
    End Property
    Public Property Resa() As Double
        Get
            Return Me.mResa
        End Get
        Set(value As Double)
            Me.mResa = value
        End Set
    End Property
    Public ReadOnly Property AeroManager() As AerotermoManager
        Get
            Return Me.mAeroManager
        End Get
    End Property
    ''' <summary>
    ''' Keys match the column names LoadData reads, but IDAero and DescrZona are left out.
    ''' </summary>
    Public Function GetData() As Dictionary(Of String, Object)
        Dim retData As New Dictionary(Of String, Object)
        retData.Add("IDZona", Me.mIDZona)
        retData.Add("Progressivo", Me.mProgressivo)
        retData.Add("Numero", Me.mNumero)
        retData.Add("DP", Me.mDP)
        retData.Add("Portata", Me.mPortata)
        retData.Add("Resa", Me.mResa)
        retData.Add("ContenutoAcqua", Me.mContenutoAcqua)
        retData.Add("GruppoDatiTecnici", Me.mGruppoDatiTecnici)
        retData.Add("Modello", Me.mModel)
        ' Enums are stored as their integer values; LoadData casts them back with CType.
        retData.Add("Batteria", CInt(Me.mTipoBatteria))
        retData.Add("Poli", CInt(Me.mNumeroPoli))
        Return retData
    End Function
    ''' <summary>
    ''' Copies every own field, IDAero included, so the target takes on the source's identity. When
    ''' bAlsoDatiTecnici is False, the inherited technical data stay as they were.
    ''' </summary>
    Public Overloads Sub Clone(ByVal srcAero As Aerotermo, Optional ByVal bAlsoDatiTecnici As Boolean = True)
        Me.mIDAero = srcAero.IDAero
        Me.mIDZona = srcAero.IDZona
        Me.mDescrZona = srcAero.DescrZona
        Me.mProgressivo = srcAero.Progressivo
        Me.mNumero = srcAero.Numero
        Me.mDP = srcAero.DP
        Me.mPortata = srcAero.Portata
        Me.mResa = srcAero.Resa

        If bAlsoDatiTecnici Then MyBase.Clone(srcAero)
    End Sub
    ''' <summary>
    ''' Every column must exist and hold a non-null value that converts. A failed cast is caught and
    ''' returns False, but fields assigned before the failure keep their new values. DescrZona is
    ''' not read here.
    ''' </summary>
    Public Overrides Function LoadData(ByVal artData As DataRow) As Boolean
        Dim retValue As Boolean = False
        Try
            Me.mIDAero = CInt(artData.Item("IDAero"))
            Me.mIDZona = CInt(artData.Item("IDZona"))

            Me.mProgressivo = CInt(artData.Item("Progressivo"))
            Me.mNumero = CStr(artData.Item("Numero"))
            Me.mDP = CDbl(artData.Item("DP"))
            Me.mPortata = CDbl(artData.Item("Portata"))
            Me.mResa = CDbl(artData.Item("Resa"))
            Me.mContenutoAcqua = CDbl(artData.Item("ContenutoAcqua"))
            Me.mGruppoDatiTecnici = CInt(artData.Item("GruppoDatiTecnici"))
            Me.mModel = CStr(artData.Item("Modello"))
            Me.mTipoBatteria = CType(CInt(artData.Item("Batteria")), SbConstants.eTipoTubiBatteriaUSP)
            Me.mNumeroPoli = CType(CInt(artData.Item("Poli")), SbConstants.eNumeroPoliMotoreUSP)
            retValue = True
        Catch ex As Exception
            retValue = False
        End Try
        Return retValue
    End Function
    ''' <summary>
    ''' Queries DatiZone by the current IDZona, so IDZona must be set first; for example, IDZona 7
    ''' ends the statement with "WHERE [DatiZone].[ID] = 7".
    ''' </summary>
    Public Function LoadDescrZona(ByVal databaseProvider As SqlDatabaseProvider) As Boolean
        Dim retValue As Boolean = False

        Dim statement As String

        statement = "SELECT "
        statement += "[DatiZone].[Descrizione]"
        statement += " AS "
        statement += "DescrZona"
        statement += " FROM [DatiZone]"
        statement += " WHERE "
        statement += "[DatiZone].["
        statement += "ID"
        statement += "] = "
        statement += Me.mIDZona.ToString
        Try
            Dim dataTable As DataTable = databaseProvider.GetDataTable(statement, Nothing)
            ' True means only that the query returned a table, even if no zone matched. DescrZona
            ' changes only when exactly one row comes back; otherwise it keeps its previous value.
            If Not dataTable Is Nothing Then
                retValue = True
                If dataTable.Rows.Count = 1 Then
                    Me.mDescrZona = CStr(dataTable.Rows.Item(0).Item("DescrZona"))
                End If
            End If
        Catch ex As Exception
            ' Any exception from the provider or the conversion makes the method return False and
            ' leaves DescrZona unchanged.
            retValue = False
        End Try
        Return retValue
    End Function
End Class
End Namespace

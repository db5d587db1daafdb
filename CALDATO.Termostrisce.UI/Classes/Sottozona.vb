' Holds one sub-zone record and provides a facade that loads, saves, updates and deletes zones,
' duck-strip calculations and heaters through three manager objects. Sottozona keeps the seven
' column values of one sub-zone. It fills them from a DataRow, copies them from another instance,
' exports them as a name-to-value dictionary and clamps the two lengths with ControllaValori.
' PlantInput passes single-item calls on to ZoneManager, CalcoliDuckStripManager or
' AerotermiManager, and builds the multi-item and cascading operations on top of them. Every
' multi-item loop stops at the first False result, and deletes remove dependent rows before the
' row they belong to.
Imports System.Data.SqlClient
Imports System.Reflection
Imports Valvano
Imports CALDATO.Termostrisce.UI.Managers
Imports CALDATO.Termostrisce.UI.Modules
Imports CALDATO.Termostrisce.UI.Services

Namespace Classes


    ''' <summary>
    ''' Value holder for one sub-zone row whose private fields are its only state. Every property
    ''' except Description, SottozonaManager and the two Formatted ones reads or writes one field
    ''' unchanged.
    ''' </summary>
    <System.Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)>
    Public Class Sottozona

        ''' <summary>
        ''' Identifiers, progressive number and floor start at -1, and the lengths start at 0, until
        ''' LoadData, Clone or a setter replaces them.
        ''' </summary>
        Private mIDSZona As Integer = -1
        Private mIDZona As Integer = -1
        Private mProgressivo As Integer = -1
        ''' <summary>
        ''' Sub-zone length in metres, stored as a Double. ControllaValori raises it to at least
        ''' SbConstants.CALCOLO_MIN_SZONA_LENGTH.
        ''' </summary>
        Private mLunghSZona As Double = 0
        ''' <summary>
        ''' Integer length that ControllaValori keeps no larger than the floor of mLunghSZona minus
        ''' one.
        ''' </summary>
        Private mLunghTermo As Integer = 0
        Private mDBCID As String = ""
        Private mPiano As Integer = -1

        Public Property IDSZona As Integer
            Get
                Return mIDSZona
            End Get
            Set(value As Integer)
                mIDSZona = value
            End Set
        End Property

        Public Property IDZona As Integer
            Get
                Return mIDZona
            End Get
            Set(value As Integer)
                mIDZona = value
            End Set
        End Property

        Public Property Progressivo As Integer
            Get
                Return mProgressivo
            End Get
            Set(value As Integer)
                mProgressivo = value
            End Set
        End Property

        Public Property LunghSZona As Double
            Get
                Return mLunghSZona
            End Get
            Set(value As Double)
                mLunghSZona = value
            End Set
        End Property

        Public Property LunghTermo As Integer
            Get
                Return mLunghTermo
            End Get
            Set(value As Integer)
                mLunghTermo = value
            End Set
        End Property

        Public Property DBCID As String
            Get
                Return mDBCID
            End Get
            Set(value As String)
                mDBCID = value
            End Set
        End Property

        Public Property Piano As Integer
            Get
                Return mPiano
            End Get
            Set(value As Integer)
                mPiano = value
            End Set
        End Property

        ''' <summary>
        ''' Created during field initialisation with this instance, so the manager is bound to the
        ''' object from construction. Clone copies field values only and leaves this manager in
        ''' place.
        ''' </summary>
        Private mSottozonaManager As New SottozonaManager(Me)


        Public ReadOnly Property SottozonaManager As SottozonaManager
            Get
                Return mSottozonaManager
            End Get
        End Property

        Public ReadOnly Property Description As String
            Get
                ' Builds a display line such as "2 - <label>: 12.5 m" for Progressivo 2 and
                ' LunghSZona 12.5. The label text comes from the resource passed through
                ' EcBase.ECStringFormat, and both numbers are formatted with the current culture.
                Return mProgressivo.ToString & " - " & EcBase.ECStringFormat(My.Resources.strLab_Lunghezza) & ": " & mLunghSZona.ToString & " m"
            End Get

        End Property

        ''' <summary>
        ''' Reading rounds the stored length through the SbConstants.SZONA_LUNGH_SZONA_m_FORMAT
        ''' format string and parses the text back with the current culture. The read does not
        ''' change the field itself.
        ''' </summary>
        Public Property LunghSZonaFormatted As Double
            Get
                Return Convert.ToDouble(mLunghSZona.ToString(SbConstants.SZONA_LUNGH_SZONA_m_FORMAT))
            End Get
            Set(value As Double)
                ' The setter stores the value as given, without applying the format, so a later
                ' read may return a rounded value that differs from what was written.
                mLunghSZona = value
            End Set
        End Property

        ''' <summary>
        ''' Exposes the integer mLunghTermo as a Double. Formatting with "0.0" and parsing back
        ''' gives the same whole number, so 5 becomes "5.0" and then 5.0.
        ''' </summary>
        Public Property LunghSLineaFormatted As Double
            Get
                Return Convert.ToDouble(mLunghTermo.ToString("0.0"))
            End Get
            Set(value As Double)
                ' CInt rounds half to even, so writing 2.5 stores 2 and writing 3.5 stores 4.
                ' Values outside the Integer range raise an OverflowException.
                mLunghTermo = CInt(value)
            End Set
        End Property

        ''' <summary>
        ''' Returns the field values keyed by column name. IDSZona is left out, while the other six
        ''' fields are all included.
        ''' </summary>
        Public Function GetData() As Dictionary(Of String, Object)
            GetData = New Dictionary(Of String, Object) From {
                    {"IDZona", mIDZona},
                    {"DBCID", mDBCID},
                    {"Piano", mPiano},
                    {"Progressivo", mProgressivo},
                    {"LunghSZona", mLunghSZona},
                    {"LunghTermo", mLunghTermo}}
        End Function

        ''' <summary>
        ''' Copies the seven field values from srcSZona into this instance, so srcSZona must not be
        ''' Nothing. Description and the formatted properties follow automatically because they read
        ''' these fields.
        ''' </summary>
        Public Sub Clone(srcSZona As Sottozona)
            mIDSZona = srcSZona.IDSZona
            mIDZona = srcSZona.IDZona
            mDBCID = srcSZona.DBCID
            mPiano = srcSZona.Piano
            mProgressivo = srcSZona.Progressivo
            mLunghSZona = srcSZona.LunghSZona
            mLunghTermo = srcSZona.LunghTermo
        End Sub

        ''' <summary>
        ''' Reads the seven columns by name and converts each with CInt, CDbl or CStr. A missing
        ''' column, a DBNull or an unconvertible value ends up in the Catch, and the method returns
        ''' False.
        ''' </summary>
        Public Function LoadData(ByRef sZonaRow As DataRow) As Boolean
            LoadData = False

            Try
                ' Fields are assigned one at a time. If a later column fails, the fields read
                ' before it keep their new values and the rest keep their old ones.
                mIDSZona = CInt(sZonaRow.Item("IDSZona"))
                mIDZona = CInt(sZonaRow.Item("IDZona"))
                mDBCID = CStr(sZonaRow.Item("DBCID"))
                mPiano = CInt(sZonaRow.Item("Piano"))
                mProgressivo = CInt(sZonaRow.Item("Progressivo"))
                mLunghSZona = CDbl(sZonaRow.Item("LunghSZona"))
                mLunghTermo = CInt(sZonaRow.Item("LunghTermo"))

                LoadData = True
            Catch ex As Exception
                LoadData = False
            End Try

        End Function

        ''' <summary>
        ''' Normalises both lengths in place and returns True on every path.
        ''' </summary>
        Public Function ControllaValori() As Boolean
            Dim MaxLunghtermo As Integer

            'caso -- LunghSZona < 3 metri
            mLunghSZona = Math.Max(mLunghSZona, SbConstants.CALCOLO_MIN_SZONA_LENGTH)

            ' The upper bound for LunghTermo is the sub-zone's whole metres minus one. For
            ' LunghSZona 7.6, Floor gives 7 and the bound is 6.
            MaxLunghtermo = Convert.ToInt32(Math.Floor(mLunghSZona)) - 1
            ' A zero or negative LunghTermo, or one above the bound, is replaced by the bound.
            ' With a bound of 6, both 0 and 9 become 6, while 4 is left as it is.
            If mLunghTermo <= 0 OrElse mLunghTermo > MaxLunghtermo Then
                mLunghTermo = MaxLunghtermo
            End If

            ControllaValori = True

        End Function


    End Class


    ''' <summary>
    ''' Facade over the zone, duck-strip calculation and heater managers. It holds one instance of
    ''' each, plus one PlantInputManager bound to itself, and keeps no loaded data of its own
    ''' besides the three scalar settings.
    ''' </summary>
    <System.Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)>
    Public Class PlantInput
        Private mID As Integer = 1
        Private mfabTotCalore As Integer = 0
        ''' <summary>
        ''' Has no initialiser, so it holds the enum's zero value until it is set.
        ''' </summary>
        Private mTipoCalcZona As SbConstants.eTipoCalcoloZona

        Private mZoneManager As New ZoneManager
        Private mCalcoliDSManager As New CalcoliDuckStripManager
        Private mAerotermiManager As New AerotermiManager

        Public Property ID As Integer
            Get
                Return mID
            End Get
            Set(value As Integer)
                mID = value
            End Set
        End Property

        Public Property FabTotCalore As Integer
            Get
                Return mfabTotCalore
            End Get
            Set(value As Integer)
                mfabTotCalore = value
            End Set
        End Property
        Public Property TipoCalcZona As SbConstants.eTipoCalcoloZona
            Get
                Return mTipoCalcZona
            End Get
            Set(value As SbConstants.eTipoCalcoloZona)
                mTipoCalcZona = value
            End Set
        End Property


        ''' <summary>
        ''' Built with Me during field initialisation and exposed read-only through InputManager.
        ''' </summary>
        Private TabularInputManager As New PlantInputManager(Me)

        Public ReadOnly Property InputManager As PlantInputManager
            Get
                Return TabularInputManager
            End Get
        End Property

        ''' <summary>
        ''' Exports the calculation type as its Integer value alongside FabTotCalore. ID is not part
        ''' of the dictionary.
        ''' </summary>
        Public Function GetData() As Dictionary(Of String, Object)
            GetData = New Dictionary(Of String, Object) From {
                {"TipoCalcZona", CInt(TipoCalcZona)},
                {"FabTotCalore", FabTotCalore}}
        End Function

        Public Function LoadAllZone(ByVal databaseProvider As SqlDatabaseProvider, ByRef bsZone As BindingSource) As Boolean
            ' Clears the caller's reference first, so LoadZone receives Nothing rather than a
            ' previous source.
            bsZone = Nothing
            Return mZoneManager.LoadZone(databaseProvider, bsZone)
        End Function

        Public Function SaveZona(ByRef zona As Zona, ByVal databaseProvider As SqlDatabaseProvider) As Boolean
            Return mZoneManager.SaveZona(zona, databaseProvider)
        End Function

        ''' <summary>
        ''' Saves each zone in order and stops at the first failure. Returns True only when the
        ''' source holds at least one zone and every attempted save succeeded, so a Nothing or empty
        ''' source gives False. Zones saved before a failure are not undone here.
        ''' </summary>
        Public Function SaveZone(ByVal bsZone As BindingSource, ByVal databaseProvider As SqlDatabaseProvider) As Boolean
            Dim res As Boolean = False

            If bsZone Is Nothing = False AndAlso bsZone.Count > 0 Then
                For Each sZona As Zona In bsZone
                    res = SaveZona(sZona, databaseProvider)
                    If res = False Then
                        Exit For
                    End If

                Next
            End If
            Return res

        End Function

        Public Function UpdateZona(ByVal zona As Zona, ByVal databaseProvider As SqlDatabaseProvider) As Boolean
            Return mZoneManager.UpdateZona(zona, databaseProvider)
        End Function

        ''' <summary>
        ''' Same loop as SaveZone but using UpdateZona. It stops at the first False, and a Nothing
        ''' or empty source returns False.
        ''' </summary>
        Public Function UpdateZone(ByVal bsZone As BindingSource, ByVal databaseProvider As SqlDatabaseProvider) As Boolean
            Dim res As Boolean = False

            If bsZone Is Nothing = False AndAlso bsZone.Count > 0 Then
                For Each sZona As Zona In bsZone
                    res = UpdateZona(sZona, databaseProvider)
                    If res = False Then
                        Exit For
                    End If
                Next
            End If

            Return res
        End Function

        ''' <summary>
        ''' Passes only the provider, so ZoneManager.DeleteZone decides which zones are removed.
        ''' </summary>
        Public Function DeleteZone(ByVal databaseProvider As SqlDatabaseProvider) As Boolean
            Return mZoneManager.DeleteZone(databaseProvider)
        End Function

        Public Function DeleteZona(ByVal zona As Zona, ByVal databaseProvider As SqlDatabaseProvider) As Boolean
            Return mZoneManager.DeleteZona(zona, databaseProvider)
        End Function

        ''' <summary>
        ''' Removes a zone together with what refers to it, in this order: its duck-strip
        ''' calculation and that calculation's lines, then its heaters, then the zone row. Each step
        ''' runs only if the previous one returned True, so any failure leaves the zone row and the
        ''' later dependents in place.
        ''' </summary>
        Public Function DeleteZonaWithContents(ByVal zona As Zona, ByVal databaseProvider As SqlDatabaseProvider) As Boolean
            Dim CalcoloDS As CalcoloDuckStrip = Nothing
            Dim bsAero As BindingSource = Nothing

            DeleteZonaWithContents = mCalcoliDSManager.LoadCalcoloDSInZona(zona.ID, databaseProvider, CalcoloDS)

            ' A successful load that finds no calculation leaves CalcoloDS as Nothing and moves
            ' straight on to the heaters.
            If DeleteZonaWithContents AndAlso CalcoloDS Is Nothing = False Then
                DeleteZonaWithContents = DeleteCalcoloDuckStrip(CalcoloDS, databaseProvider)
            End If

            If DeleteZonaWithContents Then
                DeleteZonaWithContents = mAerotermiManager.LoadAerotermiInZona(zona.ID, databaseProvider, bsAero)
                If DeleteZonaWithContents AndAlso bsAero Is Nothing = False Then
                    DeleteZonaWithContents = DeleteAerotermiInZona(databaseProvider, bsAero)
                End If
            End If

            ' The zone row is deleted last, only after the dependent deletes have succeeded.
            If DeleteZonaWithContents Then
                DeleteZonaWithContents = DeleteZona(zona, databaseProvider)
            End If


        End Function


        ''' <summary>
        ''' Loads the calculation of a zone and then its lines. Returns True with CalcoloDS set to
        ''' Nothing when the zone has none.
        ''' </summary>
        Public Function LoadCalcoloDuckStripInZona(ByVal IDZona As Integer, ByVal databaseProvider As SqlDatabaseProvider, ByRef CalcoloDS As CalcoloDuckStrip) As Boolean
            CalcoloDS = Nothing
            LoadCalcoloDuckStripInZona = mCalcoliDSManager.LoadCalcoloDSInZona(IDZona, databaseProvider, CalcoloDS)
            If LoadCalcoloDuckStripInZona AndAlso CalcoloDS Is Nothing = False Then
                LoadCalcoloDuckStripInZona = CalcoloDS.LoadLineeDuckStrip(databaseProvider)
            End If
        End Function

        ''' <summary>
        ''' Loads all calculations sorted, then for each one loads its zone description followed by
        ''' its lines.
        ''' </summary>
        Public Function LoadCalcoloDuckStripInZone(ByVal databaseProvider As SqlDatabaseProvider,
                                           ByRef CalcoloDS As BindingSource) As Boolean
            CalcoloDS = Nothing

            LoadCalcoloDuckStripInZone = mCalcoliDSManager.LoadCalcoliDSSorted(databaseProvider, CalcoloDS)

            If LoadCalcoloDuckStripInZone Then
                If CalcoloDS Is Nothing = False AndAlso CalcoloDS.Count > 0 Then
                    For Each CalcoloDuckStrip As CalcoloDuckStrip In CalcoloDS
                        LoadCalcoloDuckStripInZone = CalcoloDuckStrip.LoadDescrZona(databaseProvider)
                        If LoadCalcoloDuckStripInZone Then
                            LoadCalcoloDuckStripInZone = CalcoloDuckStrip.LoadLineeDuckStrip(databaseProvider)
                        End If
                        ' On the first failing item the whole source is discarded and the loop
                        ' ends. The caller therefore gets either a source whose items all loaded,
                        ' or Nothing.
                        If LoadCalcoloDuckStripInZone = False Then
                            CalcoloDS = Nothing
                            Exit For
                        End If
                    Next
                End If
            End If
        End Function

        Public Function SaveCalcoloDuckStrip(CalcoloDS As CalcoloDuckStrip, ByVal databaseProvider As SqlDatabaseProvider) As Boolean
            Return mCalcoliDSManager.SaveCalcoloDS(CalcoloDS, databaseProvider)
        End Function

        Public Function UpdateCalcoloDuckStrip(CalcoloDS As CalcoloDuckStrip, ByVal databaseProvider As SqlDatabaseProvider) As Boolean
            Return mCalcoliDSManager.UpdateCalcoloDS(CalcoloDS, databaseProvider)
        End Function

        ''' <summary>
        ''' Lines are deleted before the calculation record. If the line delete fails, the record is
        ''' left in place and False is returned.
        ''' </summary>
        Public Function DeleteCalcoloDuckStrip(CalcoloDS As CalcoloDuckStrip, ByVal databaseProvider As SqlDatabaseProvider) As Boolean
            DeleteCalcoloDuckStrip = CalcoloDS.DeleteLineeDuckStrip(databaseProvider)
            If DeleteCalcoloDuckStrip Then
                DeleteCalcoloDuckStrip = mCalcoliDSManager.DeleteCalcoloDS(CalcoloDS, databaseProvider)
            End If
        End Function


        ''' <summary>
        ''' Clears the caller's reference and lets AerotermiManager fill it with the heaters of zone
        ''' IDZona.
        ''' </summary>
        Public Function LoadAerotermiInZona(ByVal IDZona As Integer, ByVal databaseProvider As SqlDatabaseProvider,
                                       ByRef bsAerotermi As BindingSource) As Boolean
            bsAerotermi = Nothing
            LoadAerotermiInZona = mAerotermiManager.LoadAerotermiInZona(IDZona, databaseProvider, bsAerotermi)
        End Function

        ''' <summary>
        ''' Loads every heater sorted, then each heater's zone description. A failing description
        ''' load discards the whole source and returns False.
        ''' </summary>
        Public Function LoadAerotermiInZone(ByVal databaseProvider As SqlDatabaseProvider, ByRef bsAerotermi As BindingSource) As Boolean
            bsAerotermi = Nothing

            LoadAerotermiInZone = mAerotermiManager.LoadAllAerotermiSorted(databaseProvider, bsAerotermi)

            If LoadAerotermiInZone Then
                If bsAerotermi Is Nothing = False AndAlso bsAerotermi.Count > 0 Then
                    For Each Aerotermo As Aerotermo In bsAerotermi
                        LoadAerotermiInZone = Aerotermo.LoadDescrZona(databaseProvider)
                        If LoadAerotermiInZone = False Then
                            bsAerotermi = Nothing
                            Exit For
                        End If
                    Next
                End If
            End If
        End Function


        ''' <summary>
        ''' Calls AerotermiManager.SaveAerotermo directly for each heater and stops at the first
        ''' failure. A Nothing or empty source returns False.
        ''' </summary>
        Public Function SaveAerotermiInZona(ByVal databaseProvider As SqlDatabaseProvider, bsAerotermi As BindingSource) As Boolean
            Dim res As Boolean = False

            If bsAerotermi IsNot Nothing AndAlso bsAerotermi.Count > 0 Then
                For Each sAero As Aerotermo In bsAerotermi
                    res = mAerotermiManager.SaveAerotermo(sAero, databaseProvider)
                    If Not (res) Then
                        Exit For
                    End If
                Next
            End If
            Return res
        End Function

        Public Function saveAerotermo(aerot As Aerotermo, ByVal databaseProvider As SqlDatabaseProvider) As Boolean
            Return mAerotermiManager.SaveAerotermo(aerot, databaseProvider)
        End Function

        Public Function UpdateAerotermo(srcAero As Aerotermo, ByVal databaseProvider As SqlDatabaseProvider) As Boolean
            Return mAerotermiManager.UpdateAerotermo(srcAero, databaseProvider)
        End Function

        ''' <summary>
        ''' Deletes heaters one by one through DeleteAerotermo and stops at the first failure. A
        ''' Nothing or empty source returns False, and heaters deleted before a failure stay
        ''' deleted.
        ''' </summary>
        Public Function DeleteAerotermiInZona(ByVal databaseProvider As SqlDatabaseProvider, bsAerotermi As BindingSource) As Boolean
            Dim res As Boolean = False

            If bsAerotermi IsNot Nothing AndAlso bsAerotermi.Count > 0 Then
                For Each sAero As Aerotermo In bsAerotermi
                    res = DeleteAerotermo(sAero, databaseProvider)
                    If Not (res) Then
                        Exit For
                    End If
                Next
            End If
            Return res

        End Function

        Public Function DeleteAerotermo(srcAero As Aerotermo, ByRef databaseProvider As SqlDatabaseProvider) As Boolean
            Return mAerotermiManager.DeleteAerotermo(srcAero, databaseProvider)
        End Function
    End Class

End Namespace

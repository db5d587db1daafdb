' Holds a project's general data: designer and building details, flow temperature, thermal gap,
' execution and diameter types, input type, drawing settings, linear pressure drop and requirement
' increase. Both constructors create a ProjectDataProvider that is handed this instance. Setting
' TipoProgetto through its property also replaces PlantInput, so PlantInput stays Nothing until
' the type is set that way to graphic or tabular input. getData flattens the stored values into a
' dictionary keyed by column name, with the enums converted to integers.
Namespace Models
Public Class ProjectDataGenerali

    Private _DpLineare As Double = 0
    Private _IncrFabbisogno As Double = 0
    Public Sub New()
        Id = 1
        Progettista = ""
        Edificio = ""
        Indirizzo = ""
        Note = ""
        DataProgetto = ""
        ' The defaults 85 and 10 are both entries of the SbConstants TemperatureMandata and
        ' SaltoTermico lists.
        TemperaturaMandata = 85
        SaltoTermico = 10
        TipoEsecuzione = Modules.SbConstants.eTipoEsecuzione.eStandard
        TipoDiamTermo = Modules.SbConstants.eTipoDiamTermo.eDN18
        ' The field is written directly, not through the property, so no PlantInput is created and
        ' PlantInput stays Nothing.
        _tipoProgetto = Modules.mdlGlobals.eTipoProgetto.eInputUndefined
        _DpLineare = 0
        _IncrFabbisogno = 0
        IgaUnit = "m"
        IgaNumberFormat = "%.3f"
        IgaGridStep = "0,50"
        IgaBackgroundColor = -1
        ' The provider receives this instance, so every provider is bound to the object that
        ' created it.
        _ProjectDataProvider = New CALDATO.Termostrisce.UI.Services.ProjectDataProvider(Me)
    End Sub

    Public Sub New(ByVal idValue As Integer, _
                   ByVal progettistaValue As String, _
                   ByVal edificioValue As String, _
                   ByVal indirizzoValue As String, _
                   ByVal noteValue As String, _
                   ByVal dataProgettoValue As String, _
                   ByVal temperaturaMandataValue As Integer, _
                   ByVal saltoT As Integer, _
                   ByVal tipoEsecuzioneValue As Modules.SbConstants.eTipoEsecuzione, _
                   ByVal tipoDiamTermoValue As Modules.SbConstants.eTipoDiamTermo, _
                   ByVal tipoProgettoValue As Modules.mdlGlobals.eTipoProgetto, _
                   ByVal backgroundColor As Integer, _
                   ByVal unit As String, _
                   ByVal numberFormat As String, _
                   ByVal gridStep As String,
                   ByVal DPLineare As Double)

        Id = idValue
        Progettista = progettistaValue
        Edificio = edificioValue
        Indirizzo = indirizzoValue
        Note = noteValue
        DataProgetto = dataProgettoValue
        TemperaturaMandata = temperaturaMandataValue
        SaltoTermico = saltoT
        TipoEsecuzione = tipoEsecuzioneValue
        TipoDiamTermo = tipoDiamTermoValue
        ' This also writes the field directly, so even a graphic or tabular type leaves PlantInput
        ' Nothing until TipoProgetto is set through its property.
        _tipoProgetto = tipoProgettoValue
        IgaUnit = unit
        IgaNumberFormat = numberFormat
        IgaGridStep = gridStep
        _DpLineare = DPLineare
        _IncrFabbisogno = IncrFabbisogno
        IgaBackgroundColor = backgroundColor
        _ProjectDataProvider = New CALDATO.Termostrisce.UI.Services.ProjectDataProvider(Me)
    End Sub

    Public Property Id() As Integer

    Public Property Progettista() As String
    Public Property Edificio() As String
    Public Property Indirizzo() As String
    Public Property Note() As String
    Public Property DataProgetto() As String
    Public Property TemperaturaMandata() As Integer
    Public Property SaltoTermico() As Integer
    Public Property TipoEsecuzione() As Modules.SbConstants.eTipoEsecuzione
    Public Property TipoDiamTermo() As Modules.SbConstants.eTipoDiamTermo
    Public Property IgaBackgroundColor() As Integer
    Public Property IgaUnit() As String
    Public Property IgaNumberFormat() As String
    Public Property IgaGridStep() As String

    Public ReadOnly Property ProjectDataProvider() As Services.ProjectDataProvider

    ''' <summary>
    ''' This is read-only from outside; only the TipoProgetto setter replaces it.
    ''' </summary>
    Public ReadOnly Property PlantInput() As Classes.PlantInput
        Get
            Return _plantInput
        End Get
    End Property

    Private _tipoProgetto As Modules.mdlGlobals.eTipoProgetto
    Private _plantInput As Classes.PlantInput

    Public Property TipoProgetto() As Modules.mdlGlobals.eTipoProgetto
        Get
            Return _tipoProgetto
        End Get
        Set(ByVal value As Modules.mdlGlobals.eTipoProgetto)
            _tipoProgetto = value
            ' Setting the same graphic or tabular type again builds a fresh input object and drops
            ' the previous one. Setting eInputUndefined keeps whatever input object was already
            ' there.
            If _tipoProgetto = Modules.mdlGlobals.eTipoProgetto.eInputGrafico Then
                _plantInput = New CALDATO.Termostrisce.UI.Classes.GraphicInput()
            ElseIf _tipoProgetto = Modules.mdlGlobals.eTipoProgetto.eInputTabellare Then
                _plantInput = New CALDATO.Termostrisce.UI.Classes.PlantInput()
            End If
        End Set
    End Property

    Public Property DPLineare() As Double
        Get
            Return _DpLineare
        End Get
        Set(ByVal value As Double)
            _DpLineare = value
        End Set
    End Property
    Public Property IncrFabbisogno() As Double
        Get
            Return _IncrFabbisogno
        End Get
        Set(ByVal value As Double)
            _IncrFabbisogno = value
        End Set
    End Property
    ''' <summary>
    ''' Maps the diameter type to millimetres: eDN18 gives 18 and eDN28 gives 28. eDNBoth or any
    ''' other value gives -1.
    ''' </summary>
    Public ReadOnly Property DiamTubiTermo() As Integer
        Get
            Dim value As Integer = -1
            Select Case TipoDiamTermo
                Case Modules.SbConstants.eTipoDiamTermo.eDN18
                    value = 18
                Case Modules.SbConstants.eTipoDiamTermo.eDN28
                    value = 28
            End Select
            Return value
        End Get
    End Property

    ''' <summary>
    ''' The keys are column names; note that DataProgetto is stored under "Data". Id and
    ''' IgaBackgroundColor are not included. Enums become integers, so for example eDN28 is written
    ''' as 2.
    ''' </summary>
    Public Function getData() As Dictionary(Of String, Object)
        Return New Dictionary(Of String, Object) From
               { _
                       {"Progettista", Progettista}, _
                       {"Edificio", Edificio}, _
                       {"Indirizzo", Indirizzo}, _
                       {"Note", Note}, _
                       {"Data", DataProgetto}, _
                       {"TemperaturaMandata", TemperaturaMandata}, _
                       {"SaltoTermico", SaltoTermico}, _
                       {"TipoEsecuzione", CInt(TipoEsecuzione)}, _
                       {"TipoDiamTermo", CInt(TipoDiamTermo)}, _
                       {"TipoProgetto", CInt(TipoProgetto)}, _
                       {"IGA_Unit", IgaUnit}, _
                       {"IGA_NumberFormat", IgaNumberFormat}, _
                       {"IGA_GridStep", IgaGridStep}, _
                       {"DPLineare", _DpLineare}, _
                       {"IncrFabbisogno", _IncrFabbisogno} _
                }
    End Function
End Class
End Namespace

Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class ReportLabels
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("CALDATO.Termostrisce.UI.ReportLabels", GetType(ReportLabels).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property _101() As String
            Get
                Return ResourceManager.GetString("_101", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _27() As String
            Get
                Return ResourceManager.GetString("_27", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _36() As String
            Get
                Return ResourceManager.GetString("_36", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _401() As String
            Get
                Return ResourceManager.GetString("_401", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _403() As String
            Get
                Return ResourceManager.GetString("_403", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _404() As String
            Get
                Return ResourceManager.GetString("_404", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _405() As String
            Get
                Return ResourceManager.GetString("_405", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _406() As String
            Get
                Return ResourceManager.GetString("_406", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _407() As String
            Get
                Return ResourceManager.GetString("_407", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _408() As String
            Get
                Return ResourceManager.GetString("_408", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _409() As String
            Get
                Return ResourceManager.GetString("_409", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _410() As String
            Get
                Return ResourceManager.GetString("_410", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _411() As String
            Get
                Return ResourceManager.GetString("_411", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _412() As String
            Get
                Return ResourceManager.GetString("_412", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _413() As String
            Get
                Return ResourceManager.GetString("_413", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _414() As String
            Get
                Return ResourceManager.GetString("_414", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _415() As String
            Get
                Return ResourceManager.GetString("_415", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _416() As String
            Get
                Return ResourceManager.GetString("_416", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _417() As String
            Get
                Return ResourceManager.GetString("_417", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _418() As String
            Get
                Return ResourceManager.GetString("_418", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _419() As String
            Get
                Return ResourceManager.GetString("_419", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _420() As String
            Get
                Return ResourceManager.GetString("_420", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _421() As String
            Get
                Return ResourceManager.GetString("_421", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _422() As String
            Get
                Return ResourceManager.GetString("_422", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _423() As String
            Get
                Return ResourceManager.GetString("_423", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _425() As String
            Get
                Return ResourceManager.GetString("_425", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _426() As String
            Get
                Return ResourceManager.GetString("_426", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _427() As String
            Get
                Return ResourceManager.GetString("_427", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _428() As String
            Get
                Return ResourceManager.GetString("_428", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _429() As String
            Get
                Return ResourceManager.GetString("_429", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _430() As String
            Get
                Return ResourceManager.GetString("_430", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _432() As String
            Get
                Return ResourceManager.GetString("_432", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _433() As String
            Get
                Return ResourceManager.GetString("_433", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _434() As String
            Get
                Return ResourceManager.GetString("_434", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _435() As String
            Get
                Return ResourceManager.GetString("_435", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _436() As String
            Get
                Return ResourceManager.GetString("_436", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _438() As String
            Get
                Return ResourceManager.GetString("_438", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _439() As String
            Get
                Return ResourceManager.GetString("_439", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _440() As String
            Get
                Return ResourceManager.GetString("_440", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _441() As String
            Get
                Return ResourceManager.GetString("_441", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _442() As String
            Get
                Return ResourceManager.GetString("_442", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _443() As String
            Get
                Return ResourceManager.GetString("_443", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _444() As String
            Get
                Return ResourceManager.GetString("_444", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _445() As String
            Get
                Return ResourceManager.GetString("_445", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _446() As String
            Get
                Return ResourceManager.GetString("_446", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _447() As String
            Get
                Return ResourceManager.GetString("_447", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _448() As String
            Get
                Return ResourceManager.GetString("_448", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _449() As String
            Get
                Return ResourceManager.GetString("_449", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _450() As String
            Get
                Return ResourceManager.GetString("_450", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _452() As String
            Get
                Return ResourceManager.GetString("_452", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _453() As String
            Get
                Return ResourceManager.GetString("_453", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _454() As String
            Get
                Return ResourceManager.GetString("_454", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _455() As String
            Get
                Return ResourceManager.GetString("_455", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _456() As String
            Get
                Return ResourceManager.GetString("_456", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _457() As String
            Get
                Return ResourceManager.GetString("_457", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _458() As String
            Get
                Return ResourceManager.GetString("_458", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _459() As String
            Get
                Return ResourceManager.GetString("_459", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _460() As String
            Get
                Return ResourceManager.GetString("_460", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _461() As String
            Get
                Return ResourceManager.GetString("_461", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _462() As String
            Get
                Return ResourceManager.GetString("_462", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _501() As String
            Get
                Return ResourceManager.GetString("_501", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _582() As String
            Get
                Return ResourceManager.GetString("_582", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _583() As String
            Get
                Return ResourceManager.GetString("_583", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _584() As String
            Get
                Return ResourceManager.GetString("_584", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _585() As String
            Get
                Return ResourceManager.GetString("_585", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _586() As String
            Get
                Return ResourceManager.GetString("_586", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _587() As String
            Get
                Return ResourceManager.GetString("_587", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _588() As String
            Get
                Return ResourceManager.GetString("_588", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _589() As String
            Get
                Return ResourceManager.GetString("_589", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _590() As String
            Get
                Return ResourceManager.GetString("_590", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _591() As String
            Get
                Return ResourceManager.GetString("_591", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _592() As String
            Get
                Return ResourceManager.GetString("_592", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _593() As String
            Get
                Return ResourceManager.GetString("_593", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _594() As String
            Get
                Return ResourceManager.GetString("_594", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _595() As String
            Get
                Return ResourceManager.GetString("_595", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _596() As String
            Get
                Return ResourceManager.GetString("_596", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _597() As String
            Get
                Return ResourceManager.GetString("_597", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _598() As String
            Get
                Return ResourceManager.GetString("_598", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _599() As String
            Get
                Return ResourceManager.GetString("_599", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _600() As String
            Get
                Return ResourceManager.GetString("_600", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _601() As String
            Get
                Return ResourceManager.GetString("_601", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _602() As String
            Get
                Return ResourceManager.GetString("_602", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _603() As String
            Get
                Return ResourceManager.GetString("_603", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _604() As String
            Get
                Return ResourceManager.GetString("_604", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _605() As String
            Get
                Return ResourceManager.GetString("_605", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _606() As String
            Get
                Return ResourceManager.GetString("_606", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _607() As String
            Get
                Return ResourceManager.GetString("_607", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _608() As String
            Get
                Return ResourceManager.GetString("_608", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _609() As String
            Get
                Return ResourceManager.GetString("_609", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _616() As String
            Get
                Return ResourceManager.GetString("_616", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _617() As String
            Get
                Return ResourceManager.GetString("_617", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _618() As String
            Get
                Return ResourceManager.GetString("_618", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _620() As String
            Get
                Return ResourceManager.GetString("_620", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _621() As String
            Get
                Return ResourceManager.GetString("_621", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _623() As String
            Get
                Return ResourceManager.GetString("_623", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _624() As String
            Get
                Return ResourceManager.GetString("_624", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _625() As String
            Get
                Return ResourceManager.GetString("_625", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _626() As String
            Get
                Return ResourceManager.GetString("_626", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _627() As String
            Get
                Return ResourceManager.GetString("_627", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _628() As String
            Get
                Return ResourceManager.GetString("_628", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _648() As String
            Get
                Return ResourceManager.GetString("_648", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _658() As String
            Get
                Return ResourceManager.GetString("_658", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _659() As String
            Get
                Return ResourceManager.GetString("_659", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _660() As String
            Get
                Return ResourceManager.GetString("_660", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _661() As String
            Get
                Return ResourceManager.GetString("_661", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _662() As String
            Get
                Return ResourceManager.GetString("_662", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _663() As String
            Get
                Return ResourceManager.GetString("_663", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _743() As String
            Get
                Return ResourceManager.GetString("_743", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _744() As String
            Get
                Return ResourceManager.GetString("_744", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _745() As String
            Get
                Return ResourceManager.GetString("_745", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _746() As String
            Get
                Return ResourceManager.GetString("_746", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _747() As String
            Get
                Return ResourceManager.GetString("_747", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _748() As String
            Get
                Return ResourceManager.GetString("_748", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _749() As String
            Get
                Return ResourceManager.GetString("_749", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _750() As String
            Get
                Return ResourceManager.GetString("_750", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _751() As String
            Get
                Return ResourceManager.GetString("_751", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _752() As String
            Get
                Return ResourceManager.GetString("_752", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _753() As String
            Get
                Return ResourceManager.GetString("_753", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _754() As String
            Get
                Return ResourceManager.GetString("_754", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _755() As String
            Get
                Return ResourceManager.GetString("_755", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _756() As String
            Get
                Return ResourceManager.GetString("_756", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _757() As String
            Get
                Return ResourceManager.GetString("_757", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _800() As String
            Get
                Return ResourceManager.GetString("_800", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _801() As String
            Get
                Return ResourceManager.GetString("_801", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _802() As String
            Get
                Return ResourceManager.GetString("_802", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _803() As String
            Get
                Return ResourceManager.GetString("_803", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _804() As String
            Get
                Return ResourceManager.GetString("_804", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _805() As String
            Get
                Return ResourceManager.GetString("_805", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _806() As String
            Get
                Return ResourceManager.GetString("_806", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _807() As String
            Get
                Return ResourceManager.GetString("_807", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _808() As String
            Get
                Return ResourceManager.GetString("_808", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _809() As String
            Get
                Return ResourceManager.GetString("_809", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _810() As String
            Get
                Return ResourceManager.GetString("_810", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _811() As String
            Get
                Return ResourceManager.GetString("_811", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _812() As String
            Get
                Return ResourceManager.GetString("_812", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _90() As String
            Get
                Return ResourceManager.GetString("_90", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _CalcoloAuto() As String
            Get
                Return ResourceManager.GetString("_CalcoloAuto", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _CalcoloDaLinee() As String
            Get
                Return ResourceManager.GetString("_CalcoloDaLinee", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _CalcoloDaModello() As String
            Get
                Return ResourceManager.GetString("_CalcoloDaModello", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _CalcoloDaNumeroModello() As String
            Get
                Return ResourceManager.GetString("_CalcoloDaNumeroModello", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _EsecuzioneSpeciale() As String
            Get
                Return ResourceManager.GetString("_EsecuzioneSpeciale", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _EsecuzioneStandard() As String
            Get
                Return ResourceManager.GetString("_EsecuzioneStandard", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _StrisceDoppie() As String
            Get
                Return ResourceManager.GetString("_StrisceDoppie", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _TipoAndataRitorno_0() As String
            Get
                Return ResourceManager.GetString("_TipoAndataRitorno_0", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _TipoAndataRitorno_1() As String
            Get
                Return ResourceManager.GetString("_TipoAndataRitorno_1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _TipoAndataRitorno_2() As String
            Get
                Return ResourceManager.GetString("_TipoAndataRitorno_2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _TipoAndataRitorno_3() As String
            Get
                Return ResourceManager.GetString("_TipoAndataRitorno_3", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _TipoAndataRitorno_4() As String
            Get
                Return ResourceManager.GetString("_TipoAndataRitorno_4", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _ValutaFormato() As String
            Get
                Return ResourceManager.GetString("_ValutaFormato", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _ValutaSimbolo() As String
            Get
                Return ResourceManager.GetString("_ValutaSimbolo", resourceCulture)
            End Get
        End Property
    End Class
End Namespace

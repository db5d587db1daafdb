' Writes a project report as an RTF document. It always starts with a title, then adds general
' data, zone details, supply and return pressure-loss tables, and a cost estimate with
' specification, each only if its flag in Create is set. GetInstance binds the output file to an
' RtfBuilder and opens data providers on the working and archive databases. Once the document is
' created, Create's Finally closes every open section and the document, even after a logged
' exception. Section writers share fields such as _elencoTubazioni: one method fills a list and a
' table builder then reads it.
Imports System.Data.Entity
Imports System.Drawing.Text
Imports CALDATO.Termostrisce.Models
Imports CALDATO.Termostrisce.Services
Imports CALDATO.Termostrisce.UI.Models
Imports CALDATO.Termostrisce.UI.Modules.SbConstants
Imports CALDATO.Termostrisce.UI.Services
Imports CALDATO.Termostrisce.Common

Namespace Classes
Partial Public Class ReportBuilder
    Dim ListinoPrezzi As String = "it"
    Dim SimboloValuta = My.Resources.ReportLabels._ValutaSimbolo
    Dim FomattazioneValuta = My.Resources.ReportLabels._ValutaFormato

    Private _projectName As String

    Private ReadOnly _termostrisceProvider As TermostrisceDataProvider
    Private ReadOnly _catalogoProvider As CatalogoDataProvider
    Private ReadOnly _archDatabaseProvider As SqlDatabaseProvider
    Private ReadOnly _workDatabaseProvider As SqlDatabaseProvider

    Private _currentTableFormatting As ETipoTabella

    Private _elencoZone As List(Of DatiZone)
    Private _elencoCursor As Integer

    Private _elencoTermostrisce As List(Of ItemZoneTermostrisce)
    Private _elencoUsp As List(Of ItemZoneUsp)

    Private _idDatiGenerali As Integer
    Private _elencoComputo As List(Of ItemComputo)
    Private _elencoTubazioni As List(Of ItemTubazioni)
    Private _elencoLunghezzaTermostrisce As List(Of ItemLunghezzaTermostrisce)
    Private _elencoAccessori As List(Of ComputoAccData)
    Private _localTotale As Double
    ''' <summary>
    ''' Takes any Object and stores it in ListinoPrezzi through implicit conversion to String,
    ''' replacing the default "it".
    ''' </summary>
    Public WriteOnly Property Listino As Object
        Set(value As Object)
            ListinoPrezzi = value
        End Set
    End Property

    ''' <summary>
    ''' Declared WithEvents so Handles clauses in the partial class can react to RtfBuilder events.
    ''' </summary>
    Private WithEvents _rtfBuilder As RtfBuilder

    ''' <summary>
    ''' Private, so callers go through GetInstance. The working and archive providers are kept, and
    ''' new data providers are opened on their TargetFile paths.
    ''' </summary>
    Private Sub New(targetFile As String, databaseProvider As SqlDatabaseProvider, databaseArchivioProvider As SQLDatabaseProvider)
        _rtfBuilder = RtfBuilder.GetInstance(targetFile)
        _termostrisceProvider = New TermostrisceDataProvider(databaseProvider.TargetFile)
        _catalogoProvider = New CatalogoDataProvider(databaseArchivioProvider.TargetFile)
        _archDatabaseProvider = databaseArchivioProvider
        _workDatabaseProvider = databaseProvider
    End Sub

    Public Shared Function GetInstance(outputFile As String, databaseProvider As SqlDatabaseProvider, databaseArchivioProvider As SQLDatabaseProvider) As ReportBuilder
        Return New ReportBuilder(outputFile, databaseProvider, databaseArchivioProvider)
    End Function

    ''' <summary>
    ''' Nothing is written and nothing is closed if the builder fails to create the file, because
    ''' the Return comes before the Try.
    ''' </summary>
    Public Sub Create(projectName As String, projectDataGenerali As ProjectDataGenerali, MoltiplicatorePrezziNetti As Double,
                      ExportDatiGenerali As Boolean, ExportDettaglioZone As Boolean, ExportDettaglioRete As Boolean, ExportComputo As Boolean)


        _idDatiGenerali = projectDataGenerali.Id
        _projectName = projectName

        If Not _rtfBuilder.Create() Then Return

        _rtfBuilder.OpenSection()
        _rtfBuilder.AddSpaceAfter(260)

        WriteText(My.Resources.ReportLabels._401, 13, True, ERtfColor.RtfBlack, ERtfAlignment.RtfACenter)
        ' A bold WriteText is followed by EndBold here and in the other section writers, so the
        ' text after it is not bold.
        _rtfBuilder.EndBold()
        _rtfBuilder.NewLine(True)
        _rtfBuilder.CloseSection()

        Try
            Dim db As TermostrisceContext = _termostrisceProvider.db
            ' Without general data only the title is written.
            If Not db.DatiGenerali.Any() Then Return

            ' If no row has this project id, item is Nothing. Any section that reads it then
            ' throws, and the Catch logs the exception before the document is closed.
            Dim item = db.DatiGenerali.FirstOrDefault(Function(a) a.ID = _idDatiGenerali)

            BuildDatiTecnici(item, ExportDatiGenerali, ExportDettaglioZone, ExportDettaglioRete)

            ' The cost estimate and the specification are written together or not at all.
            If ExportComputo Then
                BuildDatiComputo(item, MoltiplicatorePrezziNetti)
                BuildDatiCapitolato()
            End If

        Catch ex As Exception
            LogProvider.LogException($"{Me.GetType().Name}.{System.Reflection.MethodInfo.GetCurrentMethod().Name}", ex)
        Finally
            _rtfBuilder.CloseAllSections()
            _rtfBuilder.Close()
        End Try
    End Sub

    Private Sub BuildDatiTecnici(item As DatiGenerali, ExportDatiGenerali As Boolean, ExportDettaglioZone As Boolean, ExportDettaglioRete As Boolean)
        If ExportDatiGenerali Then
            WriteHeader(My.Resources.ReportLabels._403)
            BuildDatiGenerali(item)
        End If

        ' This section is opened but not closed here. CloseAllSections in Create's Finally closes
        ' it.
        If ExportDettaglioZone Then
            _rtfBuilder.OpenSection()

            WriteHeader(My.Resources.ReportLabels._404)
            BuildDettagliZone()
        End If

        ' The network section, header included, is skipped when the project has no pipe segments
        ' (Tratti rows).
        If ExportDettaglioRete AndAlso _termostrisceProvider.db.Tratti.Any Then
            _rtfBuilder.OpenSection()
            WriteHeader(My.Resources.ReportLabels._405)
            BuildDettagliPerditeDiCarico(item)

            _rtfBuilder.CloseSection()
        End If

    End Sub
    ''' <summary>
    ''' Writes three summary rows: flow, head and water content. Each row sets two left tabs at 2054
    ''' and 2986, so the label, the bold value and the unit line up in three columns. Supply and
    ''' return tables follow.
    ''' </summary>
    Private Sub BuildDettagliPerditeDiCarico(item As DatiGenerali)

        With _rtfBuilder
            .OpenSection()

            WriteText(My.Resources.ReportLabels._417, 12, True, ERtfColor.RtfBlack, ERtfAlignment.RtfACenter)
            .EndBold()
            .NewLine(True)

            .AddSpaceBefore(200)
            .AddSpaceAfter(60) '3

            'Acqua
            .InsertTab(ERtfTab.Rtftleft, 2054)
            .InsertTab(ERtfTab.Rtftleft, 2986)
            WriteText(My.Resources.ReportLabels._418, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
            .AddTab()
            WriteText(item.PortataPompa.ToString("F0"), 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
            .EndBold()
            .AddTab()
            WriteText("kg/h", 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)

            .NewLine(True)

            .AddSpaceBefore(60)
            .AddSpaceAfter(60) '3

            'Prevalenza
            .InsertTab(ERtfTab.Rtftleft, 2054)
            .InsertTab(ERtfTab.Rtftleft, 2986)
            WriteText(My.Resources.ReportLabels._419, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
            .AddTab()
            ' Head is the sum of the supply and return values, rounded to an integer. For example,
            ' 1500.4 + 1200.3 = 2700.7, which prints as "2701".
            WriteText((item.PrevalenzaPompa_A + item.PrevalenzaPompa_R).ToString("F0"), 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
            .EndBold()
            .AddTab()
            WriteText("daPa", 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
            .NewLine(True)

            .AddSpaceBefore(60)
            .AddSpaceAfter(60) '3

            'Vasi Espansione
            .InsertTab(ERtfTab.Rtftleft, 2054)
            .InsertTab(ERtfTab.Rtftleft, 2986)
            WriteText(My.Resources.ReportLabels._663, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
            .AddTab()
            WriteText(item.ContH2OTot.ToString("F0"), 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
            .EndBold()
            .AddTab()
            WriteText("dm³", 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
            .NewLine(True)

            'ANDATA
            StampaPerditeDiCaricoRete(My.Resources.ReportLabels._420, eTipoRete.eAndata)
            'RITORNO
            StampaPerditeDiCaricoRete(My.Resources.ReportLabels._421, eTipoRete.eRitorno)

            .CloseSection()

        End With

    End Sub


    ''' <summary>
    ''' Rows match when TipoRete equals tipoReteA or tipoReteB. With the default tipoReteB, rows
    ''' whose TipoRete is Undefined also match.
    ''' </summary>
    Private Sub StampaPerditeDiCaricoRete(ByVal header As String, ByVal tipoReteA As eTipoRete, Optional tipoReteB As eTipoRete = eTipoRete.Undefined)


        Try
            Dim db As TermostrisceContext = _termostrisceProvider.db

            If Not db.Tratti.Any Then Exit Sub

            ' Reset on every call, because CreaTabellaTubazioni reads this shared field and must
            ' see only the current network's rows.
            _elencoTubazioni = New List(Of ItemTubazioni)
            ' Rows are sorted by start node, then end node. ToList runs the query before GetDNTubo
            ' is called, so that local method is evaluated in memory for each row and not
            ' translated to SQL.
            Dim lst = db.Tratti.Where(Function(t1) t1.TipoRete = tipoReteA Or t1.TipoRete = tipoReteB) _
                    .Select(Function(t1) New With {.nodoIniziale = t1.NI, .nodoFinale = t1.NF, .totaleLunghezza = t1.Lunghezza, .iDCatalogo = t1.IDArchTubo,
                                                   .totaleDPTubo = t1.DPTubo, .totaleDPBil = t1.DPBil, .totaleDPTermo = t1.DPTermo, .totaleDPValle = t1.DPValle,
                                                   t1.Portata, t1.Velocita, t1.DPAccid}) _
                    .OrderBy(Function(t1) t1.nodoIniziale).ThenBy(Function(t2) t2.nodoFinale) _
                    .ToList
            ' The node label joins the two numbers; start 3 and end 7 give "3-7". DPAccid is
            ' stored as TotaleCurve.
            lst.ForEach(Sub(t) _elencoTubazioni.Add(New ItemTubazioni With {.Nodi = t.nodoIniziale & "-" & t.nodoFinale, .TotaleLunghezza = t.totaleLunghezza,
                .TotaleCurve = t.DPAccid, .DNTubo = GetDNTubo(t.iDCatalogo), .Portata = t.Portata, .Velocita = t.Velocita, .TotaleDPBil = t.totaleDPBil,
                .TotaleDPTermo = t.totaleDPTermo, .TotaleDPTubo = t.totaleDPTubo, .TotaleDPValle = t.totaleDPValle}))

            ' When the network type has no rows, no header or table is written.
            If _elencoTubazioni.Count = 0 Then Exit Sub

            With _rtfBuilder

                .AddSpaceBefore(140)
                .AddSpaceAfter(60) '3
                WriteText(header, 11, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .EndBold()
                .NewLine(True)

                CreaTabellaTubazioni()
                .NewLine(True)
            End With

        Catch ex As Exception
            ' Errors are logged and swallowed, so the return-network table and later sections
            ' still get written.
            LogProvider.LogException($"{Me.GetType().Name}.{System.Reflection.MethodInfo.GetCurrentMethod().Name} ", ex)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the IDTerminale of the first node with this number and network type whose TipoNodo
    ''' is 4. Returns -1 when no node matches or the query throws.
    ''' </summary>
    Private Function GetTerminaleTermostriscia(numeroNodo As Integer, tipoRete As eTipoRete) As Integer

        Dim idNodo As Integer = -1
        Try
            Dim lstNodi As List(Of DatiNodi) = _termostrisceProvider.db.Nodi.Where(Function(t1) t1.NumNodo = numeroNodo And t1.TipoRete = tipoRete And t1.TipoNodo = 4).ToList
            If lstNodi.Any Then
                idNodo = lstNodi.First.IDTerminale
            End If

        Catch ex As Exception
            LogProvider.LogException($"{Me.GetType().Name}.{System.Reflection.MethodInfo.GetCurrentMethod().Name}", ex)
        End Try
        Return idNodo
    End Function


End Class
End Namespace

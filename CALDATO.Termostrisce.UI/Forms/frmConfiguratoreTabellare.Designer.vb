Imports CALDATO.Termostrisce.UI.Modules

Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfiguratoreTabellare
    Inherits ECTemplate.ECMDIChild

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfiguratoreTabellare))
        Me.gbZone = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grdZone = New Valvano.ECGrid.UecDataGridView()
        Me.colZona = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLungh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLarg = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cplAltez = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colVol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTemp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFab = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gbTermos = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.grdTermos = New Valvano.ECGrid.UecDataGridView()
        Me.colModello = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNLinee = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colResaMTrm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colResaTrm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInterasse = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colContH2O = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gbUnitaS = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.grdAerot = New Valvano.ECGrid.UecDataGridView()
        Me.colModArt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPoli = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMateriale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colClasse = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGrandezza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRango = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPotAria = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLivSon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAltezzaPort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLargPort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gbZone.SuspendLayout()
        CType(Me.grdZone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbTermos.SuspendLayout()
        CType(Me.grdTermos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbUnitaS.SuspendLayout()
        CType(Me.grdAerot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbZone
        '
        resources.ApplyResources(Me.gbZone, "gbZone")
        Me.gbZone.Controls.Add(Me.Label1)
        Me.gbZone.Controls.Add(Me.grdZone)
        Me.gbZone.Name = "gbZone"
        Me.gbZone.TabStop = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'grdZone
        '
        resources.ApplyResources(Me.grdZone, "grdZone")
        Me.grdZone.AllowDrag = False
        Me.grdZone.AllowReorder = False
        Me.grdZone.AllowUserToAddRows = False
        Me.grdZone.AllowUserToDeleteRows = False
        Me.grdZone.AutoEdit = False
        Me.grdZone.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdZone.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colZona, Me.colDesc, Me.colLungh, Me.colLarg, Me.colSup, Me.cplAltez, Me.colVol, Me.colTemp, Me.colFab})
        Me.grdZone.GrayOnDisable = True
        Me.grdZone.IniName = ""
        Me.grdZone.IniSection = ""
        Me.grdZone.MultiSelect = False
        Me.grdZone.Name = "grdZone"
        Me.grdZone.PaintOnlySelected = True
        Me.grdZone.RowHeadersVisible = False
        Me.grdZone.RowsHeaderColumn = CType(resources.GetObject("grdZone.RowsHeaderColumn"), System.Collections.Generic.List(Of String))
        Me.grdZone.RowsHeaderColumnImage = CType(resources.GetObject("grdZone.RowsHeaderColumnImage"), System.Collections.Generic.List(Of System.Drawing.Image))
        Me.grdZone.RowsHeaderColumnTip = CType(resources.GetObject("grdZone.RowsHeaderColumnTip"), System.Collections.Generic.List(Of String))
        Me.grdZone.RowsHeaderImageAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.grdZone.RowsHeaderTextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.grdZone.SaveColumnsWidth = False
        Me.grdZone.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'colZona
        '
        Me.colZona.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colZona.DataPropertyName = "pz"
        resources.ApplyResources(Me.colZona, "colZona")
        Me.colZona.Name = "colZona"
        Me.colZona.ReadOnly = True
        '
        'colDesc
        '
        Me.colDesc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colDesc.DataPropertyName = "Descrizione"
        resources.ApplyResources(Me.colDesc, "colDesc")
        Me.colDesc.Name = "colDesc"
        Me.colDesc.ReadOnly = True
        '
        'colLungh
        '
        Me.colLungh.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colLungh.DataPropertyName = "Lunghezza"
        resources.ApplyResources(Me.colLungh, "colLungh")
        Me.colLungh.Name = "colLungh"
        Me.colLungh.ReadOnly = True
        '
        'colLarg
        '
        Me.colLarg.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colLarg.DataPropertyName = "Larghezza"
        resources.ApplyResources(Me.colLarg, "colLarg")
        Me.colLarg.Name = "colLarg"
        Me.colLarg.ReadOnly = True
        '
        'colSup
        '
        Me.colSup.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colSup.DataPropertyName = "SupPianta"
        resources.ApplyResources(Me.colSup, "colSup")
        Me.colSup.Name = "colSup"
        Me.colSup.ReadOnly = True
        '
        'cplAltez
        '
        Me.cplAltez.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.cplAltez.DataPropertyName = "Altezza"
        resources.ApplyResources(Me.cplAltez, "cplAltez")
        Me.cplAltez.Name = "cplAltez"
        Me.cplAltez.ReadOnly = True
        '
        'colVol
        '
        Me.colVol.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colVol.DataPropertyName = "Volume"
        resources.ApplyResources(Me.colVol, "colVol")
        Me.colVol.Name = "colVol"
        Me.colVol.ReadOnly = True
        '
        'colTemp
        '
        Me.colTemp.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colTemp.DataPropertyName = "Temperatura"
        resources.ApplyResources(Me.colTemp, "colTemp")
        Me.colTemp.Name = "colTemp"
        Me.colTemp.ReadOnly = True
        '
        'colFab
        '
        Me.colFab.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colFab.DataPropertyName = "Fabbisogno"
        resources.ApplyResources(Me.colFab, "colFab")
        Me.colFab.Name = "colFab"
        '
        'gbTermos
        '
        resources.ApplyResources(Me.gbTermos, "gbTermos")
        Me.gbTermos.Controls.Add(Me.Label2)
        Me.gbTermos.Controls.Add(Me.grdTermos)
        Me.gbTermos.Name = "gbTermos"
        Me.gbTermos.TabStop = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'grdTermos
        '
        resources.ApplyResources(Me.grdTermos, "grdTermos")
        Me.grdTermos.AllowDrag = False
        Me.grdTermos.AllowReorder = False
        Me.grdTermos.AllowUserToAddRows = False
        Me.grdTermos.AllowUserToDeleteRows = False
        Me.grdTermos.AutoEdit = False
        Me.grdTermos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTermos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colModello, Me.colTipo, Me.colNLinee, Me.colLung, Me.colResaMTrm, Me.colResaTrm, Me.colDp, Me.colPort, Me.colInterasse, Me.colContH2O})
        Me.grdTermos.GrayOnDisable = True
        Me.grdTermos.IniName = ""
        Me.grdTermos.IniSection = ""
        Me.grdTermos.MultiSelect = False
        Me.grdTermos.Name = "grdTermos"
        Me.grdTermos.PaintOnlySelected = True
        Me.grdTermos.RowHeadersVisible = False
        Me.grdTermos.RowsHeaderColumn = CType(resources.GetObject("grdTermos.RowsHeaderColumn"), System.Collections.Generic.List(Of String))
        Me.grdTermos.RowsHeaderColumnImage = CType(resources.GetObject("grdTermos.RowsHeaderColumnImage"), System.Collections.Generic.List(Of System.Drawing.Image))
        Me.grdTermos.RowsHeaderColumnTip = CType(resources.GetObject("grdTermos.RowsHeaderColumnTip"), System.Collections.Generic.List(Of String))
        Me.grdTermos.RowsHeaderImageAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.grdTermos.RowsHeaderTextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.grdTermos.SaveColumnsWidth = False
        Me.grdTermos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'colModello
        '
        Me.colModello.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colModello.DataPropertyName = "Model"
        resources.ApplyResources(Me.colModello, "colModello")
        Me.colModello.Name = "colModello"
        Me.colModello.ReadOnly = True
        '
        'colTipo
        '
        Me.colTipo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colTipo.DataPropertyName = "TipoAndataRitornoStr"
        resources.ApplyResources(Me.colTipo, "colTipo")
        Me.colTipo.Name = "colTipo"
        Me.colTipo.ReadOnly = True
        '
        'colNLinee
        '
        Me.colNLinee.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colNLinee.DataPropertyName = "NLinee"
        resources.ApplyResources(Me.colNLinee, "colNLinee")
        Me.colNLinee.Name = "colNLinee"
        Me.colNLinee.ReadOnly = True
        '
        'colLung
        '
        Me.colLung.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colLung.DataPropertyName = "LunghezzaLineeStr"
        resources.ApplyResources(Me.colLung, "colLung")
        Me.colLung.Name = "colLung"
        Me.colLung.ReadOnly = True
        '
        'colResaMTrm
        '
        Me.colResaMTrm.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colResaMTrm.DataPropertyName = "ResaLinStr"
        resources.ApplyResources(Me.colResaMTrm, "colResaMTrm")
        Me.colResaMTrm.Name = "colResaMTrm"
        Me.colResaMTrm.ReadOnly = True
        '
        'colResaTrm
        '
        Me.colResaTrm.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colResaTrm.DataPropertyName = "ResaTotStr"
        resources.ApplyResources(Me.colResaTrm, "colResaTrm")
        Me.colResaTrm.Name = "colResaTrm"
        Me.colResaTrm.ReadOnly = True
        '
        'colDp
        '
        Me.colDp.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colDp.DataPropertyName = "DpLineaStr"
        resources.ApplyResources(Me.colDp, "colDp")
        Me.colDp.Name = "colDp"
        Me.colDp.ReadOnly = True
        '
        'colPort
        '
        Me.colPort.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colPort.DataPropertyName = "PortataTotStr"
        resources.ApplyResources(Me.colPort, "colPort")
        Me.colPort.Name = "colPort"
        Me.colPort.ReadOnly = True
        '
        'colInterasse
        '
        Me.colInterasse.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colInterasse.DataPropertyName = "InterasseLineeStr"
        resources.ApplyResources(Me.colInterasse, "colInterasse")
        Me.colInterasse.Name = "colInterasse"
        Me.colInterasse.ReadOnly = True
        '
        'colContH2O
        '
        Me.colContH2O.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colContH2O.DataPropertyName = "ContH2OTotStr"
        resources.ApplyResources(Me.colContH2O, "colContH2O")
        Me.colContH2O.Name = "colContH2O"
        Me.colContH2O.ReadOnly = True
        '
        'gbUnitaS
        '
        resources.ApplyResources(Me.gbUnitaS, "gbUnitaS")
        Me.gbUnitaS.Controls.Add(Me.Label3)
        Me.gbUnitaS.Controls.Add(Me.grdAerot)
        Me.gbUnitaS.Name = "gbUnitaS"
        Me.gbUnitaS.TabStop = False
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'grdAerot
        '
        resources.ApplyResources(Me.grdAerot, "grdAerot")
        Me.grdAerot.AllowDrag = False
        Me.grdAerot.AllowReorder = False
        Me.grdAerot.AllowUserToAddRows = False
        Me.grdAerot.AllowUserToDeleteRows = False
        Me.grdAerot.AutoEdit = False
        Me.grdAerot.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAerot.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colModArt, Me.colPoli, Me.colMateriale, Me.colClasse, Me.colGrandezza, Me.colRango, Me.colPotAria, Me.colLivSon, Me.colAltezzaPort, Me.colLargPort})
        Me.grdAerot.GrayOnDisable = True
        Me.grdAerot.IniName = ""
        Me.grdAerot.IniSection = ""
        Me.grdAerot.MultiSelect = False
        Me.grdAerot.Name = "grdAerot"
        Me.grdAerot.PaintOnlySelected = True
        Me.grdAerot.RowHeadersVisible = False
        Me.grdAerot.RowsHeaderColumn = CType(resources.GetObject("grdAerot.RowsHeaderColumn"), System.Collections.Generic.List(Of String))
        Me.grdAerot.RowsHeaderColumnImage = CType(resources.GetObject("grdAerot.RowsHeaderColumnImage"), System.Collections.Generic.List(Of System.Drawing.Image))
        Me.grdAerot.RowsHeaderColumnTip = CType(resources.GetObject("grdAerot.RowsHeaderColumnTip"), System.Collections.Generic.List(Of String))
        Me.grdAerot.RowsHeaderImageAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.grdAerot.RowsHeaderTextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.grdAerot.SaveColumnsWidth = False
        Me.grdAerot.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'colModArt
        '
        Me.colModArt.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colModArt.DataPropertyName = "Model"
        resources.ApplyResources(Me.colModArt, "colModArt")
        Me.colModArt.Name = "colModArt"
        Me.colModArt.ReadOnly = True
        '
        'colPoli
        '
        Me.colPoli.DataPropertyName = "NumeroPoliDescr"
        resources.ApplyResources(Me.colPoli, "colPoli")
        Me.colPoli.Name = "colPoli"
        '
        'colMateriale
        '
        Me.colMateriale.DataPropertyName = "TipoBatteriaDescr"
        resources.ApplyResources(Me.colMateriale, "colMateriale")
        Me.colMateriale.Name = "colMateriale"
        '
        'colClasse
        '
        Me.colClasse.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colClasse.DataPropertyName = "Classe"
        resources.ApplyResources(Me.colClasse, "colClasse")
        Me.colClasse.Name = "colClasse"
        Me.colClasse.ReadOnly = True
        '
        'colGrandezza
        '
        Me.colGrandezza.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colGrandezza.DataPropertyName = "Grandezza"
        resources.ApplyResources(Me.colGrandezza, "colGrandezza")
        Me.colGrandezza.Name = "colGrandezza"
        Me.colGrandezza.ReadOnly = True
        '
        'colRango
        '
        Me.colRango.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colRango.DataPropertyName = "Rango"
        resources.ApplyResources(Me.colRango, "colRango")
        Me.colRango.Name = "colRango"
        Me.colRango.ReadOnly = True
        '
        'colPotAria
        '
        Me.colPotAria.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colPotAria.DataPropertyName = "PortataAria"
        resources.ApplyResources(Me.colPotAria, "colPotAria")
        Me.colPotAria.Name = "colPotAria"
        Me.colPotAria.ReadOnly = True
        '
        'colLivSon
        '
        Me.colLivSon.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colLivSon.DataPropertyName = "LivelloSonoro"
        resources.ApplyResources(Me.colLivSon, "colLivSon")
        Me.colLivSon.Name = "colLivSon"
        Me.colLivSon.ReadOnly = True
        '
        'colAltezzaPort
        '
        Me.colAltezzaPort.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colAltezzaPort.DataPropertyName = "HMaxPorta"
        resources.ApplyResources(Me.colAltezzaPort, "colAltezzaPort")
        Me.colAltezzaPort.Name = "colAltezzaPort"
        Me.colAltezzaPort.ReadOnly = True
        '
        'colLargPort
        '
        Me.colLargPort.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colLargPort.DataPropertyName = "LMaxPorta"
        resources.ApplyResources(Me.colLargPort, "colLargPort")
        Me.colLargPort.Name = "colLargPort"
        Me.colLargPort.ReadOnly = True
        '
        'frmConfiguratoreTabellare
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbUnitaS)
        Me.Controls.Add(Me.gbTermos)
        Me.Controls.Add(Me.gbZone)
        Me.Name = "frmConfiguratoreTabellare"
        Me.gbZone.ResumeLayout(False)
        Me.gbZone.PerformLayout()
        CType(Me.grdZone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbTermos.ResumeLayout(False)
        Me.gbTermos.PerformLayout()
        CType(Me.grdTermos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbUnitaS.ResumeLayout(False)
        Me.gbUnitaS.PerformLayout()
        CType(Me.grdAerot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbZone As System.Windows.Forms.GroupBox
    Friend WithEvents grdZone As Valvano.ECGrid.UecDataGridView
    Friend WithEvents gbTermos As System.Windows.Forms.GroupBox
    Friend WithEvents grdTermos As Valvano.ECGrid.UecDataGridView
    Friend WithEvents gbUnitaS As System.Windows.Forms.GroupBox
    Friend WithEvents grdAerot As Valvano.ECGrid.UecDataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents colZona As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLungh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLarg As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cplAltez As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTemp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFab As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colModello As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNLinee As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colResaMTrm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colResaTrm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPort As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInterasse As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colContH2O As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colModArt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPoli As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMateriale As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colClasse As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGrandezza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRango As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPotAria As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLivSon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAltezzaPort As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLargPort As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace

Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAerotermi
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAerotermi))
        Me.pnlCommands = New EcRibbonStyle.RibbonPanel()
        Me.btnSuc = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnPrec = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.grdAerot = New Valvano.ECGrid.UecDataGridView()
        Me.gbMaterialeTubi = New System.Windows.Forms.GroupBox()
        Me.rbRame = New System.Windows.Forms.RadioButton()
        Me.rbAcciaio = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rb8Poli = New System.Windows.Forms.RadioButton()
        Me.rb6Poli = New System.Windows.Forms.RadioButton()
        Me.colModArt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colClasse = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGrandezza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRango = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPortAria = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLivSon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAltezzaPort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLargPort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlCommands.SuspendLayout()
        CType(Me.grdAerot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbMaterialeTubi.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlCommands
        '
        resources.ApplyResources(Me.pnlCommands, "pnlCommands")
        Me.pnlCommands.BaseColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.pnlCommands.BaseColorOn = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.pnlCommands.Caption = ""
        Me.pnlCommands.Controls.Add(Me.btnSuc)
        Me.pnlCommands.Controls.Add(Me.btnOK)
        Me.pnlCommands.Controls.Add(Me.btnPrec)
        Me.pnlCommands.Controls.Add(Me.btnAnnulla)
        Me.pnlCommands.ExternalEllipsedColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.pnlCommands.InternalEllipsedColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.pnlCommands.LowerBottomColor = System.Drawing.Color.Empty
        Me.pnlCommands.LowerTopColor = System.Drawing.Color.Empty
        Me.pnlCommands.Name = "pnlCommands"
        Me.pnlCommands.Opacity = 255
        Me.pnlCommands.ShowEllipsed = True
        Me.pnlCommands.Speed = 8
        '
        'btnSuc
        '
        resources.ApplyResources(Me.btnSuc, "btnSuc")
        Me.btnSuc.Image = Global.CALDATO.Termostrisce.UI.My.Resources.Resources.arrow_next
        Me.btnSuc.Name = "btnSuc"
        Me.btnSuc.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnPrec
        '
        resources.ApplyResources(Me.btnPrec, "btnPrec")
        Me.btnPrec.Image = Global.CALDATO.Termostrisce.UI.My.Resources.Resources.arrow_prev
        Me.btnPrec.Name = "btnPrec"
        Me.btnPrec.UseVisualStyleBackColor = True
        '
        'btnAnnulla
        '
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'grdAerot
        '
        resources.ApplyResources(Me.grdAerot, "grdAerot")
        Me.grdAerot.AllowDrag = False
        Me.grdAerot.AllowReorder = False
        Me.grdAerot.AllowUserToAddRows = False
        Me.grdAerot.AllowUserToDeleteRows = False
        Me.grdAerot.AllowUserToResizeRows = False
        Me.grdAerot.AutoEdit = False
        Me.grdAerot.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAerot.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colModArt, Me.colClasse, Me.colGrandezza, Me.colRango, Me.colPortAria, Me.colLivSon, Me.colAltezzaPort, Me.colLargPort})
        Me.grdAerot.GrayOnDisable = True
        Me.grdAerot.IniName = ""
        Me.grdAerot.IniSection = ""
        Me.grdAerot.MultiSelect = False
        Me.grdAerot.Name = "grdAerot"
        Me.grdAerot.PaintOnlySelected = True
        Me.grdAerot.ReadOnly = True
        Me.grdAerot.RowHeadersVisible = False
        Me.grdAerot.RowsHeaderColumn = CType(resources.GetObject("grdAerot.RowsHeaderColumn"), System.Collections.Generic.List(Of String))
        Me.grdAerot.RowsHeaderColumnImage = CType(resources.GetObject("grdAerot.RowsHeaderColumnImage"), System.Collections.Generic.List(Of System.Drawing.Image))
        Me.grdAerot.RowsHeaderColumnTip = CType(resources.GetObject("grdAerot.RowsHeaderColumnTip"), System.Collections.Generic.List(Of String))
        Me.grdAerot.RowsHeaderImageAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.grdAerot.RowsHeaderTextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.grdAerot.SaveColumnsWidth = False
        Me.grdAerot.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'gbMaterialeTubi
        '
        resources.ApplyResources(Me.gbMaterialeTubi, "gbMaterialeTubi")
        Me.gbMaterialeTubi.Controls.Add(Me.rbRame)
        Me.gbMaterialeTubi.Controls.Add(Me.rbAcciaio)
        Me.gbMaterialeTubi.Name = "gbMaterialeTubi"
        Me.gbMaterialeTubi.TabStop = False
        '
        'rbRame
        '
        resources.ApplyResources(Me.rbRame, "rbRame")
        Me.rbRame.Name = "rbRame"
        Me.rbRame.TabStop = True
        Me.rbRame.UseVisualStyleBackColor = True
        '
        'rbAcciaio
        '
        resources.ApplyResources(Me.rbAcciaio, "rbAcciaio")
        Me.rbAcciaio.Name = "rbAcciaio"
        Me.rbAcciaio.TabStop = True
        Me.rbAcciaio.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.rb8Poli)
        Me.GroupBox1.Controls.Add(Me.rb6Poli)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'rb8Poli
        '
        resources.ApplyResources(Me.rb8Poli, "rb8Poli")
        Me.rb8Poli.Name = "rb8Poli"
        Me.rb8Poli.TabStop = True
        Me.rb8Poli.UseVisualStyleBackColor = True
        '
        'rb6Poli
        '
        resources.ApplyResources(Me.rb6Poli, "rb6Poli")
        Me.rb6Poli.Name = "rb6Poli"
        Me.rb6Poli.TabStop = True
        Me.rb6Poli.UseVisualStyleBackColor = True
        '
        'colModArt
        '
        Me.colModArt.DataPropertyName = "Model"
        resources.ApplyResources(Me.colModArt, "colModArt")
        Me.colModArt.Name = "colModArt"
        Me.colModArt.ReadOnly = True
        '
        'colClasse
        '
        Me.colClasse.DataPropertyName = "Classe"
        resources.ApplyResources(Me.colClasse, "colClasse")
        Me.colClasse.Name = "colClasse"
        Me.colClasse.ReadOnly = True
        '
        'colGrandezza
        '
        Me.colGrandezza.DataPropertyName = "Grandezza"
        resources.ApplyResources(Me.colGrandezza, "colGrandezza")
        Me.colGrandezza.Name = "colGrandezza"
        Me.colGrandezza.ReadOnly = True
        '
        'colRango
        '
        Me.colRango.DataPropertyName = "Rango"
        resources.ApplyResources(Me.colRango, "colRango")
        Me.colRango.Name = "colRango"
        Me.colRango.ReadOnly = True
        '
        'colPortAria
        '
        Me.colPortAria.DataPropertyName = "PortataAria"
        resources.ApplyResources(Me.colPortAria, "colPortAria")
        Me.colPortAria.Name = "colPortAria"
        Me.colPortAria.ReadOnly = True
        '
        'colLivSon
        '
        Me.colLivSon.DataPropertyName = "LivelloSonoro"
        resources.ApplyResources(Me.colLivSon, "colLivSon")
        Me.colLivSon.Name = "colLivSon"
        Me.colLivSon.ReadOnly = True
        '
        'colAltezzaPort
        '
        Me.colAltezzaPort.DataPropertyName = "HMaxPorta"
        resources.ApplyResources(Me.colAltezzaPort, "colAltezzaPort")
        Me.colAltezzaPort.Name = "colAltezzaPort"
        Me.colAltezzaPort.ReadOnly = True
        '
        'colLargPort
        '
        Me.colLargPort.DataPropertyName = "LMaxPorta"
        resources.ApplyResources(Me.colLargPort, "colLargPort")
        Me.colLargPort.Name = "colLargPort"
        Me.colLargPort.ReadOnly = True
        '
        'FrmAerotermi
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gbMaterialeTubi)
        Me.Controls.Add(Me.grdAerot)
        Me.Controls.Add(Me.pnlCommands)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "FrmAerotermi"
        Me.ShowInTaskbar = False
        Me.pnlCommands.ResumeLayout(False)
        CType(Me.grdAerot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbMaterialeTubi.ResumeLayout(False)
        Me.gbMaterialeTubi.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlCommands As EcRibbonStyle.RibbonPanel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnSuc As System.Windows.Forms.Button
    Friend WithEvents btnPrec As System.Windows.Forms.Button
    Friend WithEvents grdAerot As Valvano.ECGrid.UecDataGridView
    Friend WithEvents gbMaterialeTubi As System.Windows.Forms.GroupBox
    Friend WithEvents rbRame As System.Windows.Forms.RadioButton
    Friend WithEvents rbAcciaio As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rb8Poli As System.Windows.Forms.RadioButton
    Friend WithEvents rb6Poli As System.Windows.Forms.RadioButton
    Friend WithEvents colModArt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colClasse As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGrandezza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRango As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPortAria As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLivSon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAltezzaPort As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLargPort As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace

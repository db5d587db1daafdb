Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucIGAPianiLayerPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucIGAPianiLayerPanel))
        Me.cmbPiani = New AxObriMex.AxEcFloorsCmb()
        Me.lblPiani = New System.Windows.Forms.Label()
        Me.lblLayer = New System.Windows.Forms.Label()
        Me.cmbLayers = New AxObriMex.AxEcLayersCmb()
        CType(Me.cmbPiani, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLayers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbPiani
        '
        resources.ApplyResources(Me.cmbPiani, "cmbPiani")
        Me.cmbPiani.Name = "cmbPiani"
        Me.cmbPiani.OcxState = CType(resources.GetObject("cmbPiani.OcxState"), System.Windows.Forms.AxHost.State)
        '
        'lblPiani
        '
        resources.ApplyResources(Me.lblPiani, "lblPiani")
        Me.lblPiani.Name = "lblPiani"
        '
        'lblLayer
        '
        resources.ApplyResources(Me.lblLayer, "lblLayer")
        Me.lblLayer.Name = "lblLayer"
        '
        'cmbLayers
        '
        resources.ApplyResources(Me.cmbLayers, "cmbLayers")
        Me.cmbLayers.Name = "cmbLayers"
        Me.cmbLayers.OcxState = CType(resources.GetObject("cmbLayers.OcxState"), System.Windows.Forms.AxHost.State)
        '
        'ucIGAPianiLayerPanel
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Controls.Add(Me.cmbLayers)
        Me.Controls.Add(Me.lblLayer)
        Me.Controls.Add(Me.lblPiani)
        Me.Controls.Add(Me.cmbPiani)
        Me.Name = "ucIGAPianiLayerPanel"
        CType(Me.cmbPiani, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLayers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmbPiani As AxObriMex.AxEcFloorsCmb
    Friend WithEvents lblPiani As Label
    Friend WithEvents lblLayer As Label
    Friend WithEvents cmbLayers As AxObriMex.AxEcLayersCmb

End Class
End Namespace

Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucIGALineColorPanel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucIGALineColorPanel))
        Me.lblLinea = New System.Windows.Forms.Label()
        Me.cmbLTypes = New AxObriMex.AxEcLTypesCmb()
        Me.lblColore = New System.Windows.Forms.Label()
        Me.lblDimensioni = New System.Windows.Forms.Label()
        Me.cmbLDims = New AxObriMex.AxEcLDimsCmb()
        Me.cmbLColors = New AxObriMex.AxEcColorsCmb()
        CType(Me.cmbLTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLDims, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLColors, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblLinea
        '
        resources.ApplyResources(Me.lblLinea, "lblLinea")
        Me.lblLinea.Name = "lblLinea"
        '
        'cmbLTypes
        '
        resources.ApplyResources(Me.cmbLTypes, "cmbLTypes")
        Me.cmbLTypes.Name = "cmbLTypes"
        Me.cmbLTypes.OcxState = CType(resources.GetObject("cmbLTypes.OcxState"), System.Windows.Forms.AxHost.State)
        '
        'lblColore
        '
        resources.ApplyResources(Me.lblColore, "lblColore")
        Me.lblColore.Name = "lblColore"
        '
        'lblDimensioni
        '
        resources.ApplyResources(Me.lblDimensioni, "lblDimensioni")
        Me.lblDimensioni.Name = "lblDimensioni"
        '
        'cmbLDims
        '
        resources.ApplyResources(Me.cmbLDims, "cmbLDims")
        Me.cmbLDims.Name = "cmbLDims"
        Me.cmbLDims.OcxState = CType(resources.GetObject("cmbLDims.OcxState"), System.Windows.Forms.AxHost.State)
        '
        'cmbLColors
        '
        resources.ApplyResources(Me.cmbLColors, "cmbLColors")
        Me.cmbLColors.Name = "cmbLColors"
        Me.cmbLColors.OcxState = CType(resources.GetObject("cmbLColors.OcxState"), System.Windows.Forms.AxHost.State)
        '
        'ucIGALineColorPanel
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Controls.Add(Me.cmbLColors)
        Me.Controls.Add(Me.cmbLDims)
        Me.Controls.Add(Me.lblDimensioni)
        Me.Controls.Add(Me.lblColore)
        Me.Controls.Add(Me.cmbLTypes)
        Me.Controls.Add(Me.lblLinea)
        Me.Name = "ucIGALineColorPanel"
        CType(Me.cmbLTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLDims, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLColors, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblLinea As Label
    Friend WithEvents cmbLTypes As AxObriMex.AxEcLTypesCmb
    Friend WithEvents lblColore As Label
    Friend WithEvents lblDimensioni As Label
    Friend WithEvents cmbLDims As AxObriMex.AxEcLDimsCmb
    Friend WithEvents cmbLColors As AxObriMex.AxEcColorsCmb

End Class
End Namespace

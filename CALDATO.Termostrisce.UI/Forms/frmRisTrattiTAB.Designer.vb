Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRisTrattiTAB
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRisTrattiTAB))
    Dim dataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Me.gridTratti = New Valvano.ECGrid.UecDataGridView()
    CType(Me.gridTratti, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'gridTratti
    '
    resources.ApplyResources(Me.gridTratti, "gridTratti")
    Me.gridTratti.AllowDrag = False
    Me.gridTratti.AllowReorder = False
    Me.gridTratti.AllowUserToAddRows = False
    Me.gridTratti.AllowUserToDeleteRows = False
    Me.gridTratti.AllowUserToResizeRows = False
    Me.gridTratti.AutoEdit = True
    dataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    dataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
    dataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    dataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
    dataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
    dataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    dataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.gridTratti.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle1
    Me.gridTratti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.gridTratti.GrayOnDisable = True
    Me.gridTratti.IniName = "GARREREL.ini"
    Me.gridTratti.IniSection = "GridTrattiRis"
    Me.gridTratti.Name = "gridTratti"
    Me.gridTratti.PaintOnlySelected = True
    Me.gridTratti.RowsHeaderColumn = CType(resources.GetObject("gridTratti.RowsHeaderColumn"), System.Collections.Generic.List(Of String))
    Me.gridTratti.RowsHeaderColumnImage = CType(resources.GetObject("gridTratti.RowsHeaderColumnImage"), System.Collections.Generic.List(Of System.Drawing.Image))
    Me.gridTratti.RowsHeaderColumnTip = CType(resources.GetObject("gridTratti.RowsHeaderColumnTip"), System.Collections.Generic.List(Of String))
    Me.gridTratti.RowsHeaderImageAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Me.gridTratti.RowsHeaderTextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Me.gridTratti.SaveColumnsWidth = False
    Me.gridTratti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    '
    'frmRisTrattiTAB
    '
    resources.ApplyResources(Me, "$this")
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CloseButton = False
    Me.CmdBarLinkCode = 501
    Me.Controls.Add(Me.gridTratti)
    Me.Name = "frmRisTrattiTAB"
    Me.ShowButtons = False
    CType(Me.gridTratti, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

  Friend WithEvents gridTratti As Valvano.ECGrid.UecDataGridView
End Class
End Namespace

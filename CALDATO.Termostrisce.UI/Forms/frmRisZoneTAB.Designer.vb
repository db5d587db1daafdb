Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRisZoneTAB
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRisZoneTAB))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.gridZone = New Valvano.ECGrid.UecDataGridView()
        CType(Me.gridZone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridZone
        '
        resources.ApplyResources(Me.gridZone, "gridZone")
        Me.gridZone.AllowDrag = False
        Me.gridZone.AllowReorder = False
        Me.gridZone.AllowUserToAddRows = False
        Me.gridZone.AllowUserToDeleteRows = False
        Me.gridZone.AllowUserToResizeRows = False
        Me.gridZone.AutoEdit = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridZone.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gridZone.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridZone.GrayOnDisable = True
        Me.gridZone.IniName = "Termostrisce.ini"
        Me.gridZone.IniSection = "gridZoneRis"
        Me.gridZone.Name = "gridZone"
        Me.gridZone.PaintOnlySelected = True
        Me.gridZone.RowsHeaderColumn = CType(resources.GetObject("gridZone.RowsHeaderColumn"), System.Collections.Generic.List(Of String))
        Me.gridZone.RowsHeaderColumnImage = CType(resources.GetObject("gridZone.RowsHeaderColumnImage"), System.Collections.Generic.List(Of System.Drawing.Image))
        Me.gridZone.RowsHeaderColumnTip = CType(resources.GetObject("gridZone.RowsHeaderColumnTip"), System.Collections.Generic.List(Of String))
        Me.gridZone.RowsHeaderImageAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.gridZone.RowsHeaderTextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.gridZone.SaveColumnsWidth = False
        Me.gridZone.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'frmRisZoneTAB
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CloseButton = False
        Me.CmdBarLinkCode = 501
        Me.Controls.Add(Me.gridZone)
        Me.Name = "frmRisZoneTAB"
        Me.ShowButtons = False
        CType(Me.gridZone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gridZone As Valvano.ECGrid.UecDataGridView
End Class
End Namespace

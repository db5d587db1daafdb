Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRisStrisceTAB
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRisStrisceTAB))
        Me.gridStrisce = New Valvano.ECGrid.UecDataGridView()
        CType(Me.gridStrisce, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridStrisce
        '
        Me.gridStrisce.AllowDrag = False
        Me.gridStrisce.AllowReorder = False
        Me.gridStrisce.AllowUserToAddRows = False
        Me.gridStrisce.AllowUserToDeleteRows = False
        Me.gridStrisce.AllowUserToResizeRows = False
        Me.gridStrisce.AutoEdit = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridStrisce.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gridStrisce.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        resources.ApplyResources(Me.gridStrisce, "gridStrisce")
        Me.gridStrisce.GrayOnDisable = True
        Me.gridStrisce.IniName = "Termostrisce.ini"
        Me.gridStrisce.IniSection = "GridStrisceRis"
        Me.gridStrisce.Name = "gridStrisce"
        Me.gridStrisce.PaintOnlySelected = True
        Me.gridStrisce.RowsHeaderColumn = CType(resources.GetObject("gridStrisce.RowsHeaderColumn"), System.Collections.Generic.List(Of String))
        Me.gridStrisce.RowsHeaderColumnImage = CType(resources.GetObject("gridStrisce.RowsHeaderColumnImage"), System.Collections.Generic.List(Of System.Drawing.Image))
        Me.gridStrisce.RowsHeaderColumnTip = CType(resources.GetObject("gridStrisce.RowsHeaderColumnTip"), System.Collections.Generic.List(Of String))
        Me.gridStrisce.RowsHeaderImageAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.gridStrisce.RowsHeaderTextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.gridStrisce.SaveColumnsWidth = False
        Me.gridStrisce.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridStrisce.VirtualMode = True
        '
        'frmRisStrisceTAB
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CloseButton = False
        Me.CmdBarLinkCode = CType(501, Long)
        Me.Controls.Add(Me.gridStrisce)
        Me.Name = "frmRisStrisceTAB"
        Me.ShowButtons = False
        CType(Me.gridStrisce, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gridStrisce As Valvano.ECGrid.UecDataGridView

End Class
End Namespace

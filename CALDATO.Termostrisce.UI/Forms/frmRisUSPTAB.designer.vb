Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRisUSPTAB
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRisUSPTAB))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.gridUSP = New Valvano.ECGrid.UecDataGridView()
        CType(Me.gridUSP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridUSP
        '
        resources.ApplyResources(Me.gridUSP, "gridUSP")
        Me.gridUSP.AllowDrag = False
        Me.gridUSP.AllowReorder = False
        Me.gridUSP.AllowUserToAddRows = False
        Me.gridUSP.AllowUserToDeleteRows = False
        Me.gridUSP.AllowUserToResizeRows = False
        Me.gridUSP.AutoEdit = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridUSP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gridUSP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridUSP.GrayOnDisable = True
        Me.gridUSP.IniName = "Termostrisce.ini"
        Me.gridUSP.IniSection = "gridUSPRis"
        Me.gridUSP.Name = "gridUSP"
        Me.gridUSP.PaintOnlySelected = True
        Me.gridUSP.RowsHeaderColumn = CType(resources.GetObject("gridUSP.RowsHeaderColumn"), System.Collections.Generic.List(Of String))
        Me.gridUSP.RowsHeaderColumnImage = CType(resources.GetObject("gridUSP.RowsHeaderColumnImage"), System.Collections.Generic.List(Of System.Drawing.Image))
        Me.gridUSP.RowsHeaderColumnTip = CType(resources.GetObject("gridUSP.RowsHeaderColumnTip"), System.Collections.Generic.List(Of String))
        Me.gridUSP.RowsHeaderImageAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.gridUSP.RowsHeaderTextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.gridUSP.SaveColumnsWidth = False
        Me.gridUSP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'frmRisUSPTAB
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CloseButton = False
        Me.CmdBarLinkCode = 501
        Me.Controls.Add(Me.gridUSP)
        Me.Name = "frmRisUSPTAB"
        Me.ShowButtons = False
        CType(Me.gridUSP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gridUSP As Valvano.ECGrid.UecDataGridView
End Class
End Namespace

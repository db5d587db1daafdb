' Exposes the panel's floor and layer combo controls through read-only properties that return the
' instances themselves, so callers fill and read them directly.
Namespace UserControls
Public Class ucIGAPianiLayerPanel
    Public ReadOnly Property Piani() As AxObriMex.AxEcFloorsCmb
        Get
            Return cmbPiani
        End Get
    End Property

    Public ReadOnly Property Layers() As AxObriMex.AxEcLayersCmb
        Get
            Return cmbLayers
        End Get
    End Property


    Private Sub ucIGA_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
End Namespace

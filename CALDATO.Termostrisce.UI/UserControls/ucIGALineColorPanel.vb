' Exposes the panel's line type, line dimension and color combo controls through read-only
' properties that return the control instances themselves, so callers configure them directly.
Namespace UserControls
Public Class ucIGALineColorPanel

    Public ReadOnly Property LineType() As AxObriMex.AxEcLTypesCmb
        Get
            Return cmbLTypes
        End Get
    End Property

    Public ReadOnly Property Dimensioni() As AxObriMex.AxEcLDimsCmb
        Get
            Return cmbLDims
        End Get
    End Property

    Public ReadOnly Property Colori() As AxObriMex.AxEcColorsCmb
        Get
            Return cmbLColors
        End Get
    End Property

End Class
End Namespace

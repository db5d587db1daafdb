Namespace Forms
Public Class FrmNuovoProgetto

    Dim _frmMdiParent As FrmMdi2014

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' ShowDialog returns this value, letting the caller tell confirmation apart from
        ' cancellation.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        ' Cancel signals that the entered data should not be used.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Sub New(ByVal frm As FrmMdi2014)
        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()
        ' Aggiungere le eventuali istruzioni aggiuntive di inizializzazione dopo la chiamata a InitializeComponent().
        _frmMdiParent = frm
    End Sub

End Class
End Namespace

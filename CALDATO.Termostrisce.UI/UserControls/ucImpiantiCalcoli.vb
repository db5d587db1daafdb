Namespace UserControls
''' <summary>
''' Plant navigator of the calculation tab: the combo of the project's networks with the buttons to
''' go to the first, previous, next and last one. The buttons only raise their events; the main
''' window moves the selection and enables the buttons.
''' </summary>
Public Class ucImpiantiCalcoli
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' The six events forward the inner controls' events, each re-raised with this user control as
    ''' sender and the original EventArgs, so the main window never touches the combo or the buttons
    ''' directly.
    ''' </summary>
    Public Event ImpiantiCalcSelectedIndexChanged As EventHandler
    Public Event ImpiantiCalcDropDownClosed As EventHandler
    Public Event ImpiantiCalcFirstClick As EventHandler
    Public Event ImpiantiCalcPrevClick As EventHandler
    Public Event ImpiantiCalcNextClick As EventHandler
    Public Event ImpiantiCalcLastClick As EventHandler

    ''' <summary>
    ''' WithEvents lets the Handles clauses below attach as soon as the constructor assigns these
    ''' fields; assigning a new control to a field later would move its handlers to that control.
    ''' </summary>
    Friend WithEvents cmbImpiantiTabCalcoli As ComboBox
    Friend WithEvents btnImpiantiFirst_Calc As Button
    Friend WithEvents btnImpiantiPrev_Calc As Button
    Friend WithEvents btnImpiantiNext_Calc As Button
    Friend WithEvents btnImpiantiEnd_Calc As Button

    Public Sub New()
        ' DropDownList allows only picking an existing network; the right anchor stretches the
        ' combo with the control while the buttons keep their place at the left.
        cmbImpiantiTabCalcoli = New ComboBox With {.Name = "cmbImpiantiTabCalcoli", .DropDownStyle = ComboBoxStyle.DropDownList,
                                                   .Location = New Point(3, 3), .Width = 294, .Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right}
        btnImpiantiFirst_Calc = NewNavButton("btnImpiantiFirst_Calc", "|<", 0)
        btnImpiantiPrev_Calc = NewNavButton("btnImpiantiPrev_Calc", "<", 1)
        btnImpiantiNext_Calc = NewNavButton("btnImpiantiNext_Calc", ">", 2)
        btnImpiantiEnd_Calc = NewNavButton("btnImpiantiEnd_Calc", ">|", 3)
        Me.Name = "ucImpiantiCalcoli"
        Me.Size = New Size(300, 56)
        Me.Controls.AddRange(New Control() {cmbImpiantiTabCalcoli, btnImpiantiFirst_Calc, btnImpiantiPrev_Calc, btnImpiantiNext_Calc, btnImpiantiEnd_Calc})
    End Sub

    Private Shared Function NewNavButton(name As String, text As String, position As Integer) As Button
        ' Buttons are 40 px wide on a 44 px pitch: positions 0 to 3 give x = 3, 47, 91 and 135,
        ' all on one row at y = 29 under the combo.
        Return New Button With {.Name = name, .Text = text, .Size = New Size(40, 24), .Location = New Point(3 + position * 44, 29)}
    End Function

    ''' <summary>
    ''' SelectedIndexChanged also fires when code changes the selection, so the main window's own
    ''' moves come back through this event too.
    ''' </summary>
    Private Sub cmbImpiantiTabCalcoli_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbImpiantiTabCalcoli.SelectedIndexChanged
        RaiseEvent ImpiantiCalcSelectedIndexChanged(Me, e)
    End Sub

    ''' <summary>
    ''' DropDownClosed fires whenever the list closes, even when the same item is still chosen.
    ''' </summary>
    Private Sub cmbImpiantiTabCalcoli_DropDownClosed(sender As Object, e As EventArgs) Handles cmbImpiantiTabCalcoli.DropDownClosed
        RaiseEvent ImpiantiCalcDropDownClosed(Me, e)
    End Sub

    Private Sub btnImpiantiFirst_Calc_Click(sender As Object, e As EventArgs) Handles btnImpiantiFirst_Calc.Click
        RaiseEvent ImpiantiCalcFirstClick(Me, e)
    End Sub

    Private Sub btnImpiantiPrev_Calc_Click(sender As Object, e As EventArgs) Handles btnImpiantiPrev_Calc.Click
        RaiseEvent ImpiantiCalcPrevClick(Me, e)
    End Sub

    Private Sub btnImpiantiNext_Calc_Click(sender As Object, e As EventArgs) Handles btnImpiantiNext_Calc.Click
        RaiseEvent ImpiantiCalcNextClick(Me, e)
    End Sub

    Private Sub btnImpiantiEnd_Calc_Click(sender As Object, e As EventArgs) Handles btnImpiantiEnd_Calc.Click
        RaiseEvent ImpiantiCalcLastClick(Me, e)
    End Sub

End Class
End Namespace

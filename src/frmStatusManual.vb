''' <summary>
''' On load, hands cbostatus with "tbstatus" and "idstatus" to modMileRo.EncheCombo; the cancel
''' button just closes the form.
''' </summary>
Public Class frmStatusManual
    Private Sub frmStatusManual_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        modMileRo.EncheCombo(Me.cbostatus, "tbstatus", "idstatus", 0, 1)
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Me.Close()
    End Sub

End Class

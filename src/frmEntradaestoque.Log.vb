' Opens the log lookup form as a modal dialog owned by this form, but only when the code box holds
' a number, passing this form's name in its Tag.
Partial Public Class frmEntradaestoque
    Inherits System.Windows.Forms.Form

    Private Sub BtnLog_Click(sender As Object, e As EventArgs) Handles btnLog.Click
        If IsNumeric(txtCodigo.Text) Then
            frmConsultaLog.Owner = Me
            frmConsultaLog.Tag = Me.Name
            ' ShowDialog blocks this handler until the log form is closed.
            frmConsultaLog.ShowDialog()
        End If
    End Sub

    Private Sub lblcodproduto_Click(sender As Object, e As EventArgs) Handles lblcodproduto.Click

    End Sub

End Class

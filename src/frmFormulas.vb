Public Class frmFormulas

    Protected Overrides Function NovoDados() As Object
        Return New clnFormulas
    End Function

    ''' <summary>The editor builds the formula with the fields of the given use and returns it in txtformula.</summary>
    Private Sub btnEditor_Click(sender As Object, e As EventArgs) Handles btnEditor.Click
        frmEditorDeFormulas.lbluso.Text = Format(Val(txtuso.Text), "00")
        frmEditorDeFormulas.lblidformula.Text = txtCodigo.Text
        frmEditorDeFormulas.txtExpressao.Text = txtformula.Text
        frmEditorDeFormulas.ShowDialog()
    End Sub

End Class

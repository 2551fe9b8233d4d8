''' <summary>
''' Collects a date range for printing product lots and passes it as label text to the frmImp print
''' form, which is shown modally with this form as owner.
''' </summary>
Public Class frmImpLotes
    Private Sub FrmImpLotes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ConfigForm(Me)
        dtInicial.MaxDate = Date.Today.AddYears(10)
        dtFinal.MaxDate = Date.Today.AddYears(10)
        ' The default range covers the last 30 days up to today.
        dtInicial.Text = Date.Today.AddDays(-30)
        dtFinal.Text = Date.Today.ToShortDateString
    End Sub

    Private Sub BtnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Close()
    End Sub

    Private Sub CmdConfirma_Click(sender As Object, e As EventArgs) Handles cmdConfirma.Click
        'imprime lotes
        frmImp.Text = "Lotes de Produtos"
        frmImp.lblCod1.Text = ""
        frmImp.lblCodInicial.Text = dtInicial.Text
        frmImp.lblCodFinal.Text = dtFinal.Text
        ' Owner is set before ShowDialog so the print form opens as this form's modal child.
        frmImp.Owner = Me
        frmImp.ShowDialog()
    End Sub

    Private Sub RbDataVencto_CheckedChanged(sender As Object, e As EventArgs) Handles rbDataVencto.CheckedChanged
        ' Switches the labels between due-date and purchase-date wording.
        If rbDataVencto.Checked = True Then
            Label39.Text = "Dt. Vencto Inicial"
            Label1.Text = "Dt. Vencto Final"
        Else
            Label39.Text = "Dt. Compra Inicial"
            Label1.Text = "Dt. Compra Final"
        End If
    End Sub


End Class

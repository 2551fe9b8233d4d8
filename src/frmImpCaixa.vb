''' <summary>
''' Collects a date range, checks it, and hands it to frmImp, which it shows as a modal child using
''' this form's Tag as the title. Two checkboxes together control whether chkGrafico is shown.
''' </summary>
Public Class frmImpCaixa
    Private Sub frmImpCaixa_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Call ConfigForm(Me)

        dtInicial.MaxDate = DateTime.Today.AddYears(10)
        dtFinal.MaxDate = DateTime.Today.AddYears(10)

        ' The default range runs from thirty days ago to today.
        dtInicial.Text = DateTime.Today.AddDays(-30)
        dtFinal.Text = DateTime.Today.ToShortDateString

    End Sub

    Private Sub cmdConfirma_Click(sender As Object, e As EventArgs) Handles cmdConfirma.Click
        ' Both dates must parse before they are compared; a start later than the end, such as
        ' 10/05 to 01/05, is rejected.
        If IsDate(dtInicial.Text) And IsDate(dtFinal.Text) Then
            If CDate(dtInicial.Text) > CDate(dtFinal.Text) Then
                MsgBox("A data inicial não pode ser maior que a data final!", vbExclamation, Me.Text)
                Exit Sub
            End If
        Else
            MsgBox("Informe datas válidas", vbExclamation, Me.Text)
            Exit Sub
        End If

        frmImp.Text = Tag
        frmImp.Owner = Me

        frmImp.dpDataInicial.Text = dtInicial.Text
        frmImp.dpDataFinal.Text = dtFinal.Text

        If Me.RadioButton2.Checked Then
            ' When RadioButton2 is not checked, lblQtd keeps whatever value frmImp already holds.
            frmImp.lblQtd.Text = "9999"
        End If
        frmImp.ShowDialog()

    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub chkContabil_CheckedChanged(sender As Object, e As EventArgs) Handles chkContabil.CheckedChanged
        ' Both handlers use the same expression, so chkGrafico stays visible while either box is
        ' ticked.
        chkGrafico.Visible = chkContabil.Checked Or chkFormaRec.Checked
    End Sub

    Private Sub chkFormaRec_CheckedChanged(sender As Object, e As EventArgs) Handles chkFormaRec.CheckedChanged
        chkGrafico.Visible = chkContabil.Checked Or chkFormaRec.Checked
    End Sub

End Class

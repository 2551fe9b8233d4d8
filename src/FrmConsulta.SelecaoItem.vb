' Handles grid events for picking a row: double-clicking a cell runs the OK handler, and moving
' the current cell shows the row's code in the labels, taking columns 1 and 3 instead of column 0
' when the form's Tag is TBMUNICIPIO in any letter case.
Partial Public Class FrmConsulta
    Inherits System.Windows.Forms.Form

    Private Sub Dgv1_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Dgv1C.CellContentDoubleClick
        Call cmdOk_Click(sender, e)
    End Sub

    Private Sub Dgv1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles Dgv1C.CellEndEdit

    End Sub

    Private Sub Dgv1_CurrentCellChanged(sender As Object, e As EventArgs) Handles Dgv1C.CurrentCellChanged

        ' When the grid has no current row, or a cell value is Nothing, the exception is swallowed
        ' and the labels keep their previous text.
        Try
            Call mostraItem(Dgv1C.CurrentRow.Index)
        Catch ex As Exception

        End Try

    End Sub



    Private Sub mostraItem(pLinha As Integer)

        lblCodigo.Text = Dgv1C.Rows(pLinha).Cells(0).Value.ToString

        If Me.Tag.ToUpper = "TBMUNICIPIO" Then
            lblCodigo.Text = Dgv1C.Rows(pLinha).Cells(1).Value.ToString
            lblcodigo2.Text = Dgv1C.Rows(pLinha).Cells(3).Value.ToString
        End If

    End Sub

    Private Sub lblTotRegistros_Click(sender As Object, e As EventArgs) Handles lblTotRegistros.Click

    End Sub

End Class

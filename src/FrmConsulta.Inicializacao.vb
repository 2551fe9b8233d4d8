Partial Public Class FrmConsulta
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs at every ShowDialog: the caller has set Tag to the table, so the grid is loaded for it.
    ''' </summary>
    Private Sub FrmConsulta_Load(sender As Object, e As EventArgs) Handles Me.Load
        If cmbParam.Items.Count = 0 Then cmbParam.Items.AddRange(New Object() {"Contenha", "Começa com", "Termina em", "="})
        TxtBusca.Text = ""
        lblCodigo.Text = ""
        lblcodigo2.Text = ""
        CarregaDados()
    End Sub

    Private Sub FrmConsulta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Escape) Then
            e.Handled = True
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The type of the chosen column decides how cmdFiltrar writes the argument (quoted text,
    ''' number or date).
    ''' </summary>
    Private Sub cmbCampo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCampo.SelectedIndexChanged
        Dim tabela As DataTable = TryCast(Dgv1C.DataSource, DataTable)
        If tabela Is Nothing OrElse Not tabela.Columns.Contains(cmbCampo.Text) Then Exit Sub
        tipoCampo = tabela.Columns(cmbCampo.Text).DataType
    End Sub
End Class

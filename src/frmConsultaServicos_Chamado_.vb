' Pages through a grid of service orders (dgvOs) and lets the user edit a client's contact data
' from it. Every paging handler sets the shared page number vNumPagina first and then calls
' AtualizaGridOS. The page size comes from mskRegistrosPorPagina, which is also saved to the
' application settings. Editing contact data needs PodeAlterar permission, opens a modal dialog,
' then re-runs the search and tries to reselect the previously selected row.
Partial Public Class frmConsultaServicos
    Inherits System.Windows.Forms.Form

    Private Sub AtualizarDadosDeContatoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AtualizarDadosDeContatoToolStripMenuItem.Click
        If PodeAlterar("FrmClientes") = False Then
            MsgBox("Você não tem alçada para alteração de dados de clientes!", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        ' The index of the first selected row is kept so it can be restored after the refresh
        ' below; it stays 0 when no row is selected.
        Dim vPosicaoSelecionada As Integer
        vPosicaoSelecionada = 0

        For vNumrow As Integer = 0 To dgvOs.RowCount - 1
            If dgvOs.Rows(vNumrow).Selected = True Then
                vPosicaoSelecionada = vNumrow
                Exit For
            End If
        Next

        With frmClientesDadosContato
            .lblCodCliente.Text = lblcodcliente.Text
            .lblNomeCliente.Text = lblnomecliente.Text
            .lblidOS.Text = lblCodigo.Text
            .Owner = Me
            ' ShowDialog blocks until the dialog closes, so the re-search below only sees edits
            ' that have already been made.
            .ShowDialog()
        End With

        cmdPesquisaSimilar_Click(sender, e)    'Pesquisa novamente as Ordens de serviço ou cortesia 

        ' The row is reselected only when the saved index is below the new row count minus one;
        ' with 10 rows, indices 0 to 8 qualify and index 9 does not.
        If dgvOs.Rows.Count - 1 > vPosicaoSelecionada Then
            dgvOs.CurrentCell = dgvOs.Rows(vPosicaoSelecionada).Cells(0)
            mostraItem(vPosicaoSelecionada)
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        vNumPagina = 1
        AtualizaGridOS()
    End Sub
    Private Sub btnAnterior_Click(sender As Object, e As EventArgs) Handles btnAnterior.Click

        If vNumPagina <= 1 Then
            vNumPagina = 1
            MsgBox("Primeira página!", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        vNumPagina -= 1
        AtualizaGridOS()

    End Sub
    Private Sub TrackBar1_Scroll(sender As Object, e As EventArgs) Handles TrackBar1.Scroll
        ' The trackbar value is used directly as the page number, with no range check here.
        vNumPagina = TrackBar1.Value
        AtualizaGridOS()
    End Sub
    Private Sub btnProximo_Click(sender As Object, e As EventArgs) Handles btnProximo.Click
        ' A page holding fewer rows than the page size is treated as the last; with a size of 20
        ' and 13 rows shown, paging stops.
        If dgvOs.RowCount <> CDbl(mskRegistrosPorPagina.Text) Then
            MsgBox("Última página!", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        vNumPagina += 1
        AtualizaGridOS()

    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        vNumPagina = vUltimaPagina
        AtualizaGridOS()
    End Sub

    Private Sub mskRegistrosPorPagina_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskRegistrosPorPagina.MaskInputRejected

    End Sub

    Private Sub mskRegistrosPorPagina_LostFocus(sender As Object, e As EventArgs) Handles mskRegistrosPorPagina.LostFocus
        ' Non-numeric or non-positive input falls back to 20, so "abc" and "0" both become 20.
        If Not IsNumeric(mskRegistrosPorPagina.Text) Then
            mskRegistrosPorPagina.Text = "20"
        Else
            If CInt(mskRegistrosPorPagina.Text) <= 0 Then
                mskRegistrosPorPagina.Text = "20"
            End If
        End If

        ' The page resets to 1 because the old page number may not exist under the new page size.
        vNumPagina = 1
        AtualizaGridOS()

        Try
            My.Settings.qtdregpgos = CInt(mskRegistrosPorPagina.Text)
            My.Settings.Save()
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message & "Gravando o arquivo de configuração no Windows ", MsgBoxStyle.Critical, Me.Text)
        End Try

    End Sub
    Private Sub chklaboratorio_CheckedChanged(sender As Object, e As EventArgs) Handles chklaboratorio.CheckedChanged
        ' The designer's Checked = True runs this before the form has a Tag, so that first
        ' refresh fails and is not reported.
        Try
            AtualizaGridOS()
        Catch ex As Exception
            If Visible Then MsgBox("Ocorreu o erro: " & ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try

    End Sub

End Class

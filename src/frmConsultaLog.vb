' Shows the audit log for a record open in another form, then the detail rows of a chosen log
' entry. On load, the form's Tag names the calling form. That form's code text box supplies the
' record id, which is passed with the Tag to clnLog.Buscar, and the result fills Dgv1. Clicking a
' Dgv1 row takes its first cell as the log id and loads that entry's rows from clnLogregistro into
' Dgv2.
Imports System.Text
Public Class frmConsultaLog
    Private Sub frmConsultaLog_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.BackColor = vcorFundoFormPesq
        Dim Ds As New DataSet
        Dim Cldados As New clsDados
        Dim sSql As New StringBuilder
        Dim SId As String = ""

        sSql.Append("")

        ' Tag must be set by the caller before the form loads. It is compared in upper case, so
        ' any casing matches, and an unknown value leaves the form open with empty grids.
        Select Case UCase(Tag)
            Case "CAIXAABERTURA"
                SId = frmcaixaabertura.txtCodigo.Text
            Case "CAIXAFECHAMENTO"
                SId = frmcaixafechamento.txtCodigo.Text
            Case "FRMCEP"
                SId = FrmCep.txtCEP.Text
            Case "FRMPRODUTOS"
                SId = frmProdutos.txtCodProduto.Text
            Case "FRMCLIENTES"
                SId = FrmClientes.txtCodCliente.Text
            Case "FRMFORNECEDORES"
                SId = frmFornecedores.txtCodFornecedor.Text
            Case "FRMORDEMSERVICO"
                SId = frmOrdemServico.txtCodigo.Text
            Case "FRMCHAMADOS"
                SId = frmChamados.txtCodigo.Text
            Case "FRMORCAMENTOSERV"
                SId = frmOrcamentoServ.txtCodigo.Text
            Case "FRMCONTASAPAGAR"
                SId = frmContasAPagar.txtCodigo.Text
            Case "FRMSAIDAESTOQUE"
                SId = frmSaidaEstoque.txtCodigo.Text
            Case "FRMCAIXAMOVIMENTO"
                SId = frmcaixamovimento.txtCodigo.Text
            Case "FRMENTRADAESTOQUE"
                SId = frmEntradaestoque.txtCodigo.Text
            Case "FRMEMPRESTIMOS"
                SId = frmEmprestimos.txtCodigo.Text
            Case "FRMPEDIDOS"
                SId = frmPedidos.txtCodigo.Text
            Case "FRMCAIXAFECHAMENTO"
                SId = frmcaixafechamento.txtCodigo.Text
            Case "FRMCAIXAABERTURA"
                SId = frmcaixaabertura.txtCodigo.Text
            Case Else
                Exit Sub
        End Select

        Dim Cllog As New clnLog
        Cursor = Cursors.WaitCursor
        Text = "Pesquisa. Aguarde, carregando dados..."
        ' Refresh repaints the wait caption and cursor before the blocking query runs.
        Refresh()

        ' The text box must hold a whole number, because CInt raises an exception on empty or
        ' non-numeric text. Tag goes to Buscar in its original casing, not upper-cased.
        Ds = Cllog.Buscar(Tag.ToString, "idregistro", CInt(SId))

        ' Dgv2 stays hidden until a log row is picked.
        If Dgv2.Rows.Count > 0 Then
            Dgv2.Visible = False
        End If

        Dgv1.AutoGenerateColumns = True
        Dgv1.DataSource = Ds.Tables(0)
        Cursor = Cursors.Default
        Text = "Consulta Log (auditoria)"

    End Sub

    Private Sub cmdVoltar_Click(sender As Object, e As EventArgs) Handles cmdVoltar.Click
        Me.Close()
    End Sub

    Private Sub Dgv1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Dgv1.CellClick
        ' RowIndex is -1 for the header row, so header clicks are ignored. An empty first cell
        ' means there is no log id to look up.
        If e.RowIndex >= 0 Then

            If Dgv1.Rows.Item(e.RowIndex).Cells(0).Value.ToString = "" Then
            Else

                atualizagriddetalhes(Dgv1.Rows.Item(e.RowIndex).Cells(0).Value.ToString)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A click on cell content also raises CellClick, so one click can run the detail query twice.
    ''' </summary>
    Private Sub Dgv1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Dgv1.CellContentClick
        If e.RowIndex >= 0 Then

            If Dgv1.Rows.Item(e.RowIndex).Cells(0).Value.ToString = "" Then
            Else

                atualizagriddetalhes(Dgv1.Rows.Item(e.RowIndex).Cells(0).Value.ToString)
            End If
        End If
    End Sub

    Private Sub atualizagriddetalhes(ByVal pIdlog As String)
        Dim Ds As New DataSet
        Dim Cldados As New clsDados
        Dim ClnLogregistro As New clnLogregistro

        Cursor = Cursors.WaitCursor
        Text = "Pesquisa. Aguarde, carregando dados..."
        Refresh()

        Ds = ClnLogregistro.Pesquisar("idlog", "=", pIdlog, "")

        Dgv2.AutoGenerateColumns = True
        Dgv2.DataSource = Ds.Tables(0)
        Dgv2.Visible = True
        ' The columns are generated from the query result, so these indexes hide whatever the
        ' first three result columns are. A change in column order changes what gets hidden.
        Dgv2.Columns(0).Visible = False
        Dgv2.Columns(1).Visible = False
        Dgv2.Columns(2).Visible = False

        Cursor = Cursors.Default
        Text = "Consulta Log (auditoria)"

    End Sub

    Private Sub Dgv1_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Dgv1.CellContentDoubleClick
        If e.RowIndex >= 0 Then

            If Dgv1.Rows.Item(e.RowIndex).Cells(0).Value.ToString = "" Then
            Else

                atualizagriddetalhes(Dgv1.Rows.Item(e.RowIndex).Cells(0).Value.ToString)
            End If
        End If
    End Sub
End Class

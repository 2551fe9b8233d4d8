' Drives the kit and variation-grid part of the product form. The product-type combo decides which
' unit-item, kit or grid controls are shown. One button then opens either the kit editor or the
' variation editor as a modal dialog. After the dialog closes, the matching grid is reloaded from
' the database: a loader fetches a DataSet and a display method copies its rows into the
' DataGridView. For grids, the product is saved first if its line or column variation changed.
' Stock and price values taken before the dialog are compared afterwards to write audit log
' entries, and a small structure holds one stock movement line.
Imports System.Data
Imports System.Data.Odbc
Imports Microsoft.Reporting.WinForms
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.Interaction
Imports System.DateTime
Imports MessagingToolkit.QRCode.Codec
Imports System.Windows.Forms
Imports System.Text

Partial Public Class frmProdutos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The tab captions show that index 0 is none, 1 is unit items, 2 is kit and 3 is grid.
    ''' Choosing index 1 is undone by setting the index back to 0, which raises this handler again
    ''' and hides the unit-item controls.
    ''' </summary>
    Private Sub cbotipoproduto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbotipoproduto.SelectedIndexChanged

        If cbotipoproduto.SelectedIndex = 1 Then
            TabPage6.Text = "Itens Unitários"
            ' Unit items need a numeric sale-unit code; without one the selection is rejected
            ' before any database lookup.
            If IsNumeric(lblUndVenda.Text) = False And cbotipoproduto.SelectedIndex = 1 Then
                MsgBox("Informe uma unidade de venda antes de marcar esta opção", MsgBoxStyle.Information, Me.Text)
                cbotipoproduto.SelectedIndex = 0 'troca para nenhum
                Exit Sub
            End If
            If IsNumeric(lblUndVenda.Text) = True Then
                Dim cln As New clnunidades
                cln.codunidade = lblUndVenda.Text
                cln.buscar()
                ' The fractional flag is checked only when exactly one unit record matches; if no
                ' record is found, the selection is kept.
                If cln.numregistros = 1 Then
                    If cln.fracionado = True Then 'unidades que permitem fracionamento não pode controlar itens unitários
                        MsgBox("Não é possível controlar itens unitários para Unidades Fracionáveis " & _
                                vbCr & "Altere a Unidade de Venda do produto para uma unidade que não permita a venda fracionada", MsgBoxStyle.Information, Me.Text)
                        cbotipoproduto.SelectedIndex = 0 'troca para nenhum
                        Exit Sub
                    End If
                End If
            End If
            ' This line is reached only after both unit checks pass, so these controls end up
            ' enabled for index 1.
            btnDetalhes.Enabled = IIf(cbotipoproduto.SelectedIndex = 1, True, False)
            btnGerarItens.Enabled = IIf(cbotipoproduto.SelectedIndex = 1, True, False)
            btnEditarGrade.Enabled = IIf(cbotipoproduto.SelectedIndex = 1, True, False)
            chkDisponiveis.Enabled = IIf(cbotipoproduto.SelectedIndex = 1, True, False)
        ElseIf cbotipoproduto.SelectedIndex = 2 Then
            TabPage6.Text = "Kit Produtos"
            btnMontarKit_Grade.Visible = True
            btnMontarKit_Grade.Text = "Montar Kit"
        ElseIf cbotipoproduto.SelectedIndex = 3 Then
            TabPage6.Text = "Grade de Produtos"
            btnMontarKit_Grade.Visible = True
            btnMontarKit_Grade.Text = "Montar Grade"

        ElseIf cbotipoproduto.SelectedIndex = 0 Then
            TabPage6.Text = "Não se aplica"
        End If
        ' These assignments run for every index, so switching mode hides the previous mode's
        ' controls. For example, index 2 shows only the kit button and kit grid, and it hides
        ' chkPerecivel.
        chkControlarItensUnitarios.Checked = IIf(cbotipoproduto.SelectedIndex = 1, True, False)
        btnDetalhes.Visible = IIf(cbotipoproduto.SelectedIndex = 1, True, False)
        btnGerarItens.Visible = IIf(cbotipoproduto.SelectedIndex = 1, True, False)
        chkDisponiveis.Visible = IIf(cbotipoproduto.SelectedIndex = 1, True, False)
        Dgv1.Visible = IIf(cbotipoproduto.SelectedIndex = 1, True, False)
        btnMontarKit_Grade.Visible = IIf(cbotipoproduto.SelectedIndex = 2 Or cbotipoproduto.SelectedIndex = 3, True, False)
        dgvtbprodutoskit.Visible = IIf(cbotipoproduto.SelectedIndex = 2, True, False)
        Label16.Visible = IIf(cbotipoproduto.SelectedIndex = 3, True, False)
        Label41.Visible = IIf(cbotipoproduto.SelectedIndex = 3, True, False)
        cboidvariacaolinha.Visible = IIf(cbotipoproduto.SelectedIndex = 3, True, False)
        cboidvariacaocoluna.Visible = IIf(cbotipoproduto.SelectedIndex = 3, True, False)
        dgvtbprodutosvariacoes.Visible = IIf(cbotipoproduto.SelectedIndex = 3, True, False)
        chkPerecivel.Visible = IIf(cbotipoproduto.SelectedIndex = 2, False, True)
    End Sub

    ''' <summary>
    ''' The product must already be stored, meaning its code is numeric and not "0", because both
    ''' editors are keyed by that code.
    ''' </summary>
    Private Sub btnMontarKit_Click(sender As Object, e As EventArgs) Handles btnMontarKit_Grade.Click
        '19/09/2019 - criado para montar kit ou grade de produtos
        If IsNumeric(txtCodProduto.Text) = False Or txtCodProduto.Text = "0" Then
            MsgBox("Grave o produto antes de tentar detalhar itens unitários", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        'kit de produtos
        If cbotipoproduto.SelectedIndex = 2 Then
            With frmProdutoskit
                .lblDescricaoProduto.Text = txtDescricao.Text
                .lblcodproduto.Text = txtCodProduto.Text
                .txtCodigo.Text = txtCodProduto.Text
                ' The editor is shown modally with this form as owner, so the code below runs only
                ' after the dialog closes.
                .Owner = Nothing
                .Owner = Me
                .ShowDialog()
            End With
            'atualiza grid de kit de produtos
            carregaGridtbprodutoskit()
            ' Snapshots the GroupBox1 values after the kit grid is reloaded, so the log entry
            ' pairs them with vdadosoriginais.
            vdadosatuais = dadosatuais(GroupBox1)
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, "Acessou kit de produtos", txtCodProduto.Text, vdadosoriginais, vdadosatuais, "tbprodutos")
        ElseIf cbotipoproduto.SelectedIndex = 3 Then
            ' The label texts must hold numeric variation ids for both axes before the grid editor
            ' opens.
            If IsNumeric(lblidvariacaolinha.Text) = False Then
                MsgBox("Selecione a variação da linha da grade do produto", MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If
            If IsNumeric(lblidvariacaocoluna.Text) = False Then
                MsgBox("Selecione a variação da coluna da grade do produto", MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If
            Dim cln As New clnprodutos
            cln.buscaProduto("codproduto", "=", txtCodProduto.Text) 'localiza o produto
            Dim vsalva As Boolean = False
            ' A save is needed when the stored product has no line or column variation yet (id 0),
            ' or when the ids on screen differ from the stored ones. For example, stored 3/5 with
            ' labels showing 3/7 triggers a save.
            If cln.idvariacaolinha = 0 Or cln.idvariacaocoluna = 0 Then
                vsalva = True
            Else
                'a variação da linha ou coluna do produto foi alterada, então deve salvar para assumir essa nova informação
                If CInt(lblidvariacaolinha.Text) <> cln.idvariacaolinha Or CInt(lblidvariacaocoluna.Text) <> cln.idvariacaocoluna Then
                    vsalva = True
                End If
            End If
            If vsalva = True Then
                MsgBox("O produto será gravado para assumir as novas informações", MsgBoxStyle.Information, Me.Text)
                'Atualiza o produto
                Call Me.cmdAlterar_Click(sender, e)
            End If

            ' Stock and prices are captured before the dialog so that changes made inside it can
            ' be detected afterwards. A non-numeric field is reset to "0,00" and its baseline
            ' becomes 0.
            Dim vqtdestoque As Double = 0
            If IsNumeric(mskQtdEstoqueAtual.Text) = True Then
                ' The text-to-Double conversion here is implicit and follows the current culture's
                ' decimal separator.
                vqtdestoque = mskQtdEstoqueAtual.Text
            Else
                mskQtdEstoqueAtual.Text = "0,00"
            End If

            Dim vprecocusto As Double = 0
            If IsNumeric(mskPrecoCusto.Text) = True Then
                vprecocusto = mskPrecoCusto.Text
            Else
                mskPrecoCusto.Text = "0,00"
            End If
            Dim vprecovenda As Double = 0
            If IsNumeric(mskPrecoDeVenda.Text) = True Then
                vprecovenda = mskPrecoDeVenda.Text
            Else
                mskPrecoDeVenda.Text = "0,00"
            End If
            'grade de produtos
            With frmProdutosvariacoes
                ' The editor's captions take the current texts of the variation combos, which name
                ' the grid's two axes.
                .Label16.Text = cboidvariacaolinha.Text
                .Label41.Text = cboidvariacaocoluna.Text
                .lblDescricaoProduto.Text = txtDescricao.Text
                .lblidproduto.Text = txtCodProduto.Text
                .txtCodigo.Text = txtCodProduto.Text
                .Owner = Nothing
                .Owner = Me
                .ShowDialog()
            End With
            'atualiza grid de variações do produto
            carregaGridtbprodutosvariacoes()
            ' The snapshot is taken after the variation grid reloads; ChecaEstoque then refreshes
            ' the stock and price fields compared below.
            vdadosatuais = dadosatuais(GroupBox1)
            'atualiza os campos de preço e estoque do produto
            ChecaEstoque() 'verifica estoque
            'se o estoque foi alterado, então gravar em log
            If vqtdestoque <> mskQtdEstoqueAtual.Text Then
                'grava log somente se o estoque atual for diferente do que tinha no produto
                'e gravado somente se for diferente do que foi digitado no detalhamento
                gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.alterar, "Alterou o estoque via grade de produtos de: " & FormatNumber(vqtdestoque, 4) & "  para: " & mskQtdEstoqueAtual.Text, txtCodProduto.Text, vdadosoriginais, vdadosatuais, "tbprodutos")
            End If
            ' The text field is converted for the comparison, and a log entry is written only on a
            ' change. For example, a cost of 10 before and "12,50" after logs the old value
            ' formatted to two decimals and the new text.
            If vprecocusto <> mskPrecoCusto.Text Then
                gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.alterar, "Alterou o preço de custo via grade de produtos de: " & FormatNumber(vprecocusto, 2) & "  para: " & mskPrecoCusto.Text, txtCodProduto.Text, vdadosoriginais, vdadosatuais, "tbprodutos")
            End If
            If vprecovenda <> mskPrecoDeVenda.Text Then
                gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.alterar, "Alterou o preço de venda via grade de produtos de: " & FormatNumber(vprecovenda, 2) & "  para: " & mskPrecoDeVenda.Text, txtCodProduto.Text, vdadosoriginais, vdadosatuais, "tbprodutos")
            End If
            ' The access entry is written every time the grid editor closes, whether or not
            ' anything changed.
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, "Acessou grade de produtos", txtCodProduto.Text, vdadosoriginais, vdadosatuais, "tbprodutos")
        End If

    End Sub
    ''' <summary>
    ''' Loads the kit rows for the current product code; a non-numeric code searches with a fixed
    ''' code instead. The grid is cleared first so a reload does not duplicate rows.
    ''' </summary>
    Private Sub carregaGridtbprodutoskit()
        Dim ds As New DataSet
        Dim vdados As New clsDados
        Dim vsql As New StringBuilder
        Dim cln As New clnProdutoskit
        If IsNumeric(txtCodProduto.Text) = True Then
            ds = cln.Pesquisar("a.codproduto", " = ", txtCodProduto.Text, "System.Integer")
        Else
            ds = cln.Pesquisar("a.codproduto", " = ", "99999990", "System.Integer")
        End If

        dgvtbprodutoskit.Rows.Clear()
        mostraGridtbprodutoskit(ds)
    End Sub

    ''' <summary>
    ''' Values are added positionally, so their order must match the kit grid's columns: id, code,
    ''' description, quantity and unit value.
    ''' </summary>
    Private Sub mostraGridtbprodutoskit(ByVal pds As DataSet)
        Dim i As Integer
        Dim vvalorunitario As String = "0,00"
        Dim vqtd As String = "0,00"
        For i = 0 To pds.Tables(0).Rows.Count - 1
            ' Both strings are reset for each row, which replaces the "0,00" defaults. A null
            ' quantity or value therefore shows blank rather than carrying over the previous row's
            ' number.
            vvalorunitario = "" : vqtd = ""
            If IsDBNull(pds.Tables(0).Rows(i)("valorunitario")) = False Then
                vvalorunitario = FormatNumber(pds.Tables(0).Rows(i)("valorunitario"), 2)
            End If
            If IsDBNull(pds.Tables(0).Rows(i)("qtd")) = False Then
                vqtd = FormatNumber(pds.Tables(0).Rows(i)("qtd"), 2)
            End If
            Me.dgvtbprodutoskit.Rows.Add(
                pds.Tables(0).Rows(i)("idprodutokit"),
                pds.Tables(0).Rows(i)("codproduto").ToString(),
                pds.Tables(0).Rows(i)("descricao").ToString(),
                vqtd,
                vvalorunitario)
        Next
    End Sub

    ''' <summary>
    ''' Works like the kit loader but queries variations by idproduto through PesquisarGrid,
    ''' clearing the grid before display.
    ''' </summary>
    Private Sub carregaGridtbprodutosvariacoes()
        Dim ds As New DataSet
        Dim vdados As New clsDados
        Dim vsql As New StringBuilder
        Dim cln As New clnProdutosvariacoes
        If IsNumeric(txtCodProduto.Text) = True Then
            ds = cln.PesquisarGrid("idproduto", " = ", txtCodProduto.Text, "System.Integer")
        Else
            ds = cln.PesquisarGrid("idproduto", " = ", "99999990", "System.Integer")
        End If
        dgvtbprodutosvariacoes.Rows.Clear()
        mostragridtbprodutosvariacoes(ds)
    End Sub

    Private Sub mostragridtbprodutosvariacoes(ByVal pds As DataSet)
        Dim i As Integer
        ' Columns 4 and 5 take their headers from the selected line and column variation names.
        Me.dgvtbprodutosvariacoes.Columns(4).HeaderText = cboidvariacaolinha.Text
        Me.dgvtbprodutosvariacoes.Columns(5).HeaderText = cboidvariacaocoluna.Text
        ' The combos stay enabled while Count - 1 is at most 0, so with 0 or 1 rows (1 - 1 = 0)
        ' the variations can still change. With 2 or more rows they are locked.
        cboidvariacaolinha.Enabled = IIf(pds.Tables(0).Rows.Count - 1 <= 0, True, False)
        cboidvariacaocoluna.Enabled = IIf(pds.Tables(0).Rows.Count - 1 <= 0, True, False)
        For i = 0 To pds.Tables(0).Rows.Count - 1
            ' Eleven values are added in column order; ToString turns database nulls into empty
            ' text.
            Me.dgvtbprodutosvariacoes.Rows.Add(
                pds.Tables(0).Rows(i)("idprodutovariacao"),
                pds.Tables(0).Rows(i)("idproduto").ToString(),
                pds.Tables(0).Rows(i)("idvariacaoitemlinha").ToString(),
                pds.Tables(0).Rows(i)("idvariacaoitemcoluna").ToString(),
                pds.Tables(0).Rows(i)("linha").ToString(),
                pds.Tables(0).Rows(i)("coluna").ToString(),
                pds.Tables(0).Rows(i)("codigodebarras").ToString(),
                pds.Tables(0).Rows(i)("referencia").ToString(),
                pds.Tables(0).Rows(i)("estoqueatualitem").ToString(),
                pds.Tables(0).Rows(i)("valorcustoitem").ToString(),
                pds.Tables(0).Rows(i)("valorunitarioitem").ToString())
        Next
    End Sub

    '24/09/2022
    'estrutura para movimentação de estoque do produto ou item unitário, para uso em extrato do produto
    Public Structure Estoque
        ''' <summary>
        ''' Fields of one stock movement entry for a product or unit-item statement; Qtd and Saldo
        ''' are Decimal, while Horario and DataSort are kept as text.
        ''' </summary>
        Dim Acao As String
        Dim Data As Date
        Dim Horario As String
        Dim Usuario As String
        Dim Descricao As String
        Dim Qtd As Decimal
        Dim Operacao As String
        Dim Saldo As Decimal
        Dim DataSort As String
        ''' <summary>
        ''' Returns the action and user separated by a space, which is what a list control shows
        ''' when an entry is added to it.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Acao & " " & Usuario
        End Function
    End Structure
End Class

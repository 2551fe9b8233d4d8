' Drives the point-of-sale screen: it prepares the form on load, clears product, customer and
' payment fields, and refills the item grid from the order whose code is in txtCodigo.
' AtualizaGridProdutos loads the items and the order total into lblValorTotalOperacao, then calls
' CalculaValorTotal and limits the payment-condition list to that total. The payment labels hold
' numbers as text with a decimal comma, and the calculation methods read them back.
' CalculaValorTotal turns condition percentages into amounts, while CalculaPercentual turns typed
' amounts into percentages and saves them to the order. Changing the condition code resets every
' payment field before the new condition is applied.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Npgsql
Imports NpgsqlTypes
Imports System.Text
Imports System.Net.NetworkInformation
Imports System.Threading.Thread
Imports System.Dynamic

Partial Public Class frmPDV
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The operation combo opens on index 1, "2 - Venda". Parameter record 1 supplies the
    ''' zero-stock blocking flags and the credit-sale rule for final consumers. The receipt printer
    ''' comes from user settings when set; otherwise it is read from the same parameter record and
    ''' saved to settings. Any error in that printer block is ignored, so the form still opens.
    ''' </summary>
    Private Sub frmPDV_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        vPodeDarDesconto = True
        ConfigForm(Me)
        dtvProdutos.ForeColor = Color.Black
        txtPesquisaProduto.BackColor = Color.Black
        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.acessar, "", 0, vdadosoriginais, vdadosatuais, "tborcamentos")
        cboOperacao.Items.Clear()
        cboOperacao.Items.Add("1 - Orçamento")
        cboOperacao.Items.Add("2 - Venda")
        cboOperacao.SelectedIndex = 1
        imagemLogo()
        funcaoAtiva("ESPERA")
        Try
            ' If the setting cannot be read, direct printing defaults to on.
            chkImpressora.Checked = My.Settings.impdiretopdv
        Catch ex As Exception
            chkImpressora.Checked = True
        End Try
        Dim xParam As New clnParametros
        xParam.Buscar("idparametro", 1)
        vbloqorcamentoestoquezero = xParam.bloqorcamentoestoquezero
        vbloqvendaestoquezero = xParam.bloqvendaestoquezero
        vpermitirvendaaprazoconsumidor = xParam.permitirvendaaprazoconsumidor
        ' Only users with perfilempresa greater than '0' and no databloqueio are listed as
        ' sellers.
        EncheComboCondicao2(cboVendedor, "tbusuario", "nome", 0, 2, "perfilempresa", ">", "'0'", "databloqueio", "is", "null")
        Me.lblIdVendedor.Text = varCodUsuario
        Try
            ' Falls back to an empty name when the printer object cannot report one.
            DefaultPrinterName = printer.PrinterName
        Catch ex As Exception
            DefaultPrinterName = ""
        End Try
        Try
            If My.Settings.impcupom <> "" Then
                vImpressoraCupom = My.Settings.impcupom
            Else
                Dim xParametro As New clnParametros
                xParametro.Buscar("idparametro", 1)
                If xParametro.NumRegistros = 1 Then
                    If IsDBNull(xParametro.impcupom) = False Then
                        ' Each "@" becomes "\", so "@@srv@cupom" is stored as "\\srv\cupom".
                        ' Saving it means later loads take the settings branch and skip this
                        ' lookup.
                        vImpressoraCupom = Replace(xParametro.impcupom, "@", "\")
                        My.Settings.impcupom = vImpressoraCupom
                        My.Settings.Save()
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' A numeric code or "&lt;AUT&gt;" means an order is on screen, so it is cleared and code entry
    ''' is reopened. Any other text closes the form.
    ''' </summary>
    Private Sub LimparPDV()
        If IsNumeric(Me.txtCodigo.Text) = True Or Me.txtCodigo.Text.Trim = "<AUT>" Then
            'Limpar Form
            LimpaCamposProduto()
            Me.txtCodigo.Text = ""
            Me.txtCodigo.Enabled = True
            LimpaFormSaidaEstoque()
            Me.txtPesquisaProduto.Focus()
            AtualizaGridProdutos()
        Else
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' ConfigButtons(False) also disables cmdPesquisaOperacao, so it is enabled again after that
    ''' call, together with cmdNovo.
    ''' </summary>
    Private Sub LimpaFormSaidaEstoque()
        apagaGB1()
        LimparForm(Me.gbCondicoesPgto)
        LimparForm(Me.GroupBox3)
        LimpaCamposCliente()
        AtualizaGridProdutos()
        ConfigButtons(False)
        cmdNovo.Enabled = True
        cmdPesquisaOperacao.Enabled = True
    End Sub
    ''' <summary>
    ''' The item edit and remove buttons, operation search and payment-condition button are always
    ''' switched together.
    ''' </summary>
    Private Sub ConfigButtons(ByVal Acao As Boolean)
        cmdAlteraProduto.Enabled = Acao
        cmdRemoveProduto.Enabled = Acao
        cmdPesquisaOperacao.Enabled = Acao
        btnCondPgto.Enabled = Acao
    End Sub
    Private Sub LimpaCamposCliente()
        lblCodCliente.Text = ""
    End Sub
    ''' <summary>
    ''' Resets the item entry area to its empty state, including photo, stock label colour and
    ''' product variation.
    ''' </summary>
    Private Sub LimpaCamposProduto()
        lblCodigoProduto.Text = ""
        lblDescricaoProduto.Text = ""
        lblDescricaoDetalhada.Text = ""
        lblEan.Text = ""
        picFoto01.Image = Nothing
        picFoto01.Refresh()
        mskQtdProduto.Text = "0,00"
        mskDescontoProduto.Text = "0,00"
        mskUnitarioProduto.Text = "0,00"
        lblprecocusto.Text = "0,00"
        lblTotalItem.Text = "0,00"
        lblEstoqueAtual.Text = "Qtd.:"
        lblEstoqueAtual.ForeColor = Color.Silver
        lblund.Text = ""
        mskQtdProduto.Enabled = True
        lblidprodutovariacao.Text = ""
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from the items of the order in txtCodigo. It then sets the order total,
    ''' applies the payment percentages and refreshes the allowed payment conditions. Last, it
    ''' selects the final row and shows that item.
    ''' </summary>
    Private Sub AtualizaGridProdutos()
        Dim nDS As New DataSet
        Dim nSQL As New StringBuilder
        Dim nRW As Integer
        ' Starts at 2 and is not reset per row, so a row with null casasdecimais uses the last
        ' non-null value read.
        Dim xCasasDecimais As Integer = 2
        Dim xidprodutovariacao As Integer = 0

        Dim nOrcamentoItens As New clnOrcamentositens

        nDS = nOrcamentoItens.PesquisarGridProdutos(Me.txtCodigo.Text, "", True)

        Me.dtvProdutos.Rows.Clear()
        For nRW = 0 To nDS.Tables(0).Rows.Count - 1
            ' Reset per row so a null variation is stored as 0 and not carried over from the
            ' previous row.
            xidprodutovariacao = 0
            If IsDBNull(nDS.Tables(0).Rows(nRW)("idprodutovariacao")) = False Then
                xidprodutovariacao = nDS.Tables(0).Rows(nRW)("idprodutovariacao")
            End If
            'Se campo casas decimais não estiver nullo
            If IsDBNull(nDS.Tables(0).Rows(nRW)("casasdecimais")) = False Then
                'atualiza variavel de casas decimais deste produto
                xCasasDecimais = nDS.Tables(0).Rows(nRW)("casasdecimais")
            End If
            ' Values are added by position, so their order must match the grid's column order.
            ' Quantity uses the product's decimal places; money columns always use 2.
            Me.dtvProdutos.Rows.Add(nDS.Tables(0).Rows(nRW)("item").ToString,
                                    nDS.Tables(0).Rows(nRW)("descricao").ToString,
                                    FormatNumber(nDS.Tables(0).Rows(nRW)("qtd"), xCasasDecimais),
                                    nDS.Tables(0).Rows(nRW)("und").ToString,
                                     FormatNumber(nDS.Tables(0).Rows(nRW)("desconto").ToString, 2),
                                     FormatNumber(nDS.Tables(0).Rows(nRW)("unitario").ToString, 2),
                                     FormatNumber(nDS.Tables(0).Rows(nRW)("total").ToString, 2),
                                     nDS.Tables(0).Rows(nRW)("codproduto").ToString,
                                     nDS.Tables(0).Rows(nRW)("codigodebarras").ToString,
                                     nDS.Tables(0).Rows(nRW)("descricaoamp").ToString,
                                     nDS.Tables(0).Rows(nRW)("undvenda").ToString,
                                     nDS.Tables(0).Rows(nRW)("foto01").ToString,
                                     FormatNumber(nDS.Tables(0).Rows(nRW)("precocusto").ToString, 2),
                                     nDS.Tables(0).Rows(nRW)("perecivel"),
                                     xidprodutovariacao)
        Next

        ' Without an order code there is nothing to total, so the label shows zero.
        If Me.txtCodigo.Text.Trim <> "" Then
            Me.dtvProdutos.Refresh()
            Me.lblValorTotalOperacao.Text = FormatNumber(nOrcamentoItens.totalOrcamento(txtCodigo.Text), 2)
        Else
            Me.lblValorTotalOperacao.Text = "0,00"
        End If
        ' Recomputes the payable total with the current discount and surcharge percentages on the
        ' new order total.
        CalculaValorTotal()
        nDS = Nothing
        If Me.lblValorTotalOperacao.Text.Trim = "" Then
            Me.lblValorTotalOperacao.Text = "0"
        End If
        ' Lists only conditions whose aplicavela is not '1' and whose valorminimo does not exceed
        ' the current total. A higher total can therefore show more conditions.
        EncheComboCondicao2(Me.cboCodCondicaoPagamento, "tbcondicoespgto", "codcondicoespgto", 0, 1, "aplicavela", "<>", "'1'", "valorminimo", "<=", FormatoDecimalSql(Me.lblValorTotalOperacao.Text))
        ' Only the last index does anything: it is selected and passed to mostraItem. An empty
        ' grid skips the loop, and a failed CurrentCell assignment is ignored.
        For i As Integer = 0 To Me.dtvProdutos.RowCount - 1
            If i = Me.dtvProdutos.RowCount - 1 Then
                Me.dtvProdutos.Rows(i).Selected = True
                Try
                    Me.dtvProdutos.CurrentCell = Me.dtvProdutos.Rows(i).Cells("item")
                Catch ex As Exception

                End Try
                mostraItem(i)
            End If
        Next
    End Sub
    ''' <summary>
    ''' All payment fields are reset first so values from the previous condition never remain. A
    ''' condition is applied only when both codes are numeric; "0" exits before CalculaValorTotal,
    ''' leaving the payable total at "0,00".
    ''' </summary>
    Private Sub lblCodCondicaoPg_TextChanged(sender As Object, e As EventArgs) Handles lblCodCondicaoPg.TextChanged
        Me.lblPercDescontoPg.Text = "0,00"
        Me.lblPercAcrescimoPg.Text = "0,00"
        mskPrazoPgDias.Text = "0"
        lblqtdparcelas.Text = "1"
        Me.lblPrazoMaximoPg.Text = ""
        Me.lblValorTotalPg.Text = "0,00"
        Me.lblPercDescontoPg.Text = "0,00"
        Me.lblPercAcrescimoPg.Text = "0,00"
        mskAcrescimoPg.Text = "0,00"
        mskDescontoPg.Text = "0,00"
        If IsNumeric(Me.lblCodCondicaoPg.Text.Trim) = True And IsNumeric(Me.txtCodigo.Text) = True Then
            If Me.lblCodCondicaoPg.Text.Trim = "0" Then
                Exit Sub
            Else
                Dim oObjeto As New clnCondicoesPgto
                oObjeto.codcondicoespgto = Me.lblCodCondicaoPg.Text
                oObjeto.Buscar("codcondicoespgto", lblCodCondicaoPg.Text)
                If oObjeto.NumRegistros > 0 Then
                    Dim xprazopg As Integer
                    Dim xValorMinimo As Decimal
                    Dim xValorTotal As Decimal

                    Me.cboCodCondicaoPagamento.Text = oObjeto.descricao
                    Me.lblPercDescontoPg.Text = oObjeto.descontopecas
                    Me.lblPercAcrescimoPg.Text = oObjeto.acrescimopecas

                    Me.mskPrazoPgDias.Text = oObjeto.prazomaximo
                    Me.lblqtdparcelas.Text = oObjeto.qtdparcelas
                    If Me.mskPrazoPgDias.Text.Trim = "" Then
                        mskPrazoPgDias.Text = "0"
                    End If
                    ' The due date is today plus the condition's maximum term; a term of 30 gives
                    ' a date 30 days ahead.
                    xprazopg = Me.mskPrazoPgDias.Text

                    Me.lblPrazoMaximoPg.Text = Date.Today.AddDays(xprazopg)
                    xValorMinimo = oObjeto.valorminimo
                    ' The "0" prefix lets an empty label convert to 0; "150,00" becomes "0150,00",
                    ' which is 150.
                    xValorTotal = "0" & Me.lblValorTotalOperacao.Text
                    ' Applies only to positive totals; a total of 80 against a minimum of 100 is
                    ' refused. Clearing lblCodCondicaoPg fires this handler again, which resets
                    ' the fields and stops, since "" is not numeric.
                    If xValorTotal < xValorMinimo And xValorTotal > 0 Then
                        MsgBox("O valor mínimo para esta condição de pagamento é de R$ " & FormatNumber(xValorMinimo, 2), MsgBoxStyle.Information, Me.Text)
                        Me.lblCodCondicaoPg.Text = ""
                        Me.cboCodCondicaoPagamento.Text = ""
                        Exit Sub
                    Else
                        Me.cboCodCondicaoPagamento.SelectedItem = oObjeto.descricao
                    End If
                End If
            End If
            CalculaValorTotal()
        End If
    End Sub
    ''' <summary>
    ''' Applies the percentages to the order total. With a total of 200, 5% discount and 2%
    ''' surcharge, it gets 10 and 4 and a payable total of 194. Amount fields are written only when
    ''' above zero, so a zero percentage leaves the earlier amount text in place.
    ''' </summary>
    Public Sub CalculaValorTotal()
        Dim nValorTotal As Decimal
        Dim nValorDesc As Decimal
        Dim nValorAcres As Decimal
        Dim nPercDesc As Decimal
        Dim nPercAcres As Decimal
        If Me.lblValorTotalOperacao.Text = "" Then
            Me.lblValorTotalOperacao.Text = "0"
        End If
        If Me.lblPercDescontoPg.Text = "" Then
            Me.lblPercDescontoPg.Text = "0"

        End If
        If Me.lblPercAcrescimoPg.Text = "" Then
            Me.lblPercAcrescimoPg.Text = "0"
        End If
        nValorTotal = Me.lblValorTotalOperacao.Text
        nPercDesc = Me.lblPercDescontoPg.Text
        nPercAcres = Me.lblPercAcrescimoPg.Text
        nValorDesc = nValorTotal * (nPercDesc / 100)
        nValorAcres = nValorTotal * (nPercAcres / 100)
        nValorTotal = (nValorTotal + nValorAcres) - nValorDesc
        Me.lblValorTotalPg.Text = FormatNumber(nValorTotal, 2)
        If nValorAcres > 0 Then
            Me.mskAcrescimoPg.Text = FormatNumber(nValorAcres, 2)
        End If
        If nValorDesc > 0 Then
            Me.mskDescontoPg.Text = FormatNumber(nValorDesc, 2)
        End If

    End Sub
    ''' <summary>
    ''' Works the other way from CalculaValorTotal: with a total of 200 and a discount of 10 it
    ''' shows 5% and 190 payable. It then saves surcharge, discount and payable total to the order
    ''' in txtCodigo.
    ''' </summary>
    Public Sub CalculaPercentual()
        Dim nValorTotal As Decimal
        Dim nValorDesc As Decimal
        Dim nValorAcres As Decimal
        Dim nPercDesc As Decimal
        Dim nPercAcres As Decimal
        If Me.lblValorTotalOperacao.Text = "" Then
            Me.lblValorTotalOperacao.Text = "0"
        End If
        If Me.mskDescontoPg.Text.Trim = "" Then
            Me.mskDescontoPg.Text = "0"
        End If
        If Me.mskAcrescimoPg.Text.Trim = "" Then
            Me.mskAcrescimoPg.Text = "0"
        End If
        nValorTotal = Me.lblValorTotalOperacao.Text
        nValorDesc = CDbl(Me.mskDescontoPg.Text)
        nValorAcres = CDbl(Me.mskAcrescimoPg.Text)
        ' A percentage is updated only for a nonzero amount and a nonzero total, which also avoids
        ' dividing by zero.
        If Me.mskDescontoPg.Text.Trim <> "0" And Me.mskDescontoPg.Text <> "0,00" Then
            If nValorDesc > 0 AndAlso nValorTotal <> 0 Then
                nPercDesc = (nValorDesc / nValorTotal) * 100
                Me.lblPercDescontoPg.Text = FormatNumber(nPercDesc, 2)
            End If
        End If
        If Me.mskAcrescimoPg.Text.Trim <> "0" And Me.mskAcrescimoPg.Text <> "0,00" Then
            If nValorAcres > 0 AndAlso nValorTotal <> 0 Then
                nPercAcres = (nValorAcres / nValorTotal) * 100
                Me.lblPercAcrescimoPg.Text = FormatNumber(nPercAcres, 2)
            End If
        End If

        nValorTotal = (nValorTotal + nValorAcres) - nValorDesc
        Me.lblValorTotalPg.Text = FormatNumber(nValorTotal, 2)
        Dim oOrcamentos As New clnOrcamentos
        oOrcamentos.idorcamento = Me.txtCodigo.Text
        oOrcamentos.acrescimo = nValorAcres
        oOrcamentos.desconto = nValorDesc
        oOrcamentos.valortotal = nValorTotal
        oOrcamentos.AtualizaAcrescimoDesconto()
        oOrcamentos = Nothing
    End Sub
    ''' <summary>
    ''' Unlike LimpaCamposProduto, this also clears the unit code and search text and puts focus
    ''' back on the search box. The photo, stock text and variation are left as they are.
    ''' </summary>
    Private Sub LimpaItem()
        lblCodigoProduto.Text = ""
        lblDescricaoProduto.Text = ""
        lblDescricaoDetalhada.Text = ""
        lblEan.Text = ""
        Me.mskUnitarioProduto.Text = "0,00"
        Me.mskQtdProduto.Text = "0,00"
        Me.mskDescontoProduto.Text = "0,00"
        Me.lblTotalItem.Text = "0,00"
        lblCodUnd.Text = ""
        lblund.Text = ""
        lblprecocusto.Text = "0,00"
        txtPesquisaProduto.Text = ""
        txtPesquisaProduto.Focus()
        lblEstoqueAtual.ForeColor = Color.Silver

    End Sub
    ''' <summary>
    ''' Makes the form borderless and clips it to a rounded shape built from four 40×40 corner arcs
    ''' and straight edges. The shape uses the current Width and Height, so a later resize does not
    ''' update it.
    ''' </summary>
    Private Sub arredonda()


        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None 'remove a barra de titulo do form  
        Dim caminho As New Drawing2D.GraphicsPath
        caminho.StartFigure()
        caminho.AddArc(New Rectangle(0, 0, 40, 40), 180, 90)
        caminho.AddLine(40, 0, Me.Width - 40, 0)
        caminho.AddArc(New Rectangle(Me.Width - 40, 0, 40, 40), -90, 90)
        caminho.AddLine(Me.Width, 40, Me.Width, Me.Height - 40)
        caminho.AddArc(New Rectangle(Me.Width - 40, Me.Height - 40, 40, 40), 0, 90)
        caminho.AddLine(Me.Width - 40, Me.Height, 40, Me.Height)
        caminho.AddArc(New Rectangle(0, Me.Height - 40, 40, 40), 90, 90)
        caminho.CloseFigure()
        Me.Region = New Region(caminho)
        Me.BackColor = vCorFundoFormulario
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label8_Click(sender As Object, e As EventArgs) Handles Label8.Click

    End Sub

    ''' <summary>
    ''' Enables or disables the payment discount, surcharge and term fields and the item price and
    ''' discount fields together. The choice is kept in vPodeDarDesconto, which Load sets to True.
    ''' </summary>
    Private Sub PermitirDesconto(ByVal pAcao As Boolean)
        mskDescontoPg.Enabled = pAcao
        mskAcrescimoPg.Enabled = pAcao
        mskPrazoPgDias.Enabled = pAcao
        mskUnitarioProduto.Enabled = pAcao
        mskDescontoProduto.Enabled = pAcao
        vPodeDarDesconto = pAcao
    End Sub

End Class

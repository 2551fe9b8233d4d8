' Saves edits to an existing product. The Alterar button handler runs a fixed sequence: a
' permission check, a check for a blank product code, validation through ExisteCritica, copying
' the form fields into a clnprodutos object, the editar call, and an audit log entry. Most
' optional inputs are copied only when they parse as a number or date, or are non-empty, so a
' blank control leaves that property unassigned. The log pairs vDadosOriginais, which this file
' only reads, with a snapshot of GroupBox1 taken right after saving. atualizaIntensUnitarios
' handles the product type at combo index 1, comparing current stock against the grade records
' stored for the product code.
Option Explicit On
Imports System.Drawing.Printing
Imports System.Data.Odbc

Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports MessagingToolkit
Imports System.Net.Mime.MediaTypeNames


Partial Public Class frmProdutos
    Inherits System.Windows.Forms.Form

    'Tabela de auditoria

    Private Sub cmdAlterar_Click(sender As Object, e As EventArgs) Handles cmdAlterar.Click
        ' Permission is looked up by the form's Name, so the rule applies per form. A denial
        ' returns before any field is read or any data is written.
        If PodeAlterar(Me.Name) = False Then
            MsgBox(vOperador & ". Você não tem permissão para essa operação nesse local", MsgBoxStyle.Exclamation, Me.Text)
            Return
        End If

        ' Trimming first means that both blank and whitespace-only codes stop here, because an
        ' empty string compares equal to Nothing in VB.
        If txtCodProduto.Text.Trim = Nothing Then
            MsgBox("Necessário informar o Código do Produto", MsgBoxStyle.Critical, "Erro")
            txtCodProduto.Text = "99999"
            If txtCodProduto.Enabled = True Then txtCodProduto.Focus()
            Exit Sub
        End If

        ' The object is created before validation. If ExisteCritica reports a problem, the object
        ' is discarded unsaved.
        Dim vObjeto As New clnprodutos()

        If ExisteCritica() Then
            Exit Sub
        End If

        vObjeto.codproduto = CType(txtCodProduto.Text, String)
        vObjeto.descricao = txtDescricao.Text
        vObjeto.descricaoamp = txtDescAmp.Text
        vObjeto.descricaored = txtDescricaoRed.Text
        vObjeto.produtoequivalente = txtProdutoEquivalente.Text
        ' The lookup labels hold codes chosen elsewhere on the form. The IsNumeric guard skips the
        ' assignment when a label is blank, so for example an empty lblCodMarcaModelo leaves
        ' codmarcamodelo unassigned.
        If IsNumeric(lblCodMarcaModelo.Text) = True Then
            vObjeto.codmarcamodelo = lblCodMarcaModelo.Text
        End If
        If IsNumeric(lblUndCompra.Text) = True Then
            vObjeto.undcompra = (lblUndCompra.Text)
        End If
        If IsNumeric(lblUndVenda.Text) = True Then
            vObjeto.undvenda = (lblUndVenda.Text)
        End If
        If IsNumeric(mskFatorConversao.Text) = True Then
            vObjeto.fatorconversao = mskFatorConversao.Text
        End If
        vObjeto.codigodebarras = txtCodigoDeBarras.Text.Trim
        If IsNumeric(mskPesoLiquido.Text) = True Then
            vObjeto.pesoliquido = mskPesoLiquido.Text
        End If
        If IsNumeric(mskPrazoReposicao.Text) = True Then
            vObjeto.prazoreposicao = mskPrazoReposicao.Text
        End If

        ' Masked quantity and price fields are checked only for empty text, not with IsNumeric.
        ' Any non-empty text goes to the property through implicit conversion.
        If mskQtdEstoqueMinimo.Text <> "" Then
            vObjeto.qtdestoqueminimo = mskQtdEstoqueMinimo.Text
        End If
        If mskQtdEstoqueMaximo.Text <> "" Then
            vObjeto.qtdestoquemaximo = mskQtdEstoqueMaximo.Text
        End If
        If mskQtdEstoqueAtual.Text <> "" Then
            vObjeto.qtdestoqueatual = mskQtdEstoqueAtual.Text
        End If
        If mskQtdEstoquePA.Text <> "" Then
            vObjeto.qtdestoquepa = mskQtdEstoquePA.Text
        End If
        ' Only the first character of the combo text is stored as the code, so a selection reading
        ' "P - something" stores "P".
        vObjeto.tipoestoque = Mid(cboTipoEstoque.Text, 1, 1)
        vObjeto.codorigem = Mid(cbocodorigemproduto.Text, 1, 1)
        If mskMargemDeLucro.Text <> "" Then
            vObjeto.margemdelucro = mskMargemDeLucro.Text
        End If
        If mskPrecoDeVenda.Text <> "" Then
            vObjeto.precodevenda = mskPrecoDeVenda.Text
        End If
        If IsDate(mskDataPrecoVenda.Text) = True Then
            vObjeto.dataprecovenda = CDate(mskDataPrecoVenda.Text)
        End If
        vObjeto.localizacaoestoque = txtLocalizacaoEstoque.Text
        If IsNumeric(lblCodGrupoProduto.Text) = True Then
            vObjeto.codgrupoproduto = lblCodGrupoProduto.Text
        End If
        If IsNumeric(lblCodSubGrupo.Text) = True Then
            vObjeto.codsubgrupo = lblCodSubGrupo.Text
        End If
        vObjeto.statusproduto = Mid(cboStatusProduto.Text, 1, 1)
        vObjeto.motivobloqueio = txtMotivoBloqueio.Text.Trim
        If IsDate(mskDataBloqueio.Text) = True Then
            vObjeto.databloqueio = CDate(mskDataBloqueio.Text)
        End If
        If IsNumeric(lblCodDepartamento.Text) = True Then
            vObjeto.coddepartamento = lblCodDepartamento.Text
        End If
        If IsNumeric(lblCodMetodoFormPreco.Text) = True Then
            vObjeto.codmetodoformpreco = lblCodMetodoFormPreco.Text
        End If
        ' prazoreposicaoestoque is filled from the same mask as prazoreposicao, but under a
        ' non-empty test instead of IsNumeric.
        If mskPrazoReposicao.Text <> "" Then
            vObjeto.prazoreposicaoestoque = mskPrazoReposicao.Text
        End If
        If mskPrecoCusto.Text <> "" Then
            vObjeto.precocusto = mskPrecoCusto.Text
        End If

        ' This flag is True only when the second combo entry (index 1) is selected. The same index
        ' is the one atualizaIntensUnitarios acts on.
        vObjeto.controlaritensunitarios = cbotipoproduto.SelectedIndex = 1

        If mskDescontoMaximo.Text <> "" Then
            vObjeto.descontomaximo = mskDescontoMaximo.Text
        End If
        If mskComissaoMaxima.Text <> "" Then
            vObjeto.comissaomaxima = mskComissaoMaxima.Text
        End If
        If mskCustoEmbalagemCompra.Text <> "" Then
            vObjeto.custoembalagemcompra = mskCustoEmbalagemCompra.Text
        End If
        If mskCustoEmbalagemVenda.Text <> "" Then
            vObjeto.custoembalagemvenda = mskCustoEmbalagemVenda.Text
        End If
        vObjeto.sazonalidade = txtSazonalidade.Text
        If IsNumeric(lblCodFabricante.Text) = True Then
            vObjeto.codfabricante = lblCodFabricante.Text
        End If
        vObjeto.statusproduto = Mid(cboStatusProduto.Text, 1, 1)
        vObjeto.tipoestoque = Mid(cboTipoEstoque.Text, 1, 1)
        vObjeto.usaremos = chkUsarEmOS.Checked
        If mskPrecoPromocional.Text <> "" Then
            vObjeto.precopromocional = mskPrecoPromocional.Text
        End If
        If mskmarkup.Text <> "" Then
            vObjeto.markup = mskmarkup.Text
        End If
        If mskLoteEconomico.Text <> "" Then
            vObjeto.loteeconomico = mskLoteEconomico.Text
        End If
        If mskCustoReposicao.Text <> "" Then
            vObjeto.custoreposicao = mskCustoReposicao.Text
        End If
        If mskFrete.Text <> "" Then
            vObjeto.frete = mskFrete.Text
        End If
        If mskGiroMedio.Text <> "" Then
            vObjeto.giromedio = mskGiroMedio.Text
        End If
        If mskPontoPedido.Text <> "" Then
            vObjeto.pontopedido = mskPontoPedido.Text
        End If

        If IsNumeric(lblCodUltimoFornecedor.Text) = True Then
            vObjeto.codultimofornecedor = lblCodUltimoFornecedor.Text
        End If
        If IsNumeric(lblidalmoxarifado.Text) = True Then
            ' The id labels are trimmed before CInt, so surrounding spaces do not affect the
            ' conversion.
            vObjeto.idalmoxarifado = CInt(lblidalmoxarifado.Text.Trim)
        End If
        If IsNumeric(lblidvariacaocoluna.Text) = True Then
            vObjeto.idvariacaocoluna = CInt(lblidvariacaocoluna.Text.Trim)
        End If

        ' With no selection, SelectedIndex is -1 and the guard skips it. In that case tipoproduto
        ' keeps 0, the same value as the first entry.
        vObjeto.tipoproduto = 0

        If cbotipoproduto.SelectedIndex >= 0 Then
            vObjeto.tipoproduto = cbotipoproduto.SelectedIndex
        End If
        If IsNumeric(lblidvariacaolinha.Text) = True Then
            vObjeto.idvariacaolinha = CInt(lblidvariacaolinha.Text.Trim)
        End If

        ' These three tests trim the text first, so masks holding only spaces are skipped.
        If mskvbii.Text.Trim <> "" Then
            vObjeto.basecalcii = mskvbii.Text
        End If
        If mskvdespadu.Text.Trim <> "" Then
            vObjeto.despesasaduaneiras = mskvdespadu.Text
        End If
        If mskviof.Text.Trim <> "" Then
            vObjeto.valorifoii = mskviof.Text
        End If
        vObjeto.infoadicionaistrib = txtinfoadicionaistrib.Text

        vObjeto.tmpfoto01 = txtFoto01.Text.Trim
        vObjeto.tmpfoto02 = txtFoto02.Text.Trim
        vObjeto.tmpfoto03 = txtFoto03.Text.Trim
        vObjeto.tmpfoto04 = txtFoto04.Text.Trim
        vObjeto.tmpfoto05 = txtFoto05.Text.Trim

        ' A trimmed photo path longer than 254 characters is dropped. The user is warned, and both
        ' the textbox and the object's field are cleared, so that photo is saved blank. The
        ' message shows the size limit in kilobytes, e.g. vTamanhoMaximoImagens 524288 displays as
        ' 512 kb.
        If txtFoto01.Text.Trim.Length > 254 Then
            MsgBox("A imagem 01 não será gravada" & Chr(13) & "Verifique se o tamanho da imagem e/ou o tamanho da descrição do caminho da imagem" & Chr(13) & "Tamanho máximo imagem: " & vTamanhoMaximoImagens / 1024 & " kb" & Chr(13) & "Tamanho máximo do caminho da imagem: 255 caracteres", MsgBoxStyle.Exclamation, Me.Text)
            txtFoto01.Text = ""
            vObjeto.tmpfoto01 = ""
        End If
        If txtFoto02.Text.Trim.Length > 254 Then
            MsgBox("A imagem 02 não será gravada" & Chr(13) & "Verifique se o tamanho da imagem e/ou o tamanho da descrição do caminho da imagem" & Chr(13) & "Tamanho máximo imagem: " & vTamanhoMaximoImagens / 1024 & " kb" & Chr(13) & "Tamanho máximo do caminho da imagem: 255 caracteres", MsgBoxStyle.Exclamation, Me.Text)
            txtFoto02.Text = ""
            vObjeto.tmpfoto02 = ""
        End If
        If txtFoto03.Text.Trim.Length > 254 Then
            MsgBox("A imagem 03 não será gravada" & Chr(13) & "Verifique se o tamanho da imagem e/ou o tamanho da descrição do caminho da imagem" & Chr(13) & "Tamanho máximo imagem: " & vTamanhoMaximoImagens / 1024 & " kb" & Chr(13) & "Tamanho máximo do caminho da imagem: 255 caracteres", MsgBoxStyle.Exclamation, Me.Text)
            txtFoto03.Text = ""
            vObjeto.tmpfoto03 = ""
        End If
        If txtFoto04.Text.Trim.Length > 254 Then
            MsgBox("A imagem 04 não será gravada" & Chr(13) & "Verifique se o tamanho da imagem e/ou o tamanho da descrição do caminho da imagem" & Chr(13) & "Tamanho máximo imagem: " & vTamanhoMaximoImagens / 1024 & " kb" & Chr(13) & "Tamanho máximo do caminho da imagem: 255 caracteres", MsgBoxStyle.Exclamation, Me.Text)
            txtFoto04.Text = ""
            vObjeto.tmpfoto04 = ""
        End If
        If txtFoto05.Text.Trim.Length > 254 Then
            MsgBox("A imagem 05 não será gravada" & Chr(13) & "Verifique se o tamanho da imagem e/ou o tamanho da descrição do caminho da imagem" & Chr(13) & "Tamanho máximo imagem: " & vTamanhoMaximoImagens / 1024 & " kb" & Chr(13) & "Tamanho máximo do caminho da imagem: 255 caracteres", MsgBoxStyle.Exclamation, Me.Text)
            txtFoto05.Text = ""
            vObjeto.tmpfoto05 = ""
        End If

        'Toda vez que o cliente selecionar produto Insumo, PERECÍVEL tem que ficar DESCLICADO
        If cbotipoproduto.SelectedIndex = 2 Then
            chkPerecivel.Checked = False
        End If

        vObjeto.codprodfabricante = txtCodProdFabricante.Text
        ' These are the audit fields. Today carries no time part, so only the date of the change
        ' is kept.
        vObjeto.usuarioultimaalteracao = CType(varCodUsuario, String)
        vObjeto.dataultimaalteracao = CDate(Today)
        vObjeto.ncm = txtncm.Text
        vObjeto.infoadicionais = txtinfoadicionais.Text
        vObjeto.perecivel = chkPerecivel.Checked
        vObjeto.naocontrolarestoque = chknaocontrolarestoque.Checked
        vObjeto.desabilitar = chkdesabilitar.Checked

        Try
            ' The after-state snapshot and the log are taken only once editar returns. If editar,
            ' the snapshot or the log throws, the form is cleared and the method exits, so
            ' ChecaEstoque and the success message are skipped.
            vObjeto.editar()

            vDadosAtuais = dadosatuais(Me.GroupBox1)

            ' The log records the change against tbprodutos, keyed by the product code, with the
            ' before and after field data.
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.alterar, "", txtCodProduto.Text, vDadosOriginais, vDadosAtuais, "tbprodutos")

        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message)
            LimparForm(Me.GroupBox1)
            Exit Sub
        End Try

        ' The stock check runs only after a successful save and log.
        ChecaEstoque()
        MsgBox("Produto Alterado com sucesso", MsgBoxStyle.Information, "Sucesso")
        vObjeto = Nothing
        ' After the save, focus returns to the first tab.
        TabControl1.SelectedTab = TabPage1
    End Sub

    ''' <summary>
    ''' Runs only for combo index 1 and a numeric, positive current stock. It loads the grade
    ''' records for the product code and computes how far the record count falls short of the stock
    ''' quantity.
    ''' </summary>
    Private Sub atualizaIntensUnitarios()
        Dim vObjetograde As clnProdutosgrade
        Dim i As Integer
        If cbotipoproduto.SelectedIndex = 1 Then
            If IsNumeric(mskQtdEstoqueAtual.Text) = True Then
                If CInt(mskQtdEstoqueAtual.Text) > 0 Then
                    vObjetograde = New clnProdutosgrade
                    vObjetograde.Buscar("codproduto", txtCodProduto.Text)
                    ' i stays 0 when the records already cover the stock. For example, stock 10
                    ' with 7 records gives i = 3.
                    If vObjetograde.NumRegistros < CInt(mskQtdEstoqueAtual.Text) Then
                        i = CInt(mskQtdEstoqueAtual.Text) - vObjetograde.NumRegistros
                    End If

                    ' The loop counts from 0 through i, which is i + 1 passes. Its body is empty,
                    ' so the method writes no data.
                    For j As Integer = 0 To i
                    Next
                End If
            End If
        End If
    End Sub
End Class

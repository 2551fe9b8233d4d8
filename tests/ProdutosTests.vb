' Fora do build até as telas de produtos entrarem nele: elas chamam telas de outras partes (FrmConsulta,
' frmConsultaLog, frmEncargos, frmPDV, frmSaidaEstoque, frmOrcamentoServ) que ainda não compilam.
#If PRODUTOS Then
Imports System.Globalization
Imports System.Threading

''' <summary>Os produtos: cadastro, grupos, gêneros, variações, lotes, itens unitários, consultas, encargos de serviços e estoque.</summary>
Public Class ProdutosTests
    Implements IDisposable

    Private ReadOnly Sufixo As String = Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
    Private ReadOnly Abertas As New List(Of Form)
    Private CodUnidade, CodGrupo As Integer

    Public Sub New()
        Conectar()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        vAdmin = "3"
        vUsuario = "TESTE"
        vOperador = "Teste"
        Executar("insert into cat.tbunidades (descricao, sigla, fracionado, casasdecimais) values ('UNIDADE " & Sufixo & "', 'U" & Sufixo & "', 0, 2)")
        CodUnidade = Valor("select max(codunidade) from cat.tbunidades")
        Executar("insert into cat.tbgrupoproduto (descricao) values ('GRUPO " & Sufixo & "')")
        CodGrupo = Valor("select max(codgrupoproduto) from cat.tbgrupoproduto")
        For i As Integer = 1 To 3
            Executar("insert ignore into cat.tbmetodoformpreco (codmetodoformpreco, descricao) values (" & i & ", 'MÉTODO " & i & "')")
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Abertas
            f.Dispose()
        Next
    End Sub

    ''' <summary>O controle pNome da tela, como o usuário o alcança.</summary>
    Private Shared Function C(f As Form, pNome As String) As Object
        Return f.Controls.Find(pNome, True)(0)
    End Function

    Private Function Abre(Of T As {Form, New})() As T
        Dim f As New T
        Abertas.Add(f)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' Roda a ação respondendo, na ordem, às caixas que ela abrir: "Yes", "No" ou "OK" clica o botão; outro
    ''' texto é digitado na caixa de entrada antes do OK. Devolve o texto de cada caixa de mensagem mostrada.
    ''' </summary>
    Private Function Respondendo(acao As Action, ParamArray respostas() As String) As List(Of String)
        Dim mensagens As New List(Of String)
        Dim fila As New Queue(Of String)(respostas)
        Dim relogio As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler relogio.Tick,
            Sub()
                For Each caixa As Form In Application.OpenForms.Cast(Of Form).ToArray
                    If Not (caixa.GetType.Name = "MessageBoxForm" Or caixa.GetType Is GetType(Form)) Then Continue For
                    Dim texto = caixa.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    mensagens.Add(If(texto Is Nothing, caixa.Text, CStr(texto.GetValue(caixa))))
                    Dim resposta As String = If(fila.Count > 0, fila.Dequeue, "OK")
                    Dim botoes = caixa.Controls.OfType(Of Button).ToList
                    If Not {"Yes", "No", "OK"}.Contains(resposta) Then
                        caixa.Controls.OfType(Of TextBox).First.Text = resposta
                        resposta = "OK"
                    End If
                    Dim botao = botoes.FirstOrDefault(Function(b) b.Text = resposta)
                    If botao Is Nothing Then botao = botoes.First
                    botao.PerformClick()
                Next
            End Sub
        relogio.Start()
        Try
            acao()
        Finally
            relogio.Stop()
            relogio.Dispose()
        End Try
        Return mensagens
    End Function

    ''' <summary>Um produto gravado com o mínimo, para os testes que partem de um produto existente.</summary>
    Private Function NovoProduto(descricao As String, Optional custo As Decimal = 0, Optional venda As Decimal = 0) As Integer
        Executar("insert into cat.tbprodutos (descricao, undvenda, undcompra, codgrupoproduto, statusproduto, tipoestoque, precocusto, precodevenda, qtdestoqueatual) values ('" &
                 descricao & "', " & CodUnidade & ", " & CodUnidade & ", " & CodGrupo & ", '1', '1', " & FormatoDecimalSql(custo) & ", " & FormatoDecimalSql(venda) & ", 0)")
        Return Valor("select max(codproduto) from cat.tbprodutos")
    End Function

    Private Function AbreProduto(codigo As Integer) As frmProdutos
        Dim f = Abre(Of frmProdutos)()
        C(f, "txtCodProduto").Text = codigo.ToString
        C(f, "txtCodProduto").Focus()
        C(f, "txtDescricao").Focus()
        Application.DoEvents()
        Return f
    End Function

    <Fact>
    Public Sub Produto_novo_e_incluido_com_unidade_grupo_e_precos()
        Dim f = Abre(Of frmProdutos)()
        C(f, "cmdAdd").PerformClick()
        Assert.Equal("<AUT>", C(f, "txtCodProduto").Text)
        C(f, "txtDescricao").Text = "PRODUTO NOVO " & Sufixo
        C(f, "cboUndVenda").Text = "UNIDADE " & Sufixo
        C(f, "cboCodGrupoProduto").Text = "GRUPO " & Sufixo
        C(f, "mskPrecoCusto").Text = "12,50"
        C(f, "mskPrecoDeVenda").Text = "20,00"
        C(f, "mskQtdEstoqueAtual").Text = "7"
        Dim msgs = Respondendo(Sub() C(f, "cmdIncluir").PerformClick(), "OK")
        Assert.Contains("Produto Alterado com sucesso", msgs)
        Dim codigo As Integer = CInt(C(f, "txtCodProduto").Text)
        Assert.Equal("PRODUTO NOVO " & Sufixo, Valor("select descricao from cat.tbprodutos where codproduto = " & codigo))
        Assert.Equal(CodGrupo, CInt(Valor("select codgrupoproduto from cat.tbprodutos where codproduto = " & codigo)))
        Assert.Equal(12.5D, CDec(Valor("select precocusto from cat.tbprodutos where codproduto = " & codigo)))
        Assert.Equal(7D, CDec(Valor("select qtdestoqueatual from cat.tbprodutos where codproduto = " & codigo)))
    End Sub

End Class
#End If

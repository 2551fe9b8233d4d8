Imports System.Globalization
Imports System.Threading

''' <summary>Finance: receivables, payables, cash, vouchers and commissions driven as a user would, against MariaDB.</summary>
Partial Public Class FinancasTests

    ''' <summary>Answers the message boxes a form shows meanwhile (the button starting with pResposta, else the first) and keeps their texts.</summary>
    Private Class Respostas
        Implements IDisposable
        ''' <summary>
        ''' Texts of every message box answered, in the order they were shown. A test can read them
        ''' while the Using block is still open.
        ''' </summary>
        Public ReadOnly Textos As New List(Of String)
        Private ReadOnly Resposta As String
        ''' <summary>
        ''' This is a WinForms timer, so it ticks on the UI thread only while messages are pumped.
        ''' That includes the modal loop of an open message box, which lets it answer a box that is
        ''' blocking the code under test.
        ''' </summary>
        Private WithEvents Relogio As New System.Windows.Forms.Timer With {.Interval = 50}

        Public Sub New(Optional ByVal pResposta As String = "")
            Resposta = pResposta
            Relogio.Start()
        End Sub

        Private Sub Relogio_Tick(sender As Object, e As EventArgs) Handles Relogio.Tick
            ' The open forms are copied to a list first, because clicking a button closes the box
            ' and changes Application.OpenForms while the loop runs.
            For Each Caixa As Form In Application.OpenForms.Cast(Of Form).ToList
                If Caixa.GetType.Name = "MessageBoxForm" AndAlso Caixa.Visible Then
                    ' The text comes from the non-public field msgbox_text. If that field is
                    ' absent, GetField returns Nothing and this line throws.
                    Textos.Add(CStr(Caixa.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Caixa)))
                    Dim Botoes As List(Of Button) = Caixa.Controls.OfType(Of Button).ToList
                    ' The "&" is stripped because it only marks the mnemonic letter in a button
                    ' caption. An empty Resposta never matches, so the first button is used.
                    Dim Botao As Button = Botoes.FirstOrDefault(Function(b) Resposta <> "" AndAlso b.Text.Replace("&", "").StartsWith(Resposta))
                    If Botao Is Nothing Then Botao = Botoes.First
                    Botao.PerformClick()
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' The timer is stopped before it is disposed so no tick can run on a half-released
            ' object.
            Relogio.Stop()
            Relogio.Dispose()
        End Sub
    End Class

    ''' <summary>Runs pAcao once on the form named pNome when it shows (a dialog that a button opens).</summary>
    Private Class QuandoAbrir
        Implements IDisposable
        Private ReadOnly Nome As String
        Private ReadOnly Acao As Action(Of Form)
        Private WithEvents Relogio As New System.Windows.Forms.Timer With {.Interval = 100}

        Public Sub New(ByVal pNome As String, ByVal pAcao As Action(Of Form))
            Nome = pNome
            Acao = pAcao
            Relogio.Start()
        End Sub

        Private Sub Relogio_Tick(sender As Object, e As EventArgs) Handles Relogio.Tick
            Dim Janela As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Name = Nome AndAlso f.Visible)
            If Janela Is Nothing Then Exit Sub
            ' The timer stops before the action runs. This keeps the action to a single call even
            ' if it opens a modal dialog that keeps pumping ticks.
            Relogio.Stop()
            Acao(Janela)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Relogio.Stop()
            Relogio.Dispose()
        End Sub
    End Class

    Public Sub New()
        Conectar()
        ' The pt-BR culture makes amounts format as "350,00", as the cash-flow assertions expect.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        ' These global variables are set to fixed values so every test starts with the same
        ' logged-in user and settings.
        vAdmin = "3"
        varCodUsuario = 1
        vUsuario = "TESTE"
        vOperador = "Teste"
        vcaixaobrigatorio = False
        vGerarCodigo = False
    End Sub

    Private Shared Function Abre(ByVal pForm As Form) As Form
        pForm.Show()
        ' DoEvents lets the form's Load and Shown handlers finish before the test touches its
        ' controls.
        Application.DoEvents()
        Return pForm
    End Function

    ''' <summary>The form's default instance (the one the program's forms reach by the class name).</summary>
    Private Shared Function Padrao(ByVal pNome As String) As Form
        ' My.Forms is reached through reflection on the program's assembly. Reading one of its
        ' properties returns that form's default instance and creates it if it does not exist yet.
        Dim Formularios As Object = GetType(clsDados).Assembly.GetType("MileRo.My.MyProject").GetProperty("Forms", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
        Return CType(Formularios.GetType.GetProperty(pNome).GetValue(Formularios), Form)
    End Function

    ''' <summary>The control named pNome on the form (late bound: the form's fields are Friend).</summary>
    Private Shared Function Campo(ByVal pForm As Form, ByVal pNome As String) As Object
        ' Find searches nested containers too. If no control has that name, indexing the empty
        ' result throws.
        Return pForm.Controls.Find(pNome, True)(0)
    End Function

    Private Shared Sub Clica(ByVal pForm As Form, ByVal pNome As String)
        Dim Botao As Button = Campo(pForm, pNome)
        ' Focus moves to the button first, so the Leave and Validating handlers of the previously
        ' focused control run before the click, as they would for a mouse click.
        Botao.Focus()
        Application.DoEvents()
        Botao.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Types pTexto in the box and leaves it as the user does (focus in, then out to pProximo).</summary>
    Private Shared Sub Digita(ByVal pForm As Form, ByVal pNome As String, ByVal pTexto As String, ByVal pProximo As String)
        Dim Caixa As Control = Campo(pForm, pNome)
        Caixa.Focus()
        Application.DoEvents()
        ' Text is set while the box has focus. Moving focus to pProximo then fires the box's Leave
        ' and validation handlers.
        Caixa.Text = pTexto
        CType(Campo(pForm, pProximo), Control).Focus()
        Application.DoEvents()
    End Sub

    ''' <summary>Chooses the item pTexto of a combo box.</summary>
    Private Shared Sub Escolhe(ByVal pForm As Form, ByVal pNome As String, ByVal pTexto As String)
        Dim Lista As ComboBox = Campo(pForm, pNome)
        ' FindStringExact returns -1 when no item matches, which clears the selection instead of
        ' failing.
        Lista.SelectedIndex = Lista.FindStringExact(pTexto)
        Application.DoEvents()
    End Sub

    Private Shared Function Novo(ByVal pTabela As String, ByVal pCampos As String, ByVal pValores As String, ByVal pChave As String) As Integer
        ' Values are inserted as raw SQL text, so the caller must quote strings and dates itself.
        Executar("insert into cat." & pTabela & " (" & pCampos & ") values (" & pValores & ")")
        ' The new row's key is read back as the column's maximum. This is only right when keys
        ' grow with each insert and nothing else inserts into the table at the same moment.
        Return CInt(Valor("select max(" & pChave & ") from cat." & pTabela))
    End Function

    <Fact>
    Public Sub Repetir_a_conta_vence_no_mesmo_dia_dos_meses_seguintes_ou_no_ultimo_dia_do_mes_mais_curto()
        Dim m As String = Marca()
        ' The original is due 2031-01-31 with parcela 4 and referencia 01/2031, and is already
        ' paid.
        Dim idcc As Integer = Novo("tbcontacorrente", "tipo, idpessoa, historico, valor, vencimento, parcela, referencia, valorpago, datapgamento",
                                   "'R', 0, 'REPETIR " & m & "', 80, '2031-01-31', 4, '01/2031', 80, '2031-01-30'", "idcc")
        Dim tela As Form = Abre(New frmRepetirConta)
        Campo(tela, "lbltipo").Text = "R"
        Campo(tela, "lblIdcc").Text = idcc.ToString
        Campo(tela, "txtmeses").Text = "3"
        ' Any confirmation the form shows is accepted with its first button.
        Using msg As New Respostas
            Clica(tela, "cmdOk")
        End Using
        Dim copias As DataTable = New clsDados().RetornarDataSet("select vencimento, parcela, referencia, valorpago, datapgamento from cat.tbcontacorrente where historico = 'REPETIR " & m & "' and idcc <> " & idcc & " order by vencimento").Tables(0)
        ' Three months from 31 January keep day 31 where it exists and fall back to 28 February
        ' and 30 April.
        Assert.Equal({#2/28/2031#, #3/31/2031#, #4/30/2031#}, copias.Rows.Cast(Of DataRow).Select(Function(r) CDate(r("vencimento"))).ToArray)
        ' Each copy increments the parcela by one and advances the referencia month: 4 becomes 5,
        ' 6 and 7.
        Assert.Equal({"5 02/2031", "6 03/2031", "7 04/2031"}, copias.Rows.Cast(Of DataRow).Select(Function(r) r("parcela") & " " & r("referencia")).ToArray)
        ' The copies are still to be paid.
        Assert.All(copias.Rows.Cast(Of DataRow), Sub(r)
                                                     Assert.Equal(0D, CDec(r("valorpago")))
                                                     Assert.True(IsDBNull(r("datapgamento")))
                                                 End Sub)
    End Sub

    <Fact>
    Public Sub Fluxo_de_caixa_do_ano_previsto_pelos_vencimentos_e_realizado_pelos_pagamentos()
        ' Clearing 2015 makes the totals depend only on the rows inserted next.
        Executar("delete from cat.tbcontacorrente where year(vencimento) = 2015 or year(datapgamento) = 2015")
        Executar("insert into cat.tbcontacorrente (tipo, valor, vencimento, valorpago, datapgamento, somar) values " &
                 "('R', 300, '2015-03-10', 200, '2015-03-12', 1), ('R', 50, '2015-04-10', 0, null, 1), ('P', 120, '2015-05-01', 0, null, 1), ('P', 80, '2015-06-01', 80, '2015-06-02', 1), ('R', 999, '2015-07-01', 0, null, 0)")
        Dim tela As Form = Abre(New frmFluxodeCaixa)
        Escolhe(tela, "cboAno", "2015")
        ' Forecast by due date, counting only rows with somar = 1. Receipts are 300 + 50 = 350 and
        ' payments are 120 + 80 = 200. The 999 row has somar = 0 and is left out.
        Assert.Equal({"350,00", "200,00"}, {Campo(tela, "lblentradas").Text, Campo(tela, "lblsaidas").Text})
        Campo(tela, "rbRealizado").Checked = True
        ' Realized by amount paid: receipts are 200 (the 50 is unpaid) and payments are 80 (the
        ' 120 is unpaid).
        Assert.Equal({"200,00", "80,00"}, {Campo(tela, "lblentradas").Text, Campo(tela, "lblsaidas").Text})
        tela.Close()
    End Sub

    <Fact>
    Public Sub Fluxo_de_caixa_impresso_em_mais_de_uma_pagina_termina_na_ultima_conta()
        Dim m As String = Marca()
        Executar("delete from cat.tbcontacorrente where year(vencimento) = 2016 or year(datapgamento) = 2016")
        ' 120 accounts, each with its own description, give the report more lines than fit on one
        ' landscape page.
        For i As Integer = 1 To 120
            Dim conta As Integer = Novo("tbcodcontabil", "descricao, tipo", "'CONTA " & m & " " & i.ToString("000") & "', 'C'", "codcontabil")
            Executar("insert into cat.tbcontacorrente (tipo, codcontabil, valor, vencimento, valorpago, somar) values ('R', " & conta & ", 10, '2016-03-10', 0, 1)")
        Next
        Dim tela As Form = Abre(New frmFluxodeCaixa)
        Escolhe(tela, "cboAno", "2016")
        Dim Privado As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        ' The report's dataset is set directly through reflection, because the test calls the page
        ' handler without going through the form's print button.
        GetType(frmFluxodeCaixa).GetField("dsPrint", Privado).SetValue(tela, New clnContacorrente().PesquisarFluxoDeCaixaPrevisto("ano", "=", 2016))
        ' The report's page handler drawn as the preview draws it; a runaway report is stopped at 10 pages.
        Dim paginas As Integer = 0
        Using doc As New Drawing.Printing.PrintDocument
            doc.DefaultPageSettings.Landscape = True
            ' PreviewPrintController renders pages in memory, so no printer is needed.
            doc.PrintController = New Drawing.Printing.PreviewPrintController
            AddHandler doc.PrintPage, Sub(s, a) GetType(frmFluxodeCaixa).GetMethod("rptFluxoDeCaixaPrevisto", Privado).Invoke(tela, {s, a})
            ' This handler is added after the report's, so it runs last and can override
            ' HasMorePages once ten pages have been drawn.
            AddHandler doc.PrintPage, Sub(s, a)
                                          paginas += 1
                                          If paginas >= 10 Then a.HasMorePages = False
                                      End Sub
            doc.Print()
        End Using
        tela.Close()
        ' At least two pages proves the report spilled over. At most nine proves it stopped by
        ' itself instead of being cut off by the cap.
        Assert.InRange(paginas, 2, 9)
    End Sub

    <Fact>
    Public Sub Comissoes_de_vendas_nao_detectadas_sao_lancadas_e_as_de_orcamentos_nao()
        Dim m As String = Marca()
        ' The salesperson gets a 5% sales commission.
        Dim vendedor As Integer = Novo("tbusuario", "usuario, nome, comissaovendas, momentocomissaoprod", "'V" & m & "', 'VENDEDOR " & m & "', 5, '1'", "codusuario")
        ' The 200 record is the sale and the 900 record is the quote; they differ only in
        ' tipooperacao (2 for the sale, 1 for the quote).
        Dim venda As Integer = Novo("tborcamentos", "dataorcamento, tipooperacao, codvendedor, valortotal", "current_date, 2, " & vendedor & ", 200", "idorcamento")
        Dim orcamento As Integer = Novo("tborcamentos", "dataorcamento, tipooperacao, codvendedor, valortotal", "current_date, 1, " & vendedor & ", 900", "idorcamento")
        Dim lancar As Form = Abre(New frmLancarComissoes)
        Campo(lancar, "rbVendas").Checked = True
        Escolhe(lancar, "cbocodusuario", "VENDEDOR " & m)
        Using msg As New Respostas
            Clica(lancar, "cmdPesquisar")
            ' The assertion runs inside the Using block, while the answered texts are still being
            ' collected. Exactly one box was shown.
            Assert.Equal({"Procedimento concluído"}, msg.Textos)
        End Using
        lancar.Close()
        ' The sale's 5%, and nothing for the quote.
        Assert.Equal("Venda " & venda & " 10.00", Valor("select concat(historico, ' ', valor) from cat.tbcomissoes where idorcamento = " & venda).ToString)
        ' No commission row exists for the quote, so the query returns Nothing.
        Assert.Null(Valor("select valor from cat.tbcomissoes where idorcamento = " & orcamento))
    End Sub

End Class

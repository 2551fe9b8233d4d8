Imports System.Globalization
Imports System.Threading

''' <summary>
''' While a test drives a form: answers its message boxes (Yes, else OK), keeping their texts, and
''' runs the test's action on each dialog of the names given when it opens.
''' </summary>
Friend Class Janelas
    Implements IDisposable

    ''' <summary>
    ''' Holds the text of each message box answered, in the order the timer found them, so tests can
    ''' check what the form reported.
    ''' </summary>
    Public ReadOnly Textos As New List(Of String)
    ''' <summary>
    ''' Keyed by form Name, so a second call to Quando with the same name replaces the earlier
    ''' action.
    ''' </summary>
    Private ReadOnly Acoes As New Dictionary(Of String, Action(Of Form))
    ''' <summary>
    ''' Remembers the forms already passed to their action, so a dialog still open on later ticks
    ''' gets its action only once.
    ''' </summary>
    Private ReadOnly Tratadas As New HashSet(Of Form)
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so the scan runs only while the test
    ''' pumps messages, such as in Application.DoEvents or a modal dialog's loop.
    ''' </summary>
    Private WithEvents Relogio As New System.Windows.Forms.Timer With {.Interval = 50}

    Public Sub New()
        Relogio.Start()
    End Sub

    Public Sub Quando(ByVal pNome As String, ByVal pAcao As Action(Of Form))
        Acoes(pNome) = pAcao
    End Sub

    Private Sub Relogio_Tick(sender As Object, e As EventArgs) Handles Relogio.Tick
        ' Copies the open forms to a list first, because clicking a button or running an action
        ' can close forms while the loop runs.
        For Each Janela As Form In Application.OpenForms.Cast(Of Form).ToList
            If Not Janela.Visible Then Continue For
            If Janela.GetType.Name = "MessageBoxForm" Then
                ' The text comes from a non-public field read by reflection, so the box must be of
                ' the type name checked just above.
                Textos.Add(CStr(Janela.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Janela)))
                Dim Botoes = Janela.Controls.OfType(Of Button).ToList
                ' Ampersands mark mnemonics in button text, so "&Yes" still matches; when there is
                ' no Yes button, the first button found is clicked.
                Dim Botao As Button = Botoes.FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
                If Botao Is Nothing Then Botao = Botoes.First
                Botao.PerformClick()
            ElseIf Acoes.ContainsKey(Janela.Name) AndAlso Tratadas.Add(Janela) Then
                Dim Acao As Action(Of Form) = Acoes(Janela.Name)
                Dim Alvo As Form = Janela
                ' BeginInvoke posts the action so it runs later on the form's message loop instead
                ' of inside the tick; the locals fix the form and action the lambda captures.
                Janela.BeginInvoke(Sub() Acao(Alvo))
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Relogio.Stop()
        Relogio.Dispose()
    End Sub
End Class

''' <summary>Sales: the point of sale, its closing, Pix, the coupon printer and the quick service quote.</summary>
Partial Public Class VendasTests
    Implements IDisposable

    ''' <summary>
    ''' Six uppercase hex characters from a new GUID, appended to every description so this test's
    ''' rows can be told apart from rows left by other runs.
    ''' </summary>
    Private ReadOnly Sufixo As String = Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
    Private CodVendedor, CodCliente, CodUnidade, CodAVista, Cod3x, CodDinheiro, CodPix As Integer

    Public Sub New()
        Conectar()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        vAdmin = "3"
        vUsuario = "TESTE"
        vOperador = "Teste"
        MileRo.My.MySettings.Default.impdiretopdv = False
        ' The FREE edition keeps 10 sales/quotes: each test starts with none.
        Executar("delete from cat.tborcamentositens")
        Executar("delete from cat.tborcamentos")
        Executar("insert into cat.tbusuario (usuario, nome, perfilempresa, podedesconto) values ('V" & Sufixo & "', 'VENDEDOR " & Sufixo & "', '1', 1)")
        ' Each key is read back as the largest in its table right after the insert, which is this
        ' row's key only while nothing else inserts in between.
        CodVendedor = Valor("select max(codusuario) from cat.tbusuario")
        varCodUsuario = CodVendedor
        Executar("insert into cat.tbclientes (nomerazao, naturezajuridica, cpf, limitecredito) values ('CLIENTE " & Sufixo & "', 'F', '12345678909', 1000)")
        CodCliente = Valor("select max(codcliente) from cat.tbclientes")
        Executar("insert into cat.tbunidades (descricao, sigla, fracionado, casasdecimais) values ('UNIDADE " & Sufixo & "', 'U" & Sufixo & "', 0, 2)")
        CodUnidade = Valor("select max(codunidade) from cat.tbunidades")
        Executar("insert into cat.tbformaefetivapg (descricao) values ('DINHEIRO " & Sufixo & "')")
        CodDinheiro = Valor("select max(idformaefetivapg) from cat.tbformaefetivapg")
        Executar("insert into cat.tbformaefetivapg (descricao, pix) values ('PIX " & Sufixo & "', 1)")
        CodPix = Valor("select max(idformaefetivapg) from cat.tbformaefetivapg")
        Executar("insert into cat.tbcondicoespgto (descricao, prazomaximo, qtdparcelas) values ('A VISTA " & Sufixo & "', 0, 1)")
        CodAVista = Valor("select max(codcondicoespgto) from cat.tbcondicoespgto")
        Executar("insert into cat.tbcondicoespgto (descricao, prazomaximo, qtdparcelas, intervaloparcelas, venctoparcela1) values ('3X " & Sufixo & "', 90, 3, 30, 30)")
        Cod3x = Valor("select max(codcondicoespgto) from cat.tbcondicoespgto")
        ' Links both payment conditions to both payment forms, four rows in all.
        For Each vCondicao In {CodAVista, Cod3x}
            For Each vForma In {CodDinheiro, CodPix}
                Executar("insert into cat.tbformapgtoitens (codcondicoespgto, idformaefetivapg) values (" & vCondicao & ", " & vForma & ")")
            Next
        Next
        ' Points parameter row 1 at this test's client, cash condition and cash form before
        ' carregaparametros runs.
        Executar("update cat.tbparametros set codclienteconsumidor = " & CodCliente & ", codcondicaopgtoavista = " & CodAVista & ", codcodformapgdinheiro = " & CodDinheiro &
                 ", codcodformapgcheque = 0, codcontabilvendaavista = 1, permitiraltcondpgtovendas = 0, bloqvendaestoquezero = 0, bloqorcamentoestoquezero = 0 where idparametro = 1")
        carregaparametros()
        ' Inserts a register for today only when none is open, so repeated runs on one day reuse
        ' the open one.
        If Valor("select count(*) from cat.tbcaixa where dataabertura = curdate() and datafechamento is null") = 0 Then
            Executar("insert into cat.tbcaixa (dataabertura, horarioabertura) values (curdate(), '08:00')")
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Disposes every form still open, including any a test left behind, so the next test
        ' starts without them.
        For Each Janela As Form In Application.OpenForms.Cast(Of Form).ToList
            Janela.Dispose()
        Next
    End Sub

    Private Shared Function C(ByVal pForm As Form, ByVal pNome As String) As Object
        ' Searches child controls recursively and takes the first match; a missing name throws
        ' because the array is empty.
        Return pForm.Controls.Find(pNome, True)(0)
    End Function

    ''' <summary>Leaves a box as the user does: focus in, then out to pProximo.</summary>
    Private Shared Sub Sai(ByVal pCampo As Control, ByVal pProximo As Control)
        ' DoEvents after each Focus lets the focus messages and their handlers run before the next
        ' step.
        pCampo.Focus()
        Application.DoEvents()
        pProximo.Focus()
        Application.DoEvents()
    End Sub

    ''' <summary>The key pTecla released in pCampo, as the user typing it.</summary>
    Private Shared Sub Tecla(ByVal pCampo As Control, ByVal pTecla As Keys)
        ' OnKeyUp is protected, so it is called through reflection on Control, raising the
        ' control's KeyUp handlers without a real key press.
        GetType(Control).GetMethod("OnKeyUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(pCampo, {New KeyEventArgs(pTecla)})
    End Sub

    Private Function NovoProduto(ByVal pPreco As Decimal, ByVal pEstoque As Decimal, Optional ByVal pPerecivel As Boolean = False) As Integer
        ' The perishable flag is written as 1 or 0; every product gets cost 1 and maximum discount
        ' 5.
        Executar("insert into cat.tbprodutos (descricao, descricaored, undvenda, statusproduto, precodevenda, precocusto, qtdestoqueatual, descontomaximo, perecivel) values ('PRODUTO " &
                 Sufixo & "', 'PROD " & Sufixo & "', " & CodUnidade & ", '1', " & FormatoDecimalSql(pPreco) & ", 1, " & FormatoDecimalSql(pEstoque) & ", 5, " & IIf(pPerecivel, 1, 0) & ")")
        Return Valor("select max(codproduto) from cat.tbprodutos")
    End Function

    <Fact>
    Public Sub Impressora_de_cupom_recebe_os_comandos_da_gaveta_do_seu_modelo()
        Executar("insert into cat.tbcomandosgaveta (descricao, comando1, comando2, comando3, comando4, comando5) values ('MODELO " & Sufixo & "', '27', '112', '0', '25', '250')")
        ' Janelas answers any message box raised while the form is driven.
        Using j As New Janelas
            Dim c As New frmImpressoraCupom
            c.Show()
            ' Lets the form finish showing before its fields are set.
            Application.DoEvents()
            c.cboImpCupom.Text = "CUPOM " & Sufixo
            c.cbodescricao.Text = "MODELO " & Sufixo
            ' Leaving the model box as a user would lets any handler tied to that box run before
            ' the button is clicked.
            Sai(c.cbodescricao, c.txtnomecompimpcupom)
            c.Button1.PerformClick()
            ' The last entry in RawPrinterHelper.Sent holds the printer name as Key and the string
            ' sent as Value.
            Assert.Equal("CUPOM " & Sufixo, RawPrinterHelper.Sent.Last.Key)
            Assert.Equal(ChrW(27) & ChrW(112) & ChrW(0) & ChrW(25) & ChrW(250), RawPrinterHelper.Sent.Last.Value)
            c.Close()
        End Using
    End Sub

End Class

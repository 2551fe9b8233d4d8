Imports System.Globalization
Imports System.Reflection
Imports System.Threading

''' <summary>
''' The stock part driven through its screens: entries (with the NF-e import), exit (quotes and
''' sales), write-off notices, label models and barcode labels, purchase quotes, loans, file import.
''' </summary>
Partial Public Class EstoqueTests
    Implements IDisposable

    Private ReadOnly Dlg As New Dialogos
    Private ReadOnly Telas As New List(Of Form)

    Public Sub New()
        Conectar()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        vAdmin = "3"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Telas
            f.Dispose()
        Next
        Dlg.Dispose()
    End Sub

    ''' <summary>
    ''' Answers what the screens open while a test runs: each message box with Resposta (its text kept
    ''' in Textos), any other modal window closed once it has been up for a moment.
    ''' </summary>
    Private Class Dialogos
        Implements IDisposable
        Public ReadOnly Textos As New List(Of String)
        Public Resposta As DialogResult = DialogResult.Yes
        ''' <summary>What the user does in a window of this type when it opens (instead of closing it).</summary>
        Public ReadOnly AoAbrir As New Dictionary(Of String, Action(Of Form))
        Private ReadOnly Vistas As New Dictionary(Of Form, Integer)
        Private WithEvents Relogio As New Windows.Forms.Timer With {.Interval = 50, .Enabled = True}

        Private Sub Relogio_Tick(sender As Object, e As EventArgs) Handles Relogio.Tick
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                If Not f.Modal Then Continue For
                If f.GetType.Name = "MessageBoxForm" Then
                    Textos.Add(CStr(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                    f.DialogResult = Resposta
                Else
                    Vistas(f) = If(Vistas.ContainsKey(f), Vistas(f), 0) + 1
                    ' Posted, so that the timer is free to answer the message boxes the action opens.
                    If AoAbrir.ContainsKey(f.Name) And Vistas(f) = 2 Then f.BeginInvoke(AoAbrir(f.Name), f)
                    If Vistas(f) > 40 And Not AoAbrir.ContainsKey(f.Name) Then f.Close()
                End If
            Next
        End Sub

        Public Function Contem(ByVal pTrecho As String) As Boolean
            Return Textos.Any(Function(t) t.Contains(pTrecho))
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Relogio.Dispose()
        End Sub
    End Class

    Private Function Abre(Of T As {Form, New})(Optional ByVal pTag As String = "") As T
        Dim f As New T
        f.Tag = pTag
        Telas.Add(f)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Private Shared Function C(Of T As Control)(ByVal f As Form, ByVal pNome As String) As T
        Return CType(f.Controls.Find(pNome, True)(0), T)
    End Function

    ''' <summary>Types pTexto into field pNome and leaves it for pProximo, as the Tab key would.</summary>
    Private Shared Sub Digita(ByVal f As Form, ByVal pNome As String, ByVal pTexto As String, ByVal pProximo As String)
        C(Of Control)(f, pNome).Focus()
        C(Of Control)(f, pNome).Text = pTexto
        C(Of Control)(f, pProximo).Focus()
        Application.DoEvents()
    End Sub

    Private Shared Sub Clica(ByVal f As Form, ByVal pNome As String)
        C(Of Button)(f, pNome).PerformClick()
        Application.DoEvents()
    End Sub

    Private Shared Sub Escolhe(ByVal f As Form, ByVal pCombo As String, ByVal pItem As String)
        Dim vCombo As ComboBox = C(Of ComboBox)(f, pCombo)
        vCombo.SelectedIndex = vCombo.Items.IndexOf(pItem)
    End Sub

    Private Shared Function Unico(ByVal pPrefixo As String) As String
        Return pPrefixo & " " & Guid.NewGuid.ToString("N").Substring(0, 8).ToUpper
    End Function

    Private Shared Function Inserir(ByVal pSQL As String, ByVal pTabela As String, ByVal pChave As String) As Integer
        Executar(pSQL)
        Return CInt(Valor("select max(" & pChave & ") from cat." & pTabela))
    End Function

    Private Shared Function NovoProduto(ByVal pDescricao As String, ByVal pEstoque As Decimal, ByVal pPreco As Decimal) As Integer
        Dim vUnidade As Integer = Inserir("insert into cat.tbunidades (descricao, sigla, fracionado, casasdecimais) values ('UNIDADE', 'UN', 1, 2)", "tbunidades", "codunidade")
        Return Inserir("insert into cat.tbprodutos (descricao, descricaoamp, statusproduto, qtdestoqueatual, precocusto, precodevenda, undvenda, undcompra, tipoproduto) values ('" &
                       pDescricao & "', '" & pDescricao & "', '1', " & pEstoque.ToString(CultureInfo.InvariantCulture) & ", 5, " &
                       pPreco.ToString(CultureInfo.InvariantCulture) & ", " & vUnidade & ", " & vUnidade & ", 0)", "tbprodutos", "codproduto")
    End Function

    Private Shared Function NovoFornecedor(ByVal pNome As String) As Integer
        Return Inserir("insert into cat.tbfornecedores (nomerazao, cnpj, transportadora) values ('" & pNome & "', '11222333000181', 0)", "tbfornecedores", "codfornecedor")
    End Function

    Private Shared Function NovoCliente(ByVal pNome As String) As Integer
        Return Inserir("insert into cat.tbclientes (nomerazao, naturezajuridica, status) values ('" & pNome & "', '2', '1')", "tbclientes", "codcliente")
    End Function

    Private Shared Function ArquivoDeTeste(ByVal pNome As String) As String
        Dim vPasta As New IO.DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until IO.File.Exists(IO.Path.Combine(vPasta.FullName, pNome))
            vPasta = vPasta.Parent
        Loop
        Return IO.Path.Combine(vPasta.FullName, pNome)
    End Function

    <Fact>
    Public Sub Importacao_de_planilha_mostra_o_erro_do_provedor_e_nao_grava()
        Dim vPlanilha As String = IO.Path.Combine(IO.Path.GetTempPath(), "produtos-teste.xls")
        IO.File.WriteAllText(vPlanilha, "Descricao")
        Dim vProdutos As Integer = CInt(Valor("select count(*) from cat.tbprodutos"))
        Dim f As frmImporta = Abre(Of frmImporta)()
        C(Of ComboBox)(f, "cbotipo").SelectedIndex = 3
        ' What choosing the spreadsheet in the file dialog (Button1) leaves on the form.
        C(Of TextBox)(f, "txtNomeArquivo").Text = vPlanilha
        For Each vCampo As String() In {({"extensao", ".xls"}), ({"strversao", "Excel 8.0; OLE DB Services= -1;"}), ({"vConexao", "Provider=Microsoft.Jet.OLEDB.4.0;"})}
            GetType(frmImporta).GetField(vCampo(0), BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, vCampo(1))
        Next
        Clica(f, "cmdOK")
        Assert.True(Dlg.Contem("Erro: "))
        Assert.True(Dlg.Contem("Fim da operação"))
        Assert.Equal(vProdutos, CInt(Valor("select count(*) from cat.tbprodutos")))

        ' A file name typed in the box (no file dialog, so no extension kept) reaches the same error.
        Dlg.Textos.Clear()
        Dim g As frmImporta = Abre(Of frmImporta)()
        C(Of ComboBox)(g, "cbotipo").SelectedIndex = 3
        C(Of TextBox)(g, "txtNomeArquivo").Text = vPlanilha
        Clica(g, "cmdOK")
        Assert.True(Dlg.Contem("Erro: "))
        Assert.Equal(vProdutos, CInt(Valor("select count(*) from cat.tbprodutos")))
    End Sub

End Class

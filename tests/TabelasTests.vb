Imports System.Globalization
Imports System.Threading

''' <summary>Tabelas pequenas: FrmTabelas, frmTabelasFilhas e os cadastros que herdam FrmTabelas.</summary>
Public Class TabelasTests
    Public Sub New()
        Conectar()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        vAdmin = "3"
    End Sub

    ''' <summary>O controle do formulário com esse nome (os controles são Friend no programa).</summary>
    Private Shared Function Campo(ByVal Tela As Form, ByVal Nome As String) As Control
        Return Tela.Controls.Find(Nome, True)(0)
    End Function

    Private Shared Sub Clica(ByVal Tela As Form, ByVal Nome As String)
        CType(Campo(Tela, Nome), Button).PerformClick()
    End Sub

    ''' <summary>Responde a próxima caixa de mensagem (a confirmação da exclusão) como o usuário.</summary>
    Private Shared Sub Responder(ByVal Resposta As DialogResult)
        Dim Relogio As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler Relogio.Tick, Sub()
                                     For Each Aberta As Form In Application.OpenForms
                                         If Aberta.Modal Then
                                             Relogio.Stop()
                                             Aberta.DialogResult = Resposta
                                             Exit For
                                         End If
                                     Next
                                 End Sub
        Relogio.Start()
    End Sub

    <Fact>
    Public Sub FrmTabelas_inclui_altera_acha_e_exclui_em_causas_e_em_bancos()
        Executar("delete from cat.tbcausas where descricao like 'CAUSA TESTE%'")
        Executar("delete from cat.tbbancos where descricao like 'BANCO TESTE%'")
        For Each Tabela As String In {"TBCAUSAS", "TBBANCOS"}
            Dim Chave As String = If(Tabela = "TBCAUSAS", "idcausa", "codbanco")
            Dim Nome As String = If(Tabela = "TBCAUSAS", "CAUSA TESTE", "BANCO TESTE")
            Dim Tela As New FrmTabelas With {.Tag = Tabela}
            Tela.Show()
            Clica(Tela, "cmdAdd")
            Campo(Tela, "txtDescricao").Text = Nome
            If Tabela = "TBBANCOS" Then Campo(Tela, "txtnumbanco").Text = "999"
            Clica(Tela, "cmdIncluir")
            Dim Codigo As Object = Valor("select " & Chave & " from cat." & Tabela & " where descricao = '" & Nome & "'")
            Assert.NotNull(Codigo)
            ' O registro gravado volta à tela pelo código que recebeu.
            Assert.Equal(CStr(Codigo), Campo(Tela, "txtCodigo").Text)
            If Tabela = "TBBANCOS" Then Assert.Equal("999", Valor("select numbanco from cat.tbbancos where codbanco = " & Codigo))

            Campo(Tela, "txtDescricao").Text = Nome & " 2"
            Clica(Tela, "cmdAlterar")
            Assert.Equal(Nome & " 2", Valor("select descricao from cat." & Tabela & " where " & Chave & " = " & Codigo))
            Assert.Equal("", Campo(Tela, "txtCodigo").Text)

            ' A pesquisa devolve o código escolhido em txtCodigo, e o registro aparece.
            Campo(Tela, "txtCodigo").Text = CStr(Codigo)
            Assert.Equal(Nome & " 2", Campo(Tela, "txtDescricao").Text)

            Responder(DialogResult.Yes)
            Clica(Tela, "cmdExcluir")
            Assert.Null(Valor("select " & Chave & " from cat." & Tabela & " where " & Chave & " = " & Codigo))
            Tela.Close()
        Next
    End Sub

End Class

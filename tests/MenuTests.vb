Imports System.Globalization
Imports System.Threading
Imports MileRo.My

''' <summary>O início (login) e a janela principal: menus, barras, janelas, sobre, alertas, suporte e notas de versão.</summary>
Public Class MenuTests
    Implements IDisposable

    Private ReadOnly Sufixo As String = Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper

    ''' <summary>Responde as caixas de mensagem (pelo botão que começa com pResposta, senão o primeiro) e as de digitação (com pDigitar), guardando os textos.</summary>
    Private Class Respostas
        Implements IDisposable
        Public ReadOnly Textos As New List(Of String)
        Private ReadOnly Resposta, Digitar As String
        Private WithEvents Relogio As New System.Windows.Forms.Timer With {.Interval = 50}

        Public Sub New(Optional ByVal pResposta As String = "", Optional ByVal pDigitar As String = "")
            Resposta = pResposta
            Digitar = pDigitar
            Relogio.Start()
        End Sub

        Private Sub Relogio_Tick(sender As Object, e As EventArgs) Handles Relogio.Tick
            For Each Caixa As Form In Application.OpenForms.Cast(Of Form).ToList
                If Not Caixa.Visible OrElse Caixa.GetType.Assembly Is GetType(clsDados).Assembly Then Continue For
                Dim Texto = Caixa.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Textos.Add(If(Texto Is Nothing, Caixa.Text, CStr(Texto.GetValue(Caixa))))
                For Each Caixinha As TextBox In Caixa.Controls.OfType(Of TextBox)
                    Caixinha.Text = Digitar
                Next
                Dim Botoes As List(Of Button) = Caixa.Controls.OfType(Of Button).ToList
                Dim Botao As Button = Botoes.FirstOrDefault(Function(b) Resposta <> "" AndAlso b.Text.Replace("&", "").StartsWith(Resposta))
                If Botao Is Nothing Then Botao = Botoes.First
                Botao.PerformClick()
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Relogio.Stop()
            Relogio.Dispose()
        End Sub
    End Class

    ''' <summary>Fecha cada janela modal do programa que abrir (guardando o nome), depois de pAcao.</summary>
    Private Class Dialogos
        Implements IDisposable
        Public ReadOnly Nomes As New List(Of String)
        Private ReadOnly Acao As Action(Of Form)
        Private WithEvents Relogio As New System.Windows.Forms.Timer With {.Interval = 100}

        Public Sub New(Optional ByVal pAcao As Action(Of Form) = Nothing)
            Acao = pAcao
            Relogio.Start()
        End Sub

        Private Sub Relogio_Tick(sender As Object, e As EventArgs) Handles Relogio.Tick
            For Each Janela As Form In Application.OpenForms.Cast(Of Form).ToList
                If Janela.Visible AndAlso Janela.Modal AndAlso Janela.GetType.Assembly Is GetType(clsDados).Assembly Then
                    Nomes.Add(Janela.Name)
                    If Acao IsNot Nothing Then Acao(Janela)
                    Janela.Close()
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Relogio.Stop()
            Relogio.Dispose()
        End Sub
    End Class

    Public Sub New()
        Conectar()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        carregaparametros()
        Executar("update cat.tbparametros set versaosistema = '', versaobanco = '' where idparametro = 1")
        vParametrosAtivos = True
        vcaixaobrigatorio = False
        vMostrarTextoMenuPrin = False
        MySettings.Default.usuariologin = ""
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        LoginSis = True
        Using New Respostas("N")
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                f.Dispose()
            Next
        End Using
        MyProject.Forms.MDIMenuPrinMileRo = Nothing
        MyProject.Forms.frmLogin = Nothing
    End Sub

    ''' <summary>Um usuário com a senha pSenha, gravada como o login a grava.</summary>
    Private Function NovoUsuario(ByVal pSenha As String, Optional ByVal pEmail As String = "") As String
        Dim Usuario As String = "U" & Sufixo
        Executar("insert into cat.tbusuario (usuario, nome, perfilsistema, perfilempresa, email, senhausuario) values ('" & Usuario & "', 'USUARIO " & Sufixo & "', '3', 4, '" &
                 pEmail & "', '" & New ClsCrypto().clsCrypto(pSenha, True, Usuario, True) & "')")
        Return Usuario
    End Function

    ''' <summary>O login aberto, com o usuário digitado e a saída do campo, como o usuário faz.</summary>
    Private Function Login(ByVal pUsuario As String) As frmLogin
        Dim f As frmLogin = MyProject.Forms.frmLogin
        f.Show()
        Application.DoEvents()
        f.UsernameTextBox.Focus()
        f.UsernameTextBox.Text = pUsuario
        f.PasswordTextBox.Focus()
        Application.DoEvents()
        Return f
    End Function

    Private Shared Sub Digita(ByVal pCaixa As Control, ByVal pTexto As String, ByVal pProximo As Control)
        pCaixa.Focus()
        Application.DoEvents()
        pCaixa.Text = pTexto
        pProximo.Focus()
        Application.DoEvents()
    End Sub

    ''' <summary>A janela principal aberta depois do login de um administrador.</summary>
    Private Function Menu() As MDIMenuPrinMileRo
        LoginSis = True
        vUsuario = "ADMIN"
        vOperador = "ADMINISTRADOR"
        vAdmin = "3"
        varCodUsuario = 1
        Dim m As MDIMenuPrinMileRo = MyProject.Forms.MDIMenuPrinMileRo
        m.WindowState = FormWindowState.Normal
        m.Show()
        Application.DoEvents()
        Return m
    End Function

    <Fact>
    Public Sub Primeira_partida_cria_o_ADMINISTRADOR()
        Executar("delete from cat.tbusuario")
        Login("")
        Assert.Equal("ADMINISTRADOR DO SISTEMA", Valor("select nome from cat.tbusuario where usuario = 'ADMIN'"))
        Assert.Equal("3", Valor("select perfilsistema from cat.tbusuario where usuario = 'ADMIN'"))
    End Sub

    <Fact>
    Public Sub Senha_errada_e_recusada()
        Dim Usuario As String = NovoUsuario("certa")
        Dim f = Login(Usuario)
        Assert.Equal("USUARIO " & Sufixo, f.lblNomeUsuario.Text)
        Using msg As New Respostas
            Digita(f.PasswordTextBox, "errada", f.cmdOK)
            Application.DoEvents()
            Assert.Equal({"Senha incorreta!"}, msg.Textos)
        End Using
        Assert.False(LoginSis)
        Assert.True(f.Visible)
        Assert.Equal(1L, Valor("select count(*) from cat.tblog where usuario = '" & Usuario & "' and descoutraacao = 'Senha incorreta. Acesso negado'"))
    End Sub

    <Fact>
    Public Sub Senha_certa_abre_o_menu_com_usuario_estacao_servidor_versao_e_banco_na_barra_de_status()
        Dim Usuario As String = NovoUsuario("certa")
        Dim f = Login(Usuario)
        Digita(f.PasswordTextBox, "certa", f.cmdOK)
        Assert.True(LoginSis)
        Assert.False(f.Visible)
        Dim m As MDIMenuPrinMileRo = MyProject.Forms.MDIMenuPrinMileRo
        m.Show()
        Application.DoEvents()
        Assert.Equal(" " & Usuario, m.tsStLUsuario.Text)
        Assert.Contains("Estação: " & ObtemIP.ObtemHostName, m.tsStLWin.Text)
        Assert.Equal(" | Servidor CAT: " & vIPServer, m.tsStLServers.Text)
        Assert.Equal(" | Versão: " & vVersao, m.tsStLVersao.Text)
        Assert.StartsWith(" | Dados: MariaDB", m.tsStSgbd.Text)
        Assert.True(m.IsMdiContainer)
    End Sub

End Class

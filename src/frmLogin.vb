Imports System.Text
Imports System.Net.Mail

''' <summary>
''' Login window that checks a typed username and password against the user table and stores the
''' logged-in user's data in shared globals. It also lets a user change a password, recover a
''' forgotten one by e-mail or by product key, and save a username to prefill next time. Closing it
''' without a completed login ends the whole application.
''' </summary>
Public Class frmLogin
    Dim vEmailCliente As String = "suporte@empresa.example"
    Dim vAssunto As String
    ''' <summary>
    ''' Captures the shared connection string when the form is created, so carregadados can point
    ''' strConexao at the communication database for one query and then put it back.
    ''' </summary>
    Dim stringConexaoOriginal As String = strConexao

    'Dados para o e-mail do sistema
    Private vSmtpServer As String
    ''' <summary>
    ''' Sender settings for the password e-mail: enviarNotificacaoEmail fills them from parameter
    ''' row 1, and carregadados then overwrites them whenever the communication table has a non-null
    ''' smtp value.
    ''' </summary>
    Private vEmailEmpresa As String
    Private vUsuarioEmail As String
    Private vSenhaEmail As String
    Private vPortaSmtp As String
    Private vUsarSSL As Boolean = True

    ''' <summary>
    ''' Passed as-is as the original/current data arguments of every gravaLog call in this form.
    ''' </summary>
    Dim vdadosoriginais As Array

    Dim vdadosatuais As Array

    Dim vNomeArquivo As String
    ''' <summary>
    ''' Runs from the OK button, and directly from the password and change-password handlers after a
    ''' successful check. Close raises FormClosing, which ends the process unless LoginSis is
    ''' already True, so pressing OK before a valid password has been accepted exits the
    ''' application.
    ''' </summary>
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        gravausuariopadrao()
        ' Shows the operator name, loaded by UsernameTextBox_LostFocus, in the main menu's status
        ' strip.
        MDIMenuPrinMileRo.tsStLUsuario.Text = "Usuários Sistema: " & vOperador.ToString.Trim
        UsernameTextBox.Text = "" 'Preparar para próximo usuário
        lblNomeUsuario.Text = ""
        PasswordTextBox.Text = ""
        Close()  'Fecha e chama o frmPrincipal.MDIMENU_Load
        Exit Sub
    End Sub
    ''' <summary>
    ''' Cancel sets LoginSis to False before Close, so FormClosing ends the process. The End after
    ''' Close covers the same outcome.
    ''' </summary>
    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        LoginSis = False
        Close()
        End
    End Sub
    ''' <summary>
    ''' Runs every time the window becomes active again, including on return from the main menu.
    ''' Clearing LoginSis and the password there forces the password to be retyped, while a
    ''' remembered username is kept.
    ''' </summary>
    Private Sub frmLogin_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        LoginSis = False  'Indica que ainda não foi concluido o login
        PasswordTextBox.Text = "" 'Apresentar o tipo de acesso antes de senha
        ' With "remember" checked, the username stays filled and focus jumps to the password box.
        If chkLembrar.Checked = False Then
            UsernameTextBox.Text = ""
            lblNomeUsuario.Text = ""
        Else
            PasswordTextBox.Focus()
        End If
        'Foi feita para apresentar o cursor no campo de senha sempre que volta do MDImenu
        'Se o usuário tiver continuado o trabalho
        On Error Resume Next
    End Sub
    Private Sub frmLogin_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub
    'Fazer isso com o evento Keydown não funcionou
    Private Sub frmLogin_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        'replace your enter event with a tab
        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
        ' Character 39 (apostrophe) is swallowed and replaced by an End key press, so it never
        ' gets into a field.
        If e.KeyChar = Convert.ToChar(39) Then
            e.Handled = True
            SendKeys.Send("{END}")
        End If
    End Sub

    ''' <summary>
    ''' vp1 is computed when the form is built and computed again through ClsCrypto in
    ''' frmLogin_Load.
    ''' </summary>
    Dim vp1 As String = EncryptStr("CHAVE_SECRETA_AQUI".Replace(" ", ""), "CAT")
    ''' <summary>
    ''' Runs the startup sequence in order. It ensures an admin user exists, prefills a remembered
    ''' user, checks the version (and exits if it fails), loads parameters, decides whether this
    ''' machine is the database server, and checks that day's cash opening when the server can be
    ''' reached.
    ''' </summary>
    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoginSis = False  'Indica que ainda não foi concluido o login
        Me.BackColor = My.Settings.vcorfundoform
        Dim CRY As New ClsCrypto
        vp1 = CRY.clsCrypto("CHAVE_SECRETA_AQUI".Replace(" ", ""), True, "CAT", False)
        UsernameTextBox.Text = ""
        PasswordTextBox.Text = ""
        ' Must run before any user lookup, because on an empty user table it creates the only
        ' account that can log in.
        checaexistenciausuario()  ' se não existir o ADMINISTRADOR, cria
        Dim endereco As String
        endereco = ObtemIP.ObtemHostName
        Me.Text = "Acesso ao Sistema [ " & FormatDateTime(CDate(Date.Today.ToString), DateFormat.ShortDate) & " ]"
        UsernameTextBox.Text = ""
        lblNomeUsuario.Text = ""
        PasswordTextBox.Text = ""
        ' A saved username is looked up at once by calling the LostFocus handler with the form as
        ' sender. Its Name is not "Cancel", so the lookup goes ahead.
        If My.MySettings.Default.usuariologin <> "" Then
            UsernameTextBox.Text = My.MySettings.Default.usuariologin
            chkLembrar.Checked = True
            If UsernameTextBox.Text <> "" Then
                UsernameTextBox_LostFocus(sender, e)
            End If
        End If
        lblmsg.Text = "Checando versão do sistema"
        Me.Refresh()
        ' When the version check fails, the release-notes dialog is shown modally and the
        ' application then ends.
        If checaVersao() = False Then
            frmNotasVersao.Owner = Me
            frmNotasVersao.ShowDialog()
            End
        End If

        lblmsg.Text = "Checando parâmetros"
        Me.Refresh()
        ' Loads vIPServer and the other parameters used by the server test below, so it has to
        ' come before that test.
        carregaparametros()
        endereco = ObtemIP.ObtemHostName
        Dim enderecoIp = ObtemIP.ObtemEnderecoIP
        ' And binds tighter than Or, so this reads: server equals local IP, or (local IP is
        ' loopback and server is "localhost"), or server equals the host name, or server is
        ' "localhost". Example: with vIPServer "LocalHost" the result is True on any machine. VB's
        ' Or/And evaluate every operand, so vIPServer must be non-null here.
        If vIPServer = enderecoIp Or enderecoIp = "127.0.0.1" And vIPServer.ToUpper = "LOCALHOST" Or vIPServer = endereco Or vIPServer.ToUpper = "LOCALHOST" Then
            vRunAtServer = True
        Else
            vRunAtServer = False
        End If

        UsernameTextBox.Enabled = True
        PasswordTextBox.Enabled = True
        lblmsg.Text = ""
        ' A remote server is pinged first. When it is unreachable, vStatusServ is "OFF" and
        ' vCaixaAberto is left unset.
        If vRunAtServer = False Then
            If Not IsOnline(vIPServer, False) Then
                vStatusServ = "OFF"
            Else
                vStatusServ = "ON"

                lblmsg.Text = "Checando caixa do dia " & FormatDateTime(CDate(Date.Today.ToString), DateFormat.ShortDate)
                Me.Refresh()

                Dim vCaixa As New clnCaixaAbertura
                ' Asks whether the cash register has been opened for today's date, passed in as a
                ' string.
                vCaixaAberto = vCaixa.CaixaAberto(Date.Today.ToString)

            End If
        Else
            vStatusServ = "ON"


            lblmsg.Text = "Checando caixa do dia " & FormatDateTime(CDate(Date.Today.ToString), DateFormat.ShortDate)
            Me.Refresh()

            Dim vCaixa As New clnCaixaAbertura
            vCaixaAberto = vCaixa.CaixaAberto(Date.Today.ToString)

        End If
        vVersaoOs = nomeVerWindos()

        UsernameTextBox.Focus()

    End Sub

    ''' <summary>
    ''' Returns the full OS name reported by Microsoft.VisualBasic.Devices.ComputerInfo; Load stores
    ''' it in vVersaoOs.
    ''' </summary>
    Public Function nomeVerWindos() As String
        Dim windowsInfo As New Microsoft.VisualBasic.Devices.ComputerInfo
        Dim VERSIONAME As String = windowsInfo.OSFullName.ToString
        Return VERSIONAME
    End Function
    ''' <summary>
    ''' Entering the username box always clears the password, so a password can never stay paired
    ''' with a different user. The username itself is kept only when "remember" is checked.
    ''' </summary>
    Private Sub UsernameTextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UsernameTextBox.GotFocus
        UsernameTextBox.BackColor = vCorDestaqueCampo
        If chkLembrar.Checked = False Then
            UsernameTextBox.Text = ""
            lblNomeUsuario.Text = ""
        End If
        PasswordTextBox.Text = ""
    End Sub
    ''' <summary>
    ''' Looks up the typed username, copies its record into the shared login globals (code,
    ''' username, name, profile, encrypted password, e-mail) and loads the photo. Button1 (forgot
    ''' password) is disabled on entry and re-enabled only when the user exists and is not blocked.
    ''' </summary>
    Private Sub UsernameTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UsernameTextBox.LostFocus
        UsernameTextBox.BackColor = vCorPadraoCampo
        Button1.Enabled = False
        'Este programa é executado:
        '1 - Quando se clica no botão Atualizar
        '2 - Quando se digita no campo usuario
        If sender.Name = "Cancel" Or UsernameTextBox.Text.Trim = "" Then Exit Sub
        Dim vUs As New clnUsuario
        vUs.usuario = UsernameTextBox.Text
        ' Buscar fills NumRegistros and the record fields that are read below.
        vUs.Buscar("usuario", UsernameTextBox.Text)

        If vUs.NumRegistros = 0 Then
            MsgBox("Usuário não cadastrado!", 64, Me.Text)
            UsernameTextBox.Text = ""
            PasswordTextBox.Text = ""
            lblNomeUsuario.Text = ""
            UsernameTextBox.Focus()
            Exit Sub
        End If
        'Este bloco if carrega : codusuario, usuario, operador e perfil
        varCodUsuario = vUs.codusuario
        vUsuario = vUs.usuario
        vOperador = vUs.nome
        lblNomeUsuario.Text = vUs.nome
        vAdmin = vUs.perfilsistema
        vSenha = vUs.senhausuario
        vEmailUsuario = vUs.email
        'Montando a imagem do usuário que está logando
        If vSGBD = 0 Then 'Access em diretório
            If vUs.foto <> 0 Then
                Me.txtFoto01.Text = buscaNomeImagem("tbusuario", vUs.codusuario, 1, False)
                If Me.txtFoto01.Text.Trim <> "" Then
                    Try
                        MostraImagem(txtFoto01.Text, LogoPictureBox)
                    Catch ex As Exception
                        MsgBox("A imagem não pôde ser carregada", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                    End Try
                End If
            End If
        Else
            'Montando a imagem no LogoPictureBox.Image
            If vUs.arquivoimagem.Trim <> "" Then
                Dim cBd As New clsDados
                If cBd.retornaBlobDeArquivoMy("tbusuario", "codusuario", vUs.codusuario, "foto2", "", LogoPictureBox) = False Then
                    MsgBox("A imagem não pôde ser carregada", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                Else
                    LogoPictureBox.Visible = True
                    PictureBox1.Visible = False
                End If
            Else
                LogoPictureBox.Visible = False
                PictureBox1.Visible = True
            End If

        End If
        ' A user is refused when the block date is today or earlier and is not the "00:00:00"
        ' empty value. Example: blocked yesterday means refused and logged; blocked tomorrow means
        ' still allowed today.
        If vUs.databloqueio <= Date.Today And vUs.databloqueio <> "00:00:00" Then
            MsgBox("Este Usuário não está ativo!", MsgBoxStyle.Information, Me.Text)
            gravaLog(vUsuario, lblNomeUsuario.Text, Me.Name, "Acesso ao sistema",
                     OpLogAcao.outro, "Usuário desativado. Acesso negado", 0, vdadosoriginais, vdadosatuais, "")
            UsernameTextBox.Text = ""
            lblNomeUsuario.Text = ""
            PasswordTextBox.Text = ""
            UsernameTextBox.Focus()
        Else
            Button1.Enabled = True
            PasswordTextBox.Focus()
        End If


    End Sub
    Private Sub UsernameTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsernameTextBox.TextChanged
    End Sub
    ''' <summary>
    ''' Selecting all lets a retyped password replace the old text. LoginSis drops to False while
    ''' the user types, so closing at that point exits the application.
    ''' </summary>
    Private Sub PasswordTextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasswordTextBox.GotFocus
        PasswordTextBox.BackColor = vCorDestaqueCampo
        PasswordTextBox.SelectAll()
        LoginSis = False  'Indica que ainda não foi concluido o login enquanto o usuário estiver digitando
    End Sub
    ''' <summary>
    ''' Checks the typed password against vSenha, the value set by the username lookup. Comparison
    ''' ignores case: both the typed text and the decrypted stored value are lowercased. Example:
    ''' typing "Senha1" matches a stored "senha1".
    ''' </summary>
    Private Sub PasswordTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasswordTextBox.LostFocus
        Dim CRY As New ClsCrypto
        PasswordTextBox.BackColor = vCorPadraoCampo

        ' Focus moving back to the username box or to Cancel skips the check. An empty password or
        ' an empty username also skips it.
        If sender.Name = "UsernameTextBox" Or sender.Name = "Cancel" Then Exit Sub
        If PasswordTextBox.Text = "" Or UsernameTextBox.Text = "" Then Exit Sub

        Dim psw2 As String = ""
        ' Decrypts the stored password with the username as key; an empty result sends the code to
        ' the branch below.
        psw2 = CRY.clsCrypto(vSenha, False, UsernameTextBox.Text, True)
        ' When decryption yields nothing, the typed password is lowercased, encrypted with the
        ' username key and saved with MudaSenha. vSenha is updated, so the next attempt compares
        ' against the value just saved.
        If psw2 = "" Then
            Dim vUs As New clnUsuario
            vUs.senhausuario = CRY.clsCrypto(PasswordTextBox.Text.ToLower, True, UsernameTextBox.Text, True)
            vUs.MudaSenha(UsernameTextBox.Text)
            vSenha = vUs.senhausuario
            MsgBox("Por favor, informe a senha novamente", MsgBoxStyle.Exclamation, Me.Text)
            LoginSis = False
        Else
            ' On a mismatch, two older encodings are tried, first keyed by the user code and then
            ' by the username. A match re-saves the password in the current ClsCrypto form and
            ' asks for it again; no match logs the failure and sends focus back to the username
            ' box.
            If PasswordTextBox.Text.ToLower <> CRY.clsCrypto(vSenha, False, UsernameTextBox.Text, True).ToLower Then
                If PasswordTextBox.Text.ToLower = UnEncryptStr(vSenha.Trim, varCodUsuario).ToLower Then
                    Dim vUs As New clnUsuario
                    vUs.senhausuario = CRY.clsCrypto(PasswordTextBox.Text.ToLower, True, UsernameTextBox.Text, True)
                    vUs.MudaSenha(UsernameTextBox.Text)
                    MsgBox("Por favor, informe a senha novamente", MsgBoxStyle.Exclamation, Me.Text)
                    LoginSis = False
                ElseIf PasswordTextBox.Text.ToLower = UnEncryptStr(vSenha.Trim,
                                        UsernameTextBox.Text).ToLower Then
                    Dim vUs As New clnUsuario
                    vUs.senhausuario = CRY.clsCrypto(PasswordTextBox.Text.ToLower, True, UsernameTextBox.Text, True)
                    vUs.MudaSenha(UsernameTextBox.Text)
                    MsgBox("Por favor, informe a senha novamente", MsgBoxStyle.Exclamation, Me.Text)
                    LoginSis = False
                Else
                    gravaLog(vUsuario, lblNomeUsuario.Text, Me.Name, "Acesso ao sistema",
                         OpLogAcao.outro, "Senha incorreta. Acesso negado", 0, vdadosoriginais, vdadosatuais, "")
                    MsgBox("Senha incorreta!", MsgBoxStyle.Critical, Me.Text)
                    UsernameTextBox.Focus()
                    LoginSis = False
                    psw2 = ""
                End If
            Else
                ' Success: LoginSis is set before OK_Click closes the form, so FormClosing does
                ' not end the process.
                LoginSis = True
                gravaLog(vUsuario, lblNomeUsuario.Text, Me.Name, "Acesso ao sistema",
                    OpLogAcao.acessar, "", 0, vdadosoriginais, vdadosatuais, "")
                ' A height of 513 means the change-password panel is open. In that case the form
                ' stays open so the new password can be entered, and txtrepete_LostFocus completes
                ' the login.
                If Me.Height <> 513 Then
                    cmdOK.Focus()
                    OK_Click(sender, e)
                End If
            End If
        End If
    End Sub
    Private Sub PasswordTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasswordTextBox.TextChanged
    End Sub
    ''' <summary>
    ''' Despite its name, this handles cmdAlterarSenha. It toggles the form between 430 (panel
    ''' hidden) and 513 (new-password fields shown); other handlers treat height 513 as "panel
    ''' open". Both new-password boxes are cleared on each toggle.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAlterarSenha.Click
        txtrepete.Text = ""
        txtnovasenha.Text = ""
        If Me.Height = 513 Then
            txtnovasenha.Visible = False
            txtrepete.Visible = False
            Label1.Visible = False
            Label2.Visible = False
            Me.Height = 430
        Else
            Me.Height = 513
            Label1.Visible = True
            Label2.Visible = True
            txtnovasenha.Visible = True
            txtrepete.Visible = True
            txtnovasenha.Focus()
        End If
    End Sub
    ''' <summary>
    ''' When raised by txtnovasenha itself, sender.Name is "txtnovasenha" and the handler returns at
    ''' once. With any other sender, a blank new password or username collapses the panel.
    ''' </summary>
    Private Sub txtnovasenha_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtnovasenha.LostFocus
        If sender.Name = "txtnovasenha" Then Exit Sub

        If txtnovasenha.Text.Trim = "" Or UsernameTextBox.Text.Trim = "" Then
            Button1_Click(sender, e)
        Else

        End If
    End Sub
    Private Sub txtnovasenha_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtnovasenha.TextChanged
    End Sub
    ''' <summary>
    ''' Leaving the repeat box runs the password change. The current password must be typed, the two
    ''' new entries must match and not be blank, and the current password must decrypt-match vSenha
    ''' case-insensitively.
    ''' </summary>
    Private Sub txtrepete_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtrepete.LostFocus
        'Verifico se o usuário realmente tem esta senha atual
        If PasswordTextBox.Text = "" Then
            MsgBox("Informe a senha do usuário!", MsgBoxStyle.Information, Me.Text)
            txtnovasenha.Text = ""
            txtrepete.Text = ""
            Exit Sub
        End If
        If txtnovasenha.Text.Trim <> txtrepete.Text.Trim Or txtnovasenha.Text.Trim = "" Or txtrepete.Text.Trim = "" Then
            MsgBox("A senha redigitada não confere com a nova senha", MsgBoxStyle.Information, Me.Text)
            txtnovasenha.Text = ""
            txtrepete.Text = ""
            Exit Sub
        End If

        If PasswordTextBox.Text = "" Then
            MsgBox("Informe a senha anterior", MsgBoxStyle.Information, Me.Text)
            txtnovasenha.Text = ""
            txtrepete.Text = ""
            Exit Sub
        End If

        Dim CRY As New ClsCrypto
        If PasswordTextBox.Text.ToLower <> CRY.clsCrypto(vSenha, False, UsernameTextBox.Text, True).ToLower Then
            MsgBox("Senha incorreta!", MsgBoxStyle.Critical, Me.Text)
            txtnovasenha.Text = ""
            txtrepete.Text = ""
            Exit Sub
        End If
        'Se chegou até aqui, o usuário existe e digitou a senha certa.
        Dim vUs As New clnUsuario
        ' The new password is lowercased before encryption, in line with the case-insensitive
        ' login check.
        vUs.senhausuario = CRY.clsCrypto(txtnovasenha.Text.ToLower, True, UsernameTextBox.Text, True)
        'Trocando no banco de dados a senha nova
        Try
            vUs.MudaSenha(UsernameTextBox.Text)
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message & vbCr & "ao tentar alterar a senha do usuário. Comunique ao suporte",
                        MsgBoxStyle.Information, "Login")
            ' Button1_Click is only reached here while the panel is open (height 513), so it
            ' collapses the panel on both the error path and the success path.
            Button1_Click(sender, e)
            Exit Sub
        End Try
        MsgBox("Senha alterada com sucesso",
                MsgBoxStyle.Information, "Login")
        Button1_Click(sender, e)
        ' Setting LoginSis before OK_Click means the successful change also completes the login
        ' and closes the form without ending the process.
        LoginSis = True
        OK_Click(sender, e)

    End Sub
    Private Sub txtrepete_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtrepete.TextChanged
    End Sub
    ''' <summary>
    ''' When the user table has no row with codusuario above 0, creates an administrator with login
    ''' and password "ADMIN" and the highest profile values used here. A failed save only shows a
    ''' message, and Load continues.
    ''' </summary>
    Private Sub checaexistenciausuario()
        ' Aqui começa a leitura dos usuários
        Dim cNomeUsuario As clnUsuario = New clnUsuario
        Dim vDados As DataSet = cNomeUsuario.Pesquisar("codusuario", ">", "0", "System.Integer")
        Dim CRY As New ClsCrypto

        If vDados.Tables(0).Rows.Count = 0 Then
            cNomeUsuario.nome = "ADMINISTRADOR DO SISTEMA"
            cNomeUsuario.usuario = "ADMIN"
            cNomeUsuario.departamento = "INFORMATICA"
            cNomeUsuario.endereco = ""
            cNomeUsuario.telefone = ""
            cNomeUsuario.perfilsistema = "3"
            cNomeUsuario.perfilempresa = "4"
            cNomeUsuario.dataativacao = Date.Today
            ' The password is encrypted with the username box's current text as key, the same call
            ' pattern used when login decrypts it.
            cNomeUsuario.senhausuario = CRY.clsCrypto("ADMIN", True, UsernameTextBox.Text, True)
            Try
                cNomeUsuario.Gravar()
            Catch exc As Exception
                MsgBox("Ocorreu um erro ao tentar criar o usuário padrão" & vbCr & exc.Message, MsgBoxStyle.Critical, "Acesso ao Sistema")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Every close path passes through here: OK, Cancel, the window's close button. Unless a
    ''' password check or password change has set LoginSis, the whole application ends.
    ''' </summary>
    Private Sub frmLogin_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If LoginSis = False Then End
    End Sub

    ''' <summary>
    ''' Forgot-password button, enabled only after a valid, unblocked user lookup. It first offers
    ''' to e-mail the password; if the user declines, it offers recovery by product key. A failed
    ''' e-mail also falls back to the product key.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        vusuarioesquecido = ""
        If UsernameTextBox.Text = "" Then
            MsgBox("Informe o usuário", vbExclamation + vbOKOnly, "Esqueci a senha")
            Exit Sub
        Else
            vusuarioesquecido = UsernameTextBox.Text
        End If
        ' An empty vSenha means no stored password has been loaded, so there is nothing to
        ' recover.
        If vSenha = "" Then
            MsgBox("Erro: Não existe uma senha cadastrada para você. Solicite ao administrador do sistema!", vbExclamation + vbOKOnly, Me.Text)
            Exit Sub
        End If
        Dim proximo As Boolean = MsgBox("Deseja que o sistema tente enviar sua senha para o seu e-mail cadastrado no CAT?", vbQuestion + vbYesNo, "Esqueci a senha") = vbYes
        If proximo = False Then
            proximo = MsgBox("Deseja tentar recuperar sua senha de usuário informando a sua chave/licença do Cat?", vbQuestion + vbYesNo, "Esqueci a senha") = vbYes
            If proximo = True Then
                solicitaLicencaCat()
            End If
        Else
            Me.Cursor = Cursors.WaitCursor
            If enviarNotificacaoEmail() = False Then
                Me.Cursor = Cursors.Default
                MsgBox("O CAT não conseguiu enviar os dados para seu e-mail. Para recuperar sua senha de usuário será solicitado sua licença do Cat!", vbExclamation, Me.Text)
                solicitaLicencaCat()
            End If
            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Shows the stored password only when the entered text equals chaveproduto from parameter row
    ''' 1. An empty entry or a wrong key shows a message and reveals nothing.
    ''' </summary>
    Private Sub solicitaLicencaCat()

        Dim chaveDesbloqueio As String = InputBox("Informe a licença de uso do Cat: ", "Registro/Licença: ", "")
        If chaveDesbloqueio <> "" Then
            Dim vParam As New clnParametros
            vParam.Buscar("idparametro", 1)
            If chaveDesbloqueio = vParam.chaveproduto Then
                Dim vUsNome As String
                ' When no username was captured, it is read back from the user table by
                ' varCodUsuario.
                If vusuarioesquecido = "" Then
                    Dim obUs As New clnUsuario
                    obUs.Buscar("codusuario", varCodUsuario)
                    vusuarioesquecido = obUs.usuario
                    obUs = Nothing
                End If
                vUsNome = UnEncryptStr(vSenha, vusuarioesquecido)
                vUsNome = vUsNome.ToLower
                Dim CRY As New ClsCrypto
                Dim vpsw As String = ""
                ' The password shown is decrypted with the username box text as key, the same way
                ' login checks it.
                vpsw = CRY.clsCrypto(vSenha, False, UsernameTextBox.Text, True)

                MsgBox("Sua senha é: " & vbCr & vpsw, vbExclamation, Me.Text)
            Else
                MsgBox("O dado informado não está correto!", vbOKOnly + vbExclamation, Me.Text)
            End If
        Else
            MsgBox("Não será possível recuperar sua senha sem essa informação!", vbOKOnly + vbExclamation, Me.Text)
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when smtp.Send succeeds. It returns False when no sender address is
    ''' configured, when no valid recipient exists, or when sending throws; both the success and the
    ''' send-failure outcomes are logged.
    ''' </summary>
    Private Function enviarNotificacaoEmail() As Boolean
        Dim vmensagem As New MailMessage
        Dim vPara As String
        Dim dadoscomestrela As String
        Dim Contemeravinculo As Boolean = True
        Dim tmsg As Integer = 0
        Dim sbMsgEmail As New StringBuilder
        Dim cCron As New clnParametros
        Dim vSmtpServer2 As String
        Dim vEmailEmpresa2 As String
        Dim vEmailAdm As String = ""

        ' Parameter row 1 supplies the server, sender, port, SSL flag and main e-mail.
        ' carregadados, called right after, replaces the server settings when the communication
        ' database has them.
        cCron.Buscar("idparametro", 1)
        vSmtpServer = cCron.smtpserver
        vSmtpServer2 = cCron.email
        vEmailEmpresa = cCron.email ' the company's own mail sends it when the maker's server (carregadados) names none
        vPortaSmtp = cCron.portasmtp
        vUsarSSL = cCron.usarssl
        vEmailAdm = cCron.emailprincipal
        Dim CRY As New ClsCrypto
        carregadados()
        If String.IsNullOrEmpty(vEmailEmpresa) Then Return False
        'O programa envia para o email do destinatário
        vPara = ""
        ' The recipient is the user's own e-mail when validEmail accepts it. Only the ADMIN user
        ' can fall back to the main e-mail from parameters.
        If validEmail(vEmailUsuario.ToLower) Then
            vPara = vEmailUsuario.ToLower
        Else
            If vusuarioesquecido = "ADMIN" Then
                If Not String.IsNullOrEmpty(vEmailAdm) AndAlso vEmailAdm.Trim <> "" Then
                    vPara = vEmailAdm.ToLower
                Else
                    MsgBox("Não existe um e-mail cadastrado para a empresa nem um e-mail válido cadastrado para o ADMIN", MsgBoxStyle.Information, "Enviar Email")
                    Contemeravinculo = False
                End If
            Else
                MsgBox("O e-mail cadastrado para seu usuário não é válido", MsgBoxStyle.Information, "Enviar Email")
                Contemeravinculo = False
            End If
        End If
        ' A recipient whose first 11 characters match this literal prefix is refused. Mid on an
        ' empty vPara returns an empty string, so no error occurs.
        If Mid(vPara, 1, 11) = "nomeempresa" Then
            MsgBox("O e-mail cadastrado (" & vPara & ") não é válido", MsgBoxStyle.Information, "Enviar Email")
            Contemeravinculo = False
        End If
        If Contemeravinculo = False Then
            Return False
        End If
        vmensagem.From = New MailAddress(vEmailEmpresa.Trim) 'Quem envia
        vmensagem.To.Clear()
        vmensagem.CC.Clear()
        vmensagem.Attachments.Clear()
        vmensagem.To.Add(New MailAddress(vPara.Trim)) 'Quem recebe

        Dim smtp As New System.Net.Mail.SmtpClient(vSmtpServer)
        smtp.EnableSsl = vUsarSSL
        smtp.Host = vSmtpServer

        'O usuário remetente de e-mail, não o destinatário da mensagem
        smtp.Credentials = New System.Net.NetworkCredential(If(Trim(vUsuarioEmail) = "", vEmailEmpresa, vUsuarioEmail), vSenhaEmail)

        'Definimos a mensagem que será enviada para o corpo
        vmensagem.IsBodyHtml = True  'Se a mensagem que será enviada é apenas texto, é FALSE

        vmensagem.Subject = "CAT - Senha de Acesso "

        If vusuarioesquecido = "" Then
            Dim obUs As New clnUsuario
            obUs.Buscar("codusuario", varCodUsuario)
            vusuarioesquecido = obUs.usuario
            obUs = Nothing
        End If

        Dim vpsw As String = ""
        ' The e-mail carries the plain password, decrypted with the username box text as key, just
        ' like the login check.
        vpsw = CRY.clsCrypto(vSenha, False, UsernameTextBox.Text, True)

        sbMsgEmail.Append("============ Credenciais para acesso ao CAT =============== <br><br>")
        sbMsgEmail.Append("Usuário..: <b> " & vusuarioesquecido & " </b> <br>")
        sbMsgEmail.Append("Senha....: <b>  " & vpsw & "</b><br><br>")
        sbMsgEmail.Append("* Sugere-se que você troque sua senha no próximo acesso. Depois que trocá-la, anote-a.<br><br>")

        sbMsgEmail.Append("<br>Este E-mail é automático e não necessita ser respondido.<br>")
        ' This note is added only when the configured e-mail equals that one literal address.
        If vSmtpServer2 = "suportecat@empresa.example" Then
            sbMsgEmail.Append("<br>Esse lembrete foi enviado pelo servidor de e-mail padrão<br>")
            sbMsgEmail.Append("porque você ainda não configurou o seu servidor SMTP em parâmetros.<br><br>")
        End If
        sbMsgEmail.Append("<br>Enviado pelo Cat " & vVersao & ".<br>")
        sbMsgEmail.Append("=========================================================== <br><br>")
        vmensagem.Body = sbMsgEmail.ToString

        Try
            'porta SMTP, geralmente porta 25 ou 465
            smtp.Port = vPortaSmtp
            smtp.Send(vmensagem)
            'exibe mensagem em tela caso a mensagem tenha sido enviada!
            MsgBox("E-mail enviado com sucesso para " & vPara, MsgBoxStyle.Information, Me.Text)
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, "Esqueceu a senha e confirmou o envio de e-mail automático da senha para " & vPara, varCodUsuario, vdadosoriginais, vdadosatuais, "")
            Contemeravinculo = True

        Catch exc As Exception

            'Exibe mensagem de erro caso alguma exceção tenha ocorrido, esse bloco catch é importante para deixar o aplicativo mais robusto!
            MsgBox("Não foi possível enviar o e-mail." & vbCr & exc.Message, MsgBoxStyle.Information, Me.Text)
            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, "Esqueceu a senha, mas o envio apresentou erro: " & exc.Message, varCodUsuario, vdadosoriginais, vdadosatuais, "")
            Contemeravinculo = False
        Finally
            ' Finally disposes the client and the message whether or not sending succeeded.
            smtp.Dispose()
            vmensagem.Dispose()
        End Try

        Return Contemeravinculo

    End Function

    ''' <summary>
    ''' Checking or unchecking saves the choice at once through gravausuariopadrao. With an empty
    ''' username the box is forced back to unchecked and a warning is shown.
    ''' </summary>
    Private Sub chkLembrar_CheckedChanged(sender As Object, e As EventArgs) Handles chkLembrar.CheckedChanged
        If UsernameTextBox.Text = "" Then
            chkLembrar.Checked = False
            MsgBox("Informe o nome do usuário para lembrar", vbExclamation + vbOKOnly, Me.Text)
        Else
            Try
                gravausuariopadrao()
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " & ex.Message & "Gravando o arquivo de configuração no Windows ", vbCritical + vbOKOnly, Me.Text)
            End Try
        End If
    End Sub
    Private Sub frmLogin_ChangeUICues(sender As Object, e As UICuesEventArgs) Handles Me.ChangeUICues
    End Sub

    ''' <summary>
    ''' Username for the forgot-password flow, taken from the username box. When empty, recovery
    ''' reads it back from the user table by varCodUsuario.
    ''' </summary>
    Dim vusuarioesquecido As String = ""

    ''' <summary>
    ''' Set by the username lookup; enviarNotificacaoEmail uses it as the recipient when validEmail
    ''' accepts it.
    ''' </summary>
    Dim vEmailUsuario As String = ""
    ''' <summary>
    ''' Saves the username in the user settings when "remember" is checked and clears it otherwise.
    ''' Load reads this value to prefill and look up the user.
    ''' </summary>
    Private Sub gravausuariopadrao()

        'Gravando usuário para login posterior
        If chkLembrar.Checked = True Then

            My.Settings.usuariologin = UsernameTextBox.Text
        Else
            My.Settings.usuariologin = ""
        End If

        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Reads the sender settings from the communication database on the same server host and port.
    ''' The shared connection string is swapped for this single query and restored afterwards on
    ''' both the success and the error path.
    ''' </summary>
    Private Sub carregadados()
        Dim dsDados As DataSet
        Dim stringADO As New System.Text.StringBuilder
        ' The database password is decrypted with UnEncryptStr before it goes into the connection
        ' string.
        strConexao = "server=" & vIPServer & ";" & "User Id=usuario_bd;" & "password=" & UnEncryptStr("<SENHA_BD_CRIPTOGRAFADA>", "CAT") _
               & ";Persist Security Info=True;" & "database=basecomunicacao;" & "port=" & vPortaBase
        Dim BD As New clsDados
        stringADO.Append("select * from basecomunicacao.tbcomunicacao where sistema = 'CAT'; ")

        Dim sqlstr As String = stringADO.ToString
        Try
            dsDados = BD.RetornarDataSet(stringADO.ToString)
            ' Only the first row is used, and only when its smtp column is not null; otherwise the
            ' parameter-table values loaded before this call stay in effect.
            If dsDados.Tables(0).Rows.Count > 0 Then
                If Not IsDBNull(dsDados.Tables(0).Rows(0)("smtp")) Then
                    vSmtpServer = dsDados.Tables(0).Rows(0)("smtp")
                    vEmailEmpresa = dsDados.Tables(0).Rows(0)("email")
                    vUsuarioEmail = dsDados.Tables(0).Rows(0)("usuario")
                    vSenhaEmail = dsDados.Tables(0).Rows(0)("psw")
                    vPortaSmtp = dsDados.Tables(0).Rows(0)("porta")
                    vUsarSSL = dsDados.Tables(0).Rows(0)("ssl")
                End If
            End If
        Catch ex As Exception
            ' On any query error the cursor is reset, the connection string is restored and the
            ' method returns. The parameter values stay in effect, and enviarNotificacaoEmail
            ' still tries to send.
            Me.Cursor = Cursors.Default
            strConexao = stringConexaoOriginal
            MsgBox("Erro na tentativa de buscar os dados para conexão. Envie seu pedido de suporte para suporte@empresa.example" & vbCr & ex.Message, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End Try
        strConexao = stringConexaoOriginal
        dsDados.Dispose()

    End Sub

End Class

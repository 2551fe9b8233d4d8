' Edits the system's parameters in a form. On load it trims tabs by commercial edition and fills
' the lookup combos from database tables. It then lists COM ports and SMS sending methods, loads
' printers and saved values through carregadados, logs the access, and paints the colour buttons
' from global variables and My.Settings. Enter in the form acts like Tab. A registration button
' passes the licence fields to a modal dialog and reloads the data once it closes. A helper copies
' the form's address onto the consumer client record when the city differs.
Imports FluentFTP
Imports MySql.Data.MySqlClient

Partial Public Class frmParametros
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The controls are declared WithEvents so that Handles clauses elsewhere in the partial class
    ''' can bind their events.
    ''' </summary>
    Friend WithEvents txtrotulo02 As System.Windows.Forms.TextBox
    Friend WithEvents txtrotulo01 As System.Windows.Forms.TextBox
    Friend WithEvents Label199 As System.Windows.Forms.Label
    Friend WithEvents txtmsgcabecalho As System.Windows.Forms.TextBox
    Friend WithEvents chkcupomclassicoOs As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage19 As System.Windows.Forms.TabPage
    Friend WithEvents txtpastaarquivosservidor As System.Windows.Forms.TextBox
    Friend WithEvents txtcaminhoraizftp As System.Windows.Forms.TextBox
    Friend WithEvents Label204 As System.Windows.Forms.Label
    Friend WithEvents Label205 As System.Windows.Forms.Label
    Friend WithEvents txtsenhaftp As System.Windows.Forms.TextBox
    Friend WithEvents Label203 As System.Windows.Forms.Label
    Friend WithEvents txtftpserver As System.Windows.Forms.TextBox
    Friend WithEvents Label200 As System.Windows.Forms.Label
    Friend WithEvents Label201 As System.Windows.Forms.Label
    Friend WithEvents txtusuarioftp As System.Windows.Forms.TextBox
    Friend WithEvents Label202 As System.Windows.Forms.Label
    Friend WithEvents chkbackupftp As System.Windows.Forms.CheckBox
    Friend WithEvents btn_help_ftp As System.Windows.Forms.Button
    Friend WithEvents chkmanterarquivolocal As System.Windows.Forms.CheckBox
    Friend WithEvents chkpermitirinclusaoprodutoorc As System.Windows.Forms.CheckBox
    Friend WithEvents chkpermitirinclusaoprodutoserv As System.Windows.Forms.CheckBox
    Friend WithEvents Label206 As System.Windows.Forms.Label
    Friend WithEvents txtmsgrptcompentrega As System.Windows.Forms.TextBox
    Friend WithEvents Label207 As System.Windows.Forms.Label
    Friend WithEvents chkconcluirospendentepeca As System.Windows.Forms.CheckBox
    Friend WithEvents chkusarmsgrodapeosnorat As System.Windows.Forms.CheckBox
    Friend WithEvents btnDicacupons As System.Windows.Forms.Button

    ''' <summary>
    ''' Passes the licence key, validity, quantity, version, company name and profile into the
    ''' registration form's default instance and shows it modally.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        frmRegistro.Owner = Me
        frmRegistro.lbllicenca.Text = txtchaveproduto.Text
        frmRegistro.lblvalidade.Text = lblvalidade.Text
        frmRegistro.lblqtdsw.Text = lblqtdsw.Text
        frmRegistro.txtversaosistema.Text = txtversaosistema.Text
        frmRegistro.txtnomerazao.Text = txtNomeRazao.Text
        ' vperfil must be a valid index of cbosysperf's items, because setting SelectedIndex out
        ' of range throws ArgumentOutOfRangeException.
        frmRegistro.cbosysperf.SelectedIndex = vperfil
        frmRegistro.ShowDialog()
        ' Runs only after the modal dialog closes, so anything the dialog saved is shown again
        ' here.
        carregadados()
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Replaces two typed characters with simulated keys and marks the original as handled so it is
    ''' not inserted.
    ''' </summary>
    Private Sub frmParametros_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Enter (char 13) is turned into Tab, which moves focus to the next control instead of
        ' submitting or adding a newline.
        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
        ' A single quote (char 39) is never typed into a field; an End keystroke is sent in its
        ' place.
        If e.KeyChar = Convert.ToChar(39) Then
            e.Handled = True
            SendKeys.Send("{END}")
        End If
    End Sub

    Private Sub frmParametros_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.TabControl1.TabPages.Remove(TabPage2)
        Me.TabControl2.TabPages.Remove(TabPage17)
        ConfigForm(Me)
        Me.txtSmsCobranca.BackColor = Color.Black
        Me.txtSmsCobranca.ForeColor = Color.Yellow
        Me.txtSmsOrcamento.BackColor = Color.Black
        Me.txtSmsOrcamento.ForeColor = Color.Yellow
        ' The tag doubles as the table name given to gravaLog, lowercased to "tbparametros" there.
        Me.Tag = "TBPARAMETROS"
        Me.TabPage2.Visible = False
        Me.TabPage2.Enabled = False
        Me.Label70.Visible = False
        Me.cborptnfservicos.Visible = False
        ' With the "PRO" edition TabPage17 stays on the control but is hidden and disabled. Any
        ' other edition removes it and turns vEnviarOSw off.
        If versaoComercial() = "PRO" Then
            TabPage17.Visible = False
            TabPage17.Enabled = False
        Else
            Me.TabControl2.TabPages.Remove(TabPage17)
            Me.TabPage17.Enabled = False
            vEnviarOSw = False
        End If
        MontaUf(cboUF)
        ' Each call fills a combo from the named table and display column. The Condicao variants
        ' add a column, operator and value filter; for example, cborptos only gets reports whose
        ' nm_rpt matches "%M_OS%".
        EncheCombo(cbocodcondicaopgpadrao, "tbcondicoespgto", "Descricao", 0, 1)
        EncheCombo(cbocodcondicaopgtoavista, "tbcondicoespgto", "Descricao", 0, 1)
        EncheCombo(cbocodcontabilvendaavista, "tbcodcontabil", "Descricao", 0, 1)
        EncheCombo(cbocodcontabilprestacaoservicos, "tbcodcontabil", "Descricao", 0, 1)
        EncheComboCondicao(cbocodclienteconsumidor, "tbclientes", "nomerazao", 0, 6, "nomerazao", "LIKE", "CONSUMIDOR")
        EncheCombo(cbocodcontabilcomissaoos, "tbcodcontabil", "Descricao", 0, 1)
        EncheComboCondicao(cborptos, "tbrelatorios", "ds_relatorio", 0, 1, "nm_rpt", "like", "%M_OS%")
        ' The filter value is the literal '' text, so only users with an empty motivobloqueio are
        ' offered as the default technician.
        EncheComboCondicao(cbocodtecnicopadrao, "tbusuario", "usuario", 0, 1, "motivobloqueio", "=", "''")
        EncheComboCondicao2(cborptcompvendas, "tbrelatorios", "ds_relatorio", 0, 1, "ds_relatorio", "like", "%VENDA%", "gp_relatorio", "=", "9")
        EncheComboCondicao(cborptnfservicos, "tbrelatorios", "ds_relatorio", 0, 1, "ds_relatorio", "like", "%NF%")
        EncheComboCondicao2(cborptorcvendas, "tbrelatorios", "ds_relatorio", 0, 1, "ds_relatorio", "like", "%VENDA%", "gp_relatorio", "=", "9")
        EncheComboCondicao(cborptorcservicos, "tbrelatorios", "ds_relatorio", 0, 1, "ds_relatorio", "like", "%ORÇAMENTO%")
        EncheCombo(cbocodcontabilcomissaovenda, "tbcodcontabil", "Descricao", 0, 1)
        EncheCombo(cbocodformapgdinheiro, "tbformaefetivapg", "Descricao", 0, 1)
        EncheCombo(cbocodformapgcheque, "tbformaefetivapg", "Descricao", 0, 1)
        EncheCombo(cbocodcontabilcomissaoos, "tbcodcontabil", "Descricao", 0, 1)
        EncheCombo(cbocodcontabilcomissaoos, "tbcodcontabil", "Descricao", 0, 1)
        EncheCombo(cbocodcontabilaquisicaoprodutos, "tbcodcontabil", "Descricao", 0, 1)
        EncheCombo(cbocodcontabilfretes, "tbcodcontabil", "Descricao", 0, 1)
        EncheCombo(cbocodcontabilvales, "tbcodcontabil", "descricao", 0, 1)
        EncheCombo(cbocodcontabilcompensacaovale, "tbcodcontabil", "descricao", 0, 1)
        EncheCombo(cboTipoEquipamento, "tbtipoequipamento", "descricao", 0, 1)
        ' The list is cleared before the loop, so loading again does not duplicate entries. The
        ' loop adds exactly 25 items, COM1 through COM25.
        Me.cboportasms.Items.Clear()
        For k As Integer = 1 To 25
            cboportasms.Items.Add("COM" & k)
        Next
        enchecombosms()
        carregaImpressoras()
        carregadados()
        ' Logs the access after carregadados has run, passing vdadosoriginais and vdadosatuais as
        ' they stand at that point.
        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.acessar, "", 0, vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)

        ' Each colour button's BackColor shows the colour currently held in the matching global
        ' variable.
        btnCorFundo.BackColor = vCorFundoFormulario
        btnCorPesquisa.BackColor = vcorFundoFormPesq
        btnCampoAtual.BackColor = vCorDestaqueCampo
        btnCampoPadrao.BackColor = vCorPadraoCampo
        btnCorFontes.BackColor = vCorFontes
        btncorStatus0.BackColor = vcorStatus0
        btncorStatus1.BackColor = vcorStatus1
        btncorStatus2.BackColor = vcorStatus2
        btncorStatus3.BackColor = vcorStatus3
        btncorStatus4.BackColor = vcorStatus4
        btncorStatus5.BackColor = vcorStatus5

        ' These colours come from user settings rather than globals.
        Button5.BackColor = My.Settings.corOrcIniciado
        Button2.BackColor = My.Settings.corOrcNaoRealizado
        Button6.BackColor = My.Settings.corOrcAguardaAprovacao
        Button9.BackColor = My.Settings.corEmAndamento
        Button10.BackColor = My.Settings.corConcluido
        Button7.BackColor = My.Settings.corNaoAprovado
        Button8.BackColor = My.Settings.corEntregue

        ' The "VENDAS" profile calls controlesServicos with False.
        If retornaPerfilSistema() = "VENDAS" Then
            controlesServicos(False)
        End If
        Me.txtchaveproduto.Enabled = False
        Me.cbosysperf.Enabled = False
        ' The password button is visible only when vAdmin equals "3"; the comparison result
        ' becomes the Visible value.
        btnShowPsw.Visible = vAdmin = "3"
        labelporta.Text = vPortaBase
        ' The connection labels show the current port, user and server, plus the stored database
        ' password passed through UnEncryptStr.
        labelSenha.Text = UnEncryptStr(vPswBanco, "milero")
        labelusuario.Text = vUserBanco
        labelServidor.Text = vIPServer
    End Sub


    ''' <summary>
    ''' The four items are added in order with prefixes 0 to 3, so each item's SelectedIndex equals
    ''' its numeric prefix.
    ''' </summary>
    Private Sub enchecombosms()
        Me.cbometodoenviosms.Items.Clear()
        Me.cbometodoenviosms.Items.Add("0 - Modem/telefone local")
        Me.cbometodoenviosms.Items.Add("1 - SMSBarato")
        Me.cbometodoenviosms.Items.Add("2 - SMSLegal")
        Me.cbometodoenviosms.Items.Add("3 - LocaSMS")
    End Sub

    ''' <summary>
    ''' Loads the consumer client by vCodClienteConsumidor and acts only when exactly one record
    ''' comes back.
    ''' </summary>
    Private Sub atualizaEnderecoClientePadrao()
        Dim oclicons As New clnclientes
        oclicons.codcliente = vCodClienteConsumidor
        oclicons.buscar()
        If oclicons.NumRegistros = 1 Then
            ' Only a city change triggers the update. If the street or number changed but the city
            ' matches, nothing is written.
            If oclicons.cidadec <> Me.cboCidade.Text Then
                ' The form's address is copied into both the c and e sets of client fields, and
                ' caixapostalc is cleared.
                oclicons.bairroc = txtBairro.Text
                oclicons.logradouroc = txtLogradouro.Text
                oclicons.cepc = mskCEP.Text
                oclicons.cidadec = cboCidade.Text
                oclicons.ufc = cboUF.Text
                oclicons.numeroc = txtNumero.Text
                oclicons.caixapostalc = ""
                oclicons.bairroe = txtBairro.Text
                oclicons.logradouroe = txtLogradouro.Text
                oclicons.cepe = mskCEP.Text
                oclicons.cidadee = cboCidade.Text
                oclicons.ufe = cboUF.Text
                oclicons.numeroe = txtNumero.Text
                Try
                    ' codcliente is set again right before atualizaendereco.
                    oclicons.codcliente = vCodClienteConsumidor
                    oclicons.atualizaendereco()
                Catch ex As Exception
                    ' A failure in atualizaendereco is shown to the user and not rethrown, so the
                    ' caller carries on.
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                End Try
            End If
        End If
    End Sub

End Class

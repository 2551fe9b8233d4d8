' Manages the SMS, backup and printing settings on the parameters form. Choosing an SMS sending
' method loads that method's stored credentials from parameter record 1 into one shared set of
' key, user and password boxes. The balance button then calls the matching ModMileRo query and
' shows the returned count. Both handlers read the combo's SelectedIndex, so they must agree on
' what each index means: 0 is the local group, 1 to 3 have stored credentials, and 4 has only a
' balance query. The other handlers build help text for ModMileRo.ajudaContextual, enable the FTP
' backup fields together, switch dependent labels and checkboxes, and colour text boxes with
' vCorDestaqueCampo on focus and vCorPadraoCampo when focus leaves.
Imports System.Text

Partial Public Class frmParametros
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every change of the method combo. It first resets both groups and clears all
    ''' credential boxes and the balance label, so no key, user, password or balance from the
    ''' previous method stays on screen. Only after that does it reload stored values for indexes
    ''' above 0.
    ''' </summary>
    Private Sub Cbometodoenviosms_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbometodoenviosms.SelectedIndexChanged

        ' Index 0 shows only gbLocal and any higher index shows only gbAPI_SMS. With no selection
        ' (-1), both conditions are false and both groups are hidden.
        gbLocal.Visible = cbometodoenviosms.SelectedIndex = 0
        gbAPI_SMS.Visible = cbometodoenviosms.SelectedIndex > 0
        txtchaveapisms.Text = ""
        txtusuariosms.Text = ""
        txtsenhausuariosms.Text = ""
        lblsaldoSMS.Text = ""

        If cbometodoenviosms.SelectedIndex > 0 Then
            ' Mid is 1-based, so starting at 4 drops the first three characters of the combo text.
            ' For example, "01 Name" becomes "Name" as the group caption. A length longer than
            ' what remains is accepted and simply returns the rest.
            gbAPI_SMS.Text = Mid(cbometodoenviosms.Text, 4, cbometodoenviosms.Text.Length)
            ' The key box starts enabled for every API method. Only indexes 2 and 3 disable it
            ' below.
            txtchaveapisms.Enabled = True

            ' The record found with idparametro = 1 supplies every stored key, user and encrypted
            ' password read in the cases below.
            Dim PA As New clnParametros()
            PA.Buscar("idparametro", 1)

            Select Case cbometodoenviosms.SelectedIndex
                Case 1  'SMS BARATO

                    ' Each case checks only its own key field for DBNull. When that field is null,
                    ' all three boxes stay empty from the clearing above, even if a user or
                    ' password was stored.
                    If Not IsDBNull(PA.chavesms1) Then
                        txtchaveapisms.Text = PA.chavesms1

                        txtusuariosms.Text = PA.usuariosms1
                        ' All three cases decrypt the stored password with UnEncryptStr and the
                        ' same second argument. Whatever writes these fields has to produce values
                        ' that this call can read back.
                        txtsenhausuariosms.Text = UnEncryptStr(PA.senhausuariosms1, "CAT")
                    End If

                Case 2  'Via_SMSLegal
                    If Not IsDBNull(PA.chavesms2) Then
                        ' The following assignment replaces "N/A", so the key box ends up disabled
                        ' and showing chavesms2.
                        txtchaveapisms.Text = "N/A"
                        txtchaveapisms.Enabled = False
                        txtchaveapisms.Text = PA.chavesms2 'SMS legal normalmente não usa chave, mas está informando abaixo para saber apenas que é "chave"

                        txtusuariosms.Text = PA.usuariosms2
                        txtsenhausuariosms.Text = UnEncryptStr(PA.senhausuariosms2, "CAT")
                    End If

                Case 3  'Via_LocaSMS

                    If Not IsDBNull(PA.chavesms3) Then
                        ' For this index the stored key is never shown. The box keeps "N/A", which
                        ' is not empty and therefore passes the key check that BtnSaldoSMS_Click
                        ' applies to index 3.
                        txtchaveapisms.Text = "N/A"
                        txtchaveapisms.Enabled = False

                        txtusuariosms.Text = PA.usuariosms3
                        txtsenhausuariosms.Text = UnEncryptStr(PA.senhausuariosms3, "CAT")
                    End If
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Clears the balance label, then branches on the selected method. Indexes 1 to 3 check the
    ''' boxes first and show a warning instead of querying when any are empty. Every branch that
    ''' queries appends " mensagens" to the returned string and warns when it is exactly "0". With
    ''' index 0 or no selection, nothing matches and the label stays empty.
    ''' </summary>
    Private Sub BtnSaldoSMS_Click(sender As Object, e As EventArgs) Handles btnSaldoSMS.Click

        lblsaldoSMS.Text = ""
        Dim s As String

        ' Index 1 requires the key, user and password boxes to all be filled.
        If cbometodoenviosms.SelectedIndex = 1 Then 'sms barato
            If txtchaveapisms.Text = "" Or txtusuariosms.Text = "" Or txtsenhausuariosms.Text = "" Then
                MsgBox("Necessário informar a usuário/senha", MsgBoxStyle.Exclamation, Me.Text)
            Else
                s = ""
                ' Only the key box is passed to the query for index 1. Key, user and password
                ' decide whether the query runs at all.
                s = ModMileRo.consultarSaldoSMSVia_SMSbarato(txtchaveapisms.Text)

                ' The zero check compares whole strings. A result such as "00" or " 0" is
                ' displayed but produces no warning, because this branch does not trim.
                lblsaldoSMS.Text = s & " mensagens"
                If s = "0" Then
                    MsgBox("Não há saldo para envio de SMSs através desse canal", MsgBoxStyle.Exclamation, Me.Text)
                End If
            End If

        ElseIf cbometodoenviosms.SelectedIndex = 2 Then 'via_SMSLegal
            'login do smslegal não é a chave, mas sim o próprio login.
            If txtusuariosms.Text = "" Or txtsenhausuariosms.Text = "" Then
                MsgBox("Necessário informar a usuário/senha", MsgBoxStyle.Exclamation, Me.Text)
            Else
                s = ""
                ' This query takes no arguments, so the boxes only decide whether it runs. Edited
                ' values that have not been saved are not passed to it.
                s = ModMileRo.consultarSaldoSMSVia_SMSLegal()
                ' Removes every line feed and every "OK" substring (case-sensitive), then trims
                ' the ends. For example, "OK" & vbLf & "150" becomes "150", and the label shows
                ' "150 mensagens".
                s = s.Replace(vbLf, "").Replace("OK", "").Trim()

                lblsaldoSMS.Text = s & " mensagens"
                If s = "0" Then
                    MsgBox("Não há saldo para envio de SMSs através desse canal", MsgBoxStyle.Exclamation, Me.Text)
                End If
            End If

        ElseIf cbometodoenviosms.SelectedIndex = 3 Then 'via_LocaSMS

            ' Index 3, like index 1, also requires the key box to be filled.
            If txtchaveapisms.Text = "" Or txtusuariosms.Text = "" Or txtsenhausuariosms.Text = "" Then
                MsgBox("Necessário informar a usuário API/senha API", MsgBoxStyle.Exclamation, Me.Text)
            Else
                s = ""
                ' The index 3 result gets no cleanup, so it is shown as returned, and only an
                ' exact "0" triggers the warning.
                s = ModMileRo.consultarSaldoSMSVia_LocaSMS()

                lblsaldoSMS.Text = s & " mensagens"
                If s = "0" Then
                    MsgBox("Não há saldo para envio de SMSs através desse canal", MsgBoxStyle.Exclamation, Me.Text)
                End If
            End If
        ElseIf cbometodoenviosms.SelectedIndex = 4 Then
            If txtusuariosms.Text = "" Or txtsenhausuariosms.Text = "" Then

            End If

            s = ""
            s = ModMileRo.consultarSaldoSMSVia_COMTELE()
            ' Applies the same cleanup as index 2. For example, "OK 25" becomes " 25" after the
            ' replace and "25" after Trim.
            s = s.Replace(vbLf, "").Replace("OK", "").Trim()

            lblsaldoSMS.Text = s & " mensagens"
            If s = "0" Then
                MsgBox("Não há saldo para envio de SMSs através desse canal", MsgBoxStyle.Exclamation, Me.Text)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds the help text for the SMS API option as paragraphs, each followed by
    ''' Environment.NewLine, with lines holding a single space acting as blank separators. The
    ''' finished string, the title and this form are handed to ModMileRo.ajudaContextual for
    ''' display. The numbered entries list the providers in the same order as the case comments for
    ''' combo indexes 1 to 3 above.
    ''' </summary>
    Private Sub Btn_help_sms_api_Click(sender As Object, e As EventArgs) Handles btn_help_sms_api.Click

        Dim vTitulo As String = "Entendendo o envio de SMS via APIs de terceitos"
        Dim vMsg As New StringBuilder()

        vMsg.Append("A partir da versão 1.4.0.2, o CAT passou a permitir o envio de SMSs utilizando serviços disponibilizados pela internet por empresas especializadas").Append(Environment.NewLine)
        vMsg.Append(" ").Append(Environment.NewLine)
        vMsg.Append("Para que isso ocorra, você deve possuir créditos junto à essas empresas, ou seja, você deve adquirir pacotes de envio com elas em seus respectivos sites.").Append(Environment.NewLine)
        vMsg.Append(" ").Append(Environment.NewLine)
        vMsg.Append("O CAT e seu desenvolvedor, não possui nenhum vínculo com essas empresas e o uso é opcional. Trata-se de uma alternativa ao uso do modem/celular ligado direto no computador. Geralmente são mais eficazes.").Append(Environment.NewLine)
        vMsg.Append(" ").Append(Environment.NewLine)
        vMsg.Append(" ").Append(Environment.NewLine)
        vMsg.Append("Abaixo a relação das empresas homologadas no CAT até o momento:").Append(Environment.NewLine)
        vMsg.Append(" ").Append(Environment.NewLine)
        vMsg.Append("1 - SMSBarato:").Append(Environment.NewLine)
        vMsg.Append("    Site: www.smsbarato.com.br ").Append(Environment.NewLine)
        vMsg.Append("    Observações: Preço em 17/06/2019 de R$ 0,05 por MSG. Crédito expira em 3 meses. Boa resposta/velocidade nos testes.").Append(Environment.NewLine)
        ' Only the first entry says a key is needed in addition to user and password, which
        ' matches index 1 being the only method whose stored key is shown and left editable in the
        ' selection handler.
        vMsg.Append("    Necessário cadastrar, além do usuário e senha, a chave para acesso.").Append(Environment.NewLine)
        vMsg.Append(" ").Append(Environment.NewLine)
        vMsg.Append("2 - SMSLegal:").Append(Environment.NewLine)
        vMsg.Append("    Site: www.smslegal.com.br ").Append(Environment.NewLine)
        vMsg.Append("    Observações: Preço em 17/06/2019 de R$ 0,07 por MSG (pacote promocional). Ótima resposta/velocidade nos testes.").Append(Environment.NewLine)
        vMsg.Append("    Necessário cadastrar usuário e senha.").Append(Environment.NewLine)
        vMsg.Append(" ").Append(Environment.NewLine)
        vMsg.Append("3 - LocaSMS:").Append(Environment.NewLine)
        vMsg.Append("    Site: www.locasms.com.br ").Append(Environment.NewLine)
        vMsg.Append("    Observações: Preço em 17/06/2019 de R$ 0,03 por MSG. Atenção: Resposta/velocidade muito lenta nos testes (até 10 h!).").Append(Environment.NewLine)
        vMsg.Append("    Necessário cadastrar usuário e senha.").Append(Environment.NewLine)
        vMsg.Append(" ").Append(Environment.NewLine)
        vMsg.Append(" ").Append(Environment.NewLine)
        vMsg.Append("* Importante salientar novamente que não nos reponsabilizamos pela disponibilidade dos serviços dessas empresas. A contratação é individual e diretamente com elas.").Append(Environment.NewLine)
        vMsg.Append(" ").Append(Environment.NewLine)

        ModMileRo.ajudaContextual(Me, vTitulo, vMsg.ToString())

    End Sub

    ''' <summary>
    ''' Each text box gets a GotFocus handler that paints it with vCorDestaqueCampo and, where one
    ''' exists, a LostFocus handler that restores vCorPadraoCampo. Both colours come from the class
    ''' or project scope, so every box highlighted this way shares the same pair.
    ''' </summary>
    Private Sub txtrotulo01_GotFocus(sender As Object, e As EventArgs) Handles txtrotulo01.GotFocus
        txtrotulo01.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtrotulo01_LostFocus(sender As Object, e As EventArgs) Handles txtrotulo01.LostFocus
        txtrotulo01.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtrotulo02_GotFocus(sender As Object, e As EventArgs) Handles txtrotulo02.GotFocus
        txtrotulo02.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtrotulo02_LostFocus(sender As Object, e As EventArgs) Handles txtrotulo02.LostFocus
        txtrotulo02.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtrotulo03_GotFocus(sender As Object, e As EventArgs) Handles txtrotulo03.GotFocus
        txtrotulo03.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtrotulo03_LostFocus(sender As Object, e As EventArgs) Handles txtrotulo03.LostFocus
        txtrotulo03.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtrotulo04_GotFocus(sender As Object, e As EventArgs) Handles txtrotulo04.GotFocus
        txtrotulo04.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtrotulo04_LostFocus(sender As Object, e As EventArgs) Handles txtrotulo04.LostFocus
        txtrotulo04.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtrotulo05_GotFocus(sender As Object, e As EventArgs) Handles txtrotulo05.GotFocus
        txtrotulo05.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtrotulo05_LostFocus(sender As Object, e As EventArgs) Handles txtrotulo05.LostFocus
        txtrotulo05.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtrotulo06_GotFocus(sender As Object, e As EventArgs) Handles txtrotulo06.GotFocus
        txtrotulo06.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtmsgcabecalho_GotFocus(sender As Object, e As EventArgs) Handles txtmsgcabecalho.GotFocus
        txtmsgcabecalho.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub TabPage3_Click(sender As Object, e As EventArgs) Handles TabPage3.Click

    End Sub

    Private Sub btnAtuweb_Click(sender As Object, e As EventArgs) Handles btnAtuweb.Click

    End Sub

    Private Sub txtusuarioftp_GotFocus(sender As Object, e As EventArgs) Handles txtusuarioftp.GotFocus
        txtusuarioftp.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtusuarioftp_LostFocus(sender As Object, e As EventArgs) Handles txtusuarioftp.LostFocus
        txtusuarioftp.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtftpserver_GotFocus(sender As Object, e As EventArgs) Handles txtftpserver.GotFocus
        txtftpserver.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtsenhaftp_GotFocus(sender As Object, e As EventArgs) Handles txtsenhaftp.GotFocus
        txtsenhaftp.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtsenhaftp_LostFocus(sender As Object, e As EventArgs) Handles txtsenhaftp.LostFocus
        txtsenhaftp.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtftpserver_LostFocus(sender As Object, e As EventArgs) Handles txtftpserver.LostFocus
        txtftpserver.BackColor = vCorPadraoCampo
    End Sub

    ''' <summary>
    ''' Sets Enabled on the six FTP backup controls together from one flag. Values are not cleared,
    ''' so a disabled box keeps whatever it held and shows it again when re-enabled. chkbackupftp
    ''' itself is not touched, which keeps the user able to switch the option back on.
    ''' </summary>
    Private Sub camposbackupFTP(pHabilitar As Boolean)
        txtftpserver.Enabled = pHabilitar
        txtusuarioftp.Enabled = pHabilitar
        txtsenhaftp.Enabled = pHabilitar
        txtcaminhoraizftp.Enabled = pHabilitar
        txtpastaarquivosservidor.Enabled = pHabilitar
        chkmanterarquivolocal.Enabled = pHabilitar
    End Sub

    Private Sub chkbackupftp_CheckedChanged(sender As Object, e As EventArgs) Handles chkbackupftp.CheckedChanged
        ' Every toggle of the backup option passes its new checked state directly, so the fields
        ' are usable exactly while FTP backup is checked.
        camposbackupFTP(chkbackupftp.Checked)
    End Sub

    ''' <summary>
    ''' Builds the FTP backup help the same way as the SMS help and shows it through
    ''' ModMileRo.ajudaContextual. The example splits one server path into a root folder and a files
    ''' folder, matching the separate root and files boxes enabled by camposbackupFTP.
    ''' </summary>
    Private Sub btn_help_ftp_Click(sender As Object, e As EventArgs) Handles btn_help_ftp.Click

        Dim vTitulo As String = "Configuração do servidor FTP para arquivos de backup "
        Dim vMsg As New StringBuilder()

        vMsg.Append("Caso a opção Fazer cópia de segurança em servidor FTP (na internet) esteja marcada, o sistema enviará o arquivo de cópia de segurança para o servidor informado nas configurações.").Append(Environment.NewLine)
        vMsg.Append("O servidor é de responsabilidade do usuário do sistema e deve ser contratado junto a um provedor de internet ou ser cocnfigurado em sua rede local. Certifique-se que o servidor possua espaço suficiente para manter os arquivos com segurança. Sugere-se apagar os arquivos mais antigos do servidor com o tempo.").Append(Environment.NewLine)
        vMsg.Append(" ").Append(Environment.NewLine)
        vMsg.Append("Exemplo de configuração: ").Append(Environment.NewLine)
        vMsg.Append(" ").Append(Environment.NewLine)
        vMsg.Append(" Servidor FTP: ftp.seusite.com").Append(Environment.NewLine)
        vMsg.Append(" Usuário: nomeusuario").Append(Environment.NewLine)
        vMsg.Append(" Senha: ************* (senha do usuário do serviço FTP de seu provedor").Append(Environment.NewLine)
        vMsg.Append(" ").Append(Environment.NewLine)
        vMsg.Append(" Se o local onde você irá salvar o arquivo em seu servidor tiver o seguinte caminho ""web/backup/sistemacat"", preencha dessa forma: ").Append(Environment.NewLine)
        vMsg.Append(" Pasta raiz FTP: /web").Append(Environment.NewLine)
        vMsg.Append(" Pasta arquivos: /backup/sistemacat").Append(Environment.NewLine)
        vMsg.Append(" ").Append(Environment.NewLine)
        vMsg.Append(" Manter uma cópia local: Marcado - mantém uma cópia do arquivo na pasta local (recomendado)").Append(Environment.NewLine)
        vMsg.Append(" ").Append(Environment.NewLine)
        vMsg.Append("IMPORTANTE: ").Append(Environment.NewLine)
        vMsg.Append(" ").Append(Environment.NewLine)
        vMsg.Append(" Recomenda-se o uso desse tipo de cópia somente para usuários experientes ou que possuam um suporte técnico permanente.").Append(Environment.NewLine)
        vMsg.Append(" Recomenda-se ainda que os arquivos no destino FTP sejam verificados com alguma frequência para garantia de que realmente estejam sendo salvos corretamente, pois podem ocorrer problemas no destino, como falta de espaço em disco, problemas de permissão, descontinuidade do serviço de FTP por atraso de pagamento ao provedor, etc.").Append(Environment.NewLine)
        vMsg.Append(" ").Append(Environment.NewLine)

        ModMileRo.ajudaContextual(Me, vTitulo, vMsg.ToString())

    End Sub

    ''' <summary>
    ''' Only the caption changes, not the value in the related field. When checked, the number is
    ''' described as a count of days until payment; when unchecked, as the day on which to pay.
    ''' </summary>
    Private Sub chkpagamentocomissaomensal_CheckedChanged(sender As Object, e As EventArgs) Handles chkpagamentocomissaomensal.CheckedChanged
        If chkpagamentocomissaomensal.Checked Then
            Label206.Text = "Qtd. Dias p/ pgto:"
        Else
            Label206.Text = "Pagar todo dia:"
        End If
    End Sub

    ''' <summary>
    ''' Re-enables chkemitirospreenchida first, so unchecking the classic option makes it available
    ''' again. Its previous checked state is not restored, because checking the classic option
    ''' forces it off. cbomostrarcod follows the inverse of the classic option. Both settings are
    ''' ones the coupon help below lists as unavailable in classic print models.
    ''' </summary>
    Private Sub chkcupomclassicoOs_CheckedChanged(sender As Object, e As EventArgs) Handles chkcupomclassicoOs.CheckedChanged

        chkemitirospreenchida.Enabled = True

        cbomostrarcod.Enabled = Not chkcupomclassicoOs.Checked
        If chkcupomclassicoOs.Checked Then
            chkemitirospreenchida.Checked = False
            chkemitirospreenchida.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Builds the coupon printer help with the same paragraph and spacer pattern as the other help
    ''' handlers, then shows it through ModMileRo.ajudaContextual. The text explains why the classic
    ''' models matter for printing without a preview, which is the choice chkcupomclassicoOs
    ''' controls above.
    ''' </summary>
    Private Sub btnDicacupons_Click(sender As Object, e As EventArgs) Handles btnDicacupons.Click
        Dim vTitulo As String = "Configuração do uso de impressoras de Cupons"
        Dim vMsg As New StringBuilder()

        vMsg.Append("O Cat suporta a impressão de Ordens de Serviço, Orçamentos de Produtos e Serviços e alguns outros comprovantes em impressoras de cupons.").Append(Environment.NewLine)
        vMsg.Append(" ").Append(Environment.NewLine)
        vMsg.Append("As impressoras suportadas são as NÃO fiscais, térmicas que utilizem driver do Windows.").Append(Environment.NewLine)
        vMsg.Append("Podem ser as de 80mm (cupons) ou 57/58mm (tickets)").Append(Environment.NewLine)
        vMsg.Append(" ").Append(Environment.NewLine)
        vMsg.Append("O Cat NÃO suporta impressão em impressoras que usem o driver 'Genérico - Somente Texto (Generic Text)' como, por exemplos, antigas impressoras matricias.").Append(Environment.NewLine)
        vMsg.Append(" ").Append(Environment.NewLine)
        vMsg.Append("IMPORTANTE:").Append(Environment.NewLine)
        vMsg.Append(" ").Append(Environment.NewLine)
        vMsg.Append("O Cat possui 2 modelos de impressão de cupons, um gráfico e outro 'Clássico'.").Append(Environment.NewLine)
        vMsg.Append(" ").Append(Environment.NewLine)
        vMsg.Append("Para conseguir imprimir diretamente na impressora de cupons, sem a visualização prévia, é necessário utilizar os modelos CLÁSSICOS.").Append(Environment.NewLine)
        vMsg.Append(" ").Append(Environment.NewLine)
        vMsg.Append("Caso deseje imprimir diretamente na impressora, sem visualização prévia e não queira usar um modelo Clássico, a impressora de cupons deverá estar configurada como a impressora PADRÃO no Windows.").Append(Environment.NewLine)
        vMsg.Append(" ").Append(Environment.NewLine)
        vMsg.Append("Algumas funções não estão disponíveis nos modelos clássicos de impressão, como OS preenchida e QRCode/Código de Barras na OS.").Append(Environment.NewLine)
        vMsg.Append(" ").Append(Environment.NewLine)
        vMsg.Append("Não esqueça de selecionar aqui nessa tela, a sua impressora de Cupons.").Append(Environment.NewLine)
        vMsg.Append(" ").Append(Environment.NewLine)
        vMsg.Append("DICA").Append(Environment.NewLine)
        vMsg.Append(" ").Append(Environment.NewLine)
        vMsg.Append("Se desejar trabalhar com duas impressoras, sendo uma delas para impressão de cupons, sugere-se que deixe a impressora normal (A4) como impressora padrão no Windows e utilize os modelos Clássicos de impressão de cupons.").Append(Environment.NewLine)

        ModMileRo.ajudaContextual(Me, vTitulo, vMsg.ToString())
    End Sub

    Private Sub txtsmtpserver_TextChanged(sender As Object, e As EventArgs) Handles txtsmtpserver.TextChanged

    End Sub
End Class

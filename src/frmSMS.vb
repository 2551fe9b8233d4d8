' Sends SMS text messages either by AT commands to a phone or GPRS modem on a serial port, or
' through one of three web SMS services, chosen by the saved method in parameter record 1. On
' load, that record sets the method, the port list, the pause between messages and the service
' key. The send button checks the number and then takes the modem path or the API path. On the
' modem path, replies that the DataReceived handler gathers in txtRetorno decide the outcome. On
' the API path, the service's reply string decides it. Both paths skip messages already logged
' today, write a log entry, and may also message the client's contacts, with the owner form's name
' picking bulk billing or a single send and the contact flag used.
Imports System.IO.Ports

Public Class frmSMS
    ''' <summary>
    ''' Drag state for moving the form with the mouse: set on left button down, read on move,
    ''' cleared on left button up.
    ''' </summary>
    Dim isMouseDown As Boolean = False
    ''' <summary>
    ''' Holds the negated click point inside the form, so adding it to the screen cursor position
    ''' gives the new form location.
    ''' </summary>
    Dim mouseOffset As Point
    Dim vdadosoriginais, vdadosatuais As Array
    ''' <summary>
    ''' Company phone from the parameters, appended to the payment thank-you text.
    ''' </summary>
    Dim vtelefoneEmpresa As String
    ''' <summary>
    ''' Pause between modem messages in milliseconds, passed straight to Thread.Sleep.
    ''' </summary>
    Dim vintervalosms As Integer
    ''' <summary>
    ''' 0 selects the serial modem; 1, 2 and 3 select the web services handled by enviarSMSAPI.
    ''' </summary>
    Dim vmetodoenviosms As Integer
    ''' <summary>
    ''' Service key from the parameters, filled only for methods 1 to 3; enviarSMSAPI passes it to
    ''' the SMSbarato call only.
    ''' </summary>
    Dim pChave As String

    Private Sub Label1_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Reads parameter record 1 and shapes the form for the chosen send method before the user can
    ''' press anything.
    ''' </summary>
    Private Sub frmSMS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Mono draws the phone picture over the controls placed in front of it, so it is not shown.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then PictureBox1.Visible = False
        txtPorta.Items.Clear()
        ' Fills COM0 to COM10 so the saved portasms can be preselected below.
        For cont As Integer = 0 To 10
            txtPorta.Items.Add("COM" + cont.ToString)
        Next
        Dim wParametro As New clnParametros()
        Call wParametro.Buscar("idparametro", 1)
        vmetodoenviosms = wParametro.metodoenviosms
        txtPorta.Enabled = False
        vtelefoneEmpresa = wParametro.telefone
        ' The parameter is in seconds; for example, intervalosms 3 becomes 3000 ms of sleep
        ' between messages.
        vintervalosms = wParametro.intervalosms * 1000
        For i As Integer = 0 To txtPorta.Items.Count - 1
            If txtPorta.Items.Item(i).ToString = wParametro.portasms Then
                txtPorta.SelectedIndex = i
                Exit For
            End If
        Next
        pChave = ""
        Me.Width = 317
        ' Only the modem method unlocks the port box and the reply box; each of methods 1 to 3
        ' shows the service name and loads its own key. Any other value leaves the defaults set
        ' above.
        Select Case vmetodoenviosms
            Case 0
                btnFechar.BackColor = Color.Black
                Label31.Text = "Porta onde o celular/modem GPRS está conectado:"
                txtPorta.Enabled = True
                txtRetorno.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
                txtRetorno.Enabled = True
            Case 1
                Label31.Text = "Enviar via SMSBarato"
                pChave = wParametro.chavesms1
                btnOk.Visible = True
                ' Painting the background in the same colour as TransparencyKey makes the form's
                ' background see-through, and this happens only for method 1.
                Me.BackColor = Color.Blue
                TransparencyKey = Color.Blue
            Case 2
                Label31.Text = "Enviar via SMS Legal"
                pChave = wParametro.chavesms2
                btnOk.Visible = True
            Case 3
                Label31.Text = "Enviar via LocaSMS"
                pChave = wParametro.chavesms3
                btnOk.Visible = True
        End Select
        btnConectar.Visible = vmetodoenviosms = 0

        ' Either branch rebuilds txtPorta, so the list built above is replaced. Modem mode lists
        ' the ports the system reports, and every other method gets the single entry INTERNET.
        If vmetodoenviosms = 0 Then
            txtPorta.Items.Clear()
            txtPorta.Items.Clear()
            Try
                Dim ports As String() = SerialPort.GetPortNames()
                Dim port As String
                For Each port In ports
                    txtPorta.Items.Add(port)
                Next
                If txtPorta.Items.Count > 0 Then
                    ' The first detected port is the default, and the global vPortaModemSMS
                    ' replaces it when it is among the detected ports.
                    txtPorta.SelectedIndex = 0
                    For i As Integer = 0 To txtPorta.Items.Count - 1
                        If txtPorta.Items.Item(i) = vPortaModemSMS Then
                            txtPorta.SelectedIndex = i
                            Exit For
                        End If
                    Next
                Else
                    MsgBox("Não foi detectado telefone/modem. Nenhuma porta disponível", MsgBoxStyle.Exclamation, Me.Text)
                End If
            Catch ex As Exception
                ' If port detection throws, COM1 to COM25 are offered without a selection and no
                ' message is shown.
                For cont As Integer = 1 To 25
                    txtPorta.Items.Add("COM" & cont)
                Next
            End Try
            chkFechar.Checked = False
            btnOk.Visible = True
            btnOk.Enabled = True
            ' DataReceived runs on a worker thread and writes txtRetorno directly; turning this
            ' check off keeps that write from raising an exception.
            Form.CheckForIllegalCrossThreadCalls = False
        Else
            txtPorta.Items.Clear()
            txtPorta.Items.Add("INTERNET")
            txtPorta.SelectedIndex = 0
        End If


        txtNumero.Enabled = False
        txtRetorno.Text = ""
        ' The form needs an Owner before it loads, since Me.Owner.Name is read here and drives the
        ' send logic. The billing screen starts with an empty text because the bulk send fills in
        ' the template itself.
        If Me.Owner.Name = "frmConsultaContasAReceber" Then
            txtMensagem.Text = ""
        End If
    End Sub


    ''' <summary>
    ''' Reopens PortaSerial under a new name only. Baud rate, handshake and the other settings stay
    ''' as they were last set. It returns False after showing the error, and the port is left
    ''' closed.
    ''' </summary>
    Private Function abrePorta(ByVal pPorta As String) As Boolean
        If PortaSerial.IsOpen = True Then PortaSerial.Close()
        Try
            PortaSerial.PortName = pPorta
            PortaSerial.Open()
        Catch ex As Exception
            MsgBox("Erro tentando abrir a porta " + pPorta + Chr(13) + ex.Message, _
            MsgBoxStyle.Exclamation, Me.Text)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Opens the port chosen in txtPorta with full line settings. These settings stay on
    ''' PortaSerial and are reused when abrePorta later reopens it by name only.
    ''' </summary>
    Private Sub ButtonCONECTAR_Click(sender As System.Object, e As System.EventArgs) Handles btnConectar.Click

        If PortaSerial.IsOpen = True Then PortaSerial.Close()
        Try
            With PortaSerial
                .PortName = txtPorta.Text
                .BaudRate = 115700
                .Parity = Parity.None
                .StopBits = StopBits.One
                .DataBits = 8
                .Handshake = Handshake.RequestToSend
                .DtrEnable = True
                .RtsEnable = True
                .NewLine = vbCrLf
                .Open()
            End With

            ' After a successful open, the user may type the number but not the message, and the
            ' send button is shown.
            btnConectar.Visible = False
            btnOk.Visible = True
            txtNumero.Enabled = True
            txtMensagem.Enabled = False

        Catch ex As Exception
            ' The port is closed here only when the exception text equals this exact access-denied
            ' message; any other failure just shows the message.
            If ex.Message = "O acesso à porta " + txtPorta.Text + " foi negado." Then PortaSerial.Close()
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Me.Text)
        End Try

    End Sub
    ''' <summary>
    ''' Closes and disposes the port. It runs at the end of every modem send that got a port, and
    ''' when the form closes.
    ''' </summary>
    Private Sub fecharPorta()
        If PortaSerial.IsOpen = True Then PortaSerial.Close()
        PortaSerial.Dispose()

    End Sub
    ''' <summary>
    ''' True when the log already has an entry for this client today whose text matches pTexto.
    ''' Duplicate detection therefore hinges on the exact log text: a different number, amount or
    ''' wording counts as a new message.
    ''' </summary>
    Public Function jaEnviouHoje(ByVal pTexto As String, ByVal pIdCliente As String) As Boolean
        Dim retorno As Boolean = False
        Dim wLog As New clnLog()
        wLog.BuscarLogOutro(pTexto, pIdCliente, Date.Today.ToShortDateString)
        If wLog.NumRegistros > 0 Then
            retorno = True
        End If
        Return retorno
    End Function

    ''' <summary>
    ''' Rejects numbers that fail the mobile-number check before anything is sent. Methods 1 to 3
    ''' share one routine that picks the service itself, and any other method value sends nothing.
    ''' </summary>
    Private Sub ButtonENVIAR_Click(sender As System.Object, e As System.EventArgs) Handles btnOk.Click
        If isValidTelefoneCelularSemMasc(txtNumero.Text) = False Then
            MsgBox("O número de celular informado não é válido!", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Select Case vmetodoenviosms
            Case 0
                enviaSMSviatel()
            Case 1
                enviarSMSAPI()
            Case 2
                enviarSMSAPI()
            Case 3
                enviarSMSAPI()
        End Select
    End Sub
    ''' <summary>
    ''' When copiasms is on and a company mobile is set, it sends the same text to that mobile,
    ''' followed by " Para: " and the client number. The number is stripped of brackets, dashes and
    ''' spaces first, so "(12) 3456-7890" becomes "1234567890".
    ''' </summary>
    Private Sub enviarMensagemRementente(pMensagem As String, pCelularCliente As String)
        Dim wParam As New clnParametros
        Call wParam.Buscar("idparametro", 1)
        If wParam.copiasms Then
            If Not IsDBNull(wParam.celularempresasms) Then
                If wParam.celularempresasms <> "" Then
                    Dim vtelefone2 As String = Replace(Replace(Replace(Replace(wParam.celularempresasms, "(", ""), ")", ""), "-", ""), " ", "")
                    ' A short pause so the modem is given time between the client message and the
                    ' copy.
                    Threading.Thread.Sleep(100)
                    enviarMensagem(vtelefone2, pMensagem + " Para: " + pCelularCliente)
                End If
            End If
        End If
    End Sub
    Private Sub enviarMensagem(pNumeroDestino As String, pMensagem As String)
        ' Replies are appended asynchronously by DataReceived, and txtRetorno is cleared once per
        ' send, so the ERROR scans at the end see the replies to every message of that send.
        ' The order matters. AT&F restores factory settings, so text mode (CMGF=1) and the service
        ' centre (CSCA) must be set after it, and CMGS only accepts plain text once text mode is
        ' on. The 100 ms pauses give the modem time to take each command, because replies are
        ' never read here.
        PortaSerial.Write("AT" + Chr(13) + Chr(10))
        Threading.Thread.Sleep(100)
        PortaSerial.Write("AT&F" + Chr(13) + Chr(10))
        Threading.Thread.Sleep(100)
        PortaSerial.Write("AT+CMGF=1" + Chr(13) + Chr(10))

        ' The service centre is set only when vNumeroSMSC has a value; otherwise no CSCA command
        ' is sent.
        If vNumeroSMSC <> "" Then

            Threading.Thread.Sleep(100)
            PortaSerial.Write("AT+CSCA=" + Chr(34) + vNumeroSMSC + Chr(34) + Chr(13) + Chr(10))
        End If


        Threading.Thread.Sleep(100)
        PortaSerial.Write("AT+CMGS=" + Chr(34) + pNumeroDestino + Chr(34) + Chr(13) + Chr(10))
        Threading.Thread.Sleep(100)
        ' Chr(26) is Ctrl-Z, which ends the text typed after the CMGS prompt and tells the modem
        ' to send it.
        PortaSerial.Write(pMensagem + Chr(26))
    End Sub

    Private Sub TextBoxMODEM_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtRetorno.TextChanged


    End Sub

    ''' <summary>
    ''' ReadExisting returns whatever is buffered at that moment, so one modem reply may arrive over
    ''' several events; each chunk is appended with its own line break.
    ''' </summary>
    Private Sub PortaSerial_DataReceived(sender As System.Object, e As System.IO.Ports.SerialDataReceivedEventArgs) Handles PortaSerial.DataReceived
        Dim dadosRecebidos As String = Convert.ToString(PortaSerial.ReadExisting())
        txtRetorno.Text += dadosRecebidos + Chr(13) + Chr(10)
    End Sub

    Private Sub TextBoxNUMERO_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtNumero.TextChanged

    End Sub

    Private Sub TextBoxNUMERO_LostFocus(sender As Object, e As System.EventArgs) Handles txtNumero.LostFocus
        ' Removes brackets, dashes and spaces when leaving the field, so "(12) 3456-7890" becomes
        ' "1234567890" before validation and sending.
        txtNumero.Text = Replace(Replace(Replace(Replace(txtNumero.Text, "(", ""), ")", ""), "-", ""), " ", "")
    End Sub
    Private Sub TextBoxTEXTO_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtMensagem.TextChanged
        ' Counts down from the 160-character limit. For example, a 170-character text shows -10,
        ' and the warning box appears on each change while the count stays below zero.
        Dim restam As Integer = 160 - txtMensagem.TextLength
        LabelRESTO.Text = restam
        If restam < 0 Then MsgBox("Texto maior que 160 caracteres", MsgBoxStyle.Exclamation, Me.Text)
    End Sub

    Private Sub frmSMS_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Call fecharPorta()
    End Sub
    ''' <summary>
    ''' Sends over the modem. When owned by the receivables screen it sends one message per selected
    ''' open row, plus copies to the flagged contacts. Otherwise it sends the typed text to
    ''' txtNumero and to the contacts flagged for the owner form. Afterwards it judges the outcome
    ''' from the modem replies and closes the port.
    ''' </summary>
    Private Sub enviaSMSviatel()
        Dim vTelefoneCliente As String = ""
        Dim vMensagem As String = ""
        Dim precisaEnviarSMS As Boolean = True
        Dim vStringLog As String = ""
        Dim continuar As Boolean = False
        ' This opens the saved vPortaModemSMS, not the txtPorta selection. Each retry reopens
        ' vPortaModemSMS after frmPortaModem closes, so only a change the dialog makes to it
        ' changes the port tried. The questions stop once it opens.
        Dim vExisteConexao As Boolean = abrePorta(vPortaModemSMS)
        If vExisteConexao = False Then
            Do While MsgBox("Porta para modem/celular não está aberta/não foi encontrada!" & Chr(10) & _
            "Deseja informar outra porta?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text) = MsgBoxResult.Yes
                frmPortaModem.Owner = Nothing
                frmPortaModem.Owner = Me
                frmPortaModem.ShowDialog()
                vExisteConexao = abrePorta(vPortaModemSMS)
                If vExisteConexao Then
                    continuar = True
                    Exit Do
                End If
            Loop
        Else
            continuar = True
        End If

        ' The user declined to pick another port, so nothing is sent and the buttons are left as
        ' they were.
        If continuar = False Then
            Exit Sub
        End If
        Try
            ' Cleared once per send, so the ERROR scan at the end covers only replies to this run.
            Me.txtRetorno.Clear()
            Dim wformorigem As String = Me.Owner.Name
            'ENVIAR SMS PARA DIVERSOS NUMEROS
            If wformorigem = "frmConsultaContasAReceber" Then
                Dim wParamSMS As New clnParametros
                Call wParamSMS.Buscar("idparametro", 1)
                ' Shows the billing template; each row's text is still built separately below.
                txtMensagem.Text = wParamSMS.smscobranca
                wParamSMS = Nothing
                Dim vSMS2 As String = ""
                ' A row is sent only when its amount is above zero and its selection box is
                ' checked; CDec throws on a value that is not numeric, and the outer Catch then
                ' ends the whole run.
                For cont = 0 To frmConsultaContasAReceber.Dgv1.Rows.Count - 1
                    If CDec(frmConsultaContasAReceber.Dgv1.Rows(cont).Cells("valor").Value) > 0 And frmConsultaContasAReceber.Dgv1.Rows(cont).Cells("selecao").Value = True Then
                        vSMS2 = ""
                        vTelefoneCliente = Replace(Replace(Replace(Replace(frmConsultaContasAReceber.Dgv1.Rows(cont).Cells("celularcliente").Value.ToString, "(", ""), ")", ""), "-", ""), " ", "")
                        ' A row with any amount paid gets a thank-you text; otherwise geraMensagem
                        ' builds a reminder from that row's values.
                        If CDec(frmConsultaContasAReceber.Dgv1.Rows(cont).Cells("valorpago").Value) > 0 Then
                            vSMS2 = "Identificamos o pagamento no valor de R$ " & frmConsultaContasAReceber.Dgv1.Rows(cont).Cells("valorpago").Value & ". " & vNomeRazao & " agradece. " & vtelefoneEmpresa
                            ' Mid is 1-based, so a 175-character text keeps characters 1 to 160.
                            vSMS2 = Mid(vSMS2, 1, 160)
                            vStringLog = "Envio SMS - Agradecimento Pagamento " & Replace(vSMS2, Chr(13), " ") & ". Para: " & vTelefoneCliente & " Valor R$ " & frmConsultaContasAReceber.Dgv1.Rows(cont).Cells("valorpago").Value
                        Else
                            vSMS2 = geraMensagem(2, 1, frmConsultaContasAReceber.Dgv1.Rows(cont).Cells("cliente").Value, frmConsultaContasAReceber.Dgv1.Rows(cont).Cells("valor").Value, frmConsultaContasAReceber.Dgv1.Rows(cont).Cells("multa").Value, frmConsultaContasAReceber.Dgv1.Rows(cont).Cells("juros").Value, frmConsultaContasAReceber.Dgv1.Rows(cont).Cells("valoracobrar").Value, frmConsultaContasAReceber.Dgv1.Rows(cont).Cells("idcc").Value, FormatDateTime(frmConsultaContasAReceber.Dgv1.Rows(cont).Cells("vencimento").Value), frmConsultaContasAReceber.Dgv1.Rows(cont).Cells("historico").Value, "")
                            vSMS2 = Mid(vSMS2, 1, 160)
                            vStringLog = "Envio SMS - Lembrete de Cobrança vencto " & Replace(vSMS2, Chr(13), " ") & ". Para: " & vTelefoneCliente & " Valor R$ " & frmConsultaContasAReceber.Dgv1.Rows(cont).Cells("valor").Value
                        End If

                        ' The bulk send always checks for duplicates, whatever chkNaoReenviar
                        ' says. A skipped message is still logged below, because erro stays False.
                        precisaEnviarSMS = Not jaEnviouHoje(vStringLog, frmConsultaContasAReceber.Dgv1.Rows(cont).Cells("idcliente").Value.ToString)
                        txtNumero.Text = vTelefoneCliente
                        Dim erro As Boolean = False
                        ' A row with no mobile number gets no message and no log entry, but its
                        ' contacts are still processed.
                        If vTelefoneCliente <> "" Then
                            Try
                                If precisaEnviarSMS Then
                                    enviarMensagem(vTelefoneCliente, vSMS2)
                                End If

                            Catch ex As Exception
                                gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, "Envio SMS - Erro no envio para o telefone " & vTelefoneCliente & ".", frmConsultaContasAReceber.Dgv1.Rows(cont).Cells("idcliente").Value.ToString, vdadosoriginais, vdadosatuais, "")
                                erro = True
                            End Try
                            ' Waits vintervalosms after each client attempt so messages are spaced
                            ' out for the modem.
                            Threading.Thread.Sleep(vintervalosms)
                            If erro = False Then gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, vStringLog, frmConsultaContasAReceber.Dgv1.Rows(cont).Cells("idcliente").Value.ToString, vdadosoriginais, vdadosatuais, "")
                        End If

                        Dim telefonecontato As String = ""
                        Dim nomecontato As String = ""
                        Try
                            Dim wContatos As New clnclientecontatos
                            Dim vDataSet As DataSet
                            ' Contacts are loaded by client id. Only those with sms_cobranca set
                            ' and a phone number are messaged.
                            vDataSet = wContatos.pesquisar("codcliente", "=", frmConsultaContasAReceber.Dgv1.Rows(cont).Cells("idcliente").Value.ToString, "System.Integer")
                            For i As Integer = 0 To vDataSet.Tables(0).Rows.Count - 1
                                telefonecontato = Replace(Replace(Replace(Replace((vDataSet.Tables(0).Rows(i).Item("telefone").ToString), "(", ""), ")", ""), "-", ""), " ", "")
                                nomecontato = vDataSet.Tables(0).Rows(i).Item("nomecontato").ToString
                                If vDataSet.Tables(0).Rows(i).Item("sms_cobranca") = True Then
                                    If telefonecontato <> "" Then
                                        txtNumero.Text = telefonecontato
                                        If CDec(frmConsultaContasAReceber.Dgv1.Rows(cont).Cells("valorpago").Value) > 0 Then
                                            vSMS2 = "Identificamos o pagamento no valor de R$ " & frmConsultaContasAReceber.Dgv1.Rows(cont).Cells("valorpago").Value & ". " & vNomeRazao & " agradece. " & vtelefoneEmpresa
                                            vSMS2 = Mid(vSMS2, 1, 160)
                                            ' This log text includes the contact's name and
                                            ' number, so duplicate checks run per contact rather
                                            ' than per client.
                                            vStringLog = "Envio SMS - Agradecimento Pagamento " & Replace(vSMS2, Chr(13), " ") & ". Para: " & nomecontato & " " & telefonecontato & " Valor R$ " & frmConsultaContasAReceber.Dgv1.Rows(cont).Cells("valorpago").Value & " Para " & nomecontato & " " & telefonecontato & " "
                                        Else
                                            vSMS2 = geraMensagem(2, 1, frmConsultaContasAReceber.Dgv1.Rows(cont).Cells("cliente").Value, frmConsultaContasAReceber.Dgv1.Rows(cont).Cells("valor").Value, frmConsultaContasAReceber.Dgv1.Rows(cont).Cells("multa").Value, frmConsultaContasAReceber.Dgv1.Rows(cont).Cells("juros").Value, frmConsultaContasAReceber.Dgv1.Rows(cont).Cells("valoracobrar").Value, frmConsultaContasAReceber.Dgv1.Rows(cont).Cells("idcc").Value, FormatDateTime(frmConsultaContasAReceber.Dgv1.Rows(cont).Cells("vencimento").Value), frmConsultaContasAReceber.Dgv1.Rows(cont).Cells("historico").Value, "")
                                            vSMS2 = Mid(vSMS2, 1, 160)
                                            vStringLog = "Envio SMS - Lembrete de Cobrança vencto " & Replace(vSMS2, Chr(13), " ") & ". Para: " & nomecontato & " " & telefonecontato & " "
                                        End If
                                        precisaEnviarSMS = Not jaEnviouHoje(vStringLog, frmConsultaContasAReceber.Dgv1.Rows(cont).Cells("idcliente").Value.ToString)
                                        ' A contact whose number equals the client's is skipped,
                                        ' because that number was already handled above. For other
                                        ' contacts the entry is logged even when the duplicate
                                        ' check stopped the send.
                                        If vTelefoneCliente <> telefonecontato Then
                                            Threading.Thread.Sleep(vintervalosms)
                                            If precisaEnviarSMS Then
                                                enviarMensagem(telefonecontato, vSMS2)
                                            End If
                                            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, vStringLog, frmConsultaContasAReceber.Dgv1.Rows(cont).Cells("idcliente").Value.ToString, vdadosoriginais, vdadosatuais, "")
                                        End If
                                    End If
                                End If
                            Next
                            vDataSet.Dispose()
                            wContatos = Nothing
                        Catch ex As Exception
                            ' One exception ends the contact loop for this row, and the error
                            ' names the contact being processed at that moment.
                            gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, "Envio SMS - Erro no envio para o telefone " & telefonecontato & " do contato " & nomecontato & ".", frmConsultaContasAReceber.Dgv1.Rows(cont).Cells("idcliente").Value.ToString, vdadosoriginais, vdadosatuais, "")
                        End Try
                        Threading.Thread.Sleep(vintervalosms)
                    End If
                Next
                ' A final wait so the last replies can reach txtRetorno before it is scanned.
                Threading.Thread.Sleep(vintervalosms)
                ' With no ERROR in the replies, the run is reported as finished. Otherwise each
                ' known CMS error code found shows its own explanation, and a reply holding
                ' several codes shows several boxes.
                Dim vRETORNO As Integer = InStr(1, Me.txtRetorno.Text, "ERROR")
                If vRETORNO = 0 Then
                    MsgBox("Processo concluído " & Chr(13) & "Verifique se houve sucesso no envio", MsgBoxStyle.Exclamation, Me.Text)
                Else
                    If InStr(1, Me.txtRetorno.Text, "ERROR") > 0 Then
                        If InStr(1, Me.txtRetorno.Text, "CMS ERROR 500") > 0 Then
                            MsgBox("CMS ERROR 500: " & Chr(13) & "Erro geral do modem, com mais freqüência, parece que esse erro ocorre quando o modem simplesmente não tem sinal ou tem um sinal fraco demais. É uma boa ideia verificar a intensidade do sinal do modem e, possivelmente, reposicionar o modem para que ele possa adquirir um sinal mais forte da operadora de celular.", MsgBoxStyle.Exclamation, Me.Text)
                            MsgBox("CMS ERROR 500: " & Chr(13) & "Também pode ocorrer em situações em que a operadora de celular não tem o SMS sobre GPRS (ou SMS sobre dados de pacote 3G) ativado. O comportamento padrão com a maioria dos dispositivos de modem GSM dedicados é tentar enviar SMS pela rede de pacotes e, se isso falhar, recorrer à rede comutada por circuito. No entanto, em alguns ambientes, o modem não sabe como interpretar a falha e o fallback não ocorre corretamente. Para determinar se esse é o problema, tente acessar as Propriedades do modem na lista SMSC do NowSMS e altere Acesso SMS para GSM.", MsgBoxStyle.Exclamation, Me.Text)
                        End If
                        If InStr(1, Me.txtRetorno.Text, "CMS ERROR 330") > 0 Then
                            MsgBox("CMS ERROR 330: " & Chr(13) & "Ocorre com freqüência com modems 3G, isso significa que o endereço do operador SMSC não está definido. Parece ser um bug nos chipsets de modem comumente usados, onde eles não lêem esse endereço automaticamente do SIM. Para resolver esse erro, você precisa definir manualmente o endereço SMSC do operador na configuração do CAT na tela de parâmetros.", MsgBoxStyle.Exclamation, Me.Text)
                        End If
                        If InStr(1, Me.txtRetorno.Text, "CMS ERROR 304") > 0 Then
                            MsgBox("CMS ERROR 304: " & Chr(13) & "Ocorre com freqüência ao usar telefones como um modem, especialmente os Motorola. Basicamente, esses modems têm um bug que os impede de enviar mensagens que incluam UDH (User Data Header). Isso inclui quase todos os tipos de mensagens binárias, bem como longas mensagens de texto. Não há resolução para esse problema, além de usar um modem diferente que não sofra desse bug.", MsgBoxStyle.Exclamation, Me.Text)
                        End If
                        ' Code 512 is shown together with both explanations for code 500.
                        If InStr(1, Me.txtRetorno.Text, "CMS ERROR 512") > 0 Then
                            MsgBox("CMS ERROR 512: " & Chr(13) & "É definido como um erro específico do fabricante. Pelo que vimos, quando esse erro ocorre, geralmente é o mesmo que o erro 500", MsgBoxStyle.Exclamation, Me.Text)
                            MsgBox("CMS ERROR 500: " & Chr(13) & "Erro geral do modem, com mais freqüência, parece que esse erro ocorre quando o modem simplesmente não tem sinal ou tem um sinal fraco demais. É uma boa ideia verificar a intensidade do sinal do modem e, possivelmente, reposicionar o modem para que ele possa adquirir um sinal mais forte da operadora de celular.", MsgBoxStyle.Exclamation, Me.Text)
                            MsgBox("CMS ERROR 500: " & Chr(13) & "Também pode ocorrer em situações em que a operadora de celular não tem o SMS sobre GPRS (ou SMS sobre dados de pacote 3G) ativado. O comportamento padrão com a maioria dos dispositivos de modem GSM dedicados é tentar enviar SMS pela rede de pacotes e, se isso falhar, recorrer à rede comutada por circuito. No entanto, em alguns ambientes, o modem não sabe como interpretar a falha e o fallback não ocorre corretamente. Para determinar se esse é o problema, tente acessar as Propriedades do modem na lista SMSC do NowSMS e altere Acesso SMS para GSM.", MsgBoxStyle.Exclamation, Me.Text)
                        End If
                    Else
                        MsgBox("Alguma(s) Mensagem(s) não enviada(s) " & Chr(13) & "Certifique-se que exista crédito para envio de SMS e que o(s) números esteja(m) correto(s)", MsgBoxStyle.Exclamation, Me.Text)
                    End If
                End If
            Else
                ' Single send: accents are removed from the text, and the text box is updated too,
                ' so the sent, logged and shown text all match.
                vTelefoneCliente = txtNumero.Text
                txtMensagem.Text = TirarAcento(txtMensagem.Text)
                vStringLog = "Envio SMS - " & Replace(txtMensagem.Text, Chr(13), " ") & " Para: " & vTelefoneCliente
                precisaEnviarSMS = True
                Dim erro As Boolean = False
                ' A client code that is not numeric is logged as 0.
                If IsNumeric(lblCodCliente.Text) = False Then
                    lblCodCliente.Text = "0"
                End If
                ' Here the duplicate check runs only when chkNaoReenviar is ticked. Otherwise the
                ' text is sent again even if it went out today.
                If chkNaoReenviar.Checked = True Then precisaEnviarSMS = Not jaEnviouHoje(vStringLog, lblCodCliente.Text)
                Try
                    If precisaEnviarSMS Then
                        enviarMensagem(vTelefoneCliente, txtMensagem.Text)
                        ' The company copy goes out only after the client message, and only when
                        ' that message was sent.
                        enviarMensagemRementente(txtMensagem.Text, vTelefoneCliente)
                    End If
                Catch ex As Exception
                    Call gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, "Envio SMS - Erro no envio para o telefone " & vTelefoneCliente & ".", lblCodCliente.Text, vdadosoriginais, vdadosatuais, "")
                    erro = True
                End Try
                If erro = False Then gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, vStringLog, lblCodCliente.Text, vdadosoriginais, vdadosatuais, "")
                ' A quote screen messages contacts flagged sms_orcamento, and a work order screen
                ' messages those flagged sms_andamento; other owners send to the client number
                ' only.
                If Me.Owner.Name = "frmOrcamentoServ" Or Me.Owner.Name = "frmOrdemServico" Then
                    Dim telefonecontato As String = ""
                    Dim nomecontato As String = ""
                    Dim camposms As String = ""
                    If Me.Owner.Name = "frmOrcamentoServ" Then camposms = "sms_orcamento"
                    If Me.Owner.Name = "frmOrdemServico" Then camposms = "sms_andamento"
                    Try
                        Dim wContatos As New clnclientecontatos
                        Dim vDataSet As DataSet
                        vDataSet = wContatos.pesquisar("codcliente", "=", lblCodCliente.Text, "System.Integer")
                        For i As Integer = 0 To vDataSet.Tables(0).Rows.Count - 1
                            telefonecontato = Replace(Replace(Replace(Replace((vDataSet.Tables(0).Rows(i).Item("telefone").ToString), "(", ""), ")", ""), "-", ""), " ", "")
                            nomecontato = vDataSet.Tables(0).Rows(i).Item("nomecontato").ToString
                            If vDataSet.Tables(0).Rows(i).Item(camposms) = True Then
                                If telefonecontato <> "" Then
                                    txtNumero.Text = telefonecontato
                                    ' Contacts receive the text cut to 160 characters. Each
                                    ' contact is checked for duplicates on its own log text, and
                                    ' the company gets a copy of each one.
                                    vMensagem = Mid(txtMensagem.Text, 1, 160)
                                    vStringLog = "Envio SMS " & Replace(txtMensagem.Text, Chr(13), " ") & " Para: " & nomecontato & " " & telefonecontato
                                    precisaEnviarSMS = Not jaEnviouHoje(vStringLog, lblCodCliente.Text)
                                    If vTelefoneCliente <> telefonecontato Then
                                        Threading.Thread.Sleep(vintervalosms)
                                        If precisaEnviarSMS Then
                                            enviarMensagem(telefonecontato, vMensagem)
                                            enviarMensagemRementente(vMensagem, telefonecontato)
                                        End If
                                        If IsNumeric(lblCodCliente.Text) = False Then
                                            lblCodCliente.Text = "0"
                                        End If
                                        Call gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, vStringLog, lblCodCliente.Text, vdadosoriginais, vdadosatuais, "")
                                    End If
                                End If
                            End If
                        Next
                        vDataSet.Dispose()
                        wContatos = Nothing
                    Catch ex As Exception
                        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, "Envio SMS - Erro no envio para o telefone " & telefonecontato & " do contato " & nomecontato & ".", lblCodCliente.Text, vdadosoriginais, vdadosatuais, "")
                    End Try
                End If
                ' As in the bulk send, the last wait lets the modem's replies reach txtRetorno
                ' before it is scanned. CInt(True) is -1 in VB, so this is -1 when "ERROR"
                ' appears anywhere in the replies and 0 otherwise.
                Threading.Thread.Sleep(vintervalosms)
                Dim erroResposta As Integer = CInt(InStr(1, Me.txtRetorno.Text, "ERROR") > 0)
                If erroResposta = 0 Then
                    MsgBox("Processo concluído " & Chr(13) & "Verifique se houve sucesso no envio", MsgBoxStyle.Exclamation, Me.Text)
                    ' With chkFechar ticked, a reply free of ERROR closes the form. FormClosing
                    ' then closes the port, so the reset below is skipped.
                    If chkFechar.Checked = True Then
                        Me.Close()
                        Exit Sub
                    End If
                Else
                    MsgBox("Mensagem não enviada " & Chr(13) & "Certifique-se que exista crédito para envio de SMS e que o(s) números esteja(m) correto(s)", MsgBoxStyle.Exclamation, Me.Text)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Me.Text)
        End Try
        ' Any outcome, including an error caught above, puts the buttons back to the connect state
        ' and releases the port. The next send reopens it through abrePorta.
        btnConectar.Visible = True
        btnConectar.Enabled = True
        btnOk.Enabled = False
        fecharPorta()

    End Sub

    ''' <summary>
    ''' Sends through the web service chosen by vmetodoenviosms, using the typed number and text. It
    ''' then messages flagged contacts for quote and work order owners, and closes or re-enables the
    ''' send button depending on chkFechar.
    ''' </summary>
    Private Sub enviarSMSAPI()
        Dim vTelefoneCliente As String = ""
        Dim vMensagem As String = ""
        Dim precisaEnviarSMS As Boolean = True
        Dim vStringLog As String = ""
        vTelefoneCliente = txtNumero.Text
        txtMensagem.Text = TirarAcento(txtMensagem.Text)
        ' The method number is part of the log text, so the same message sent through two
        ' different services is not treated as a duplicate.
        vStringLog = "Envio SMS via API SMS " & vmetodoenviosms & " - " & Replace(txtMensagem.Text, Chr(13), " ") & " Para: " & vTelefoneCliente
        txtRetorno.Text = ""
        precisaEnviarSMS = True
        Dim erro As Boolean = False
        If IsNumeric(lblCodCliente.Text) = False Then
            lblCodCliente.Text = "0"
        End If
        ' As in the modem single send, duplicates are checked only when chkNaoReenviar is ticked.
        If chkNaoReenviar.Checked = True Then precisaEnviarSMS = Not jaEnviouHoje(vStringLog, lblCodCliente.Text)
        ' Holds the service's reply string. It stays empty when the duplicate check stops the
        ' send.
        Dim vRETORNO As String = ""
        Try
            If precisaEnviarSMS Then
                If vmetodoenviosms = 1 Then
                    vRETORNO = enviarSMSVia_SMSbarato(vTelefoneCliente, txtMensagem.Text, pChave)
                ElseIf vmetodoenviosms = 2 Then
                    vRETORNO = enviarSMSVia_SMSLegal(vTelefoneCliente, txtMensagem.Text)
                ElseIf vmetodoenviosms = 3 Then
                    vRETORNO = enviarSMSVia_LocaSMS(vTelefoneCliente, txtMensagem.Text, "data")
                End If
            End If
        Catch ex As Exception
            Call gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, "Envio SMS - Erro no envio para o telefone " & vTelefoneCliente & ".", lblCodCliente.Text, vdadosoriginais, vdadosatuais, "")
            erro = True
        End Try
        txtRetorno.Enabled = True
        ' The log entry is written before the reply is read, so a no-balance reply is still logged
        ' as a send.
        If erro = False Then gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, vStringLog, lblCodCliente.Text, vdadosoriginais, vdadosatuais, "")
        txtRetorno.Text = vRETORNO
        ' "ERRO1-3" is the only reply treated as failure; it shows the no-balance warning and
        ' skips contacts. Any other reply counts as done and is left in txtRetorno.
        If vRETORNO = "ERRO1-3" Then
            txtRetorno.Text = vRETORNO & " - Não há saldo para envio de SMSs"
            MsgBox(vRETORNO & " - Não há saldo para envio de SMSs", MsgBoxStyle.Exclamation, Me.Text)
        Else
            If Me.Owner.Name = "frmOrcamentoServ" Or Me.Owner.Name = "frmOrdemServico" Then
                Dim telefonecontato As String = ""
                Dim nomecontato As String = ""
                Dim camposms As String = ""
                If Me.Owner.Name = "frmOrcamentoServ" Then camposms = "sms_orcamento"
                If Me.Owner.Name = "frmOrdemServico" Then camposms = "sms_andamento"
                Try
                    Dim wContatos As New clnclientecontatos
                    Dim vDataSet As DataSet
                    vDataSet = wContatos.pesquisar("codcliente", "=", lblCodCliente.Text, "System.Integer")
                    ' Same contact rules as the modem path: a flag matching the owner form, a
                    ' non-empty phone, a number other than the client's, and a pause before each
                    ' send.
                    For i As Integer = 0 To vDataSet.Tables(0).Rows.Count - 1
                        telefonecontato = Replace(Replace(Replace(Replace((vDataSet.Tables(0).Rows(i).Item("telefone").ToString), "(", ""), ")", ""), "-", ""), " ", "")
                        nomecontato = vDataSet.Tables(0).Rows(i).Item("nomecontato").ToString
                        If vDataSet.Tables(0).Rows(i).Item(camposms) = True Then
                            If telefonecontato <> "" Then
                                txtNumero.Text = telefonecontato
                                vMensagem = Mid(txtMensagem.Text, 1, 160)
                                vStringLog = "Envio SMS via API SMS " & Replace(txtMensagem.Text, Chr(13), " ") & " Para: " & nomecontato & " " & telefonecontato
                                precisaEnviarSMS = Not jaEnviouHoje(vStringLog, lblCodCliente.Text)
                                If vTelefoneCliente <> telefonecontato Then
                                    Threading.Thread.Sleep(vintervalosms)
                                    If precisaEnviarSMS Then
                                        If vmetodoenviosms = 1 Then
                                            vRETORNO = enviarSMSVia_SMSbarato(telefonecontato, txtMensagem.Text, pChave)
                                        ElseIf vmetodoenviosms = 2 Then
                                            vRETORNO = enviarSMSVia_SMSLegal(telefonecontato, txtMensagem.Text)
                                        ElseIf vmetodoenviosms = 3 Then
                                            vRETORNO = enviarSMSVia_LocaSMS(telefonecontato, txtMensagem.Text, "data")
                                        End If
                                    End If
                                    If IsNumeric(lblCodCliente.Text) = False Then
                                        lblCodCliente.Text = "0"
                                    End If
                                    ' Logged for every qualifying contact, even when the duplicate
                                    ' check stopped the send.
                                    Call gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, vStringLog, lblCodCliente.Text, vdadosoriginais, vdadosatuais, "")
                                End If
                            End If
                        End If
                    Next
                    vDataSet.Dispose()
                    wContatos = Nothing
                Catch ex As Exception
                    Call gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.outro, "Envio SMS - Erro no envio para o telefone " & telefonecontato & " do contato " & nomecontato & ".", lblCodCliente.Text, vdadosoriginais, vdadosatuais, "")
                End Try
            End If
            If chkFechar.Checked = True Then
                ' One second so the reply can be seen before the form closes.
                Threading.Thread.Sleep(1000)
                Me.Close()
            Else
                btnOk.Enabled = True
            End If
        End If
    End Sub
    Private Sub md_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        If (e.Button = Windows.Forms.MouseButtons.Left) Then
            ' The click point is stored negated. For example, clicking at (40,10) with the cursor
            ' on screen at (500,300) later places the form at (460,290).
            mouseOffset = New Point(-e.X, -e.Y)
            isMouseDown = True
        End If
    End Sub
    Private Sub mm_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove

        If (isMouseDown) Then
            Dim mousePos As Point = Control.MousePosition
            mousePos.Offset(mouseOffset.X, mouseOffset.Y)
            ' While the left button is held, each move sets the form's top-left corner to the
            ' cursor's screen position plus that offset, so the grabbed point stays under the
            ' cursor.
            Location = mousePos
        End If
    End Sub

    Private Sub mu_MouseUp(sender As Object, e As MouseEventArgs) Handles MyBase.MouseUp
        If (e.Button = Windows.Forms.MouseButtons.Left) Then
            isMouseDown = False
        End If
    End Sub

    ''' <summary>
    ''' In flat style the upper-cased form title is drawn in white near the left edge. The -90
    ''' degree rotation makes it read upward from about 15 pixels above the bottom.
    ''' </summary>
    Private Sub mp_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        If vFlatForm Then
            Dim fontFamily As String = "Arial"

            Dim font As New Font(
                fontFamily,
                10,
                FontStyle.Bold
            )
            Dim txt As String = Me.Text.ToUpper

            e.Graphics.TranslateTransform(5, Me.ClientSize.Height - 15)
            e.Graphics.RotateTransform(-90)
            e.Graphics.DrawString(
                txt,
               font,
                Brushes.White,
                0,
                0,
               StringFormat.GenericTypographic
            )

        End If
    End Sub

    Private Sub BtnFechar_Click(sender As Object, e As EventArgs) Handles btnFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The number box is disabled on load, and this button is the way to edit it by hand.
    ''' </summary>
    Private Sub BtnEditFone_Click(sender As Object, e As EventArgs) Handles btnEditFone.Click
        txtNumero.Enabled = True
        txtNumero.Focus()
    End Sub
End Class

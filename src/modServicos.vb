Imports System.Globalization
Imports System.Drawing.Printing

''' <summary>Global service routines: internet, SMS, messages, texts, printing, images and validations.</summary>
Public Module modServicos

    Private vAleatorio As New Random

#Region "Internet"

    ''' <summary>
    ''' True when the database server at pHost accepts a connection on the database port (vPortaBase).
    ''' With pMostraMsg the user is warned when it does not.
    ''' </summary>
    Public Function IsOnline(ByVal pHost As String, ByVal pMostraMsg As Boolean) As Boolean
        Dim vOnline As Boolean = False
        Try
            Using vCliente As New System.Net.Sockets.TcpClient
                vOnline = vCliente.ConnectAsync(pHost, CInt(vPortaBase)).Wait(3000) AndAlso vCliente.Connected
            End Using
        Catch ex As Exception
            vOnline = False
        End Try
        If Not vOnline And pMostraMsg Then
            MsgBox("O servidor " & pHost & " não está respondendo.", MsgBoxStyle.Exclamation, "Conexão")
        End If
        Return vOnline
    End Function

    ''' <summary>
    ''' True when the address answers (any HTTP response counts). The test address of the settings
    ''' (urlTesteInternet), when given, is asked instead of pUrl.
    ''' </summary>
    Public Function ExisteConexaoInternet(ByVal pUrl As String) As Boolean
        Dim vUrl As String = If(My.Settings.urlTesteInternet.Trim <> "", My.Settings.urlTesteInternet.Trim, pUrl)
        If vUrl = "" Then Return False
        Try
            Dim vRequisicao As System.Net.HttpWebRequest = CType(System.Net.WebRequest.Create(vUrl), System.Net.HttpWebRequest)
            vRequisicao.Timeout = 5000
            Using vResposta As System.Net.WebResponse = vRequisicao.GetResponse()
                Return True
            End Using
        Catch ex As System.Net.WebException
            Return ex.Response IsNot Nothing
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>True when the internet can be reached (through the test address of the settings).</summary>
    Public Function conectadoInternet() As Boolean
        Return ExisteConexaoInternet("")
    End Function

#End Region

#Region "SMS e mensagens"

    ''' <summary>
    ''' Sends through the SMSBarato service with the account's key. Returns the text the service answers
    ''' ("ERRO1-3" = no balance).
    ''' </summary>
    Public Function enviarSMSVia_SMSbarato(ByVal pTelefone As String, ByVal pMensagem As String, ByVal pChave As String) As String
        Return enviarSMSViaServico("smsbarato", pTelefone, pMensagem, pChave, "", "", "")
    End Function

    ''' <summary>Sends through the SMS Legal service with the SMS 2 user and password of the parameters. Returns the service's answer.</summary>
    Public Function enviarSMSVia_SMSLegal(ByVal pTelefone As String, ByVal pMensagem As String) As String
        Dim vConta As DataRow = contaSMS(2)
        Return enviarSMSViaServico("smslegal", pTelefone, pMensagem, vConta("chavesms2").ToString, vConta("usuariosms2").ToString, UnEncryptStr(vConta("senhausuariosms2").ToString, "CAT"), "")
    End Function

    ''' <summary>
    ''' Sends through the LocaSMS service with the SMS 3 user and password of the parameters; pTipo goes
    ''' to the service as given ("msg" or "data"). Returns the service's answer, "SUCESSO" when sent.
    ''' </summary>
    Public Function enviarSMSVia_LocaSMS(ByVal pTelefone As String, ByVal pMensagem As String, ByVal pTipo As String) As String
        Dim vConta As DataRow = contaSMS(3)
        Return enviarSMSViaServico("locasms", pTelefone, pMensagem, vConta("chavesms3").ToString, vConta("usuariosms3").ToString, UnEncryptStr(vConta("senhausuariosms3").ToString, "CAT"), pTipo)
    End Function

    Private Function contaSMS(ByVal pConta As Integer) As DataRow
        Dim vDados As New clsDados
        Return vDados.RetornarDataSet("Select chavesms" & pConta & ", usuariosms" & pConta & ", senhausuariosms" & pConta & " From " & vNomeEsquema & "tbparametros Where idparametro = 1").Tables(0).Rows(0)
    End Function

    ''' <summary>
    ''' Posts the SMS to the service's address: urlServicoSMS of the settings followed by the service's
    ''' name. A network error goes up to the caller, which writes the error log.
    ''' </summary>
    Private Function enviarSMSViaServico(ByVal pServico As String, ByVal pTelefone As String, ByVal pMensagem As String, ByVal pChave As String, ByVal pUsuario As String, ByVal pSenha As String, ByVal pTipo As String) As String
        Dim vCampos As New System.Collections.Specialized.NameValueCollection
        vCampos.Add("chave", pChave)
        vCampos.Add("usuario", pUsuario)
        vCampos.Add("senha", pSenha)
        vCampos.Add("numero", pTelefone)
        vCampos.Add("mensagem", pMensagem)
        vCampos.Add("tipo", pTipo)
        Using vCliente As New System.Net.WebClient
            Dim vResposta As Byte() = vCliente.UploadValues(My.Settings.urlServicoSMS.TrimEnd("/"c) & "/" & pServico, "POST", vCampos)
            Return System.Text.Encoding.UTF8.GetString(vResposta).Trim
        End Using
    End Function

    ''' <summary>
    ''' Builds the message from the template of the parameters: pTipo 1 quote, 2 collection; pMeio 0
    ''' e-mail, 1 SMS. Replaces #Cliente#, #Valor#, #Multa#, #Juros#, #Total#, #Número#,
    ''' #Vencimento#, #Histórico#, #ChaveWeb#, #LinkOS# and #CR# (new line: &lt;br&gt; in the e-mail).
    ''' Returns "" when there is no template.
    ''' </summary>
    Public Function geraMensagem(ByVal pTipo As Integer, ByVal pMeio As Integer, ByVal pCliente As Object, ByVal pValor As Object, ByVal pMulta As Object, ByVal pJuros As Object, ByVal pTotal As Object, ByVal pNumero As Object, ByVal pVencimento As Object, ByVal pHistorico As Object, ByVal pChaveWeb As String) As String
        Dim vCampo As String = If(pMeio = 0, "email", "sms") & If(pTipo = 1, "orcamento", "cobranca")
        Dim vDados As New clsDados
        Dim ds As DataSet = vDados.RetornarDataSet("Select " & vCampo & ", linkconsultaweb From " & vNomeEsquema & "tbparametros Where idparametro = 1")
        If ds.Tables(0).Rows.Count = 0 OrElse ds.Tables(0).Rows(0)(vCampo).ToString.Trim = "" Then Return ""
        Dim vMsg As String = ds.Tables(0).Rows(0)(vCampo).ToString.Trim
        vMsg = vMsg.Replace("#Cliente#", pCliente.ToString)
        vMsg = vMsg.Replace("#Valor#", valorMensagem(pValor))
        vMsg = vMsg.Replace("#Multa#", valorMensagem(pMulta))
        vMsg = vMsg.Replace("#Juros#", valorMensagem(pJuros))
        vMsg = vMsg.Replace("#Total#", valorMensagem(pTotal))
        vMsg = vMsg.Replace("#Número#", pNumero.ToString)
        vMsg = vMsg.Replace("#Vencimento#", pVencimento.ToString)
        vMsg = vMsg.Replace("#Histórico#", pHistorico.ToString)
        vMsg = vMsg.Replace("#ChaveWeb#", pChaveWeb)
        vMsg = vMsg.Replace("#LinkOS#", ds.Tables(0).Rows(0)("linkconsultaweb").ToString.Trim)
        vMsg = vMsg.Replace("#CR#", If(pMeio = 0, "<br>", vbCrLf))
        Return vMsg
    End Function

    Private Function valorMensagem(ByVal pValor As Object) As String
        If IsNumeric(pValor) Then Return FormatNumber(pValor, 2)
        Return pValor.ToString
    End Function

    ''' <summary>Writes pTexto to a log file in the temporary folder (pNome_date_time.txt) and returns its path.</summary>
    Public Function geraLog(ByVal pNome As String, ByVal pTexto As String) As String
        Dim vArquivo As String = IO.Path.Combine(IO.Path.GetTempPath(), pNome & "_" & Now.ToString("yyyyMMdd_HHmmss") & ".txt")
        IO.File.WriteAllText(vArquivo, pTexto)
        Return vArquivo
    End Function

#End Region

#Region "Textos"

    ''' <summary>The text without accents or cedillas ("Ação" becomes "Acao").</summary>
    Public Function TirarAcento(ByVal pTexto As String) As String
        If pTexto Is Nothing Then Return ""
        Dim vTexto As New System.Text.StringBuilder
        For Each c As Char In pTexto.Normalize(System.Text.NormalizationForm.FormD)
            If CharUnicodeInfo.GetUnicodeCategory(c) <> UnicodeCategory.NonSpacingMark Then vTexto.Append(c)
        Next
        Return vTexto.ToString.Normalize(System.Text.NormalizationForm.FormC)
    End Function

    ''' <summary>
    ''' A money amount in words: Extenso(1234.56, "reais", "real") = "mil duzentos e trinta e
    ''' quatro reais e cinquenta e seis centavos". pValor may come as formatted text ("1.234,56").
    ''' </summary>
    Public Function Extenso(ByVal pValor As Object, ByVal pMoedaPlural As String, ByVal pMoedaSingular As String) As String
        Dim vValor As Decimal = Math.Round(Math.Abs(CDec(pValor)), 2)
        Dim vInteiro As Decimal = Decimal.Truncate(vValor)
        Dim vCentavos As Integer = CInt((vValor - vInteiro) * 100)
        Dim vTexto As String = ""
        If vInteiro > 0 Then
            vTexto = extensoInteiro(vInteiro)
            If vInteiro = 1 Then
                vTexto &= " " & pMoedaSingular
            ElseIf vInteiro >= 1000000 And vInteiro Mod 1000000 = 0 Then
                vTexto &= " de " & pMoedaPlural
            Else
                vTexto &= " " & pMoedaPlural
            End If
        End If
        If vCentavos > 0 Then
            If vTexto <> "" Then vTexto &= " e "
            vTexto &= extensoInteiro(vCentavos) & If(vCentavos = 1, " centavo", " centavos")
        End If
        If vTexto = "" Then vTexto = "zero " & pMoedaPlural
        Return vTexto
    End Function

    Private Function extensoInteiro(ByVal pValor As Decimal) As String
        Dim vSingular() As String = {"", "mil", "milhão", "bilhão", "trilhão"}
        Dim vPlural() As String = {"", "mil", "milhões", "bilhões", "trilhões"}
        Dim vGrupos As New List(Of Integer)
        Do While pValor > 0
            vGrupos.Add(CInt(pValor Mod 1000))
            pValor = Decimal.Truncate(pValor / 1000)
        Loop
        Dim vUltimo As Integer = vGrupos.FindIndex(Function(g) g > 0)
        Dim vTexto As String = ""
        For i As Integer = vGrupos.Count - 1 To 0 Step -1
            If vGrupos(i) = 0 Then Continue For
            Dim vParte As String = If(i = 1 And vGrupos(i) = 1, "mil", extensoCentena(vGrupos(i)))
            If i > 1 Then vParte &= " " & If(vGrupos(i) = 1, vSingular(i), vPlural(i))
            If i = 1 And vGrupos(i) > 1 Then vParte &= " mil"
            If vTexto <> "" Then
                ' "e" before the last group when it is below a hundred or a round hundred: "mil e cem", "dois milhões e quinhentos mil".
                vTexto &= If(i = vUltimo And (vGrupos(i) < 100 Or vGrupos(i) Mod 100 = 0), " e ", " ")
            End If
            vTexto &= vParte
        Next
        Return vTexto
    End Function

    Private Function extensoCentena(ByVal pValor As Integer) As String
        Dim vUnidades() As String = {"", "um", "dois", "três", "quatro", "cinco", "seis", "sete", "oito", "nove", "dez", "onze", "doze", "treze", "quatorze", "quinze", "dezesseis", "dezessete", "dezoito", "dezenove"}
        Dim vDezenas() As String = {"", "", "vinte", "trinta", "quarenta", "cinquenta", "sessenta", "setenta", "oitenta", "noventa"}
        Dim vCentenas() As String = {"", "cento", "duzentos", "trezentos", "quatrocentos", "quinhentos", "seiscentos", "setecentos", "oitocentos", "novecentos"}
        If pValor = 100 Then Return "cem"
        Dim vPartes As New List(Of String)
        If pValor >= 100 Then vPartes.Add(vCentenas(pValor \ 100))
        Dim vResto As Integer = pValor Mod 100
        If vResto >= 20 Then
            vPartes.Add(vDezenas(vResto \ 10))
            If vResto Mod 10 > 0 Then vPartes.Add(vUnidades(vResto Mod 10))
        ElseIf vResto > 0 Then
            vPartes.Add(vUnidades(vResto))
        End If
        Return String.Join(" e ", vPartes)
    End Function

    ''' <summary>
    ''' CPF (000.000.000-00) or CNPJ (00.000.000/0000-00) with its mask. pTipo "J" or "1" is a legal
    ''' entity; a number without the digits of its kind comes back as it was.
    ''' </summary>
    Public Function MascaraCpfCnpj(ByVal pNumero As Object, ByVal pTipo As Object) As String
        Dim vNumero As String = If(pNumero Is Nothing OrElse IsDBNull(pNumero), "", pNumero.ToString.Trim)
        Dim vTipo As String = If(pTipo Is Nothing OrElse IsDBNull(pTipo), "", pTipo.ToString.Trim.ToUpper)
        Dim vDigitos As String = New String(vNumero.Where(AddressOf Char.IsDigit).ToArray)
        Dim vJuridica As Boolean = vTipo = "J" Or vTipo = "1"
        If vJuridica And vDigitos.Length = 14 Then Return Format(CLng(vDigitos), "00\.000\.000\/0000\-00")
        If Not vJuridica And vDigitos.Length = 11 Then Return Format(CLng(vDigitos), "000\.000\.000\-00")
        Return vNumero
    End Function

    ''' <summary>The first name ("" when there is no name).</summary>
    Public Function primeiroNome(ByVal pNome As String) As String
        If pNome Is Nothing OrElse pNome.Trim = "" Then Return ""
        Return pNome.Trim.Split(" "c)(0)
    End Function

    ''' <summary>Likely sex from the first name: "F" if it ends in a, "M" if it ends in o, otherwise "".</summary>
    Public Function SexoPeloNome(ByVal pNome As String) As String
        Dim vNome As String = TirarAcento(primeiroNome(pNome)).ToLower
        If vNome.EndsWith("a") Then Return "F"
        If vNome.EndsWith("o") Then Return "M"
        Return ""
    End Function

    ''' <summary>
    ''' Shortens the name to pTamanho characters by abbreviating the words after the first, from the
    ''' last one backwards, to three letters and a dot ("PARAFUSO SEXTAVADO INOXIDAVEL" becomes
    ''' "PARAFUSO SEXTAVADO INO."), and cuts it at that length if it is still longer.
    ''' </summary>
    Public Function reduznome(ByVal pNome As String, ByVal pTamanho As Integer) As String
        Dim vPalavras As List(Of String) = pNome.Trim.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries).ToList
        For i As Integer = vPalavras.Count - 1 To 1 Step -1
            If String.Join(" ", vPalavras).Length <= pTamanho Then Exit For
            If vPalavras(i).Length > 4 And Not IsNumeric(vPalavras(i)) Then vPalavras(i) = vPalavras(i).Substring(0, 3) & "."
        Next
        Return Left(String.Join(" ", vPalavras), pTamanho)
    End Function

    ''' <summary>A unique file name: the MD5 hash, in hexadecimal, of the date, the time and the type.</summary>
    Public Function GeraNomeHash(ByVal pData As String, ByVal pHora As String, ByVal pTipo As String) As String
        Dim vBytes As Byte() = System.Text.Encoding.ASCII.GetBytes(pData & pHora & pTipo)
        Return ByteArrayToString(System.Security.Cryptography.MD5.Create().ComputeHash(vBytes))
    End Function

    ''' <summary>A random number from pMinimo to pMaximo - 1.</summary>
    Public Function geraNumeroAleatorio(ByVal pMinimo As Integer, ByVal pMaximo As Integer) As Integer
        Return vAleatorio.Next(pMinimo, pMaximo)
    End Function

#End Region

#Region "Validações"

    Private Function digitosTelefone(ByVal pTelefone As String) As String
        If pTelefone Is Nothing Then Return ""
        Dim vTelefone As String = pTelefone
        For Each c As String In {"(", ")", "-", " ", ".", "_"}
            vTelefone = vTelefone.Replace(c, "")
        Next
        Return vTelefone
    End Function

    ''' <summary>Mobile phone: DDD (two digits from 1 to 9) and nine digits starting with 9, with or without the mask ((11) 98765-4321).</summary>
    Public Function isValidTelefoneCelular(ByVal pTelefone As String) As Boolean
        Return System.Text.RegularExpressions.Regex.IsMatch(digitosTelefone(pTelefone), "^[1-9]{2}9\d{8}$")
    End Function

    ''' <summary>The mobile phone without the mask (digits only, as sent to the SMS and WhatsApp services), by the rule of isValidTelefoneCelular.</summary>
    Public Function isValidTelefoneCelularSemMasc(ByVal pTelefone As String) As Boolean
        Return isValidTelefoneCelular(pTelefone)
    End Function

    ''' <summary>Landline (DDD and eight digits starting with 2 to 5) or mobile phone, with or without the mask.</summary>
    Public Function isValidTelefone(ByVal pTelefone As String) As Boolean
        Return System.Text.RegularExpressions.Regex.IsMatch(digitosTelefone(pTelefone), "^[1-9]{2}[2-5]\d{7}$") Or isValidTelefoneCelular(pTelefone)
    End Function

    ''' <summary>The same rule as validEmail (name@domain.ext, no spaces).</summary>
    Public Function IsValidEmail(ByVal pEmail As String) As Boolean
        Return validEmail(pEmail)
    End Function

#End Region

#Region "Impressão"

    ''' <summary>
    ''' Header of the printed pages: company, city/UF and title, from the left margin plus pDeslocaX,
    ''' and a line. Returns the Y position where the body starts (pEspaco below the line).
    ''' </summary>
    Public Function Cabecalho(ByVal Relatorio As PrintPageEventArgs, ByVal pTitulo As String, ByVal pDeslocaX As Integer, ByVal pEspaco As Integer) As Integer
        Dim vX As Single = Relatorio.MarginBounds.Left + pDeslocaX
        Dim vY As Single = Relatorio.MarginBounds.Top
        Dim vFonteEmpresa As New Font("Verdana", 12, FontStyle.Bold)
        Dim vFonte As New Font("Verdana", 8)
        Dim vFonteTitulo As New Font("Verdana", 10, FontStyle.Bold)
        Relatorio.Graphics.DrawString(If(vNomeRazao <> "", vNomeRazao, vNomeFantasia), vFonteEmpresa, Brushes.Black, vX, vY)
        vY += vFonteEmpresa.GetHeight(Relatorio.Graphics)
        If vCidade <> "" Then
            Relatorio.Graphics.DrawString(vCidade & "/" & vUf, vFonte, Brushes.Black, vX, vY)
            vY += vFonte.GetHeight(Relatorio.Graphics)
        End If
        If pTitulo <> "" Then
            Relatorio.Graphics.DrawString(pTitulo, vFonteTitulo, Brushes.Black, vX, vY)
            vY += vFonteTitulo.GetHeight(Relatorio.Graphics)
        End If
        vY += 2
        Relatorio.Graphics.DrawLine(Pens.Black, Relatorio.MarginBounds.Left, vY, Relatorio.MarginBounds.Right, vY)
        vFonteEmpresa.Dispose()
        vFonte.Dispose()
        vFonteTitulo.Dispose()
        Return CInt(vY + pEspaco)
    End Function

    ''' <summary>Footer of the printed pages: a line, the date printed on the left and the page number on the right.</summary>
    Public Sub Rodape(ByVal Relatorio As PrintPageEventArgs, ByVal pPagina As Integer)
        Dim vFonte As New Font("Verdana", 7)
        Dim vY As Single = Relatorio.MarginBounds.Bottom + 5
        Dim vDireita As New StringFormat With {.Alignment = StringAlignment.Far}
        Relatorio.Graphics.DrawLine(Pens.Black, Relatorio.MarginBounds.Left, vY, Relatorio.MarginBounds.Right, vY)
        Relatorio.Graphics.DrawString("Emitido em " & Now.ToString("g"), vFonte, Brushes.Black, Relatorio.MarginBounds.Left, vY + 2)
        Relatorio.Graphics.DrawString("Página " & pPagina, vFonte, Brushes.Black, Relatorio.MarginBounds.Right, vY + 2, vDireita)
        vFonte.Dispose()
        vDireita.Dispose()
    End Sub

    ''' <summary>Header of the receipt (roll paper): company, city/UF, title and dashes, from pPosY. Returns the next Y position.</summary>
    Public Function CabecalhoCupom(ByVal Relatorio As PrintPageEventArgs, ByVal pTitulo As String, ByVal pPosY As Integer) As Integer
        Dim vFonteEmpresa As New Font("Courier New", 8, FontStyle.Bold)
        Dim vFonte As New Font("Courier New", 6)
        Dim vY As Single = pPosY
        Relatorio.Graphics.DrawString(If(vNomeFantasia <> "", vNomeFantasia, vNomeRazao), vFonteEmpresa, Brushes.Black, 0, vY)
        vY += vFonteEmpresa.GetHeight(Relatorio.Graphics)
        If vCidade <> "" Then
            Relatorio.Graphics.DrawString(vCidade & "/" & vUf, vFonte, Brushes.Black, 0, vY)
            vY += vFonte.GetHeight(Relatorio.Graphics)
        End If
        Relatorio.Graphics.DrawString(pTitulo, vFonteEmpresa, Brushes.Black, 0, vY)
        vY += vFonteEmpresa.GetHeight(Relatorio.Graphics)
        Relatorio.Graphics.DrawString(StrDup(44, "-"), vFonte, Brushes.Black, 0, vY)
        vY += vFonte.GetHeight(Relatorio.Graphics)
        vFonteEmpresa.Dispose()
        vFonte.Dispose()
        Return CInt(vY)
    End Function

    ''' <summary>Footer of the receipt at pPosY: dashes, date printed and page.</summary>
    Public Sub RodapeCupom(ByVal Relatorio As PrintPageEventArgs, ByVal pPagina As Integer, ByVal pPosY As Integer)
        Dim vFonte As New Font("Courier New", 6)
        Relatorio.Graphics.DrawString(StrDup(44, "-"), vFonte, Brushes.Black, 0, pPosY)
        Relatorio.Graphics.DrawString("Emitido em " & Now.ToString("g") & "  Pág. " & pPagina, vFonte, Brushes.Black, 0, pPosY + vFonte.GetHeight(Relatorio.Graphics))
        vFonte.Dispose()
    End Sub

#End Region

#Region "Imagens"

    ''' <summary>
    ''' Saves the box's image in the temporary folder as PNG, with the date and time before the name; if
    ''' that fails, in vPathImagens. Returns the file:/// address of the file, "" when no save worked.
    ''' </summary>
    Public Function gravaImagemEmDisco(ByVal pBox As PictureBox, ByVal pNomeImagem As String) As String
        Return gravaImagem(pBox, pNomeImagem, System.Drawing.Imaging.ImageFormat.Png)
    End Function

    ''' <summary>As gravaImagemEmDisco, in JPEG (the captured photo).</summary>
    Public Function gravaImagemEmDisco2(ByVal pBox As PictureBox, ByVal pNomeImagem As String) As String
        Return gravaImagem(pBox, pNomeImagem, System.Drawing.Imaging.ImageFormat.Jpeg)
    End Function

    ''' <summary>As gravaImagemEmDisco2: the reduced photo that goes to the reports.</summary>
    Public Function gravaImagemEmDiscoRPT(ByVal pBox As PictureBox, ByVal pNomeImagem As String) As String
        Return gravaImagem(pBox, pNomeImagem, System.Drawing.Imaging.ImageFormat.Jpeg)
    End Function

    Private Function gravaImagem(ByVal pBox As PictureBox, ByVal pNomeImagem As String, ByVal pFormato As System.Drawing.Imaging.ImageFormat) As String
        pNomeImagem = Replace(Replace(Replace(Now.ToString("ddMMyyyyHHmm") & "_" & pNomeImagem, ":", ""), "%", ""), " ", "_")
        For Each vPasta As String In {IO.Path.GetTempPath(), vPathImagens}
            If vPasta = "" Then Continue For
            Dim vArquivo As String = IO.Path.Combine(vPasta, pNomeImagem)
            Try
                If IO.File.Exists(vArquivo) Then IO.File.Delete(vArquivo)
                pBox.Image.Save(vArquivo, pFormato)
                Return New Uri(vArquivo).AbsoluteUri
            Catch ex As Exception
            End Try
        Next
        Return ""
    End Function

    ''' <summary>Size of the file in kB (rounded up); 0 when it does not exist.</summary>
    Public Function tamanhoArquivo(ByVal pArquivo As String) As UInteger
        If Not IO.File.Exists(pArquivo) Then Return 0
        Return CUInt(Math.Ceiling(New IO.FileInfo(pArquivo).Length / 1024))
    End Function

    ''' <summary>The file of the image saved for the record (table, code and order in tbimagens); "" when there is none.</summary>
    Public Function buscaNomeImagem(ByVal pEntidade As String, ByVal pIdRegistro As Integer, ByVal pOrdem As Integer, ByVal pNomeHash As Boolean) As String
        Dim vImagens As New clnImagens
        vImagens.Buscar(pEntidade, pIdRegistro, pOrdem, pNomeHash)
        If vImagens.NumRegistros > 0 Then Return vImagens.arquivoimagem.Trim
        Return ""
    End Function

    ''' <summary>Shows the file's image in the box without keeping the file locked.</summary>
    Public Function MostraImagem(ByVal pArquivo As String, ByVal pBox As PictureBox) As Boolean
        Dim vBytes As Byte() = IO.File.ReadAllBytes(pArquivo)
        pBox.Image = New Bitmap(New IO.MemoryStream(vBytes))
        Return True
    End Function

#End Region

End Module

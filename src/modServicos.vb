Imports System.Globalization
Imports System.Drawing.Printing

''' <summary>Rotinas globais de serviços: internet, SMS, mensagens, textos, impressão, imagens e validações.</summary>
Public Module modServicos

    Private vAleatorio As New Random

#Region "Internet"

    ''' <summary>
    ''' True quando o servidor de banco em pHost aceita conexão na porta do banco (vPortaBase).
    ''' Com pMostraMsg avisa o usuário quando não aceita.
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
    ''' True quando o endereço responde (qualquer resposta HTTP conta). O endereço de teste das
    ''' configurações (urlTesteInternet), quando informado, é consultado no lugar de pUrl.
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

    ''' <summary>True quando há acesso à internet (pelo endereço de teste das configurações).</summary>
    Public Function conectadoInternet() As Boolean
        Return ExisteConexaoInternet("")
    End Function

#End Region

#Region "SMS e mensagens"

    ''' <summary>
    ''' Envia pelo serviço SMSBarato com a chave da conta. Devolve o texto que o serviço responde
    ''' ("ERRO1-3" = sem saldo).
    ''' </summary>
    Public Function enviarSMSVia_SMSbarato(ByVal pTelefone As String, ByVal pMensagem As String, ByVal pChave As String) As String
        Return enviarSMSViaServico("smsbarato", pTelefone, pMensagem, pChave, "", "", "")
    End Function

    ''' <summary>Envia pelo serviço SMS Legal com o usuário e a senha SMS 2 dos parâmetros. Devolve a resposta do serviço.</summary>
    Public Function enviarSMSVia_SMSLegal(ByVal pTelefone As String, ByVal pMensagem As String) As String
        Dim vConta As DataRow = contaSMS(2)
        Return enviarSMSViaServico("smslegal", pTelefone, pMensagem, vConta("chavesms2").ToString, vConta("usuariosms2").ToString, UnEncryptStr(vConta("senhausuariosms2").ToString, "CAT"), "")
    End Function

    ''' <summary>
    ''' Envia pelo serviço LocaSMS com o usuário e a senha SMS 3 dos parâmetros; pTipo vai ao serviço
    ''' como veio ("msg" ou "data"). Devolve a resposta do serviço, "SUCESSO" quando enviou.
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
    ''' Posta o SMS no endereço do serviço: urlServicoSMS das configurações seguido do nome do
    ''' serviço. Um erro de rede sobe para quem chamou, que grava o log de erro.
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
    ''' Monta a mensagem a partir do modelo dos parâmetros: pTipo 1 orçamento, 2 cobrança; pMeio 0
    ''' e-mail, 1 SMS. Troca #Cliente#, #Valor#, #Multa#, #Juros#, #Total#, #Número#,
    ''' #Vencimento#, #Histórico#, #ChaveWeb#, #LinkOS# e #CR# (nova linha: &lt;br&gt; no e-mail).
    ''' Devolve "" quando não há modelo.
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

    ''' <summary>Grava pTexto num arquivo de log na pasta temporária (pNome_data_hora.txt) e devolve o caminho.</summary>
    Public Function geraLog(ByVal pNome As String, ByVal pTexto As String) As String
        Dim vArquivo As String = IO.Path.Combine(IO.Path.GetTempPath(), pNome & "_" & Now.ToString("yyyyMMdd_HHmmss") & ".txt")
        IO.File.WriteAllText(vArquivo, pTexto)
        Return vArquivo
    End Function

#End Region

#Region "Textos"

    ''' <summary>O texto sem acentos nem cedilha ("Ação" vira "Acao").</summary>
    Public Function TirarAcento(ByVal pTexto As String) As String
        If pTexto Is Nothing Then Return ""
        Dim vTexto As New System.Text.StringBuilder
        For Each c As Char In pTexto.Normalize(System.Text.NormalizationForm.FormD)
            If CharUnicodeInfo.GetUnicodeCategory(c) <> UnicodeCategory.NonSpacingMark Then vTexto.Append(c)
        Next
        Return vTexto.ToString.Normalize(System.Text.NormalizationForm.FormC)
    End Function

    ''' <summary>
    ''' Valor em dinheiro por extenso: Extenso(1234.56, "reais", "real") = "mil duzentos e trinta e
    ''' quatro reais e cinquenta e seis centavos". pValor pode vir como texto formatado ("1.234,56").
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
                ' "e" antes do último grupo quando ele é menor que cem ou centena redonda: "mil e cem", "dois milhões e quinhentos mil".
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
    ''' CPF (000.000.000-00) ou CNPJ (00.000.000/0000-00) com máscara. pTipo "J" ou "1" é pessoa
    ''' jurídica; um número que não tem os dígitos do tipo volta como veio.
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

    ''' <summary>O primeiro nome ("" quando não há nome).</summary>
    Public Function primeiroNome(ByVal pNome As String) As String
        If pNome Is Nothing OrElse pNome.Trim = "" Then Return ""
        Return pNome.Trim.Split(" "c)(0)
    End Function

    ''' <summary>Sexo provável pelo primeiro nome: "F" se termina em a, "M" se termina em o, senão "".</summary>
    Public Function SexoPeloNome(ByVal pNome As String) As String
        Dim vNome As String = TirarAcento(primeiroNome(pNome)).ToLower
        If vNome.EndsWith("a") Then Return "F"
        If vNome.EndsWith("o") Then Return "M"
        Return ""
    End Function

    ''' <summary>
    ''' Reduz o nome a pTamanho caracteres abreviando as palavras depois da primeira, da última para
    ''' trás, a três letras e ponto ("PARAFUSO SEXTAVADO INOXIDAVEL" vira "PARAFUSO SEXTAVADO INO."), e
    ''' corta no tamanho se ainda passar.
    ''' </summary>
    Public Function reduznome(ByVal pNome As String, ByVal pTamanho As Integer) As String
        Dim vPalavras As List(Of String) = pNome.Trim.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries).ToList
        For i As Integer = vPalavras.Count - 1 To 1 Step -1
            If String.Join(" ", vPalavras).Length <= pTamanho Then Exit For
            If vPalavras(i).Length > 4 And Not IsNumeric(vPalavras(i)) Then vPalavras(i) = vPalavras(i).Substring(0, 3) & "."
        Next
        Return Left(String.Join(" ", vPalavras), pTamanho)
    End Function

    ''' <summary>Nome de arquivo único: o hash MD5, em hexadecimal, da data, da hora e do tipo.</summary>
    Public Function GeraNomeHash(ByVal pData As String, ByVal pHora As String, ByVal pTipo As String) As String
        Dim vBytes As Byte() = System.Text.Encoding.ASCII.GetBytes(pData & pHora & pTipo)
        Return ByteArrayToString(System.Security.Cryptography.MD5.Create().ComputeHash(vBytes))
    End Function

    ''' <summary>Número aleatório de pMinimo até pMaximo - 1.</summary>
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

    ''' <summary>Celular: DDD (dois dígitos de 1 a 9) e nove dígitos começando por 9, com ou sem máscara ((11) 98765-4321).</summary>
    Public Function isValidTelefoneCelular(ByVal pTelefone As String) As Boolean
        Return System.Text.RegularExpressions.Regex.IsMatch(digitosTelefone(pTelefone), "^[1-9]{2}9\d{8}$")
    End Function

    ''' <summary>O celular sem a máscara (só os números, como vai aos serviços de SMS e WhatsApp), com a regra de isValidTelefoneCelular.</summary>
    Public Function isValidTelefoneCelularSemMasc(ByVal pTelefone As String) As Boolean
        Return isValidTelefoneCelular(pTelefone)
    End Function

    ''' <summary>Telefone fixo (DDD e oito dígitos começando de 2 a 5) ou celular, com ou sem máscara.</summary>
    Public Function isValidTelefone(ByVal pTelefone As String) As Boolean
        Return System.Text.RegularExpressions.Regex.IsMatch(digitosTelefone(pTelefone), "^[1-9]{2}[2-5]\d{7}$") Or isValidTelefoneCelular(pTelefone)
    End Function

    ''' <summary>A mesma regra de validEmail (nome@dominio.ext, sem espaços).</summary>
    Public Function IsValidEmail(ByVal pEmail As String) As Boolean
        Return validEmail(pEmail)
    End Function

#End Region

#Region "Impressão"

    ''' <summary>
    ''' Cabeçalho das páginas impressas: empresa, cidade/UF e título, a partir da margem esquerda
    ''' mais pDeslocaX, e uma linha. Devolve a posição Y onde o corpo começa (pEspaco abaixo da linha).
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
        Return CInt(vY + pEspaco)
    End Function

    ''' <summary>Rodapé das páginas impressas: uma linha, a data de emissão à esquerda e o número da página à direita.</summary>
    Public Sub Rodape(ByVal Relatorio As PrintPageEventArgs, ByVal pPagina As Integer)
        Dim vFonte As New Font("Verdana", 7)
        Dim vY As Single = Relatorio.MarginBounds.Bottom + 5
        Dim vDireita As New StringFormat With {.Alignment = StringAlignment.Far}
        Relatorio.Graphics.DrawLine(Pens.Black, Relatorio.MarginBounds.Left, vY, Relatorio.MarginBounds.Right, vY)
        Relatorio.Graphics.DrawString("Emitido em " & Now.ToString("g"), vFonte, Brushes.Black, Relatorio.MarginBounds.Left, vY + 2)
        Relatorio.Graphics.DrawString("Página " & pPagina, vFonte, Brushes.Black, Relatorio.MarginBounds.Right, vY + 2, vDireita)
    End Sub

    ''' <summary>Cabeçalho do cupom (bobina): empresa, cidade/UF, título e traços, a partir de pPosY. Devolve a posição Y seguinte.</summary>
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
        Return CInt(vY)
    End Function

    ''' <summary>Rodapé do cupom em pPosY: traços, data de emissão e página.</summary>
    Public Sub RodapeCupom(ByVal Relatorio As PrintPageEventArgs, ByVal pPagina As Integer, ByVal pPosY As Integer)
        Dim vFonte As New Font("Courier New", 6)
        Relatorio.Graphics.DrawString(StrDup(44, "-"), vFonte, Brushes.Black, 0, pPosY)
        Relatorio.Graphics.DrawString("Emitido em " & Now.ToString("g") & "  Pág. " & pPagina, vFonte, Brushes.Black, 0, pPosY + vFonte.GetHeight(Relatorio.Graphics))
    End Sub

#End Region

#Region "Imagens"

    ''' <summary>
    ''' Grava a imagem da caixa na pasta temporária como PNG, com a data e a hora antes do nome; se não
    ''' conseguir, em vPathImagens. Devolve o endereço file:/// do arquivo, "" quando nenhuma gravação deu certo.
    ''' </summary>
    Public Function gravaImagemEmDisco(ByVal pBox As PictureBox, ByVal pNomeImagem As String) As String
        Return gravaImagem(pBox, pNomeImagem, System.Drawing.Imaging.ImageFormat.Png)
    End Function

    ''' <summary>Como gravaImagemEmDisco, em JPEG (a foto capturada).</summary>
    Public Function gravaImagemEmDisco2(ByVal pBox As PictureBox, ByVal pNomeImagem As String) As String
        Return gravaImagem(pBox, pNomeImagem, System.Drawing.Imaging.ImageFormat.Jpeg)
    End Function

    ''' <summary>Como gravaImagemEmDisco2: a foto reduzida que vai aos relatórios.</summary>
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

    ''' <summary>Tamanho do arquivo em kB (arredondado para cima); 0 quando não existe.</summary>
    Public Function tamanhoArquivo(ByVal pArquivo As String) As UInteger
        If Not IO.File.Exists(pArquivo) Then Return 0
        Return CUInt(Math.Ceiling(New IO.FileInfo(pArquivo).Length / 1024))
    End Function

    ''' <summary>O arquivo da imagem gravada para o registro (tabela, código e ordem em tbimagens); "" quando não há.</summary>
    Public Function buscaNomeImagem(ByVal pEntidade As String, ByVal pIdRegistro As Integer, ByVal pOrdem As Integer, ByVal pNomeHash As Boolean) As String
        Dim vImagens As New clnImagens
        vImagens.Buscar(pEntidade, pIdRegistro, pOrdem, pNomeHash)
        If vImagens.NumRegistros > 0 Then Return vImagens.arquivoimagem.Trim
        Return ""
    End Function

    ''' <summary>Mostra a imagem do arquivo na caixa, sem deixar o arquivo preso.</summary>
    Public Function MostraImagem(ByVal pArquivo As String, ByVal pBox As PictureBox) As Boolean
        Dim vBytes As Byte() = IO.File.ReadAllBytes(pArquivo)
        pBox.Image = New Bitmap(New IO.MemoryStream(vBytes))
        Return True
    End Function

#End Region

End Module

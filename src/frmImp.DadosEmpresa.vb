' Fills a ReportViewer's company header and footer parameters from the parameter record whose
' idparametro is 1, writes images and rendered PDFs to disk for reports to use, and sets A4 page
' layout. buscaDadosEmpresa reads the record, builds the contact and fiscal text, and picks the
' footer message from the form caption (Me.Text). It then puts the logo in PictureBox1, saves it
' through gravaImagemEmDisco and passes the returned path as pLocalLogo. Along the way it sets the
' shared flags vmostrarqrcodecupom and vmostrarlogocupom. The image and PDF writers share
' vPathImagens as their fallback folder when the OS temp folder can't be written. The report
' definition must be loaded before these methods run, because each parameter they set has to exist
' in it.
Imports System.IO
Imports Microsoft.Reporting.WinForms

Partial Public Class frmImp
    Inherits System.Windows.Forms.Form

#Region "Variáveis Privadas"



#End Region

#Region "Controles do formulário"

#End Region


#Region "Métodos privados"


    'buscar dados da empresa
    Private Sub buscaDadosEmpresa(pTitulo As String, pReport As ReportViewer)
        'empresa
        Dim clnparamEmpresa As New clnParametros
        Dim vEnderecoEmpresa As String
        Dim vTelefoneEmpresa As String
        Dim vNomeEmpresa As String
        Dim vSiteEmpresa As String
        Dim vDadosFiscaisEmpresa As String
        Dim vInscrMunicipalEmpresa As String
        Dim vInscrEstadualEmpresa As String
        Dim vContatosEmpresa As String
        Dim vMsgRodape As String
        Dim vMsgRodape2 As String
        Dim vTermoResp As String
        Dim vContrato As String
        ' Every value used below comes from this single record.
        clnparamEmpresa.Buscar("idparametro", 1)
        'endereço da empresa
        vEnderecoEmpresa = clnparamEmpresa.endereco
        'telefones
        vTelefoneEmpresa = clnparamEmpresa.telefone
        ' The landline counts as empty when it is blank or still the bare input mask. The cell
        ' mask checked below has one more space. Example: an empty landline with a filled cell
        ' gives only the cell number, and both filled give "landline / cell". If neither is
        ' usable, the raw landline value stays.
        If vTelefoneEmpresa = "" Or vTelefoneEmpresa = "(  )     -" Then
            If clnparamEmpresa.celularempresa <> "" And clnparamEmpresa.celularempresa <> "(  )      -" Then
                vTelefoneEmpresa = clnparamEmpresa.celularempresa
            End If
        Else
            If clnparamEmpresa.celularempresa <> "" And clnparamEmpresa.celularempresa <> "(  )      -" Then
                vTelefoneEmpresa = clnparamEmpresa.telefone & " / " & clnparamEmpresa.celularempresa
            End If
        End If
        'nome da empresa
        vNomeEmpresa = ""
        ' FREE editions print the trade name, and any other result of versaoComercial prints the
        ' legal name.
        If versaoComercial() = "FREE" Then
            vNomeEmpresa = clnparamEmpresa.nomefantasia
        Else
            vNomeEmpresa = clnparamEmpresa.nomerazao
        End If
        'mostrar qrcode cupom
        vmostrarqrcodecupom = clnparamEmpresa.mostrarqrcodecupom
        'site
        vSiteEmpresa = clnparamEmpresa.siteweb
        'dados fiscais
        vDadosFiscaisEmpresa = ""
        ' A CNPJ takes precedence and is masked by MascaraCpfCnpj with "J". A CPF is used only
        ' when there is no CNPJ, and it is printed as stored, without a mask.
        If clnparamEmpresa.cnpj <> "" Then
            vDadosFiscaisEmpresa = "CNPJ: " & MascaraCpfCnpj(clnparamEmpresa.cnpj, "J")
        Else
            If clnparamEmpresa.cpf <> "" Then
                vDadosFiscaisEmpresa = "CPF: " & clnparamEmpresa.cpf
            End If
        End If
        'inscrição municipal
        vInscrMunicipalEmpresa = ""
        If clnparamEmpresa.inscmunicipal <> "" Then
            vInscrMunicipalEmpresa = " IM: " & clnparamEmpresa.inscmunicipal
        End If
        'inscrição estadual
        vInscrEstadualEmpresa = ""
        ' The contact line is "phone - site". Its fiscal suffix is added only below, so the order
        ' of this line and the IE check doesn't change the result.
        vContatosEmpresa = vTelefoneEmpresa & " - " & vSiteEmpresa
        If clnparamEmpresa.inscestadual <> "" Then
            vInscrEstadualEmpresa = " IE: " & clnparamEmpresa.inscestadual
        End If
        ' Fiscal data is appended only when vMostrarDadosFiscais is set. Chr(13) moves IE and IM
        ' to a second line, e.g. "phone - site CNPJ: …" then " IE: 123  IM: 456".
        If vMostrarDadosFiscais Then
            vContatosEmpresa = vContatosEmpresa & " " & vDadosFiscaisEmpresa & Chr(13) & " " & vInscrEstadualEmpresa & " " & vInscrMunicipalEmpresa
        End If
        vMsgRodape = ""
        vMsgRodape2 = ""
        ' The footer is chosen by the form caption, not by pTitulo. Unlisted captions get ".", and
        ' the RAT caption gets an empty footer unless usarmsgrodapeosnorat is set.
        Select Case Me.Text
            Case "Ordem de Serviço"
                If Not IsDBNull(clnparamEmpresa.msgrptos) Then
                    vMsgRodape = clnparamEmpresa.msgrptos.Trim
                End If
                ' An empty responsibility term is sent as ".".
                vTermoResp = clnparamEmpresa.msgtermoresp
                If vTermoResp = "" Then vTermoResp = "."
                If vTermoResp = "" Then
                    vTermoResp = "."
                End If
                ' pTermoResp, pContrato and pmsgcabecalho are set only for these captions, so only
                ' the reports opened under them need to declare these parameters.
                Dim paramTermoResp = New ReportParameter("pTermoResp", vTermoResp, True)
                pReport.LocalReport.SetParameters(paramTermoResp)
                vContrato = ""
                ' The contract text is sent only when imprimircontrato is set. Otherwise pContrato
                ' is an empty string.
                If clnparamEmpresa.imprimircontrato Then
                    If Not IsDBNull(clnparamEmpresa.contrato) Then
                        vContrato = clnparamEmpresa.contrato
                    End If
                End If
                Dim paramContrato = New ReportParameter("pContrato", vContrato, True)
                pReport.LocalReport.SetParameters(paramContrato)
                ' The header defaults to a single space when no header message is stored.
                Dim vMsgCabecalho As String = " "
                If clnparamEmpresa.msgcabecalho <> "" Then
                    If Not IsDBNull(clnparamEmpresa.msgcabecalho) Then
                        vMsgCabecalho = clnparamEmpresa.msgcabecalho
                    End If
                End If
                Dim paramMsgCabecalho = New ReportParameter("pmsgcabecalho", vMsgCabecalho, True)
                pReport.LocalReport.SetParameters(paramMsgCabecalho)
            Case "Checklist Ordem de Serviço"
                If Not IsDBNull(clnparamEmpresa.msgrptos) Then
                    vMsgRodape = clnparamEmpresa.msgrptos.Trim
                End If
                vTermoResp = clnparamEmpresa.msgtermoresp
                If vTermoResp = "" Then vTermoResp = "."
                If vTermoResp = "" Then
                    vTermoResp = "."
                End If
                Dim paramTermoResp = New ReportParameter("pTermoResp", vTermoResp, True)
                pReport.LocalReport.SetParameters(paramTermoResp)

            Case "Fotos Ordem de Serviço"
                If Not IsDBNull(clnparamEmpresa.msgrptos) Then
                    vMsgRodape = clnparamEmpresa.msgrptos.Trim
                End If
            Case "Orçamento de Serviços"
                vMsgRodape = clnparamEmpresa.msgrptorcservicos
            Case "Documento Auxiliar de Venda - Draft"
                vMsgRodape = clnparamEmpresa.msgrptorcvendas
            Case "Documento Auxiliar de Venda - High"
                ' Under this caption, the checkbox picks between the quotation footer and the sale
                ' receipt footer.
                If Me.chkOrcamento.Checked Then
                    vMsgRodape = clnparamEmpresa.msgrptorcvendas
                Else
                    vMsgRodape = clnparamEmpresa.msgrptcompvendas
                End If
            Case "Certificado de Garantia"
                vMsgRodape = clnparamEmpresa.msggarantia
            Case "Comprovante de Entrega"
                vMsgRodape = clnparamEmpresa.msgrptcompentrega
            Case "RAT - Relatório de Atendimento Técnico"
                vMsgRodape = ""
                If clnparamEmpresa.usarmsgrodapeosnorat Then
                    If Not IsDBNull(clnparamEmpresa.msgrptos) Then
                        vMsgRodape = clnparamEmpresa.msgrptos.Trim
                    End If
                End If
            Case Else
                vMsgRodape = "."
        End Select
        'mensagen de rodape 2
        vMsgRodape2 = ""
        ' The second footer is filled only when pTitulo is exactly "Documento Auxiliar de Venda".
        ' pMsgRodape2 is also set only for that title, below.
        If Not IsDBNull(clnparamEmpresa.msginfoadicionais) Then
            If clnparamEmpresa.msginfoadicionais <> "" And pTitulo = "Documento Auxiliar de Venda" Then
                vMsgRodape2 = clnparamEmpresa.msginfoadicionais
            End If
        End If

        'logo
        If clnparamEmpresa.logo Then
            Dim cls As New clsDados
            cls.retornaBlobDeArquivoMy("tbimagens", "imagemid", clnparamEmpresa.logo, "logo", "", PictureBox1)
        End If
        ' The stock image keeps PictureBox1 from being empty, so there is always something to save
        ' as logo.jpg.
        If IsNothing(PictureBox1.Image) Then
            PictureBox1.Image = My.Resources.noimage
        End If
        vmostrarlogocupom = clnparamEmpresa.mostrarlogocupom
        ' The saved file's path reaches the report as pLocalLogo.
        Dim vLocalLogo As String = gravaImagemEmDisco(PictureBox1, "logo.jpg")
        Dim param1 = New ReportParameter("pTitulo", pTitulo, True)
        Dim param2 = New ReportParameter("pEmpresa", vNomeEmpresa, True)
        Dim param3 = New ReportParameter("pEndereco", vEnderecoEmpresa, True)
        Dim param5 = New ReportParameter("pContatos", vContatosEmpresa, True)
        Dim param7 = New ReportParameter("pLocalLogo", vLocalLogo, True)
        Dim param8 = New ReportParameter("pMsgRodape", vMsgRodape, True)
        Dim param9 = New ReportParameter("pMsgRodape2", vMsgRodape2, True)

        pReport.LocalReport.SetParameters(param1)
        pReport.LocalReport.SetParameters(param2)
        pReport.LocalReport.SetParameters(param3)
        pReport.LocalReport.SetParameters(param5)
        pReport.LocalReport.SetParameters(param7)
        pReport.LocalReport.SetParameters(param8)
        If pTitulo = "Documento Auxiliar de Venda" Then
            pReport.LocalReport.SetParameters(param9)
        End If
        ' Payment receipts also get the amount in words, taken from lblQtd.Text, plus the state
        ' and city. The city is filled only when the IBGE code lookup returns exactly one
        ' municipality. Otherwise it stays empty.
        If pTitulo = "Recibo de Pagamento" Then
            Dim vExtenso As String
            vExtenso = Extenso(Me.lblQtd.Text, "Reais", "Real")
            Dim pExtenso = New ReportParameter("pExtenso", vExtenso, True)
            Dim vCidade As String = ""
            Dim vUF As String = clnparamEmpresa.uf
            If clnparamEmpresa.codmunibge <> "" Then
                Dim cln As New clnmunicipio
                cln.codmunibge = clnparamEmpresa.codmunibge
                cln.buscar()
                If cln.NumRegistros = 1 Then
                    vCidade = cln.descricao
                End If
                cln = Nothing
            End If
            vCidade = vCidade.Trim
            Dim pUF = New ReportParameter("pUF", vUF, True)
            Dim pCidade = New ReportParameter("pCidade", vCidade, True)
            pReport.LocalReport.SetParameters(pUF)
            pReport.LocalReport.SetParameters(pCidade)
            pReport.LocalReport.SetParameters(pExtenso)
        End If
        clnparamEmpresa = Nothing
    End Sub

    'resulta o caminho de uma imagem em disco, me passe uma imagem e o nome desejado para a imagem e essa funcao retorno o caminho fisico da imagem no seu disco
    Private Function gravaImagemEmDiscoORIGINAL27052022(pBox As PictureBox, pnomeLogo As String) As String
        ' Saves the image as JPEG to the temp folder and deletes any old file first. Save errors
        ' are swallowed, and whether the file exists is what decides the fallback.
        Dim img As System.Drawing.Image = pBox.Image
        Dim absoluteUriString As String = New Uri(IO.Path.GetTempPath + pnomeLogo).AbsoluteUri
        Dim absolutePath As String = New Uri(IO.Path.GetTempPath + pnomeLogo).AbsolutePath
        If File.Exists(absolutePath) Then
            File.Delete(absolutePath)
        End If
        Try
            img.Save(absolutePath, System.Drawing.Imaging.ImageFormat.Jpeg)
        Catch ex As Exception

        End Try
        'se nao conseguir salvar na pasta temporia vou tentar salvar na pasta C:\temp, mas primeiro verifico se essa pasta existe
        If Not File.Exists(absolutePath) Then
            ' The fallback folder defaults to C:\temp\. Paths are built by concatenation, so the
            ' folder must end with a separator.
            If vPathImagens = "" Then
                vPathImagens = "C:\temp\"
            End If
            If Not Directory.Exists(vPathImagens) Then
                Try
                    Directory.CreateDirectory(vPathImagens)
                Catch ex As Exception
                    MsgBox("Erro durante a tentativa de criação da pasta " & vPathImagens & ". Cheque se você possui as permissões necessárias.", MsgBoxStyle.Information, "Gravação de imagem em disco")
                End Try

            End If
            ' vPathImagens can't be empty here, because it was defaulted above.
            If vPathImagens <> "" Then
                absoluteUriString = New Uri(vPathImagens + pnomeLogo).AbsoluteUri
                absolutePath = New Uri(vPathImagens + pnomeLogo).AbsolutePath
                If File.Exists(absolutePath) Then
                    File.Delete(absolutePath)
                End If
                Try
                    img.Save(absolutePath, System.Drawing.Imaging.ImageFormat.Jpeg)
                Catch ex As Exception

                End Try
            End If
        End If
        ' Returns the URI of the last location tried, even if nothing could be saved there.
        Return absoluteUriString
    End Function


    'resulta o caminho de uma imagem em disco, me passe uma imagem e o nome desejado para a imagem e essa funcao retorno o caminho fisico da imagem no seu disco
    Private Function gravaImagemEmDiscoPng(pBox As PictureBox, pNomeImagem As String) As String
        Dim img As System.Drawing.Image = pBox.Image
        ' The name gets a prefix of today's date and the current time of day, with "/" and ":"
        ' removed. Calls in different minutes therefore get distinct files, while calls in the
        ' same minute with the same name overwrite each other.
        pNomeImagem = Replace(Date.Today.ToString, "/", "") & Replace(TimeOfDay.ToShortTimeString, ":", "") & "_" & pNomeImagem
        pNomeImagem = Replace(Replace(pNomeImagem, ":", ""), "%", "")
        Dim absoluteUriString As String = New Uri(IO.Path.GetTempPath + pNomeImagem).AbsoluteUri
        Dim absolutePath As String = New Uri(IO.Path.GetTempPath + pNomeImagem).LocalPath
        ' "%" is stripped from the local path, and the URI is rebuilt from the cleaned path so the
        ' returned URI and the saved file agree.
        absolutePath = Replace(absolutePath, "%", "")
        absoluteUriString = New Uri(absolutePath).AbsoluteUri
        If File.Exists(absolutePath) Then
            File.Delete(absolutePath)
        End If
        Try
            img.Save(absolutePath, System.Drawing.Imaging.ImageFormat.Png)
        Catch ex As Exception
            ' Unlike the JPEG writer, a failed save returns "" instead of a path.
            Return ""
        End Try
        Return absoluteUriString
    End Function

    ''' <summary>
    ''' PageSettings values are in hundredths of an inch, so 100 is a one-inch margin and 824 by
    ''' 1169 is about 8.24 by 11.69 inches, i.e. A4.
    ''' </summary>
    Private Sub configuraPagina(pPaisagem As Boolean)
        Dim PageSetup As New System.Drawing.Printing.PageSettings
        PageSetup.Landscape = pPaisagem
        'margens normais 
        PageSetup.Margins = New System.Drawing.Printing.Margins(100, 100, 100, 100)
        PageSetup.PaperSize = New System.Drawing.Printing.PaperSize("A4", 824, 1169)
    End Sub

    ''' <summary>
    ''' Margins are in hundredths of an inch; for example, 50 gives half an inch. Landscape and
    ''' paper size are applied to the viewer's printer defaults.
    ''' </summary>
    Private Sub configuraPaginaRpt(pPaisagem As Boolean, pMargemEsquerda As Integer, pMargemDireita As Integer, pMargemSuperior As Integer, pMargemInferior As Integer, pRpt As ReportViewer)
        Dim PageSetup As New System.Drawing.Printing.PageSettings

        PageSetup.Landscape = pPaisagem
        'margens normais 
        PageSetup.Margins = New System.Drawing.Printing.Margins(pMargemEsquerda, pMargemDireita, pMargemSuperior, pMargemInferior)
        PageSetup.PaperSize = New System.Drawing.Printing.PaperSize("A4", 824, 1169)
        ' Resets the viewer's page settings before the new values are assigned, so an earlier
        ' setup doesn't carry over.
        pRpt.ResetPageSettings()
        ' The values go to the viewer as given: Mono, unlike .NET, asks for an installed printer when
        ' PageSetup's values are read back.
        pRpt.PrinterSettings.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(pMargemEsquerda, pMargemDireita, pMargemSuperior, pMargemInferior)
        pRpt.PrinterSettings.DefaultPageSettings.PaperSize = New System.Drawing.Printing.PaperSize("A4", 824, 1169)
        pRpt.PrinterSettings.DefaultPageSettings.Landscape = pPaisagem
    End Sub

    Private Function retornaCaminhoArquivoPDF(pRpt As ReportViewer, pTipoImpressao As String) As String

        'Desmontando o binário armazenado na variável bytes e salvando o mesmo em disco, para visualização no leitor de PDF  
        ' Returns the path of the PDF saved in the temp folder or, failing that, in the images folder; "" when neither was written.
        Dim nomeHash As String
        Dim caminhoTemp As String
        Dim bytes As Byte()
        Dim fs As FileStream = Nothing
        Dim mimeType As String
        Dim encoding As String
        Dim filenameExtension As String
        Dim streams As String()
        Dim warnings As Warning()
        Dim caminho As String = ""
        ' The file name combines the print type with a hash of today's date, the current time and
        ' the type, so repeated prints don't collide.
        nomeHash = GeraNomeHash(Date.Today.ToShortDateString, Date.Now.TimeOfDay.ToString, pTipoImpressao)
        ' GetTempPath ends with a separator, so plain concatenation places the file inside the
        ' temp folder.
        caminhoTemp = IO.Path.GetTempPath & pTipoImpressao & "_" & nomeHash & ".pdf"
        Try
            ' Nothing as device info renders with default PDF settings. The output arguments
            ' aren't used afterwards.
            bytes = pRpt.LocalReport.Render("PDF", Nothing, mimeType, encoding, filenameExtension, streams, warnings)
            fs = New FileStream(caminhoTemp, FileMode.Create)
            fs.Write(bytes, 0, bytes.Length)
            fs.Close()
            caminho = caminhoTemp
        Catch ex As Exception
            caminho = ""
            Try
                If fs IsNot Nothing Then fs.Close()
            Catch
            End Try

        End Try
        ' Whether the file exists on disk, not the value of caminho, decides whether the fallback
        ' folder is tried.
        If Not File.Exists(caminhoTemp) Then
            ' caso não seja possível usar a pasta temporária do S.O. uso a config disponibilizada, caso exista
            If vPathImagens <> "" Then
                If Not Directory.Exists(vPathImagens) Then
                    Try
                        Directory.CreateDirectory(vPathImagens)
                    Catch ex As Exception
                        MsgBox("Erro durante a tentativa de criação da pasta " & vPathImagens & " Crie essa pasta manualmente para que suas imagens e arquivos temporários sejam mostrados", MsgBoxStyle.Information, "Impressão de imagens")
                    End Try
                End If
                ' vPathImagens is concatenated directly, so it must end with a separator.
                caminhoTemp = vPathImagens & pTipoImpressao & "_" & nomeHash & ".pdf"
                Try
                    ' The report is rendered a second time for the fallback location.
                    bytes = pRpt.LocalReport.Render("PDF", Nothing, mimeType, encoding, filenameExtension, streams, warnings)
                    fs = New FileStream(caminhoTemp, FileMode.Create)
                    fs.Write(bytes, 0, bytes.Length)
                    fs.Close()
                    caminho = caminhoTemp
                Catch ex As Exception
                    caminho = ""
                    Try
                        If fs IsNot Nothing Then fs.Close()
                    Catch
                    End Try
                End Try
            End If
        End If
        Return caminho
    End Function

#Region "AjudaContextual"

    ''' <summary>
    ''' Prints the contextual help text. The report path is relative to the current directory, and
    ''' the title and both help texts are read from frmAjudaContextual's controls.
    ''' </summary>
    Private Sub impAjudaContextual()
        ReportViewer1.ProcessingMode = ProcessingMode.Local
        ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory & "\Relatorios\m_ajudacontexto.rdlc"
        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.EnableExternalImages = True
        ReportViewer1.DocumentMapCollapsed = True

        Dim param = New ReportParameter("pTitulo", frmAjudaContextual.lblTitulo.Text, True)
        ReportViewer1.LocalReport.SetParameters(param)
        Dim param2 = New ReportParameter("pAjuda", frmAjudaContextual.txtAjuda.Text, True)
        ReportViewer1.LocalReport.SetParameters(param2)
        Dim param3 = New ReportParameter("pAjuda2", frmAjudaContextual.txtAjuda2.Text, True)
        ReportViewer1.LocalReport.SetParameters(param3)
        ' Only refresh errors are caught and shown. Errors from setting the parameters above
        ' propagate to the caller.
        Try
            ReportViewer1.RefreshReport()
        Catch ex As Exception
            MsgBox("Erro: " & ex.Message, MsgBoxStyle.Exclamation, Me.Text)
        End Try

    End Sub

#End Region

#Region "Controles"
    ''' <summary>
    ''' The checkbox's state is still read when the footer message is chosen.
    ''' </summary>
    Private Sub chkOrcamento_CheckedChanged(sender As Object, e As EventArgs) Handles chkOrcamento.CheckedChanged
        'desativado
    End Sub

#End Region

#End Region


End Class

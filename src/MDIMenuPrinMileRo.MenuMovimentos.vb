' Menu and toolbar handlers of the main MDI window: each option is gated through PodeAcessar and
' then opens its form, often as an MDI child of this window and sometimes as an owned or modal
' dialog. Several handlers also re-run the workstation licence check through chechaestacao, and a
' No answer to its retry prompt ends the application. Forms are reached through their VB default
' instances. When a handler needs a form to start over with a new Tag, it first closes the open
' copy, so the Tag lands on a freshly built instance before Show. Globals such as vAdmin,
' vCaixaAberto and varCodUsuario decide the admin-only options and the PDV's seller and
' cash-register checks. The window background is drawn at random from the parameter photos and
' loaded through PictureBox2.
Imports MileRo.clsDados
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Drawing.Graphics
Imports Telegram.Bot
Imports System.Security.Cryptography
Imports CefSharp
Imports CefSharp.WinForms
Imports OpenQA.Selenium

Partial Public Class MDIMenuPrinMileRo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the accounts-payable query only after three gates, in this order: the FREE edition
    ''' check, the licence retry loop and PodeAcessar.
    ''' </summary>
    Private Sub ConsultaToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConsultaToolStripMenuItem1.Click


        ' The edition check runs first, so a FREE copy is turned away before any licence slot is
        ' tested.
        If versaoComercial() = "FREE" Then
            MsgBox("Desculpe, opção não disponível para versões FREE." & vbCr & "contato@suporte.example", MsgBoxStyle.Exclamation, "Adquira a Versão Completa do Sistema!")
            Exit Sub
        End If

        ' Loops while chechaestacao(False) returns False. Yes retries the check; any other answer
        ' runs End, which stops the whole application at once rather than just leaving this
        ' option.
        Do Until chechaestacao(False)
            If MsgBox("Quantidade de licenças atingida [" & vQtdWsSistema & "]" & vbCr & "Libere uma estação/terminal para continuar utilizando o sistema" & vbCr & "Tentar Novamente?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text) <> vbYes Then
                End

            End If
        Loop
        If PodeAcessar("frmConsultaContasAPagar", True) Then

            ' Presets the due-date filter to 365 days on each side of today. The Date values
            ' become text by implicit conversion in the current culture's short date format, and
            ' Date.Today has no time part, so only the date is written.
            frmConsultaContasAPagar.mskvencimentoinicial.Text = Date.Today.AddDays(-365)
            frmConsultaContasAPagar.mskvencimentofinal.Text = Date.Today.AddDays(365)

            ' Sets MdiParent and Tag before Show, so both are already in place when the form loads
            ' on first display.
            frmConsultaContasAPagar.MdiParent = Me
            frmConsultaContasAPagar.Tag = "TBCONTASAPAGAR"
            frmConsultaContasAPagar.Show()

        Else
            MsgBox("Desculpe, Você não tem acesso a essa opção", MsgBoxStyle.Exclamation, Me.Text)
        End If

    End Sub

    ''' <summary>
    ''' Unlike the query handler above, this one has no edition or licence check; only PodeAcessar
    ''' gates it, and it passes the same Tag.
    ''' </summary>
    Private Sub CadastroToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CadastroToolStripMenuItem1.Click

        If PodeAcessar("frmContasAPagar", True) Then

            frmContasAPagar.MdiParent = Me
            frmContasAPagar.Tag = "TBCONTASAPAGAR"
            frmContasAPagar.Show()

        Else
            MsgBox("Desculpe, Você não tem acesso a essa opção", MsgBoxStyle.Exclamation, Me.Text)
        End If

    End Sub

    ''' <summary>
    ''' Sets the background from the image path that buscaNomeImagem returns. A blank or space-only
    ''' name leaves the current background untouched. Image.FromFile keeps the file open while the
    ''' image is in use.
    ''' </summary>
    Private Sub CarregaImagemFundo()
        Dim fundo As Image
        Dim nome As String

        nome = buscaNomeImagem("tbparametros", 1, 1, True)
        If nome.Trim <> "" Then
            fundo = System.Drawing.Image.FromFile(nome)
            Me.BackgroundImage = fundo
        End If

    End Sub

    Private Sub AtualizaVersãoDoBDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AtualizaVersãoDoBDToolStripMenuItem.Click

        ' A denied user gets no message here; the handler simply returns.
        If Not PodeAcessar("AtualizaBD", True) Then
            Exit Sub
        End If


        ' Only a Yes answer runs AtualizaVersaoBanco, with the wait cursor shown while it works.
        If MsgBox("Todos os usuários devem sair do sistema!!" & vbCr & "Confirma operação", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Atualizar Versão do Banco de Dados") = MsgBoxResult.Yes Then

            Me.Cursor = Cursors.WaitCursor

            AtualizaVersaoBanco()

            Me.Cursor = Cursors.Default

            Exit Sub

        End If

    End Sub

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click

        If PodeAcessar("frmBackup", True) Then

            ' Shown modally with this window as owner, so this handler waits until the backup form
            ' closes.
            frmBackup.Owner = Me
            frmBackup.ShowDialog()

        Else
            MsgBox("Desculpe, Você não tem acesso a essa opção", MsgBoxStyle.Exclamation, Me.Text)
        End If


    End Sub

    Private Sub PedidoCotaçãoDePreçosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PedidoCotaçãoDePreçosToolStripMenuItem.Click


        ' Opens the shared default instance as an MDI child. Nothing is closed first, so a second
        ' click reuses the same instance.
        If PodeAcessar("frmPedidos", True) Then
            frmPedidos.MdiParent = Me
            frmPedidos.Show()

        Else
            MsgBox("Desculpe, Você não tem acesso a essa opção", MsgBoxStyle.Exclamation, Me.Text)
        End If


    End Sub

    ''' <summary>
    ''' Empréstimos and Devolução share frmEmprestimos and differ only in the Tag: "1" here and "2"
    ''' in the handler below.
    ''' </summary>
    Private Sub EmpréstimosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmpréstimosToolStripMenuItem.Click

        If PodeAcessar("frmEmprestimos", True) Then
            ' Closes an open copy first. Closing a shown default-instance form disposes it, so the
            ' next frmEmprestimos reference builds a new instance, and the new Tag is set on that
            ' instance instead of on a form that is already loaded.
            For Each f As Form In Me.MdiChildren
                If f.Name.ToUpper = "FRMEMPRESTIMOS" Then
                    frmEmprestimos.Close()
                End If
            Next
            frmEmprestimos.Tag = "1"
            frmEmprestimos.MdiParent = Me
            frmEmprestimos.Show()
        Else
            MsgBox("Desculpe, Você não tem acesso a essa opção", MsgBoxStyle.Exclamation, Me.Text)
        End If

    End Sub

    Private Sub DevoluçãoDeItensToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DevoluçãoDeItensToolStripMenuItem.Click
        If PodeAcessar("frmEmprestimos", True) Then
            For Each f As Form In Me.MdiChildren
                If f.Name.ToUpper = "FRMEMPRESTIMOS" Then
                    frmEmprestimos.Close()
                End If
            Next
            frmEmprestimos.Tag = "2"
            frmEmprestimos.MdiParent = Me
            frmEmprestimos.Show()
        Else
            MsgBox("Desculpe, Você não tem acesso a essa opção", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Runs on every toolbar click, in addition to the button's own Click handler. Refusing to
    ''' retry ends the application.
    ''' </summary>
    Private Sub ToolStrip_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip.ItemClicked

        Do Until chechaestacao(False)
            If MsgBox("Quantidade de licenças atingida" & vbCr & "Libere uma estação/terminal para continuar utilizando o sistema" & vbCr & "Tentar Novamente?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text) <> vbYes Then
                End
            End If
        Loop

    End Sub

    ''' <summary>
    ''' A menu click only warns when the licence check fails. Unlike the toolbar, the application
    ''' keeps running, and nothing here stops the item's own handler.
    ''' </summary>
    Private Sub MenuStrip_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip.ItemClicked
        If Not chechaestacao(False) Then
            MsgBox("Quantidade de licenças atingida" & vbCr & "Libere uma estação/terminal para continuar utilizando o sistema", MsgBoxStyle.Information, Me.Text)

        End If
    End Sub

    ''' <summary>
    ''' Forwards to ConsultaToolStripMenuItem_Click with the same sender and arguments.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ConsultaToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Reuses the payables query handler, so this button gets the same edition, licence and access
    ''' checks.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        ConsultaToolStripMenuItem1_Click(sender, e)
    End Sub

    Private Sub ConversãoDeBancoDeDadosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConversãoDeBancoDeDadosToolStripMenuItem.Click
        If PodeAcessar("FRMCONVERTEBANCO", True) Then


        End If
    End Sub

    ''' <summary>
    ''' Access is checked under FRMSAIDAESTOQUE's name. Any open MDI child among the stock exit,
    ''' product, service quote and stock update forms is closed first. The product query is then
    ''' shown as a form owned by this window, not as an MDI child, with its Tag reset to empty.
    ''' </summary>
    Private Sub ProdutosToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProdutosToolStripMenuItem2.Click
        If PodeAcessar("FRMSAIDAESTOQUE", True) Then
            For Each f As Form In Me.MdiChildren
                If f.Name.ToUpper = "FRMSAIDAESTOQUE" Then
                    frmSaidaEstoque.Close()
                End If
                If f.Name.ToUpper = "FRMPRODUTOS" Then
                    frmProdutos.Close()
                End If
                If f.Name.ToUpper = "FRMORCAMENTOSERV" Then
                    frmOrcamentoServ.Close()
                End If
                If f.Name.ToUpper = "FRMATUESTOQUE" Then
                    frmAtuEstoque.Close()
                End If
            Next
            frmConsultaProdutos.Owner = Me


            frmConsultaProdutos.Tag = ""
            frmConsultaProdutos.Show()
        End If
    End Sub

    Private Sub AtualiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AtualiToolStripMenuItem.Click
        If PodeAcessar("FRMATUESTOQUE", True) Then
            frmAtuEstoque.MdiParent = Me
            frmAtuEstoque.Show()
        End If
    End Sub

    ''' <summary>
    ''' Like the reference and tax table handlers that follow, this opens the default instance as an
    ''' MDI child and closes nothing beforehand.
    ''' </summary>
    Private Sub CoresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoresToolStripMenuItem.Click
        If PodeAcessar("FRMCORES", True) Then
            frmCores.MdiParent = Me
            frmCores.Show()
        End If
    End Sub

    Private Sub TamanhosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TamanhosToolStripMenuItem.Click
        If PodeAcessar("FRMTAMANHO", True) Then
            frmTamanho.MdiParent = Me
            frmTamanho.Show()
        End If
    End Sub

    Private Sub TabelaDeCFOPToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabelaDeCFOPToolStripMenuItem1.Click
        If PodeAcessar("FRMCFOP", True) Then
            frmCfop.MdiParent = Me
            frmCfop.Show()
        End If

    End Sub

    Private Sub TabelaDeIncidênciaDoIPIToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabelaDeIncidênciaDoIPIToolStripMenuItem.Click
        If PodeAcessar("FRMTIPI", True) Then
            frmTipi.MdiParent = Me
            frmTipi.Show()
        End If

    End Sub

    Private Sub TabelaDeEstadosToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabelaDeEstadosToolStripMenuItem1.Click
        If PodeAcessar("FRMESTADOS", True) Then
            frmEstados.MdiParent = Me
            frmEstados.Show()
        End If
    End Sub

    Private Sub TabelaDeGênerosDeProdutosServiçosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabelaDeGênerosDeProdutosServiçosToolStripMenuItem.Click
        If PodeAcessar("FRMGENEROS", True) Then
            frmGeneros.MdiParent = Me
            frmGeneros.Show()
        End If
    End Sub

    ''' <summary>
    ''' Even when PodeAcessar allows it, this option only reports that it is unavailable; no form is
    ''' opened.
    ''' </summary>
    Private Sub ToolStripButtonMonitora_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonMonitora.Click
        If PodeAcessar("frmMonitoraVendas", True) Then
            MsgBox("Opção não disponível nesta versão", MsgBoxStyle.Exclamation, Me.Text)

        Else

            MsgBox("Desculpe, Você não tem acesso a essa opção", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    Private Sub FormulasParaCalculoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FormulasParaCalculoToolStripMenuItem.Click
        If PodeAcessar("frmFormulas", True) Then
            frmFormulas.MdiParent = Me
            frmFormulas.Show()
        End If
    End Sub

    Private Sub TabelaDeTributaçãoDoICMSCSTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabelaDeTributaçãoDoICMSCSTToolStripMenuItem.Click
        If PodeAcessar("frmTribicms", True) Then
            frmTribicms.MdiParent = Me
            frmTribicms.Show()
        End If
    End Sub

    Private Sub TabelaDeTributaçãoDoIPICSTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabelaDeTributaçãoDoIPICSTToolStripMenuItem.Click
        If PodeAcessar("frmTribipi", True) Then
            frmTribipi.MdiParent = Me
            frmTribipi.Show()
        End If
    End Sub

    Private Sub TabelaDeTributaçãoDoPISCSTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabelaDeTributaçãoDoPISCSTToolStripMenuItem.Click
        If PodeAcessar("frmTribpis", True) Then
            frmTribpis.MdiParent = Me
            frmTribpis.Show()
        End If
    End Sub

    Private Sub TabelaDeTributaçãoDoCOFINSCSTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabelaDeTributaçãoDoCOFINSCSTToolStripMenuItem.Click
        If PodeAcessar("frmTribcofins", True) Then
            frmTribcofins.MdiParent = Me
            frmTribcofins.Show()
        End If
    End Sub

    Private Sub AlmoxarifadosLocaisDeArmazenamentoDeProdutosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlmoxarifadosLocaisDeArmazenamentoDeProdutosToolStripMenuItem.Click
        If PodeAcessar("frmAlmoxarifados", True) Then
            frmAlmoxarifados.MdiParent = Me
            frmAlmoxarifados.Show()
        End If
    End Sub

    Private Sub ToolStripMenuItem29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem29.Click

    End Sub

    Private Sub ToolStripMenuItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem31.Click

    End Sub

    ''' <summary>
    ''' Forwards to EntradasComprasToolStripMenuItem_Click.
    ''' </summary>
    Private Sub ToolStripMenuItem63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem63.Click
        EntradasComprasToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Picks one of the parameter record's seven photo slots at random and makes it the window
    ''' background.
    ''' </summary>
    Private Sub carregaFundo()
        ' Any exception from the lookup, the draw or the image load is swallowed by the empty
        ' Catch. Because BackgroundImage is assigned last, the current background then stays as it
        ' was.
        Try
            ' Starts at 8, the value kept when no slot holds a photo. Otherwise each non-null slot
            ' in turn overwrites it, so it ends as the highest-numbered filled slot. Example: with
            ' foto01 to foto03 filled and the rest null it becomes 3, and the draw is
            ' geraNumeroAleatorio(1, 4).
            Dim nMaxFotos As Integer = 8
            Dim aRegParam As New clnParametros
            aRegParam.Buscar("idparametro", 1)

            If Not IsDBNull(aRegParam.foto01) Then nMaxFotos = 1
            If Not IsDBNull(aRegParam.foto02) Then nMaxFotos = 2
            If Not IsDBNull(aRegParam.foto03) Then nMaxFotos = 3
            If Not IsDBNull(aRegParam.foto04) Then nMaxFotos = 4
            If Not IsDBNull(aRegParam.foto05) Then nMaxFotos = 5
            If Not IsDBNull(aRegParam.foto06) Then nMaxFotos = 6
            If Not IsDBNull(aRegParam.foto07) Then nMaxFotos = 7
            ' Each case loads one slot into PictureBox2 through buscaFotoFundo. Any draw outside 1
            ' to 7 falls to Case Else and uses foto01.
            Select Case geraNumeroAleatorio(1, nMaxFotos + 1)
                Case 1
                    buscaFotoFundo(aRegParam.foto01)
                Case 2
                    buscaFotoFundo(aRegParam.foto02)
                Case 3
                    buscaFotoFundo(aRegParam.foto03)
                Case 4
                    buscaFotoFundo(aRegParam.foto04)
                Case 5
                    buscaFotoFundo(aRegParam.foto05)
                Case 6
                    buscaFotoFundo(aRegParam.foto06)
                Case 7
                    buscaFotoFundo(aRegParam.foto07)
                Case Else
                    buscaFotoFundo(aRegParam.foto01)
            End Select


            ' The background is taken from PictureBox2, which buscaFotoFundo fills. Its Boolean
            ' result is not checked, so the form shows whatever PictureBox2 holds after the call.
            Me.BackgroundImage = PictureBox2.Image




        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Loads image pIdFoto from tbimagens into PictureBox2 through clsDados.retornaBlobDeArquivoMy.
    ''' An id of 0 loads nothing and still returns True; False comes only when that call reports
    ''' failure.
    ''' </summary>
    Private Function buscaFotoFundo(ByVal pIdFoto As Integer) As Boolean
        If pIdFoto <> 0 Then
            Dim oBusca As New clsDados
            If oBusca.retornaBlobDeArquivoMy("tbimagens", "imagemid", pIdFoto, "logo", "", PictureBox2) = False Then
                Return False
            End If
        End If
        Return True
    End Function

    Private Sub MDIMenuPrinMileRo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    End Sub

    ''' <summary>
    ''' F5 redraws the background with a new random pick from the parameter photos; F12 has no
    ''' action.
    ''' </summary>
    Private Sub MDIMenuPrinMileRo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyValue = Keys.F5 Then
            carregaFundo()
        End If
        If e.KeyValue = Keys.F12 Then
        End If
    End Sub


    Private Sub ToolStripMenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem24.Click

    End Sub

    Private Sub ToolStripMenuItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem25.Click

    End Sub


    ''' <summary>
    ''' Admin-only (vAdmin "3"): reuses the product query form as a modal dialog titled Reajuste de
    ''' Preços.
    ''' </summary>
    Private Sub ReajusteDePreçosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReajusteDePreçosToolStripMenuItem.Click
        If vAdmin = "3" Then
            For Each f As Form In Me.MdiChildren
                If f.Name = "frmConsultaProdutos" Then
                    frmConsultaProdutos.Close()
                End If
            Next
            ' The MdiChildren loop cannot find a copy shown as an owned form, which is how the
            ' product menu handler opens it. So any visible instance is also closed here before
            ' the dialog opens again.
            If frmConsultaProdutos.Visible Then
                frmConsultaProdutos.Close()
            End If
            ' Owner is cleared and then set to this window again before ShowDialog, which blocks
            ' until the dialog closes.
            frmConsultaProdutos.Owner = Nothing
            frmConsultaProdutos.Owner = Me
            frmConsultaProdutos.Text = "Reajuste de Preços"
            frmConsultaProdutos.ShowDialog()
            ' A closed modal form is only hidden. It is disposed here, so that the next search (the
            ' PDV's) gets a new lookup, not one that still adjusts prices.
            frmConsultaProdutos.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Opens the support form with no access check.
    ''' </summary>
    Private Sub SolicitarSuporteToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SolicitarSuporteToolStripMenuItem1.Click

        frmSuporte.MdiParent = Me
        frmSuporte.Show()

    End Sub

    ''' <summary>
    ''' Admin-only wipe: returns at once unless vAdmin is "3". It then asks two questions, and only
    ''' the first can cancel.
    ''' </summary>
    Private Sub ZerarBaseDeDados_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZerarBaseDeDados.Click
        Dim op As Boolean

        If vAdmin <> "3" Then Exit Sub
        If MsgBox("Confirma a EXCLUSÃO de todos os registros?" & vbCr _
                  & "Essa operação é irreversível", MsgBoxStyle.Question _
                    Or MsgBoxStyle.YesNo, "Zerar Base de Dados") <> MsgBoxResult.Yes Then
            Exit Sub
        End If
        op = False
        ' op becomes True only on Yes here and is passed to zerarBase. No still continues, with op
        ' False.
        If MsgBox("Além dos outros dados, deseja excluir os produtos" &
                       ", grupo de produtos, departamentos, fabricantes, modelos, etc.." &
                       " Exclusão RADICAL?" & vbCr & "Essa operação é irreversível",
            MsgBoxStyle.Question Or MsgBoxStyle.YesNo,
                       "Zerar Base de Dados") = MsgBoxResult.Yes Then
            op = True
        End If

        MsgBox("Faça uma cópia de segurança antes dessa operação", MsgBoxStyle.Exclamation, Me.Text)

        ' The backup dialog is modal. zerarBase runs as soon as it closes, whatever was done
        ' inside it, with no further confirmation.
        frmBackup.Owner = Me
        frmBackup.ShowDialog()

        Me.Cursor = Cursors.WaitCursor
        zerarBase(op)


        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the PDV after a seller check on the current user and a check that the daily cash
    ''' register is open.
    ''' </summary>
    Private Sub PDVToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDVToolStripMenuItem.Click

        Dim aUsuario As New clnUsuario
        Dim aRegCaixa As clnCaixaAbertura

        aUsuario.Buscar("codusuario", varCodUsuario)

        ' Users whose perfilempresa is 1 or 3 pass; any other profile passes only when vAdmin is
        ' "3". Example: profile 2 with vAdmin "1" gets the not-a-seller message, and the PDV stays
        ' closed.
        If aUsuario.perfilempresa <> 3 And aUsuario.perfilempresa <> 1 Then

            'vende
            If vAdmin = "3" Then

            Else
                MsgBox("Atenção, o usuário " & vOperador & " não é um vendedor" & vbCr & "Não é possível realizar vendas sem que o usuário seja vendedor.", MsgBoxStyle.Exclamation, "PDV")
                aUsuario = Nothing
                Exit Sub
            End If
        End If
        aUsuario = Nothing

        'verifica se o caixa está aberto

        If Not vCaixaAberto Then
            ' The database is asked only while the global flag is False. Once CaixaAberto reports
            ' an open register, later calls trust the cached True without asking again. The
            ' argument is Date.Today.ToString, whose text includes the midnight time in the
            ' current culture's general format.
            aRegCaixa = New clnCaixaAbertura
            vCaixaAberto = aRegCaixa.CaixaAberto(Date.Today.ToString)
            aRegCaixa = Nothing
        End If

        If Not vCaixaAberto Then

            MsgBox("Atenção, o caixa diário ainda não foi aberto" & vbCr & "Não é possível realizar vendas com o caixa fechado." & vbCr & "Solicite a abertura", MsgBoxStyle.Exclamation, "PDV")

        Else

            '       caixa aberto

            If PodeAcessar(frmPDV.Name, True) Then
                ' The PDV is shown modally rather than as an MDI child.
                frmPDV.ShowDialog()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Forwards to the PDV menu handler, so the button gets the same seller and cash-register
    ''' checks.
    ''' </summary>
    Private Sub ToolStripBtnPDV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripBtnPDV.Click
        PDVToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ComissõesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComissõesToolStripMenuItem.Click
        If PodeAcessar(frmComissoes.Name, True) Then
            frmComissoes.MdiParent = Me
            frmComissoes.Show()
        End If

    End Sub


    Private Sub ValesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValesToolStripMenuItem.Click
        If PodeAcessar(frmVales.Name, True) Then
            frmVales.MdiParent = Me
            frmVales.Show()
        End If

    End Sub

    Private Sub ToolStripMenuItem61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem61.Click
        PedidoCotaçãoDePreçosToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem62.Click

    End Sub

    Private Sub FluxoDeCaixaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FluxoDeCaixaToolStripMenuItem.Click
        If PodeAcessar(frmFluxodeCaixa.Name, True) Then

            ' When daily opening is not mandatory, the user is warned that figures add up with the
            ' previous day's, but the form still opens.
            If Not vcaixaobrigatorio Then
                MsgBox("ATENÇÃO! Os valores do relatório podem não representar a realidade, pois o sistema está configurado para não abrir o caixa diariamente. Os valores da movimentação estão sendo somados com os do dia anterior!", MsgBoxStyle.Exclamation, "Caixa Diário")

            End If

            frmFluxodeCaixa.MdiParent = Me
            frmFluxodeCaixa.Show()

        End If


    End Sub

    Private Sub ImportaçãoDeArquivosExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportaçãoDeArquivosExcelToolStripMenuItem.Click
        If PodeAcessar(frmImporta.Name, True) Then

            frmImporta.MdiParent = Me
            frmImporta.Show()

        End If
    End Sub

    Private Sub ImportaçãoDeArquivosExcelToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportaçãoDeArquivosExcelToolStripMenuItem1.Click
        ' Forwards to the Excel import handler, so both menu items share one access check.
        ImportaçãoDeArquivosExcelToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ReciboAvulsoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReciboAvulsoToolStripMenuItem.Click
        If PodeAcessar(frmImpRecibo.Name, True) Then

            frmImpRecibo.MdiParent = Me
            frmImpRecibo.Show()

        End If
    End Sub

    ''' <summary>
    ''' Access is checked under FRMORDEMSERVICO's name, and an open service-order child is closed
    ''' first.
    ''' </summary>
    Private Sub ToolStripMenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem21.Click

        If PodeAcessar("FRMORDEMSERVICO", True) Then

            For Each f As Form In Me.MdiChildren
                If f.Name.ToUpper = "FRMORDEMSERVICO" Then
                    frmOrdemServico.Close()
                End If
            Next

            ' Clears any Owner left from an earlier use before attaching the form as an MDI child,
            ' and resets its Tag to empty.
            frmConsultaServicos.Owner = Nothing
            frmConsultaServicos.MdiParent = Me
            frmConsultaServicos.Tag = ""
            frmConsultaServicos.Show()

        End If
    End Sub

    Private Sub ChamadosNoPeríodoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChamadosNoPeríodoToolStripMenuItem.Click
        ' No access check here. Any open frmImpServ is closed, so a fresh instance starts with Tag
        ' "CHAMADOS".
        For Each f As Form In Me.MdiChildren
            If f.Name.ToUpper = "FRMIMPSERV" Then
                frmImpServ.Close()
            End If
        Next

        frmImpServ.MdiParent = Me
        frmImpServ.Tag = "CHAMADOS"
        frmImpServ.Show()
    End Sub


    Private Sub VendasOrçamentosPorPeríodoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VendasOrçamentosPorPeríodoToolStripMenuItem.Click
        ' The open report is closed before the access check, so a denied user still loses an open
        ' frmImpServ. An allowed user gets a fresh instance with Tag "VENDAS".
        For Each f As Form In Me.MdiChildren
            If f.Name.ToUpper = "FRMIMPSERV" Then
                frmImpServ.Close()
            End If
        Next

        If Not PodeAcessar("frmImpServVendas", True) Then
            MsgBox("Desculpe!, Você não tem acesso à essa opção", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        frmImpServ.MdiParent = Me
        frmImpServ.Tag = "VENDAS"
        frmImpServ.Show()
    End Sub

    Private Sub IntegraçãoFiscalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IntegraçãoFiscalToolStripMenuItem.Click


    End Sub



    Private Sub MunicípiosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MunicípiosToolStripMenuItem.Click
        ' Access is checked under the form's own Name, as in the other handlers that pass
        ' frmX.Name.
        If PodeAcessar(frmMunicipio.Name, True) Then
            frmMunicipio.MdiParent = Me
            frmMunicipio.Show()
        End If
    End Sub

End Class

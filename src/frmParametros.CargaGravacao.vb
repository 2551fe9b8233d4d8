Partial Public Class frmParametros

    ''' <summary>
    ''' Snapshot of GroupBox1 taken by dadosatuais once carregadados has filled every field, and
    ''' again after each successful save. Button4_Click passes it with vdadosatuais to gravaLog as
    ''' the before and after states, then makes the after state the new baseline, so each log entry
    ''' covers only the changes since the last save.
    ''' </summary>
    Private vdadosoriginais As Array
    Private vdadosatuais As Array

    ''' <summary>
    ''' The column of tbparametros each field shows and saves, where its name does not give it (a field
    ''' named txt/msk/chk/cbo/rb/lbl + column shows that column); "" for a field bound to no column.
    ''' </summary>
    Private Shared ReadOnly ColunasDosCampos As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"chkusassl", "usarssl"}, {"chkanomodelo", "mostraranomodelo"}, {"mskTamMaximoImg", "tammaximagens"},
        {"lblcodcontabilfrete", "codcontabilfretes"}, {"txtchaveacessoW", "chaveacesso"}, {"lblqtdsw", "qtdws"},
        {"txtFoto1", "arquivofoto1"}, {"txtFoto2", "arquivofoto2"}, {"txtFoto3", "arquivofoto3"}, {"txtFoto4", "arquivofoto4"},
        {"txtFoto5", "arquivofoto5"}, {"txtFoto6", "arquivofoto6"}, {"txtFoto7", "arquivofoto7"},
        {"txtFoto01", ""}, {"cbosysperf", ""}}

    ''' <summary>The licence: shown here, written only by its registration (frmRegistro).</summary>
    Private Shared ReadOnly ColunasDaLicenca As String() = {"chaveproduto", "validade", "qtdws", "perfil"}

    ''' <summary>
    ''' Combos that show the description of a code kept in a label (the label is the field saved):
    ''' combo, label, table, code column, description column.
    ''' </summary>
    Private Shared ReadOnly Codigos As String(,) = {
        {"cboCidade", "lblcodmunibge", "tbmunicipio", "codmunibge", "descricao"},
        {"cbocodcondicaopgpadrao", "lblcodcondicaopgpadrao", "tbcondicoespgto", "codcondicoespgto", "descricao"},
        {"cbocodcondicaopgtoavista", "lblcodcondicaopgtoavista", "tbcondicoespgto", "codcondicoespgto", "descricao"},
        {"cbocodcontabilvendaavista", "lblcodcontabilvendaavista", "tbcodcontabil", "codcontabil", "descricao"},
        {"cbocodcontabilprestacaoservicos", "lblcodcontabilprestacaoservicos", "tbcodcontabil", "codcontabil", "descricao"},
        {"cbocodcontabilcomissaoos", "lblcodcontabilcomissaoos", "tbcodcontabil", "codcontabil", "descricao"},
        {"cbocodcontabilcomissaovenda", "lblcodcontabilcomissaovenda", "tbcodcontabil", "codcontabil", "descricao"},
        {"cbocodcontabilaquisicaoprodutos", "lblcodcontabilaquisicaoprodutos", "tbcodcontabil", "codcontabil", "descricao"},
        {"cbocodcontabilfretes", "lblcodcontabilfrete", "tbcodcontabil", "codcontabil", "descricao"},
        {"cbocodcontabilvales", "lblcodcontabilvales", "tbcodcontabil", "codcontabil", "descricao"},
        {"cbocodcontabilcompensacaovale", "lblcodcontabilcompensacaovale", "tbcodcontabil", "codcontabil", "descricao"},
        {"cbocodclienteconsumidor", "lblcodclienteconsumidor", "tbclientes", "codcliente", "nomerazao"},
        {"cbocodformapgdinheiro", "lblcodcodformapgdinheiro", "tbformaefetivapg", "idformaefetivapg", "descricao"},
        {"cbocodformapgcheque", "lblcodcodformapgcheque", "tbformaefetivapg", "idformaefetivapg", "descricao"},
        {"cbocodtecnicopadrao", "lblcodtecnicopadrao", "tbusuario", "codusuario", "usuario"},
        {"cboTipoEquipamento", "lblCodTipoEquipamento", "tbtipoequipamento", "codtipoequipamento", "descricao"},
        {"cboDefeitoPadrao", "lbliddefeito", "tbdefeitos", "iddefeito", "descricao"},
        {"cborptos", "lblrptos", "tbrelatorios", "nm_rpt", "ds_relatorio"},
        {"cborptorcservicos", "lblrptorcservicos", "tbrelatorios", "nm_rpt", "ds_relatorio"},
        {"cborptorcvendas", "lblrptorcvendas", "tbrelatorios", "nm_rpt", "ds_relatorio"},
        {"cborptcompvendas", "lblrptcompvendas", "tbrelatorios", "nm_rpt", "ds_relatorio"},
        {"cborptnfservicos", "lblrptnfservicos", "tbrelatorios", "nm_rpt", "ds_relatorio"}}

    ''' <summary>Suggested colours (ComboBox1): background, search forms, field with focus, field without focus, fonts.</summary>
    Private Shared ReadOnly CoresSugeridas As Color()() = {
        New Color() {Color.LightSteelBlue, Color.AliceBlue, Color.LightYellow, Color.White, Color.Black},
        New Color() {Color.PeachPuff, Color.Bisque, Color.LightYellow, Color.White, Color.SaddleBrown},
        New Color() {Color.SteelBlue, Color.LightSteelBlue, Color.LightYellow, Color.White, Color.White},
        New Color() {Color.Navy, Color.LightSteelBlue, Color.Khaki, Color.White, Color.White},
        New Color() {Color.Pink, Color.MistyRose, Color.LightYellow, Color.White, Color.Black},
        New Color() {Color.DimGray, Color.Gray, Color.Khaki, Color.Gainsboro, Color.White}}

    ''' <summary>The fields of pContainer (boxes, combos, check boxes, labels), those inside tab pages and group boxes included.</summary>
    Private Function camposDoForm(ByVal pContainer As Control) As List(Of Control)
        ' Walks the control tree depth first in each container's Controls order. ButtonBase takes
        ' in CheckBox and RadioButton, and also plain buttons; colunaDoCampo later drops those
        ' buttons unless their names map to a column.
        Dim Campos As New List(Of Control)
        For Each Campo As Control In pContainer.Controls
            If TypeOf Campo Is TextBoxBase OrElse TypeOf Campo Is ComboBox OrElse TypeOf Campo Is ButtonBase OrElse TypeOf Campo Is Label Then
                Campos.Add(Campo)
            ElseIf Campo.HasChildren AndAlso Not TypeOf Campo Is DataGridView Then
                Campos.AddRange(camposDoForm(Campo))
            End If
        Next
        Return Campos
    End Function

    ''' <summary>The property of clnParametros (column of tbparametros) the field shows; Nothing when none.</summary>
    Private Function colunaDoCampo(ByVal pCampo As Control) As Reflection.PropertyInfo
        Dim vColuna As String = Nothing
        ' An explicit entry in ColunasDosCampos wins over the name rule. An entry of "" falls
        ' through to the check below and returns Nothing, as for txtFoto01 and cbosysperf.
        If Not ColunasDosCampos.TryGetValue(pCampo.Name, vColuna) Then
            For i As Integer = 0 To Codigos.GetLength(0) - 1
                ' A combo listed in Codigos shows only a description, so it has no column; its
                ' label holds the code and is the field that gets loaded and saved.
                If Codigos(i, 0) = pCampo.Name Then Return Nothing
            Next
            ' Strips a case-sensitive prefix, so "txtNomeRazao" gives "NomeRazao" and
            ' "rbcupom57mm" gives "cupom57mm". A name such as "btnCorFundo" keeps its text
            ' unchanged, and the next line returns Nothing for it.
            vColuna = System.Text.RegularExpressions.Regex.Replace(pCampo.Name, "^(txt|msk|chk|cbo|lbl|rb)", "")
            If vColuna = pCampo.Name Then Return Nothing
        End If
        If vColuna = "" Then Return Nothing
        ' The property lookup ignores case, so "NomeRazao" finds a property named nomerazao. When
        ' clnParametros has no such property the result is Nothing, and the field is skipped both
        ' on load and on save.
        Return GetType(clnParametros).GetProperty(vColuna, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
    End Function

    ''' <summary>
    ''' Shows the settings row (tbparametros, idparametro 1) with the local settings of this station, the
    ''' next order and quote numbers and the guarantee conditions.
    ''' </summary>
    Private Sub carregadados()
        Dim p As New clnParametros
        ' Only row idparametro 1 is read. When it is missing, the whole block below is skipped and
        ' the fields keep their designer values.
        p.Buscar("idparametro", 1)
        If p.NumRegistros > 0 Then
            For Each Campo As Control In camposDoForm(Me)
                Dim Propriedade As Reflection.PropertyInfo = colunaDoCampo(Campo)
                If Propriedade Is Nothing Then Continue For
                Dim Valor As Object = Propriedade.GetValue(p)
                ' A Nothing value leaves the field as the designer set it instead of clearing it.
                If Valor Is Nothing Then Continue For
                If TypeOf Campo Is CheckBox Then
                    CType(Campo, CheckBox).Checked = CBool(Valor)
                ElseIf TypeOf Campo Is RadioButton Then
                    CType(Campo, RadioButton).Checked = CBool(Valor)
                ElseIf TypeOf Campo Is ComboBox AndAlso TypeOf Valor Is Integer Then
                    ' An integer column holds the combo's item index. An index at or past the item
                    ' count leaves the selection unchanged.
                    If CInt(Valor) < CType(Campo, ComboBox).Items.Count Then CType(Campo, ComboBox).SelectedIndex = CInt(Valor)
                ElseIf TypeOf Valor Is Decimal Then
                    ' Decimals show with two places in the current culture's format, so 12.5
                    ' appears as 12.50 or 12,50.
                    Campo.Text = FormatNumber(Valor, 2)
                Else
                    Campo.Text = Valor.ToString
                End If
            Next
            For i As Integer = 0 To Codigos.GetLength(0) - 1
                ' The labels filled by the loop above hold the codes. Each name in Codigos must
                ' exist on the form, because Find(...)(0) is taken without a check.
                Dim Codigo As String = Controls.Find(Codigos(i, 1), True)(0).Text.Trim
                ' A code of "" or "0" means nothing is chosen, so the combo stays empty.
                If Codigo = "" Or Codigo = "0" Then Continue For
                BuscaDescricao(Controls.Find(Codigos(i, 0), True)(0), Codigos(i, 2), Codigos(i, 3), Codigo, Codigos(i, 4))
            Next
            ' Only rbcupom57mm is bound to a column (RadioButton1 has no prefix), so the other
            ' option is set to its opposite.
            RadioButton1.Checked = Not rbcupom57mm.Checked
            ' A stored "2" selects index 1; anything else, Nothing included (through & ""),
            ' selects index 0. The save writes the index plus 1 back, so index 0 is saved as "1".
            cboNaturezaJuridica.SelectedIndex = If(p.codnatjuridica & "" = "2", 1, 0)
            ' Overwrites the raw value the loop put in the field with the value divided by 1024,
            ' e.g. 524288 shows as 512. The save multiplies by 1024 again, so 1500 is shown as 1
            ' and comes back as 1024.
            mskTamMaximoImg.Text = (p.tammaximagens \ 1024).ToString
            ' cbosysperf is mapped to "", so it is set only here, and only when perfil is a valid
            ' item index.
            If p.perfil >= 0 And p.perfil < cbosysperf.Items.Count Then cbosysperf.SelectedIndex = p.perfil
            ' Date.MinValue stands for no expiry date and shows as an empty label.
            lblvalidade.Text = If(p.validade > Date.MinValue, FormatDateTime(p.validade, DateFormat.ShortDate), "")
            If p.impcupom & "" <> "" Then
                ' The stored name has "@" in place of "\", e.g. "@@srv@imp" becomes "\\srv\imp".
                ' It is added to the list when not installed here, so the combo can still show it.
                If Not cboImpCupom.Items.Contains(Replace(p.impcupom, "@", "\")) Then cboImpCupom.Items.Add(Replace(p.impcupom, "@", "\"))
                cboImpCupom.Text = Replace(p.impcupom, "@", "\")
            End If
            Dim Crypt As New ClsCrypto
            ' The second argument is False here and True in Button4_Click, with the same "CAT" key
            ' and last argument on both sides.
            txtusuarioemail.Text = Crypt.clsCrypto(p.usuarioemail, False, "CAT", True)
            txtsenhaemail.Text = Crypt.clsCrypto(p.senhaemail, False, "CAT", True)
            ' The logo's current file name, image 0 of the parameters. Button4_Click compares the
            ' field against this same call to decide whether to store a new logo.
            txtFoto01.Text = buscaNomeImagem2("tbparametros", 1, 0)
            Dim Imagens As New clsDados
            ' Picture boxes and image ids pair by position: index 0 is the logo, 1 to 7 the
            ' backgrounds.
            Dim Fotos As PictureBox() = {picFoto01, picfoto1, picfoto2, picfoto3, picfoto4, picfoto5, picfoto6, picfoto7}
            Dim Ids As Integer() = {p.logo, p.foto01, p.foto02, p.foto03, p.foto04, p.foto05, p.foto06, p.foto07}
            For i As Integer = 0 To Fotos.Length - 1
                ' Cleared first, so an id of 0 leaves an empty box instead of an image shown
                ' before.
                Fotos(i).Image = Nothing
                If Ids(i) <> 0 Then Imagens.retornaBlobDeArquivoMy("tbimagens", "imagemid", Ids(i), "logo", "", Fotos(i))
            Next
        End If
        If txtchaveproduto.Text = "" Then txtchaveproduto.Text = "VERSÃO DEMONSTRAÇÃO"
        ' The toolbar choices belong to this station and come from My.Settings, not from
        ' tbparametros.
        chkMostrarBarraFerramentas.Checked = My.Settings.mostrarBarraFerramentas
        rbTopo.Checked = My.Settings.BarraFerramentasTopo
        rbEsquerda.Checked = My.Settings.BarraFerramentasEsquerda
        rbDireita.Checked = My.Settings.BarraFerramentasDireita
        ' The handlers are called directly because setting Checked to the value it already has
        ' raises no event. The dependent controls still have to match the loaded state.
        chkMostrarBarraFerramentas_CheckedChanged(chkMostrarBarraFerramentas, EventArgs.Empty)
        chkenviarsms_CheckedChanged(chkenviarsms, EventArgs.Empty)
        Dim Dados As New clsDados
        ' coalesce makes an empty table give 1; a highest id of 41 gives 42.
        mskUltimoOrc.Text = Dados.RetornarNumero("select coalesce(max(idorcamento), 0) + 1 from cat.tborcamentos").ToString
        mskUltimaOS.Text = Dados.RetornarNumero("select coalesce(max(idos), 0) + 1 from cat.tbos").ToString
        carregaCondicionantes()
        ' Taken last, after every field is filled, so the logged changes are the user's edits
        ' alone.
        vdadosoriginais = dadosatuais(GroupBox1)
    End Sub

    ''' <summary>Fills the cupom printer list with the printers installed on this station.</summary>
    Private Sub carregaImpressoras()
        cboImpCupom.Items.Clear()
        ' Any error while listing printers is swallowed, leaving the list with whatever was added
        ' before it.
        Try
            For Each Impressora As String In Printing.PrinterSettings.InstalledPrinters
                cboImpCupom.Items.Add(Impressora)
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>The fields that only concern services (orders, service quotes, guarantee, contract), on or off (off in the VENDAS profile).</summary>
    Private Sub controlesServicos(ByVal pHabilitar As Boolean)
        For Each Campo As Control In New Control() {cborptos, cborptorcservicos, txtmsgrptos, txtmsgtermoresp, txtmsgrptorcservicos, txtmsgrptcompentrega,
                                                     txtEmailAndamento, chkenviaremailandamento, cboservperf, cboTipoEquipamento, cboDefeitoPadrao,
                                                     cbocodtecnicopadrao, mskgarantiaservicosdias, mskprazopromessa, cbocodcontabilcomissaoos,
                                                     cbocodcontabilprestacaoservicos, chkcupomclassicoOs, chkemitirospreenchida, cbomostrarcod,
                                                     chkpermitiraltcondpgtoos, chkinibirADOrcServicos, chkpermitirinclusaoprodutoserv,
                                                     chkconcluirospendentepeca, chkusarmsgrodapeosnorat, chkmostrarhorario, mskUltimaOS, btnAtualizarOS,
                                                     chkmostrartensao, chkmostrarimei, chkmostrarnumero, chkmostraroperadora, chkmostraravarias,
                                                     chkmostrarplaca, chkmostrarhodometro, chkmostrarnivelcomb, chkmostrarhorimetro, chkanomodelo,
                                                     txtrotulo01, txtrotulo02, txtrotulo03, txtrotulo04, txtrotulo05, txtrotulo06, TabPage15, TabPage18}
            ' Disabling TabPage15 or TabPage18 also disables every control inside them.
            Campo.Enabled = pHabilitar
        Next
    End Sub

    ''' <summary>
    ''' Gravar: saves the fields to the settings row (tbparametros, created on the first save), the new
    ''' logo and background images, the colours and toolbar of this station, then loads the parameters
    ''' again (carregaparametros) so the whole program uses them.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Checked before anything is read or written, so a refused user changes nothing.
        If Not PodeAlterar(Me.Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        If txtNomeRazao.Text.Trim = "" Then
            MsgBox("Informe o Nome/Razão social da empresa", MsgBoxStyle.Information, Me.Text)
            TabControl1.SelectedTab = TabPage1
            txtNomeRazao.Focus()
            Exit Sub
        End If
        Dim p As New clnParametros
        ' Loading the existing row first keeps the columns no field is bound to. Setting
        ' idparametro to 1 gives the row its id when none existed yet.
        p.Buscar("idparametro", 1)
        p.idparametro = 1
        For n As Integer = 1 To 7
            Dim vArquivo As String = Controls.Find("txtFoto" & n, True)(0).Text.Trim
            ' Example for n = 3: txtFoto3 is compared with arquivofoto3, and a changed path to an
            ' existing file is stored, its id going to foto03. The loop below then saves the new
            ' path into arquivofoto3 through ColunasDosCampos.
            If vArquivo <> CStr(CallByName(p, "arquivofoto" & n, CallType.Get)) & "" And IO.File.Exists(vArquivo) Then
                CallByName(p, "foto0" & n, CallType.Let, gravaImagem(n, vArquivo, CInt(CallByName(p, "foto0" & n, CallType.Get))))
            End If
        Next
        If txtFoto01.Text.Trim = "" Then
            ' An emptied field only sets the logo id to 0; nothing here removes the stored image.
            p.logo = 0
        ElseIf txtFoto01.Text.Trim <> buscaNomeImagem2("tbparametros", 1, 0) And IO.File.Exists(txtFoto01.Text.Trim) Then
            p.logo = gravaImagem(0, txtFoto01.Text.Trim, p.logo)
        End If
        ' Colours are saved as ARGB integers in labels so the generic loop writes them through
        ' their columns (lblcorfundoformularios gives corfundoformularios). White, for example, is
        ' saved as -1.
        lblcorfundoformularios.Text = btnCorFundo.BackColor.ToArgb.ToString
        lblcorfundoformulariopesquisa.Text = btnCorPesquisa.BackColor.ToArgb.ToString
        lblcordestaquecampo.Text = btnCampoAtual.BackColor.ToArgb.ToString
        lblcorpadraocampo.Text = btnCampoPadrao.BackColor.ToArgb.ToString
        For Each Campo As Control In camposDoForm(Me)
            Dim Propriedade As Reflection.PropertyInfo = colunaDoCampo(Campo)
            ' Licence columns are never written from this form, even when a field shows them.
            If Propriedade Is Nothing OrElse ColunasDaLicenca.Contains(Propriedade.Name.ToLower) Then Continue For
            Dim Valor As Object
            If TypeOf Campo Is CheckBox Then
                Valor = CType(Campo, CheckBox).Checked
            ElseIf TypeOf Campo Is RadioButton Then
                Valor = CType(Campo, RadioButton).Checked
            ElseIf TypeOf Campo Is ComboBox AndAlso Propriedade.PropertyType Is GetType(Integer) Then
                ' A combo with nothing selected (-1) is saved as index 0.
                Valor = Math.Max(CType(Campo, ComboBox).SelectedIndex, 0)
            ElseIf Propriedade.PropertyType Is GetType(String) Then
                Valor = Campo.Text
            Else
                ' Text that is not numeric is saved as 0. ChangeType then converts the Decimal to
                ' the property's type, rounding to the nearest even for an Integer column, so 2.5
                ' becomes 2.
                Valor = If(IsNumeric(Campo.Text), CDec(Campo.Text), 0D)
            End If
            Propriedade.SetValue(p, Convert.ChangeType(Valor, Propriedade.PropertyType))
        Next
        p.codnatjuridica = (cboNaturezaJuridica.SelectedIndex + 1).ToString
        ' The loop has put the kb value shown in the field into tammaximagens; this turns it back,
        ' e.g. 512 becomes 524288.
        p.tammaximagens = p.tammaximagens * 1024
        p.impcupom = Replace(cboImpCupom.Text, "\", "@")
        Dim Crypt As New ClsCrypto
        p.usuarioemail = Crypt.clsCrypto(txtusuarioemail.Text, True, "CAT", True)
        p.senhaemail = Crypt.clsCrypto(txtsenhaemail.Text, True, "CAT", True)
        ' The method index picks which numbered set of columns is written: index 2 fills
        ' chavesms2, usuariosms2 and senhausuariosms2. Index 0 writes none of them.
        If cbometodoenviosms.SelectedIndex > 0 Then
            CallByName(p, "chavesms" & cbometodoenviosms.SelectedIndex, CallType.Let, txtchaveapisms.Text)
            CallByName(p, "usuariosms" & cbometodoenviosms.SelectedIndex, CallType.Let, txtusuariosms.Text)
            ' This password goes through EncryptStr, not through ClsCrypto as the e-mail
            ' credentials do.
            CallByName(p, "senhausuariosms" & cbometodoenviosms.SelectedIndex, CallType.Let, EncryptStr(txtsenhausuariosms.Text, "CAT"))
        End If
        Try
            p.Editar()
        Catch ex As Exception
            ' The save stops here, so station settings, colours, the reload and the log are
            ' skipped. Images stored earlier by gravaImagem are already in tbimagens.
            MsgBox("Ocorreu o erro: " & ex.Message & " ao tentar gravar os parâmetros", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try

        ' The printer is also kept per station, with its backslashes as typed.
        My.Settings.impcupom = cboImpCupom.Text
        My.Settings.mostrarBarraFerramentas = chkMostrarBarraFerramentas.Checked
        My.Settings.BarraFerramentasTopo = rbTopo.Checked
        My.Settings.BarraFerramentasEsquerda = rbEsquerda.Checked
        My.Settings.BarraFerramentasDireita = rbDireita.Checked
        My.Settings.corOrcIniciado = Button5.BackColor
        My.Settings.corOrcNaoRealizado = Button2.BackColor
        My.Settings.corOrcAguardaAprovacao = Button6.BackColor
        My.Settings.corEmAndamento = Button9.BackColor
        My.Settings.corConcluido = Button10.BackColor
        My.Settings.corNaoAprovado = Button7.BackColor
        My.Settings.corEntregue = Button8.BackColor
        My.Settings.Save()
        ' These colours are taken from the buttons only after the row has been saved.
        vCorFontes = btnCorFontes.BackColor
        vcorStatus0 = btncorStatus0.BackColor
        vcorStatus1 = btncorStatus1.BackColor
        vcorStatus2 = btncorStatus2.BackColor
        vcorStatus3 = btncorStatus3.BackColor
        vcorStatus4 = btncorStatus4.BackColor
        vcorStatus5 = btncorStatus5.BackColor

        ' Reloaded from the saved row, so values rounded by the conversions above are what the
        ' program then uses.
        carregaparametros()
        atualizaEnderecoClientePadrao()
        vdadosatuais = dadosatuais(GroupBox1)
        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.alterar, "", 1, vdadosoriginais, vdadosatuais, Me.Tag.ToString.ToLower)
        ' The state just logged becomes the baseline for the next save.
        vdadosoriginais = vdadosatuais
    End Sub

    ''' <summary>
    ''' Keeps the image file as image pOrdem of the parameters in tbimagens (0 the logo, 1 to 7 the
    ''' backgrounds), replacing the one stored; its id, or pIdAtual when the file is not taken.
    ''' </summary>
    Private Function gravaImagem(ByVal pOrdem As Integer, ByVal pArquivo As String, ByVal pIdAtual As Integer) As Integer
        Dim Imagem As New clnImagens
        ' Looks for the record already held for this order, so its id can be passed and that
        ' record replaced instead of a second one added.
        Imagem.Buscar("tbparametros", 1, pOrdem)
        If Not New clsDados().gravaBlobDeArquivoMyTbImagens("", 0, If(Imagem.NumRegistros > 0, Imagem.imagemid, 0), "tbparametros", 1, pOrdem, pArquivo) Then
            ' The limit is shown as vTamanhoMaximoImagens divided by 1024 in kb; the caller keeps
            ' pIdAtual, so the column stays as it was.
            MsgBox("A imagem " & pArquivo & " não será gravada" & Chr(13) & "Tamanho máximo imagem: " & vTamanhoMaximoImagens / 1024 & " kb", MsgBoxStyle.Exclamation, Me.Text)
            Return pIdAtual
        End If
        ' Searched again because a first image only gets its id once stored: no record means 0 is
        ' passed above, and this lookup returns the new id.
        Imagem.Buscar("tbparametros", 1, pOrdem)
        Return Imagem.imagemid
    End Function

    ''' <summary>The conditions that void the guarantee (tbcondicionantes of the parameters).</summary>
    Private Sub carregaCondicionantes()
        ' Cleared first so a reload does not repeat rows already in the grid.
        dgvtbcondicionantes.Rows.Clear()
        For Each Linha As DataRow In New clnCondicionantes().Pesquisar("idparametro", "=", 1, "").Tables(0).Rows
            dgvtbcondicionantes.Rows.Add(Linha("idcondicionante"), Linha("idparametro"), Linha("descricao").ToString)
        Next
        ' The edit fields are reset so they hold no condition from before the reload.
        lblidcondicionante.Text = "0"
        txtdescricaoCond.Text = ""
    End Sub

End Class

Imports System.Reflection

''' <summary>
''' Cadastro das tabelas simples de código e descrição; a tabela vem no Tag (TBFABRICANTE,
''' TBUNIDADES, TBDEPARTAMENTO, TBMETODOFORMPRECO, TBBANCOS, TBRAMOATUACAO, TBCAUSAS, TBSOLUCOES
''' ou outra tabela cat.tb* com código na primeira coluna e descricao). Os cadastros das outras
''' tabelas pequenas herdam este formulário: dão sua classe de dados (NovoDados) e acrescentam ao
''' GroupBox1 seus campos, que se ligam pelo nome (txt, msk, chk ou lbl + campo) às propriedades da
''' classe ou às colunas da tabela; onde a classe busca ou grava de outro modo, trocam Buscar,
''' Carregar, Alterar ou Excluir. O código achado pela pesquisa (FrmConsulta) chega em txtCodigo.
''' </summary>
Public Class FrmTabelas

    Protected vdadosoriginais As Array
    Protected vdadosatuais As Array

#Region "O que cada cadastro diz"

    ''' <summary>Título e campos a mais de cada tabela do Tag.</summary>
    Protected Overridable Sub Preparar()
        Select Case UCase(Tag)
            Case "TBFABRICANTE"
                Text = "Fabricantes"
                ' clnfabricante chama a descrição de nomefabricante.
                txtDescricao.Name = "txtnomefabricante"
            Case "TBUNIDADES"
                Text = "Unidades de Medida"
                Campo(Of TextBox)("txtsigla", "Sigla:", 10, 100, 80)
                Campo(Of TextBox)("txtcasasdecimais", "Casas decimais:", 100, 100, 80)
                Campo(Of CheckBox)("chkfracionado", "Fracionado", 200, 100, 100)
                Campo(Of CheckBox)("chkunidadedearea", "Unidade de área", 310, 100, 130)
            Case "TBDEPARTAMENTO"
                Text = "Departamentos"
            Case "TBMETODOFORMPRECO"
                Text = "Métodos de Formação de Preço"
                Campo(Of TextBox)("txtdetalhamento", "Detalhamento:", 10, 100, 510)
            Case "TBBANCOS"
                Text = "Bancos"
                Campo(Of TextBox)("txtnumbanco", "Número do banco:", 10, 100, 80)
            Case "TBRAMOATUACAO"
                Text = "Ramos de Atuação"
            Case "TBCAUSAS"
                Text = "Causas de Danos Padrão"
            Case "TBSOLUCOES"
                Text = "Soluções de Danos/Defeitos Padrão"
            Case Else
                If Me.GetType Is GetType(FrmTabelas) Then Text = "Tabela " & LCase(Tag)
        End Select
    End Sub

    ''' <summary>Um objeto novo da classe de dados da tabela.</summary>
    Protected Overridable Function NovoDados() As Object
        Select Case UCase(Tag)
            Case "TBFABRICANTE"
                Return New clnfabricante With {.arquivoimagem = ""}
            Case "TBUNIDADES"
                Return New clnunidades
            Case "TBDEPARTAMENTO"
                Return New clndepartamento
            Case "TBMETODOFORMPRECO"
                Return New clnmetodoformpreco
            Case "TBBANCOS"
                Return New clnBancos
        End Select
        Return New clnTabelas(Tag)
    End Function

    Private mCampoChave As String

    ''' <summary>A chave da tabela do Tag: sua primeira coluna, que a classe de dados traz com o mesmo nome.</summary>
    Protected Overridable ReadOnly Property CampoChave() As String
        Get
            If mCampoChave Is Nothing Then
                Dim dd As New clsDados
                mCampoChave = dd.RetornarDataSet("select * from " & vNomeEsquema & LCase(Tag) & " where 1 = 0").Tables(0).Columns(0).ColumnName
            End If
            Return mCampoChave
        End Get
    End Property

    ''' <summary>
    ''' Lê o registro do código na classe de dados. As classes das tabelas do próprio FrmTabelas buscam
    ''' pelo código dado antes; as dos cadastros que o herdam recebem campo e valor.
    ''' </summary>
    Protected Overridable Sub Buscar(ByVal Dados As Object, ByVal Codigo As String)
        If TypeOf Dados Is clnTabelas Then
            Dados.codigo = CInt(Codigo)
            Dados.Buscar()
        ElseIf Me.GetType Is GetType(FrmTabelas) Then
            CallByName(Dados, CampoChave, CallType.Let, CInt(Codigo))
            Dados.buscar()
        Else
            CallByName(Dados, CampoChave, CallType.Let, CInt(Codigo))
            Dados.Buscar(CampoChave, CInt(Codigo))
        End If
    End Sub

    ''' <summary>Busca o registro do código e mostra seus dados; False quando não existe.</summary>
    Protected Overridable Function Carregar(ByVal Codigo As String) As Boolean
        Dim Dados As Object = NovoDados()
        Buscar(Dados, Codigo)
        If Dados.NumRegistros = 0 Then Return False
        MostraDados(Dados)
        Return True
    End Function

    ''' <summary>Grava um registro novo com os dados da tela e devolve o código que ele recebeu.</summary>
    Protected Overridable Function Incluir() As Integer
        Dim Dados As Object = NovoDados()
        PegaDados(Dados)
        If CodigoInformado Then CallByName(Dados, CampoChave, CallType.Let, txtCodigo.Text.Trim)
        Dados.Gravar()
        If CodigoInformado Then Return CInt(txtCodigo.Text)
        Return New clsDados().RetornarNumero("select max(" & CampoChave & ") from " & vNomeEsquema & LCase(Tag))
    End Function

    ''' <summary>Grava os dados da tela no registro do código; o que a tela não mostra fica como estava.</summary>
    Protected Overridable Sub Alterar(ByVal Codigo As String)
        Dim Dados As Object = NovoDados()
        Buscar(Dados, Codigo)
        PegaDados(Dados)
        Dados.Editar()
    End Sub

    Protected Overridable Sub Excluir(ByVal Codigo As String)
        Dim Dados As Object = NovoDados()
        Buscar(Dados, Codigo)
        Dados.Excluir()
    End Sub

    ''' <summary>Vazia quando os dados podem ser gravados; senão as mensagens, uma por linha.</summary>
    Protected Overridable Function Critica() As String
        If txtDescricao.Text.Trim = "" Then Return "Descrição é obrigatório" & Environment.NewLine
        Return ""
    End Function

    ''' <summary>True nas tabelas cujo código o usuário digita (município: código do IBGE) em vez de o banco dar.</summary>
    Protected CodigoInformado As Boolean = False

#End Region

#Region "Campos pelo nome"

    ''' <summary>
    ''' Acrescenta ao GroupBox1 um campo com seu rótulo em cima (a caixa de marcar leva o rótulo
    ''' como texto) e estica o formulário quando o campo passa do fim do GroupBox1.
    ''' </summary>
    Protected Function Campo(Of T As {Control, New})(ByVal Nome As String, ByVal Rotulo As String, ByVal X As Integer, ByVal Y As Integer, ByVal Largura As Integer) As T
        Dim Controle As New T
        Controle.Name = Nome
        If TypeOf Controle Is CheckBox Then
            Controle.Text = Rotulo
        Else
            GroupBox1.Controls.Add(New Label With {.Text = Rotulo, .AutoSize = True, .Location = New Point(X - 2, Y)})
        End If
        Controle.Location = New Point(X, Y + 16)
        Controle.Width = Largura
        GroupBox1.Controls.Add(Controle)
        Dim Falta As Integer = Controle.Bottom + 10 - GroupBox1.Height
        If Falta > 0 Then ClientSize = New Size(ClientSize.Width, ClientSize.Height + Falta)
        Return Controle
    End Function

    ''' <summary>Caixas de marcar chk + nome, com o nome por rótulo, quatro por linha a partir de Y; devolve o Y seguinte.</summary>
    Protected Function Marcas(ByVal Y As Integer, ByVal ParamArray Nomes() As String) As Integer
        For i As Integer = 0 To Nomes.Length - 1
            Campo(Of CheckBox)("chk" & Nomes(i), Nomes(i), 10 + (i Mod 4) * 128, Y - 16 + (i \ 4) * 24, 125)
        Next
        Return Y + ((Nomes.Length + 3) \ 4) * 24
    End Function

    ''' <summary>
    ''' Combo com as descrições de Tabela e, ao lado, o rótulo lbl + CampoCodigo com o código da escolhida,
    ''' que é o que se grava; mostrar um código no rótulo escolhe sua descrição. O combo se enche no Load.
    ''' </summary>
    Protected Function Lista(ByVal Rotulo As String, ByVal X As Integer, ByVal Y As Integer, ByVal Largura As Integer,
                             ByVal Tabela As String, ByVal CampoCodigo As String, ByVal CampoDescricao As String) As ComboBox
        Dim Combo As ComboBox = Campo(Of ComboBox)("cbo" & CampoCodigo, Rotulo, X, Y, Largura)
        Combo.DropDownStyle = ComboBoxStyle.DropDownList
        Combo.Tag = New String() {Tabela, CampoCodigo, CampoDescricao}
        Dim Codigo As New Label With {.Name = "lbl" & CampoCodigo, .AutoSize = True, .Location = New Point(X + Largura + 6, Y + 19)}
        GroupBox1.Controls.Add(Codigo)
        AddHandler Combo.SelectedIndexChanged, Sub()
                                                   If Combo.SelectedIndex < 0 Then
                                                       Codigo.Text = ""
                                                   Else
                                                       BuscaCodigoLabel(Codigo, Tabela, CampoDescricao, Combo.Text, CampoCodigo)
                                                   End If
                                               End Sub
        AddHandler Codigo.TextChanged, Sub()
                                           If Codigo.Text = "" Then
                                               Combo.SelectedIndex = -1
                                           ElseIf Not BuscaDescricao(Combo, Tabela, CampoCodigo, Codigo.Text, CampoDescricao) Then
                                               Combo.SelectedIndex = -1
                                           End If
                                       End Sub
        Return Combo
    End Function

    ''' <summary>Os controles do GroupBox1, também os que estão dentro de outros.</summary>
    Protected Function Campos(ByVal Pai As Control) As List(Of Control)
        Dim Lista As New List(Of Control)
        For Each Controle As Control In Pai.Controls
            Lista.Add(Controle)
            Lista.AddRange(Campos(Controle))
        Next
        Return Lista
    End Function

    ''' <summary>
    ''' O tipo do campo da classe de dados a que o controle se liga pelo nome, sem o prefixo (txt, msk,
    ''' chk, lbl): uma propriedade da classe ou, em clnTabelas, uma coluna da tabela fora a chave.
    ''' Nothing quando o controle não se liga a nenhum.
    ''' </summary>
    Private Function TipoDoCampo(ByVal Dados As Object, ByVal Controle As Control) As Type
        If Controle Is txtCodigo OrElse Controle.Name.Length < 4 Then Return Nothing
        Select Case Controle.Name.Substring(0, 3).ToLower
            Case "txt", "msk", "chk", "lbl"
            Case Else
                Return Nothing
        End Select
        Dim Nome As String = Controle.Name.Substring(3)
        If TypeOf Dados Is clnTabelas Then
            Dim Colunas As DataColumnCollection = CType(Dados, clnTabelas).Colunas
            If Colunas.IndexOf(Nome) < 1 Then Return Nothing
            Return Colunas(Nome).DataType
        End If
        Dim Prop As PropertyInfo = Dados.GetType.GetProperty(Nome, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
        If Prop Is Nothing OrElse Not Prop.CanWrite Then Return Nothing
        Return Prop.PropertyType
    End Function

    ''' <summary>Mostra cada campo da classe de dados no controle de mesmo nome.</summary>
    Protected Sub MostraDados(ByVal Dados As Object)
        For Each Controle As Control In Campos(GroupBox1)
            If TipoDoCampo(Dados, Controle) Is Nothing Then Continue For
            Dim Nome As String = Controle.Name.Substring(3)
            Dim Valor As Object
            If TypeOf Dados Is clnTabelas Then
                Valor = CType(Dados, clnTabelas)(Nome)
            Else
                Valor = CallByName(Dados, Nome, CallType.Get)
            End If
            If TypeOf Controle Is CheckBox Then
                ' Marcado: True, 1 (ou -1) e "S".
                Dim Marca As String = If(Valor Is Nothing, "", UCase(Valor.ToString.Trim))
                CType(Controle, CheckBox).Checked = Marca = "TRUE" Or Marca = "1" Or Marca = "-1" Or Marca = "S"
            ElseIf TypeOf Valor Is Date Then
                Controle.Text = If(CDate(Valor) = Date.MinValue, "", Format(Valor, "dd/MM/yyyy"))
            Else
                Controle.Text = If(Valor Is Nothing, "", Valor.ToString.Trim)
            End If
        Next
    End Sub

    ''' <summary>Passa cada controle para o campo de mesmo nome da classe de dados.</summary>
    Protected Sub PegaDados(ByVal Dados As Object)
        For Each Controle As Control In Campos(GroupBox1)
            Dim Tipo As Type = TipoDoCampo(Dados, Controle)
            If Tipo Is Nothing Then Continue For
            Dim Valor As Object = Controle.Text.Trim
            If TypeOf Controle Is CheckBox Then
                Valor = CType(Controle, CheckBox).Checked
                If Tipo IsNot GetType(Boolean) Then Valor = If(CBool(Valor), 1, 0)
            ElseIf Tipo IsNot GetType(String) AndAlso Valor = "" Then
                Valor = If(Tipo Is GetType(Date), Nothing, CObj(0))
            End If
            If Valor IsNot Nothing Then Valor = Convert.ChangeType(Valor, Tipo)
            If TypeOf Dados Is clnTabelas Then
                CType(Dados, clnTabelas)(Controle.Name.Substring(3)) = Valor
            Else
                CallByName(Dados, Controle.Name.Substring(3), CallType.Let, Valor)
            End If
        Next
    End Sub

    ''' <summary>FrmTabelas pede acesso pela tabela, como o menu; os cadastros que o herdam, pelo nome do formulário.</summary>
    Private Function NomeAcesso() As String
        If Me.GetType Is GetType(FrmTabelas) Then Return UCase(Tag)
        Return Name
    End Function

#End Region

    Private Sub FrmTabelas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Preparar()
        ConfigForm(Me)
        For Each Controle As Control In Campos(GroupBox1)
            If TypeOf Controle.Tag Is String() Then
                Dim Lista() As String = Controle.Tag
                EncheComboDesc(Controle, Lista(0), Lista(2), Lista(1), Lista(2))
            End If
            If TypeOf Controle Is TextBoxBase OrElse TypeOf Controle Is ComboBox Then
                AddHandler Controle.GotFocus, Sub(c, a) CType(c, Control).BackColor = vCorDestaqueCampo
                AddHandler Controle.LostFocus, Sub(c, a) CType(c, Control).BackColor = vCorPadraoCampo
            End If
        Next
        Liberar(GroupBox2)
        gravaLog(vUsuario, vOperador, Name, Text, 1, "", 0, vdadosoriginais, vdadosatuais, LCase(Tag))
    End Sub

    Private Sub FrmTabelas_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Return) AndAlso Not (TypeOf ActiveControl Is TextBox AndAlso CType(ActiveControl, TextBox).Multiline) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' O código digitado é buscado ao sair do campo; o que outro formulário escreve nele (FrmConsulta)
    ''' é buscado logo.
    ''' </summary>
    Private Sub txtCodigo_TextChanged(sender As Object, e As EventArgs) Handles txtCodigo.TextChanged
        If Not Digitado And Not Buscando Then BuscaCodigo()
    End Sub

    Private Digitado As Boolean

    Private Sub txtCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo.KeyPress
        Digitado = True
    End Sub

    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus
        If txtCodigo.Enabled Then BuscaCodigo()
    End Sub

    Private Buscando As Boolean

    Private Sub BuscaCodigo()
        Digitado = False
        If txtCodigo.Text.Trim = "" OrElse Not IsNumeric(txtCodigo.Text) Then Exit Sub
        Buscando = True
        txtCodigo.Enabled = False
        Dim Codigo As String = txtCodigo.Text.Trim
        If Carregar(Codigo) Then
            ParaAlterar(GroupBox2)
            vdadosoriginais = dadosatuais(GroupBox1)
        Else
            ' Código que não existe: o formulário fica pronto para um registro novo.
            LimparForm(GroupBox1)
            txtCodigo.Text = If(CodigoInformado, Codigo, "<AUT>")
            ParaGravar(GroupBox2)
        End If
        Buscando = False
    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        LimparForm(GroupBox1)
        ParaGravar(GroupBox2)
        If CodigoInformado Then
            txtCodigo.Enabled = True
            txtCodigo.Focus()
        Else
            txtCodigo.Text = "<AUT>"
            txtCodigo.Enabled = False
            txtDescricao.Focus()
        End If
    End Sub

    Private Sub cmdIncluir_Click(sender As Object, e As EventArgs) Handles cmdIncluir.Click
        If Not PodeIncluir(NomeAcesso) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Text)
            Exit Sub
        End If
        If CodigoInformado And Not IsNumeric(txtCodigo.Text) Then
            MsgBox("Necessário informar o Código", MsgBoxStyle.Critical, "Erro")
            Exit Sub
        End If
        Dim Erros As String = Critica()
        If Erros <> "" Then
            MsgBox(Erros, MsgBoxStyle.Information, Text)
            Exit Sub
        End If
        Dim Codigo As Integer
        Try
            Codigo = Incluir()
            vdadosatuais = dadosatuais(GroupBox1)
            gravaLog(vUsuario, vOperador, Name, Text, 2, "", Codigo, vdadosoriginais, vdadosatuais, LCase(Tag))
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message & " ao tentar gravar o registro", MsgBoxStyle.Critical, Text)
            Exit Sub
        End Try
        ' O registro gravado volta à tela com o código que recebeu.
        txtCodigo.Text = ""
        txtCodigo.Text = Codigo
    End Sub

    Private Sub cmdAlterar_Click(sender As Object, e As EventArgs) Handles cmdAlterar.Click
        If Not PodeAlterar(NomeAcesso) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Text)
            Exit Sub
        End If
        If Not IsNumeric(txtCodigo.Text) Then
            MsgBox("Informe o Código a pesquisar", MsgBoxStyle.Critical, "Erro")
            Exit Sub
        End If
        Dim Erros As String = Critica()
        If Erros <> "" Then
            MsgBox(Erros, MsgBoxStyle.Information, Text)
            Exit Sub
        End If
        Try
            Alterar(txtCodigo.Text.Trim)
            vdadosatuais = dadosatuais(GroupBox1)
            gravaLog(vUsuario, vOperador, Name, Text, 3, "", CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, LCase(Tag))
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message & " ao tentar alterar o registro", MsgBoxStyle.Critical, Text)
            Exit Sub
        End Try
        cmdCancelar_Click(sender, e)
    End Sub

    Private Sub cmdExcluir_Click(sender As Object, e As EventArgs) Handles cmdExcluir.Click
        If Not PodeExcluir(NomeAcesso) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Text)
            Exit Sub
        End If
        If Not IsNumeric(txtCodigo.Text) Then
            MsgBox("Informe o Código", MsgBoxStyle.Critical, "Erro")
            Exit Sub
        End If
        If MsgBox("Confirma ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Atenção") <> MsgBoxResult.Yes Then Exit Sub
        Try
            Excluir(txtCodigo.Text.Trim)
            gravaLog(vUsuario, vOperador, Name, Text, 4, "", CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, LCase(Tag))
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message & " ao tentar excluir o registro", MsgBoxStyle.Critical, Text)
            Exit Sub
        End Try
        cmdCancelar_Click(sender, e)
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        LimparForm(GroupBox1)
        Liberar(GroupBox2)
        txtCodigo.Enabled = True
        txtCodigo.Focus()
    End Sub

    Private Sub cmdPesquisar_Click(sender As Object, e As EventArgs) Handles cmdPesquisar.Click
        cmdCancelar_Click(sender, e)
        FrmConsulta.Owner = Me
        FrmConsulta.Text = "Pesquisa"
        FrmConsulta.Tag = Tag
        FrmConsulta.ShowDialog()
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Close()
    End Sub

    ' Sem borda (vFlatForm), o formulário se arrasta pelo fundo e mostra o título na margem esquerda.
    Private isMouseDown As Boolean = False
    Private mouseOffset As Point

    Private Sub FrmTabelas_MouseDown(sender As Object, e As MouseEventArgs) Handles MyBase.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            mouseOffset = New Point(-e.X, -e.Y)
            isMouseDown = True
        End If
    End Sub

    Private Sub FrmTabelas_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
        If isMouseDown Then
            Dim mousePos As Point = MousePosition
            mousePos.Offset(mouseOffset.X, mouseOffset.Y)
            Location = mousePos
        End If
    End Sub

    Private Sub FrmTabelas_MouseUp(sender As Object, e As MouseEventArgs) Handles MyBase.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then isMouseDown = False
    End Sub

    Private Sub FrmTabelas_Paint(sender As Object, e As PaintEventArgs) Handles MyBase.Paint
        If vFlatForm Then
            e.Graphics.TranslateTransform(0, ClientSize.Height - 15)
            e.Graphics.RotateTransform(-90)
            e.Graphics.DrawString(Text.ToUpper, New Font("Arial", 8, FontStyle.Bold), Brushes.White, 0, 0, StringFormat.GenericTypographic)
        End If
    End Sub

End Class

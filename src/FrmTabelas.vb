Imports System.Reflection

''' <summary>
''' Register of the simple code and description tables; the table comes in the Tag (TBFABRICANTE,
''' TBUNIDADES, TBDEPARTAMENTO, TBMETODOFORMPRECO, TBBANCOS, TBRAMOATUACAO, TBCAUSAS, TBSOLUCOES
''' or another cat.tb* table with the code in its first column and descricao). The registers of the
''' other small tables inherit this form: they give their data class (NovoDados) and add their fields
''' to GroupBox1, bound by name (txt, msk, chk or lbl + field) to the properties of the class or to
''' the columns of the table; where the class looks up or saves another way, they override Buscar,
''' Carregar, Alterar or Excluir. The code found by the search (FrmConsulta) arrives in txtCodigo.
''' </summary>
Public Class FrmTabelas

    Protected vdadosoriginais As Array
    Protected vdadosatuais As Array

#Region "O que cada cadastro diz"

    ''' <summary>Title and extra fields of each table of the Tag.</summary>
    Protected Overridable Sub Preparar()
        Select Case UCase(Tag)
            Case "TBFABRICANTE"
                Text = "Fabricantes"
                ' clnfabricante calls the description nomefabricante.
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

    ''' <summary>A new object of the table's data class.</summary>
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

    ''' <summary>The key of the Tag's table: its first column, which the data class has under the same name.</summary>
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
    ''' Reads the record of the code into the data class. The classes of FrmTabelas' own tables look up
    ''' by the code set beforehand; those of the registers that inherit it receive field and value.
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

    ''' <summary>Looks up the record of the code and shows its data; False when it does not exist.</summary>
    Protected Overridable Function Carregar(ByVal Codigo As String) As Boolean
        Dim Dados As Object = NovoDados()
        Buscar(Dados, Codigo)
        If Dados.NumRegistros = 0 Then Return False
        MostraDados(Dados)
        Return True
    End Function

    ''' <summary>Saves a new record with the screen's data and returns the code it was given.</summary>
    Protected Overridable Function Incluir() As Integer
        Dim Dados As Object = NovoDados()
        PegaDados(Dados)
        If CodigoInformado Then CallByName(Dados, CampoChave, CallType.Let, txtCodigo.Text.Trim)
        Dados.Gravar()
        If CodigoInformado Then Return CInt(txtCodigo.Text)
        Return New clsDados().RetornarNumero("select max(" & CampoChave & ") from " & vNomeEsquema & LCase(Tag))
    End Function

    ''' <summary>Saves the screen's data into the record of the code; what the screen does not show stays as it was.</summary>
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

    ''' <summary>Empty when the data can be saved; otherwise the messages, one per line.</summary>
    Protected Overridable Function Critica() As String
        If txtDescricao.Text.Trim = "" Then Return "Descrição é obrigatório" & Environment.NewLine
        Return ""
    End Function

    ''' <summary>True for the tables whose code the user types (município: the IBGE code) instead of the database giving it.</summary>
    Protected CodigoInformado As Boolean = False

#End Region

#Region "Campos pelo nome"

    ''' <summary>
    ''' Adds to GroupBox1 a field with its label above it (a check box takes the label as its
    ''' text) and stretches the form when the field goes past the end of GroupBox1.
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

    ''' <summary>Check boxes chk + name, labelled with the name, four per row from Y; returns the next Y.</summary>
    Protected Function Marcas(ByVal Y As Integer, ByVal ParamArray Nomes() As String) As Integer
        For i As Integer = 0 To Nomes.Length - 1
            Campo(Of CheckBox)("chk" & Nomes(i), Nomes(i), 10 + (i Mod 4) * 128, Y - 16 + (i \ 4) * 24, 125)
        Next
        Return Y + ((Nomes.Length + 3) \ 4) * 24
    End Function

    ''' <summary>
    ''' Combo with the descriptions of Tabela and, beside it, the label lbl + CampoCodigo with the code of
    ''' the chosen one, which is what is saved; showing a code in the label selects its description. The
    ''' combo is filled on Load.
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

    ''' <summary>The controls of GroupBox1, including those inside other controls.</summary>
    Protected Function Campos(ByVal Pai As Control) As List(Of Control)
        Dim Lista As New List(Of Control)
        For Each Controle As Control In Pai.Controls
            Lista.Add(Controle)
            Lista.AddRange(Campos(Controle))
        Next
        Return Lista
    End Function

    ''' <summary>
    ''' The type of the data class field the control is bound to by its name without the prefix (txt,
    ''' msk, chk, lbl): a property of the class or, in clnTabelas, a column of the table other than the
    ''' key. Nothing when the control is bound to none.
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

    ''' <summary>Shows each field of the data class in the control of the same name.</summary>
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
                ' Checked: True, 1 (or -1) and "S".
                Dim Marca As String = If(Valor Is Nothing, "", UCase(Valor.ToString.Trim))
                CType(Controle, CheckBox).Checked = Marca = "TRUE" Or Marca = "1" Or Marca = "-1" Or Marca = "S"
            ElseIf TypeOf Valor Is Date Then
                Controle.Text = If(CDate(Valor) = Date.MinValue, "", Format(Valor, "dd/MM/yyyy"))
            Else
                Controle.Text = If(Valor Is Nothing, "", Valor.ToString.Trim)
            End If
        Next
    End Sub

    ''' <summary>Copies each control into the field of the same name of the data class.</summary>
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

    ''' <summary>FrmTabelas asks for access by the table, as the menu does; the registers that inherit it, by the form's name.</summary>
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
        gravaLog(vUsuario, vOperador, Name, Text, OpLogAcao.acessar, "", 0, vdadosoriginais, vdadosatuais, LCase(Tag))
    End Sub

    Private Sub FrmTabelas_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Return) AndAlso Not (TypeOf ActiveControl Is TextBox AndAlso CType(ActiveControl, TextBox).Multiline) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' A typed code is looked up on leaving the field; one that another form writes into it (FrmConsulta)
    ''' is looked up at once.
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
            ' Unknown code: the form gets ready for a new record.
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
            gravaLog(vUsuario, vOperador, Name, Text, OpLogAcao.incluir, "", Codigo, vdadosoriginais, vdadosatuais, LCase(Tag))
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message & " ao tentar gravar o registro", MsgBoxStyle.Critical, Text)
            Exit Sub
        End Try
        ' The saved record comes back on screen with the code it was given.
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
            gravaLog(vUsuario, vOperador, Name, Text, OpLogAcao.alterar, "", CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, LCase(Tag))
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
            gravaLog(vUsuario, vOperador, Name, Text, OpLogAcao.excluir, "", CInt(txtCodigo.Text), vdadosoriginais, vdadosatuais, LCase(Tag))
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

    ' Without a border (vFlatForm), the form is dragged by its background and shows its title in the left margin.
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
            Using fonte As New Font("Arial", 8, FontStyle.Bold)
                e.Graphics.DrawString(Text.ToUpper, fonte, Brushes.White, 0, 0, StringFormat.GenericTypographic)
            End Using
        End If
    End Sub

End Class

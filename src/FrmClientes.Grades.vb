' Part of the client form that highlights the focused field, fills five history grids for the
' current client, and runs a few search, lookup and clear buttons. Each GotFocus handler paints
' its control with vCorDestaqueCampo, and the matching LostFocus handler sets vCorPadraoCampo
' back, so each pair has to be kept together. All five grid routines take the client code from
' txtCodCliente and query a data class. Some bind the first result table straight to the grid;
' others clear the grid and add rows one at a time in a fixed column order. Much of the behaviour
' comes from handlers calling or triggering one another: for example, focusing cboTipoReferencia
' also fills the contact date.
Imports System.Drawing.Printing
Imports MileRo.clnordemdeservico
Imports MileRo.clnordemdeproducao
Imports Npgsql
Imports System.Data
Imports Telegram.Bot.Types.InputFiles

Imports Telegram

Partial Public Class FrmClientes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Highlights the field on entry. Every GotFocus/LostFocus pair below follows this pattern,
    ''' switching between the two shared colours vCorDestaqueCampo and vCorPadraoCampo.
    ''' </summary>
    Private Sub txtbairrof_GotFocus(sender As Object, e As System.EventArgs) Handles txtBairroF.GotFocus
        txtBairroF.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtbairrof_LostFocus(sender As Object, e As System.EventArgs) Handles txtBairroF.LostFocus
        txtBairroF.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtnumerof_GotFocus(sender As Object, e As System.EventArgs) Handles txtNumeroF.GotFocus
        txtNumeroF.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtnumerof_LostFocus(sender As Object, e As System.EventArgs) Handles txtNumeroF.LostFocus
        txtNumeroF.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtcomplementof_GotFocus(sender As Object, e As System.EventArgs) Handles txtComplementoF.GotFocus
        txtComplementoF.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtcomplementof_LostFocus(sender As Object, e As System.EventArgs) Handles txtComplementoF.LostFocus
        txtComplementoF.BackColor = vCorPadraoCampo
    End Sub

    Private Sub cbouff_GotFocus(sender As Object, e As System.EventArgs) Handles cboUfF.GotFocus
        cboUfF.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cbouff_LostFocus(sender As Object, e As System.EventArgs) Handles cboUfF.LostFocus
        cboUfF.BackColor = vCorPadraoCampo
    End Sub

    Private Sub cboCidadef_GotFocus(sender As Object, e As System.EventArgs) Handles cboCidadeF.GotFocus
        cboCidadeF.BackColor = vCorDestaqueCampo
    End Sub

    ''' <summary>
    ''' Besides restoring the colour, leaving the city combo switches TabControl2 to TabPage11, so
    ''' moving focus off this field also changes the visible tab.
    ''' </summary>
    Private Sub cboCidadef_LostFocus(sender As Object, e As System.EventArgs) Handles cboCidadeF.LostFocus
        TabControl2.SelectedTab = TabPage11
        cboCidadeF.BackColor = vCorPadraoCampo
    End Sub

    Private Sub msktelefonefixo_TextChanged(sender As Object, e As System.EventArgs) Handles msktelefonefixo.TextChanged

    End Sub

    Private Sub txtObservacao_GotFocus(sender As Object, e As System.EventArgs) Handles txtObservacao.GotFocus
        txtObservacao.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtObservacao_LostFocus(sender As Object, e As System.EventArgs) Handles txtObservacao.LostFocus
        txtObservacao.BackColor = vCorPadraoCampo
    End Sub

    ''' <summary>
    ''' SelectAll runs before highlighting so a typed date replaces the whole masked value instead
    ''' of being inserted into it; the other date fields below do the same.
    ''' </summary>
    Private Sub mskdataanalisecr_GotFocus(sender As Object, e As System.EventArgs) Handles mskDataAnaliseCr.GotFocus
        mskDataAnaliseCr.SelectAll()
        mskDataAnaliseCr.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskdataanalisecr_LostFocus(sender As Object, e As System.EventArgs) Handles mskDataAnaliseCr.LostFocus
        mskDataAnaliseCr.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtCodUsuarioAnaliseCr_GotFocus(sender As Object, e As System.EventArgs) Handles txtCodUsuarioAnaliseCr.GotFocus
        txtCodUsuarioAnaliseCr.SelectAll()
        txtCodUsuarioAnaliseCr.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtCodUsuarioAnaliseCr_LostFocus(sender As Object, e As System.EventArgs) Handles txtCodUsuarioAnaliseCr.LostFocus
        txtCodUsuarioAnaliseCr.BackColor = vCorPadraoCampo
    End Sub

    ''' <summary>
    ''' apagaValorZero runs before SelectAll, so the selection covers whatever text the helper
    ''' leaves in the field.
    ''' </summary>
    Private Sub msklimitecredito_GotFocus(sender As Object, e As System.EventArgs) Handles mskLimiteCredito.GotFocus
        apagaValorZero(mskLimiteCredito)
        mskLimiteCredito.SelectAll()
        mskLimiteCredito.BackColor = vCorDestaqueCampo
    End Sub

    ''' <summary>
    ''' geraValorZero is applied on exit, matching the apagaValorZero call on entry above.
    ''' </summary>
    Private Sub msklimitecredito_LostFocus(sender As Object, e As System.EventArgs) Handles mskLimiteCredito.LostFocus
        geraValorZero(mskLimiteCredito)
        mskLimiteCredito.BackColor = vCorPadraoCampo
    End Sub

    ''' <summary>
    ''' The helpers run in the opposite order to mskLimiteCredito's handlers: geraValorZero on entry
    ''' and apagaValorZero on exit.
    ''' </summary>
    Private Sub msklimitecreditousado_GotFocus(sender As Object, e As System.EventArgs) Handles mskLimiteCreditoUsado.GotFocus
        geraValorZero(mskLimiteCreditoUsado)
        mskLimiteCreditoUsado.SelectAll()
        mskLimiteCreditoUsado.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub msklimitecreditousado_LostFocus(sender As Object, e As System.EventArgs) Handles mskLimiteCreditoUsado.LostFocus
        apagaValorZero(mskLimiteCreditoUsado)
        mskLimiteCreditoUsado.BackColor = vCorPadraoCampo
    End Sub

    Private Sub cbocodcondicoespgto_GotFocus(sender As Object, e As System.EventArgs) Handles cboCodcondicoespgto.GotFocus
        cboCodcondicoespgto.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cbocodcondicoespgto_LostFocus(sender As Object, e As System.EventArgs) Handles cboCodcondicoespgto.LostFocus
        cboCodcondicoespgto.BackColor = vCorPadraoCampo
    End Sub

    Private Sub cboStatus_GotFocus(sender As Object, e As System.EventArgs) Handles cboStatus.GotFocus
        cboStatus.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cboStatus_LostFocus(sender As Object, e As System.EventArgs) Handles cboStatus.LostFocus
        cboStatus.BackColor = vCorPadraoCampo
    End Sub

    ''' <summary>
    ''' The block reason and block date handlers below use the same highlight pattern; the date
    ''' field also selects its whole text on entry.
    ''' </summary>
    Private Sub txtmotivobloqueio_GotFocus(sender As Object, e As System.EventArgs) Handles txtMotivoBloqueio.GotFocus
        txtMotivoBloqueio.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtmotivobloqueio_LostFocus(sender As Object, e As System.EventArgs) Handles txtMotivoBloqueio.LostFocus
        txtMotivoBloqueio.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskdatabloqueio_GotFocus(sender As Object, e As System.EventArgs) Handles mskDataBloqueio.GotFocus
        mskDataBloqueio.SelectAll()
        mskDataBloqueio.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskdatabloqueio_LostFocus(sender As Object, e As System.EventArgs) Handles mskDataBloqueio.LostFocus
        mskDataBloqueio.BackColor = vCorPadraoCampo
    End Sub

    ''' <summary>
    ''' Entering the reference type combo also fills in the contact date. If mskDataContato does not
    ''' hold a valid date (for example it is blank or only the mask), today's date is written into
    ''' it; an existing valid date is left unchanged.
    ''' </summary>
    Private Sub cboTipoReferencia_GotFocus(sender As Object, e As EventArgs) Handles cboTipoReferencia.GotFocus
        cboTipoReferencia.BackColor = vCorDestaqueCampo
        If Not IsDate(mskDataContato.Text) Then
            ' The Date value becomes text through Visual Basic's implicit conversion, which
            ' follows the current culture's format.
            mskDataContato.Text = Date.Today
        End If
    End Sub

    Private Sub cboTipoReferencia_LostFocus(sender As Object, e As EventArgs) Handles cboTipoReferencia.LostFocus
        cboTipoReferencia.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtnomereferencia_GotFocus(sender As Object, e As EventArgs) Handles txtNomeReferencia.GotFocus
        txtNomeReferencia.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtnomereferencia_LostFocus(sender As Object, e As EventArgs) Handles txtNomeReferencia.LostFocus
        txtNomeReferencia.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtnomecontato_GotFocus(sender As Object, e As EventArgs) Handles txtNomeContato.GotFocus
        txtNomeContato.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtnomecontato_LostFocus(sender As Object, e As EventArgs) Handles txtNomeContato.LostFocus
        txtNomeContato.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtdepartamento_GotFocus(sender As Object, e As EventArgs) Handles txtDepartamento.GotFocus
        txtDepartamento.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtdepartamento_LostFocus(sender As Object, e As EventArgs) Handles txtDepartamento.LostFocus
        txtDepartamento.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskTelefoneTbCont_GotFocus(sender As Object, e As EventArgs) Handles mskTelefoneTbCont.GotFocus
        mskTelefoneTbCont.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskTelefoneTbCont_LostFocus(sender As Object, e As EventArgs) Handles mskTelefoneTbCont.LostFocus
        mskTelefoneTbCont.BackColor = vCorPadraoCampo
    End Sub


    Private Sub txtcargo_GotFocus(sender As Object, e As EventArgs) Handles txtCargo.GotFocus
        txtCargo.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtcargo_LostFocus(sender As Object, e As EventArgs) Handles txtCargo.LostFocus
        txtCargo.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtemail_GotFocus(sender As Object, e As EventArgs) Handles txtEmail.GotFocus
        txtEmail.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtemail_LostFocus(sender As Object, e As EventArgs) Handles txtEmail.LostFocus
        txtEmail.BackColor = vCorPadraoCampo
    End Sub

    Private Sub cboTipoReferenciadada_GotFocus(sender As Object, e As EventArgs) Handles cboTipoReferenciaDada.GotFocus
        cboTipoReferenciaDada.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cboTipoReferenciadada_LostFocus(sender As Object, e As EventArgs) Handles cboTipoReferenciaDada.LostFocus
        cboTipoReferenciaDada.BackColor = vCorPadraoCampo
    End Sub

    Private Sub mskdatacontato_GotFocus(sender As Object, e As EventArgs) Handles mskDataContato.GotFocus
        mskDataContato.SelectAll()
        mskDataContato.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskdatacontato_LostFocus(sender As Object, e As EventArgs) Handles mskDataContato.LostFocus
        mskDataContato.BackColor = vCorPadraoCampo
    End Sub

    ''' <summary>
    ''' Uses the same entry and exit helper order as mskLimiteCredito: apagaValorZero and then
    ''' SelectAll on entry, geraValorZero on exit.
    ''' </summary>
    Private Sub mskvalor_GotFocus(sender As Object, e As EventArgs) Handles mskValor.GotFocus
        apagaValorZero(mskValor)
        mskValor.SelectAll()
        mskValor.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskvalor_LostFocus(sender As Object, e As EventArgs) Handles mskValor.LostFocus
        geraValorZero(mskValor)
        mskValor.BackColor = vCorPadraoCampo

        If mskValor.Text.Trim = "" Then
        End If
    End Sub

    Private Sub mskdataadmissao_GotFocus(sender As Object, e As EventArgs) Handles mskDataAdmissao.GotFocus
        mskDataAdmissao.SelectAll()
        mskDataAdmissao.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub mskdataadmissao_LostFocus(sender As Object, e As EventArgs) Handles mskDataAdmissao.LostFocus
        mskDataAdmissao.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtNomeContatoTbCont_GotFocus(sender As Object, e As EventArgs) Handles txtNomeContatoTbCont.GotFocus
        txtNomeContatoTbCont.BackColor = vCorDestaqueCampo
    End Sub


    Private Sub txtNomeContatoTbCont_LostFocus(sender As Object, e As EventArgs) Handles txtNomeContatoTbCont.LostFocus
        txtNomeContatoTbCont.BackColor = vCorPadraoCampo
    End Sub


    Private Sub TxtDepartamentoTbCont_GotFocus(sender As Object, e As EventArgs) Handles TxtDepartamentoTbCont.GotFocus
        TxtDepartamentoTbCont.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub TxtDepartamentoTbCont_LostFocus(sender As Object, e As EventArgs) Handles TxtDepartamentoTbCont.LostFocus
        TxtDepartamentoTbCont.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txttelefone_GotFocus(sender As Object, e As EventArgs) Handles txtTelefone.GotFocus
        txtTelefone.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txttelefone_LostFocus(sender As Object, e As EventArgs) Handles txtTelefone.LostFocus
        txtTelefone.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtCargoTbCont_GotFocus(sender As Object, e As EventArgs) Handles txtCargoTbCont.GotFocus
        txtCargoTbCont.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtCargoTbCont_LostFocus(sender As Object, e As EventArgs) Handles txtCargoTbCont.LostFocus
        txtCargoTbCont.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtEmailTbCont_GotFocus(sender As Object, e As EventArgs) Handles txtEmailTbCont.GotFocus
        txtEmailTbCont.BackColor = vCorDestaqueCampo
    End Sub

    ''' <summary>
    ''' Leaving the contact e-mail field checks the address. Empty text is accepted without any
    ''' check. Non-empty text that validEmail rejects shows a warning box titled with Telefone and
    ''' is then erased, so a rejected address never stays in the field once focus leaves.
    ''' </summary>
    Private Sub txtEmailTbCont_LostFocus(sender As Object, e As EventArgs) Handles txtEmailTbCont.LostFocus
        txtEmailTbCont.BackColor = vCorPadraoCampo
        If txtEmailTbCont.Text = "" Then
            Exit Sub
        End If
        If Not validEmail(txtEmailTbCont.Text) Then
            MsgBox("E-mail não é válido", vbExclamation, Telefone)
            txtEmailTbCont.Text = ""
        End If
    End Sub

    Private Sub txtapelido_GotFocus(sender As Object, e As EventArgs) Handles txtApelido.GotFocus
        txtApelido.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtapelido_LostFocus(sender As Object, e As EventArgs) Handles txtApelido.LostFocus
        txtApelido.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtNomeContatoTbCont_TextChanged(sender As Object, e As EventArgs) Handles txtNomeContatoTbCont.TextChanged

    End Sub

    ''' <summary>
    ''' Opens the client search dialog. The button is disabled and a wait cursor is shown while it
    ''' runs. cmdCancelar_Click runs first, so the form goes through its cancel path before any
    ''' search result can be loaded.
    ''' </summary>
    Private Sub btnPesquisaPessoa_Click(sender As Object, e As EventArgs) Handles btnPesquisaPessoa.Click

        btnPesquisaPessoa.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Me.Refresh()

        cmdCancelar_Click(sender, e)

        ' Before each showing, the dialog gets this form as Owner, TbClientes in lblTabela and an
        ' empty Tag, so nothing set by an earlier use of the dialog remains.
        frmConsultaPessoas.Owner = Me
        frmConsultaPessoas.Text = "Pesquisa Clientes"
        frmConsultaPessoas.lblTabela.Text = "TbClientes"
        frmConsultaPessoas.Tag = ""
        ' ShowDialog blocks until the dialog closes, so the cursor and the button are restored
        ' only after the user finishes the search.
        frmConsultaPessoas.ShowDialog()

        Me.Cursor = Cursors.Default
        Me.Refresh()

        btnPesquisaPessoa.Enabled = True
    End Sub

    ''' <summary>
    ''' Sets the registration update date to today, turned into text by the implicit Date-to-String
    ''' conversion.
    ''' </summary>
    Private Sub btnHoje_Click(sender As Object, e As EventArgs) Handles btnHoje.Click
        mskDataAtuCadastral.Text = Date.Today
    End Sub

    Private Sub txtEnderecoWeb_TextChanged(sender As Object, e As EventArgs) Handles txtEnderecoWeb.TextChanged
    End Sub

    ''' <summary>
    ''' Rebinds Dgv1 to the current client's service-order history. The first result table is bound
    ''' with AutoGenerateColumns, and its columns are then sized, aligned and titled by position.
    ''' The query must therefore return at least 17 columns in the order the headers below assume;
    ''' with fewer columns the Columns(index) calls throw.
    ''' </summary>
    Private Sub atualizaGridOS()
        Dim Ds As New DataSet
        Dim vcont As Integer
        Dim varCodPessoa As String
        ' A non-numeric or empty client code is replaced by a fixed literal code, so the search
        ' always receives a numeric string. All five grid routines in this file make the same
        ' substitution.
        If IsNumeric(txtCodCliente.Text) Then
            varCodPessoa = txtCodCliente.Text
        Else
            varCodPessoa = "9898989"
        End If
        Me.Cursor = Cursors.WaitCursor
        Me.Refresh()
        Dim vPessoa As New clnclientes
        Ds = vPessoa.pesquisarGridOS("codcliente", "=", varCodPessoa, "")

        Dgv1.AutoGenerateColumns = True
        ' Binding a new DataSource replaces the previous rows, so no explicit clear is needed
        ' here, unlike the unbound grids further down.
        Dgv1.DataSource = Ds.Tables(0)
        Dgv1.Columns(0).Width = 50
        Dgv1.Columns(1).Width = 250
        Dgv1.Columns(2).Width = 200
        Dgv1.Columns(3).Width = 200
        Dgv1.Columns(4).Width = 150
        Dgv1.Columns(5).Width = 150
        Dgv1.Columns(6).Width = 80
        Dgv1.Columns(7).Width = 250
        Dgv1.Columns(8).Width = 250
        Dgv1.Columns(9).Width = 80
        Dgv1.Columns(10).Width = 90
        Dgv1.Columns(11).Width = 90
        Dgv1.Columns(12).Width = 90
        Dgv1.Columns(13).Width = 80
        Dgv1.Columns(14).Width = 200
        Dgv1.Columns(15).Width = 80
        Dgv1.Columns(16).Width = 200

        ' Column 0, the O.S. number, is centred, and the three money totals in columns 10 to 12
        ' are right-aligned.
        Dgv1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Dgv1.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Dgv1.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Dgv1.Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


        Dgv1.Columns(0).HeaderText = "O.S."
        Dgv1.Columns(1).HeaderText = "Tipo de Equipamento"
        Dgv1.Columns(2).HeaderText = "Fabricante"
        Dgv1.Columns(3).HeaderText = "Modelo"
        Dgv1.Columns(4).HeaderText = "Nº Série"
        Dgv1.Columns(5).HeaderText = "Nº Patrimônio"
        Dgv1.Columns(6).HeaderText = "Entrada"
        Dgv1.Columns(7).HeaderText = "Defeito Informado"
        Dgv1.Columns(8).HeaderText = "Serviço Executado"
        Dgv1.Columns(9).HeaderText = "Conclusão"
        Dgv1.Columns(10).HeaderText = "Total Serviços"
        Dgv1.Columns(11).HeaderText = "Total Peças"
        Dgv1.Columns(12).HeaderText = "Total Geral"
        Dgv1.Columns(13).HeaderText = "Aprovado?"
        Dgv1.Columns(14).HeaderText = "Motivo não aprovação"
        Dgv1.Columns(15).HeaderText = "Data Entrega"
        Dgv1.Columns(16).HeaderText = "Entregue para"

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Fills dgvC with the client's calls using the same bind-then-format approach as
    ''' atualizaGridOS. The filter field is given as a.codcliente, and the result needs at least
    ''' eight columns for the index-based formatting below.
    ''' </summary>
    Private Sub atualizaGridChamado()
        Dim Ds As New DataSet
        Dim vcont As Integer
        Dim varCodPessoa As String
        If IsNumeric(txtCodCliente.Text) Then
            varCodPessoa = txtCodCliente.Text
        Else
            varCodPessoa = "9898989"
        End If
        Me.Cursor = Cursors.WaitCursor
        Me.Refresh()
        Dim vPessoa As New clnChamados
        Ds = vPessoa.Pesquisar("a.codcliente", "=", varCodPessoa, "", "", "")

        dgvC.AutoGenerateColumns = True
        dgvC.DataSource = Ds.Tables(0)
        dgvC.Columns(0).Width = 50
        dgvC.Columns(1).Width = 250
        dgvC.Columns(2).Width = 100
        dgvC.Columns(3).Width = 100
        dgvC.Columns(4).Width = 100
        dgvC.Columns(5).Width = 100
        dgvC.Columns(6).Width = 200
        dgvC.Columns(7).Width = 250


        dgvC.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


        dgvC.Columns(0).HeaderText = "Nº Chamado"
        dgvC.Columns(1).HeaderText = "Cliente"
        dgvC.Columns(2).HeaderText = "Data"
        dgvC.Columns(3).HeaderText = "Horário"
        dgvC.Columns(4).HeaderText = "Previsão"
        dgvC.Columns(5).HeaderText = "Horário Previsto"
        dgvC.Columns(6).HeaderText = "Nº Chamado Terceiros"
        dgvC.Columns(7).HeaderText = "Técnico"


        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Fills the unbound grid dgv1H with the client's financial entries. The grid is cleared first
    ''' and then gets one row per record, with values passed by position, so the argument order in
    ''' Rows.Add must match dgv1H's column order.
    ''' </summary>
    Private Sub atualizaGridFinanceiro()
        Dim Ds As New DataSet
        Dim vcont As Integer
        Dim varCodPessoa As String
        Dim cor As Image
        If IsNumeric(txtCodCliente.Text) Then
            varCodPessoa = txtCodCliente.Text
        Else
            varCodPessoa = "9898989"
        End If
        Me.Cursor = Cursors.WaitCursor
        Me.Refresh()
        Dim vPessoa As New clnclientes
        ' The filter field here is idpessoa rather than codcliente, but it receives the same
        ' client code.
        Ds = vPessoa.pesquisarGridFinanceiro("idpessoa", "=", varCodPessoa, "")
        dgv1H.Rows.Clear()

        For vcont = 0 To Ds.Tables(0).Rows.Count - 1

            ' Chooses the status image: red when the due date is strictly before today and
            ' valorpago is 0, green otherwise. Due yesterday with valorpago 0 gives red, due
            ' yesterday with valorpago 50 gives green, and due today with valorpago 0 is still
            ' green. Both fields are compared late-bound, so they must not be DBNull.
            If Ds.Tables(0).Rows(vcont).Item("vencimento") < Date.Today And
                Ds.Tables(0).Rows(vcont).Item("valorpago") = 0 Then
                cor = My.Resources.vermelho
            Else
                cor = My.Resources.verde
            End If
            Dim referencia As String
            referencia = Ds.Tables(0).Rows(vcont).Item("referencia").ToString
            Dim vDatadoacordo As String
            Dim vdatapag As String = ""

            ' The payment date is shown only when it is non-null, is a date and has a year after
            ' 1900. Any other value leaves vdatapag empty, so a stored date of 1900 or earlier
            ' appears blank.
            If Not IsDBNull(Ds.Tables(0).Rows(vcont).Item("datapgamento")) Then
                If IsDate(Ds.Tables(0).Rows(vcont).Item("datapgamento")) Then
                    If CDate(Ds.Tables(0).Rows(vcont).Item("datapgamento")).Year > 1900 Then
                        vdatapag = FormatDateTime(Ds.Tables(0).Rows(vcont).Item("datapgamento"), DateFormat.ShortDate)
                    End If

                End If
            End If
            vDatadoacordo = ""
            ' The document date is converted with ToString and then CDate before being formatted
            ' as a short date; a null leaves it blank.
            If Not IsDBNull(Ds.Tables(0).Rows(vcont).Item("datadoc")) Then
                vDatadoacordo = FormatDateTime(CDate(Ds.Tables(0).Rows(vcont).Item("datadoc").ToString), DateFormat.ShortDate)
            End If


            ' valor is formatted to two decimals, so 1234.5 shows as 1234.50 with the culture's
            ' separators. multa, juros, desconto, atualizacao and valorpago are shown as their raw
            ' ToString text, and the status image goes in the last column.
            dgv1H.Rows.Add(Ds.Tables(0).Rows(vcont).Item("vencimento"),
                           Ds.Tables(0).Rows(vcont).Item("numerodoc").ToString,
                             Ds.Tables(0).Rows(vcont).Item("tipodoc").ToString,
                           vDatadoacordo,
                           Ds.Tables(0).Rows(vcont).Item("parcela").ToString,
                           FormatNumber(Ds.Tables(0).Rows(vcont).Item("valor"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault),
                           Ds.Tables(0).Rows(vcont).Item("historico").ToString,
                          Ds.Tables(0).Rows(vcont).Item("descricao").ToString,
                              referencia,
                           Ds.Tables(0).Rows(vcont).Item("multa").ToString,
                            Ds.Tables(0).Rows(vcont).Item("juros").ToString,
                             Ds.Tables(0).Rows(vcont).Item("desconto").ToString,
                             Ds.Tables(0).Rows(vcont).Item("atualizacao").ToString,
                              Ds.Tables(0).Rows(vcont).Item("valorpago").ToString,
                              vdatapag,
                              cor)


        Next vcont

        ' The default cursor is restored only after every row has been added.
        Me.Cursor = Cursors.Default
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Fills dgv1C with product rows for the client, limited by the dates typed in mskdatainicial
    ''' and mskdatafinal, which are passed as text. The grid is cleared and then rows are added by
    ''' position in dgv1C's column order.
    ''' </summary>
    Private Sub atualizaGridProdutos()
        Dim Ds As New DataSet
        Dim vcont As Integer
        Dim varCodPessoa As String
        Dim cor As Image
        If IsNumeric(txtCodCliente.Text) Then
            varCodPessoa = txtCodCliente.Text
        Else
            varCodPessoa = "9898989"
        End If
        Me.Cursor = Cursors.WaitCursor
        Me.Refresh()
        Dim vPessoa As New clnclientes
        Ds = vPessoa.pesquisarGridProdutos("a.codcliente", "=", varCodPessoa, "", mskdatainicial.Text, mskdatafinal.Text)
        dgv1C.Rows.Clear()

        For vcont = 0 To Ds.Tables(0).Rows.Count - 1

            Dim vDataOrc As String = ""
            Dim vvencimento As String = ""
            Dim vdatapagamento As String = ""
            Dim viddorcamento As String = ""

            ' Each date column is formatted as a short date only when it is non-null; a null gives
            ' an empty string.
            If Not IsDBNull(Ds.Tables(0).Rows(vcont).Item("dataorcamento")) Then
                vDataOrc = FormatDateTime(CDate(Ds.Tables(0).Rows(vcont).Item("dataorcamento").ToString), DateFormat.ShortDate)
            End If

            If Not IsDBNull(Ds.Tables(0).Rows(vcont).Item("vencimento")) Then
                vvencimento = FormatDateTime(CDate(Ds.Tables(0).Rows(vcont).Item("vencimento").ToString), DateFormat.ShortDate)
            End If

            If Not IsDBNull(Ds.Tables(0).Rows(vcont).Item("datapagamento")) Then
                vdatapagamento = FormatDateTime(CDate(Ds.Tables(0).Rows(vcont).Item("datapagamento").ToString), DateFormat.ShortDate)
            End If

            ' idorcamento is added twice: the raw value goes in the second column, and this string
            ' copy, blank for null, goes in the ninth.
            If Not IsDBNull(Ds.Tables(0).Rows(vcont).Item("idorcamento")) Then
                viddorcamento = Ds.Tables(0).Rows(vcont).Item("idorcamento")
            End If


            ' qtd is formatted to two decimals, so 3 shows as 3.00 in the culture's format.
            dgv1C.Rows.Add(vDataOrc,
                           Ds.Tables(0).Rows(vcont).Item("idorcamento"),
                           Ds.Tables(0).Rows(vcont).Item("codproduto").ToString,
                           Ds.Tables(0).Rows(vcont).Item("descricao").ToString,
                           Ds.Tables(0).Rows(vcont).Item("unidade").ToString,
                           FormatNumber(Ds.Tables(0).Rows(vcont).Item("qtd"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault),
                           Ds.Tables(0).Rows(vcont).Item("numserie").ToString,
                           Ds.Tables(0).Rows(vcont).Item("numlacre").ToString,
                           viddorcamento,
                           vvencimento,
                           vdatapagamento)


        Next vcont

        Me.Cursor = Cursors.Default
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Clears dgvMsg and adds one row for each message that clnLog.PesquisarMensagens returns for
    ''' the client.
    ''' </summary>
    Private Sub atualizaGridMensagens()
        Dim Ds As New DataSet
        Dim Ds1 As DataSet
        Dim vcont As Integer
        Dim varCodPessoa As String
        Dim cor As Image
        If IsNumeric(txtCodCliente.Text) Then
            varCodPessoa = txtCodCliente.Text
        Else
            varCodPessoa = "9898989"
        End If
        Me.Cursor = Cursors.WaitCursor
        Me.Refresh()

        Dim vPessoa As New clnLog
        Ds = vPessoa.PesquisarMensagens(varCodPessoa)

        dgvMsg.Rows.Clear()
        Dim vTipo As String = ""
        For vcont = 0 To Ds.Tables(0).Rows.Count - 1

            ' Classifies each record by its description. When the first 15 characters equal Envio
            ' de e-mail, which is exactly that phrase's length, the row is labelled E-MAIL; every
            ' other description, including shorter ones, is labelled SMS.
            If Mid(Ds.Tables(0).Rows(vcont).Item("descoutraacao"), 1, 15) = "Envio de e-mail" Then
                vTipo = "E-MAIL"
            Else
                vTipo = "SMS"
            End If


            ' data goes through CDate, so it must hold a date; horario and the remaining fields
            ' are shown as text.
            dgvMsg.Rows.Add(vTipo,
                            FormatDateTime(CDate(Ds.Tables(0).Rows(vcont).Item("data")), DateFormat.ShortDate),
                            Ds.Tables(0).Rows(vcont).Item("horario").ToString,
                            Ds.Tables(0).Rows(vcont).Item("descoutraacao").ToString,
                            Ds.Tables(0).Rows(vcont).Item("nomeform").ToString,
                            Ds.Tables(0).Rows(vcont).Item("usuario").ToString)

        Next vcont

        Me.Cursor = Cursors.Default
        Me.Refresh()
    End Sub

    Private Sub txtObservacao_TextChanged(sender As Object, e As EventArgs) Handles txtObservacao.TextChanged
    End Sub

    Private Sub txtEmailGeral_TextChanged(sender As Object, e As EventArgs) Handles txtEmailGeral.TextChanged

    End Sub

    Private Sub lblEstadoC_Click(sender As Object, e As EventArgs) Handles lblEstadoC.Click

    End Sub

    ''' <summary>
    ''' The log viewer opens only when a numeric client code is loaded, and its Tag is set to this
    ''' form's Name before it is shown.
    ''' </summary>
    Private Sub btnLog_Click(sender As Object, e As EventArgs) Handles btnLog.Click
        If IsNumeric(txtCodCliente.Text) Then
            frmConsultaLog.Owner = Me
            frmConsultaLog.Tag = Me.Name
            frmConsultaLog.ShowDialog()
        End If
    End Sub

    Private Sub txtNomeFantasia_TextChanged(sender As Object, e As EventArgs) Handles txtNomeFantasia.TextChanged

    End Sub


    Private Sub mskLimiteCreditoUsado_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles mskLimiteCreditoUsado.MaskInputRejected
    End Sub


    Private Sub cboCidadeE_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCidadeE.SelectedIndexChanged
    End Sub


    Private Sub cboCidadeF_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCidadeF.SelectedIndexChanged
    End Sub

    Private Sub cboCodRamoAtuacao_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCodRamoAtuacao.SelectedIndexChanged
    End Sub

    Private Sub cboCodcondicoespgto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCodcondicoespgto.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' When the preferred carrier combo loses focus with non-blank text, BuscaCodigoLabel is called
    ''' with lblCodTransportadoraPref, table tbfornecedores, name column nomerazao, the typed text
    ''' and code column codfornecedor. A False result shows a not-registered notice but leaves the
    ''' text in place.
    ''' </summary>
    Private Sub cboCodTransportadoraPref_LostFocus(sender As Object, e As EventArgs) Handles cboCodTransportadoraPref.LostFocus
        If Trim(cboCodTransportadoraPref.Text) = "" Then
            Exit Sub
        End If

        If Not BuscaCodigoLabel(lblCodTransportadoraPref, "tbfornecedores", "nomerazao", cboCodTransportadoraPref.Text, "codfornecedor") Then
            MsgBox("Transportadora não cadastrada", vbInformation, Text)
        Else
        End If
    End Sub

    Private Sub cboCodTransportadoraPref_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCodTransportadoraPref.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Runs the same lookup whenever the selected value changes, so choosing from the list triggers
    ''' the check without leaving the field; blank text skips it.
    ''' </summary>
    Private Sub cboCodTransportadoraPref_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboCodTransportadoraPref.SelectedValueChanged
        If Trim(cboCodTransportadoraPref.Text) = "" Then
            Exit Sub
        End If

        If Not BuscaCodigoLabel(lblCodTransportadoraPref, "tbfornecedores", "nomerazao", cboCodTransportadoraPref.Text, "codfornecedor") Then
            MsgBox("Transportadora não cadastrada", vbInformation, Text)
        Else
        End If
    End Sub

    Private Sub lblCodTransportadoraPref_Click(sender As Object, e As EventArgs) Handles lblCodTransportadoraPref.Click
    End Sub

    ''' <summary>
    ''' Clears the reference input group and lblCodClienteReferencia, then focuses
    ''' cboTipoReferencia. That combo's GotFocus handler puts today in mskDataContato whenever the
    ''' cleared date is no longer valid.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        LimparForm(GroupBox3)
        lblCodClienteReferencia.Text = ""

        cboTipoReferencia.Focus()
    End Sub

    ''' <summary>
    ''' Clears the contact input group and lblCodClienteContato, then moves focus to the contact
    ''' name so a new contact can be typed.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        LimparForm(GroupBox4)
        lblCodClienteContato.Text = ""

        txtNomeContatoTbCont.Focus()
    End Sub

    ''' <summary>
    ''' Sets the credit analysis date to today. Unlike btnHoje, it converts through
    ''' ToShortDateString explicitly.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        mskDataAnaliseCr.Text = Date.Today.ToShortDateString
    End Sub

    Private Sub UsernameTextBox_TextChanged(sender As Object, e As EventArgs) Handles UsernameTextBox.TextChanged
    End Sub

    ''' <summary>
    ''' Forwards a click anywhere in a reference cell to the content-click handler, so the same row
    ''' action runs whether or not the click lands on the cell content.
    ''' </summary>
    Private Sub dgvReferencias_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvReferencias.CellClick
        dgvReferencias_CellContentClick(sender, e)
    End Sub

    ''' <summary>
    ''' Does the same forwarding for the contacts grid, so any click in a contact cell runs
    ''' dgvContatos_CellContentClick.
    ''' </summary>
    Private Sub dgvContatos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvContatos.CellClick
        dgvContatos_CellContentClick(sender, e)
    End Sub

End Class

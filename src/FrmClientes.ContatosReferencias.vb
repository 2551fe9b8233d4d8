' Manages the contacts and references sections of the client form, including loading, editing,
' saving and deleting them, plus focus highlighting on the two inscription boxes. Contacts are
' read straight from tbclientecontatos into dgvContatos. Single records are loaded and saved
' through clnclientecontatos and clnclientereferencias. Clicking a grid row stores that row's code
' in lblCodClienteContato or lblCodClienteReferencia, and the matching GroupBox is filled. A blank
' contact label means the next save inserts and a filled one means it edits. After a save or
' delete, the group box is cleared and the grid is reloaded, which blanks the contact label again.
Imports System.Text
Imports MileRo.modMileRo
Imports MySql.Data.MySqlClient
Partial Public Class FrmClientes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds dgvContatos from a fresh query on every call. Column 0 receives CodClienteContato,
    ''' which is the cell dgvContatos_CellContentClick reads back as the contact code.
    ''' </summary>
    Private Sub AtualizaGridContatos()
        Dim vDataset As New DataSet
        Dim vDados As New clsDados
        Dim _sql As New StringBuilder

        ' vNomeEsquema is joined to the table name with no separator, so any schema prefix it
        ' holds must already end in its own qualifier character.
        _sql.Append("Select * From " & vNomeEsquema & "tbclientecontatos ")
        ' A non-numeric code box, such as an empty one, still gets a numeric WHERE value, so the
        ' statement stays well formed.
        If IsNumeric(txtCodCliente.Text) Then
            _sql.Append("where codcliente = " & txtCodCliente.Text)
        Else
            _sql.Append("where codcliente = 98989898")
        End If


        ' Only the first table of the returned DataSet is read, so the loop below expects
        ' Tables(0) to exist.
        vDataset = vDados.RetornarDataSet(_sql.ToString)

        ' The old rows are removed first so that repeated reloads do not stack duplicates.
        dgvContatos.Rows.Clear()
        ' No contact is picked in the reloaded grid, so the next save is a new contact.
        lblCodClienteContato.Text = ""

        ' Each field goes through ToString, so a DBNull column shows as an empty cell instead of
        ' failing.
        For x As Integer = 0 To vDataset.Tables(0).Rows.Count - 1
            dgvContatos.Rows.Add(vDataset.Tables(0).Rows(x).Item("CodClienteContato").ToString, vDataset.Tables(0).Rows(x).Item("NomeContato").ToString, vDataset.Tables(0).Rows(x).Item("Departamento").ToString, vDataset.Tables(0).Rows(x).Item("Telefone").ToString, vDataset.Tables(0).Rows(x).Item("Cargo").ToString, vDataset.Tables(0).Rows(x).Item("Email").ToString, vDataset.Tables(0).Rows(x).Item("Apelido").ToString)
        Next

        dgvContatos.Refresh()
    End Sub
    ''' <summary>
    ''' Loads one reference by code into the GroupBox3 controls. The boxes are filled only when
    ''' nomereferencia comes back non-blank, so an unknown code leaves the current contents
    ''' untouched.
    ''' </summary>
    Private Sub BuscaDadosReferencias(ByVal CodigoClienteReferencia As Integer)
        Dim clienteRef As New clnclientereferencias
        clienteRef.codclientereferencia = CodigoClienteReferencia
        Try
        clienteRef.buscar()
        Cursor = Cursors.WaitCursor
        Refresh()

        If clienteRef.nomereferencia.ToString.Trim <> "" Then
            txtNomeReferencia.Text = clienteRef.nomereferencia
            ' tiporeferencia is 1-based while the combo index is 0-based, so type 1 selects index
            ' 0 and type 3 selects index 2.
            cboTipoReferencia.SelectedIndex = CInt(clienteRef.tiporeferencia) - 1
            txtNomeContato.Text = clienteRef.nomecontato.Trim
            txtDepartamento.Text = clienteRef.departamento.Trim
            txtCargo.Text = clienteRef.cargo.Trim
            txtTelefone.Text = clienteRef.telefone.Trim
            txtEmail.Text = clienteRef.email.Trim
            ' Every value other than "P" is shown as negative.
            If clienteRef.tiporeferenciadada = "P" Then
                cboTipoReferenciaDada.Text = "P – Positiva"
            Else
                cboTipoReferenciaDada.Text = "N – Negativa"
            End If
            ' A year of 1 is DateTime.MinValue, an unset date, so the mask keeps its current text
            ' in that case.
            If clienteRef.datacontato.Year > 1 Then mskDataContato.Text = clienteRef.datacontato
            mskValor.Text = clienteRef.valor
            If clienteRef.dataadmissao.Year > 1 Then mskDataAdmissao.Text = clienteRef.dataadmissao
        End If
        Catch ex As Exception
            ' On a failed lookup the reference boxes are cleared so no half-filled record remains
            ' on screen.
            MsgBox("Ocorreu o erro: " & ex.Message)
            LimparForm(Me.GroupBox3)
        Finally
        ' Runs on both the success and error paths, so the cursor always returns to normal.
        Cursor = Cursors.Default
        Refresh()
        End Try
    End Sub
    Private Sub dgvReferencias_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvReferencias.CellDoubleClick

    End Sub

    Private Sub dgvReferencias_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvReferencias.CurrentCellChanged
    End Sub

    Private Sub Label62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label62.Click
    End Sub

    Private Sub txtNumeroE_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumeroE.TextChanged
    End Sub

    Private Sub Label60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label60.Click
    End Sub

    Private Sub Label63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label63.Click
    End Sub

    ''' <summary>
    ''' Saves the contact in GroupBox4. All validation problems are gathered into one message, and
    ''' any message stops the save. Otherwise the label decides between gravar for a new contact and
    ''' editar for an existing one.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Each problem ends with Chr(13), so several problems appear as separate lines in one box.
        Dim mensagem As New System.Text.StringBuilder
        mensagem.Append("")

        If Not IsNumeric(txtCodCliente.Text) Then
            mensagem.Append("É necessário informar um cliente válido")
            mensagem.Append(Chr(13))
        Else

        End If

        If txtNomeContatoTbCont.Text.Trim = "" Or mskTelefoneTbCont.Text.Trim = "" Then
            mensagem.Append("Informe pelo menos o nome e um telefone do contato")
            mensagem.Append(Chr(13))
        End If

        ' A contact without an email cannot keep email notifications, so those flags are unchecked
        ' before they are copied into the record.
        If txtEmailTbCont.Text = "" Then
            chkEmail_andamento.Checked = False
            chkEmail_orcamento.Checked = False
            chkEmail_cobranca.Checked = False
        End If

        ' The mobile check runs only when a phone was typed (not just the blank mask text) and at
        ' least one SMS flag is ticked.
        If mskTelefoneTbCont.Text <> "" And mskTelefoneTbCont.Text <> "(  )      -" And (chkSms_cobranca.Checked Or chksms_andamento.Checked Or chkSms_orcamento.Checked) Then
            If Not isValidTelefoneCelular(mskTelefoneTbCont.Text) Then
                mensagem.Append("O número de celular do contato informado não é válido para recebimento de SMS!")
                mensagem.Append(Chr(13))
            End If
        End If


        If mensagem.ToString.Trim <> "" Then
            MsgBox(mensagem.ToString, MsgBoxStyle.Information, Me.Text)
            Return
        End If

        ' A blank label means no grid row was picked, so a new contact is inserted.
        If lblCodClienteContato.Text.Trim = "" Then
            Dim clientecontato As New clnclientecontatos
            Dim clientecontato2 As New clnclientecontatos

            ' When vGerarCodigo is False, codclientecontato is left unset here and gravar receives
            ' the record without a code.
            If vGerarCodigo = True Then clientecontato.codclientecontato = clientecontato2.buscarcod()

            ' The earlier IsNumeric check guarantees this text converts to a number.
            clientecontato.codcliente = txtCodCliente.Text
            clientecontato.cargo = txtCargoTbCont.Text.Trim
            clientecontato.departamento = TxtDepartamentoTbCont.Text.Trim
            clientecontato.email = txtEmailTbCont.Text.Trim
            clientecontato.nomecontato = txtNomeContatoTbCont.Text.Trim
            clientecontato.telefone = mskTelefoneTbCont.Text.Trim
            clientecontato.apelido = txtApelido.Text.Trim
            clientecontato.email_andamento = chkEmail_andamento.Checked
            clientecontato.email_cobranca = chkEmail_cobranca.Checked
            clientecontato.email_orcamento = chkEmail_orcamento.Checked
            clientecontato.sms_andamento = chksms_andamento.Checked
            clientecontato.sms_cobranca = chkSms_cobranca.Checked
            clientecontato.sms_orcamento = chkSms_orcamento.Checked

            ' On failure, the form is cleared and the method exits before the grid reload.
            Try
                clientecontato.gravar()
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " & ex.Message)
                LimparForm(GroupBox4)
                Exit Sub
            End Try
        Else
            Dim clientecontato As New clnclientecontatos
            ' The code comes from the grid row clicked last, so editar targets that existing
            ' contact.
            clientecontato.codclientecontato = lblCodClienteContato.Text.Trim
            clientecontato.codcliente = txtCodCliente.Text
            clientecontato.cargo = txtCargoTbCont.Text.Trim
            clientecontato.departamento = TxtDepartamentoTbCont.Text.Trim
            clientecontato.email = txtEmailTbCont.Text.Trim
            clientecontato.nomecontato = txtNomeContatoTbCont.Text.Trim
            clientecontato.telefone = mskTelefoneTbCont.Text.Trim
            clientecontato.apelido = txtApelido.Text.Trim
            clientecontato.email_andamento = chkEmail_andamento.Checked
            clientecontato.email_cobranca = chkEmail_cobranca.Checked
            clientecontato.email_orcamento = chkEmail_orcamento.Checked
            clientecontato.sms_andamento = chksms_andamento.Checked
            clientecontato.sms_cobranca = chkSms_cobranca.Checked
            clientecontato.sms_orcamento = chkSms_orcamento.Checked

            Try
                clientecontato.editar()
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " & ex.Message)
                LimparForm(GroupBox4)
                Exit Sub
            End Try
        End If
        ' The reload also blanks lblCodClienteContato, so the next save starts as an insert.
        LimparForm(Me.GroupBox4)
        AtualizaGridContatos()
    End Sub

    ''' <summary>
    ''' Deletes the reference whose code sits in lblCodClienteReferencia, after a Yes/No
    ''' confirmation.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim clientereferencia As New clnclientereferencias()


        ' In VB a string equals Nothing when it is empty, so a blank label takes this branch.
        If lblCodClienteReferencia.Text.Trim = Nothing Then
            MsgBox("Dê um duplo click sobre a referência que deseja excluir antes de selecionar", MsgBoxStyle.Critical, "Erro")
        Else
            clientereferencia.codclientereferencia = lblCodClienteReferencia.Text
            Dim intAns As Integer = MsgBox("Deseja excluir: " & Chr(13) & txtNomeReferencia.Text.Trim & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Atenção")

            If intAns = MsgBoxResult.Yes Then
                clientereferencia.excluir()
                MsgBox("Registro Excluído com Sucesso", MsgBoxStyle.Information, "Aviso")
            Else
                MsgBox("Operação Cancelada", MsgBoxStyle.Information, "Aviso")
            End If

            ' The boxes are cleared and the grid reloaded whether the user confirmed or cancelled.
            LimparForm(Me.GroupBox3)
            AtualizaGridReferencias()
        End If

    End Sub

    ''' <summary>
    ''' Clicking a reference row loads it. Header clicks arrive with row index -1 and are ignored.
    ''' </summary>
    Private Sub dgvReferencias_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvReferencias.CellContentClick
        If e.RowIndex < 0 Then Return
        ' An error such as a Nothing cell value is skipped, and the lookup below runs only when
        ' the label holds a number.
        On Error Resume Next
        lblCodClienteReferencia.Text = dgvReferencias.Rows(e.RowIndex).Cells(0).Value.ToString
        If IsNumeric(lblCodClienteReferencia.Text) Then
            ' The label text is converted implicitly to the Integer parameter.
            BuscaDadosReferencias(lblCodClienteReferencia.Text)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the reference grid, but for contacts: it stores the code and fills
    ''' GroupBox4.
    ''' </summary>
    Private Sub dgvContatos_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvContatos.CellContentClick
        If e.RowIndex < 0 Then Return
        On Error Resume Next
        lblCodClienteContato.Text = dgvContatos.Rows(e.RowIndex).Cells(0).Value.ToString
        If IsNumeric(lblCodClienteContato.Text) Then
            BuscaDadosContatos(lblCodClienteContato.Text)
        End If
    End Sub

    Private Sub dgvContatos_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvContatos.CellDoubleClick

    End Sub

    ''' <summary>
    ''' Loads one contact into the GroupBox4 controls, including the six notification flags. A blank
    ''' nomecontato means nothing is filled.
    ''' </summary>
    Private Sub BuscaDadosContatos(ByVal CodigoClienteContato As Integer)
        Dim clienteCont As New clnclientecontatos

        clienteCont.codclientecontato = CodigoClienteContato
        Try
        clienteCont.buscar()

        If clienteCont.nomecontato.ToString.Trim <> "" Then
            txtNomeContatoTbCont.Text = clienteCont.nomecontato
            TxtDepartamentoTbCont.Text = clienteCont.departamento.Trim
            txtCargoTbCont.Text = clienteCont.cargo.Trim
            mskTelefoneTbCont.Text = clienteCont.telefone.Trim
            txtEmailTbCont.Text = clienteCont.email.Trim
            txtApelido.Text = clienteCont.apelido.Trim
            chkEmail_andamento.Checked = clienteCont.email_andamento
            chkEmail_cobranca.Checked = clienteCont.email_cobranca
            chkEmail_orcamento.Checked = clienteCont.email_orcamento
            chksms_andamento.Checked = clienteCont.sms_andamento
            chkSms_cobranca.Checked = clienteCont.sms_cobranca
            chkSms_orcamento.Checked = clienteCont.sms_orcamento
        End If
        Catch ex As Exception
            MsgBox("Ocorreu o erro: " & ex.Message)
            ' On a failed lookup the contact boxes are cleared.
            LimparForm(Me.GroupBox4)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the contact picked in the grid, after a Yes/No confirmation. The reload afterwards
    ''' blanks the label, so a second click needs a new row selection.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Dim clientecontat As New clnclientecontatos()

        ' An empty label equals Nothing here, so a delete with no picked contact only shows the
        ' message.
        If lblCodClienteContato.Text.Trim = Nothing Then
            MsgBox("Dê um duplo click sobre o contato que deseja excluir antes de selecionar", MsgBoxStyle.Critical, "Erro")
        Else
            clientecontat.codclientecontato = lblCodClienteContato.Text
            Dim intAns As Integer = MsgBox("Deseja excluir: " & Chr(13) & txtNomeContatoTbCont.Text.Trim & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Atenção")

            If intAns = MsgBoxResult.Yes Then
                clientecontat.excluir()
                MsgBox("Registro Excluído com Sucesso", MsgBoxStyle.Information, "Aviso")
            Else
                MsgBox("Operação Cancelada", MsgBoxStyle.Information, "Aviso")
            End If

            LimparForm(Me.GroupBox4)
            AtualizaGridContatos()
        End If

    End Sub

    ''' <summary>
    ''' On focus the whole text is selected and the box is painted with vCorDestaqueCampo. The
    ''' LostFocus handler below restores vCorPadraoCampo.
    ''' </summary>
    Private Sub txtInscricaoEstadual_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInscricaoEstadual.GotFocus
        Me.txtInscricaoEstadual.SelectAll()
        Me.txtInscricaoEstadual.BackColor = vCorDestaqueCampo
    End Sub
    Private Sub txtInscricaoEstadual_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInscricaoEstadual.LostFocus
        Me.txtInscricaoEstadual.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtInscricaoEstadual_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInscricaoEstadual.TextChanged

    End Sub

    ''' <summary>
    ''' Same highlight pair as the state inscription box, applied to the municipal inscription box.
    ''' </summary>
    Private Sub txtInscricaoMunicipal_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInscricaoMunicipal.GotFocus
        Me.txtInscricaoMunicipal.SelectAll()
        Me.txtInscricaoMunicipal.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub txtInscricaoMunicipal_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInscricaoMunicipal.LostFocus
        Me.txtInscricaoMunicipal.BackColor = vCorPadraoCampo
    End Sub

    Private Sub txtInscricaoMunicipal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInscricaoMunicipal.TextChanged

    End Sub
End Class

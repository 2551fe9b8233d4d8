Imports Npgsql
Imports BarCode.Code128
Partial Public Class frmConsultaContasAReceber
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Filters and lists the receivables in Dgv1 and prints them. Choosing a field in cmbCampo maps
    ''' its display name back to a column through apelidoCampoConta and sets the shared field type
    ''' tipo, which decides the operators offered in cmbParam. cmdFiltrar_Click and btnPrint_Click
    ''' each use tipo to turn the field, operator and typed text into SQL-ready fragments.
    ''' cmdFiltrar_Click also adds a status condition taken from cboStatus and sends everything to
    ''' clnContacorrente.PesquisarAReceber2. mostragridcontas then refills the grid, colours each
    ''' row by due date and payment, and totals the amounts. The date shortcuts, the date pickers
    ''' and the add button all finish by re-running cmdFiltrar_Click.
    ''' </summary>
    Private Sub cmbCampo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCampo.SelectedIndexChanged
        Dim ds2 As New DataSet

        ' tipo is cleared first, so a name that none of the cases match falls to the last block,
        ' which offers only "=".
        tipo = ""

        Dim campo, ncampo As String
        ' The display name is mapped back to a column name, e.g. "Nº Documento" becomes
        ' "numerodoc". A name with no alias, such as "cliente", comes back unchanged and still
        ' matches its case below.
        campo = apelidoCampoConta(1, cmbCampo.Text)
        ncampo = campo.ToLower

        Select Case ncampo

            Case "vencimento"
                tipo = "System.DateTime"

            Case "datalancamento"
                tipo = "System.DateTime"

            Case "datadoc"
                tipo = "System.DateTime"

            Case "datapgamento"
                tipo = "System.DateTime"

            Case "numerodoc"
                tipo = "System.String"

            Case "historico"
                tipo = "System.String"

            Case "nomerazao"
                tipo = "System.String"

            Case "tipodoc"
                tipo = "System.String"

            Case "descricao"
                tipo = "System.String"

            Case "cliente"
                tipo = "System.String"

            Case "referencia"
                tipo = "System.String"

            ' Money columns share the "System.Int32" label with counters. The label only decides
            ' the operator list and the quoting in the filter, so all of them get numeric
            ' comparisons.
            Case "multa"
                tipo = "System.Int32"

            Case "juros"
                tipo = "System.Int32"

            Case "atualizacao"
                tipo = "System.Int32"

            Case "valor"
                tipo = "System.Int32"

            Case "valorpago"
                tipo = "System.Int32"

            Case "parcela"
                tipo = "System.Int32"

            Case "idcc"
                tipo = "System.Int32"
        End Select

        ' Numeric and date fields get the same six comparison operators and start on "=".
        If tipo = "System.Int32" Then
            cmbParam.Items.Clear()
            cmbParam.Items.Add("=")
            cmbParam.Items.Add(">")
            cmbParam.Items.Add(">=")
            cmbParam.Items.Add("<")
            cmbParam.Items.Add("<=")
            cmbParam.Items.Add("<>")
            cmbParam.Text = "="
        End If

        If tipo = "System.DateTime" Then
            cmbParam.Items.Clear()
            cmbParam.Items.Add("=")
            cmbParam.Items.Add(">")
            cmbParam.Items.Add(">=")
            cmbParam.Items.Add("<")
            cmbParam.Items.Add("<=")
            cmbParam.Items.Add("<>")

            cmbParam.Text = "="
        End If

        ' Text fields get equality plus three pattern choices, which the filter turns into LIKE;
        ' "Contenha" is the default.
        If tipo = "System.String" Then
            cmbParam.Items.Clear()
            cmbParam.Items.Add("=")
            cmbParam.Items.Add("Começa com")
            cmbParam.Items.Add("Termina em")
            cmbParam.Items.Add("Contenha")
            cmbParam.Text = "Contenha"
        End If

        If tipo = "" Then
            cmbParam.Items.Clear()
            cmbParam.Items.Add("=")
            cmbParam.Text = "="
        End If

        TxtBusca.Focus()
    End Sub

    Private Sub Dgv1_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgv1.CellContentClick
    End Sub
    ''' <summary>
    ''' When there is no current row, as while the grid is being cleared, CurrentRow is Nothing and
    ''' the exception is swallowed, so the code label simply keeps its old value.
    ''' </summary>
    Private Sub Dgv1_CurrentCellChanged(sender As Object, e As EventArgs) Handles Dgv1.CurrentCellChanged
        Try
            mostraItem(Dgv1.CurrentRow.Index)
        Catch ex As Exception
        End Try

    End Sub

    Private Sub mostraItem(pLinha As Integer)

        ' Shows the idcc of the given grid row as the record code.
        lblCodigo.Text = Dgv1.Rows(pLinha).Cells("idcc").Value.ToString
    End Sub
    Private Sub cmbParam_GotFocus(sender As Object, e As EventArgs) Handles cmbParam.GotFocus
        cmbParam.BackColor = vCorDestaqueCampo
    End Sub
    Private Sub cmbParam_LostFocus(sender As Object, e As EventArgs) Handles cmbParam.LostFocus
        cmbParam.BackColor = vCorPadraoCampo

    End Sub
    Private Sub cmbParam_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbParam.SelectedIndexChanged

    End Sub
    Private Sub TxtBusca_GotFocus(sender As Object, e As EventArgs) Handles TxtBusca.GotFocus
        TxtBusca.BackColor = vCorDestaqueCampo

    End Sub
    Private Sub TxtBusca_LostFocus(sender As Object, e As EventArgs) Handles TxtBusca.LostFocus
        TxtBusca.BackColor = vCorPadraoCampo
        ' Single quotes become spaces because the filter later wraps text values in quotes.
        TxtBusca.Text = TxtBusca.Text.Replace("'", " ")

    End Sub
    Private Sub TxtBusca_TextChanged(sender As Object, e As EventArgs) Handles TxtBusca.TextChanged
    End Sub
    ''' <summary>
    ''' Builds the field condition, the status condition and the date range, queries, and reloads
    ''' the grid while keeping the previous selection's position when it can.
    ''' </summary>
    Private Sub cmdFiltrar_Click(sender As Object, e As EventArgs) Handles cmdFiltrar.Click
        Dim nCampo, nParam, nValor As String
        Dim os, dest, tot, po As Integer
        Dim campovalorrp, opcvalorrp, valorrp As String

        campovalorrp = ""
        opcvalorrp = ""
        valorrp = ""
        nCampo = cmbCampo.Text
        nParam = cmbParam.Text
        nValor = TxtBusca.Text.Replace("'", " ")
        ' This mapped column name replaces the raw text assigned to nCampo just above.
        nCampo = apelidoCampoConta(1, cmbCampo.Text)

        If cmbCampo.Text = "" Then
            nCampo = "nomerazao"
        End If
        If cmbParam.Text = "" Then
            nParam = "<>"
        End If

        ' Empty search text replaces the field condition with nomerazao, "<>" and "@@", and sets
        ' the shared tipo to text. That tipo stays in force for printing until another field is
        ' chosen.
        If TxtBusca.Text.Trim = "" Then
            nValor = "@@"
            tipo = "System.String"
            nCampo = "nomerazao"
            nParam = "<>"
        End If

        ' Status becomes a second condition passed separately (typed "System.Double" below):
        ' RECEBIDOS means valorPago > 0, A RECEBER means valorPago = 0, and anything else means
        ' valor > 0.
        Select Case cboStatus.Text.ToUpper
            Case "RECEBIDOS"
                campovalorrp = "valorPago"
                opcvalorrp = ">"
                valorrp = "0"
            Case "A RECEBER"
                campovalorrp = "valorPago"
                opcvalorrp = "="
                valorrp = "0"
            Case Else
                campovalorrp = "valor"
                opcvalorrp = ">"
                valorrp = "0"

        End Select

            Dim ds2 As New DataSet
            ' Text operators become LIKE patterns and quoted literals, e.g. "Começa com" with
            ' SILVA gives "Like " and 'SILVA%', and "=" with SILVA gives 'SILVA'.
            If tipo = "System.String" Or tipo = "System.Char" Then
                If nParam = "Contenha" Then
                    nParam = "Like "
                    nValor = "'%" & nValor & "%'"
                End If

                If nParam = "=" Then
                    nValor = "'" & nValor & "'"
                End If

                If nParam = "Começa com" Then
                    nParam = "Like "
                    nValor = "'" & nValor & "%'"
                End If


                If nParam = "Termina em" Then
                    nParam = "Like "
                    nValor = "'%" & nValor & "'"
                End If

            Else
                ' A non-numeric value on a numeric field becomes "0", so "abc" with ">" on valor
                ' filters valor > 0.
                If IsNumeric(nValor) = False And tipo <> "System.DateTime" Then
                    nValor = "0"
                End If
            End If

            ' A date value under ten characters or not parseable ends the filter silently, leaving
            ' the grid as it was.
            If tipo = "System.DateTime" And (nValor.Length < 10 OrElse Not IsDate(nValor)) Then
                Exit Sub
            End If
            ' Pattern operators that reach here on a non-text tipo, which happens when tipo
            ' changed after the operator was picked, fall back to " = ".
            If nParam = "Começa com" Or nParam = "Termina em" Or nParam = "Contenha" Then
                nParam = " = "
            End If

        Dim vCnta As New clnContacorrente

        If nCampo = "" Or nParam = "" Then
            MsgBox("Informe o campo a pesquisar/parâmetro a utilizar  na presquisa", MsgBoxStyle.Exclamation, Text)
        Else
            Me.Cursor = Cursors.WaitCursor
            ds2 = vCnta.PesquisarAReceber2(nCampo, nParam, nValor, tipo, campovalorrp, opcvalorrp, valorrp, "System.Double", mskvencimentoinicial.Text, mskvencimentofinal.Text, cboOrdem.Text, chkOrdem.Checked, cboReferencia.Text)

            Me.Cursor = Cursors.Default

            ' os holds the index of the last selected row before the reload. That same index is
            ' re-selected afterwards only if Rows.Count - 1 exceeds it, e.g. os = 3 needs at least
            ' five rows.
            os = 0
            dest = Dgv1.RowCount - 1

            For tot = 0 To dest
                If Dgv1.Rows(tot).Selected Then
                    os = tot
                End If
            Next


            Dgv1.Rows.Clear()
            mostragridcontas(ds2)

            If Dgv1.Rows.Count - 1 > os Then
                Dgv1.CurrentCell = Dgv1.Rows.Item(os).Cells(0)
            End If


            ' The count shown is Dgv1.RowCount after the reload.
            po = Dgv1.RowCount
            lblTotRegistros.Text = "Total de Reg.: " & po.ToString
        End If

    End Sub

    ''' <summary>
    ''' Appends one grid row per result row to a grid the caller has already cleared, and builds the
    ''' overdue, upcoming, due-today, received and grand totals.
    ''' </summary>
    Private Sub mostragridcontas(pds As DataSet)


        Me.Cursor = Cursors.WaitCursor
        ' These totals are form-level and are reset on every load, so they describe only the
        ' current result.
        vVencido = 0
        vAVencer = 0
        vVenceHoje = 0
        vRecebido = 0

        Dim i, campo As Integer
        Dim vTotGeral, vTotGeralL As Decimal

        Dim vNumdoc, vVencimento, vDatadoc, vDataPagamento As String
        pBar.Minimum = 1
        pBar.Step = 1
        ' Progress runs from 1 to the row count and steps once per row.
        pBar.Maximum = pds.Tables(0).Rows.Count
        pBar.Visible = True

        For i = 0 To pds.Tables(0).Rows.Count - 1
            pBar.PerformStep()
            pBar.Refresh()

            ' Line total = valor + multa + juros - desconto, e.g. 100 + 2 + 1 - 5 = 98. Every row
            ' adds to the grand total, paid or not.
            vTotGeralL = pds.Tables(0).Rows(i).Item("valor") + pds.Tables(0).Rows(i).Item("multa") + pds.Tables(0).Rows(i).Item("juros") - pds.Tables(0).Rows(i).Item("desconto")
            vTotGeral = vTotGeral + vTotGeralL

            ' Unpaid rows (valorpago = 0) go to exactly one bucket, overdue, upcoming or due
            ' today, by comparing vencimento with today. Paid rows add valorpago to the received
            ' total instead.
            If pds.Tables(0).Rows(i)("vencimento") < Date.Today And pds.Tables(0).Rows(i)("valorpago") = 0 Then
                vVencido = vVencido + vTotGeralL
            ElseIf pds.Tables(0).Rows(i)("vencimento") > Date.Today And pds.Tables(0).Rows(i)("valorpago") = 0 Then
                vAVencer = vAVencer + vTotGeralL
            ElseIf pds.Tables(0).Rows(i)("vencimento") = Date.Today And pds.Tables(0).Rows(i)("valorpago") = 0 Then
                vVenceHoje = vVenceHoje + vTotGeralL
            End If


            If pds.Tables(0).Rows(i)("valorpago") > 0 Then
                vRecebido = vRecebido + pds.Tables(0).Rows(i)("valorpago")
            End If

            ' The labels are rewritten on each row, so the totals visibly grow while the grid
            ' loads.
            lblVencido.Text = FormatNumber(vVencido, 2)
            lblAVencer.Text = FormatNumber(vAVencer, 2)
            lblVenceHoje.Text = FormatNumber(vVenceHoje, 2)
            lblRecebido.Text = FormatNumber(vRecebido, 2)
            lblTotalAReceber.Text = FormatNumber(vTotGeral, 2)

            ' vNumdoc carries referencia, placed in the referencia position of the row below.
            vNumdoc = pds.Tables(0).Rows(i)("referencia").ToString()

            vDatadoc = ""
            ' Null dates stay blank rather than failing in CDate. Non-null dates are shown in the
            ' short date format.
            If Not IsDBNull(pds.Tables(0).Rows(i)("datadoc")) Then
                vDatadoc = FormatDateTime(CDate(pds.Tables(0).Rows(i)("datadoc").ToString), DateFormat.ShortDate)
            End If

            vVencimento = ""
            If Not IsDBNull(pds.Tables(0).Rows(i)("vencimento")) Then
                vVencimento = FormatDateTime(CDate(pds.Tables(0).Rows(i)("vencimento").ToString), DateFormat.ShortDate)
            End If

            vDataPagamento = ""
            If Not IsDBNull(pds.Tables(0).Rows(i)("datapgamento")) Then
                vDataPagamento = FormatDateTime(CDate(pds.Tables(0).Rows(i)("datapgamento").ToString), DateFormat.ShortDate)
            End If
            ' Values must follow the grid's column order. The first, the tick box, takes chkAll's
            ' state, so new rows arrive ticked or not to match it.
            Dgv1.Rows.Add(chkAll.Checked, pds.Tables(0).Rows(i)("idcc"), vVencimento,
                          pds.Tables(0).Rows(i)("numerodoc").ToString, pds.Tables(0).Rows(i)("tipodoc").ToString,
                           vDatadoc,
                          pds.Tables(0).Rows(i)("parcela").ToString, pds.Tables(0).Rows(i)("valor").ToString,
                           pds.Tables(0).Rows(i)("nomerazao").ToString, pds.Tables(0).Rows(i)("historico").ToString,
                           pds.Tables(0).Rows(i)("descricao").ToString,
                           vNumdoc,
                          pds.Tables(0).Rows(i)("multa").ToString, pds.Tables(0).Rows(i)("juros").ToString,
                          pds.Tables(0).Rows(i)("desconto").ToString,
                          pds.Tables(0).Rows(i)("atualizacao").ToString, pds.Tables(0).Rows(i)("encargos").ToString,
                          FormatNumber(vTotGeralL, 2),
                          pds.Tables(0).Rows(i)("valorpago").ToString, vDataPagamento,
                          pds.Tables(0).Rows(i)("telefonecelular").ToString, pds.Tables(0).Rows(i)("emailgeral").ToString, pds.Tables(0).Rows(i)("codcliente").ToString)

            'Defina o formato da grid
            If Dgv1.Rows(i).Cells("vencimento").Value < Date.Today And Dgv1.Rows(i).Cells("valorpago").Value = 0 Then
                ' The checks run in sequence and each overwrites the colour, so the paid colour
                ' from the last check wins over any due-date colour.
                Dgv1.Rows(i).DefaultCellStyle.BackColor = vCorVencido
            End If

            If Dgv1.Rows(i).Cells("vencimento").Value > Date.Today And Dgv1.Rows(i).Cells("valorpago").Value = 0 Then
                Dgv1.Rows(i).DefaultCellStyle.BackColor = vCorAVencer
            End If

            If Dgv1.Rows(i).Cells("vencimento").Value = Date.Today And Dgv1.Rows(i).Cells("valorpago").Value = 0 Then
                Dgv1.Rows(i).DefaultCellStyle.BackColor = vCorVenceHoje
            End If

            If Dgv1.Rows(i).Cells("valorpago").Value > 0 Then
                Dgv1.Rows(i).DefaultCellStyle.BackColor = vCorRecebido
            End If

        Next

        ' The field list is filled only once, from the first result's columns shown by display
        ' name, e.g. "datalancamento" appears as "Data Lançamento".
        If cmbCampo.Items.Count = 0 Then
            cmbCampo.Items.Clear()
            For campo = 0 To pds.Tables(0).Columns.Count - 1
                cmbCampo.Items.Add(apelidoCampoConta(0, pds.Tables(0).Columns(campo).ColumnName.ToString))
            Next
        End If
        pBar.Visible = False
        ' Minimum goes back to 0 after loading.
        pBar.Minimum = 0
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Needs print permission for this form. Applies the same text translation as the filter, but
    ''' only when field, operator and text are all filled; otherwise the field condition goes out as
    ''' empty strings.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        If Not PodeImprimir(Name) Then
            MsgBox("Você não tem permissão para essa operação neste local", MsgBoxStyle.Exclamation, Text)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim dtinicio, dtfim, cpo, pmt, vpesq As String
        dtinicio = mskvencimentoinicial.Text
        dtfim = mskvencimentofinal.Text



        cpo = ""
        pmt = ""
        vpesq = ""

        If cmbCampo.Text <> "" And TxtBusca.Text <> "" And cmbParam.Text <> "" Then
            cpo = apelidoCampoConta(1, cmbCampo.Text)

            pmt = cmbParam.Text
            vpesq = TxtBusca.Text.Replace("'", " ")

            If tipo = "System.String" Or tipo = "System.Char" Then
                If pmt = "Contenha" Then
                    pmt = "Like "
                    vpesq = "'%" & vpesq & "%'"
                End If

                If pmt = "=" Then
                    vpesq = "'" & vpesq & "'"
                End If

                If pmt = "Começa com" Then
                    pmt = "Like "
                    vpesq = "'" & vpesq & "%'"
                End If


                If pmt = "Termina em" Then
                    pmt = "Like "
                    vpesq = "'%" & vpesq & "'"
                End If

            Else
                If IsNumeric(vpesq) = False And tipo <> "System.DateTime" Then
                    vpesq = "0"
                End If
            End If

            ' The cursor is restored here because Exit Sub skips the reset at the end.
            If tipo = "System.DateTime" And (vpesq.Length < 10 OrElse Not IsDate(vpesq)) Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            If pmt = "Começa com" Or pmt = "Termina em" Or pmt = "Contenha" Then
                pmt = " = "
            End If
        End If

        ' Status is passed as its first letter, e.g. "R" for RECEBIDOS. The date column is
        ' vencimento when the first cboReferencia entry is chosen, otherwise datapgamento.
        imprimecontasareceber(dtinicio, dtfim, 1, 999999, 1, 999999, Mid(cboStatus.Text, 1, 1), Me, IIf(cboReferencia.SelectedIndex = 0, "vencimento", "datapgamento"),
                             cpo, pmt, vpesq,
                             cboOrdem.Text, chkOrdem.Checked, cboReferencia.Text)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sets both ends of the range to today, then filters.
    ''' </summary>
    Private Sub btnHoje_Click(sender As Object, e As EventArgs) Handles btnHoje.Click
        mskvencimentoinicial.Text = Date.Today
        mskvencimentofinal.Text = Date.Today
        cmdFiltrar_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Only the end date moves; the start date stays where it was. The following buttons work the
    ''' same way with longer spans.
    ''' </summary>
    Private Sub btn1Semana_Click(sender As Object, e As EventArgs) Handles btn1Semana.Click
        mskvencimentofinal.Text = Date.Today.AddDays(7)
        cmdFiltrar_Click(sender, e)
    End Sub

    Private Sub btn15Dias_Click(sender As Object, e As EventArgs) Handles btn15Dias.Click
        mskvencimentofinal.Text = Date.Today.AddDays(15)
        cmdFiltrar_Click(sender, e)
    End Sub

    Private Sub btn30Dias_Click(sender As Object, e As EventArgs) Handles btn30Dias.Click
        mskvencimentofinal.Text = Date.Today.AddDays(30)
        cmdFiltrar_Click(sender, e)
    End Sub

    Private Sub btn90Dias_Click(sender As Object, e As EventArgs) Handles btn90Dias.Click
        mskvencimentofinal.Text = Date.Today.AddDays(90)
        cmdFiltrar_Click(sender, e)
    End Sub

    Private Sub btn180Dias_Click(sender As Object, e As EventArgs) Handles btn180Dias.Click
        mskvencimentofinal.Text = Date.Today.AddDays(180)
        cmdFiltrar_Click(sender, e)
    End Sub

    Private Sub btn1Ano_Click(sender As Object, e As EventArgs) Handles btn1Ano.Click
        mskvencimentofinal.Text = Date.Today.AddDays(365)
        cmdFiltrar_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Any change to either date re-runs the filter. A shortcut button therefore queries once for
    ''' each date it actually changes, and again through its own call.
    ''' </summary>
    Private Sub mskvencimentoinicial_ValueChanged(sender As Object, e As EventArgs) Handles mskvencimentoinicial.ValueChanged
        cmdFiltrar_Click(sender, e)
    End Sub

    Private Sub mskvencimentofinal_ValueChanged(sender As Object, e As EventArgs) Handles mskvencimentofinal.ValueChanged
        cmdFiltrar_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Opens the receivable form for a new record, using "999999" as its tag and code, owned by
    ''' this form. The list is reloaded afterwards even when access was refused.
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        If PodeAcessar("frmContasAReceber", True) = True Then
            frmcontasareceber.Owner = Me
            frmcontasareceber.Tag = "999999"
            frmcontasareceber.vNovoRegistro = True
            frmcontasareceber.txtCodigo.Text = "999999"
            frmcontasareceber.chkAgrupamento.Checked = False
            frmcontasareceber.ShowDialog()
        Else
            MsgBox("Desculpe, Você não tem acesso a essa opção", MsgBoxStyle.Exclamation, Text)
        End If

        cmdFiltrar_Click(sender, e)
    End Sub

End Class

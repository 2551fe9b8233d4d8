Partial Public Class frmConsultaContasAReceber
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter outside the grid is swallowed and sent on as a Tab keystroke, so it moves focus to the
    ''' next control. Inside the grid it opens the selected account, but only when lblCodigo holds a
    ''' number.
    ''' </summary>
    Private Sub frmConsultaContasAReceber_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        If e.KeyChar = Convert.ToChar(Keys.Return) Then
            If Not Dgv1.ContainsFocus Then
                e.Handled = True
                SendKeys.Send("{TAB}")
            Else
                If IsNumeric(lblCodigo.Text) Then
                    btnOk_Click(sender, e)
                End If
            End If
        End If

    End Sub

    Private Sub frmConsultaContasAReceber_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ConfigForm(Me)

        Me.BackColor = vcorFundoFormPesq
        GroupBox2.BackColor = vcorFundoFormPesq
        GroupBox1.BackColor = vcorFundoFormPesq

        ' The SMS button follows vSMS. The shared vEnviarSMS and vCelularCliente start empty on
        ' each load.
        btnSMS.Visible = vSMS
        vEnviarSMS = False
        vCelularCliente = ""

        ' Both combos get their first entry before the first filter runs. Setting cboReferencia
        ' also raises its handler, which sets Label1 to the due-date caption.
        cboReferencia.SelectedIndex = 0
        cboOrdem.SelectedIndex = 0
        cmdFiltrar_Click(sender, e)

        pBar.Visible = False
        Me.Refresh()

        ' recalcula runs after the filter above, so the rows Load shows were read before
        ' atualizaContas. The recalculated values appear on the next filter, such as the one the
        ' Activated handler runs.
        recalcula()

    End Sub


    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        If IsNumeric(lblCodigo.Text) Then
            If PodeAcessar("frmContasAReceber", True) Then
                frmContasAReceber.Owner = Me
                frmContasAReceber.Tag = lblCodigo.Text
                frmContasAReceber.txtCodigo.Text = lblCodigo.Text
                ' ShowDialog is modal, so the code below runs only after the dialog closes.
                frmContasAReceber.ShowDialog()
            Else
                MsgBox("Desculpe, Você não tem acesso a essa opção", MsgBoxStyle.Exclamation, Text)
            End If
            ' The grid is filtered again after the dialog closes and also after access is refused.
            cmdFiltrar_Click(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Builds the same WHERE and ORDER BY twice. The first query only counts rows into
    ''' totRegistros. The second becomes the adapter kept in daGrid, which btnNext and btnPrev reuse
    ''' to page through the same result.
    ''' </summary>
    Private Sub CarregaDados(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String, ByVal Campo1 As String, ByVal Parametro1 As String, ByVal Valor1 As String, ByVal tipo1 As String,
                             ByVal pVenctoInicial As String, ByVal pVenctoFinal As String, ByVal pCampoOrdem As String, ByVal pOrdem As Boolean)

        ' The page size goes back to 16 on every call, whatever it was before.
        tamPagina = 16
        Dim strSql As New System.Text.StringBuilder

        If tipo = "System.DateTime" Then Valor = modMileRo.FormatoDataSql(Valor)

        ' A string value not used with Like is wrapped in quotes. The Replace then collapses
        ' doubled quotes, so an already quoted 'abc' ends as 'abc' and not ''abc''. A Like value
        ' is appended exactly as given, so any quotes and wildcards must already be in it.
        If tipo = "System.String" And Parametro.Trim <> "Like" Then
            Valor = "'" & Valor & "'"
            Valor = Replace(Valor, "''", "'")
        End If

        strSql.Append(" SELECT count(tbcontacorrente.idcc) ")
        strSql.Append(" FROM   (cat.tbcontacorrente tbcontacorrente")
        strSql.Append("        LEFT OUTER JOIN cat.tbclientes tbclientes ON tbcontacorrente.idpessoa=tbclientes.codcliente) ")
        strSql.Append("        LEFT OUTER JOIN cat.tbcodcontabil tbcodcontabil ON tbcontacorrente.codcontabil=tbcodcontabil.codcontabil ")
        strSql.Append(" WHERE " & Campo & " ")
        strSql.Append(Parametro & " ")
        strSql.Append(Valor)

        ' An empty Campo1 means a single condition. Valor1 is appended unchanged, with no quoting
        ' or date conversion.
        If Campo1 <> "" Then
            strSql.Append(" AND " & Campo1 & " ")
            strSql.Append(Parametro1 & " ")
            strSql.Append(Valor1)
        End If

        ' The due-date range is added only when a start date is given and neither condition is on
        ' the field named exactly "vencimento". Every branch limits rows to tipo 'R', so only
        ' receivables are counted or listed.
        If pVenctoInicial <> "" Then
            If Campo <> "vencimento" And Campo1 <> "vencimento" Then
                strSql.Append(" AND tbcontacorrente.tipo = 'R' AND (tbcontacorrente.vencimento >= " & modMileRo.FormatoDataSql(pVenctoInicial) & " AND tbcontacorrente.vencimento <= " & modMileRo.FormatoDataSql(pVenctoFinal) & ") ")
            Else
                strSql.Append(" AND tbcontacorrente.tipo = 'R' ")
            End If
        Else
            strSql.Append(" AND tbcontacorrente.tipo = 'R'")
        End If

        ' "Cliente", in any case, is mapped to the nomerazao column. pOrdem True sorts descending.
        If pCampoOrdem <> "" Then
            If pCampoOrdem.ToUpper = "CLIENTE" Then pCampoOrdem = "nomerazao"
            strSql.Append(" ORDER BY " & pCampoOrdem)
            If pOrdem = True Then strSql.Append(" DESC ")
        End If

        Dim query As String = strSql.ToString
        Dim dados As New clsDados
        conn = dados.AbrirBancoMy
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        With cmd

            .CommandText = query
            .CommandType = CommandType.Text
            .Connection = conn

            ' This count is what btnNext compares with pagAtual to detect that it has passed the
            ' last page.
            totRegistros = .ExecuteScalar

        End With

        strSql.Clear()

        strSql.Append(" SELECT tbcontacorrente.idcc, tbcontacorrente.vencimento, tbcontacorrente.numerodoc, tbcontacorrente.historico, tbcontacorrente.tipodoc, tbcontacorrente.datadoc, tbcontacorrente.parcela, tbcontacorrente.valor,")
        strSql.Append("        tbclientes.nomerazao, tbclientes.cpf, tbclientes.cnpj, tbcodcontabil.descricao, tbcontacorrente.referencia, tbcontacorrente.multa, tbcontacorrente.juros, ")
        strSql.Append("        tbcontacorrente.atualizacao, tbcontacorrente.desconto, tbcontacorrente.valorpago, tbcontacorrente.datapgamento, tbclientes.telefonecelular, tbclientes.emailgeral, tbclientes.codcliente ")
        strSql.Append(" FROM   (cat.tbcontacorrente tbcontacorrente")
        strSql.Append("        LEFT OUTER JOIN cat.tbclientes tbclientes ON tbcontacorrente.idpessoa=tbclientes.codcliente) ")
        strSql.Append("        LEFT OUTER JOIN cat.tbcodcontabil tbcodcontabil ON tbcontacorrente.codcontabil=tbcodcontabil.codcontabil")
        strSql.Append(" WHERE " & Campo & " ")
        strSql.Append(Parametro & " ")
        strSql.Append(Valor)

        If Campo1 <> "" Then
            strSql.Append(" AND " & Campo1 & " ")
            strSql.Append(Parametro1 & " ")
            strSql.Append(Valor1)
        End If

        If pVenctoInicial <> "" Then
            If Campo <> "vencimento" And Campo1 <> "vencimento" Then
                strSql.Append(" AND tbcontacorrente.tipo = 'R' AND (tbcontacorrente.vencimento >= " & modMileRo.FormatoDataSql(pVenctoInicial) & " AND tbcontacorrente.vencimento <= " & modMileRo.FormatoDataSql(pVenctoFinal) & ") ")
            Else
                strSql.Append(" AND tbcontacorrente.tipo = 'R' ")
            End If
        Else
            strSql.Append(" AND tbcontacorrente.tipo = 'R'")
        End If

        If pCampoOrdem <> "" Then
            If pCampoOrdem.ToUpper = "CLIENTE" Then pCampoOrdem = "nomerazao"
            strSql.Append(" ORDER BY " & pCampoOrdem)
            If pOrdem = True Then strSql.Append(" DESC ")
        End If

        Dim queryGrid As String = strSql.ToString


        ' The adapter uses the shared conn opened above for the count, and keeps the full query
        ' text for later page loads.
        daGrid = New MySql.Data.MySqlClient.MySqlDataAdapter(queryGrid, conn)
        dsGrid = New DataSet
        ' Loads from the current pagAtual offset, not from 0, then advances it. For example,
        ' pagAtual 0 loads rows 0 to 15 and leaves pagAtual at 16.
        dsGrid = obtemDadosPagina(daGrid, pagAtual, tamPagina)
        pagAtual = pagAtual + tamPagina
        ' The grid is emptied before mostragridcontas adds the page, so rows from an earlier page
        ' do not remain.
        Dgv1.Rows.Clear()
        mostragridcontas(dsGrid)

    End Sub

    ''' <summary>
    ''' Fill with a start and a count still runs the whole query; it keeps up to size rows from
    ''' position idx in a table named "Consulta". Any exception is swallowed and the DataSet is
    ''' returned with no table.
    ''' </summary>
    Private Function obtemDadosPagina(ByVal da As MySql.Data.MySqlClient.MySqlDataAdapter, ByVal idx As Integer, ByVal size As Integer) As DataSet

        Dim ds As New DataSet

        Try

            da.Fill(ds, idx, size, "Consulta")

        Catch ex As Exception

        End Try

        Return ds

    End Function

    ''' <summary>
    ''' Sets up Dgv1 according to the form's Tag. Columns are addressed by position, so each case
    ''' relies on the column order of its own query. The three client cases hide every column except
    ''' 0, 2, 3, 6, 7, 39 and 40.
    ''' </summary>
    Private Sub PersonalizaGrid()
        Dim intcont As Integer

        Select Case UCase(Me.Tag)

            Case "TBCLIENTES"
                For intcont = 0 To Dgv1.Columns.Count - 1
                    If intcont <> 0 And intcont <> 2 And intcont <> 3 And intcont <> 6 And intcont <> 7 And intcont <> 39 And intcont <> 40 Then
                        Dgv1.Columns(intcont).Visible = False
                    End If
                Next
                Dgv1.Columns(0).Width = 50
                Dgv1.Columns(6).Width = 200
                Dgv1.Columns(7).Width = 100
                Dgv1.Columns(39).Width = 100 'site
                Dgv1.Columns(40).Width = 100 'e-mail
                Dgv1.Columns(0).HeaderText = "Código"
                Dgv1.Columns(6).HeaderText = "Nome/Razão"
                Dgv1.Columns(2).HeaderText = "CNPJ"
                Dgv1.Columns(3).HeaderText = "CPF"
                Dgv1.Columns(39).HeaderText = "Site"
                Dgv1.Columns(40).HeaderText = "E-mail"


            Case "TBSUBGRUPOPRODUTO"
                Dgv1.Columns(0).Width = 60
                Dgv1.Columns(1).Width = 250
                Dgv1.Columns(2).Width = 250

            Case "TBMARCAMODELO"
                Dgv1.Columns(0).Width = 60
                Dgv1.Columns(1).Width = 250
                Dgv1.Columns(2).Width = 250

            Case "TBORCAMENTOS"
                Dgv1.Columns(0).Width = 50
                Dgv1.Columns(1).Width = 200
                Dgv1.Columns(2).Width = 100
                Dgv1.Columns(3).Width = 200
                Dgv1.Columns(4).Width = 200
                Dgv1.Columns(5).Width = 150
                Dgv1.Columns(6).Width = 100
                Dgv1.Columns(7).Width = 200
                Dgv1.Columns(8).Width = 100

                Dgv1.Columns(0).HeaderText = "Código"
                Dgv1.Columns(1).HeaderText = "Cliente"
                Dgv1.Columns(2).HeaderText = "CPF"
                Dgv1.Columns(3).HeaderText = "CNPJ"
                Dgv1.Columns(4).HeaderText = "Vendedor"
                Dgv1.Columns(5).HeaderText = "Cond.Pgto."
                Dgv1.Columns(6).HeaderText = "Vl. Total"
                Dgv1.Columns(7).HeaderText = "Operação"
                Dgv1.Columns(8).HeaderText = "Data"


            Case "TBCLIENTEORCA"
                For intcont = 0 To Dgv1.Columns.Count - 1
                    If intcont <> 0 And intcont <> 2 And intcont <> 3 And intcont <> 6 And intcont <> 7 And intcont <> 39 And intcont <> 40 Then
                        Dgv1.Columns(intcont).Visible = False
                    End If
                Next
                Dgv1.Columns(0).Width = 50
                Dgv1.Columns(6).Width = 200
                Dgv1.Columns(7).Width = 100
                Dgv1.Columns(39).Width = 100 'site
                Dgv1.Columns(40).Width = 100 'e-mail
                Dgv1.Columns(0).HeaderText = "Código"
                Dgv1.Columns(6).HeaderText = "Nome/Razão"
                Dgv1.Columns(2).HeaderText = "CNPJ"
                Dgv1.Columns(3).HeaderText = "CPF"
                Dgv1.Columns(39).HeaderText = "Site"
                Dgv1.Columns(40).HeaderText = "E-mail"

            Case "TBOSPESQCLIENTE"
                For intcont = 0 To Dgv1.Columns.Count - 1
                    If intcont <> 0 And intcont <> 2 And intcont <> 3 And intcont <> 6 And intcont <> 7 And intcont <> 39 And intcont <> 40 Then
                        Dgv1.Columns(intcont).Visible = False
                    End If
                Next
                Dgv1.Columns(0).Width = 50
                Dgv1.Columns(6).Width = 200
                Dgv1.Columns(7).Width = 100
                Dgv1.Columns(39).Width = 100 'site
                Dgv1.Columns(40).Width = 100 'e-mail
                Dgv1.Columns(0).HeaderText = "Código"
                Dgv1.Columns(6).HeaderText = "Nome/Razão"
                Dgv1.Columns(2).HeaderText = "CNPJ"
                Dgv1.Columns(3).HeaderText = "CPF"
                Dgv1.Columns(39).HeaderText = "Site"
                Dgv1.Columns(40).HeaderText = "E-mail"

            ' TBTEXTOS leaves the grid exactly as it is.
            Case "TBTEXTOS"

            ' Each header becomes the column name with its first letter upper-cased, followed by
            ' up to 30 more characters. For example, "nomerazao" becomes "Nomerazao" with width
            ' 200, and "cpf" becomes "Cpf", then "CPF". Width rules are matched on name prefixes.
            Case Else
                For intcont = 0 To Dgv1.ColumnCount - 1
                    Dgv1.Columns(intcont).HeaderText = Mid(Dgv1.Columns(intcont).Name.ToUpper, 1, 1) & Mid(Dgv1.Columns(intcont).Name, 2, 30).Trim()
                    If Mid(Dgv1.Columns(intcont).Name.ToUpper, 1, 4) = "NOME" Then Dgv1.Columns(intcont).Width = 200
                    If Mid(Dgv1.Columns(intcont).Name.ToUpper, 1, 3) = "CPF" Then
                        Dgv1.Columns(intcont).Width = 50
                        Dgv1.Columns(intcont).HeaderText = Dgv1.Columns(intcont).HeaderText.ToUpper
                    End If
                    If Mid(Dgv1.Columns(intcont).Name.ToUpper, 1, 4) = "CNPJ" Then
                        Dgv1.Columns(intcont).Width = 60
                        Dgv1.Columns(intcont).HeaderText = Dgv1.Columns(intcont).HeaderText.ToUpper
                    End If
                    If Mid(Dgv1.Columns(intcont).Name.ToUpper, 1, 8) = "ENDERECO" Then Dgv1.Columns(intcont).Width = 200
                    If Mid(Dgv1.Columns(intcont).Name.ToUpper, 1, 3) = "COD" Then Dgv1.Columns(intcont).Width = 40

                    If Mid(Dgv1.Columns(intcont).Name.ToUpper, 1, 9) = "DESCRICAO" Then Dgv1.Columns(intcont).Width = 200
                    If Mid(Dgv1.Columns(intcont).Name.ToUpper, 1, 4) = "DATA" Then Dgv1.Columns(intcont).Width = 60
                Next
        End Select

        Dgv1.Refresh()

    End Sub

    Private Sub cboStatus_GotFocus(sender As Object, e As EventArgs) Handles cboStatus.GotFocus
        cboStatus.BackColor = vCorDestaqueCampo
        ' With nothing selected, focusing the combo selects the first entry. That raises
        ' SelectedIndexChanged and so runs a filter.
        If cboStatus.SelectedIndex < 0 Then cboStatus.SelectedIndex = 0
    End Sub

    Private Sub cboStatus_LostFocus(sender As Object, e As EventArgs) Handles cboStatus.LostFocus
        cboStatus.BackColor = vCorPadraoCampo
    End Sub


    ''' <summary>
    ''' The filter runs first. Only then does index 1 reset cboReferencia to 0, whose handler puts
    ''' back the due-date caption.
    ''' </summary>
    Private Sub cboStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboStatus.SelectedIndexChanged
        Call cmdFiltrar_Click(sender, e)
        If cboStatus.SelectedIndex = 1 Then 'Qd contas pagas
            cboReferencia.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' The field takes the highlight color while focused and returns to the default color when
    ''' focus leaves.
    ''' </summary>
    Private Sub cmbCampo_GotFocus(sender As Object, e As EventArgs) Handles cmbCampo.GotFocus
        cmbCampo.BackColor = vCorDestaqueCampo
    End Sub

    Private Sub cmbCampo_LostFocus(sender As Object, e As EventArgs) Handles cmbCampo.LostFocus
        cmbCampo.BackColor = vCorPadraoCampo
    End Sub
End Class

' Fills a receivable entry form, either from an existing record found by its code or, in grouping
' mode, as a new entry built from rows ticked in frmConsultaContasAReceber.Dgv1.
' txtCodigo_LostFocus is the central loader: it fetches the record through clnContacorrente and
' copies its fields into the controls, or clears the form for a new entry. cmdAdd_Click reuses
' that loader by raising vNovoRegistro around the call. The Load handler fills the combos, loads
' any code passed in Tag, and only then tries grouping, which first prepares a blank entry and
' then fills in totals and defaults.
Imports System.Math

Partial Public Class frmContasAReceber
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When True, txtCodigo_LostFocus takes its clearing branch even if a record matches the code.
    ''' cmdAdd_Click raises it only for the length of its call, and Load resets it after the Tag
    ''' lookup.
    ''' </summary>
    Friend vNovoRegistro As Boolean = False

    ''' <summary>
    ''' The combos are filled before the Tag lookup, so that the loader can select entries in them
    ''' by text, index or description.
    ''' </summary>
    Private Sub frmContasAReceber_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ConfigForm(Me)

        'cboCodContabil - gera combo Cod Contabil
        EncheComboCondicao(cboCodContabil, "tbcodcontabil", "descricao", 0, 1, "tipo", "=", "'C'")

        'cboidbanco - gera combo bancos codigo
        EncheComboDesc(cboidbanco, "tbbancos", "descricao", "codbanco", "descricao")

        'cboNumBanco
        EncheCombo(cboNumBanco, "tbbancos", "numbanco", 0, 1)

        'cboespecie
        EncheCombo(cboespecie, "tbformaefetivapg", "descricao", 0, 1)

        'Codigo gerado do form anterior
        If IsNumeric(Tag) Then
            ' A numeric Tag is a code handed over by the calling form. The LostFocus handler is
            ' called directly so the record loads at once, without waiting for focus to leave the
            ' box.
            txtCodigo.Text = Tag
            txtCodigo.Focus()
            txtCodigo_LostFocus(sender, e)
        End If
        vNovoRegistro = False

        btnPromissoria.Visible = True
        btnPromissoria.Enabled = True

        'Vê se a checkbox de agrupamento estiver marcada
        If chkAgrupamento.Checked = True And Not (IsNumeric(txtCodigo.Text)) Then
            cmdAdd_Click(sender, e)
            carregaDadosAgrupamento()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Builds one new entry from the ticked grid rows. A row is skipped and unticked when some
    ''' record's idccunica equals that row's idcc. Each remaining row adds valor + juros + multa −
    ''' desconto to the total. Non-numeric cells count as 0.
    ''' </summary>
    Private Sub carregaDadosAgrupamento()

        Dim vsoma As Decimal = 0
        Dim vcont As Integer = 0
        Dim vvalor, vjuros, vmulta, vdesconto As Decimal

        Dim vcliente As String = ""
        ' Becomes True as soon as a counted row's idcliente differs from the first counted row's.
        Dim vmainclient As Boolean = False

        Dim vcontabil As String = ""
        ' Becomes True when any counted row has a valorpago above 0.
        Dim vamainctacont As Boolean = False

        'Passa por toda a tabela do formul consultacontas
        For i = 0 To frmConsultaContasAReceber.Dgv1.RowCount - 1

            'Verificando os dados das Linhas
            If frmConsultaContasAReceber.Dgv1.Rows(i).Cells("selecao").Value = True Then
                Dim vidccexiste As Boolean = True
                Dim objcontacorrente As New clnContacorrente
                objcontacorrente.Buscar("idccunica", frmConsultaContasAReceber.Dgv1.Rows(i).Cells("idcc").Value, "R")
                If objcontacorrente.NumRegistros > 0 Then
                    vidccexiste = False
                End If
                If vidccexiste = True Then
                    ' The first counted row fixes the client and the ledger code. Later rows are
                    ' only compared against these values.
                    If vcliente = "" Then
                        vcliente = frmConsultaContasAReceber.Dgv1.Rows(i).Cells("idcliente").Value
                    End If

                    If vcontabil = "" Then
                        vcontabil = frmConsultaContasAReceber.Dgv1.Rows(i).Cells("codcontabil").Value
                    End If

                    vcont = vcont + 1

                    ' The four amounts are reset for each row, so a non-numeric cell adds 0
                    ' instead of the previous row's value.
                    vvalor = 0
                    vmulta = 0
                    vjuros = 0
                    vdesconto = 0

                    If IsNumeric(frmConsultaContasAReceber.Dgv1.Rows(i).Cells("valor").Value) Then
                        vvalor = frmConsultaContasAReceber.Dgv1.Rows(i).Cells("valor").Value
                    End If

                    If IsNumeric(frmConsultaContasAReceber.Dgv1.Rows(i).Cells("juros").Value) Then
                        vjuros = frmConsultaContasAReceber.Dgv1.Rows(i).Cells("juros").Value
                    End If

                    If IsNumeric(frmConsultaContasAReceber.Dgv1.Rows(i).Cells("multa").Value) Then
                        vmulta = frmConsultaContasAReceber.Dgv1.Rows(i).Cells("multa").Value
                    End If

                    If IsNumeric(frmConsultaContasAReceber.Dgv1.Rows(i).Cells("desconto").Value) Then
                        vdesconto = frmConsultaContasAReceber.Dgv1.Rows(i).Cells("desconto").Value
                    End If

                    ' Example: rows of 100 + 2 + 3 − 5 and 50 + 0 + 0 − 0 give vsoma 150 and vcont
                    ' 2.
                    vsoma = vsoma + ((vvalor + vjuros + vmulta) - vdesconto)

                    If frmConsultaContasAReceber.Dgv1.Rows(i).Cells("idcliente").Value <> vcliente Then
                        vmainclient = True
                    End If

                    If frmConsultaContasAReceber.Dgv1.Rows(i).Cells("valorpago").Value > 0 Then
                        vamainctacont = True
                    End If

                Else

                    frmConsultaContasAReceber.Dgv1.Rows(i).Cells("selecao").Value = False

                End If
            End If
        Next

        'Verifica se têm contas pagas no processo
        If vamainctacont = True Then
            MsgBox("Selecione apenas contas em Aberto (não pagas)!", MsgBoxStyle.Exclamation, Me.Text)
            chkAgrupamento.Checked = False
            cmdCancelar_Click(Nothing, Nothing)
            Me.Close()
        Else
            'Verifica se foram selecionadas mais de uma parcela
            If vcont < 2 Then
                MsgBox("Selecione pelo menos 2 contas!", MsgBoxStyle.Exclamation, Me.Text)
                chkAgrupamento.Checked = False
                cmdCancelar_Click(Nothing, Nothing)
                Me.Close()
            Else
                'Coloca o valor na Box Valor
                mskvalor.Text = FormatNumber(vsoma, 2)
                'Coloca o texto Ref no Historico
                txthistorico.Text = "REF. AGRUPAMENTO DE " + vcont.ToString + " CONTAS "

                'Verifica se teve mais de um cliente
                If vmainclient Then
                    ' If the user answers Yes, the total and history stay on the form, but the
                    ' client, document type, parcel, reference, due date and ledger code are left
                    ' unfilled, because they are set only in the Else branch.
                    If MsgBox("Atenção!! Foram selecionados mais de 1 cliente!" & vbCr &
                              "Isso implicará no agrupamento de contas de clientes diferentes para um único cliente!" & vbCr &
                              "Deseja continuar mesmo assim?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text) <> MsgBoxResult.Yes Then
                        chkAgrupamento.Checked = False
                        cmdCancelar_Click(Nothing, Nothing)
                        Me.Close()
                    End If
                Else

                    'Coloca os valores default nos campos
                    '(Coloca o cliente)
                    txtcodcliente.Text = vcliente
                    ' Calling the LostFocus handler directly loads the client's details for the
                    ' code just written.
                    txtcodcliente_LostFocus(Nothing, Nothing)

                    '(Coloca o Tipo do Doc, Forma de Cobrança, Parcela, Referencia, Vencimento)
                    cbotipodoc.SelectedIndex = 0
                    cboformacobranca.SelectedIndex = 0
                    mskparcela.Text = "1"
                    ' The reference is the two-digit month followed by the four-digit year, so
                    ' month 7 gives "07" and then the year.
                    mskreferencia.Text = Month(Date.Today).ToString("00") & Year(Date.Today)
                    mskvencimento.Text = Date.Today.ToShortDateString

                    'Verifica se todos possuem a mesma Conta Contábil
                    If vcontabil <> "" Then
                        Dim objcontabil As New clnCodcontabil
                        objcontabil.Buscar("descricao", vcontabil)
                        If objcontabil.NumRegistros = 1 Then
                            cboCodContabil.Text = objcontabil.descricao
                            lblCodContabil.Text = objcontabil.codcontabil
                        End If
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub txtCodigo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus

    End Sub

    ''' <summary>
    ''' Escape closes the form, and mouse, navigation, Back and Space keys are ignored. Any other
    ''' non-digit key has its character removed from the text. For example, Keys.A (65) gives
    ''' Chr(65) "A", which is removed in either case because CompareMethod.Text is used. The caret
    ''' is then moved to the end.
    ''' </summary>
    Private Sub txtCodigo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyUp

        Select Case e.KeyCode
            Case Keys.Escape
                Close()
            Case Keys.LButton, Keys.RButton, Keys.MButton, Keys.Back, Keys.ShiftKey, Keys.Space, Keys.Left, Keys.Right, Keys.Up, Keys.Down
                Return
        End Select

        If ((e.KeyValue < Keys.D0) Or (e.KeyValue > Keys.D9)) And ((e.KeyValue < Keys.NumPad0) Or (e.KeyValue > Keys.NumPad9)) And (e.KeyValue <> Keys.Back) Then
            txtCodigo.Text = Replace(txtCodigo.Text, Chr(e.KeyValue), "", 1, -1, CompareMethod.Text)
            txtCodigo.SelectionStart = Len(txtCodigo.Text)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' The "&lt;AUT&gt;" placeholder is turned into the numeric code 9999998, so the lookup runs
    ''' for it too. Blank or non-numeric text leaves the form untouched.
    ''' </summary>
    Private Sub txtCodigo_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodigo.LostFocus

        txtCodigo.BackColor = vCorPadraoCampo
        If txtCodigo.Text = "<AUT>" Then
            txtCodigo.Text = "9999998"
        End If

        'erro na consulta dos formularios
        If txtCodigo.Text.Trim = Nothing Then
            Exit Sub
        End If

        If (Not IsNumeric(txtCodigo.Text)) Then
            Exit Sub
        End If

        ' The code box is disabled before the lookup, so it stays locked whether a record is
        ' loaded or the form is cleared.
        txtCodigo.Enabled = False


        Dim cont As New clnContacorrente

        cont.Buscar("idcc", txtCodigo.Text, "R")

        ' A match is ignored while vNovoRegistro is True, which is how cmdAdd_Click always reaches
        ' the clearing branch.
        If cont.NumRegistros > 0 And Not vNovoRegistro Then

            lblidos.Text = cont.idos
            lblidorcamento.Text = cont.idorcamento
            mskvalor.Text = FormatNumber(cont.valor, 2)
            cbotipodoc.SelectedIndex = cont.tipodoc
            txtnumerodoc.Text = cont.numerodoc
            txtnumerodoc.Text = txtnumerodoc.Text.Trim
            mskdatadoc.Text = cont.datadoc
            txthistorico.Text = cont.historico
            txthistorico.Text = txthistorico.Text.Trim
            mskvencimento.Text = cont.vencimento
            mskdescontoperc.Text = FormatNumber(cont.descontoperc, 2)
            mskmultaperc.Text = FormatNumber(cont.multaperc, 2)
            mskjuros.Text = FormatNumber(cont.juros, 2)
            mskEncargos.Text = FormatNumber(cont.encargos, 2)
            mskencargosperc.Text = FormatNumber(cont.encargosperc, 2)
            mskEncargos.Text = FormatNumber(cont.encargos, 2)
            mskencargosperc.Text = FormatNumber(cont.encargosperc, 2)
            mskmulta.Text = FormatNumber(cont.multa, 2)
            mskvalorpago.Text = FormatNumber(cont.valorpago, 2)
            ' A payment date whose year is 1 is treated as unset, and today's date is shown
            ' instead.
            mskdatapgamento.Text = If(Year(cont.datapgamento) > 1, cont.datapgamento, Date.Today)
            mskreferencia.Text = cont.referencia
            txtnossonumero.Text = cont.nossonumero
            txtnossonumero.Text = txtnossonumero.Text.Trim
            cboNumBanco.Text = cont.banco
            cboNumBanco.Text = cboNumBanco.Text.Trim

            cboformacobranca.SelectedIndex = cont.formacobranca
            mskparcela.Text = cont.parcela
            mskdesconto.Text = FormatNumber(cont.desconto, 2)
            cbotipobaixa.SelectedIndex = cont.tipobaixa
            cboformapagamento.SelectedIndex = cont.formapagamento
            mskjurosperc.Text = FormatNumber(cont.jurosperc, 2)
            txtnumcheque.Text = cont.numcheque
            txtnumcheque.Text = txtnumcheque.Text.Trim
            ' "XXX" in the id labels marks a stored id that BuscaDescricao could not find in its
            ' table.
            If BuscaDescricao(cboidbanco, "tbbancos", "codbanco", cont.codbanco, "descricao") = True Then
                lblidbanco.Text = cont.codbanco
            Else
                lblidbanco.Text = "XXX"
            End If
            If BuscaDescricao(cboespecie, "tbformaefetivapg", "idformaefetivapg", cont.idformaefetivapg, "descricao") = True Then
                lblIdformaefetivapg.Text = cont.idformaefetivapg
            Else
                cboespecie.Text = ""
                lblIdformaefetivapg.Text = "XXX"
            End If
            txtcodcliente.Text = cont.idpessoa

            'Buscar o idcliente e colocar na caixinha
            buscadadoscliente()

            lblCodContabil.Text = ""

            Dim contacont As New clnCodcontabil
            contacont.Buscar("codcontabil", cont.codcontabil)
            ' The label keeps the stored ledger code even when no matching description exists. The
            ' combo text changes only when exactly one record matches.
            lblCodContabil.Text = cont.codcontabil
            If contacont.NumRegistros = 1 Then
                cboCodContabil.Text = contacont.descricao
                lblCodContabil.Text = cont.codcontabil
            End If

            lblMontante.Text = FormatNumber(cont.montante, 2)

            ' An unpaid record (valorpago 0) allows payment and uses the compact 368 height with
            ' the payment group hidden. A paid record shows that group at height 473.
            If cont.valorpago = 0 Then
                cmdPgto.Enabled = True
                GroupBox3.Visible = False
                Me.Height = 368
                cmdAlterar.Text = "&Confirmar"
            Else
                cmdPgto.Enabled = False
                GroupBox3.Visible = True
                Me.Height = 473
                cmdAlterar.Text = "&Alterar"
            End If

            ' Any nonzero somar ticks the box, and 0 clears it.
            If cont.somar = 0 Then
                chksomar.Checked = False
            Else
                chksomar.Checked = True
            End If

            lblidaviso.Text = cont.idaviso
            lblidccunica.Text = cont.idccunica

            'habilita os outros grupos(pagamento, baixa) para inserçaõ dos dados
            GroupBox3.Enabled = True

            ' The snapshots of GroupBox1 and GroupBox2 are taken only after every field and total
            ' is filled, so they hold the loaded record as it is shown on screen.
            calculaTotal(False)

            vdadosoriginais = dadosatuais(GroupBox1)
            vdadosoriginais2 = dadosatuais(GroupBox2)
            ParaAlterar(GroupBox2)

            Exit Sub
        Else
            ' Clearing puts "<AUT>" back in the code box, so the next lookup converts it to
            ' 9999998. The percentages are reset, with juros and multa taken from vJurosPadrao and
            ' vMultaPadrao.
            LimparForm(GroupBox1)
            LimparForm(GroupBox3)
            txtCodigo.Text = "<AUT>"

            cmdPgto.Enabled = False

            GroupBox3.Visible = False
            cmdAlterar.Text = "&Alterar"
            Me.Height = 368

            mskencargosperc.Text = "0,00"
            mskjurosperc.Text = FormatNumber(vJurosPadrao, 2)
            mskmultaperc.Text = FormatNumber(vMultaPadrao, 2)
            mskencargosperc.Text = "0,00"


            ParaGravar(GroupBox2)
        End If

    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click

        ' Any numeric code makes the handler run the lookup. The flag sends it to its else
        ' branch, which clears the form and prepares a new entry.
        vNovoRegistro = True
        txtCodigo.Text = "99999"
        txtCodigo_LostFocus(sender, e)
        ' The flag is lowered right after the call, so later lookups load matching records
        ' normally.
        vNovoRegistro = False
    End Sub

    '######################  Geral ######################

    Private Sub ajustaCamposValor()
        ' Runs geraValorZero over all eight encargos, juros, desconto and multa fields, both the
        ' amounts and the percentages.
        geraValorZero(mskencargosperc)
        geraValorZero(mskEncargos)
        geraValorZero(mskjurosperc)
        geraValorZero(mskdescontoperc)
        geraValorZero(mskmultaperc)
        geraValorZero(mskjuros)
        geraValorZero(mskdesconto)
        geraValorZero(mskmulta)
    End Sub

End Class

' Loads a payable entry into the form and prepares it for editing or for creating a new one. On
' load, the lookup combos are filled, and a numeric Tag opens that entry. txtCodigo_LostFocus does
' the main work: it searches the entry by code with the "P" filter, copies every field into the
' controls and resolves the related descriptions, or clears the form when nothing is found or a
' new entry is requested. cmdAdd_Click and the form's KeyPress both lead into that method, and
' they share vNovoRegistro, which must be set before the lookup and reset after it.
Imports System.Math

Partial Public Class frmContasAPagar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When True, txtCodigo_LostFocus clears the form even if the search finds a record. Load and
    ''' cmdAdd_Click set it back to False after their lookup.
    ''' </summary>
    Friend vNovoRegistro As Boolean = False

    ''' <summary>
    ''' Enter is turned into Tab, so it moves to the next field. Any other key pressed outside the
    ''' code box while the code is blank starts a new entry through cmdAdd_Click.
    ''' </summary>
    Private Sub frmContasAReceber_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True  'Esta linha é MUITO IMPORTANTE
            SendKeys.Send("{TAB}") 'Passa para o próximo controle
        Else
            If Me.ActiveControl.Name <> "txtCodigo" Then
                If txtCodigo.Text.Trim = "" Then
                    Call cmdAdd_Click(sender, e)
                    ' Leaving here skips the apostrophe check below for this keystroke.
                    Exit Sub
                End If
            End If
        End If

        ' Char 39 is the apostrophe. It is swallowed and END is sent in its place.
        If e.KeyChar = Convert.ToChar(39) Then
            e.Handled = True  'Esta linha é MUITO IMPORTANTE
            SendKeys.Send("{END}")
        End If

    End Sub

    Private Sub frmContasAReceber_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The log button is shown only when vAdmin equals "3".
        btnLog.Visible = vAdmin = "3"

        ConfigForm(Me)
        ' Only accounting codes whose tipo is 'D ' (with the trailing space) are listed.
        EncheComboCondicao(cboCodContabil, "tbcodcontabil", "descricao", 0, 1, "tipo", "=", "'D '")

        EncheComboDesc(cboidbanco, "tbbancos", "descricao", "codbanco", "descricao")
        EncheComboDesc(cbocodfornecedor, "tbfornecedores", "nomerazao", "codfornecedor", "nomerazao")
        EncheCombo(cboNumBanco, "tbbancos", "numbanco", 0, 1)
        EncheCombo(cboespecie, "tbformaefetivapg", "descricao", 0, 1)
        ' A numeric Tag opens the form on that entry, or on a new one when the caller has set
        ' vNovoRegistro. The lookup is called directly rather than waiting for a real focus change.
        If IsNumeric(Me.Tag) Then
            txtCodigo.Text = Me.Tag
            txtCodigo.Focus()
            txtCodigo_LostFocus(sender, e)
        End If
        ' Cleared on every load, so that later lookups typed by the user load existing entries
        ' normally.
        vNovoRegistro = False
    End Sub

    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus

    End Sub

    Private Sub txtCodigo_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtCodigo.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape : Me.Close()
            ' These keys pass untouched. Escape closes the form before any filtering happens.
            Case Keys.LButton, Keys.RButton, Keys.MButton, Keys.Back, Keys.ShiftKey, Keys.Space : Exit Sub
        End Select
        ' A key outside both digit ranges has its character removed from the whole text, ignoring
        ' case. For example, Chr(65) is "A", so typing "12a" leaves "12", and the caret returns to
        ' the end.
        If ((e.KeyValue < Keys.D0 Or e.KeyValue > Keys.D9) And (e.KeyValue < Keys.NumPad0 Or e.KeyValue > Keys.NumPad9)) And e.KeyValue <> Keys.Back Then
            txtCodigo.Text = Replace(txtCodigo.Text, Chr(e.KeyValue), "", 1, -1, CompareMethod.Text)
            txtCodigo.SelectionStart = Len(txtCodigo.Text)
        End If
    End Sub

    Private Sub txtCodigo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.LostFocus
        txtCodigo.BackColor = vCorPadraoCampo

        ' A blank or non-numeric code, or the "<AUT>" placeholder, stops the lookup and leaves the
        ' box enabled.
        If txtCodigo.Text.Trim = vbNullString Or Not IsNumeric(txtCodigo.Text) Or txtCodigo.Text = "<AUT>" Then
            Exit Sub
        End If
        ' Once a lookup runs, the code box is disabled in both branches, so the loaded code cannot
        ' be edited.
        txtCodigo.Enabled = False

        Dim objRegistro As New clnContacorrente
        Dim objRegistro2 As MileRo.clnCodcontabil

        objRegistro.Buscar("idcc", txtCodigo.Text, "P")
        ' When vNovoRegistro is set, the else branch runs, whatever the search returned.
        If objRegistro.NumRegistros > 0 And Not vNovoRegistro Then
            lblidos.Text = objRegistro.idos
            lblidorcamento.Text = objRegistro.idorcamento
            mskvalor.Text = objRegistro.valor
            cbotipodoc.SelectedIndex = objRegistro.tipodoc
            txtnumerodoc.Text = objRegistro.numerodoc
            txtnumerodoc.Text = txtnumerodoc.Text.Trim
            mskdatadoc.Text = objRegistro.datadoc
            txthistorico.Text = objRegistro.historico
            txthistorico.Text = txthistorico.Text.Trim
            mskvencimento.Text = objRegistro.vencimento
            mskdescontoperc.Text = objRegistro.descontoperc
            mskmultaperc.Text = objRegistro.multaperc
            mskjuros.Text = objRegistro.juros
            mskmulta.Text = objRegistro.multa
            mskvalorpago.Text = objRegistro.valorpago
            ' A payment date whose year is 1 (never set) is shown as today's date.
            mskdatapgamento.Text = If(Year(objRegistro.datapgamento) > 1, objRegistro.datapgamento, Date.Today)
            mskreferencia.Text = objRegistro.referencia
            txtnossonumero.Text = objRegistro.nossonumero
            txtnossonumero.Text = txtnossonumero.Text.Trim
            cboNumBanco.Text = objRegistro.banco
            cboNumBanco.Text = cboNumBanco.Text.Trim
            cboformacobranca.SelectedIndex = objRegistro.formacobranca
            mskparcela.Text = objRegistro.parcela
            mskdesconto.Text = objRegistro.desconto
            cbotipobaixa.SelectedIndex = objRegistro.tipobaixa
            cboformapagamento.SelectedIndex = objRegistro.formapagamento
            mskjurosperc.Text = objRegistro.jurosperc
            chksomar.Checked = objRegistro.somar
            ' When the id has no description, the combo is blanked and the label shows "XXX".
            If BuscaDescricao(cboespecie, "tbformaefetivapg", "idformaefetivapg", objRegistro.idformaefetivapg, "descricao") = True Then
                lblIdformaefetivapg.Text = objRegistro.idformaefetivapg
            Else
                cboespecie.Text = ""
                lblIdformaefetivapg.Text = "XXX"
            End If
            txtnumcheque.Text = objRegistro.numcheque
            txtnumcheque.Text = txtnumcheque.Text.Trim

            ' Processes pending window messages before the remaining lookups run.
            Application.DoEvents()

            If BuscaDescricao(cbocodfornecedor, "tbfornecedores", "codfornecedor", objRegistro.idpessoa, "nomerazao") = True Then
                lblcodfornecedor.Text = objRegistro.idpessoa
            Else
                lblcodfornecedor.Text = "XXX"
            End If

            lblCodContabil.Text = ""
            objRegistro2 = New clnCodcontabil
            objRegistro2.Buscar("codcontabil", objRegistro.codcontabil)
            ' The accounting label stays empty unless exactly one code matches.
            If objRegistro2.NumRegistros = 1 Then
                cboCodContabil.Text = objRegistro2.descricao
                lblCodContabil.Text = objRegistro.codcontabil
            End If


            If BuscaDescricao(cboidbanco, "tbbancos", "codbanco", objRegistro.codbanco, "descricao") = True Then
                lblidbanco.Text = objRegistro.codbanco
            Else
                lblidbanco.Text = "XXX"
            End If
            ' An unpaid entry (valorpago 0) enables payment, hides the payment group and sets the
            ' height to 424. A paid entry shows the group at height 517 instead.
            If objRegistro.valorpago = 0 Then
                cmdPgto.Enabled = True
                GroupBox3.Visible = False
                Height = 424
                cmdAlterar.Text = "&Confirmar"
            Else
                cmdPgto.Enabled = False
                GroupBox3.Visible = True
                Height = 517
                cmdAlterar.Text = "&Alterar"
            End If
            GroupBox3.Enabled = True
            ' The payment group is locked when a payment after 1990 exists and cxAberto returns
            ' False for its date.
            If Not IsDBNull(objRegistro.datapgamento) Then
                If objRegistro.datapgamento.Year > 1990 And objRegistro.valorpago > 0 Then
                    If cxAberto(objRegistro.datapgamento.ToString) = False Then
                        GroupBox3.Enabled = False
                    End If
                End If
            End If

            ' These snapshots are taken after every field is filled, so they hold the values as
            ' loaded.
            vdadosoriginais = dadosatuais(GroupBox1)
            vdadosoriginais2 = dadosatuais(GroupBox2)

            ParaAlterar(GroupBox2)

        Else
            ' The new-entry branch empties groups 1 and 3 and puts "<AUT>" in the code box, which
            ' later lookups ignore.
            LimparForm(GroupBox1)
            LimparForm(GroupBox3)
            txtCodigo.Text = "<AUT>"
            cmdPgto.Enabled = False
            GroupBox3.Visible = False

            cmdAlterar.Text = "&Alterar"
            Height = 424
            ParaGravar(GroupBox2)
        End If
    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        ' Entry 99999 is looked up. The flag sends it to the else branch above, which clears the
        ' form for a new entry.
        vNovoRegistro = True
        txtCodigo.Text = "99999"
        Call txtCodigo_LostFocus(sender, e)
        ' Reset right after the lookup, so that only this call is treated as new.
        vNovoRegistro = False
    End Sub

    ''' <summary>
    ''' Runs geraValorZero on the three percentage fields and the three amount fields: interest,
    ''' discount and fine.
    ''' </summary>
    Private Sub ajustaCamposValor()
        Call geraValorZero(mskjurosperc)
        Call geraValorZero(mskdescontoperc)
        Call geraValorZero(mskmultaperc)
        Call geraValorZero(mskjuros)
        Call geraValorZero(mskdesconto)
        Call geraValorZero(mskmulta)
    End Sub


End Class

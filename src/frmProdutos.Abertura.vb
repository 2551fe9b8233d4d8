' Handles load, focus and key events of the product form. On load it configures the form, logs the
' access and fills the combos, with the four tax combos depending on the vCrt value. It also hides
' the service-order option for a sales-only profile. Activation and focus re-run the stock check
' whenever a product code is filled. The key handlers reformat the cost price as it is typed and
' turn Enter into Tab. Typing outside an empty code field starts a new record, and non-digit keys
' in the code field trigger a product search.
Imports System.Data.DataTable
Imports System.Data.Odbc
Imports System.Object
Imports System.Math
Imports WebEye.Controls.WinForms.WebcamControl

Partial Public Class frmProdutos
    Inherits System.Windows.Forms.Form

    'VARIAVEIS PARA LOG OS
    Private Sub mskPrecoCusto_GotFocus(sender As Object, e As System.EventArgs) Handles mskPrecoCusto.GotFocus
        ApagaValorZero(mskPrecoCusto)
        mskPrecoCusto.SelectAll()
    End Sub

    Private Sub mskPrecoCusto_KeyUp(sender As Object, e As KeyEventArgs) Handles mskPrecoCusto.KeyUp
        If e.KeyCode = Keys.Tab Then Exit Sub
        ' Reformats the whole text on every key release, so Tab is skipped to leave the value
        ' alone when leaving the field.
        mskPrecoCusto.Text = FormataNum(mskPrecoCusto, 12, e, 2).ToString
        ' Puts the caret at the end, since replacing the text would otherwise move it.
        mskPrecoCusto.SelectionStart = Len(mskPrecoCusto.Text)
    End Sub

    Private Sub frmProdutos_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If txtCodProduto.Text.Trim <> "" Then ChecaEstoque()
        ' The log button shows only when vAdmin equals "3".
        btnLog.Visible = If(vAdmin = "3", True, False)
    End Sub

    Private Sub frmProdutos_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        If txtCodProduto.Text.Trim <> "" Then ChecaEstoque()
    End Sub

    Private Sub frmProdutos_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Escape returns early so it never counts as typing that starts a new record.
        If e.KeyChar = Convert.ToChar(Keys.Escape) Then Exit Sub
        If e.KeyChar = Convert.ToChar(Keys.Return) Then 'Enter
            e.Handled = True
            SendKeys.Send("{TAB}")
        Else
            ' Any other key, pressed outside the code field while the code is empty, calls
            ' cmdAdd_Click and exits, skipping the apostrophe check.
            If Me.ActiveControl.Name <> "txtCodProduto" Then
                If txtCodProduto.Text.Trim = "" Then
                    cmdAdd_Click(sender, e)
                    Exit Sub
                End If
            End If
        End If
        ' Char 39 is the apostrophe; it is swallowed and the caret is sent to the end.
        If e.KeyChar = Convert.ToChar(39) Then
            e.Handled = True
            SendKeys.Send("{END}")
        End If
    End Sub

    Private Sub frmProdutos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ConfigForm(Me)

        'esconder btn log alteracao
        btnLog.Visible = If(vAdmin = "3", True, False)

        gravaLog(vUsuario, vOperador, Me.Name, Me.Text, OpLogAcao.acessar, "", 0, vdadosoriginais, vdadosatuais, "tbprodutos")

        PreencheCombos()

        ' The second argument is False when vCrt is 3 and True otherwise.
        populaComboTribIcms(True, If(vCrt = 3, False, True))
        populaComboTribIpi(True, If(vCrt = 3, False, True))
        populaComboTribPis(True, If(vCrt = 3, False, True))
        populaComboTribCofins(True, If(vCrt = 3, False, True))

        Vdepartamento = 0

        habPerfil()

    End Sub

    Private Sub habPerfil()
        Dim PerfilSist As String
        PerfilSist = retornaPerfilSistema()

        'caso seja apenas vendas eu nao permito opc de usar em OS
        If PerfilSist = "VENDAS" Then
            chkUsarEmOS.Visible = False
        End If

    End Sub

    Private Sub txtCodProduto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodProduto.GotFocus
        txtCodProduto.BackColor = vCorDestaqueCampo
        ' Combos are refilled and the photo-change flag cleared each time the code field gains
        ' focus.
        PreencheCombos()

        vHouveAlteracaoFoto = False

        btnCalcPrecoVenda.Enabled = False

    End Sub


    Private Sub txtCodProduto_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodProduto.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            ' Mouse buttons, Backspace, Shift and Space leave without searching.
            Case Keys.LButton, Keys.RButton, Keys.MButton, Keys.Back, Keys.ShiftKey, Keys.Space
                Exit Sub
        End Select

        ' 48-57 are top-row digits, 96-105 keypad digits and 8 Backspace; any other key removes
        ' that character, ignoring case, and runs the product search.
        If (e.KeyValue < Keys.D0 Or e.KeyValue > Keys.D9) And (e.KeyValue < Keys.NumPad0 Or e.KeyValue > Keys.NumPad9) And (e.KeyValue <> Keys.Back) Then
            ' Example: pressing A removes every "A" and "a" from the code, then the search runs.
            txtCodProduto.Text = Replace(txtCodProduto.Text, Chr(e.KeyValue), "", 1, -1, CompareMethod.Text)
            txtCodProduto.SelectionStart = Len(txtCodProduto.Text)
            btnPesquisaProduto_Click(sender, e)
        End If

    End Sub


End Class

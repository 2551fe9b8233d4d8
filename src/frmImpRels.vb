' Lists the active reports in cat.tbrelatorios in dgv1 and lets the user pick one to print.
' Clicking a report loads its parameters into dtvParametros through montaParametros and enables
' either the code-range or the date-range fields according to tp_selecao. The form's Tag filters
' the list by report group, and the value "4" also hides the parameter grid. cmdFiltrar passes the
' selected report's name and title to frmImp, shows it modally with this form as owner, and
' restores the cursor when it closes. The printer, PDF and email checkboxes turn one another on
' and off.
Imports System.Text

Public Class frmImpRels
    ''' <summary>
    ''' Enter is swallowed and replaced by a Tab, so Enter moves focus to the next control instead
    ''' of being typed.
    ''' </summary>
    Private Sub frmImpRels_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If

        ' Character 39 is the single quote; it is swallowed and an End keystroke is sent instead,
        ' so a quote never reaches the focused control.
        If e.KeyChar = Convert.ToChar(39) Then
            e.Handled = True
            SendKeys.Send("{END}")
        End If
    End Sub

    Private Sub frmImpRels_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Configura o formulário
        ConfigForm(Me)
        dgv1.ForeColor = Color.Black

        ' Tag "4" hides the parameter grid and gives its space to the report list (329 instead of
        ' 161).
        If (Me.Tag = "4") Then
            ' Esconder parametros
            dtvParametros.Visible = False
            dgv1.Height = 329
        Else
            dtvParametros.Visible = True
            dgv1.Height = 161
        End If

        Me.dtpDataInicial.Value = Date.Today
        Me.dtpDataFinal.Value = Date.Today

        Dim dts As New DataSet
        Dim oBanco As New clsDados
        Dim str As New StringBuilder

        str.Append("")

        ' A blank Tag lists every active report except group '9'; any other Tag is used as the
        ' gp_relatorio value to match.
        If Me.Tag = "" Then
            ' Todos os relatórios
            str.Append("select * from cat.tbrelatorios where bl_ativo = '1' and gp_relatorio <> '9' order by ds_relatorio")
        Else
            ' Apenas relatórios de um grupo/menu
            str.Append("select * from cat.tbrelatorios where bl_ativo = '1' and gp_relatorio = '" & Me.Tag & "' order by ds_relatorio")
            Me.Text = "Impressão de Relatórios/Listagens"
        End If

        Me.Cursor = Cursors.WaitCursor

        dts = oBanco.RetornarDataSet(str.ToString())

        dgv1.AutoGenerateColumns = True
        dgv1.DataSource = dts.Tables(0)

        'Personaliza o grid
        PersonalizaGrid()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Hides every column the query returned and shows only index 1 as the report title, so it
    ''' relies on the select * column order and needs at least two columns.
    ''' </summary>
    Private Sub PersonalizaGrid()
        Dim i As Integer

        For i = 0 To dgv1.Columns.Count - 1
            dgv1.Columns(i).Visible = False
        Next


        dgv1.Columns(1).Visible = True
        dgv1.Columns(1).Width = 600
        dgv1.Columns(1).HeaderText = "Relatório"

    End Sub
    Private Sub dgv1_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv1.CellContentClick
        ' Column 2 holds the report name, the same value cmdFiltrar later passes to frmImp.
        Label4.Text = dgv1.Rows(e.RowIndex).Cells(2).Value.ToString

        ' Select-all is offered only when the report has no first parameter. If the box was
        ' checked, unchecking it runs chkTodos_CheckedChanged, which enables all four code and
        ' date fields; the tp_selecao lines below then set them again.
        If dgv1.Rows(e.RowIndex).Cells("nm_param01").Value.ToString.Trim = "" Then
            chkTodos.Enabled = True
        Else
            chkTodos.Enabled = False
            chkTodos.Checked = False
        End If

        ' tp_selecao "I" enables only the code range and "P" only the date range; any other value
        ' leaves all four fields disabled.
        txtCodigoInicial.Enabled = dgv1.Rows(e.RowIndex).Cells("tp_selecao").Value.ToString = "I"
        txtCodigoFinal.Enabled = dgv1.Rows(e.RowIndex).Cells("tp_selecao").Value.ToString = "I"

        dtpDataInicial.Enabled = dgv1.Rows(e.RowIndex).Cells("tp_selecao").Value.ToString = "P"
        dtpDataFinal.Enabled = dgv1.Rows(e.RowIndex).Cells("tp_selecao").Value.ToString = "P"

        ' The id is passed as an Object and converted to Integer for montaParametros.
        montaParametros(dgv1.Rows(e.RowIndex).Cells("id_relatorio").Value)
    End Sub

    Private Sub dgv1_CellContentDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv1.CellContentDoubleClick
        ' A double-click refreshes the name and parameters but leaves the enabled state of the
        ' range fields as the single click set it.
        Label4.Text = dgv1.Rows(e.RowIndex).Cells(2).Value.ToString
        montaParametros(dgv1.Rows(e.RowIndex).Cells("id_relatorio").Value)
    End Sub

    Private Sub dgv1_RowLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv1.RowLeave
    End Sub

    Private Sub chkTodos_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkTodos.CheckedChanged
        ' Checking clears both codes and disables all four range fields; unchecking enables all
        ' four, whatever the report's tp_selecao is.
        If chkTodos.Checked Then
            Me.txtCodigoInicial.Text = ""
            Me.txtCodigoFinal.Text = ""
            Me.txtCodigoInicial.Enabled = False
            Me.txtCodigoFinal.Enabled = False

            Me.dtpDataInicial.Enabled = False
            Me.dtpDataFinal.Enabled = False
        Else
            txtCodigoInicial.Enabled = True
            txtCodigoFinal.Enabled = True

            Me.dtpDataInicial.Enabled = True
            Me.dtpDataFinal.Enabled = True
        End If
    End Sub

    Private Sub txtCodigoInicial_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtCodigoInicial.GotFocus
        txtCodigoInicial.SelectAll()
    End Sub

    Private Sub txtCodigoInicial_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoInicial.KeyUp
        ' Escape closes the whole form, and mouse buttons, Backspace, Shift and Space skip the
        ' digit check.
        Select Case e.KeyCode
            Case Keys.Escape
                Close()
            Case Keys.LButton, Keys.RButton, Keys.MButton, Keys.Back, Keys.ShiftKey, Keys.Space
                Exit Sub
        End Select

        ' For any key outside the top-row and numeric-keypad digits, every occurrence of
        ' Chr(KeyValue) is removed from the text and the caret is moved to the end.
        If (e.KeyValue < CType(Keys.D0, Integer) Or e.KeyValue > CType(Keys.D9, Integer)) And (e.KeyValue < CType(Keys.NumPad0, Integer) Or e.KeyValue > CType(Keys.NumPad9, Integer)) And e.KeyValue <> CType(Keys.Back, Integer) Then
            txtCodigoInicial.Text = Replace(txtCodigoInicial.Text, Chr(e.KeyValue), "")
            txtCodigoInicial.SelectionStart = Len(txtCodigoInicial.Text)
        End If
    End Sub


    Private Sub txtCodigoInicial_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCodigoInicial.TextChanged

    End Sub

    Private Sub txtCodigoFinal_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtCodigoFinal.GotFocus
        txtCodigoFinal.SelectAll()
    End Sub
    Private Sub txtCodigoFinal_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoFinal.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                Close()
            Case Keys.LButton, Keys.RButton, Keys.MButton, Keys.Back, Keys.ShiftKey, Keys.Space
                Exit Sub
        End Select

        ' Same digit-only filtering as txtCodigoInicial_KeyUp.
        If (e.KeyValue < CType(Keys.D0, Integer) Or e.KeyValue > CType(Keys.D9, Integer)) And (e.KeyValue < CType(Keys.NumPad0, Integer) Or e.KeyValue > CType(Keys.NumPad9, Integer)) And e.KeyValue <> CType(Keys.Back, Integer) Then
            txtCodigoFinal.Text = Replace(txtCodigoFinal.Text, Chr(e.KeyValue), "")
            txtCodigoFinal.SelectionStart = Len(txtCodigoFinal.Text)
        End If
    End Sub

    Private Sub txtCodigoFinal_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCodigoFinal.TextChanged

    End Sub

    ''' <summary>
    ''' Reads the report's row again by id and adds one grid row for each of the ten parameter slots
    ''' whose ds_param field is not blank.
    ''' </summary>
    Private Sub montaParametros(idRelatorio As Integer)
        Dim dts As New DataSet
        Dim oBanco As New clsDados
        Dim str As New StringBuilder

        str.Append("")
        str.Append("select * from cat.tbrelatorios where id_relatorio = " & idRelatorio & "")

        dts = oBanco.RetornarDataSet(str.ToString())

        ' The four columns are predefined on the grid and are not generated; the hidden columns 2
        ' and 3 carry the parameter name and type.
        dtvParametros.AutoGenerateColumns = False
        dtvParametros.Refresh()
        dtvParametros.Columns(0).Width = 300
        dtvParametros.Columns(0).HeaderText = "Descrição"
        dtvParametros.Columns(1).Width = 110
        dtvParametros.Columns(1).HeaderText = "Valor"
        dtvParametros.Columns(2).Width = 110
        dtvParametros.Columns(2).HeaderText = "Parâmetro"
        dtvParametros.Columns(2).Visible = False
        dtvParametros.Columns(3).Visible = False

        dtvParametros.Rows.Clear()
        ' The AllowUserToAddRowsChanged handler shows its message only when this assignment
        ' changes the value, that is, when it was False before.
        dtvParametros.AllowUserToAddRows = True

        If dts.Tables(0).Rows.Count > 0 Then
            Dim sCampoDesc, sCampoParamName, sCampoTipo As String
            Dim i As Integer

            ' Slot i picks fields by a two-digit suffix; for example, i = 3 reads tp_param03,
            ' nm_param03 and ds_param03.
            For i = 1 To 10

                sCampoTipo = "tp_param" & Format(i, "00")
                sCampoDesc = "nm_param" & Format(i, "00")
                sCampoParamName = "ds_param" & Format(i, "00")

                If dts.Tables(0).Rows(0).Item(sCampoParamName).ToString.Trim <> "" Then
                    ' Row layout: ds_param text under "Descrição", an empty "Valor" cell for the
                    ' user, the nm_param text in the hidden "Parâmetro" column and tp_param in
                    ' hidden column 3.
                    Dim row1 As Object() = {dts.Tables(0).Rows(0).Item(sCampoParamName).ToString.Trim, "", dts.Tables(0).Rows(0).Item(sCampoDesc).ToString.Trim, _
                                            dts.Tables(0).Rows(0).Item(sCampoTipo).ToString.Trim}

                    dtvParametros.Rows.Add(row1)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Raised on any change of AllowUserToAddRows, including the one montaParametros makes itself.
    ''' </summary>
    Private Sub dtvParametros_AllowUserToAddRowsChanged(sender As Object, e As EventArgs) Handles dtvParametros.AllowUserToAddRowsChanged
        MsgBox("Não é permitido incluir parâmetros manualmente", MsgBoxStyle.Critical, Text)
    End Sub

    Private Sub dtvParametros_CancelRowEdit(sender As Object, e As QuestionEventArgs) Handles dtvParametros.CancelRowEdit
    End Sub

    Private Sub dtvParametros_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtvParametros.CellContentClick

    End Sub

    Private Sub cmdFiltrar_Click(sender As System.Object, e As System.EventArgs) Handles cmdFiltrar.Click
        Dim i As Integer
        Dim sNomeRpt As String = ""
        Dim sNomeTela As String = ""
        Dim sParamNam(10), sParamVal(10) As String

        Me.Cursor = Cursors.WaitCursor

        ' Only the first selected row is used: column 2 gives the report name and column 1 the
        ' window title.
        For i = 0 To dgv1.RowCount - 1
            If dgv1.Rows(i).Selected Then
                sNomeRpt = dgv1.Rows(i).Cells(2).Value.ToString
                sNomeTela = dgv1.Rows(i).Cells(1).Value.ToString
                Exit For
            End If
        Next

        ' With no row selected, nothing is opened and the wait cursor is cleared.
        If sNomeRpt = "" Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        frmImp.Text = sNomeTela
        frmImp.lblNomeRpt.Text = sNomeRpt

        frmImp.Owner = Me
        ' ShowDialog blocks until frmImp closes, so the wait cursor stays on this form for the
        ' whole time the dialog is open.
        frmImp.ShowDialog()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub chkImpressora_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkImpressora.CheckedChanged
        ' The enabled states are set before the unchecks below. Unchecking chkPdf then raises
        ' chkPdf_CheckedChanged, which also disables chkEmail, so with the printer chosen both PDF
        ' and email end up cleared.
        chkPdf.Enabled = Not chkImpressora.Checked
        chkEmail.Enabled = Not chkImpressora.Checked AndAlso chkPdf.Checked

        If chkImpressora.Checked Then
            chkPdf.Checked = False
            chkEmail.Checked = False
        End If
    End Sub

    Private Sub chkPdf_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkPdf.CheckedChanged
        ' Email is available only while PDF output is checked.
        chkEmail.Enabled = chkPdf.Checked
    End Sub
End Class

' Lists the items of one service call in a grid and lets the user pick one to copy into
' frmOrdemServico. The call id must be in the form's Tag before Load, which runs the query and
' fills dtvItens. Only items whose equipamentotrazido column is true are listed. Clicking a row
' stores its grid position in lblIdItem, and cmdOk uses that position to copy the row's fields.
' The form can be dragged with the left mouse button, and in flat mode its title is painted
' vertically.
Imports System.Text
Public Class frmConsultaItensChamado

    ''' <summary>
    ''' Set by a left press and cleared by a left release; while it is set, MouseMove moves the
    ''' form.
    ''' </summary>
    Private isMouseDown As Boolean = False
    ''' <summary>
    ''' Holds the press point negated, so the form keeps the same offset from the cursor. A press at
    ''' (30,10) gives (-30,-10), and a cursor at screen (500,300) puts the form at (470,290).
    ''' </summary>
    Dim mouseOffset As Point

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs the query through clsDados.RetornarDataSet, reads only its first table, and rebuilds
    ''' the grid one row per record.
    ''' </summary>
    Private Sub AtualizaGridItens()
        Dim dsItens = New DataSet
        Dim _dados = New clsDados
        Dim strItens = New StringBuilder

        strItens.Append("select a.idchamadositens, a.idchamado, a.descdefeitoreclamado, a.iddefeitoreclamado, a.codtipoequipamento, a.nrserie, a.nrpatrimonio, c.descricao, c.codtipoequipamento, ")
        strItens.Append(" a.iddefeitoconstatado, a.descdefeitoconstatado, a.equipamentotrazido, a.tensao, a.nrserie, a.qtdacessorios, a.descacessorios, a.nrlacre, a.valorcobrado ")
        strItens.Append(" from cat.tbchamadositens as a ")
        strItens.Append(" inner join cat.tbchamados as b on a.idchamado = b.idchamado ")
        strItens.Append(" inner join cat.tbtipoequipamento as c on a.codtipoequipamento = c.codtipoequipamento ")
        ' Tag must hold a numeric call id, because CLng throws on an empty or non-numeric value.
        strItens.Append("where a.idchamado = " & CLng(Me.Tag.ToString).ToString & " and equipamentotrazido order by idchamadositens")

        dsItens = _dados.RetornarDataSet(strItens.ToString)

        ' Clearing first stops a repeated call from leaving duplicate rows.
        dtvItens.Rows.Clear()


        For i = 0 To dsItens.Tables(0).Rows.Count - 1 Step 1
            ' Values are passed by position, so their order must match the grid's column order.
            ' The first seven are converted to strings and the rest are passed as returned.
            dtvItens.Rows.Add(dsItens.Tables(0).Rows(i)("idchamadositens").ToString,
                              dsItens.Tables(0).Rows(i)("descricao").ToString,
                              dsItens.Tables(0).Rows(i)("nrserie").ToString,
                              dsItens.Tables(0).Rows(i)("nrpatrimonio").ToString,
                              dsItens.Tables(0).Rows(i)("descdefeitoreclamado").ToString,
                              dsItens.Tables(0).Rows(i)("iddefeitoreclamado").ToString,
                              dsItens.Tables(0).Rows(i)("codtipoequipamento").ToString,
                              dsItens.Tables(0).Rows(i)("equipamentotrazido"),
                              dsItens.Tables(0).Rows(i)("iddefeitoconstatado"),
                              dsItens.Tables(0).Rows(i)("descdefeitoconstatado"),
                              dsItens.Tables(0).Rows(i)("tensao"),
                              dsItens.Tables(0).Rows(i)("qtdacessorios"),
                              dsItens.Tables(0).Rows(i)("descacessorios"),
                              dsItens.Tables(0).Rows(i)("nrlacre"),
                              dsItens.Tables(0).Rows(i)("valorcobrado"))
        Next

        dsItens = Nothing

    End Sub

    ''' <summary>
    ''' Styling is applied before the grid is filled, and the title is changed only in flat mode.
    ''' </summary>
    Private Sub frmConsultaItensChamado_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ConfigForm(Me)
        If vFlatForm Then
            Me.Text = "Consulta"
        End If
        Me.BackColor = vcorFundoFormPesq

        Call AtualizaGridItens()
    End Sub


    Private Sub dtvItens_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtvItens.CellClick
        ' A row index of -1 is the header, so header clicks are ignored.
        If e.RowIndex >= 0 Then
            ' Stores the row's position in the grid, not its idchamadositens. mostraItem reads the
            ' row back by this position.
            lblIdItem.Text = dtvItens.CurrentRow.Index
        End If
    End Sub


    Private Sub dtvItens_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtvItens.CellContentClick

    End Sub

    Private Sub dtvItens_CurrentCellChanged(sender As Object, e As EventArgs) Handles dtvItens.CurrentCellChanged
        Try
            ' CurrentRow can be Nothing while the grid is cleared or empty. The exception is
            ' swallowed, leaving the label unchanged.
            lblIdItem.Text = dtvItens.CurrentRow.Index
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Copies the cells of grid row pLinha, looked up by column name, into frmOrdemServico's
    ''' controls.
    ''' </summary>
    Private Sub mostraItem(pLinha As Integer)

        frmOrdemServico.txtnrserie.Text = dtvItens.Rows(pLinha).Cells("nrserie").Value.ToString.Trim
        frmOrdemServico.txtnrpatrimonio.Text = dtvItens.Rows(pLinha).Cells("nrpatrimonio").Value.ToString.Trim
        frmOrdemServico.txtdescdefeito.Text = dtvItens.Rows(pLinha).Cells("descdefeitoreclamado").Value.ToString.Trim
        frmOrdemServico.lbliddefeito.Text = dtvItens.Rows(pLinha).Cells("iddefeitoreclamado").Value.ToString
        frmOrdemServico.lblCodTipoEquipamento.Text = dtvItens.Rows(pLinha).Cells("codtipoequipamento").Value.ToString
        ' When the lookup returns False, the code label is set to "xx".
        If Not BuscaDescricao((frmOrdemServico.cboTipoEquipamento), "tbtipoequipamento", "codtipoequipamento", frmOrdemServico.lblCodTipoEquipamento.Text, "descricao") Then
            frmOrdemServico.lblCodTipoEquipamento.Text = "xx"
        End If
        If Not BuscaDescricao((frmOrdemServico.cboDefeitoPadrao), "tbdefeitos", "iddefeito", frmOrdemServico.lbliddefeito.Text, "descricao") Then
            frmOrdemServico.lbliddefeito.Text = "xx"
        End If

        frmOrdemServico.txttensaochegada.Text = dtvItens.Rows(pLinha).Cells("tensao").Value.ToString
        frmOrdemServico.txtqtdacessorios.Text = dtvItens.Rows(pLinha).Cells("qtdacessorios").Value.ToString
        frmOrdemServico.txtdescacessorios.Text = dtvItens.Rows(pLinha).Cells("descacessorios").Value.ToString

    End Sub
    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        ' With no row picked, the label is not numeric, so nothing is copied and the form stays
        ' open.
        If IsNumeric(lblIdItem.Text) Then
            mostraItem(CInt(lblIdItem.Text))
            Me.Close()
        End If
    End Sub

    Private Sub md_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        If e.Button = MouseButtons.Left Then
            mouseOffset = New Point(-e.X, -e.Y)
            isMouseDown = True
        End If

    End Sub

    Private Sub mm_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If isMouseDown Then
            ' Control.MousePosition is in screen coordinates, which matches Location for a
            ' top-level form.
            Dim mousePos As Point = Control.MousePosition
            mousePos.Offset(mouseOffset.X, mouseOffset.Y)
            Location = mousePos
        End If
    End Sub

    Private Sub mu_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        If e.Button = MouseButtons.Left Then
            isMouseDown = False
        End If

    End Sub

    Private Sub mp_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint


        If vFlatForm = True Then
            Dim strFont As String = "Arial"
            Dim fntBolditalic As New Font(strFont, 10, FontStyle.Bold)

            'Do the work

            Dim mess As String = (Me.Text).ToUpper
            ' Moves the origin 5 pixels from the left and 15 above the bottom, and the -90
            ' rotation makes the text read upward along the left edge.
            e.Graphics.TranslateTransform(5, Me.ClientSize.Height - 15)
            e.Graphics.RotateTransform(-90)

            e.Graphics.DrawString(mess, fntBolditalic, Brushes.White, 0, 0, StringFormat.GenericTypographic)
            ' A new font is created on every paint, so it is disposed each time.
            fntBolditalic.Dispose()

        End If

    End Sub

End Class

' Keeps six font rows on the label form, each made of a button, a name label, a size mask box and
' a bold check box, in step with one another. Clicking a row's button opens the shared FontDialogX
' and copies the chosen family name and size into that row's label and size box. configBotao then
' rebuilds the row's button font from those stored values, so the button previews the font the row
' holds. The fonteBotao field is shared by all rows and is overwritten on every call.
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Partial Public Class frmEtiquetas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' pBotao picks the row from 1 to 6; any other value matches no Case, so no button changes,
    ''' though fonteBotao is still reset to the fallback.
    ''' </summary>
    Private Sub configBotao(pBotao As Integer)

        ' Arial 8 is the fallback shown whenever the row has no usable name or size.
        fonteBotao = New Font("Arial", 8)

        ' The style is local and starts Regular on every call, so a row is bold only when its
        ' check box is ticked; a style picked in the dialog is never stored.
        Dim lNewEstilo As FontStyle = New FontStyle
        lNewEstilo = FontStyle.Regular

        Select Case pBotao
            Case 1
                btnfonte1.Text = "Fonte 1"
                ' A font is built only when the label has a family name and the size text is
                ' a number above zero (a line without a chosen font is stored with size 0).
                ' Otherwise the fallback stays.
                If Not lblnf1.Text = "" And IsNumeric(msktf1.Text) AndAlso CDec(msktf1.Text) > 0 Then
                    If chkbf1.Checked Then
                        lNewEstilo = FontStyle.Bold
                    End If
                    ' The size text becomes points, so a box holding "10" gives a 10-point font.
                    fonteBotao = New Font(lblnf1.Text, CType(msktf1.Text, Single), lNewEstilo)
                    lblnf1.Text = lblnf1.Text
                    ' The caption takes the name reported by the built Font rather than the label
                    ' text.
                    btnfonte1.Text = fonteBotao.Name
                End If
                ' This assignment runs even when the test fails, so an unset row shows "Fonte 1"
                ' in Arial 8.
                btnfonte1.Font = fonteBotao
            Case 2
                btnfonte2.Text = "Fonte 2"
                ' Not applies to the comparison, and And groups before AndAlso, so CDec runs only
                ' after IsNumeric passes; size text "abc" skips the conversion and keeps the
                ' fallback.
                If Not lblnf2.Text = "" And IsNumeric(msktf2.Text) AndAlso CDec(msktf2.Text) > 0 Then
                    If chkbf2.Checked Then
                        lNewEstilo = FontStyle.Bold
                    End If
                    fonteBotao = New Font(lblnf2.Text, CType(msktf2.Text, Single), lNewEstilo)
                    lblnf2.Text = lblnf2.Text
                    btnfonte2.Text = fonteBotao.Name
                End If
                btnfonte2.Font = fonteBotao
            Case 3
                btnfonte3.Text = "Fonte 3"
                If Not lblnf3.Text = "" And IsNumeric(msktf3.Text) AndAlso CDec(msktf3.Text) > 0 Then
                    If chkbf3.Checked Then
                        lNewEstilo = FontStyle.Bold
                    End If
                    fonteBotao = New Font(lblnf3.Text, CType(msktf3.Text, Single), lNewEstilo)
                    lblnf3.Text = lblnf3.Text
                    btnfonte3.Text = fonteBotao.Name
                End If
                btnfonte3.Font = fonteBotao
            Case 4
                btnfonte4.Text = "Fonte 4"
                If Not lblnf4.Text = "" And IsNumeric(msktf4.Text) AndAlso CDec(msktf4.Text) > 0 Then
                    If chkbf4.Checked Then
                        lNewEstilo = FontStyle.Bold
                    End If
                    fonteBotao = New Font(lblnf4.Text, CType(msktf4.Text, Single), lNewEstilo)
                    lblnf4.Text = lblnf4.Text
                    btnfonte4.Text = fonteBotao.Name
                End If
                btnfonte4.Font = fonteBotao
            Case 5
                btnfonte5.Text = "Fonte 5"
                If Not lblnf5.Text = "" And IsNumeric(msktf5.Text) AndAlso CDec(msktf5.Text) > 0 Then
                    If chkbf5.Checked Then
                        lNewEstilo = FontStyle.Bold
                    End If
                    fonteBotao = New Font(lblnf5.Text, CType(msktf5.Text, Single), lNewEstilo)
                    lblnf5.Text = lblnf5.Text
                    btnfonte5.Text = fonteBotao.Name
                End If
                btnfonte5.Font = fonteBotao
            Case 6
                btnfonte6.Text = "Fonte 6"
                If Not lblnf6.Text = "" And IsNumeric(msktf6.Text) AndAlso CDec(msktf6.Text) > 0 Then
                    If chkbf6.Checked Then
                        lNewEstilo = FontStyle.Bold
                    End If
                    fonteBotao = New Font(lblnf6.Text, CType(msktf6.Text, Single), lNewEstilo)
                    lblnf6.Text = lblnf6.Text
                    btnfonte6.Text = fonteBotao.Name
                End If
                btnfonte6.Font = fonteBotao
        End Select
    End Sub
    Private Sub btnfonte2_Click(sender As Object, e As EventArgs) Handles btnfonte2.Click
        ' One dialog serves every row, so its Font property still holds the last choice made for
        ' any row when it opens for this one.
        Dim resp As DialogResult = FontDialogX.ShowDialog()
        If resp = DialogResult.OK Then
            btnfonte2.Text = FontDialogX.Font.Name.ToString
            lblnf2.Text = FontDialogX.Font.Name.ToString
            ' The Single size is implicitly converted to text here, and configBotao parses it back
            ' with IsNumeric and CType.
            msktf2.Text = FontDialogX.Font.Size
        End If
        resp = DialogResult.None
        ' This call also runs on Cancel, rebuilding the button from the values the row already
        ' holds.
        configBotao(2)
    End Sub
    Private Sub btnfonte3_Click(sender As Object, e As EventArgs) Handles btnfonte3.Click
        Dim resp As DialogResult = FontDialogX.ShowDialog()
        If resp = DialogResult.OK Then
            btnfonte3.Text = FontDialogX.Font.Name.ToString
            lblnf3.Text = FontDialogX.Font.Name.ToString
            msktf3.Text = FontDialogX.Font.Size
        End If
        resp = DialogResult.None
        ' The refresh comes after the copy, so a font chosen in the dialog is applied to the
        ' button in this same click.
        configBotao(3)
    End Sub
    Private Sub btnfonte4_Click(sender As Object, e As EventArgs) Handles btnfonte4.Click
        Dim resp As DialogResult = FontDialogX.ShowDialog()
        If resp = DialogResult.OK Then
            btnfonte4.Text = FontDialogX.Font.Name.ToString
            lblnf4.Text = FontDialogX.Font.Name.ToString
            msktf4.Text = FontDialogX.Font.Size
        End If
        resp = DialogResult.None
        configBotao(4)
    End Sub
    Private Sub btnfonte5_Click(sender As Object, e As EventArgs) Handles btnfonte5.Click
        Dim resp As DialogResult = FontDialogX.ShowDialog()
        If resp = DialogResult.OK Then
            btnfonte5.Text = FontDialogX.Font.Name.ToString
            lblnf5.Text = FontDialogX.Font.Name.ToString
            ' Only the name and size are copied, so ticking chkbf5 after choosing a font is what
            ' makes row 5 bold.
            msktf5.Text = FontDialogX.Font.Size
        End If
        resp = DialogResult.None
        configBotao(5)
    End Sub
    Private Sub btnfonte6_Click(sender As Object, e As EventArgs) Handles btnfonte6.Click
        Dim resp As DialogResult = FontDialogX.ShowDialog()
        If resp = DialogResult.OK Then
            btnfonte6.Text = FontDialogX.Font.Name.ToString
            lblnf6.Text = FontDialogX.Font.Name.ToString
            msktf6.Text = FontDialogX.Font.Size
        End If
        resp = DialogResult.None
        ' As in the other handlers, row 6 is refreshed whether the dialog returned OK or not.
        configBotao(6)
    End Sub
    Private Sub txtdescricao_TextChanged(sender As Object, e As EventArgs) Handles txtdescricao.TextChanged

    End Sub
End Class

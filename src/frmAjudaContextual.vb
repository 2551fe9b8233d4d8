''' <summary>
''' Shows contextual help in a dialog and lets the user copy its title and two help texts to the
''' clipboard or print them through frmImp. A shared veditado flag guards both actions: Load clears
''' it, while a txtAjuda text change or a KeyUp on the form sets it. Once set, copy and print only
''' show a warning instead.
''' </summary>
Public Class frmAjudaContextual
    ''' <summary>
    ''' Nothing in this class resets the flag after Load, so one edit blocks copy and print until
    ''' the form loads again.
    ''' </summary>
    Dim veditado As Boolean = False
    Private Sub btnFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFechar.Click
        Me.Close()
    End Sub

    Private Sub frmAjudaContextual_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        veditado = False
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        If Not veditado Then
            Dim vTxtCopy As New System.Text.StringBuilder

            ' Bare line feeds become Environment.NewLine, and the title is followed by one blank
            ' line.
            vTxtCopy.Append(Me.lblTitulo.Text.Replace(Chr(10), Environment.NewLine)).Append(Environment.NewLine).Append(Environment.NewLine)
            vTxtCopy.Append(Me.txtAjuda.Text.Replace(Chr(10), Environment.NewLine)).Append(Environment.NewLine)
            vTxtCopy.Append(Me.txtAjuda2.Text.Replace(Chr(10), Environment.NewLine)).Append(Environment.NewLine)

            Clipboard.SetText(vTxtCopy.ToString)
        Else
            MsgBox("Não edite o conteúdo exibido antes de copiar seu conteúdo!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
        End If
    End Sub

    Private Sub txtAjuda_TextChanged(sender As Object, e As EventArgs) Handles txtAjuda.TextChanged
        veditado = True
    End Sub

    Private Sub frmAjudaContextual_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        ' Any key released here counts as an edit, even one that changes no text.
        veditado = True
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        If Not veditado Then
            frmImp.Text = "Ajuda Contextual"
            frmImp.Owner = Nothing
            ' frmImp is owned by this form while it runs as a modal dialog.
            frmImp.Owner = Me
            frmImp.ShowDialog()
        Else
            MsgBox("Não edite o conteúdo exibido antes de imprimir!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
        End If
    End Sub
End Class

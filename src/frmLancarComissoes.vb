Public Class frmLancarComissoes

    Private Sub frmLancarComissoes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        modMileRo.ConfigForm(Me)
        modMileRo.EncheComboDesc(Me.cbocodusuario, "tbusuario", "Nome", "codusuario", "Nome")
        ' Added after the fill so it is the last item, which rbServicos_CheckedChanged selects by
        ' taking Count - 1.
        Me.cbocodusuario.Items.Add("TODOS")
        Me.lblcodusuario.Text = ""
        ' Default range runs from 60 days before today to 60 days after, 120 days in all.
        mskDataInicial.Text = Date.Today.AddDays(-60)
        mskDataFinal.Text = Date.Today.AddDays(60)
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub cmdPesquisar_Click(sender As Object, e As EventArgs) Handles cmdPesquisar.Click
        If rbVendas.Checked Then
            If Not IsNumeric(lblcodusuario.Text) Or cbocodusuario.Text = "" Then
                MsgBox("Informe um profissional", MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If


            Dim vOrcamento As New clnOrcamentos
            Dim dsOrc As DataSet
            dsOrc = vOrcamento.PesquisarVendas("codvendedor", "=", lblcodusuario.Text, "", mskDataInicial.Text, mskDataFinal.Text)
            ' An empty result ends the click here, so the completion message at the end is not
            ' shown.
            If dsOrc.Tables(0).Rows.Count = 0 Then
                MsgBox("Não existem vendas feitas pelo vendedor no período informado!", MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If

            For i As Integer = 0 To dsOrc.Tables(0).Rows.Count - 1
                ' Only rows with tipooperacao 2 get commissions posted; every other row is
                ' skipped.
                If dsOrc.Tables(0).Rows(i).Item("tipooperacao") = 2 Then
                    'lanço em venda
                    Call modMileRo.atualizacomissaovendedor(dsOrc.Tables(0).Rows(i).Item("idorcamento"), "1",
                                                   False, 0)

                    'lanço em orcamento
                    Call modMileRo.atualizacomissaovendedor(dsOrc.Tables(0).Rows(i).Item("idorcamento"), "2",
                                                   False, 0)
                    'em perda
                    Call modMileRo.atualizacomissaovendedor(dsOrc.Tables(0).Rows(i).Item("idorcamento"), "3",
                                                   False, 0)
                End If
            Next
            dsOrc.Dispose()
        Else
            Dim vOS As New clnOs
            ' Unlike the sales branch, nothing here filters by the selected professional; only the
            ' id condition and the date range limit the rows.
            Dim ds As DataSet = vOS.PesquisarRPTEntradasOS("tbos.idos", ">", "0", mskDataInicial.Text, mskDataFinal.Text)
            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                ' Work orders count only when finished and carrying a conclusion date.
                If ds.Tables(0).Rows(i).Item("concluso") Then
                    ' The DBNull test has to come first, because calling Year on a DBNull value
                    ' would throw.
                    If Not IsDBNull(ds.Tables(0).Rows(i).Item("dataconclusao")) Then
                        ' A year of 1900 or earlier is treated as no real conclusion date.
                        If Year(ds.Tables(0).Rows(i).Item("dataconclusao")) > 1900 Then
                            Call modMileRo.atualizacomissaotecnico(ds.Tables(0).Rows(i).Item("idos"), "1", False)
                            Call modMileRo.atualizacomissaotecnico(ds.Tables(0).Rows(i).Item("idos"), "2", False)
                            Call modMileRo.atualizacomissaotecnico(ds.Tables(0).Rows(i).Item("idos"), "3", False)
                            Call modMileRo.atualizacomissaotecnico(ds.Tables(0).Rows(i).Item("idos"), "4", False)
                        End If
                    End If
                End If
            Next
            ds.Dispose()


            'rat
            Dim vRAT As New clnChamados
            ' Service calls have no finished filter here; every call in the range is posted.
            Dim dsRAT As DataSet = vRAT.Pesquisar("idchamado", ">", "0", "", mskDataInicial.Text, mskDataFinal.Text)
            For i As Integer = 0 To dsRAT.Tables(0).Rows.Count - 1
                Call modMileRo.atualizacomissaotecnicoRAT(dsRAT.Tables(0).Rows(i).Item("idchamado"), "1", False)
                Call modMileRo.atualizacomissaotecnicoRAT(dsRAT.Tables(0).Rows(i).Item("idchamado"), "2", False)
                Call modMileRo.atualizacomissaotecnicoRAT(dsRAT.Tables(0).Rows(i).Item("idchamado"), "3", False)
                Call modMileRo.atualizacomissaotecnicoRAT(dsRAT.Tables(0).Rows(i).Item("idchamado"), "4", False)
            Next
            dsRAT.Dispose()
        End If
        ' Reached after either branch completes, but not after the validation or empty-sales exits
        ' above.
        MsgBox("Procedimento concluído", MsgBoxStyle.Information, Me.Text)
    End Sub

    Private Sub rbServicos_CheckedChanged(sender As Object, e As EventArgs) Handles rbServicos.CheckedChanged
        ' This handler runs both when rbServicos becomes checked and when it becomes unchecked, so
        ' the combo is enabled exactly while sales mode is on.
        cbocodusuario.Enabled = rbVendas.Checked
        If rbServicos.Checked Then
            cbocodusuario.SelectedIndex = cbocodusuario.Items.Count - 1
        End If

    End Sub

    Private Sub cbocodusuario_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbocodusuario.SelectedIndexChanged
        Try
            ' A blank entry leaves lblcodusuario as it was here; the focus-loss handler is what
            ' clears it.
            If Trim(cbocodusuario.Text) = "" Then Exit Sub
        Catch ex As Exception

        End Try

        If cbocodusuario.Text <> "TODOS" Then
            ' lblcodusuario is handed to the lookup as its target, and cmdPesquisar later requires
            ' that label to hold a number.
            If Not BuscaCodigoLabel(lblcodusuario, "tbusuario", "Nome", CStr(cbocodusuario.Text), "codusuario") Then
                MsgBox("Profissional não cadastrado", MsgBoxStyle.Information, Me.Text)
                cbocodusuario.Text = ""
            Else

            End If
        Else
            lblcodusuario.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' A name not found clears both the text and the code and keeps focus on the combo.
    ''' </summary>
    Private Sub cbocodusuario_LostFocus(sender As Object, e As EventArgs) Handles cbocodusuario.LostFocus
        ' Resets the background to the shared default field colour from modMileRo on every focus
        ' loss, before any early exit.
        cbocodusuario.BackColor = modMileRo.vCorPadraoCampo
        If cbocodusuario.Text.Trim = "" Then
            lblcodusuario.Text = ""
            Exit Sub
        End If

        If cbocodusuario.Text <> "TODOS" Then
            If Not BuscaDescricao2(Me.lblcodusuario, "tbusuario", "Nome", Me.cbocodusuario, "codusuario") Then
                MsgBox("Profissional não cadastrado", vbInformation, Me.Text)
                cbocodusuario.Text = ""
                lblcodusuario.Text = ""
                cbocodusuario.Focus()
            Else

            End If
        Else
            lblcodusuario.Text = ""
        End If

    End Sub
End Class

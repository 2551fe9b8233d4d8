' Shapes the Dgv1C result grid to the table named in the form's Tag, and wires the grid clicks and
' the search box. Clicking a data cell passes its row to mostraItem, then puts the column's Name
' into cmbCampo and its HeaderText into Label3, so both follow the last clicked column.
' PersonalizaGrid addresses columns by fixed index, so it has to run after the grid holds the
' columns of the table in Tag. Known tables get hand-set headers, widths and visibility, and any
' other table gets headers and widths derived from its column names. Each key release in TxtBusca
' with at least three characters runs cmdFiltrar_Click.
Partial Public Class FrmConsulta
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Forwards to the content-click handler, so a click anywhere in a cell acts like a click on
    ''' its content.
    ''' </summary>
    Private Sub Dgv1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Dgv1C.CellClick
        Dgv1_CellContentClick(sender, e)
    End Sub

    Private Sub Dgv1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Dgv1C.CellContentClick
        ' RowIndex is -1 when the column header is clicked, so header clicks select no item.
        If e.RowIndex >= 0 Then
            mostraItem(e.RowIndex)

            ' A click on the row header gives ColumnIndex -1, so Cells(-1) throws; the empty Catch
            ' swallows that, and only the mostraItem call takes effect.
            Try
                cmbCampo.Text = Dgv1C.Rows(e.RowIndex).Cells(e.ColumnIndex).OwningColumn.Name.ToString
                Label3.Text = Dgv1C.Rows(e.RowIndex).Cells(e.ColumnIndex).OwningColumn.HeaderText.ToString
            Catch ex As Exception
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Chooses the layout by Me.Tag, uppercased, so Tag matching ignores case; each branch assumes
    ''' the column order of that table's data source.
    ''' </summary>
    Private Sub PersonalizaGrid()
        Dim i As Integer
        'personaliza a tabela de acordo com cada Tabela

        Select Case UCase(Me.Tag)
            ' The first three columns are hidden, and columns 7, 8, 9 and 11 are shown only when
            ' the matching vMostrar flag is set.
            Case "TBCLIENTECONTRATOITENSOS"
                Dgv1C.Columns(0).Visible = False
                Dgv1C.Columns(1).Visible = False
                Dgv1C.Columns(2).Visible = False
                Dgv1C.Columns(3).HeaderText = "Descrição"
                Dgv1C.Columns(4).HeaderText = "Fabricante"
                Dgv1C.Columns(5).HeaderText = "Modelo"
                Dgv1C.Columns(6).HeaderText = "Cor"
                Dgv1C.Columns(7).HeaderText = "IMEI"
                Dgv1C.Columns(8).HeaderText = "Placa"
                Dgv1C.Columns(9).HeaderText = "Operadora"
                Dgv1C.Columns(10).HeaderText = "Nº Série"
                Dgv1C.Columns(11).HeaderText = "Nº Patrimônio"
                Dgv1C.Columns(11).HeaderText = "Tensão"
                Dgv1C.Columns(12).HeaderText = "Código"


                ' These visibility flags are applied after the headers, so each column's final
                ' state depends only on its flag.
                Dgv1C.Columns(7).Visible = vMostrarImei
                Dgv1C.Columns(9).Visible = vMostrarOperadora
                Dgv1C.Columns(8).Visible = vMostrarPlaca
                Dgv1C.Columns(11).Visible = vMostrarTensao
                Dgv1C.Columns(12).Visible = False

            ' Only hides columns; columns 3 to 5 and 7 keep their default headers and visibility.
            Case "TBENTRADAESTOQUE"
                Dgv1C.Columns(0).Visible = False
                Dgv1C.Columns(1).Visible = False
                Dgv1C.Columns(2).Visible = False
                Dgv1C.Columns(6).Visible = False
                Dgv1C.Columns(8).Visible = False
                Dgv1C.Columns(9).Visible = False
                Dgv1C.Columns(10).Visible = False
                Dgv1C.Columns(11).Visible = False
                Dgv1C.Columns(12).Visible = False
                Dgv1C.Columns(13).Visible = False
                Dgv1C.Columns(14).Visible = False
                Dgv1C.Columns(15).Visible = False
                Dgv1C.Columns(16).Visible = False
                Dgv1C.Columns(17).Visible = False
                Dgv1C.Columns(18).Visible = False

            Case "TBCLIENTES"
                Dgv1C.Columns(0).HeaderText = "Código"
                Dgv1C.Columns(1).HeaderText = "Nome/Razão"
                Dgv1C.Columns(2).HeaderText = "Fantasia"
                Dgv1C.Columns(3).HeaderText = "CPF"
                Dgv1C.Columns(4).HeaderText = "CNPJ"
                Dgv1C.Columns(5).HeaderText = "Cidade"
                Dgv1C.Columns(6).HeaderText = "Celular"
                Dgv1C.Columns(7).HeaderText = "Telefone"
                Dgv1C.Columns(8).HeaderText = "E-mail"
            Case "TBSUBGRUPOPRODUTO"
                Dgv1C.Columns(0).Width = 60
                Dgv1C.Columns(1).Width = 250
                Dgv1C.Columns(2).Width = 250

            Case "TBMARCAMODELO"
                Dgv1C.Columns(0).Width = 60
                Dgv1C.Columns(1).Width = 250
                Dgv1C.Columns(2).Width = 250

            ' Sets widths for columns 0 to 8 only; columns 9 to 11 get headers but keep their
            ' default width.
            Case "TBORCAMENTOS"
                Dgv1C.Columns(0).Width = 50
                Dgv1C.Columns(1).Width = 200
                Dgv1C.Columns(2).Width = 100
                Dgv1C.Columns(3).Width = 200
                Dgv1C.Columns(4).Width = 200
                Dgv1C.Columns(5).Width = 150
                Dgv1C.Columns(6).Width = 100
                Dgv1C.Columns(7).Width = 200
                Dgv1C.Columns(8).Width = 100
                Dgv1C.Columns(0).HeaderText = "Código"
                Dgv1C.Columns(1).HeaderText = "Cliente"
                Dgv1C.Columns(2).HeaderText = "CPF"
                Dgv1C.Columns(3).HeaderText = "CNPJ"
                Dgv1C.Columns(4).HeaderText = "Vendedor"
                Dgv1C.Columns(5).HeaderText = "Cond.Pgto."
                Dgv1C.Columns(6).HeaderText = "Vl. Total"
                Dgv1C.Columns(7).HeaderText = "Validade"
                Dgv1C.Columns(8).HeaderText = "Operação"
                Dgv1C.Columns(9).HeaderText = "Status"
                Dgv1C.Columns(10).HeaderText = "Data"
                Dgv1C.Columns(11).HeaderText = "Horário"

            ' Needs at least 41 columns, because index 39 and 40 are set directly; with fewer, the
            ' indexer throws ArgumentOutOfRangeException.
            Case "TBCLIENTEORCA"

                ' Hides every column except 0, 2, 3, 6, 7, 39 and 40; with 45 columns, 38 become
                ' hidden, and the seven kept columns keep their current Visible value.
                For i = 0 To Dgv1C.Columns.Count - 1
                    If i <> 0 And i <> 2 And i <> 3 And i <> 6 And i <> 7 And i <> 39 And i <> 40 Then
                        Dgv1C.Columns(i).Visible = False
                    End If
                Next

                Dgv1C.Columns(0).Width = 50
                Dgv1C.Columns(6).Width = 200
                Dgv1C.Columns(7).Width = 100
                Dgv1C.Columns(39).Width = 100
                Dgv1C.Columns(40).Width = 100

                Dgv1C.Columns(0).HeaderText = "Código"
                Dgv1C.Columns(6).HeaderText = "Nome/Razão"
                Dgv1C.Columns(2).HeaderText = "CNPJ"
                Dgv1C.Columns(3).HeaderText = "CPF"

                Dgv1C.Columns(39).HeaderText = "Site"
                Dgv1C.Columns(40).HeaderText = "E-mail"


            ' Same layout as TBCLIENTEORCA, with the same 41-column requirement.
            Case "TBOSPESQCLIENTE"

                For i = 0 To Dgv1C.Columns.Count - 1
                    If i <> 0 And i <> 2 And i <> 3 And i <> 6 And i <> 7 And i <> 39 And i <> 40 Then
                        Dgv1C.Columns(i).Visible = False
                    End If
                Next

                Dgv1C.Columns(0).Width = 50
                Dgv1C.Columns(6).Width = 200
                Dgv1C.Columns(7).Width = 100
                Dgv1C.Columns(39).Width = 100
                Dgv1C.Columns(40).Width = 100

                Dgv1C.Columns(0).HeaderText = "Código"
                Dgv1C.Columns(6).HeaderText = "Nome/Razão"
                Dgv1C.Columns(2).HeaderText = "CNPJ"
                Dgv1C.Columns(3).HeaderText = "CPF"

                Dgv1C.Columns(39).HeaderText = "Site"
                Dgv1C.Columns(40).HeaderText = "E-mail"

            Case "TBCORES"
                Dgv1C.Columns(0).HeaderText = "Código"
                Dgv1C.Columns(1).HeaderText = "Descrição"
                Dgv1C.Columns(2).Visible = False

            Case "TBTAMANHO"
                Dgv1C.Columns(0).HeaderText = "Código"
                Dgv1C.Columns(1).HeaderText = "Descrição"

            Case "TBCODSERV"
                Dgv1C.Columns(0).Width = 50
                Dgv1C.Columns(1).Width = 200
                Dgv1C.Columns(2).Width = 200
                Dgv1C.Columns(3).Width = 200
                Dgv1C.Columns(4).Width = 100
                Dgv1C.Columns(5).Width = 100

                Dgv1C.Columns(0).HeaderText = "Código"
                Dgv1C.Columns(1).HeaderText = "Defeito"
                Dgv1C.Columns(2).HeaderText = "Solução"
                Dgv1C.Columns(3).HeaderText = "Causa"
                Dgv1C.Columns(4).HeaderText = "Valor Médio"
                Dgv1C.Columns(5).HeaderText = "Tempo Médio"
            Case "TBOS"
                Dgv1C.Columns(0).HeaderText = "OS"
                Dgv1C.Columns(1).HeaderText = "Cliente"
                Dgv1C.Columns(2).HeaderText = "Fantasia"
                Dgv1C.Columns(3).HeaderText = "Equipamento"
                Dgv1C.Columns(4).HeaderText = "Marca"
                Dgv1C.Columns(5).HeaderText = "Série"
                Dgv1C.Columns(6).HeaderText = "Patrimônio"
                Dgv1C.Columns(7).HeaderText = "Entrada"
                Dgv1C.Columns(8).HeaderText = "Horário"
                Dgv1C.Columns(9).HeaderText = "Placa"
                Dgv1C.Columns(10).HeaderText = "IMEI"

                Dgv1C.Columns(9).Visible = vMostrarPlaca
                Dgv1C.Columns(10).Visible = vMostrarImei

            ' Handles any table without its own branch by reading each column's Name.
            Case Else
                Dim ix As Integer

                For ix = 0 To Dgv1C.ColumnCount - 1

                    ' Uppercases the first letter and keeps at most 30 further characters,
                    ' trimmed; for example "nomeCliente" becomes "NomeCliente". Mid is 1-based and
                    ' returns a shorter string for short names, so names of one character still
                    ' work.
                    Dgv1C.Columns(ix).HeaderText = Mid(Dgv1C.Columns(ix).Name.ToUpper, 1, 1) & Mid(Dgv1C.Columns(ix).Name, 2, 30).Trim

                    ' The prefix tests below all run in turn, so a name matching several takes the
                    ' last matching width; each test compares only the leading characters, so
                    ' "CODIGO" and "CODCLIENTE" both get width 40.
                    If Mid(Dgv1C.Columns(ix).Name.ToUpper, 1, 4) = "NOME" Then
                        Dgv1C.Columns(ix).Width = 200
                    End If

                    ' Headers for CPF and CNPJ are fully uppercased after the capitalising step
                    ' above, so "cpfCliente" shows as "CPFCLIENTE".
                    If Mid(Dgv1C.Columns(ix).Name.ToUpper, 1, 3) = "CPF" Then
                        Dgv1C.Columns(ix).Width = 50
                        Dgv1C.Columns(ix).HeaderText = Dgv1C.Columns(ix).HeaderText.ToUpper
                    End If

                    If Mid(Dgv1C.Columns(ix).Name.ToUpper, 1, 4) = "CNPJ" Then
                        Dgv1C.Columns(ix).Width = 60
                        Dgv1C.Columns(ix).HeaderText = Dgv1C.Columns(ix).HeaderText.ToUpper
                    End If

                    If Mid(Dgv1C.Columns(ix).Name.ToUpper, 1, 8) = "ENDERECO" Then
                        Dgv1C.Columns(ix).Width = 200
                    End If
                    If Mid(Dgv1C.Columns(ix).Name.ToUpper, 1, 3) = "COD" Then
                        Dgv1C.Columns(ix).Width = 40
                    End If

                    If Mid(Dgv1C.Columns(ix).Name.ToUpper, 1, 9) = "DESCRICAO" Then
                        Dgv1C.Columns(ix).Width = 200
                    End If

                    If Mid(Dgv1C.Columns(ix).Name.ToUpper, 1, 4) = "DATA" Then
                        Dgv1C.Columns(ix).Width = 60
                    End If

                    ' Any name starting with "ID", such as "IDPRODUTO", gets the header "Código"
                    ' in place of the derived one.
                    If Mid(Dgv1C.Columns(ix).Name.ToUpper, 1, 2) = "ID" Then
                        Dgv1C.Columns(ix).Width = 60
                        Dgv1C.Columns(ix).HeaderText = "Código"
                    End If

                Next

        End Select

        ' Repaints the grid so the new headers, widths and visibility appear at once.
        Dgv1C.Refresh()

    End Sub

    ''' <summary>
    ''' Closes only this form.
    ''' </summary>
    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub TxtBusca_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBusca.KeyPress

    End Sub

    ''' <summary>
    ''' Runs on every key release, arrows included, once the text is long enough: "ab" does nothing,
    ''' while "abc" filters.
    ''' </summary>
    Private Sub TxtBusca_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtBusca.KeyUp

        ' Key value 27 is Escape, which never triggers a filter.
        If e.KeyValue = 27 Then
            Exit Sub
        End If

        ' Text under three characters is not searched, which keeps very short terms from running
        ' the filter.
        If TxtBusca.Text.Length < 3 Then
            Exit Sub
        End If

        cmdFiltrar_Click(sender, e)

    End Sub

    Private Sub TxtBusca_TextChanged(sender As Object, e As EventArgs) Handles TxtBusca.TextChanged

    End Sub

    Private Sub cmbParam_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbParam.SelectedIndexChanged

    End Sub
End Class

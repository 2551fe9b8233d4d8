' Lets the user choose the receipt printer and up to six cash-drawer command strings, all kept in
' My.Settings. On load, carregaDados calls carregaImpressoras to fill the printer list, then
' replaces that selection with the saved printer or with parameter record 1, fills the six command
' boxes from settings, and lists the descriptions found in cat.tbcomandosgaveta. Leaving the
' description box copies that row's commands into the boxes, and Button2 writes every box back to
' My.Settings.
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Data
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports Npgsql

Public Class frmImpressoraCupom

    Private Sub cmdSair_Click(sender As Object, e As EventArgs) Handles cmdSair.Click
        Me.Close()
    End Sub
    Private Sub frmImpressoraCupom_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Configura controles do formulário
        ConfigForm(Me)
        carregaDados()

    End Sub
    Private Sub carregaDados()
        Dim cParametros As clnParametros
        ' The list must be filled first so that the Text assignment below can replace the default
        ' first-entry selection.
        carregaImpressoras()
        cParametros = New clnParametros()
        cParametros.Buscar("idparametro", 1)

        Try
            ' A non-empty saved printer wins. Otherwise record 1 supplies it with every "@" turned
            ' into "\", so "@@srv@cupom" becomes "\\srv\cupom". That value is then saved, so later
            ' loads take the first branch.
            If My.Settings.impcupom <> "" Then
                cboImpCupom.Text = My.Settings.impcupom
            Else
                If Not IsDBNull(cParametros.impcupom) Then
                    cboImpCupom.Text = Replace(cParametros.impcupom, "@", "\")
                    My.Settings.impcupom = cboImpCupom.Text
                    My.Settings.Save()
                End If
            End If
        Catch ex As Exception

        End Try
        ' A box keeps its designer text when its setting is empty, so an empty saved command never
        ' clears a box.
        Try
            If My.Settings.Nomecompimpcupom <> "" Then
                txtnomecompimpcupom.Text = My.Settings.Nomecompimpcupom
            End If

            If My.Settings.cmd1 <> "" Then
                txtComando1.Text = My.Settings.cmd1
            End If
            If My.Settings.cmd2 <> "" Then
                txtComando2.Text = My.Settings.cmd2
            End If
            If My.Settings.cmd3 <> "" Then
                txtComando3.Text = My.Settings.cmd3
            End If
            If My.Settings.cmd4 <> "" Then
                txtComando4.Text = My.Settings.cmd4
            End If
            If My.Settings.cmd5 <> "" Then
                txtComando5.Text = My.Settings.cmd5
            End If
            If My.Settings.cmd6 <> "" Then
                txtComando6.Text = My.Settings.cmd6
            End If
        Catch ex As Exception

        End Try

        Dim vDados As clsDados
        Dim rs1 As DataSet
        vDados = New clsDados
        rs1 = vDados.RetornarDataSet($"select * from cat.tbcomandosgaveta")
        ' The description list is rebuilt only when the table has rows; with none, the combo keeps
        ' whatever items it already had.
        If rs1.Tables(0).Rows.Count > 0 Then
            cbodescricao.Items.Clear()
            For i As Integer = 0 To rs1.Tables(0).Rows.Count - 1

                cbodescricao.Items.Add(rs1.Tables(0).Rows(i).Item("descricao"))
            Next
        End If


    End Sub
    Private Sub carregaImpressoras()
        cboImpCupom.Items.Clear()
        Dim Impressoras As Integer
        Dim X As Integer
        Dim PadrãoImpressora As Integer
        Dim vImpressora As New PrintDocument
        ' PadrãoImpressora is never assigned, so it stays 0 and the first installed printer is
        ' selected. With no printers installed, that assignment throws, and the empty Catch
        ' swallows it.
        Try 'Rotina
            ' Verificar Quantas impresoras ha
            Impressoras = PrinterSettings.InstalledPrinters.Count

            With PrinterSettings.InstalledPrinters
                ' Rodar os Nomes para cada impresora
                For X = 0 To Impressoras - 1
                    ' Mostrar no formulário
                    cboImpCupom.Items.Add(.Item(X))
                Next
            End With
            'Seleciona a primeira impressora da lista
            cboImpCupom.SelectedIndex = PadrãoImpressora

        Catch exp As Exception
        End Try
        'Libera a Variável do Objeto vImpressora
        vImpressora.Dispose()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            ' The computer name, the six commands and the printer text are saved together by one
            ' Save call. Any exception shows a single generic message.
            My.Settings.Nomecompimpcupom = txtnomecompimpcupom.Text
            My.Settings.cmd1 = txtComando1.Text
            My.Settings.cmd2 = txtComando2.Text
            My.Settings.cmd3 = txtComando3.Text
            My.Settings.cmd4 = txtComando4.Text
            My.Settings.cmd5 = txtComando5.Text
            My.Settings.cmd6 = txtComando6.Text
            My.Settings.impcupom = cboImpCupom.Text
            My.Settings.Save()
        Catch ex As Exception
            MsgBox("Não foi possível gravar esses parâmetros", MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub cbodescricao_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbodescricao.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' An empty description does nothing. Otherwise the text is matched exactly, with single quotes
    ''' doubled, so a typed description like Drawer's A is sent as 'Drawer''s A'.
    ''' </summary>
    Private Sub cbodescricao_LostFocus(sender As Object, e As EventArgs) Handles cbodescricao.LostFocus
        If cbodescricao.Text = "" Then
            Exit Sub
        End If
        Dim vDados As clsDados
        Dim rs1 As DataSet
        vDados = New clsDados
        rs1 = vDados.RetornarDataSet("select * from cat.tbcomandosgaveta where descricao = '" + Replace(cbodescricao.Text, "'", "''") + "';")
        If rs1.Tables(0).Rows.Count > 0 Then

            ' Commands are copied only when boxes 1 to 5 joined together equal box 6. With all six
            ' empty, both sides are "" and the copy runs. A command only in box 1, with box 6
            ' empty, blocks it. Each box is overwritten only by a non-null column, so a NULL
            ' column leaves its current text.
            If txtComando1.Text + txtComando2.Text + txtComando3.Text + txtComando4.Text + txtComando5.Text = txtComando6.Text + "" Then
                If Not IsDBNull(rs1.Tables(0).Rows(0).Item("comando1")) Then
                    txtComando1.Text = rs1.Tables(0).Rows(0).Item("comando1")
                End If
                If Not IsDBNull(rs1.Tables(0).Rows(0).Item("comando2")) Then
                    txtComando2.Text = rs1.Tables(0).Rows(0).Item("comando2")
                End If
                If Not IsDBNull(rs1.Tables(0).Rows(0).Item("comando3")) Then
                    txtComando3.Text = rs1.Tables(0).Rows(0).Item("comando3")
                End If
                If Not IsDBNull(rs1.Tables(0).Rows(0).Item("comando4")) Then
                    txtComando4.Text = rs1.Tables(0).Rows(0).Item("comando4")
                End If
                If Not IsDBNull(rs1.Tables(0).Rows(0).Item("comando5")) Then
                    txtComando5.Text = rs1.Tables(0).Rows(0).Item("comando5")
                End If
                If Not IsDBNull(rs1.Tables(0).Rows(0).Item("comando6")) Then
                    txtComando6.Text = rs1.Tables(0).Rows(0).Item("comando6")
                End If
            End If
        End If
        rs1.Dispose()

    End Sub
End Class

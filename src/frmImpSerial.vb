' Lets the user open a serial port, write text to it and watch what comes back, and also sends
' text or files straight to a printer through RawPrinterHelper. Loading fills the port and printer
' lists, and the open and close handlers switch the buttons so writing is enabled only while the
' port is open. Received data arrives on a worker thread and is marshalled onto the UI thread
' before it is appended to TextBox2. Every print path asks for the printer through a PrintDialog,
' while the combo box printer is only passed to modMileRo.impOSTextoGenerico.
Imports System.IO.Ports

Public Class frmImpSerial
    ''' <summary>
    ''' Filled by GetPortNames at load and used only to populate the port combo box.
    ''' </summary>
    Private myPort As Array

    Private Sub frmImpSerial_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        myPort = IO.Ports.SerialPort.GetPortNames()
        Me.portComoBox.Items.AddRange(myPort)
        ' Write and close stay disabled until Button2 opens the port.
        Me.writeButton.Enabled = False
        Button3.Enabled = False
        carregaImpressoras()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If Me.portComoBox.Text = "" Then
            MsgBox("Selecione uma porta antes!", vbExclamation, Me.Text)
        Else
            With SerialPort1
                .PortName = Me.portComoBox.Text
                .NewLine = Chr(13) + Chr(10)
                Try
                    ' If Open throws, for example because the port is busy or missing, the handler
                    ' exits before any button changes, so the form stays in the closed state.
                    .Open()
                Catch ex As Exception
                    MsgBox("Erro tentando abrir a porta serial..." + Chr(13) + ex.Message, vbCritical, Me.Text)
                    Exit Sub
                End Try
                Me.Button2.Enabled = False
                Me.writeButton.Enabled = True
                Me.Button3.Enabled = True
            End With

            Me.Button2.Enabled = False
            Me.writeButton.Enabled = True
            Me.Button3.Enabled = True
        End If
    End Sub

    Private Sub writeButton_Click(sender As Object, e As EventArgs) Handles writeButton.Click
        Try
            If Me.TextBox1.Text <> "" Then
                ' Non-empty TextBox1 text is wrapped between two modMileRo.ES + "4" sequences and
                ' ended with a bare carriage return; the NewLine set on open does not apply
                ' because Write, not WriteLine, is used.
                SerialPort1.Write(modMileRo.ES + "4" + Me.TextBox1.Text + modMileRo.ES + "4" + Chr(13))
            Else
                ' With no typed text, the output comes from impOSTextoGenerico for the fixed value
                ' "655", with False and the selected printer name.
                SerialPort1.Write(modMileRo.impOSTextoGenerico("655", False, Me.cboImpressora.Text))
            End If
        Catch ex As Exception
            MsgBox("Erro tentando enviar dados para a porta serial..." + Chr(13) + ex.Message, vbCritical, Me.Text)
        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' The IsOpen check lets Imprimir_Click reuse this handler whether or not the port was ever
        ' opened.
        If SerialPort1.IsOpen = True Then
            SerialPort1.Close()
        End If

        Me.Button2.Enabled = True
        Me.writeButton.Enabled = False
        Me.Button3.Enabled = False
    End Sub

    Private Sub SerialPort1_DataReceived(sender As Object, e As SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        ' ReadExisting returns whatever bytes are buffered, so one message may arrive split across
        ' several events.
        textoRecebido(SerialPort1.ReadExisting)
    End Sub

    ''' <summary>
    ''' Matches textoRecebido's signature so the method can be queued through BeginInvoke.
    ''' </summary>
    Delegate Sub setTextCallBack(ByVal [Text] As String)

    Private Sub textoRecebido(ByVal [text] As String)

        ' On a non-UI thread this calls itself again through BeginInvoke on the UI thread.
        ' BeginInvoke queues the call without waiting, and queued chunks keep their arrival order.
        If Me.TextBox2.InvokeRequired Then
            Dim x As New setTextCallBack(AddressOf textoRecebido)
            Me.BeginInvoke(x, New Object() {(text)})
        Else
            ' Appending each chunk puts split messages back together in the box.
            Me.TextBox2.Text &= text
        End If

    End Sub

    ''' <summary>
    ''' Lists installed printers, then sets the text from My.Settings.impcupom or, when that is
    ''' empty, from parameter row 1, caching that value in settings so later loads skip the lookup.
    ''' </summary>
    Private Sub carregaImpressoras()
        Me.cboImpressora.Items.Clear()
        Dim X As Integer
        Dim tot As Integer, i As Integer
        Dim p10 As New Printing.PrintDocument()
        Dim impressoras As Printing.PrinterSettings.StringCollection

        Try
            tot = Printing.PrinterSettings.InstalledPrinters.Count
            impressoras = Printing.PrinterSettings.InstalledPrinters

            '  Now list them all
            For i = 0 To tot - 1
                Me.cboImpressora.Items.Add(impressoras(i))
            Next

            ' X is still 0, so the first printer is selected; with no printers this throws, and
            ' the empty Catch ignores it so the settings lookup still runs.
            Me.cboImpressora.SelectedIndex = X
        Catch ex As Exception
        End Try

        Try
            'pega a impressora padrão
            If My.Settings.impcupom <> "" Then
                Me.cboImpressora.Text = My.Settings.impcupom
            Else

                Dim dP As New clnParametros

                dP.Buscar("idparametro", 1)

                If Not IsDBNull(dP.impcupom) Then

                    ' Stored names use "@" where the path needs "\"; adding the item first lets a
                    ' name that is not installed still appear and be selected.
                    Me.cboImpressora.Items.Add(Replace(dP.impcupom, "@", "\"))

                    Me.cboImpressora.Text = Replace(dP.impcupom, "@", "\")

                    My.Settings.impcupom = Me.cboImpressora.Text
                    My.Settings.Save()
                End If

                dP = Nothing
            End If
        Catch ex As Exception
        End Try

        p10.Dispose()
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim openFileDialog As New OpenFileDialog
        If openFileDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            Dim printDialog As PrintDialog = New PrintDialog
            printDialog.PrinterSettings = New Printing.PrinterSettings
            If printDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                Try
                    ' The file's bytes go unchanged to the printer picked in the dialog.
                    RawPrinterHelper.SendFileToPrinter(printDialog.PrinterSettings.PrinterName, openFileDialog.FileName)
                Catch ex As System.Exception
                    MsgBox("Erro tentando enviar dados para o driver da impressora..." + Chr(13) + ex.Message, vbCritical, Me.Text)
                End Try
            End If
        End If
    End Sub

    Private Sub Imprimir_Click(sender As Object, e As EventArgs) Handles Imprimir.Click
        ' Closes the serial port and resets the buttons first, just as Button3 does.
        Button3_Click(sender, e)

        Dim pTexto As String
        Dim tt As String
        ' With TextBox1 empty, a two-line sample separated by CRLF is printed instead.
        tt = "         Hello, this is a test" & Chr(13) & Chr(10)
        tt = tt + "         Second line"
        pTexto = tt
        If Me.TextBox1.Text <> "" Then
            pTexto = Me.TextBox1.Text
        End If


        imprimeTexto(pTexto)

    End Sub

    Private Sub imprimeTexto(ByVal pTexto As String)
        ' Empty text returns before any dialog is shown.
        If pTexto = "" Then Exit Sub

        Dim printDialog As PrintDialog = New PrintDialog()
        Try
            printDialog.PrinterSettings = New Printing.PrinterSettings

            'select your printer
            If printDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

                'Send a printer-specific to the printer.
                RawPrinterHelper.SendStringToPrinter(printDialog.PrinterSettings.PrinterName, pTexto)

            End If

        Catch ex As System.Exception
            MsgBox("Erro tentando enviar dados para o driver da impressora..." + Chr(13) + ex.Message, vbCritical, Me.Text)

        End Try

    End Sub

    Private Sub imprimeArquivo(ByVal pNomeArquivo As String)
        If pNomeArquivo = "" Then Exit Sub

        Dim printDialog As PrintDialog = New PrintDialog()
        Try
            printDialog.PrinterSettings = New Printing.PrinterSettings

            'select your printer
            If printDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

                'Send a printer-specific to the printer.
                RawPrinterHelper.SendFileToPrinter(printDialog.PrinterSettings.PrinterName, pNomeArquivo)

            End If

        Catch ex As System.Exception
            MsgBox("Erro tentando enviar dados para o driver da impressora..." + Chr(13) + ex.Message, vbCritical, Me.Text)

        End Try
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If Not IsNumeric(Me.txtOS.Text) Then
            MsgBox("Informe um número de OS válido", vbExclamation, Me.Text)
            ' The box is cleared so the user must type a new number.
            Me.txtOS.Text = ""
            Exit Sub
        End If

        Dim sNomeArquivo As String
        ' Here the second argument is True and the result is used as a file name; an empty result
        ' skips printing entirely.
        sNomeArquivo = modMileRo.impOSTextoGenerico(Me.txtOS.Text, True, Me.cboImpressora.Text)

        If sNomeArquivo <> "" Then
            imprimeArquivo(sNomeArquivo)
        End If
    End Sub

End Class

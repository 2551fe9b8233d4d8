' Prints the receipt for one service order: it loads the order's report data into dsPrint, hooks
' rptCupom to pdoc's PrintPage, and then prints directly or shows a preview. If no rows come back,
' the user is warned and the form closes. The receipt printer name is read from user settings, or
' else from parameter record 1, which is then cached in those settings.
Imports Telegram.Bot
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient

Partial Public Class frmOrdemServico
    Inherits System.Windows.Forms.Form

    Private Sub imprimeCupom(pIdOS As Int32)

        Dim direto As Boolean = True
        ' The page counter restarts at 1 on every call, before printing begins.
        paginaAtual = 1
        Dim clnMedico As New clnOs
        dsPrint = clnMedico.PesquisarRPT("tbos.idos", "=", pIdOS, "System.Integer")
        If dsPrint.Tables(0).Rows.Count = 0 Then
            MsgBox("Não há OS para impressão", vbExclamation, Me.Text)
            dsPrint.Dispose()
            dsPrint = Nothing
            clnMedico = Nothing
            Me.Close()
        Else
            Try

                MostrarCaixaDeImpressoras = False
                AddHandler pdoc.PrintPage, AddressOf rptCupom
                ' A checked box means print without preview; unchecked means preview.
                direto = Not chkDiretoImp.Checked
                Dim impcupom As String = ""
                ' Any failure while reading the printer name is ignored and leaves impcupom empty,
                ' which falls through to the printer dialog.
                Try
                    If My.MySettings.Default.impcupom <> "" Then
                        impcupom = My.MySettings.Default.impcupom
                    Else
                        Dim p As New clnParametros
                        p.Buscar("idparametro", 1)
                        If p.NumRegistros = 1 Then
                            If Not IsDBNull(p.impcupom) Then
                                ' The stored name uses "@" for "\", so "@@srv@cupom" becomes
                                ' "\\srv\cupom".
                                impcupom = Replace(p.impcupom, "@", "\")
                                My.MySettings.Default.impcupom = impcupom
                                My.Settings.Save()
                            End If
                        End If
                    End If
                Catch ex As Exception

                End Try

                If Not direto Then
                    Dim prtDialog As New PrintDialog
                    prtDialog.Document = pdoc

                    ' A known printer gets the job with no dialog; otherwise the user picks one,
                    ' and cancelling prints nothing.
                    If impcupom <> "" Then
                        pdoc.PrinterSettings.PrinterName = impcupom
                        pdoc.Print()
                    Else
                        Dim res As DialogResult = prtDialog.ShowDialog()
                        If res = DialogResult.OK Then
                            pdoc.Print()
                        End If
                    End If

                Else
                    Dim prtPreviewDialog As New PrintPreviewDialog
                    With prtPreviewDialog
                        .Document = pdoc
                        .PrintPreviewControl.Zoom = 1.0
                        .Text = "Comanda"
                        .ShowIcon = False
                        .WindowState = FormWindowState.Maximized
                    End With
                    prtPreviewDialog.ShowInTaskbar = True
                    prtPreviewDialog.ShowDialog()
                    prtPreviewDialog.Dispose()

                End If
            Catch ex As Exception
                ' Print errors show the message and stack trace, and the form stays open.
                MsgBox(ex.Message & vbNewLine & ex.StackTrace, vbCritical)
            End Try
        End If

    End Sub
End Class

''' <summary>
''' Shows two message-interval settings in masked boxes on load, and writes them back to the
''' application settings when Button1 is clicked.
''' </summary>
Public Class frmWhatsAppConfig

    Private Sub frmWhatsAppConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ConfigForm(Me)

        Try
            mskTempoEntreMsgAuto.Text = My.MySettings.Default.TempoEntreMsgAuto
            mskTempoEntreMsgManual.Text = My.MySettings.Default.TempoEntreMsgManual

        Catch ex As Exception
            ' If reading either setting throws, both boxes get the defaults 400 and 100.
            mskTempoEntreMsgAuto.Text = 400
            mskTempoEntreMsgManual.Text = 100
        End Try

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' If either box is not numeric, an error is shown and the form stays open without saving.
        If Not IsNumeric(mskTempoEntreMsgAuto.Text) Or Not IsNumeric(mskTempoEntreMsgManual.Text) Then
            MsgBox("Informe um número válido", vbCritical, Me.Text)
            Exit Sub
        End If

        Try
            My.MySettings.Default.TempoEntreMsgAuto = mskTempoEntreMsgAuto.Text
            My.MySettings.Default.TempoEntreMsgManual = mskTempoEntreMsgManual.Text
        Catch ex As Exception
            MsgBox("Erro gravando configuração no Windows", vbCritical, Me.Text)
        End Try

        ' This is reached after a failed write too, so the form closes even then.
        Me.Close()
    End Sub
End Class

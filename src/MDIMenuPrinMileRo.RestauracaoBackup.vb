Partial Class MDIMenuPrinMileRo

    ''' <summary>
    ''' Restores a backup over the data of now (Cuidado): administrators only, after confirming, from
    ''' a file of the backups folder (frmBackup.restaurarBackup).
    ''' </summary>
    Private Sub RestaurarCópiaDeSegurançaCuidadoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestaurarCópiaDeSegurançaCuidadoToolStripMenuItem.Click
        If vAdmin <> "3" Then Exit Sub
        If MsgBox("Confirma a RESTAURAÇÃO da cópia de segurança?" & vbCr & "Os dados atuais serão substituídos pelos da cópia. Essa operação é irreversível", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Restaurar Cópia de Segurança") <> MsgBoxResult.Yes Then
            Exit Sub
        End If
        Dim ofdCopia As New OpenFileDialog With {.Filter = "Cópia de segurança (*.gz;*.bkp)|*.gz;*.bkp", .InitialDirectory = My.Settings.localSalvarBackup}
        If ofdCopia.ShowDialog <> DialogResult.OK Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        If frmBackup.restaurarBackup(ofdCopia.FileName) Then
            MsgBox("Restauração concluída", MsgBoxStyle.Information, "Restaurar Cópia de Segurança")
        End If
        Me.Cursor = Cursors.Default
    End Sub

End Class

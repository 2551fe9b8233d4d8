''' <summary>
''' Licence registration, opened from frmParametros with the licence shown there (key, validity,
''' workstations, version, company name and system profile). A new key goes to the maker's licence
''' server, whose answer is shown: this program checks no key and writes no licence.
''' </summary>
Public Class frmRegistro

    Private Sub frmRegistro_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ConfigForm(Me)
    End Sub

    Private Sub btnRegistrar_Click(sender As Object, e As EventArgs) Handles btnRegistrar.Click
        If txtchave.Text.Trim = "" Then
            MsgBox("Informe a nova chave do produto", MsgBoxStyle.Information, Me.Text)
            txtchave.Focus()
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim vResposta As String = ServidorLicencas.Registrar(txtchave.Text.Trim, txtnomerazao.Text.Trim, cbosysperf.SelectedIndex, txtversaosistema.Text)
        Me.Cursor = Cursors.Default
        MsgBox(vResposta, MsgBoxStyle.Exclamation, Me.Text)
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class

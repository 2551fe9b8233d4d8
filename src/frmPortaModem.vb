' Lists port names COM0 to COM25, preselects the port stored in parameter record 1, and on
' Conectar stores the chosen text in vPortaModemSMS and closes.
Imports System.IO.Ports
Public Class frmPortaModem
    Private Sub FrmPortaModem_Load(sender As Object, e As EventArgs) Handles Me.Load
        ConfigForm(Me)
        txtPorta.Items.Clear()
        For n = 0 To 25
            txtPorta.Items.Add("COM" & n.ToString)
        Next


        Dim dParametro As New clnParametros
        dParametro.Buscar("idparametro", 1)

        ' If the stored port matches no listed name, the selection is left unchanged.
        For n = 0 To txtPorta.Items.Count - 1
            If txtPorta.Items.Item(n).ToString = dParametro.portasms Then
                txtPorta.SelectedIndex = n
                Exit For
            End If
        Next
    End Sub

    Private Sub BtnConectar_Click(sender As Object, e As EventArgs) Handles btnConectar.Click
        vPortaModemSMS = txtPorta.Text

        Me.Close()
    End Sub
End Class

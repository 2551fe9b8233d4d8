Public Class frmLinkVenda
    ' The shop's address comes from the setting urlLoja (this machine by default).
    Friend vlinkCompra As String = ""
    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub frmLinkVenda_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ConfigForm(Me)
    End Sub

    Private Sub btnSingle_Click(sender As Object, e As EventArgs) Handles btnSingle.Click
        vlinkCompra = My.Settings.urlLoja & "produto/cat-single"
        ' Passing a URL to Process.Start opens the default browser because .NET Framework uses
        ' shell execution by default.
        abreLinkCompra()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        vlinkCompra = My.Settings.urlLoja & "produto/cat-pro"
        abreLinkCompra()
    End Sub

    ''' <summary>Opens the shop in the browser; where none can be opened (Mono finds none here), shows its address.</summary>
    Private Sub abreLinkCompra()
        Try
            System.Diagnostics.Process.Start(vlinkCompra)
        Catch ex As System.ComponentModel.Win32Exception
            MsgBox("Não foi possível abrir o navegador." & vbCr & "Acesse: " & vlinkCompra, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

End Class

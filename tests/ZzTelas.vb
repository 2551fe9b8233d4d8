Imports System.Globalization
Imports System.Threading
Public Class ZzTelas
    <Fact>
    Public Sub Fotos()
        Conectar()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        vAdmin = "3" : vAberturaCaixa = 1
        For Each f As Form In {New frmContasAReceber, New frmContasAPagar, New frmConsultaContasAPagar, New frmRepetirConta, New frmcaixaabertura, New frmcaixafechamento, New frmcaixamovimento, New frmComissoes, New frmConsultaContasAReceber, New frmVales, New frmValesAcerto, New frmFluxodeCaixa, New frmLancarComissoes}
            Try
                f.Show() : Application.DoEvents()
                If f.Name = "frmContasAReceber" Then f.Controls.Find("GroupBox3", True)(0).Visible = True : f.Height = 473 : Application.DoEvents()
                IO.File.AppendAllText("/tmp/tela-sizes.txt", f.Name & " H=" & f.Height & " client=" & f.ClientSize.ToString & " gb2=" & If(f.Controls.Find("GroupBox2", False).Length > 0, f.Controls.Find("GroupBox2", False)(0).Bounds.ToString, "") & vbLf)
                f.Location = New System.Drawing.Point(0, 0) : Application.DoEvents() : Thread.Sleep(300) : Application.DoEvents()
                Process.Start("import", "-window root -crop " & (f.Width + 10) & "x" & (f.Height + 10) & "+0+0 /tmp/tela-" & f.Name & ".png").WaitForExit()
                f.Close()
            Catch ex As Exception
                IO.File.WriteAllText("/tmp/tela-" & f.Name & ".err", ex.ToString)
            End Try
        Next
    End Sub
End Class

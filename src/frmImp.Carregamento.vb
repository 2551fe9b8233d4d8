' Prepares the report viewer on load, clearing and resetting it before carregaDados fills it under
' a wait cursor.
Partial Public Class frmImp
    Inherits System.Windows.Forms.Form

    Private Sub frmImp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only frmOrdemServico and frmImprimeCotacao owners keep their PDF checkbox settings.
        If Me.Owner.Name <> "frmOrdemServico" And Me.Owner.Name <> "frmImprimeCotacao" Then
            chkGerarPDF.Checked = False
            chkNaoMostrar.Checked = False
        End If

        modMileRo.vNomeArquivoPDFGerado = ""
        Me.Cursor = Cursors.WaitCursor
        ReportViewer1.Clear()
        ReportViewer1.Reset()
        carregaDados()
        Me.Cursor = Cursors.Default
    End Sub

End Class

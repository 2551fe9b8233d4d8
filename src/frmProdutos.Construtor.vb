Partial Public Class frmProdutos
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer

    Dim isMouseDown As Boolean = False
    Dim vCasasDecimais As Integer = 2

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Skipped when called from the finalizer, where managed components may already be
        ' finalized.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Always runs so the base form frees its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class

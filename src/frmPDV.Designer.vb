Partial Class frmPDV
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private vCasasDecimais As Int32 = 2
    Private vKitProdutos As Boolean = False
    Private vEncontrouVariacaoPeloCodigoDeBarras As Boolean = False

    Private WithEvents pdoc As New Printing.PrintDocument 'documento que será imprimido
    Private paginaAtual As Integer = 1 'indica qual é a página atual
    Dim MostrarCaixaDeImpressoras As Boolean = False

    Dim printer As New System.Drawing.Printing.PrinterSettings
    Dim vImpressoraCupom As String = ""

End Class

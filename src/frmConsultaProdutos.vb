' Declares part of a form whose constructor builds its controls, which keeps two datasets, a mouse
' flag and a column-name string per instance, and which releases its designer components when
' disposed.
Imports System.Drawing.Printing
Partial Public Class frmConsultaProdutos
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents descricao As DataGridViewTextBoxColumn

    Dim isMouseDown As Boolean = False
    Dim vcampoDescricao As String = "tbprodutos.descricao"
    Dim ds As New DataSet
    Dim dsPrc As New DataSet

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Nothing check skips releasing components when no container exists, while base
        ' disposal still runs on every path.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class

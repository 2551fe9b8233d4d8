' Keeps per-form state fields with default values, and releases the form's component container
' together with the base Form when the form is disposed.
Imports System.ComponentModel
Imports Npgsql
Imports NpgsqlTypes

Partial Public Class frmOrcamentoServ
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim isMouseDown As Boolean = False

    Private strMsgSMS As New Text.StringBuilder()

    Private vCondicaoPadraoCliente As Integer = 0
    Private mAdiantamento As Decimal = 0
    Private vCasasDecimais As Integer = 2

    Private vPerecivel As Boolean = False

    Private vKitProdutos As Boolean = False

    Private vEncontrouVariacaoPeloCodigoDeBarras As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit dispose (disposing True); a finalizer pass
        ' skips them, and a Nothing container is also skipped.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Form is disposed last in every case, after the components have been released.
        MyBase.Dispose(disposing)
    End Sub

End Class

''' <summary>
''' Form for choosing a system table to print.
''' </summary>
Public Class frmImpTabelas
    ''' <summary>
    ''' Imprimir button click; cboTabela may still have no selection.
    ''' </summary>
    Private Sub cmdFiltrar_Click(sender As Object, e As EventArgs) Handles cmdFiltrar.Click

    End Sub

    Private Sub frmImpTabelas_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class

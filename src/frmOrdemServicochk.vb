''' <summary>
''' Checklist of a service order: the code is the order's (the TBOSCHK search lists the orders), and the
''' list brings the items of its equipment type to check. Alterar saves the checks; Excluir deletes them.
''' </summary>
Public Class frmOrdemServicochk

    Protected Overrides Function Carregar(ByVal Codigo As String) As Boolean
        Dim Chk As New clnOschk
        Chk.BuscarOs(CInt(Codigo))
        If Chk.NumRegistros = 0 Then Return False
        Label2.Text = Chk.cliente & " - " & Chk.equipamento
        dgvItens.Rows.Clear()
        For Each Item As DataRow In Chk.Pesquisar(CInt(Codigo)).Tables(0).Rows
            dgvItens.Rows.Add(Item("tipo"), Item("iditem"), Item("descricao"), CBool(Item("marcado")), Item("observacao"))
        Next
        Return True
    End Function

    Protected Overrides Sub Alterar(ByVal Codigo As String)
        dgvItens.EndEdit()
        Dim Chk As New clnOschk
        Chk.Excluir(CInt(Codigo))
        For Each Item As DataGridViewRow In dgvItens.Rows
            Chk.Gravar(CInt(Codigo), Item.Cells("tipo").Value, Item.Cells("iditem").Value, CBool(Item.Cells("marcado").Value), Item.Cells("observacao").Value & "")
        Next
    End Sub

    Protected Overrides Sub Excluir(ByVal Codigo As String)
        Dim Chk As New clnOschk
        Chk.Excluir(CInt(Codigo))
    End Sub

    Protected Overrides Function Critica() As String
        Return ""
    End Function

    ''' <summary>With no order on screen, the list is empty.</summary>
    Private Sub txtCodigo_TextChanged(sender As Object, e As EventArgs) Handles txtCodigo.TextChanged
        If Not IsNumeric(txtCodigo.Text) Then
            Label2.Text = ""
            dgvItens.Rows.Clear()
        End If
    End Sub

End Class

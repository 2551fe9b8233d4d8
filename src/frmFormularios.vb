''' <summary>
''' Handles a record keyed by idformulario. A new record starts with descricaooutro empty, and a
''' lookup sets the key and loads the record through Buscar2 by that column. Saving is refused, one
''' line per field, while the description or form name is blank after trimming.
''' </summary>
Public Class frmFormularios

    Protected Overrides Function NovoDados() As Object
        Return New clnFormularios With {.descricaooutro = ""}
    End Function

    Protected Overrides Sub Buscar(ByVal Dados As Object, ByVal Codigo As String)
        Dados.idformulario = CInt(Codigo)
        Dados.Buscar2("idformulario", CInt(Codigo).ToString)
    End Sub

    Protected Overrides Function Critica() As String
        Dim Erros As String = ""
        If txtDescricao.Text.Trim = "" Then Erros &= "Descrição do formulário é obrigatório" & Environment.NewLine
        If GroupBox1.Controls("txtNomeForm").Text.Trim = "" Then Erros &= "Nome do formulário é obrigatório" & Environment.NewLine
        Return Erros
    End Function

End Class

''' <summary>
''' Binds the register screen to clnAlmoxarifados records and refuses saving while the name field is
''' blank.
''' </summary>
Public Class frmAlmoxarifados

    Protected Overrides Function NovoDados() As Object
        Return New clnAlmoxarifados
    End Function

    Protected Overrides Function Critica() As String
        If txtDescricao.Text.Trim = "" Then Return "Nome é obrigatório" & Environment.NewLine
        Return ""
    End Function

End Class

Public Class frmCodServicos

    Protected Overrides Function NovoDados() As Object
        Return New clnCodserv
    End Function

    ''' <summary>O serviço é o defeito com sua causa e sua solução; não tem descrição própria.</summary>
    Protected Overrides Function Critica() As String
        If GroupBox1.Controls("lbliddefeito").Text = "" Then Return "Defeito é obrigatório" & Environment.NewLine
        Return ""
    End Function

End Class

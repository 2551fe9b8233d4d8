Public Class frmCodServicos

    Protected Overrides Function NovoDados() As Object
        Return New clnCodserv
    End Function

    ''' <summary>The service is the defect with its cause and its solution; it has no description of its own.</summary>
    Protected Overrides Function Critica() As String
        If GroupBox1.Controls("lbliddefeito").Text = "" Then Return "Defeito é obrigatório" & Environment.NewLine
        Return ""
    End Function

End Class

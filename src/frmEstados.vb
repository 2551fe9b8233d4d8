''' <summary>
''' Supplies a new clnEstados as the form's data and adds a UF rule to the inherited validation
''' messages.
''' </summary>
Public Class frmEstados

    Protected Overrides Function NovoDados() As Object
        Return New clnEstados
    End Function

    Protected Overrides Function Critica() As String
        Dim Erros As String = MyBase.Critica()
        ' The text is trimmed first, so " SP " passes, while "S1" or "SPX" adds this message.
        If Not txtuf.Text.Trim Like "[A-Z][A-Z]" Then Erros &= "UF deve ter duas letras" & Environment.NewLine
        Return Erros
    End Function

End Class

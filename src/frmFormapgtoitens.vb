''' <summary>
''' Supplies a fresh clnFormapgtoitens for each new record and refuses to save it, with one message
''' line per problem, while the payment condition or payment method code label in GroupBox1 is
''' empty.
''' </summary>
Public Class frmFormapgtoitens

    Protected Overrides Function NovoDados() As Object
        Return New clnFormapgtoitens
    End Function

    Protected Overrides Function Critica() As String
        Dim Erros As String = ""
        If GroupBox1.Controls("lblcodcondicoespgto").Text = "" Then Erros &= "Condição de pagamento é obrigatório" & Environment.NewLine
        If GroupBox1.Controls("lblidformaefetivapg").Text = "" Then Erros &= "Forma de pagamento é obrigatório" & Environment.NewLine
        Return Erros
    End Function

End Class

''' <summary>
''' Gives the inherited screen a clnCondicoesPgto as its data object, and appends the instalment
''' checks to the base validation's messages.
''' </summary>
Public Class frmcondicoespgto

    Protected Overrides Function NovoDados() As Object
        Return New clnCondicoesPgto
    End Function

    ''' <summary>The instalments: at least one; with more than one, the interval between them in days.</summary>
    Protected Overrides Function Critica() As String
        Dim Erros As String = MyBase.Critica()
        Dim Parcelas As String = GroupBox1.Controls("txtqtdparcelas").Text
        ' A non-numeric count or one below 1 fails here. The interval is checked only when there
        ' is more than one instalment, so "3" with an empty interval (Val gives 0) is refused.
        If Not IsNumeric(Parcelas) OrElse CInt(Parcelas) < 1 Then
            Erros &= "Informe a quantidade de parcelas (1 ou mais)" & Environment.NewLine
        ElseIf CInt(Parcelas) > 1 AndAlso Val(GroupBox1.Controls("txtintervaloparcelas").Text) < 1 Then
            Erros &= "Informe o intervalo em dias entre as parcelas" & Environment.NewLine
        End If
        Return Erros
    End Function

End Class

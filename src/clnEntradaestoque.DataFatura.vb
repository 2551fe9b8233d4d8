Partial Public Class clnEntradaestoque
    ''' <summary>Marks the entry's invoices as sent to the payables today.</summary>
    Public Sub AtualizaDataFatura()
        Call New clsDados().ExecutarComando("update " & vNomeEsquema & "tbentradaestoque set dataatualizacaofatura=@p0 where identradaestoque=@p1", Date.Today, identradaestoque)
    End Sub
End Class

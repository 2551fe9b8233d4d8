''' <summary>The bills (duplicatas) of each stock entry (table tbentradaestoquefaturas).</summary>
Public Class clnEntradaestoquefaturas

    Public Property identradaestoque As Integer
    Public Property numero As String = ""
    Public Property valor As Decimal
    Public Property vencimento As Date
    Public Property moradia As Decimal
    Public Property multa As Decimal
    Public Property referentea As Integer

    ''' <summary>
    ''' identradaestoquefaturas is left out of the insert, so it is not set from this object.
    ''' identradaestoque must hold the entry the bill belongs to.
    ''' </summary>
    Public Sub Gravar()
        Dim dd As New clsDados
        dd.ExecutarComando("insert into " & vNomeEsquema & "tbentradaestoquefaturas (identradaestoque, numero, valor, vencimento, moradia, multa, referentea) " &
                           "values (@p0, @p1, @p2, @p3, @p4, @p5, @p6)", identradaestoque, numero, valor, vencimento, moradia, multa, referentea)
    End Sub

End Class

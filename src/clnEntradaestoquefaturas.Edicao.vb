''' <summary>The members the stock-entry screen uses to list, show, change and remove the invoices of an entry.</summary>
Partial Public Class clnEntradaestoquefaturas
    Public Property identradaestoquefaturas As Integer
    Public Property NumRegistros As Double

    ''' <summary>
    ''' Loads the first matching bill and sets NumRegistros to the count. Only vencimento is checked
    ''' for null; numero is joined with an empty string so that a null becomes "".
    ''' </summary>
    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim ds As DataSet = New clsDados().RetornarDataSet("select * from " & vNomeEsquema & "tbentradaestoquefaturas where " & Campo & "=@p0", ValorAProcurar)
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros = 0 Then Exit Sub
        Dim r As DataRow = ds.Tables(0).Rows(0)
        identradaestoquefaturas = r("identradaestoquefaturas")
        identradaestoque = r("identradaestoque")
        numero = r("numero") & ""
        valor = r("valor")
        If Not IsDBNull(r("vencimento")) Then vencimento = r("vencimento")
        moradia = r("moradia")
        multa = r("multa")
        referentea = r("referentea")
    End Sub

    Public Sub Editar()
        ' identradaestoque is not in the set list, so a bill stays attached to its entry. Every
        ' other column is overwritten from the properties.
        Call New clsDados().ExecutarComando("update " & vNomeEsquema & "tbentradaestoquefaturas set numero=@p0, valor=@p1, vencimento=@p2, moradia=@p3, multa=@p4, referentea=@p5 " &
                                            "where identradaestoquefaturas=@p6", numero, valor, vencimento, moradia, multa, referentea, identradaestoquefaturas)
    End Sub

    Public Sub Excluir()
        Call New clsDados().ExecutarComando("delete from " & vNomeEsquema & "tbentradaestoquefaturas where identradaestoquefaturas=@p0", identradaestoquefaturas)
    End Sub

    Public Function Pesquisar(ByVal pIdEntrada As Integer) As DataSet
        ' The bills of one entry, earliest due date first; the key breaks ties between equal
        ' dates.
        Return New clsDados().RetornarDataSet("select * from " & vNomeEsquema & "tbentradaestoquefaturas where identradaestoque=@p0 order by vencimento, identradaestoquefaturas", pIdEntrada)
    End Function
End Class

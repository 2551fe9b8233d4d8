''' <summary>Label layouts (table tbetiquetas): paper, margins, size, barcode and the six printed fields
''' (c1 to c6: the content; nf, tf, bf: font, size and bold of each). uso tells what it is for (1: service orders).</summary>
Public Class clnEtiquetas

    Public Property idetiqueta As Integer
    Public Property descricao As String = ""
    Public Property margemsuperior As Decimal
    Public Property margemlateral As Decimal
    Public Property distanciavertical As Decimal
    Public Property distanciahorizontal As Decimal
    Public Property alturadaetiqueta As Decimal
    Public Property larguradaetiqueta As Decimal
    Public Property alturacb As Decimal
    Public Property larguracb As Decimal
    Public Property etiquetaporlinha As Integer
    Public Property linhasporpagina As Integer
    Public Property alturapapel As Decimal
    Public Property largurapapel As Decimal
    Public Property uso As Integer
    Public Property c1 As Integer
    Public Property c2 As Integer
    Public Property c3 As Integer
    Public Property c4 As Integer
    Public Property c5 As Integer
    Public Property c6 As Integer
    Public Property nf1 As String = ""
    Public Property nf2 As String = ""
    Public Property nf3 As String = ""
    Public Property nf4 As String = ""
    Public Property nf5 As String = ""
    Public Property nf6 As String = ""
    Public Property tf1 As Decimal
    Public Property tf2 As Decimal
    Public Property tf3 As Decimal
    Public Property tf4 As Decimal
    Public Property tf5 As Decimal
    Public Property tf6 As Decimal
    Public Property bf1 As Boolean
    Public Property bf2 As Boolean
    Public Property bf3 As Boolean
    Public Property bf4 As Boolean
    Public Property bf5 As Boolean
    Public Property bf6 As Boolean
    Public Property NumRegistros As Integer

    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim dd As New clsDados
        Dim ds As DataSet = dd.RetornarDataSet("select * from " & vNomeEsquema & "tbetiquetas where " & Campo & "=@p0", ValorAProcurar)
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros = 0 Then Exit Sub
        Dim r As DataRow = ds.Tables(0).Rows(0)
        idetiqueta = r("idetiqueta")
        ' Every column except the key is null-guarded. A null leaves the property at its prior
        ' value: "", 0 or False on a fresh object, or the previous layout's value on a reused one.
        If Not IsDBNull(r("descricao")) Then descricao = r("descricao")
        If Not IsDBNull(r("margemsuperior")) Then margemsuperior = r("margemsuperior")
        If Not IsDBNull(r("margemlateral")) Then margemlateral = r("margemlateral")
        If Not IsDBNull(r("distanciavertical")) Then distanciavertical = r("distanciavertical")
        If Not IsDBNull(r("distanciahorizontal")) Then distanciahorizontal = r("distanciahorizontal")
        If Not IsDBNull(r("alturadaetiqueta")) Then alturadaetiqueta = r("alturadaetiqueta")
        If Not IsDBNull(r("larguradaetiqueta")) Then larguradaetiqueta = r("larguradaetiqueta")
        If Not IsDBNull(r("alturacb")) Then alturacb = r("alturacb")
        If Not IsDBNull(r("larguracb")) Then larguracb = r("larguracb")
        If Not IsDBNull(r("etiquetaporlinha")) Then etiquetaporlinha = r("etiquetaporlinha")
        If Not IsDBNull(r("linhasporpagina")) Then linhasporpagina = r("linhasporpagina")
        If Not IsDBNull(r("alturapapel")) Then alturapapel = r("alturapapel")
        If Not IsDBNull(r("largurapapel")) Then largurapapel = r("largurapapel")
        If Not IsDBNull(r("uso")) Then uso = r("uso")
        If Not IsDBNull(r("c1")) Then c1 = r("c1")
        If Not IsDBNull(r("c2")) Then c2 = r("c2")
        If Not IsDBNull(r("c3")) Then c3 = r("c3")
        If Not IsDBNull(r("c4")) Then c4 = r("c4")
        If Not IsDBNull(r("c5")) Then c5 = r("c5")
        If Not IsDBNull(r("c6")) Then c6 = r("c6")
        If Not IsDBNull(r("nf1")) Then nf1 = r("nf1")
        If Not IsDBNull(r("nf2")) Then nf2 = r("nf2")
        If Not IsDBNull(r("nf3")) Then nf3 = r("nf3")
        If Not IsDBNull(r("nf4")) Then nf4 = r("nf4")
        If Not IsDBNull(r("nf5")) Then nf5 = r("nf5")
        If Not IsDBNull(r("nf6")) Then nf6 = r("nf6")
        If Not IsDBNull(r("tf1")) Then tf1 = r("tf1")
        If Not IsDBNull(r("tf2")) Then tf2 = r("tf2")
        If Not IsDBNull(r("tf3")) Then tf3 = r("tf3")
        If Not IsDBNull(r("tf4")) Then tf4 = r("tf4")
        If Not IsDBNull(r("tf5")) Then tf5 = r("tf5")
        If Not IsDBNull(r("tf6")) Then tf6 = r("tf6")
        ' For the bold flags, a numeric column converts 0 to False and any other value to True.
        If Not IsDBNull(r("bf1")) Then bf1 = r("bf1")
        If Not IsDBNull(r("bf2")) Then bf2 = r("bf2")
        If Not IsDBNull(r("bf3")) Then bf3 = r("bf3")
        If Not IsDBNull(r("bf4")) Then bf4 = r("bf4")
        If Not IsDBNull(r("bf5")) Then bf5 = r("bf5")
        If Not IsDBNull(r("bf6")) Then bf6 = r("bf6")
    End Sub

    ''' <summary>The next code (the largest + 1; 1 when the table is empty).</summary>
    Public Function BuscarCod() As Integer
        Dim dd As New clsDados
        Return dd.RetornarNumero("select max(idetiqueta) from " & vNomeEsquema & "tbetiquetas") + 1
    End Function

    ' Columns of Gravar and Editar, in this order in Valores() (@p0 to @p37); @p38 is idetiqueta.
    Private Const Colunas As String = "descricao, margemsuperior, margemlateral, distanciavertical, distanciahorizontal, alturadaetiqueta, larguradaetiqueta, alturacb, larguracb, etiquetaporlinha, " &
                                      "linhasporpagina, alturapapel, largurapapel, uso, c1, c2, c3, c4, c5, c6, " &
                                      "nf1, nf2, nf3, nf4, nf5, nf6, tf1, tf2, tf3, tf4, " &
                                      "tf5, tf6, bf1, bf2, bf3, bf4, bf5, bf6"

    Private Function Valores() As Object()
        Return New Object() {descricao, margemsuperior, margemlateral, distanciavertical, distanciahorizontal, alturadaetiqueta, larguradaetiqueta, alturacb, larguracb, etiquetaporlinha,
                             linhasporpagina, alturapapel, largurapapel, uso, c1, c2, c3, c4, c5, c6,
                             nf1, nf2, nf3, nf4, nf5, nf6, tf1, tf2, tf3, tf4,
                             tf5, tf6, bf1, bf2, bf3, bf4, bf5, bf6,
                             idetiqueta}
    End Function

    ''' <summary>Writes the new layout and returns its code.</summary>
    Public Function Gravar() As Integer
        Dim dd As New clsDados
        ' The values list names @p0 to @p37 in all cases. With vGerarCodigo on, idetiqueta is also
        ' inserted as @p38 and selected back, so it must be set first. Otherwise the database
        ' creates the key, and lastval() when vSGBD is 0, or last_insert_id() otherwise, returns
        ' it. Either way the new code is the return value; idetiqueta on this object is not
        ' updated.
        Return dd.RetornarNumero("insert into " & vNomeEsquema & "tbetiquetas (" & Colunas & If(vGerarCodigo, ", idetiqueta", "") & ") values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13, @p14, @p15, @p16, @p17, @p18, @p19, @p20, @p21, @p22, @p23, @p24, @p25, @p26, @p27, @p28, @p29, @p30, @p31, @p32, @p33, @p34, @p35, @p36, @p37" &
                                     If(vGerarCodigo, ", @p38", "") & "); select " & If(vGerarCodigo, "@p38", If(vSGBD = 0, "lastval()", "last_insert_id()")), Valores())
    End Function

    Public Sub Editar()
        Dim dd As New clsDados
        ' Every layout column is rewritten from the properties, located by idetiqueta (@p38). A
        ' field that was neither loaded nor set is stored with its default.
        dd.ExecutarComando("update " & vNomeEsquema & "tbetiquetas set " &
                           "descricao=@p0, margemsuperior=@p1, margemlateral=@p2, distanciavertical=@p3, distanciahorizontal=@p4, alturadaetiqueta=@p5, larguradaetiqueta=@p6, alturacb=@p7, " &
                           "larguracb=@p8, etiquetaporlinha=@p9, linhasporpagina=@p10, alturapapel=@p11, largurapapel=@p12, uso=@p13, c1=@p14, c2=@p15, " &
                           "c3=@p16, c4=@p17, c5=@p18, c6=@p19, nf1=@p20, nf2=@p21, nf3=@p22, nf4=@p23, " &
                           "nf5=@p24, nf6=@p25, tf1=@p26, tf2=@p27, tf3=@p28, tf4=@p29, tf5=@p30, tf6=@p31, " &
                           "bf1=@p32, bf2=@p33, bf3=@p34, bf4=@p35, bf5=@p36, bf6=@p37" &
                           " where idetiqueta=@p38", Valores())
    End Sub

    Public Sub Excluir()
        Dim dd As New clsDados
        ' Deletes only the row whose key is idetiqueta; the other properties are ignored.
        dd.ExecutarComando("delete from " & vNomeEsquema & "tbetiquetas where idetiqueta=@p0", idetiqueta)
    End Sub

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim dd As New clsDados
        ' Unlike PesquisarLinhas, this returns every column and every matching row, sorted by
        ' descricao.
        Return dd.RetornarDataSet("select * from " & vNomeEsquema & "tbetiquetas where " & Campo & " " & Parametro & " @p0 order by descricao", clsDados.ValorDoLiteral(Valor))
    End Function

    Public Function PesquisarLinhas(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String, ByVal pLinhas As Integer) As DataSet
        Dim dd As New clsDados
        ' Only the columns a selection list needs are returned. There is no order by, so which
        ' pLinhas rows come back is left to the database. Campo and Parametro become SQL text, and
        ' Valor is bound as @p0.
        Return dd.RetornarDataSet("select idetiqueta, descricao, uso, largurapapel, alturapapel, etiquetaporlinha, linhasporpagina from " & vNomeEsquema & "tbetiquetas where " &
                                  Campo & " " & Parametro & " @p0 limit " & pLinhas, clsDados.ValorDoLiteral(Valor))
    End Function

End Class

''' <summary>Service time slots of the schedule and the calls (table tbhorarios), each with its validity period.</summary>
Public Class clnHorarios

    Public Property idhorario As Integer
    Public Property horario As String = ""
    Public Property vigenciainicial As Date
    Public Property vigenciafinal As Date
    Public Property NumRegistros As Integer

    ' In force on the day: no start date or started by that day, and no end date or ending after it.
    Private Const Vigente As String = " (vigenciainicial is null or vigenciainicial <= @p0) and (vigenciafinal is null or vigenciafinal >= @p0) "

    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim dd As New clsDados
        Dim ds As DataSet = dd.RetornarDataSet("select * from " & vNomeEsquema & "tbhorarios where " & Campo & " = @p0", ValorAProcurar)
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros = 0 Then Exit Sub
        Dim r As DataRow = ds.Tables(0).Rows(0)
        idhorario = r("idhorario")
        If Not IsDBNull(r("horario")) Then horario = r("horario")
        If Not IsDBNull(r("vigenciainicial")) Then vigenciainicial = r("vigenciainicial")
        If Not IsDBNull(r("vigenciafinal")) Then vigenciafinal = r("vigenciafinal")
    End Sub

    ' A validity date left empty (Date.MinValue) is stored as null: the time slot holds from the beginning or forever.
    Public Sub Gravar()
        Dim dd As New clsDados
        dd.ExecutarComando("insert into " & vNomeEsquema & "tbhorarios (horario, vigenciainicial, vigenciafinal) values (@p0, @p1, @p2)",
                           horario, If(vigenciainicial = Date.MinValue, Nothing, CObj(vigenciainicial)), If(vigenciafinal = Date.MinValue, Nothing, CObj(vigenciafinal)))
    End Sub

    Public Sub Editar()
        Dim dd As New clsDados
        dd.ExecutarComando("update " & vNomeEsquema & "tbhorarios set horario = @p0, vigenciainicial = @p1, vigenciafinal = @p2 where idhorario = @p3",
                           horario, If(vigenciainicial = Date.MinValue, Nothing, CObj(vigenciainicial)), If(vigenciafinal = Date.MinValue, Nothing, CObj(vigenciafinal)), idhorario)
    End Sub

    Public Sub Excluir()
        Dim dd As New clsDados
        dd.ExecutarComando("delete from " & vNomeEsquema & "tbhorarios where idhorario = @p0", idhorario)
    End Sub

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim dd As New clsDados
        Return dd.RetornarDataSet("select * from " & vNomeEsquema & "tbhorarios where " & Campo & " " & Parametro & " @p0", clsDados.ValorDoLiteral(Valor))
    End Function

    ''' <summary>The time slots in force on day pData, in order.</summary>
    Public Function PesquisarVigente(ByVal pData As String) As DataSet
        Dim dd As New clsDados
        Return dd.RetornarDataSet("select * from " & vNomeEsquema & "tbhorarios where" & Vigente & "order by horario", CDate(pData).Date)
    End Function

    ''' <summary>The time slot in force today that the current time falls in (the last one already started).</summary>
    Public Sub BuscarAtual()
        Dim dd As New clsDados
        Dim ds As DataSet = dd.RetornarDataSet("select horario from " & vNomeEsquema & "tbhorarios where" & Vigente & "and horario <= @p1 order by horario desc limit 1",
                                               Date.Today, Now.ToString("HH:mm"))
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros > 0 Then horario = ds.Tables(0).Rows(0)("horario").ToString
    End Sub

End Class

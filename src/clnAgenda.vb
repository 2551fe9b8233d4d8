''' <summary>The technicians' service appointments (table tbagenda).</summary>
Public Class clnAgenda

    ''' <summary>
    ''' Key of the appointment. Editar and Excluir select the row by it, and Gravar writes it only
    ''' when vGerarCodigo is True.
    ''' </summary>
    Public Property idagenda As Integer
    Public Property data As Date
    Public Property horario As String = ""
    Public Property idos As Integer
    Public Property idchamado As Integer
    Public Property status As Integer
    Public Property observacao As String = ""
    Public Property idtecnico As Integer
    Public Property codtipoequipamento As Integer
    Public Property codcliente As Integer
    ''' <summary>
    ''' Set by Carregar to the number of rows the last search returned. A value of 0 means nothing
    ''' was found, and every other property keeps the value it had before.
    ''' </summary>
    Public Property NumRegistros As Integer

    ''' <summary>
    ''' Copies only the first row into the properties, while NumRegistros still counts every row. A
    ''' null column leaves its property unchanged rather than resetting it, so an instance reused
    ''' for a second search can mix values from two rows. idagenda is read without a null check.
    ''' </summary>
    Private Sub Carregar(ByVal ds As DataSet)
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros = 0 Then Exit Sub
        Dim r As DataRow = ds.Tables(0).Rows(0)
        idagenda = r("idagenda")
        If Not IsDBNull(r("data")) Then data = r("data")
        If Not IsDBNull(r("horario")) Then horario = r("horario")
        If Not IsDBNull(r("idos")) Then idos = r("idos")
        If Not IsDBNull(r("idchamado")) Then idchamado = r("idchamado")
        If Not IsDBNull(r("status")) Then status = r("status")
        If Not IsDBNull(r("observacao")) Then observacao = r("observacao")
        If Not IsDBNull(r("idtecnico")) Then idtecnico = r("idtecnico")
        If Not IsDBNull(r("codtipoequipamento")) Then codtipoequipamento = r("codtipoequipamento")
        If Not IsDBNull(r("codcliente")) Then codcliente = r("codcliente")
    End Sub

    ''' <summary>The next code (the largest + 1; 1 when the table is empty).</summary>
    Public Function BuscarCod() As Integer
        Dim dd As New clsDados
        ' vNomeEsquema is put directly before every table name in this class.
        Return dd.RetornarNumero("select max(idagenda) from " & vNomeEsquema & "tbagenda") + 1
    End Function

    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim dd As New clsDados
        ' Campo goes into the SQL text as a column name and the value goes as parameter @p0, so
        ' Campo must be a column of tbagenda.
        Carregar(dd.RetornarDataSet("select * from " & vNomeEsquema & "tbagenda where " & Campo & "=@p0", ValorAProcurar))
    End Sub

    ''' <summary>The technician's appointment on the day (pData written as in SQL, by FormatoDataSql) and at the time.</summary>
    Public Sub BuscarAgenda(ByVal pCampoData As String, ByVal pData As String, ByVal pHorario As String, ByVal pIdTecnico As String)
        Dim dd As New clsDados
        ' pIdTecnico passes through Val, so "12abc" becomes 12 and text with no leading digits
        ' becomes 0. pData passes through clsDados.ValorDoLiteral before binding.
        Carregar(dd.RetornarDataSet("select * from " & vNomeEsquema & "tbagenda where " & pCampoData & "=@p0 and horario=@p1 and idtecnico=@p2", clsDados.ValorDoLiteral(pData), pHorario, Val(pIdTecnico)))
    End Sub

    Public Sub Gravar()
        Dim dd As New clsDados
        ' Parameters are positional and idagenda is always sent as the tenth argument. The SQL
        ' names @p9 only when vGerarCodigo is True, and otherwise idagenda is left out of the
        ' insert.
        dd.ExecutarComando("insert into " & vNomeEsquema & "tbagenda (data, horario, idos, idchamado, status, observacao, idtecnico, codtipoequipamento, codcliente" &
                           If(vGerarCodigo, ", idagenda", "") & ") values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8" & If(vGerarCodigo, ", @p9", "") & ")",
                           data, horario, idos, idchamado, status, observacao, idtecnico, codtipoequipamento, codcliente, idagenda)
    End Sub

    Public Sub Editar()
        Dim dd As New clsDados
        ' Overwrites every column of the matching row with the current property values, so the
        ' instance should be filled by Buscar or BuscarAgenda before changing it.
        dd.ExecutarComando("update " & vNomeEsquema & "tbagenda set data=@p0, horario=@p1, idos=@p2, idchamado=@p3, status=@p4, observacao=@p5, idtecnico=@p6, " &
                           "codtipoequipamento=@p7, codcliente=@p8 where idagenda=@p9",
                           data, horario, idos, idchamado, status, observacao, idtecnico, codtipoequipamento, codcliente, idagenda)
    End Sub

    Public Sub Excluir()
        Dim dd As New clsDados
        dd.ExecutarComando("delete from " & vNomeEsquema & "tbagenda where idagenda=@p0", idagenda)
    End Sub

    ''' <summary>The appointments between the two dates, with client, technician and equipment, for the report.</summary>
    Public Function PesquisarAgendaRPT(ByVal pData As String, ByVal pData2 As String) As DataSet
        ' Left joins keep appointments that have no matching client, technician or equipment, with
        ' null names in those columns. The technician name comes from tbusuario through
        ' codusuario.
        Dim SQL As New System.Text.StringBuilder
        SQL.Append("select a.idagenda, a.data, a.horario, a.status, a.observacao, a.idos, a.idchamado, a.codcliente, b.nomerazao, b.telefonecelular, ")
        SQL.Append("a.idtecnico, c.nome as tecnico, d.descricao as tipoequipamento ")
        SQL.Append("from " & vNomeEsquema & "tbagenda a ")
        SQL.Append("left join " & vNomeEsquema & "tbclientes b on a.codcliente = b.codcliente ")
        SQL.Append("left join " & vNomeEsquema & "tbusuario c on a.idtecnico = c.codusuario ")
        SQL.Append("left join " & vNomeEsquema & "tbtipoequipamento d on a.codtipoequipamento = d.codtipoequipamento ")
        SQL.Append("where a.data between @p0 and @p1 order by a.data, a.horario")
        Dim dd As New clsDados
        ' CDate throws on text that is not a date. "between" includes both end dates.
        Return dd.RetornarDataSet(SQL.ToString, CDate(pData), CDate(pData2))
    End Function

End Class

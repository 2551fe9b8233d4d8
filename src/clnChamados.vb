''' <summary>
''' Technical service calls at the client's site (tbchamados): date and time of the call, expected date, technician,
''' attendance, cancellation and amounts.
''' </summary>
Public Class clnChamados

    ''' <summary>
    ''' Key of the call. Gravar does not send it, so the table assigns it, while Editar and Excluir
    ''' address the row by it.
    ''' </summary>
    Private midchamado As Integer
    Private mcodcliente As Integer
    Private mNumRegistros As Double

    ''' <summary>
    ''' The auto-properties hold the remaining columns. Campos and Valores must list them in the
    ''' same order, because the insert and the update bind values by position.
    ''' </summary>
    Public Property data As Date
    Public Property horario As String = ""
    Public Property nomecontato As String = ""
    Public Property telefonecontato As String = ""
    Public Property emailcontato As String = ""
    Public Property dataprevista As Date
    Public Property horarioprevisto As String = ""
    Public Property codtecnico As Integer
    Public Property confirmado As Boolean
    Public Property atendimentogarantia As Boolean
    Public Property localparaatendimento As String = ""
    Public Property cidade As String = ""
    Public Property instrucoes As String = ""
    Public Property numerochamadoaux As String = ""
    Public Property protocolo As String = ""
    Public Property idclientecontratoitem As Integer
    Public Property dataatendimento As Date
    Public Property horarioatendimento As String = ""
    Public Property valordeslocamento As Decimal
    Public Property valorcobrado As Decimal
    Public Property pago As Boolean
    Public Property cancelado As Boolean
    Public Property datacancelamento As Date
    Public Property motivocancelamento As String = ""

    Public Property idchamado() As Integer
        Get
            Return midchamado
        End Get
        Set(ByVal Value As Integer)
            midchamado = Value
        End Set
    End Property

    Public Property codcliente() As Integer
        Get
            Return mcodcliente
        End Get
        Set(ByVal Value As Integer)
            mcodcliente = Value
        End Set
    End Property

    ''' <summary>
    ''' Row count of the last Buscar. When it is 0, the members keep what they held before.
    ''' </summary>
    Public Property NumRegistros() As Double
        Get
            Return mNumRegistros
        End Get
        Set(ByVal Value As Double)
            mNumRegistros = Value
        End Set
    End Property

    ''' <summary>
    ''' Fills the members from one row. The two keys and the date columns are read only when not
    ''' null, so a null leaves their earlier value. Text columns go through ToString, which turns a
    ''' null into an empty string. The numeric and boolean columns are assigned straight from the
    ''' row with no null check, so those columns must hold a value.
    ''' </summary>
    Private Sub CarregarLinha(ByVal Linha As DataRow)
        If Not IsDBNull(Linha("idchamado")) Then midchamado = Linha("idchamado")
        If Not IsDBNull(Linha("codcliente")) Then mcodcliente = Linha("codcliente")
        If Not IsDBNull(Linha("data")) Then data = Linha("data")
        horario = Linha("horario").ToString
        nomecontato = Linha("nomecontato").ToString
        telefonecontato = Linha("telefonecontato").ToString
        emailcontato = Linha("emailcontato").ToString
        If Not IsDBNull(Linha("dataprevista")) Then dataprevista = Linha("dataprevista")
        horarioprevisto = Linha("horarioprevisto").ToString
        codtecnico = Linha("codtecnico")
        confirmado = Linha("confirmado")
        atendimentogarantia = Linha("atendimentogarantia")
        localparaatendimento = Linha("localparaatendimento").ToString
        cidade = Linha("cidade").ToString
        instrucoes = Linha("instrucoes").ToString
        numerochamadoaux = Linha("numerochamadoaux").ToString
        protocolo = Linha("protocolo").ToString
        idclientecontratoitem = Linha("idclientecontratoitem")
        If Not IsDBNull(Linha("dataatendimento")) Then dataatendimento = Linha("dataatendimento")
        horarioatendimento = Linha("horarioatendimento").ToString
        valordeslocamento = Linha("valordeslocamento")
        valorcobrado = Linha("valorcobrado")
        pago = Linha("pago")
        cancelado = Linha("cancelado")
        If Not IsDBNull(Linha("datacancelamento")) Then datacancelamento = Linha("datacancelamento")
        motivocancelamento = Linha("motivocancelamento").ToString
    End Sub

    ''' <summary>
    ''' Loads the first row whose column Campo equals the value; Campo must be a column of
    ''' tbchamados.
    ''' </summary>
    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim Dados As New clsDados
        Dim ds As DataSet = Dados.RetornarDataSet("Select * From cat.tbchamados Where " & Campo & " = @p0", clsDados.ValorDoLiteral(ValorAProcurar))
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros > 0 Then CarregarLinha(ds.Tables(0).Rows(0))
    End Sub

    Private Function Valores() As Object()
        Return {codcliente, data, horario, nomecontato, telefonecontato, emailcontato, dataprevista, horarioprevisto, codtecnico, confirmado,
                atendimentogarantia, localparaatendimento, cidade, instrucoes, numerochamadoaux, protocolo, idclientecontratoitem, dataatendimento,
                horarioatendimento, valordeslocamento, valorcobrado, pago, cancelado, datacancelamento, motivocancelamento, idchamado}
    End Function

    ''' <summary>
    ''' Column list shared by Gravar and Editar. Adding a column means adding it here, in Valores at
    ''' the same position, and to Gravar's placeholder list.
    ''' </summary>
    Private Const Campos As String = "codcliente, data, horario, nomecontato, telefonecontato, emailcontato, dataprevista, horarioprevisto, codtecnico, confirmado, " &
        "atendimentogarantia, localparaatendimento, cidade, instrucoes, numerochamadoaux, protocolo, idclientecontratoitem, dataatendimento, " &
        "horarioatendimento, valordeslocamento, valorcobrado, pago, cancelado, datacancelamento, motivocancelamento"

    ''' <summary>Writes the call and returns its number.</summary>
    Public Function Gravar() As Integer
        ' After the insert, returns the largest idchamado in the table, read by a second query on
        ' the same clsDados instance.
        Dim Dados As New clsDados
        Dados.ExecutarComando("Insert Into cat.tbchamados (" & Campos & ") Values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, " &
                              "@p13, @p14, @p15, @p16, @p17, @p18, @p19, @p20, @p21, @p22, @p23, @p24)", Valores())
        Return Dados.RetornarNumero("Select max(idchamado) From cat.tbchamados")
    End Function

    Public Sub Editar()
        Dim Sql As String = "Update cat.tbchamados Set "
        Dim Nomes() As String = Campos.Split(","c)
        For i As Integer = 0 To Nomes.Length - 1
            Sql &= If(i > 0, ", ", "") & Nomes(i).Trim & " = @p" & i
        Next
        Call New clsDados().ExecutarComando(Sql & " Where idchamado = @p" & Nomes.Length, Valores())
    End Sub

    ''' <summary>Removes the call with its items.</summary>
    Public Sub Excluir()
        ' Deletes the items in tbchamadositens before the call row itself, both by the same @p0
        ' value.
        Call New clsDados().ExecutarComando("Delete From cat.tbchamadositens Where idchamado = @p0; Delete From cat.tbchamados Where idchamado = @p0", idchamado)
    End Sub

    ''' <summary>
    ''' The calls (a) with the name of the client (b) and of the technician (c); the columns Chamado, Nome, data, horario, Previsao,
    ''' horarioprevisto, chamado_terceiros and Tecnico come first. With pDataInicial and pDataFinal, only the calls of the period.
    ''' </summary>
    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String, ByVal pDataInicial As String, ByVal pDataFinal As String) As DataSet
        ' Campo may name a column of any of the three aliases, such as b.nomerazao to search by
        ' client name. The Left Joins keep calls without a client or technician, with Nome or
        ' Tecnico null.
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Select a.idchamado as Chamado, b.nomerazao as Nome, a.data, a.horario, a.dataprevista as Previsao, a.horarioprevisto, ")
        Sql.Append("a.numerochamadoaux as chamado_terceiros, c.nome as Tecnico, a.idchamado, a.codcliente, a.dataatendimento, a.cancelado ")
        Sql.Append("From cat.tbchamados a Left Join cat.tbclientes b On b.codcliente = a.codcliente Left Join cat.tbusuario c On c.codusuario = a.codtecnico ")
        Sql.Append("Where " & Campo & " " & Parametro & " @p0")
        Dim Inicio As Object = DBNull.Value, Fim As Object = DBNull.Value
        ' The period applies only when both strings are valid dates; if either is not, no date
        ' condition is added.
        If IsDate(pDataInicial) And IsDate(pDataFinal) Then
            Sql.Append(" And a.data Between @p1 And @p2")
            Inicio = CDate(pDataInicial).Date
            Fim = CDate(pDataFinal).Date
        End If
        ' The descending sort on the call number puts the newest calls first.
        Sql.Append(" Order By a.idchamado Desc")
        Dim Dados As New clsDados
        ' Inicio and Fim are passed in every case, so the placeholders keep fixed numbers. Without
        ' a period they are DBNull, and the SQL has no @p1 or @p2 to receive them.
        Return Dados.RetornarDataSet(Sql.ToString, clsDados.ValorDoLiteral(Valor), Inicio, Fim)
    End Function

End Class

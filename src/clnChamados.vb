''' <summary>
''' Chamados técnicos de atendimento no cliente (tbchamados): data e horário do chamado, previsão, técnico,
''' atendimento, cancelamento e valores.
''' </summary>
Public Class clnChamados

    Private midchamado As Integer
    Private mcodcliente As Integer
    Private mNumRegistros As Double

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

    Public Property NumRegistros() As Double
        Get
            Return mNumRegistros
        End Get
        Set(ByVal Value As Double)
            mNumRegistros = Value
        End Set
    End Property

    Private Sub CarregarLinha(ByVal Linha As DataRow)
        If Not IsDBNull(Linha("idchamado")) Then midchamado = Linha("idchamado")
        If Not IsDBNull(Linha("codcliente")) Then mcodcliente = Linha("codcliente")
    End Sub

    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim Dados As New clsDados
        Dim ds As DataSet = Dados.RetornarDataSet("Select * From cat.tbchamados Where " & Campo & " = @p0", clsDados.ValorDoLiteral(ValorAProcurar))
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros > 0 Then CarregarLinha(ds.Tables(0).Rows(0))
    End Sub

    ''' <summary>
    ''' Os chamados (a) com o nome do cliente (b) e do técnico (c); as colunas Chamado, Nome, data, horario, Previsao,
    ''' horarioprevisto, chamado_terceiros e Tecnico vêm primeiro. Com pDataInicial e pDataFinal, só os chamados do período.
    ''' </summary>
    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String, ByVal pDataInicial As String, ByVal pDataFinal As String) As DataSet
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Select a.idchamado as Chamado, b.nomerazao as Nome, a.data, a.horario, a.dataprevista as Previsao, a.horarioprevisto, ")
        Sql.Append("a.numerochamadoaux as chamado_terceiros, c.nome as Tecnico, a.idchamado, a.codcliente, a.dataatendimento, a.cancelado ")
        Sql.Append("From cat.tbchamados a Left Join cat.tbclientes b On b.codcliente = a.codcliente Left Join cat.tbusuario c On c.codusuario = a.codtecnico ")
        Sql.Append("Where " & Campo & " " & Parametro & " @p0")
        Dim Inicio As Object = DBNull.Value, Fim As Object = DBNull.Value
        If IsDate(pDataInicial) And IsDate(pDataFinal) Then
            Sql.Append(" And a.data Between @p1 And @p2")
            Inicio = CDate(pDataInicial).Date
            Fim = CDate(pDataFinal).Date
        End If
        Sql.Append(" Order By a.idchamado Desc")
        Dim Dados As New clsDados
        Return Dados.RetornarDataSet(Sql.ToString, clsDados.ValorDoLiteral(Valor), Inicio, Fim)
    End Function

End Class

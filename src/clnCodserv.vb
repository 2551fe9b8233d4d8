''' <summary>
''' Standard services (tbcodserv): defect, solution and cause, with the average value and time of the solution.
''' The parts the service uses are in tbcodservpecas (clnCodservpecas).
''' </summary>
Public Class clnCodserv

    ''' <summary>
    ''' midcodserv is the standard service's key: Buscar fills it, and Editar and Excluir match on
    ''' it.
    ''' </summary>
    Private midcodserv As Integer
    ''' <summary>
    ''' NumRegistros is the row count of the last Buscar; zero means no service was found.
    ''' </summary>
    Private mNumRegistros As Double

    Public Property idcodserv() As Integer
        Get
            Return midcodserv
        End Get
        Set(ByVal Value As Integer)
            midcodserv = Value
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

    ''' <summary>
    ''' iddefeito, idsolucao and idcausa are codes in tbdefeitos, tbsolucoes and tbcausas; Pesquisar
    ''' joins them to show their descriptions.
    ''' </summary>
    Public Property iddefeito As Integer
    Public Property idsolucao As Integer
    Public Property idcausa As Integer
    Public Property valormediosolucao As Decimal
    ''' <summary>
    ''' tempomediosolucao is kept and written as text, not as a number or a time.
    ''' </summary>
    Public Property tempomediosolucao As String = ""

    ''' <summary>
    ''' A null column is skipped, so the property keeps its earlier value; on a new object that is
    ''' 0, or "" for the time.
    ''' </summary>
    Private Sub CarregarLinha(ByVal Linha As DataRow)
        If Not IsDBNull(Linha("idcodserv")) Then midcodserv = Linha("idcodserv")
        If Not IsDBNull(Linha("iddefeito")) Then iddefeito = Linha("iddefeito")
        If Not IsDBNull(Linha("idsolucao")) Then idsolucao = Linha("idsolucao")
        If Not IsDBNull(Linha("idcausa")) Then idcausa = Linha("idcausa")
        If Not IsDBNull(Linha("valormediosolucao")) Then valormediosolucao = Linha("valormediosolucao")
        If Not IsDBNull(Linha("tempomediosolucao")) Then tempomediosolucao = Linha("tempomediosolucao")
    End Sub

    Public Sub Gravar()
        Dim Dados As New clsDados
        ' idcodserv is not in the column list, so the table assigns it; the new code is not read
        ' back into the object.
        Dados.ExecutarComando("Insert Into cat.tbcodserv (iddefeito, idsolucao, idcausa, valormediosolucao, tempomediosolucao) Values (@p0, @p1, @p2, @p3, @p4)",
                              iddefeito, idsolucao, idcausa, valormediosolucao, tempomediosolucao)
    End Sub

    Public Sub Editar()
        Dim Dados As New clsDados
        ' The five values follow the same order as in Gravar, with the key last as @p5. A shift in
        ' either list writes values into the wrong columns.
        Dados.ExecutarComando("Update cat.tbcodserv Set iddefeito = @p0, idsolucao = @p1, idcausa = @p2, valormediosolucao = @p3, tempomediosolucao = @p4 Where idcodserv = @p5",
                              iddefeito, idsolucao, idcausa, valormediosolucao, tempomediosolucao, midcodserv)
    End Sub

    Public Sub Excluir()
        Dim Dados As New clsDados
        Dados.ExecutarComando("Delete From cat.tbcodserv Where idcodserv = @p0", midcodserv)
    End Sub

    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim Dados As New clsDados
        ' Campo becomes part of the SQL text, and the value goes through clsDados.ValorDoLiteral
        ' as @p0. Example: Buscar("idcodserv", 7) loads service 7.
        Dim ds As DataSet = Dados.RetornarDataSet("Select * From cat.tbcodserv Where " & Campo & " = @p0", clsDados.ValorDoLiteral(ValorAProcurar))
        NumRegistros = ds.Tables(0).Rows.Count
        ' With several matches, only the first row is loaded.
        If NumRegistros > 0 Then CarregarLinha(ds.Tables(0).Rows(0))
    End Sub

    ''' <summary>The services with the descriptions of the defect, solution and cause (the aliases defeito, solucao and causa).</summary>
    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        ' Left joins keep a service in the result even when its defect, solution or cause row is
        ' missing; that description then comes back null.
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Select tbcodserv.idcodserv, defeito.descricao as defeito, solucao.descricao as solucao, causa.descricao as causa, ")
        Sql.Append("tbcodserv.valormediosolucao, tbcodserv.tempomediosolucao From cat.tbcodserv tbcodserv ")
        Sql.Append("Left Join cat.tbdefeitos defeito On tbcodserv.iddefeito = defeito.iddefeito ")
        Sql.Append("Left Join cat.tbsolucoes solucao On tbcodserv.idsolucao = solucao.idsolucao ")
        Sql.Append("Left Join cat.tbcausas causa On tbcodserv.idcausa = causa.idcausa ")
        ' The three joined tables all have a descricao column, so Campo should name its table
        ' alias, for example tbcodserv.idcodserv or defeito.descricao.
        Sql.Append("Where " & Campo & " " & Parametro & " @p0 Order By tbcodserv.idcodserv")
        Dim Dados As New clsDados
        Return Dados.RetornarDataSet(Sql.ToString, clsDados.ValorDoLiteral(Valor))
    End Function

    ''' <summary>The services' price table (the same columns as Pesquisar).</summary>
    Public Function PesquisarRPT(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        ' Delegates with the same arguments, so any change to Pesquisar's columns or filter also
        ' changes the price table.
        Return Pesquisar(Campo, Parametro, Valor, tipo)
    End Function

End Class

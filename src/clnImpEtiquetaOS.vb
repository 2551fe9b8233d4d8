Imports System.Text


''' <summary>
''' Carries the fields of one service-order label and drives the temporary label table that
''' clnImpEtiquetaProduto also writes to. apagatiquetastemp clears the order rows, geraetiquetastemp
''' queues one order with a label quantity, and PesquisarEtiquetasOS reads the queue back joined to
''' order, customer and equipment-type data. Callers are expected to clear before queuing, because
''' rows otherwise stay and every queued order is returned again. PesquisarOS is a separate order
''' search whose optional filter is built from caller-supplied column and operator text. The
''' properties are plain storage, and none of the queries read them.
''' </summary>
Public Class clnImpEtiquetaOS
    ''' <summary>
    ''' Backing fields for the properties below; the two Date fields hold Date.MinValue until
    ''' assigned.
    ''' </summary>
    Private midos As Integer
    Private mnomerazao As String
    Private mtipoequipamento As String
    Private mnomecontato As String
    Private mtensao As String
    Private mtelefone As String
    Private mdataentrada As Date
    Private mdescdefeito As String
    Private mprometidopara As Date


    Public Property idos As Integer
        Set(value As Integer)
            midos = value
        End Set
        Get
            Return midos
        End Get
    End Property


    Public Property nomerazao As String
        Set(value As String)
            mnomerazao = value
        End Set
        Get
            Return mnomerazao
        End Get
    End Property


    Public Property tipoequipamento As String
        Set(value As String)
            mtipoequipamento = value
        End Set
        Get
            Return mtipoequipamento
        End Get
    End Property


    Public Property nomecontato As String
        Set(value As String)
            mnomecontato = value
        End Set
        Get
            Return mnomecontato
        End Get
    End Property


    Public Property tensao As String
        Set(value As String)
            mtensao = value
        End Set
        Get
            Return mtensao
        End Get
    End Property


    Public Property telefone As String
        Set(value As String)
            mtelefone = value
        End Set
        Get
            Return mtelefone
        End Get
    End Property


    Public Property dataentrada As Date
        Set(value As Date)
            mdataentrada = value
        End Set
        Get
            Return mdataentrada
        End Get
    End Property


    Public Property descdefeito As String
        Set(value As String)
            mdescdefeito = value
        End Set
        Get
            Return mdescdefeito
        End Get
    End Property


    Public Property prometidopara As Date
        Set(value As Date)
            mprometidopara = value
        End Set
        Get
            Return mprometidopara
        End Get
    End Property


    Public Function apagatiquetastemp() As Boolean
        Dim Dados As New clsDados

        ' Removes only rows that carry a positive order id, so product label rows queued in the
        ' same table by clnImpEtiquetaProduto are kept.
        Dados.ExecutarComando("delete from cat.tbetiquetastmp where idetiquetatmp > 0 and idos > 0;")

        Dados = Nothing

        ' True is returned unconditionally, so the result says nothing about whether the delete
        ' succeeded.
        Return True

    End Function


    Public Function geraetiquetastemp(ByVal pidos As Integer, ByVal pQtd As Integer) As Boolean
        Dim Sql As New StringBuilder
        Dim Dados As New clsDados


        ' Each call appends one row of order id and label count, e.g. pidos 1520 and pQtd 3 give
        ' values (1520, 3). Both are Integers, so they go in as bare digits, and a second call for
        ' the same order adds another row instead of changing the first.
        Sql.Append("insert into cat.tbetiquetastmp (idos, qtd) values (" & pidos & ", " & pQtd & "); ")

        Dados.ExecutarComando(Sql.ToString)

        Return True

    End Function

    Public Function PesquisarOS(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim Sql As New StringBuilder

        Sql.Append(" SELECT")
        Sql.Append("   a.idos,")
        Sql.Append("   a.nomecontato,")
        Sql.Append("   a.telefonecontato as telefone,")
        Sql.Append("   a.garantiaos as garantia,")
        Sql.Append("   a.prometidopara,")
        Sql.Append("   a.entreguepara,")
        Sql.Append("   a.entregarnocampo,")
        Sql.Append("   b.nomerazao,")
        Sql.Append("   b.nomefantasia as fantasia,")
        Sql.Append("   b.codcliente,")
        Sql.Append("   b.emailgeral,")
        Sql.Append("   c.descricao as tipoequipamento,")
        Sql.Append("   a.descmarca as Marca,")
        Sql.Append("   a.tensaochegada as tensao,")
        Sql.Append("   a.descfabricante as fabricante,")
        Sql.Append("   a.nrserie as Serie,")
        Sql.Append("   a.nrpatrimonio,")
        Sql.Append("   a.dataentrada, ")
        Sql.Append("   a.dataconclusao, ")
        Sql.Append("   a.dataentrega ")
        Sql.Append(" FROM")
        Sql.Append("   cat.tbos as a")
        Sql.Append("   inner join cat.tbclientes as b on a.codcliente = b.codcliente")
        Sql.Append("   inner join cat.tbtipoequipamento as c on a.codtipoequipamento = c.codtipoequipamento")
        ' A blank Campo leaves the query unfiltered and returns every order. Otherwise Campo and
        ' Parametro are inserted as SQL text, so Campo must name a column through the aliases a, b
        ' or c, e.g. 'a.idos' with '=' gives WHERE a.idos = @p0. Campo must not be Nothing, since
        ' Trim is called on it.
        If Campo.Trim <> "" Then
            Sql.Append(" WHERE " & Campo & " ")
            Sql.Append(Parametro & " ")
            Sql.Append("@p0")
        End If

        Sql.Append(" ORDER BY")
        Sql.Append("   a.idos DESC;")

        Dim strSQL As String = Sql.ToString

        Dim ds As DataSet
        Dim Dados As New clsDados

        ' Valor goes through clsDados.ValorDoLiteral and is passed as the value for @p0. It is
        ' passed even when no WHERE clause was added and the SQL has no placeholder.
        ds = Dados.RetornarDataSet(strSQL, clsDados.ValorDoLiteral(Valor))

        Return ds

    End Function
    ''' <summary>
    ''' Lists every queued order row with its order, customer and equipment data. The inner joins
    ''' drop queued rows whose idos matches no order, or whose order has no matching customer or
    ''' equipment type.
    ''' </summary>
    Public Function PesquisarEtiquetasOS() As DataSet
        Dim Sql As New StringBuilder

        Sql.Append(" SELECT")
        Sql.Append("  tbetiquetastmp.codproduto as codprodutosel, ")
        Sql.Append("   a.idos,")
        ' Unlike PesquisarOS, the contact column comes back as contato and descdefeito is added,
        ' so code reading these rows must use those names.
        Sql.Append("   a.nomecontato as contato,")
        Sql.Append("   a.telefonecontato as telefone,")
        Sql.Append("   a.garantiaos as garantia,")
        Sql.Append("   a.prometidopara,")
        Sql.Append("   a.entreguepara,")
        Sql.Append("   a.entregarnocampo,")
        Sql.Append("   b.nomerazao,")
        Sql.Append("   b.nomefantasia as fantasia,")
        Sql.Append("   b.codcliente,")
        Sql.Append("   b.emailgeral,")
        Sql.Append("   c.descricao as tipoequipamento,")
        Sql.Append("   a.descmarca as Marca,")
        Sql.Append("   a.tensaochegada as tensao,")
        Sql.Append("   a.descfabricante as fabricante,")
        Sql.Append("   a.nrserie as Serie,")
        Sql.Append("   a.nrpatrimonio,")
        Sql.Append("   a.dataentrada, ")
        Sql.Append("   a.dataconclusao, ")
        Sql.Append("   a.descdefeito, ")
        Sql.Append("   a.dataentrega ")
        Sql.Append(" FROM")
        Sql.Append("  cat.tbetiquetastmp ")
        Sql.Append("  join cat.tbos a on (a.idos = tbetiquetastmp.idos)  ")
        Sql.Append("   inner join cat.tbclientes as b on a.codcliente = b.codcliente")
        Sql.Append("   inner join cat.tbtipoequipamento as c on a.codtipoequipamento = c.codtipoequipamento")
        Sql.Append(" ORDER BY")
        Sql.Append("   a.idos DESC;")

        Dim strSQL As String = Sql.ToString

        Dim ds As DataSet
        Dim Dados As New clsDados

        ds = Dados.RetornarDataSet(strSQL)

        Return ds

    End Function

End Class

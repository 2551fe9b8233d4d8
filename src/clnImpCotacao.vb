Imports Microsoft.VisualBasic
Imports System.Text

''' <summary>
''' Holds the header and line fields of a supplier order as printed. It builds the query that
''' returns one row per ordered product line, carrying the order, supplier, carrier, product and
''' unit details.
''' </summary>
Public Class clnImpCotacao
    ''' <summary>
    ''' Backing fields for the properties below. Names such as nomerazao, transportadora, total,
    ''' totalgeral and sigla match the aliases that PesquisarRPTPedido returns.
    ''' </summary>
    Private midpedido As Integer
    Private mtipo As Integer
    Private mcodfornecedor As Integer
    Private mdatapedido As Date
    Private mformapgto As String
    Private mcodtransportadora As Integer
    Private mcontatotransportadora As String
    Private mtelefonetransportadora As String
    Private mtipopgtofrete As Integer
    Private mcontatofornecedor As String
    Private mtelefonefornecedor As String
    Private mnumcontrolefornecedor As String
    Private memail As String
    Private mnomerazao As String
    Private mnomefantasia As String
    Private mdesctipo As String
    Private mtransportadora As String
    Private mdescricao As String
    Private mcodprodfabricante As String
    Private mcodprodfornecedor As String
    Private mqtd As Decimal
    Private munitario As Decimal
    Private mtotal As Decimal
    Private mtotalgeral As Decimal
    Private msigla As String

    ''' <summary>
    ''' Every property in this class is a plain get/set over its field, with no validation or
    ''' derived value.
    ''' </summary>
    Public Property idpedido() As Integer
        Get
            Return Me.midpedido
        End Get
        Set(ByVal value As Integer)
            Me.midpedido = value
        End Set
    End Property

    Public Property tipo() As Integer
        Get
            Return Me.mtipo
        End Get
        Set(ByVal value As Integer)
            Me.mtipo = value
        End Set
    End Property

    Public Property codfornecedor() As Integer
        Get
            Return Me.mcodfornecedor
        End Get
        Set(ByVal value As Integer)
            Me.mcodfornecedor = value
        End Set
    End Property

    Public Property formapgto() As String
        Get
            Return Me.mformapgto
        End Get
        Set(ByVal value As String)
            Me.mformapgto = value
        End Set
    End Property
    Public Property codtransportadora() As Integer
        Get
            Return Me.mcodtransportadora
        End Get
        Set(ByVal value As Integer)
            Me.mcodtransportadora = value
        End Set
    End Property

    Public Property contatotransportadora() As String
        Get
            Return Me.mcontatotransportadora
        End Get
        Set(ByVal value As String)
            Me.mcontatotransportadora = value
        End Set
    End Property

    Public Property telefonetransportadora() As String
        Get
            Return Me.mtelefonetransportadora
        End Get
        Set(ByVal value As String)
            Me.mtelefonetransportadora = value
        End Set
    End Property

    Public Property tipopgtofrete() As Integer
        Get
            Return Me.mtipopgtofrete
        End Get
        Set(ByVal value As Integer)
            Me.mtipopgtofrete = value
        End Set
    End Property

    Public Property contatofornecedor() As String
        Get
            Return Me.mcontatofornecedor
        End Get
        Set(ByVal value As String)
            Me.mcontatofornecedor = value
        End Set
    End Property

    Public Property telefonefornecedor() As String
        Get
            Return Me.mtelefonefornecedor
        End Get
        Set(ByVal value As String)
            Me.mtelefonefornecedor = value
        End Set
    End Property

    Public Property numcontrolefornecedor() As String
        Get
            Return Me.mnumcontrolefornecedor
        End Get
        Set(ByVal value As String)
            Me.mnumcontrolefornecedor = value
        End Set
    End Property

    Public Property email() As String
        Get
            Return Me.memail
        End Get
        Set(ByVal value As String)
            Me.memail = value
        End Set
    End Property

    Public Property nomerazao() As String
        Get
            Return Me.mnomerazao
        End Get
        Set(ByVal value As String)
            Me.mnomerazao = value
        End Set
    End Property


    Public Property nomefantasia() As String
        Get
            Return Me.mnomefantasia
        End Get
        Set(ByVal value As String)
            Me.mnomefantasia = value
        End Set
    End Property

    Public Property desctipo() As String
        Get
            Return Me.mdesctipo
        End Get
        Set(ByVal value As String)
            Me.mdesctipo = value
        End Set
    End Property
    Public Property transportadora() As String
        Get
            Return Me.mtransportadora
        End Get
        Set(ByVal value As String)
            Me.mtransportadora = value
        End Set
    End Property

    Public Property codprodfabricante() As String
        Get
            Return Me.mcodprodfabricante
        End Get
        Set(ByVal value As String)
            Me.mcodprodfabricante = value
        End Set
    End Property

    Public Property descricao() As String
        Get
            Return Me.mdescricao
        End Get
        Set(ByVal value As String)
            Me.mdescricao = value
        End Set
    End Property

    Public Property codprodfornecedor() As String
        Get
            Return Me.mcodprodfornecedor
        End Get
        Set(ByVal value As String)
            Me.mcodprodfornecedor = value
        End Set
    End Property

    Public Property qtd() As Decimal
        Get
            Return Me.mqtd
        End Get
        Set(ByVal value As Decimal)
            Me.mqtd = value
        End Set
    End Property

    Public Property unitario() As Decimal
        Get
            Return Me.munitario
        End Get
        Set(ByVal value As Decimal)
            Me.munitario = value
        End Set
    End Property

    Public Property totalgeral() As Decimal
        Get
            Return Me.mtotalgeral
        End Get
        Set(ByVal value As Decimal)
            Me.mtotalgeral = value
        End Set
    End Property

    Public Property total() As Decimal
        Get
            Return Me.mtotal
        End Get
        Set(ByVal value As Decimal)
            Me.mtotal = value
        End Set
    End Property

    Public Property datapedido() As Date
        Get
            Return Me.mdatapedido
        End Get
        Set(ByVal value As Date)
            Me.mdatapedido = value
        End Set
    End Property
    Public Property sigla() As String
        Get
            Return Me.msigla
        End Get
        Set(ByVal value As String)
            Me.msigla = value
        End Set
    End Property

    ''' <summary>
    ''' Returns one row per line of tbpedidosprodutos, either for a single order or for every order
    ''' whose datapedido lies in an inclusive range. pIdPedido, pDataInicial and pDataFinal are
    ''' appended to the SQL unquoted, so they must already be valid SQL values in that position. No
    ''' ORDER BY is added.
    ''' </summary>
    Public Function PesquisarRPTPedido(ByVal pIdPedido As String, Optional ByVal pDataInicial As String = "1900-01-01", Optional ByVal pDataFinal As String = "2050-12-31") As DataSet
        Dim strSQL As New StringBuilder
        strSQL.Append(" SELECT")
        strSQL.Append("   tbpedidos.idpedido,")
        strSQL.Append("   tbpedidos.tipo,")
        strSQL.Append("   tbfornecedores.nomerazao,")
        strSQL.Append("   tbpedidos.contatofornecedor,")
        strSQL.Append("   tbpedidos.telefonefornecedor,")
        strSQL.Append("   tbpedidos.email,")
        strSQL.Append("   tbpedidos.contatotransportadora, tbpedidos.formapgto,")
        strSQL.Append("   tbpedidos.tipopgtofrete,")
        strSQL.Append("   tbpedidos.telefonetransportadora,")
        strSQL.Append("   tbpedidos.numcontrolefornecedor,")
        strSQL.Append("   tbprodutos.descricao,")
        strSQL.Append("   tbpedidosprodutos.codprodfornecedor,")
        strSQL.Append("   tbprodutos.codprodfabricante,")
        strSQL.Append("   tbpedidosprodutos.qtd,")
        strSQL.Append("   tbpedidosprodutos.unitario,")
        ' Line total computed in the query; for example, qtd 3 at unitario 2.50 gives 7.50.
        strSQL.Append("   tbpedidosprodutos.unitario * tbpedidosprodutos.qtd as total,")
        ' A correlated subquery sums every line of the same order, so each row repeats the order's
        ' grand total: lines of 7.50 and 10.00 both carry 17.50. It reads tbpedidosprodutos
        ' directly, so it also counts lines that the inner joins below drop.
        strSQL.Append("   (select sum(pp.unitario * pp.qtd) from cat.tbpedidosprodutos pp WHERE pp.idpedido=tbpedidos.idpedido) as totalgeral,")
        strSQL.Append("   tbunidades.sigla,")
        ' The carrier name comes from tbfornecedores under a second alias, matched on
        ' codtransportadora.
        strSQL.Append("   tb_transportadora.nomerazao as transportadora,")
        strSQL.Append("   tbpedidos.datapedido")
        strSQL.Append(" FROM")
        strSQL.Append("   cat.tbpedidosprodutos tbpedidosprodutos")
        ' Inner joins mean a line appears only if its order, its product and the order's supplier
        ' all exist. Unit and carrier use left outer joins, so a missing one gives a null sigla or
        ' transportadora instead of dropping the line.
        strSQL.Append("   INNER JOIN cat.tbpedidos tbpedidos ON tbpedidosprodutos.idpedido=tbpedidos.idpedido")
        strSQL.Append("   INNER JOIN cat.tbprodutos tbprodutos ON tbpedidosprodutos.codproduto=tbprodutos.codproduto")
        strSQL.Append("   LEFT OUTER JOIN cat.tbunidades tbunidades ON tbprodutos.undcompra=tbunidades.codunidade")
        strSQL.Append("   INNER JOIN cat.tbfornecedores tbfornecedores ON tbpedidos.codfornecedor=tbfornecedores.codfornecedor")
        strSQL.Append("   LEFT OUTER JOIN cat.tbfornecedores tb_transportadora ON tbpedidos.codtransportadora=tb_transportadora.codfornecedor")

        ' Filters by idpedido whenever pIdPedido is not "0", or when pDataFinal equals
        ' "1900-01-01" even if pIdPedido is "0". Only pIdPedido "0" with any other pDataFinal
        ' switches to the date range. Example: pIdPedido "15" selects order 15 and ignores both
        ' dates.
        If pDataFinal = "1900-01-01" Or pIdPedido <> "0" Then
            strSQL.Append("   WHERE tbpedidos.idpedido= " & pIdPedido & "")
        Else
            strSQL.Append("   WHERE tbpedidos.datapedido >= " & pDataInicial & " and tbpedidos.datapedido <= " & pDataFinal & "")
        End If


        Dim vRetorno As DataSet
        ' A fresh clsDados runs the finished text with no bound parameter, and its DataSet is
        ' returned unchanged.
        Dim Conn As New clsDados
        vRetorno = Conn.RetornarDataSet(strSQL.ToString)

        Return vRetorno
    End Function

End Class

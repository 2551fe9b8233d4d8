Imports System.Text


''' <summary>
''' Carries the fields of one product label and manages the product rows of the temporary label
''' table that clnImpEtiquetaOS also uses. The expected sequence is apagatiquetastemp to clear
''' earlier product rows, then geraetiquetastemp once per product or variation to queue it with a
''' quantity. pesquisarEtiquetasProdutos then reads the queue back with product, unit, image and, in
''' one mode, variation data. pesquisarBarrasPreco searches products directly by status and optional
''' code range and returns the same core columns without touching the queue. The properties are
''' plain storage that these queries do not read.
''' </summary>
Public Class clnImpEtiquetaProduto

    Private mcodproduto As Integer
    Private mdescricao As String
    Private mdescricaored As String
    Private mcodigodebarras As String
    Private mprecopromocional As Decimal
    Private mprecodevenda As Decimal
    ''' <summary>
    ''' entidade, identidade, legenda and ordem share names with image-table columns that the
    ''' queries below join on or select; imagemid and imagempadrao have no counterpart in those
    ''' queries.
    ''' </summary>
    Private mimagemid As Integer
    Private marquivoimagem As String
    Private mimagempadrao As String
    Private mentidade As String
    Private midentidade As Integer
    Private mlegenda As String
    Private mmomento As Integer
    Private mordem As Integer


    Public Property codproduto As Integer
        Set(value As Integer)
            mcodproduto = value
        End Set
        Get
            Return mcodproduto
        End Get
    End Property

    Public Property descricao As String
        Set(value As String)
            mdescricao = value
        End Set

        Get
            Return mdescricao
        End Get
    End Property

    Public Property descricaored As String
        Set(value As String)
            mdescricaored = value
        End Set

        Get
            Return mdescricaored
        End Get
    End Property

    Public Property codigodebarras As String
        Set(value As String)
            mcodigodebarras = value
        End Set
        Get
            Return mcodigodebarras
        End Get
    End Property
    Public Property precodevenda As Decimal
        Set(value As Decimal)
            mprecodevenda = value
        End Set
        Get
            Return mprecodevenda
        End Get
    End Property


    Public Property precopromocional As Decimal
        Set(value As Decimal)
            mprecopromocional = value
        End Set
        Get
            Return mprecopromocional
        End Get
    End Property


    Public Property imagemid As Integer
        Set(value As Integer)
            mimagemid = value
        End Set
        Get
            Return mimagemid
        End Get
    End Property

    Public Property arquivoimagem As String
        Set(value As String)
            marquivoimagem = value
        End Set

        Get
            Return marquivoimagem
        End Get
    End Property

    Public Property imagempadrao As String
        Set(value As String)
            mimagempadrao = value
        End Set

        Get
            Return mimagempadrao
        End Get
    End Property

    Public Property entidade As String
        Set(value As String)
            mentidade = value
        End Set
        Get
            Return mentidade
        End Get
    End Property

    Public Property identidade As Integer
        Set(value As Integer)
            midentidade = value
        End Set
        Get
            Return midentidade
        End Get
    End Property

    Public Property legenda As String
        Set(value As String)
            mlegenda = value
        End Set
        Get
            Return mlegenda
        End Get
    End Property

    Public Property momento As Integer
        Set(value As Integer)
            mmomento = value
        End Set
        Get
            Return mmomento
        End Get
    End Property

    Public Property ordem As Integer
        Set(value As Integer)
            mordem = value
        End Set
        Get
            Return mordem
        End Get
    End Property

    Public Function apagatiquetastemp() As Boolean
        Dim Dados As New clsDados

        ' Removes only rows that carry a positive codproduto, leaving order label rows queued by
        ' clnImpEtiquetaOS in place; True is returned whatever the outcome.
        Dados.ExecutarComando("delete from cat.tbetiquetastmp where idetiquetatmp > 0 and codproduto > 0;")

        Dados = Nothing

        Return True

    End Function

    Public Function geraetiquetastemp(ByVal pCodproduto As Integer, ByVal pQtd As Integer, ByVal pIdprodutovariacao As Integer) As Boolean
        Dim Sql As New StringBuilder
        Dim Dados As New clsDados


        ' Appends one row per call, e.g. 45, 2 and 7 give values (45, 2, 7); all three are
        ' Integers and go in as bare digits. The variation id is read back only by the
        ' pTipoproduto = 3 branch of pesquisarEtiquetasProdutos.
        Sql.Append("insert into cat.tbetiquetastmp (codproduto, qtd, idprodutovariacao) values (" & pCodproduto _
                      & ", " & pQtd & ", " & pIdprodutovariacao & "); ")

        Dados.ExecutarComando(Sql.ToString)

        Return True

    End Function

    Public Function pesquisarBarrasPreco(ByVal pCodigoInicial As String, ByVal pCodigoFinal As String, ByVal pStatusProduto As String) As DataSet
        Dim Sql As New StringBuilder

        Sql.Append("SELECT ")
        Sql.Append("  tbprodutos.codproduto, ")
        Sql.Append("  tbprodutos.descricao, ")
        Sql.Append("  tbprodutos.descricaored, ")
        Sql.Append("  tbprodutos.codigodebarras, ")
        Sql.Append("  und.sigla as unidadev, ")
        Sql.Append("  tbprodutos.precopromocional, ")
        Sql.Append("  tbprodutos.precodevenda, ")
        Sql.Append("  imagens.arquivoimagem, ")
        Sql.Append("  imagens.ordem, ")
        Sql.Append("  imagens.identidade, ")
        Sql.Append("  imagens.legenda ")
        Sql.Append("FROM ")
        Sql.Append("  cat.tbprodutos ")
        ' The image join is limited to images of entity 'tbprodutos' with ordem 88. Because it is
        ' a left join, products without such an image still appear with null image columns, while
        ' several matching images would repeat the product.
        Sql.Append("  left join cat.tbimagens AS imagens on (tbprodutos.codproduto = imagens.identidade and imagens.ordem=88 and imagens.entidade='tbprodutos')  ")
        ' A product with no matching unit keeps its row with a null unidadev.
        Sql.Append("  left join cat.tbunidades AS und on tbprodutos.undvenda = und.codunidade ")
        ' The status filter is always applied; each single quote is doubled so it stays inside the
        ' literal, e.g. A'B becomes 'A''B'.
        Sql.Append("WHERE  tbprodutos.statusproduto = '" & Replace(pStatusProduto, "'", "''") & "' ")
        ' The code range is added only when both bounds are non-blank and both parse as Long, e.g.
        ' '100' and '250' give codproduto >= 100 and <= 250. '100' with 'x' drops the range and
        ' returns every product of that status, and '250' with '100' matches nothing. And does not
        ' short-circuit, so pCodigoFinal must not be Nothing whenever pCodigoInicial has text.
        If pCodigoInicial <> "" Then
            If pCodigoInicial.Trim <> "" And pCodigoFinal.Trim <> "" Then
                Dim codigoInicial As Long
                Dim codigoFinal As Long
                If Long.TryParse(pCodigoInicial.Trim, codigoInicial) And Long.TryParse(pCodigoFinal.Trim, codigoFinal) Then
                    Sql.Append(" AND tbprodutos.codproduto >=" & codigoInicial)
                    Sql.Append(" and tbprodutos.codproduto <=" & codigoFinal & " ")
                End If
            End If

        End If
        ' Results are sorted by the full description, matching the order used by
        ' pesquisarEtiquetasProdutos.
        Sql.Append(" order by tbprodutos.descricao ")

        Dim ds As DataSet
        Dim Dados As New clsDados


        ds = Dados.RetornarDataSet(Sql.ToString)

        Return ds

    End Function

    Public Function pesquisarEtiquetasProdutos(ByVal pTipoproduto As Integer) As DataSet
        Dim Sql As New StringBuilder

        ' pTipoproduto 3 selects the variation-aware query and any other value selects the plain
        ' one. Both start from the queued rows and drop any whose codproduto matches no product.
        If pTipoproduto = 3 Then
            Sql.Append("SELECT ")
            Sql.Append("  tbetiquetastmp.codproduto as codprodutosel, ")
            Sql.Append("  tbprodutos.codproduto, ")
            ' When both the row and column groups resolve, the text becomes product text, row
            ' group, row item, column group and column item separated by spaces, e.g. 'Shirt Size
            ' M Color Blue'; otherwise the product's own text is kept. The next line does the same
            ' for descricaored.
            Sql.Append(" if(linha.descricao is not null and coluna.descricao is not null, concat(tbprodutos.descricao, ' ' ,linha.descricao, ' ',itemlinha.descricao, ' ', coluna.descricao, ' ', itemcoluna.descricao) , tbprodutos.descricao) as descricao,")
            Sql.Append(" if(linha.descricao is not null and coluna.descricao is not null, concat(tbprodutos.descricaored, ' ' ,linha.descricao, ' ',itemlinha.descricao, ' ', coluna.descricao, ' ', itemcoluna.descricao) , tbprodutos.descricaored) as descricaored,")
            Sql.Append("  tbprodutos.codigodebarras, ")
            Sql.Append("  und.sigla as unidadev, ")
            Sql.Append("  tbprodutos.precopromocional, ")
            ' The price comes from the variation row, so a queued row whose variation id matches
            ' nothing gets a null precodevenda rather than the product price.
            Sql.Append("  p.valorunitarioitem as precodevenda, ")
            Sql.Append("  imagens.arquivoimagem, ")
            Sql.Append("  imagens.ordem, ")
            Sql.Append("  imagens.identidade, ")
            Sql.Append("  imagens.legenda ")
            Sql.Append("FROM ")
            Sql.Append("  cat.tbetiquetastmp ")
            Sql.Append("  join cat.tbprodutos on (tbprodutos.codproduto = tbetiquetastmp.codproduto)  ")
            Sql.Append("  left join cat.tbimagens AS imagens on (tbprodutos.codproduto = imagens.identidade and imagens.ordem=88 and imagens.entidade='tbprodutos')  ")
            Sql.Append("  left join cat.tbunidades AS und on tbprodutos.undvenda = und.codunidade ")
            ' This chain of left joins walks from the queued variation id to its row and column
            ' items and then to their groups. Each step yields nulls when the one before found no
            ' match, which is what the null tests in the descriptions check.
            Sql.Append(" left join cat.tbprodutosvariacoes as p on tbetiquetastmp.idprodutovariacao = p.idprodutovariacao")
            Sql.Append(" left join cat.tbvariacoesitens as itemlinha on p.idvariacaoitemlinha = itemlinha.idvariacaoitem")
            Sql.Append(" left join cat.tbvariacoesitens as itemcoluna on p.idvariacaoitemcoluna = itemcoluna.idvariacaoitem")
            Sql.Append(" left join cat.tbvariacoes as linha on itemlinha.idvariacao = linha.idvariacao")
            Sql.Append(" left join cat.tbvariacoes as coluna on itemcoluna.idvariacao = coluna.idvariacao")
            Sql.Append(" ORDER BY tbprodutos.descricao ")

        Else

            ' Same column names as the variation query, but descriptions and sale price come from
            ' the product itself and the queued variation id is ignored.
            Sql.Append("SELECT ")
            Sql.Append("  tbetiquetastmp.codproduto as codprodutosel, ")
            Sql.Append("  tbprodutos.codproduto, ")
            Sql.Append("  tbprodutos.descricao, ")
            Sql.Append("  tbprodutos.descricaored, ")
            Sql.Append("  tbprodutos.codigodebarras, ")
            Sql.Append("  und.sigla as unidadev, ")
            Sql.Append("  tbprodutos.precopromocional, ")
            Sql.Append("  tbprodutos.precodevenda, ")
            Sql.Append("  imagens.arquivoimagem, ")
            Sql.Append("  imagens.ordem, ")
            Sql.Append("  imagens.identidade, ")
            Sql.Append("  imagens.legenda ")
            Sql.Append("FROM ")
            Sql.Append("  cat.tbetiquetastmp ")
            Sql.Append("  join cat.tbprodutos on (tbprodutos.codproduto = tbetiquetastmp.codproduto)  ")
            Sql.Append("  left join cat.tbimagens AS imagens on (tbprodutos.codproduto = imagens.identidade and imagens.ordem=88 and imagens.entidade='tbprodutos')  ")
            Sql.Append("  left join cat.tbunidades AS und on tbprodutos.undvenda = und.codunidade ")
            Sql.Append("ORDER BY tbprodutos.descricao ")
        End If


        Dim ds As DataSet
        Dim Dados As New clsDados


        ds = Dados.RetornarDataSet(Sql.ToString)

        Return ds

    End Function

End Class

Partial Public Class clnprodutos

    Public Sub PontoDePedido(ByVal pIdProduto As Integer, _
                             ByVal pTempoReposicao As Decimal, _
                             ByVal pConsumoMedioMes As Decimal, _
                             ByVal pEstoqueMinimo As Decimal)

        ' Looks up the product first, so the update runs only when a row with this codproduto
        ' exists; the row count is kept in NumRegistros and nothing happens when it is zero.
        Dim vSql As String
        Dim ds As DataSet
        Dim BD As New clsDados

        vSql = "select * from " & vNomeEsquema & "tbprodutos where codproduto=" & pIdProduto & ""
        ds = BD.RetornarDataSet(vSql)
        NumRegistros = ds.Tables(0).Rows.Count

        If (NumRegistros) > 0 Then
            Dim comando As New System.Text.StringBuilder
            Dim vpContoPedido As String
            Dim vConsumoMedioMesDecimal As String
            Dim vTempoReposicaoDecimal As String
            Dim vEstoqueMinimo As String

            ' The reorder point is the minimum stock plus the consumption expected while waiting
            ' for replenishment. For example, a minimum of 10, monthly consumption of 30 and a
            ' replenishment time of 0.5 give 10 + 30 * 0.5 = 25.0.
            mpontopedido = (pEstoqueMinimo + (pConsumoMedioMes * pTempoReposicao))
            ' Each Decimal is turned into a string in the current culture's format. A comma
            ' decimal separator is then swapped for a dot so the SQL gets a valid number, so 25,0
            ' becomes 25.0.
            vTempoReposicaoDecimal = Replace(pTempoReposicao, ",", ".")
            vEstoqueMinimo = Replace(pEstoqueMinimo, ",", ".")
            vConsumoMedioMesDecimal = Replace(pConsumoMedioMes, ",", ".")
            vpContoPedido = Replace(mpontopedido, ",", ".")

            ' All four values are written back together, so the stored reorder point always
            ' matches the stored inputs it was computed from.
            comando.Append("update " & vNomeEsquema & "tbprodutos ")
            comando.Append("set ")
            comando.Append("prazoreposicao=")
            comando.Append(vTempoReposicaoDecimal)
            comando.Append(", qtdestoqueminimo=")
            comando.Append(vEstoqueMinimo)
            comando.Append(", giromedio=")
            comando.Append(vConsumoMedioMesDecimal)
            comando.Append(", pontopedido=")
            comando.Append(vpContoPedido)
            comando.Append(" where codproduto=")
            comando.Append(pIdProduto & ";")

            Dim db2 As New clsDados
            db2.ExecutarComando(comando.ToString)
        End If
    End Sub


    ''' <summary>
    ''' Returns the current stock of the product. It returns 0 both when no product row matches and
    ''' when the stored quantity is NULL, so callers cannot tell these cases apart. The schema is
    ''' written as cat here and not taken from vNomeEsquema.
    ''' </summary>
    Public Function QtdEmEstoque(ByVal pIdProduto As Integer) As Double
        Dim vSql As String
        Dim ds As DataSet
        Dim BD As New clsDados
        vSql = "select qtdestoqueatual from cat.tbprodutos where codproduto = " & pIdProduto & ""
        ds = BD.RetornarDataSet(vSql)
        If (ds.Tables(0).Rows.Count > 0) Then
            If (Not IsDBNull(ds.Tables(0).Rows(0).Item(0))) Then
                Return CDbl(ds.Tables(0).Rows(0).Item(0))
            Else
                Return 0
            End If
        Else
            Return 0
        End If

    End Function


    ''' <summary>
    ''' Sums the cost of every charge linked to the product. Each charge takes precocusto, scales it
    ''' by its base-of-calculation percentage and then by its own percentage. For example, a cost of
    ''' 200 with a base of 50 and a rate of 10 gives 200 * 0.5 * 0.1 = 10.
    ''' </summary>
    Public Function TotalEncargos(ByVal pIdProduto As Integer) As Double
        Dim vSql As String
        Dim ds As DataSet
        Dim BD As New clsDados
        Dim vCusto As Decimal
        vSql = "SELECT sum((tbprodutos.precocusto * (tbprodutosencargos.percentualbasedecalculo/100)) * (tbprodutosencargos.percentual/100)) as custo FROM cat.tbprodutos, cat.tbprodutosencargos WHERE tbprodutos.codproduto = tbprodutosencargos.codproduto and tbprodutos.codproduto = " & pIdProduto & ""
        ds = BD.RetornarDataSet(vSql)
        ' A SUM without GROUP BY yields one row even when nothing matches, with NULL as its value.
        ' The NULL branch is therefore the usual path for a product with no charges, and it
        ' returns 0.
        If (ds.Tables(0).Rows.Count > 0) Then
            If (Not IsDBNull(ds.Tables(0).Rows(0).Item(0))) Then
                ' The value is read as Decimal and converted to Double only on return.
                vCusto = CDec(ds.Tables(0).Rows(0).Item(0))
                ds.Dispose()
                Return Convert.ToDouble(vCusto)
            Else
                ds.Dispose()
                Return 0
            End If
        Else
            ds.Dispose()
            Return 0
        End If

    End Function


    ''' <summary>
    ''' Returns one row per charge of the product, joined to tbencargos for its description. Each
    ''' row carries the money value (custo) and the effective percentage of the cost (perccusto).
    ''' For a base of 50 and a rate of 10, perccusto is 0.5 * 10 = 5, so custo equals 5% of
    ''' precocusto. The DataSet is handed to the caller, which owns it.
    ''' </summary>
    Public Function pesquisaEncargos(ByVal pIdProduto As Integer) As DataSet
        Dim vSql As String
        Dim ds As DataSet
        Dim BD As New clsDados
        Dim comando As New System.Text.StringBuilder
        comando.Append("SELECT tbencargos.descricao, ((tbprodutos.precocusto * (tbprodutosencargos.percentualbasedecalculo/100)) * (tbprodutosencargos.percentual/100)) as custo, ")
        comando.Append("(( (tbprodutosencargos.percentualbasedecalculo/100)) * (tbprodutosencargos.percentual)) as perccusto ")
        comando.Append("FROM cat.tbprodutos tbprodutos  ")
        comando.Append("join cat.tbprodutosencargos tbprodutosencargos on tbprodutos.codproduto = tbprodutosencargos.codproduto ")
        comando.Append("join cat.tbencargos tbencargos on tbprodutosencargos.idencargo = tbencargos.idencargo ")
        comando.Append("WHERE tbprodutos.codproduto = " & pIdProduto & "")
        vSql = comando.ToString
        ds = BD.RetornarDataSet(vSql)
        Return ds
    End Function

    ''' <summary>
    ''' Adds up the raw percentual of every charge linked to the product, ignoring
    ''' percentualbasedecalculo. Two charges of 10 and 5 give 15 even if their bases are below 100,
    ''' so this figure can differ from the perccusto values of pesquisaEncargos. It returns 0 when
    ''' the product has no charges.
    ''' </summary>
    Public Function TotalPercentualEncargos(ByVal pIdProduto As Integer) As Double
        Dim vSql As String
        Dim ds As DataSet
        Dim BD As New clsDados
        vSql = "SELECT sum(tbprodutosencargos.percentual) as percentual FROM cat.tbprodutos, cat.tbprodutosencargos WHERE tbprodutos.codproduto = tbprodutosencargos.codproduto and tbprodutos.codproduto = " & pIdProduto & ""
        ds = BD.RetornarDataSet(vSql)
        If (ds.Tables(0).Rows.Count > 0) Then
            If (Not IsDBNull(ds.Tables(0).Rows(0).Item(0))) Then
                Return CDbl(ds.Tables(0).Rows(0).Item(0))
            Else
                Return 0
            End If
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Copies every charge template of the product group into the product's own charge list. The
    ''' group's percentual, percentualbasedecalculo and reembolsavel are kept, and codproduto is
    ''' replaced by pCodProduto. Each call inserts one row per group charge. Nothing here checks for
    ''' rows already present, so calling it twice for the same product adds the charges again.
    ''' </summary>
    Public Sub IncluiEncargos(ByVal pCodProduto As Integer, pCodGrupoProduto As Integer)

        ' Insert com Select
        Dim comando2 As New System.Text.StringBuilder
        comando2.Append("INSERT INTO cat.tbprodutosencargos (idencargo, codproduto, percentual, percentualbasedecalculo, reembolsavel) ")
        comando2.Append("SELECT a.idencargo, " & pCodProduto & ", a.percentual, a.percentualbasedecalculo, a.reembolsavel from cat.tbgrupoprodutosencargos as a where codgrupoproduto = " & pCodGrupoProduto & "")
        Dim db As New clsDados
        db.ExecutarComando(comando2.ToString)

    End Sub


End Class

''' <summary>
''' Holds one row of cat.tbprodutoscofins in its properties. Buscar fills them from the database,
''' while Gravar, Editar and Excluir write them back. Editar and Excluir locate the row by
''' idprodutoscofins, so that value must be loaded, for example by Buscar, before either is called.
''' Pesquisar works separately and returns raw rows instead of filling the object.
''' </summary>
Public Class clnProdutoscofins


    Private midprodutoscofins As Integer
    Private mcodproduto As Integer
    Private midtribcofins As Integer
    Private mtipocalccofinsprod As Integer
    Private mtipocalcsttribtcofins As Integer
    Private mvbccofins As Decimal
    Private mpcofins As Decimal
    Private mvaliqprodcofins As Decimal
    Private mqbcprodcofins As Decimal
    Private mdatainicio As Date
    Private mdatafinal As Date
    ''' <summary>
    ''' Row count left by the last Buscar call; it is 0 when nothing matched.
    ''' </summary>
    Private mNumRegistros As Double

    Public Property idprodutoscofins() As Integer
        Get
            Return midprodutoscofins
        End Get
        Set(ByVal Value As Integer)
            midprodutoscofins = Value
        End Set
    End Property
    Public Property codproduto() As Integer
        Get
            Return mcodproduto
        End Get
        Set(ByVal Value As Integer)
            mcodproduto = Value
        End Set
    End Property
    Public Property idtribcofins() As Integer
        Get
            Return midtribcofins
        End Get
        Set(ByVal Value As Integer)
            midtribcofins = Value
        End Set
    End Property
    Public Property tipocalccofinsprod() As Integer
        Get
            Return mtipocalccofinsprod
        End Get
        Set(ByVal Value As Integer)
            mtipocalccofinsprod = Value
        End Set
    End Property
    Public Property tipocalcsttribtcofins() As Integer
        Get
            Return mtipocalcsttribtcofins
        End Get
        Set(ByVal Value As Integer)
            mtipocalcsttribtcofins = Value
        End Set
    End Property
    Public Property vbccofins() As Decimal
        Get
            Return mvbccofins
        End Get
        Set(ByVal Value As Decimal)
            mvbccofins = Value
        End Set
    End Property
    Public Property pcofins() As Decimal
        Get
            Return mpcofins
        End Get
        Set(ByVal Value As Decimal)
            mpcofins = Value
        End Set
    End Property
    Public Property valiqprodcofins() As Decimal
        Get
            Return mvaliqprodcofins
        End Get
        Set(ByVal Value As Decimal)
            mvaliqprodcofins = Value
        End Set
    End Property
    Public Property qbcprodcofins() As Decimal
        Get
            Return mqbcprodcofins
        End Get
        Set(ByVal Value As Decimal)
            mqbcprodcofins = Value
        End Set
    End Property
    Public Property datainicio() As Date
        Get
            Return mdatainicio
        End Get
        Set(ByVal Value As Date)
            mdatainicio = Value
        End Set
    End Property
    Public Property datafinal() As Date
        Get
            Return mdatafinal
        End Get
        Set(ByVal Value As Date)
            mdatafinal = Value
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
    ''' The query picks the largest existing idprodutoscofins, which is returned as it is and not
    ''' incremented. When RetornarIdNumerico yields 0, 1 is returned instead.
    ''' </summary>
    Public Function BuscarCod() As Integer
        Dim vrCod As Integer
        Dim vSql As String
        Dim vBanco As New clsDados
        vSql = "Select idprodutoscofins From cat.tbprodutoscofins order by idprodutoscofins desc limit 1"
        vrCod = vBanco.RetornarIdNumerico(vSql)
        If (vrCod = 0) Then
            vrCod = 1
        End If

        Return vrCod
    End Function


    ''' <summary>
    ''' Loads the first row whose Campo equals ValorAProcurar into this object's properties. Campo
    ''' is placed into the SQL text as given. A Nothing value fails at GetType with a
    ''' NullReferenceException.
    ''' </summary>
    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)

        Dim vSql As String
        Dim ds As DataSet
        Dim vTipoCampo As Type
        Dim BD As New clsDados
        vTipoCampo = ValorAProcurar.GetType
        ' Strings and chars are quoted, with each single quote doubled so a value such as O'Neil
        ' stays one literal. Any other type is appended through its string form, without quotes.
        If (vTipoCampo.ToString = ("System.String") Or _
            vTipoCampo.ToString = ("System.Char")) Then
            vSql = "Select * From cat.tbprodutoscofins " & _
                   "Where " & Campo & "='" & Replace(CStr(ValorAProcurar), "'", "''") & "'"
        Else
            vSql = "Select * From cat.tbprodutoscofins " & _
                   "Where " & Campo & "=" & ValorAProcurar & ""
        End If

        ds = BD.RetornarDataSet(vSql)

        NumRegistros = ds.Tables(0).Rows.Count

        ' Only row 0 is read, even when several rows match. A NULL column leaves the property at
        ' its previous value, and when no row matches all properties keep their old values.
        ' Callers should check NumRegistros before trusting the properties.
        If NumRegistros > 0 Then
            If (Not IsDBNull(ds.Tables(0).Rows(0).Item("idprodutoscofins"))) Then
                ' Each value arrives as Object and is converted implicitly to the property type; a
                ' column whose type does not convert throws here.
                Me.idprodutoscofins = ds.Tables(0).Rows(0).Item("idprodutoscofins")
            End If
            If (Not IsDBNull(ds.Tables(0).Rows(0).Item("codproduto"))) Then
                Me.codproduto = ds.Tables(0).Rows(0).Item("codproduto")
            End If
            If (Not IsDBNull(ds.Tables(0).Rows(0).Item("idtribcofins"))) Then
                Me.idtribcofins = ds.Tables(0).Rows(0).Item("idtribcofins")
            End If
            If (Not IsDBNull(ds.Tables(0).Rows(0).Item("tipocalccofinsprod"))) Then
                Me.tipocalccofinsprod = ds.Tables(0).Rows(0).Item("tipocalccofinsprod")
            End If
            If (Not IsDBNull(ds.Tables(0).Rows(0).Item("tipocalcsttribtcofins"))) Then
                Me.tipocalcsttribtcofins = ds.Tables(0).Rows(0).Item("tipocalcsttribtcofins")
            End If
            If (Not IsDBNull(ds.Tables(0).Rows(0).Item("vbccofins"))) Then
                Me.vbccofins = ds.Tables(0).Rows(0).Item("vbccofins")
            End If
            If (Not IsDBNull(ds.Tables(0).Rows(0).Item("pcofins"))) Then
                Me.pcofins = ds.Tables(0).Rows(0).Item("pcofins")
            End If
            If (Not IsDBNull(ds.Tables(0).Rows(0).Item("valiqprodcofins"))) Then
                Me.valiqprodcofins = ds.Tables(0).Rows(0).Item("valiqprodcofins")
            End If
            If (Not IsDBNull(ds.Tables(0).Rows(0).Item("qbcprodcofins"))) Then
                Me.qbcprodcofins = ds.Tables(0).Rows(0).Item("qbcprodcofins")
            End If
            If (Not IsDBNull(ds.Tables(0).Rows(0).Item("datainicio"))) Then
                Me.datainicio = ds.Tables(0).Rows(0).Item("datainicio")
            End If
            If (Not IsDBNull(ds.Tables(0).Rows(0).Item("datafinal"))) Then
                Me.datafinal = ds.Tables(0).Rows(0).Item("datafinal")
            End If
        End If
    End Sub


    ''' <summary>
    ''' Inserts the current property values as a new row. idprodutoscofins is not in the column
    ''' list, so it gets whatever the table supplies for an omitted column, and midprodutoscofins is
    ''' not updated afterwards.
    ''' </summary>
    Public Sub Gravar()
        Dim pvVbccofins As String
        Dim pvPcofins As String
        Dim pvValiqprodcofins As String
        Dim pvQbcprodcofins As String
        Dim comando As New System.Text.StringBuilder
        comando.Append("insert into cat.tbprodutoscofins ")
        comando.Append(" (")
        comando.Append("codproduto")
        comando.Append(", ")
        comando.Append("idtribcofins")
        comando.Append(", ")
        comando.Append("tipocalccofinsprod")
        comando.Append(", ")
        comando.Append("tipocalcsttribtcofins")
        comando.Append(", ")
        comando.Append("vbccofins")
        comando.Append(", ")
        comando.Append("pcofins")
        comando.Append(", ")
        comando.Append("valiqprodcofins")
        comando.Append(", ")
        comando.Append("qbcprodcofins")
        comando.Append(", ")
        comando.Append("datainicio")
        comando.Append(", ")
        comando.Append("datafinal")
        comando.Append(") ")
        comando.Append(" VALUES (")
        comando.Append(mcodproduto & "")
        comando.Append(", ")
        comando.Append(midtribcofins & "")
        comando.Append(", ")
        comando.Append(mtipocalccofinsprod & "")
        comando.Append(", ")
        comando.Append(mtipocalcsttribtcofins & "")
        comando.Append(", ")
        ' Decimal values pass through ToString and then FormatoDecimalSql before being appended,
        ' the same route Editar uses for each decimal column.
        pvVbccofins = mvbccofins.ToString
        pvVbccofins = FormatoDecimalSql(pvVbccofins)
        comando.Append(pvVbccofins & "")
        comando.Append(", ")
        pvPcofins = mpcofins.ToString
        pvPcofins = FormatoDecimalSql(pvPcofins)
        comando.Append(pvPcofins & "")
        comando.Append(", ")
        pvValiqprodcofins = mvaliqprodcofins.ToString
        pvValiqprodcofins = FormatoDecimalSql(pvValiqprodcofins)
        comando.Append(pvValiqprodcofins & "")
        comando.Append(", ")
        pvQbcprodcofins = mqbcprodcofins.ToString
        pvQbcprodcofins = FormatoDecimalSql(pvQbcprodcofins)
        comando.Append(pvQbcprodcofins & "")
        comando.Append(", ")
        ' The date text is appended with no quotes added here, so FormatoDataSql must return a
        ' complete SQL value.
        comando.Append("" & FormatoDataSql(mdatainicio) & "")
        comando.Append(", ")
        comando.Append("" & FormatoDataSql(mdatafinal) & "")
        comando.Append(");")
        Dim db As New clsDados
        db.ExecutarComando(comando.ToString)
    End Sub


    ''' <summary>
    ''' Overwrites every column of the row whose idprodutoscofins equals midprodutoscofins with the
    ''' current property values. If no row has that id, for example when the object was never loaded
    ''' and the id is 0, the update changes nothing.
    ''' </summary>
    Public Sub Editar()
        Dim pvVbccofins As String
        Dim pvPcofins As String
        Dim pvValiqprodcofins As String
        Dim pvQbcprodcofins As String
        Dim comando As New System.Text.StringBuilder
        comando.Append("Update cat.tbprodutoscofins ")
        comando.Append("set ")
        comando.Append("codproduto=")
        comando.Append(mcodproduto & "")
        comando.Append(", ")
        comando.Append("idtribcofins=")
        comando.Append(midtribcofins & "")
        comando.Append(", ")
        comando.Append("tipocalccofinsprod=")
        comando.Append(mtipocalccofinsprod & "")
        comando.Append(", ")
        comando.Append("tipocalcsttribtcofins=")
        comando.Append(mtipocalcsttribtcofins & "")
        comando.Append(", ")
        pvVbccofins = mvbccofins.ToString
        pvVbccofins = FormatoDecimalSql(pvVbccofins)
        comando.Append("vbccofins=")
        comando.Append(pvVbccofins & "")
        comando.Append(", ")
        pvPcofins = mpcofins.ToString
        pvPcofins = FormatoDecimalSql(pvPcofins)
        comando.Append("pcofins=")
        comando.Append(pvPcofins & "")
        comando.Append(", ")
        pvValiqprodcofins = mvaliqprodcofins.ToString
        pvValiqprodcofins = FormatoDecimalSql(pvValiqprodcofins)
        comando.Append("valiqprodcofins=")
        comando.Append(pvValiqprodcofins & "")
        comando.Append(", ")
        pvQbcprodcofins = mqbcprodcofins.ToString
        pvQbcprodcofins = FormatoDecimalSql(pvQbcprodcofins)
        comando.Append("qbcprodcofins=")
        comando.Append(pvQbcprodcofins & "")
        comando.Append(", ")
        comando.Append("datainicio=")
        comando.Append(FormatoDataSql(mdatainicio))
        comando.Append(", ")
        comando.Append("datafinal=")
        comando.Append(FormatoDataSql(mdatafinal))
        comando.Append(" where idprodutoscofins=")
        comando.Append(midprodutoscofins & ";")
        Dim db As New clsDados
        db.ExecutarComando(comando.ToString)
    End Sub


    ''' <summary>
    ''' Deletes the row identified by midprodutoscofins; the properties keep their values after the
    ''' delete.
    ''' </summary>
    Public Sub Excluir()
        Dim comando As New System.Text.StringBuilder
        comando.Append("Delete From cat.tbprodutoscofins ")
        comando.Append(" where idprodutoscofins=")
        comando.Append(midprodutoscofins & ";")
        Dim db As New clsDados
        db.ExecutarComando(comando.ToString)
    End Sub

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim comando As New System.Text.StringBuilder
        comando.Append("Select * From cat.tbprodutoscofins ")
        comando.Append("where " & Campo & " ")
        comando.Append(Parametro & " ")
        comando.Append("@p0")
        Dim vSql As String
        vSql = comando.ToString
        Dim ds As DataSet
        Dim db As New clsDados
        ds = db.RetornarDataSet(comando.ToString, clsDados.ValorDoLiteral(Valor))
        Return ds
    End Function

End Class

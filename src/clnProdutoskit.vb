''' <summary>
''' Holds one kit row of cat.tbprodutoskit, which links a parent product (codproduto) to a component
''' product (codprodutoitem) with a quantity and a unit value. Each Buscar variant fills the fields
''' from the first matching row. Gravar, Editar and Excluir write the row and then call
''' atualizaValorProduto. That call sets the parent's precodevenda in cat.tbprodutos to the kit's
''' total, so codproduto must hold the parent before any write. Every query goes through a new
''' clsDados instance. The Pesquisar methods return whole DataSets and leave the fields unchanged.
''' </summary>
Public Class clnProdutoskit
    Private midprodutokit As Integer
    Private mcodproduto As Integer
    Private mcodprodutoitem As Integer
    Private mqtd As Decimal
    Private mvalorunitario As Decimal

    ''' <summary>
    ''' Row count from the last Buscar, Buscar2 or BuscarItem call; callers read it to tell whether
    ''' the fields were loaded.
    ''' </summary>
    Private mNumRegistros As Double

    ''' <summary>
    ''' Returns the largest idprodutokit now stored, not one past it. A result of 0 from
    ''' RetornarIdNumerico is turned into 1.
    ''' </summary>
    Public Function BuscarCod() As Integer
        Dim SSQL As String
        Dim vRow As Integer
        SSQL = "Select idprodutokit From cat.tbprodutoskit order by idprodutokit desc limit 1"
        Dim dll As New clsDados
        vRow = dll.RetornarIdNumerico(SSQL)
        If vRow = 0 Then
            vRow = 1
        End If
        Return vRow
    End Function
    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim SSQL As String
        Dim oDataSet As DataSet
        Dim vTipoCampo As Type
        ' A Nothing argument fails here with a NullReferenceException before any query runs.
        vTipoCampo = ValorAProcurar.GetType

        ' Only String and Char values are quoted and passed through TratarTexto; numbers and other
        ' types are joined into the SQL through their string form.
        If vTipoCampo.ToString = "System.String" Or vTipoCampo.ToString = "System.Char" Then
            SSQL = "Select * From cat.tbprodutoskit Where " & Campo & "='" & TratarTexto(ValorAProcurar) & "'"
        Else
            SSQL = "Select * From cat.tbprodutoskit Where " & Campo & "=" & ValorAProcurar & ""
        End If

        Dim dll As New clsDados
        oDataSet = dll.RetornarDataSet(SSQL)
        ' With no rows the fields keep whatever values they held before, so callers must check
        ' NumRegistros rather than the fields.
        NumRegistros = oDataSet.Tables(0).Rows.Count
        If NumRegistros > 0 Then
            ' Only the first row is read, and a NULL column leaves the matching field unchanged
            ' instead of resetting it.
            If Not IsDBNull(oDataSet.Tables(0).Rows(0).Item("idprodutokit")) Then
                Me.idprodutokit = oDataSet.Tables(0).Rows(0).Item("idprodutokit")
            End If
            If Not IsDBNull(oDataSet.Tables(0).Rows(0).Item("codproduto")) Then
                Me.codproduto = oDataSet.Tables(0).Rows(0).Item("codproduto")
            End If
            If Not IsDBNull(oDataSet.Tables(0).Rows(0).Item("codprodutoitem")) Then
                Me.codprodutoitem = oDataSet.Tables(0).Rows(0).Item("codprodutoitem")
            End If
            If Not IsDBNull(oDataSet.Tables(0).Rows(0).Item("qtd")) Then
                Me.qtd = oDataSet.Tables(0).Rows(0).Item("qtd")
            End If
            If Not IsDBNull(oDataSet.Tables(0).Rows(0).Item("valorunitario")) Then
                Me.valorunitario = oDataSet.Tables(0).Rows(0).Item("valorunitario")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same as Buscar but also requires idprodutokit to equal pIdPk, which is joined into the SQL
    ''' as text.
    ''' </summary>
    Public Sub Buscar2(ByVal Campo As String, ByVal ValorAProcurar As Object, ByVal pIdPk As String)
        Dim SSQL As String
        Dim oDataSet As DataSet
        Dim vTipoCampo As Type
        vTipoCampo = ValorAProcurar.GetType

        If vTipoCampo.ToString = "System.String" Or vTipoCampo.ToString = "System.Char" Then
            SSQL = "Select * From cat.tbprodutoskit Where " & Campo & "='" & TratarTexto(ValorAProcurar) & "' and idprodutokit = " & pIdPk & " "
        Else
            SSQL = "Select * From cat.tbprodutoskit Where " & Campo & "=" & ValorAProcurar & "  and idprodutokit = " & pIdPk & " "
        End If

        Dim dll As New clsDados
        oDataSet = dll.RetornarDataSet(SSQL)
        NumRegistros = oDataSet.Tables(0).Rows.Count
        If NumRegistros > 0 Then
            If Not IsDBNull(oDataSet.Tables(0).Rows(0).Item("idprodutokit")) Then
                Me.idprodutokit = oDataSet.Tables(0).Rows(0).Item("idprodutokit")
            End If
            If Not IsDBNull(oDataSet.Tables(0).Rows(0).Item("codproduto")) Then
                Me.codproduto = oDataSet.Tables(0).Rows(0).Item("codproduto")
            End If
            If Not IsDBNull(oDataSet.Tables(0).Rows(0).Item("codprodutoitem")) Then
                Me.codprodutoitem = oDataSet.Tables(0).Rows(0).Item("codprodutoitem")
            End If
            If Not IsDBNull(oDataSet.Tables(0).Rows(0).Item("qtd")) Then
                Me.qtd = oDataSet.Tables(0).Rows(0).Item("qtd")
            End If
            If Not IsDBNull(oDataSet.Tables(0).Rows(0).Item("valorunitario")) Then
                Me.valorunitario = oDataSet.Tables(0).Rows(0).Item("valorunitario")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Looks up the row for one parent and component pair; both codes are joined into the SQL
    ''' unquoted, so they must be numeric text.
    ''' </summary>
    Public Sub BuscarItem(ByVal pCodProduto As String, ByVal pcodprodutoitem As String)
        Dim SSQL As String
        Dim oDataSet As DataSet

        SSQL = "Select * From cat.tbprodutoskit Where codproduto = " & pCodProduto & " and codprodutoitem = " & pcodprodutoitem & ";"

        Dim dll As New clsDados
        oDataSet = dll.RetornarDataSet(SSQL)
        NumRegistros = oDataSet.Tables(0).Rows.Count
        If NumRegistros > 0 Then
            If Not IsDBNull(oDataSet.Tables(0).Rows(0).Item("idprodutokit")) Then
                Me.idprodutokit = oDataSet.Tables(0).Rows(0).Item("idprodutokit")
            End If
            If Not IsDBNull(oDataSet.Tables(0).Rows(0).Item("codproduto")) Then
                Me.codproduto = oDataSet.Tables(0).Rows(0).Item("codproduto")
            End If
            If Not IsDBNull(oDataSet.Tables(0).Rows(0).Item("codprodutoitem")) Then
                Me.codprodutoitem = oDataSet.Tables(0).Rows(0).Item("codprodutoitem")
            End If
            If Not IsDBNull(oDataSet.Tables(0).Rows(0).Item("qtd")) Then
                Me.qtd = oDataSet.Tables(0).Rows(0).Item("qtd")
            End If
            If Not IsDBNull(oDataSet.Tables(0).Rows(0).Item("valorunitario")) Then
                Me.valorunitario = oDataSet.Tables(0).Rows(0).Item("valorunitario")
            End If
        End If
    End Sub
    ''' <summary>
    ''' The insert leaves out idprodutokit, so the database assigns it; the new id is read back with
    ''' MySQL's last_insert_id() and returned.
    ''' </summary>
    Public Function Gravar() As Integer
        Dim SSQL As New Text.StringBuilder
        SSQL.Append("insert into cat.tbprodutoskit ")
        SSQL.Append(" (")
        SSQL.Append("codproduto")
        SSQL.Append(", ")
        SSQL.Append("codprodutoitem")
        SSQL.Append(", ")
        SSQL.Append("qtd")
        SSQL.Append(", ")
        SSQL.Append("valorunitario")
        SSQL.Append(") ")
        SSQL.Append(" VALUES (")
        SSQL.Append("" & Me.codproduto & "")
        SSQL.Append(", ")
        SSQL.Append("" & Me.codprodutoitem & "")
        SSQL.Append(", ")
        ' Both decimals go through FormatoDecimalSql before they are joined into the VALUES list.
        Dim Tmpqtd As String = Me.qtd.ToString
        Tmpqtd = FormatoDecimalSql(Tmpqtd)
        SSQL.Append("" & Tmpqtd & "")
        SSQL.Append(", ")
        Dim Tmpvalorunitario As String = Me.valorunitario.ToString
        Tmpvalorunitario = FormatoDecimalSql(Tmpvalorunitario)
        SSQL.Append("" & Tmpvalorunitario & "")
        SSQL.Append(");")

        Dim dll As New clsDados
        dll.ExecutarComando(SSQL.ToString)
        Dim oDataset As DataSet
        oDataset = dll.RetornarDataSet("Select last_insert_id()")
        Dim NewID As Integer = oDataset.Tables(0).Rows(0).Item(0)
        oDataset = Nothing

        ' Runs after the insert so that the new row is part of the recomputed total.
        atualizaValorProduto()

        Return NewID
    End Function
    ''' <summary>
    ''' Updates the row chosen by idprodutokit, so that field must be loaded first.
    ''' </summary>
    Public Sub Editar()
        Dim SSQL As New Text.StringBuilder
        SSQL.Append("Update cat.tbprodutoskit ")
        SSQL.Append("set ")
        SSQL.Append("codproduto=" & Me.codproduto & "")
        SSQL.Append(", ")
        SSQL.Append("codprodutoitem=" & Me.codprodutoitem & "")
        SSQL.Append(", ")
        Dim Tmpqtd As String = Me.qtd.ToString
        Tmpqtd = FormatoDecimalSql(Tmpqtd)
        SSQL.Append("qtd=" & Tmpqtd & "")
        SSQL.Append(", ")
        Dim Tmpvalorunitario As String = Me.valorunitario.ToString
        Tmpvalorunitario = FormatoDecimalSql(Tmpvalorunitario)
        SSQL.Append("valorunitario=" & Tmpvalorunitario & "")
        SSQL.Append(" where idprodutokit=")
        SSQL.Append(Me.idprodutokit & ";")

        Dim dll As New clsDados
        dll.ExecutarComando(SSQL.ToString)

        ' Only the product now in codproduto is recalculated; if the row was moved to another
        ' parent, the old parent's price is not recomputed here.
        atualizaValorProduto()

    End Sub
    ''' <summary>
    ''' Sets the parent's precodevenda to the sum of valorunitario × qtd over all its kit rows. For
    ''' example, rows 2 × 5.00 and 1 × 3.50 give 13.50. If no rows are left, SQL SUM returns NULL
    ''' and precodevenda becomes NULL.
    ''' </summary>
    Public Sub atualizaValorProduto()
        Dim SSQL As New Text.StringBuilder
        SSQL.Append("Update cat.tbprodutos ")
        SSQL.Append("set ")
        SSQL.Append("precodevenda = ")
        SSQL.Append("(select sum(valorunitario * qtd) from cat.tbprodutoskit where codproduto = " & mcodproduto & ") ")
        SSQL.Append(" where codproduto = ")
        SSQL.Append(Me.codproduto & ";")

        Dim dll As New clsDados
        dll.ExecutarComando(SSQL.ToString)
    End Sub
    ''' <summary>
    ''' Deletes by idprodutokit; codproduto must still hold the parent so that the recalculation
    ''' that follows targets the right product.
    ''' </summary>
    Public Sub Excluir()
        Dim SSQL As New Text.StringBuilder
        SSQL.Append("Delete From cat.tbprodutoskit ")
        SSQL.Append(" where idprodutokit=")
        SSQL.Append(Me.idprodutokit & ";")

        Dim dll As New clsDados
        dll.ExecutarComando(SSQL.ToString)

        atualizaValorProduto()

    End Sub
    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim SSQL As New Text.StringBuilder
        ' Both tables have a codproduto column, so Campo must be qualified, e.g. "a.codproduto".
        SSQL.Append("Select a.*, b.descricao From cat.tbprodutoskit a left join cat.tbprodutos b on b.codproduto = a.codprodutoitem")
        SSQL.Append(" where " & Campo & " ")
        SSQL.Append(Parametro & " ")
        SSQL.Append("@p0")
        Dim TmpSSQL As String = SSQL.ToString
        Dim oDataset As DataSet
        Dim dll As New clsDados
        oDataset = dll.RetornarDataSet(TmpSSQL, clsDados.ValorDoLiteral(Valor))
        Return oDataset
    End Function
    ''' <summary>
    ''' Unlike Pesquisar, Valor is appended verbatim, so text values must come already quoted, e.g.
    ''' Campo "a.codproduto", Parametro "=", Valor "12". The component's precodevenda is renamed
    ''' unitarioprod and its undvenda codund.
    ''' </summary>
    Public Function PesquisarGrid(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim SSQL As New Text.StringBuilder
        SSQL.Append("Select a.*, b.precocusto, b.precodevenda as unitarioprod, b.undvenda as codund From cat.tbprodutoskit a left join cat.tbprodutos b on b.codproduto = a.codprodutoitem")
        SSQL.Append(" where " & Campo & " ")
        SSQL.Append(Parametro & " ")
        SSQL.Append(Valor)
        Dim TmpSSQL As String = SSQL.ToString
        Dim oDataset As DataSet
        Dim dll As New clsDados
        oDataset = dll.RetornarDataSet(TmpSSQL)
        Return oDataset
    End Function
    ''' <summary>
    ''' Single-table search with the same verbatim Valor rule, limited to pLinhas rows. There is no
    ''' ORDER BY, so which rows come back is not fixed.
    ''' </summary>
    Public Function PesquisarLinhas(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String, ByVal pLinhas As Integer) As DataSet
        Dim SSQL As New Text.StringBuilder
        SSQL.Append("Select * From cat.tbprodutoskit ")
        SSQL.Append("where " & Campo & " ")
        SSQL.Append(Parametro & " ")
        SSQL.Append(Valor)
        SSQL.Append(" limit " & pLinhas & " ")

        Dim TmpSSQL As String = SSQL.ToString
        Dim oDataset As DataSet
        Dim dll As New clsDados
        oDataset = dll.RetornarDataSet(TmpSSQL)
        Return oDataset
    End Function
    ''' <summary>
    ''' idprodutokit is the key used by Editar and Excluir.
    ''' </summary>
    Property idprodutokit() As Integer
        Get
            Return midprodutokit
        End Get
        Set(ByVal Value As Integer)
            midprodutokit = Value
        End Set
    End Property
    Property codproduto() As Integer
        Get
            Return mcodproduto
        End Get
        Set(ByVal Value As Integer)
            mcodproduto = Value
        End Set
    End Property
    Property codprodutoitem() As Integer
        Get
            Return mcodprodutoitem
        End Get
        Set(ByVal Value As Integer)
            mcodprodutoitem = Value
        End Set
    End Property
    Property qtd() As Decimal
        Get
            Return mqtd
        End Get
        Set(ByVal Value As Decimal)
            mqtd = Value
        End Set
    End Property
    Property valorunitario() As Decimal
        Get
            Return mvalorunitario
        End Get
        Set(ByVal Value As Decimal)
            mvalorunitario = Value
        End Set
    End Property
    ''' <summary>
    ''' Holds a row count as a Double; it is written only by the three Buscar methods.
    ''' </summary>
    Property NumRegistros() As Double
        Get
            Return mNumRegistros
        End Get
        Set(ByVal Value As Double)
            mNumRegistros = Value
        End Set
    End Property
End Class

''' <summary>
''' Keeps one row of cat.tbprodutosencargos in private fields behind properties and moves it to and
''' from the database through clsDados. The two lookup routines fill the fields from the first
''' matching row and store the match count in NumRegistros. The insert, update and delete routines
''' build SQL text from whatever the fields hold at call time. Update and delete find rows by the
''' idencargo/codproduto pair, not by idprodutosencargos, so those two fields must be set before
''' calling them. Pesquisar is different: it returns the whole DataSet and leaves the fields
''' untouched.
''' </summary>
Public Class clnProdutosencargos

    Private midprodutosencargos As Int32
    Private midencargo As Int32
    Private mpercentual As Decimal
    Private mpercentualbasedecalculo As Decimal
    Private mreembolsavel As Boolean
    Private mcodproduto As Int32
    ''' <summary>
    ''' Row count from the last Buscar or Buscar2. It is kept as a Double although only whole counts
    ''' are ever stored.
    ''' </summary>
    Private mNumRegistros As Double

    Public Property idprodutosencargos() As Int32
        Get
            idprodutosencargos = midprodutosencargos
        End Get
        Set(ByVal value As Int32)
            midprodutosencargos = value
        End Set
    End Property

    Public Property idencargo() As Int32
        Get
            idencargo = midencargo
        End Get
        Set(ByVal value As Int32)
            midencargo = value
        End Set
    End Property

    Public Property percentual() As Decimal
        Get
            percentual = mpercentual
        End Get
        Set(ByVal value As Decimal)
            mpercentual = value
        End Set
    End Property

    Public Property percentualbasedecalculo() As Decimal
        Get
            percentualbasedecalculo = mpercentualbasedecalculo
        End Get
        Set(ByVal value As Decimal)
            mpercentualbasedecalculo = value
        End Set
    End Property

    Public Property reembolsavel() As Boolean
        Get
            reembolsavel = mreembolsavel
        End Get
        Set(ByVal value As Boolean)
            mreembolsavel = value
        End Set
    End Property

    Public Property codproduto() As Int32
        Get
            codproduto = mcodproduto
        End Get
        Set(ByVal value As Int32)
            mcodproduto = value
        End Set
    End Property

    Public Property NumRegistros() As Double
        Get
            NumRegistros = mNumRegistros
        End Get
        Set(value As Double)
            mNumRegistros = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the highest idprodutosencargos currently in the table, not the next free one. If the
    ''' largest id is 7, the result is 7.
    ''' </summary>
    Public Function BuscarCod() As Int32

        Dim StrSQL As String = ""
        Dim inId As Int32
        StrSQL = "Select idprodutosencargos" & _
                 " From cat.tbprodutosencargos order by idprodutosencargos desc limit 1"

        Dim cnEx As New clsDados
        inId = cnEx.RetornarIdNumerico(StrSQL)
        ' A zero from RetornarIdNumerico is reported as 1, so callers never receive 0.
        If inId = 0 Then inId = 1

        Return inId

    End Function

    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)

        Dim StrSQL As String = ""

        ' The runtime type name decides the quoting. Strings and Chars are wrapped in single
        ' quotes with embedded quotes doubled, so O'Neil becomes 'O''Neil'. Every other type is
        ' concatenated through its string form. Campo goes into the text as given. A Nothing value
        ' fails at GetType with a NullReferenceException.
        Select Case ValorAProcurar.GetType.ToString
            Case "System.String", "System.Char"
                StrSQL = "Select * From cat.tbprodutosencargos " & _
                         "Where " & Campo & "='" & Replace(CStr(ValorAProcurar), "'", "''") & "'"
            Case Else
                StrSQL = "Select * From cat.tbprodutosencargos " & _
                         "Where " & Campo & "=" & ValorAProcurar & ""
        End Select

        Dim ds As DataSet
        Dim cn As New clsDados

        ds = cn.RetornarDataSet(StrSQL)

        ' The count is stored before any field is read, so callers can test NumRegistros to learn
        ' whether the lookup found a row.
        NumRegistros = ds.Tables(0).Rows.Count

        ' Only the first row is copied. With no rows, or with a NULL column, the matching field
        ' keeps its earlier value, so a reused instance can carry stale data.
        If NumRegistros > 0 Then
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("idprodutosencargos")) Then
                idprodutosencargos = ds.Tables(0).Rows(0).Item("idprodutosencargos")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("idencargo")) Then
                idencargo = ds.Tables(0).Rows(0).Item("idencargo")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("percentual")) Then
                percentual = ds.Tables(0).Rows(0).Item("percentual")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("percentualbasedecalculo")) Then
                percentualbasedecalculo = ds.Tables(0).Rows(0).Item("percentualbasedecalculo")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("reembolsavel")) Then
                reembolsavel = ds.Tables(0).Rows(0).Item("reembolsavel")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("codproduto")) Then
                codproduto = ds.Tables(0).Rows(0).Item("codproduto")
            End If
        End If

    End Sub

    Public Sub Buscar2()

        Dim StrSQL As String

        ' The filter uses the current idencargo and codproduto fields. Both must be assigned
        ' before the call, or the query runs against their defaults of 0.
        StrSQL = "Select * From cat.tbprodutosencargos " &
            "Where idencargo =" & midencargo & " and codproduto = " & mcodproduto & ""


        Dim ds As DataSet
        Dim cn As New clsDados

        ds = cn.RetornarDataSet(StrSQL)

        ' Same result handling as Buscar. A successful match overwrites idencargo and codproduto
        ' with the row's values.
        NumRegistros = ds.Tables(0).Rows.Count

        If NumRegistros > 0 Then
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("idprodutosencargos")) Then
                idprodutosencargos = ds.Tables(0).Rows(0).Item("idprodutosencargos")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("idencargo")) Then
                idencargo = ds.Tables(0).Rows(0).Item("idencargo")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("percentual")) Then
                percentual = ds.Tables(0).Rows(0).Item("percentual")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("percentualbasedecalculo")) Then
                percentualbasedecalculo = ds.Tables(0).Rows(0).Item("percentualbasedecalculo")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("reembolsavel")) Then
                reembolsavel = ds.Tables(0).Rows(0).Item("reembolsavel")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("codproduto")) Then
                codproduto = ds.Tables(0).Rows(0).Item("codproduto")
            End If
        End If

    End Sub

    Public Sub Gravar()

        Dim sbSQL As New System.Text.StringBuilder

        ' idprodutosencargos is not in the column list, so the property's value is never written.
        ' The table supplies that column itself.
        sbSQL.Append("insert into cat.tbprodutosencargos ")
        sbSQL.Append(" (")
        sbSQL.Append("idencargo")
        sbSQL.Append(", ")
        sbSQL.Append("percentual")
        sbSQL.Append(", ")
        sbSQL.Append("percentualbasedecalculo")
        sbSQL.Append(", ")
        sbSQL.Append("reembolsavel")
        sbSQL.Append(", ")
        sbSQL.Append("codproduto")
        sbSQL.Append(") ")
        sbSQL.Append(" VALUES (")
        sbSQL.Append(midencargo & "")
        sbSQL.Append(", ")
        ' This local has the same name as the field and shadows it, which is why Me. is needed to
        ' read the field. The decimal becomes text and passes through modMileRo.FormatoDecimalSql,
        ' then goes into the statement without quotes.
        Dim mpercentual As String = Me.mpercentual.ToString
        mpercentual = modMileRo.FormatoDecimalSql(mpercentual)
        sbSQL.Append(mpercentual & "")
        sbSQL.Append(", ")
        Dim mpercentualbasedecalculo As String = Me.mpercentualbasedecalculo.ToString
        mpercentualbasedecalculo = modMileRo.FormatoDecimalSql(mpercentualbasedecalculo)
        sbSQL.Append(mpercentualbasedecalculo & "")
        sbSQL.Append(", ")
        ' The boolean text from modMileRo.formatoBoleano is wrapped in single quotes, unlike the
        ' numeric values.
        sbSQL.Append("'" & modMileRo.formatoBoleano(mreembolsavel) & "'")
        sbSQL.Append(", ")
        sbSQL.Append(mcodproduto & "")
        sbSQL.Append(");")


        Dim cn As New clsDados
        cn.ExecutarComando(sbSQL.ToString)

    End Sub

    Public Sub Editar()

        Dim sbSQL As New System.Text.StringBuilder

        sbSQL.Append("Update cat.tbprodutosencargos ")
        sbSQL.Append("set ")
        sbSQL.Append("idencargo=")
        ' SET writes idencargo and codproduto from the same fields the WHERE clause filters on, so
        ' in practice those two columns keep their values. Only percentual,
        ' percentualbasedecalculo and reembolsavel change.
        sbSQL.Append(midencargo & "")
        sbSQL.Append(", ")
        Dim mpercentual As String = Me.mpercentual.ToString
        mpercentual = modMileRo.FormatoDecimalSql(mpercentual)
        sbSQL.Append("percentual=")
        sbSQL.Append(mpercentual & "")
        sbSQL.Append(", ")
        Dim mpercentualbasedecalculo As String = Me.mpercentualbasedecalculo.ToString
        mpercentualbasedecalculo = modMileRo.FormatoDecimalSql(mpercentualbasedecalculo)
        sbSQL.Append("percentualbasedecalculo=")
        sbSQL.Append(mpercentualbasedecalculo & "")
        sbSQL.Append(", ")
        sbSQL.Append("reembolsavel=")
        sbSQL.Append("'" & modMileRo.formatoBoleano(mreembolsavel) & "'")
        sbSQL.Append(", ")
        sbSQL.Append("codproduto=")
        sbSQL.Append(mcodproduto & "")
        ' Every row with this idencargo/codproduto pair is updated, not just one specific
        ' idprodutosencargos.
        sbSQL.Append(" where idencargo = " & midencargo & "  And codproduto = " & mcodproduto & ";")


        Dim cn As New clsDados
        cn.ExecutarComando(sbSQL.ToString)

    End Sub

    Public Sub Excluir()

        Dim sbSQL As New System.Text.StringBuilder
        sbSQL.Append("Delete From cat.tbprodutosencargos ")
        ' Removes every row matching the pair. Zero matches is not reported, because
        ' ExecutarComando's result is not read.
        sbSQL.Append(" where idencargo = " & midencargo & "  And codproduto = " & mcodproduto & ";")


        Dim cn As New clsDados
        cn.ExecutarComando(sbSQL.ToString)

    End Sub

    Public Function Pesquisar(ByVal Campo As String, _
                              ByVal Parametro As String, _
                              ByVal Valor As String, _
                              ByVal tipo As String) As DataSet

        Dim sbSQL As New System.Text.StringBuilder
        sbSQL.Append("Select * From cat.tbprodutosencargos ")
        sbSQL.Append("where " & Campo & " ")
        sbSQL.Append(Parametro & " ")
        ' With Campo "codproduto" and Parametro "=", the final text ends in "where codproduto =
        ' @p0". The actual value arrives as the second argument to RetornarDataSet.
        sbSQL.Append("@p0")
        Dim strsql As String = sbSQL.ToString
        Dim ds As DataSet
        Dim cn As New clsDados
        ds = cn.RetornarDataSet(sbSQL.ToString, clsDados.ValorDoLiteral(Valor))

        Return ds

    End Function

End Class

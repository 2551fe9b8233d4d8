''' <summary>
''' Holds one row of cat.tbavisodebaixa in fields exposed as properties and runs its SQL through
''' clsDados, in the same way as the other table classes. Buscar and Buscar2 copy the first matching
''' row into the fields; Buscar2 also requires idaviso to equal a given key. Gravar inserts, Editar
''' updates and Excluir deletes using the current field values. Excluir also unlinks the
''' cat.tbcontacorrente rows that point to this idaviso, using clnContacorrente to find the linked
''' row before it is cleared. Pesquisar and PesquisarLinhas return DataSets and leave the fields
''' unchanged.
''' </summary>
Public Class clnAvisodebaixa
    Private midaviso As Integer
Private midcodbaixa As Integer
Private mdescricao As String
Private mdata As DateTime
''' <summary>
''' Row count from the last Buscar or Buscar2, kept as a Double; it is 0 until one of them runs.
''' </summary>
Private mNumRegistros As Double
Public Property idaviso() As Integer
        Get
            Return midaviso
        End Get
        Set(ByVal value As Integer)
            midaviso = value
        End Set
    End Property
Public Property idcodbaixa() As Integer
        Get
            Return midcodbaixa
        End Get
        Set(ByVal value As Integer)
            midcodbaixa = value
        End Set
    End Property
Public Property descricao() As String
        Get
            Return mdescricao
        End Get
        Set(ByVal value As String)
            mdescricao = value
        End Set
    End Property
Public Property data() As DateTime
        Get
            Return mdata
        End Get
        Set(ByVal value As DateTime)
            mdata = value
        End Set
    End Property
Public Property NumRegistros() As Double
    Get
        Return mNumRegistros
    End Get
    Set(ByVal value As Double)
        mNumRegistros = value
    End Set
End Property
''' <summary>
''' Returns the largest stored idaviso, found by sorting in descending order with limit 1, or 1 when
''' RetornarIdNumerico gives 0.
''' </summary>
Public Function BuscarCod() As Integer
        Dim sSql As String
        Dim NovoId As Integer
        sSql = "Select idaviso From cat.tbavisodebaixa order by idaviso desc limit 1"
        Dim clsdd As New clsDados
        NovoId = clsdd.RetornarIdNumerico(sSql)
        If NovoId = 0 Then NovoId = 1
        Return NovoId

    End Function
Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim sSql As String
        Dim ValorTipo As Type = ValorAProcurar.GetType
        ' Text values are quoted after passing through TratarTexto. Any other type is joined in as
        ' its string form, for example Buscar("idcodbaixa", 12) gives idcodbaixa=12.
        If ValorTipo.ToString = "System.String" Or ValorTipo.ToString = "System.Char" Then
            'se for texto colocamos aspas
            sSql = "Select * From cat.tbavisodebaixa Where " & Campo & "='" & TratarTexto(CStr(ValorAProcurar)) & "'"
        Else
            'se for valor numerico nao colocamos aspas, isso vale para inteiro (int), double, decimal, single, etc
            sSql = "Select * From cat.tbavisodebaixa Where " & Campo & "=" & ValorAProcurar & ""

        End If
        Dim dt As DataSet
        Dim clsDd As New clsDados
        dt = clsDd.RetornarDataSet(sSql)
        NumRegistros = dt.Tables(0).Rows.Count
        If NumRegistros > 0 Then
             If Not (IsDBNull(dt.Tables(0).Rows(0)("idaviso"))) Then
            idaviso = dt.Tables(0).Rows(0)("idaviso")
        End If
             If Not (IsDBNull(dt.Tables(0).Rows(0)("idcodbaixa"))) Then
            idcodbaixa = dt.Tables(0).Rows(0)("idcodbaixa")
        End If
             If Not (IsDBNull(dt.Tables(0).Rows(0)("descricao"))) Then
            descricao = dt.Tables(0).Rows(0)("descricao")
        End If
             If Not (IsDBNull(dt.Tables(0).Rows(0)("data"))) Then
            ' data is assigned only when the column's text parses as a date, so an unparsable
            ' value leaves data as it was. The string is converted back to DateTime by implicit
            ' conversion.
            If IsDate(dt.Tables(0).Rows(0)("data").ToString) Then data = dt.Tables(0).Rows(0)("data").ToString
        End If
            End If
    End Sub

    ''' <summary>
    ''' Same as Buscar, but adds "and idaviso = pIdPk" to the condition. pIdPk is joined in without
    ''' quotes, so it must be numeric text such as "7".
    ''' </summary>
    Public Sub Buscar2(ByVal Campo As String, ByVal ValorAProcurar As Object, ByVal pIdPk As String)
        Dim sSql As String
        Dim ValorTipo As Type = ValorAProcurar.GetType
        ' In this method a text value is placed between quotes exactly as given, with no
        ' TratarTexto call, so a value that contains an apostrophe ends the literal early.
        If ValorTipo.ToString = "System.String" Or ValorTipo.ToString = "System.Char" Then
            'se for texto colocamos aspas
            sSql = "Select * From cat.tbavisodebaixa Where " & Campo & "='" & ValorAProcurar & "' and idaviso = " & pIdPk & " "
        Else
            'se for valor numerico nao colocamos aspas, isso vale para inteiro (int), double, decimal, single, etc
            sSql = "Select * From cat.tbavisodebaixa Where " & Campo & "=" & ValorAProcurar & "  and idaviso = " & pIdPk & " "

        End If
        Dim dt As DataSet
        Dim clsDd As New clsDados
        dt = clsDd.RetornarDataSet(sSql)
        NumRegistros = dt.Tables(0).Rows.Count
        If NumRegistros > 0 Then
             If Not (IsDBNull(dt.Tables(0).Rows(0)("idaviso"))) Then
            idaviso = dt.Tables(0).Rows(0)("idaviso")
        End If
             If Not (IsDBNull(dt.Tables(0).Rows(0)("idcodbaixa"))) Then
            idcodbaixa = dt.Tables(0).Rows(0)("idcodbaixa")
        End If
             If Not (IsDBNull(dt.Tables(0).Rows(0)("descricao"))) Then
            descricao = dt.Tables(0).Rows(0)("descricao")
        End If
             If Not (IsDBNull(dt.Tables(0).Rows(0)("data"))) Then
            If IsDate(dt.Tables(0).Rows(0)("data").ToString) Then data = dt.Tables(0).Rows(0)("data").ToString
        End If
            End If
    End Sub
    ''' <summary>
    ''' Inserts idcodbaixa, descricao and data from the current fields. idaviso is not in the column
    ''' list, so its value is left to the table.
    ''' </summary>
    Public Function Gravar() As Integer
        Dim Strsql As New System.Text.StringBuilder
        Strsql.Append("insert into cat.tbavisodebaixa ")
        Strsql.Append(" (")
        Strsql.Append("idcodbaixa")
        Strsql.Append(", ")
        Strsql.Append("descricao")
        Strsql.Append(", ")
        Strsql.Append("data")
        Strsql.Append(") ")
        Strsql.Append(" VALUES (")
        ' idcodbaixa is written unquoted as an Integer; on an instance where it was never set this
        ' is 0.
        Strsql.Append("" & midcodbaixa & "")
        Strsql.Append(", ")
        Strsql.Append("'" & Replace(mdescricao, "'", "") & "'")
        Strsql.Append(", ")
        ' No quotes are added around the date, so FormatoDataSql must return a complete SQL date
        ' literal.
        Strsql.Append("" & FormatoDataSql(mdata) & "")
        Strsql.Append(");")

        Dim clsDd As New clsDados
        clsDd.ExecutarComando(Strsql.ToString)
        Dim dt1 As DataSet = clsDd.RetornarDataSet("Select last_insert_id()")
        Dim Novoid As Integer = dt1.Tables(0).Rows(0).Item(0)
        Novoid = BuscarCod() - 1
        dt1 = Nothing
        Return Novoid

    End Function
    ''' <summary>
    ''' Rewrites idcodbaixa, descricao and data for the row whose key is in midaviso. Apostrophes in
    ''' descricao are removed, just as in Gravar.
    ''' </summary>
    Public Sub Editar()
        Dim Strsql As New System.Text.StringBuilder
        Strsql.Append("Update cat.tbavisodebaixa ")
        Strsql.Append("set ")
        Strsql.Append("idcodbaixa=")
        Strsql.Append("" & midcodbaixa & "")
        Strsql.Append(", ")
        Strsql.Append("descricao=")
        Strsql.Append("'" & Replace(mdescricao, "'", "") & "'")
        Strsql.Append(", ")
        Strsql.Append("data=")
        Strsql.Append(FormatoDataSql(mdata))
        Strsql.Append(" where idaviso=")
        Strsql.Append(midaviso & ";")

        Dim clsDd As New clsDados
        clsDd.ExecutarComando(Strsql.ToString)

    End Sub
    ''' <summary>
    ''' Deletes the aviso and then unlinks cat.tbcontacorrente rows that point to it. The order
    ''' matters: idccunica is read before the update that resets it to 0, otherwise the linked row
    ''' could no longer be found.
    ''' </summary>
    Public Sub Excluir()
        Dim Strsql As New System.Text.StringBuilder
        Strsql.Append("Delete From cat.tbavisodebaixa ")
        Strsql.Append(" where idaviso=")
        Strsql.Append(midaviso & ";")

        Dim clsDd As New clsDados
        clsDd.ExecutarComando(Strsql.ToString)

        Dim clncc As New clnContacorrente
        ' Looks up the current-account row linked to this aviso. Only the first match's idccunica
        ' is kept, and it stays 0 when nothing is found.
        clncc.Buscar("idaviso", midaviso, "R")
        Dim idccunica As Integer = 0
        If clncc.NumRegistros > 0 Then idccunica = clncc.idccunica

        ' Every current-account row pointing to this aviso has idaviso and idccunica reset to 0
        ' and somar set to -1, so none of them refer to the deleted key any more.
        clsDd.ExecutarComando("Update cat.tbcontacorrente set idaviso = 0, somar = -1, idccunica = 0 where idaviso = " & midaviso & ";")


        ' Removes the row whose idcc equals the idccunica captured earlier. Example: if the linked
        ' row held idccunica 40, row idcc=40 is deleted after the reset.
        If idccunica > 0 Then clsDd.ExecutarComando("delete from cat.tbcontacorrente  where idcc = " & idccunica & ";")

    End Sub
    ''' <summary>
    ''' Unlike PesquisarLinhas, Valor is appended directly as SQL text, so the caller must supply a
    ''' complete literal, for example "'%frete%'" together with Parametro "like".
    ''' </summary>
    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet

        Dim Strsql As New System.Text.StringBuilder

        Strsql.Append("Select * From cat.tbavisodebaixa ")
        Strsql.Append("where " & Campo & " ")
        'vamos personalizar um modo de mudar o parametro que definimos na chamada da funcao ou subrotina
        Strsql.Append(Parametro & " ")
        Strsql.Append(Valor)


        Dim strSql2 As String
        strSql2 = Strsql.ToString

        Dim dt As DataSet
        Dim clsDd As New clsDados
        dt = clsDd.RetornarDataSet(strSql2)
        Return dt
    End Function
    Public Function PesquisarLinhas(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String, ByVal pLinhas As Integer) As DataSet

        Dim Strsql As New System.Text.StringBuilder

        Strsql.Append("Select * From cat.tbavisodebaixa ")
        Strsql.Append("where " & Campo & " ")
        'vamos personalizar um modo de mudar o parametro que definimos na chamada da funcao ou subrotina
        Strsql.Append(Parametro & " ")
        Strsql.Append("@p0")
        ' Example: pLinhas 10 gives "where descricao like @p0 limit 10", so at most 10 rows are
        ' returned; pLinhas is written in as an Integer.
        Strsql.Append(" limit " & pLinhas & " ")

        Dim strSql2 As String
        strSql2 = Strsql.ToString

        Dim dt As DataSet
        Dim clsDd As New clsDados
        dt = clsDd.RetornarDataSet(strSql2, clsDados.ValorDoLiteral(Valor))
        Return dt
    End Function
End Class

Imports System.Text

''' <summary>
''' Holds one row of cat.tbchamadositens in private fields and moves it to and from the database
''' through clsDados, with each method building its own SQL text and creating a fresh clsDados
''' instance.
''' </summary>
Public Class clnChamadositens

#Region "Atributos"
    ''' <summary>
    ''' Key of the row; Gravar never sends it, while Editar and Excluir use it as the only filter in
    ''' their where clause, so it must be loaded (for example by Buscar) before either of them is
    ''' called.
    ''' </summary>
    Private midchamadositens As Integer
    ''' <summary>
    ''' totalChamado does not read this field and takes its chamado as a parameter instead; Gravar
    ''' and Editar write this value as an unquoted number.
    ''' </summary>
    Private midchamado As Integer
    Private mcodtipoequipamento As Integer
    Private middefeitoreclamado As Integer
    Private midclientecontratoitem As Integer
    Private mdescdefeitoreclamado As String
    Private middefeitoconstatado As Integer
    Private mdescdefeitoconstatado As String
    ''' <summary>
    ''' Written by Gravar and Editar as the quoted text from formatoBoleano, and read back with
    ''' CBool in Buscar.
    ''' </summary>
    Private mequipamentotrazido As Boolean
    Private mtensao As String
    Private mnrserie As String
    Private mnrpatrimonio As String
    Private mplaca As String
    Private mqtdacessorios As Integer
    Private mdescacessorios As String
    Private mnrlacre As String
    ''' <summary>
    ''' Decimal amount that totalChamado adds up across all items sharing one idchamado.
    ''' </summary>
    Private mvalorcobrado As Decimal
    ''' <summary>
    ''' Row count from the last totalChamado or Buscar call, kept as a Double; whichever of the two
    ''' ran last overwrites it.
    ''' </summary>
    Private mNumRegistros As Double
#End Region

#Region "Propriedades"
    Public Property idchamadositens() As Integer

        Get
            Return midchamadositens
        End Get
        Set(ByVal Value As Integer)
            midchamadositens = Value
        End Set

    End Property
    Public Property idchamado() As Integer

        Get
            Return midchamado
        End Get
        Set(ByVal Value As Integer)
            midchamado = Value
        End Set

    End Property
    Public Property codtipoequipamento() As Integer

        Get
            Return mcodtipoequipamento
        End Get
        Set(ByVal Value As Integer)
            mcodtipoequipamento = Value
        End Set

    End Property
    Public Property iddefeitoreclamado() As Integer

        Get
            Return middefeitoreclamado
        End Get
        Set(ByVal Value As Integer)
            middefeitoreclamado = Value
        End Set

    End Property
    Public Property idclientecontratoitem() As Integer

        Get
            Return midclientecontratoitem
        End Get
        Set(ByVal Value As Integer)
            midclientecontratoitem = Value
        End Set

    End Property
    Public Property descdefeitoreclamado() As String

        Get
            Return mdescdefeitoreclamado
        End Get
        Set(ByVal Value As String)
            mdescdefeitoreclamado = Value
        End Set

    End Property
    Public Property iddefeitoconstatado() As Integer

        Get
            Return middefeitoconstatado
        End Get
        Set(ByVal Value As Integer)
            middefeitoconstatado = Value
        End Set

    End Property
    Public Property descdefeitoconstatado() As String

        Get
            Return mdescdefeitoconstatado
        End Get
        Set(ByVal Value As String)
            mdescdefeitoconstatado = Value
        End Set

    End Property
    Public Property equipamentotrazido() As Boolean

        Get
            Return mequipamentotrazido
        End Get
        Set(ByVal Value As Boolean)
            mequipamentotrazido = Value
        End Set

    End Property
    Public Property tensao() As String

        Get
            Return mtensao
        End Get
        Set(ByVal Value As String)
            mtensao = Value
        End Set

    End Property
    Public Property nrserie() As String

        Get
            Return mnrserie
        End Get
        Set(ByVal Value As String)
            mnrserie = Value
        End Set

    End Property
    Public Property nrpatrimonio() As String

        Get
            Return mnrpatrimonio
        End Get
        Set(ByVal Value As String)
            mnrpatrimonio = Value
        End Set

    End Property
    Public Property placa() As String

        Get
            Return mplaca
        End Get
        Set(ByVal Value As String)
            mplaca = Value
        End Set

    End Property
    Public Property qtdacessorios() As Integer

        Get
            Return mqtdacessorios
        End Get
        Set(ByVal Value As Integer)
            mqtdacessorios = Value
        End Set

    End Property
    Public Property descacessorios() As String

        Get
            Return mdescacessorios
        End Get
        Set(ByVal Value As String)
            mdescacessorios = Value
        End Set

    End Property
    Public Property nrlacre() As String

        Get
            Return mnrlacre
        End Get
        Set(ByVal Value As String)
            mnrlacre = Value
        End Set

    End Property
    Public Property valorcobrado() As Decimal

        Get
            Return mvalorcobrado
        End Get
        Set(ByVal Value As Decimal)
            mvalorcobrado = Value
        End Set

    End Property
    ''' <summary>
    ''' Reflects only the most recent query; after totalChamado it counts the aggregate rows
    ''' returned, not the number of items that were summed.
    ''' </summary>
    Public Property NumRegistros() As Double

        Get
            Return mNumRegistros
        End Get
        Set(ByVal Value As Double)
            mNumRegistros = Value
        End Set

    End Property
#End Region

#Region "Métodos"
    ''' <summary>
    ''' Fetches the largest idchamadositens by sorting in descending order and keeping one row, then
    ''' hands the query to clsDados.RetornarIdNumerico.
    ''' </summary>
    Public Function BuscarCod() As Integer
        'Declaração de variáveis
        Dim mdb As clsDados
        Dim strSQL As String
        Dim strRetorno As Integer

        strSQL = "Select idchamadositens From cat.tbchamadositens order by idchamadositens desc limit 1"

        mdb = New clsDados

        strRetorno = mdb.RetornarIdNumerico(strSQL)

        ' A result of 0 is turned into 1, so this method never returns 0; any other value, such as
        ' 57, passes through unchanged.
        If strRetorno = 0 Then
            strRetorno = 1
        End If

        Return strRetorno
    End Function

    ''' <summary>
    ''' Adds up valorcobrado for every item of the given chamado and returns a Double; for example,
    ''' items of 10.50 and 4.25 give 14.75.
    ''' </summary>
    Public Function totalChamado(ByVal pidChamado As Integer) As Double
        'Declaração de variáveis
        Dim mdb As clsDados
        Dim strSQL As String
        Dim ds As DataSet

        ' An aggregate without group by yields one row even when no item matches, and the total in
        ' that row is then NULL.
        strSQL = "Select sum(valorcobrado) as total From cat.tbchamadositens where idchamado = " & pidChamado & ""

        mdb = New clsDados

        ds = mdb.RetornarDataSet(strSQL)

        ' Side effect: NumRegistros is overwritten with the row count of this aggregate query.
        NumRegistros = ds.Tables(0).Rows.Count

        If NumRegistros > 0 Then
            ' A NULL total, which comes from a chamado with no items or with only NULL
            ' valorcobrado values, is returned as 0 instead of reaching CDbl.
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("total")) Then
                Return CDbl(ds.Tables(0).Rows(0).Item("total"))
            Else
                Return 0
            End If
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Loads the row whose column Campo equals ValorAProcurar into this instance's properties;
    ''' Campo goes into the SQL text as written, so it must be a column name of cat.tbchamadositens.
    ''' </summary>
    Public Sub Buscar(ByVal Campo As String,
                      ByVal ValorAProcurar As Object)
        'Declaração de variáveis
        Dim tipo As Type
        Dim mdb As clsDados
        Dim strSQL As String
        Dim ds As DataSet

        ' Quoting depends on the runtime type, so ValorAProcurar must not be Nothing, because
        ' calling GetType on Nothing raises a NullReferenceException.
        tipo = ValorAProcurar.GetType()

        ' Strings and chars are wrapped in single quotes with any embedded quote doubled, so
        ' d'agua becomes 'd''agua'; any other type is joined through its default string
        ' conversion, so an Integer 42 gives =42.
        If (tipo.ToString() = "System.String") Or (tipo.ToString() = "System.Char") Then
            strSQL = "Select * From cat.tbchamadositens Where " & Campo & "='" & Replace(CStr(ValorAProcurar), "'", "''") & "'"
        Else
            strSQL = "Select * From cat.tbchamadositens Where " & Campo & "=" & ValorAProcurar & ""
        End If

        mdb = New clsDados

        ds = mdb.RetornarDataSet(strSQL)

        ' When no row matches, every property keeps its earlier value, so callers can check
        ' NumRegistros to tell whether anything was found.
        NumRegistros = ds.Tables(0).Rows.Count

        ' Only row 0 is read, even when Campo matches several rows; NULL columns are skipped, so
        ' those properties keep whatever they held before, including values left by an earlier
        ' Buscar on the same instance.
        If NumRegistros > 0 Then
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("idchamadositens")) Then
                idchamadositens = CInt(ds.Tables(0).Rows(0).Item("idchamadositens"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("idchamado")) Then
                idchamado = CInt(ds.Tables(0).Rows(0).Item("idchamado"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("codtipoequipamento")) Then
                codtipoequipamento = CInt(ds.Tables(0).Rows(0).Item("codtipoequipamento"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("iddefeitoreclamado")) Then
                iddefeitoreclamado = CInt(ds.Tables(0).Rows(0).Item("iddefeitoreclamado"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("idclientecontratoitem")) Then
                idclientecontratoitem = CInt(ds.Tables(0).Rows(0).Item("idclientecontratoitem"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("descdefeitoreclamado")) Then
                descdefeitoreclamado = CStr(ds.Tables(0).Rows(0).Item("descdefeitoreclamado"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("iddefeitoconstatado")) Then
                iddefeitoconstatado = CInt(ds.Tables(0).Rows(0).Item("iddefeitoconstatado"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("descdefeitoconstatado")) Then
                descdefeitoconstatado = CStr(ds.Tables(0).Rows(0).Item("descdefeitoconstatado"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("equipamentotrazido")) Then
                equipamentotrazido = CBool(ds.Tables(0).Rows(0).Item("equipamentotrazido"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("tensao")) Then
                tensao = CStr(ds.Tables(0).Rows(0).Item("tensao"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("nrserie")) Then
                nrserie = CStr(ds.Tables(0).Rows(0).Item("nrserie"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("nrpatrimonio")) Then
                nrpatrimonio = CStr(ds.Tables(0).Rows(0).Item("nrpatrimonio"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("placa")) Then
                placa = CStr(ds.Tables(0).Rows(0).Item("placa"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("qtdacessorios")) Then
                qtdacessorios = CInt(ds.Tables(0).Rows(0).Item("qtdacessorios"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("descacessorios")) Then
                descacessorios = CStr(ds.Tables(0).Rows(0).Item("descacessorios"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("nrlacre")) Then
                nrlacre = CStr(ds.Tables(0).Rows(0).Item("nrlacre"))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("valorcobrado")) Then
                valorcobrado = CDec(ds.Tables(0).Rows(0).Item("valorcobrado"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Inserts the current property values as a new row; idchamadositens is not in the column list,
    ''' so this method supplies no key and does not update midchamadositens afterwards.
    ''' </summary>
    Public Sub Gravar()
        'Declaração de variáveis
        Dim sql As StringBuilder
        Dim mdb As clsDados
        Dim strValorcobrado As String

        sql = New StringBuilder

        ' The column list and the VALUES list must stay in the same order, with sixteen entries
        ' each; a new column has to be added at the same position in both.
        sql.Append("insert into cat.tbchamadositens ")
        sql.Append(" (")
        sql.Append("idchamado")
        sql.Append(", ")
        sql.Append("codtipoequipamento")
        sql.Append(", ")
        sql.Append("iddefeitoreclamado")
        sql.Append(", ")
        sql.Append("idclientecontratoitem")
        sql.Append(", ")
        sql.Append("descdefeitoreclamado")
        sql.Append(", ")
        sql.Append("iddefeitoconstatado")
        sql.Append(", ")
        sql.Append("descdefeitoconstatado")
        sql.Append(", ")
        sql.Append("equipamentotrazido")
        sql.Append(", ")
        sql.Append("tensao")
        sql.Append(", ")
        sql.Append("nrserie")
        sql.Append(", ")
        sql.Append("nrpatrimonio")
        sql.Append(", ")
        sql.Append("placa")
        sql.Append(", ")
        sql.Append("qtdacessorios")
        sql.Append(", ")
        sql.Append("descacessorios")
        sql.Append(", ")
        sql.Append("nrlacre")
        sql.Append(", ")
        sql.Append("valorcobrado")
        sql.Append(") ")
        sql.Append(" VALUES (")
        sql.Append("" & midchamado & "")
        sql.Append(", ")
        sql.Append("" & mcodtipoequipamento & "")
        sql.Append(", ")
        sql.Append("" & middefeitoreclamado & "")
        sql.Append(", ")
        sql.Append("" & midclientecontratoitem & "")
        sql.Append(", ")
        ' Text values have single quotes removed rather than doubled, so a description such as
        ' d'agua is stored as dagua; Editar treats text the same way.
        sql.Append("'" & Replace(mdescdefeitoreclamado, "'", "") & "'")
        sql.Append(", ")
        sql.Append("" & middefeitoconstatado & "")
        sql.Append(", ")
        sql.Append("'" & Replace(mdescdefeitoconstatado, "'", "") & "'")
        sql.Append(", ")
        ' formatoBoleano supplies the text that goes between the quotes for the Boolean column.
        sql.Append("'" & formatoBoleano(mequipamentotrazido) & "'")
        sql.Append(", ")
        sql.Append("'" & Replace(mtensao, "'", "") & "'")
        sql.Append(", ")
        sql.Append("'" & Replace(mnrserie, "'", "") & "'")
        sql.Append(", ")
        sql.Append("'" & Replace(mnrpatrimonio, "'", "") & "'")
        sql.Append(", ")
        sql.Append("'" & Replace(mplaca, "'", "") & "'")
        sql.Append(", ")
        sql.Append("" & mqtdacessorios & "")
        sql.Append(", ")
        sql.Append("'" & Replace(mdescacessorios, "'", "") & "'")
        sql.Append(", ")
        sql.Append("'" & Replace(mnrlacre, "'", "") & "'")
        sql.Append(", ")
        ' Decimal.ToString follows the current culture, so 12.5 can become 12,5 before
        ' FormatoDecimalSql receives it; the result is then appended without quotes.
        strValorcobrado = mvalorcobrado.ToString
        strValorcobrado = FormatoDecimalSql(strValorcobrado)
        sql.Append("" & strValorcobrado & "")
        sql.Append(");")

        mdb = New clsDados

        mdb.ExecutarComando(sql.ToString)
    End Sub

    ''' <summary>
    ''' Rewrites every column except the key for the row whose idchamadositens equals
    ''' midchamadositens, so any property not loaded first overwrites the stored data with whatever
    ''' the field holds, such as 0 or False.
    ''' </summary>
    Public Sub Editar()
        'Declaração de variáveis
        Dim sql As StringBuilder
        Dim mdb As clsDados
        Dim strValorcobrado As String

        sql = New StringBuilder

        sql.Append("Update cat.tbchamadositens ")
        sql.Append("set ")
        sql.Append("idchamado=")
        sql.Append("" & midchamado & "")
        sql.Append(", ")
        sql.Append("codtipoequipamento=")
        sql.Append("" & mcodtipoequipamento & "")
        sql.Append(", ")
        sql.Append("iddefeitoreclamado=")
        sql.Append("" & middefeitoreclamado & "")
        sql.Append(", ")
        sql.Append("idclientecontratoitem=")
        sql.Append("" & midclientecontratoitem & "")
        sql.Append(", ")
        sql.Append("descdefeitoreclamado=")
        sql.Append("'" & Replace(mdescdefeitoreclamado, "'", "") & "'")
        sql.Append(", ")
        sql.Append("iddefeitoconstatado=")
        sql.Append("" & middefeitoconstatado & "")
        sql.Append(", ")
        sql.Append("descdefeitoconstatado=")
        sql.Append("'" & Replace(mdescdefeitoconstatado, "'", "") & "'")
        sql.Append(", ")
        sql.Append("equipamentotrazido='")
        sql.Append(formatoBoleano(mequipamentotrazido))
        sql.Append("', ")
        sql.Append("tensao=")
        sql.Append("'" & Replace(mtensao, "'", "") & "'")
        sql.Append(", ")
        sql.Append("nrserie=")
        sql.Append("'" & Replace(mnrserie, "'", "") & "'")
        sql.Append(", ")
        sql.Append("nrpatrimonio=")
        sql.Append("'" & Replace(mnrpatrimonio, "'", "") & "'")
        sql.Append(", ")
        sql.Append("placa=")
        sql.Append("'" & Replace(mplaca, "'", "") & "'")
        sql.Append(", ")
        sql.Append("qtdacessorios=")
        sql.Append("" & mqtdacessorios & "")
        sql.Append(", ")
        sql.Append("descacessorios=")
        sql.Append("'" & Replace(mdescacessorios, "'", "") & "'")
        sql.Append(", ")
        sql.Append("nrlacre=")
        sql.Append("'" & Replace(mnrlacre, "'", "") & "'")
        sql.Append(", ")
        strValorcobrado = mvalorcobrado.ToString
        strValorcobrado = FormatoDecimalSql(strValorcobrado)
        ' No comma follows valorcobrado because it is the last assignment before the where clause.
        sql.Append("valorcobrado=")
        sql.Append("" & strValorcobrado & "")


        ' If midchamadositens was never set it is 0, and the update then targets key 0.
        sql.Append(" where idchamadositens=")
        sql.Append("" & midchamadositens & ";")

        mdb = New clsDados

        mdb.ExecutarComando(sql.ToString)
    End Sub

    ''' <summary>
    ''' Deletes the one row keyed by midchamadositens; the instance's fields stay filled afterwards,
    ''' so a later Gravar would insert the same values again as a new row.
    ''' </summary>
    Public Sub Excluir()
        'Declaração de variáveis
        Dim sql As StringBuilder
        Dim mdb As clsDados

        sql = New StringBuilder

        sql.Append("Delete From cat.tbchamadositens ")
        sql.Append(" where idchamadositens=")
        sql.Append("" & midchamadositens & ";")

        mdb = New clsDados

        mdb.ExecutarComando(sql.ToString)
    End Sub

    Public Function Pesquisar(ByVal Campo As String,
                              ByVal Parametro As String,
                              ByVal Valor As String,
                              ByVal tipo As String) As DataSet
        'Declaração de variáveis
        Dim mdb As clsDados
        Dim sql As StringBuilder
        Dim strSQL As String
        Dim ds As DataSet

        sql = New StringBuilder

        sql.Append("Select * From cat.tbchamadositens ")
        sql.Append("where " & Campo & " ")
        sql.Append("" & Parametro & " ")
        sql.Append("@p0")

        strSQL = sql.ToString

        mdb = New clsDados

        ' The returned DataSet holds every matching row and changes neither this instance's
        ' properties nor NumRegistros.
        ds = mdb.RetornarDataSet(sql.ToString, clsDados.ValorDoLiteral(Valor))

        Return ds
    End Function

#End Region

End Class

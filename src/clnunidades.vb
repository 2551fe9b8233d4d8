''' <summary>
''' Keeps one row of the tbunidades table in private fields behind properties and reads and writes
''' it through clsDados with SQL built as text. buscar, editar and excluir all key on codunidade, so
''' it must be set, directly or by a lookup, before they run, while BuscarPorCampo finds a row by
''' any column. Every method except BuscarPorCampo prefixes the table name with vNomeEsquema;
''' BuscarPorCampo always reads cat.tbunidades. numregistros holds the row count from the last
''' lookup.
''' </summary>
Public Class clnunidades

    Private mcodunidade As Integer
    Private mdescricao As String
    Private msigla As String
    Private mfracionado As Boolean
    Private mcasasdecimais As Integer
    Private munidadedearea As Boolean
    ''' <summary>
    ''' Exposed as Integer but stored in the Double field mNumRegistros declared further down, so
    ''' each read and write converts between the two.
    ''' </summary>
    Public Property numregistros As Integer
        Get
            Return mNumRegistros
        End Get
        Set(value As Integer)
            mNumRegistros = value
        End Set
    End Property
    Public Property codunidade As Integer
        Get
            Return mcodunidade
        End Get
        Set(ByVal value As Integer)
            mcodunidade = value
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
    Public Property sigla() As String
        Get
            Return msigla
        End Get
        Set(ByVal value As String)
            msigla = value
        End Set
    End Property
    Public Property fracionado() As Boolean
        Get
            Return mfracionado
        End Get
        Set(ByVal value As Boolean)
            mfracionado = value
        End Set
    End Property
    Public Property unidadedearea() As Boolean
        Get
            Return munidadedearea
        End Get
        Set(ByVal value As Boolean)
            munidadedearea = value
        End Set
    End Property
    Public Property casasdecimais As Integer
        Get
            Return mcasasdecimais
        End Get
        Set(value As Integer)
            mcasasdecimais = value
        End Set
    End Property
    Private mNumRegistros As Double
    ''' <summary>
    ''' Loads the row whose codunidade equals the current field; vNomeEsquema is joined directly to
    ''' tbunidades with no separator added.
    ''' </summary>
    Sub buscar()
        Dim ds As DataSet
        Dim bd As New clsDados
        Dim sql As String
        sql = "select * from " & vNomeEsquema & "tbunidades where codunidade=" & mcodunidade & ""
        ds = bd.RetornarDataSet(sql)
        numregistros = ds.Tables(0).Rows.Count
        ' Only casasdecimais is checked for DBNull; the other four columns are assigned directly
        ' and must hold values. With no match every property keeps its prior value.
        If ds.Tables(0).Rows.Count > 0 Then
            Me.codunidade = ds.Tables(0).Rows(0).Item("codunidade")
            Me.sigla = ds.Tables(0).Rows(0).Item("sigla")
            Me.descricao = ds.Tables(0).Rows(0).Item("descricao")
            Me.fracionado = ds.Tables(0).Rows(0).Item("fracionado")
            Me.unidadedearea = ds.Tables(0).Rows(0).Item("unidadedearea")
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("casasdecimais")) Then Me.casasdecimais = ds.Tables(0).Rows(0).Item("casasdecimais")
        End If
    End Sub
    ''' <summary>
    ''' Same rule as clnTribpis.BuscarCod: returns the highest codunidade present, or 1 when
    ''' RetornarIdNumerico yields 0; with codes 1, 2 and 9 it returns 9.
    ''' </summary>
    Function buscarcod() As Integer
        Dim sql As String
        Dim bd As New clsDados
        Dim codunidade As Integer
        sql = "select  (codunidade) from " & vNomeEsquema & "tbunidades order by codunidade desc limit 1"
        codunidade = bd.RetornarIdNumerico(sql)
        If codunidade = 0 Then
            codunidade = 1
        End If
        Return codunidade
    End Function
    ''' <summary>
    ''' Rewrites the row keyed by mcodunidade, setting codunidade to its own value; descricao and
    ''' sigla have apostrophes doubled.
    ''' </summary>
    Sub editar()
        Dim sql As New Text.StringBuilder
        sql.Append("update " & vNomeEsquema & "tbunidades ")
        sql.Append("set ")
        sql.Append("codunidade=")
        sql.Append("" & mcodunidade & "")
        sql.Append(", descricao='")
        sql.Append("" & Replace(mdescricao, "'", "''") & "'")
        sql.Append(", sigla='")
        sql.Append("" & Replace(msigla, "'", "''") & "'")
        sql.Append(", fracionado=")
        ' Booleans are concatenated without quotes, so VB's string conversion writes the words
        ' True or False, as in fracionado=True.
        sql.Append("" & mfracionado & "")
        sql.Append(", unidadedearea=")
        sql.Append("" & munidadedearea & "")
        sql.Append(", ")
        sql.Append("casasdecimais=")
        sql.Append("" & mcasasdecimais & "")
        sql.Append(" where codunidade = ")
        sql.Append("" & mcodunidade & ";")
        Dim bd As New clsDados
        bd.ExecutarComando(sql.ToString)
    End Sub
    ''' <summary>
    ''' Deletes only the row whose codunidade equals the current field value.
    ''' </summary>
    Sub excluir()
        Dim sql As New Text.StringBuilder
        sql.Append("delete from " & vNomeEsquema & "tbunidades ")
        sql.Append("where codunidade=")
        sql.Append("" & mcodunidade & "")
        Dim bd As New clsDados
        bd.ExecutarComando(sql.ToString)
    End Sub
    Sub gravar()
        Dim sql As New Text.StringBuilder
        sql.Append("insert into " & vNomeEsquema & "tbunidades ")
        sql.Append(" (")
        ' The codunidade column and its value are added under the same vGerarCodigo test, keeping
        ' the column list and values list aligned; when it is False the key is left out of the
        ' insert.
        If vGerarCodigo Then
            sql.Append("codunidade, ")
        End If
        sql.Append("descricao, ")
        sql.Append("sigla ")
        sql.Append(", ")
        sql.Append("fracionado")
        sql.Append(", ")
        sql.Append("unidadedearea")
        sql.Append(", ")
        sql.Append("casasdecimais")
        sql.Append(") ")
        sql.Append(" values (")
        If vGerarCodigo Then
            sql.Append(" " & mcodunidade & ", ")
        End If
        sql.Append(" '" & Replace(mdescricao, "'", "''") & "'")
        sql.Append(", '" & Replace(msigla, "'", "''") & "'")
        sql.Append(", " & mfracionado & "")
        sql.Append(", " & munidadedearea & "")
        sql.Append(", ")
        sql.Append("" & mcasasdecimais & "")
        sql.Append(");")
        Dim bd As New clsDados
        bd.ExecutarComando(sql.ToString)
    End Sub
    ''' <summary>
    ''' Unlike clnTribpis.Pesquisar, valor is appended into the SQL text itself, so the caller
    ''' supplies any quoting: pesquisar("sigla", "=", "'KG'", "") builds select * from
    ''' &lt;schema&gt;tbunidades where sigla = 'KG'.
    ''' </summary>
    Function pesquisar(ByVal campo As String, ByVal parametro As String, ByVal valor As String, ByVal tipo As String) As DataSet
        Dim ds As DataSet
        Dim sql As New Text.StringBuilder
        sql.Append("select * from " & vNomeEsquema & "tbunidades ")
        sql.Append("where " & campo & " ")
        sql.Append(parametro & " ")
        sql.Append(valor)
        Dim res As String
        res = sql.ToString
        Dim bd As New clsDados
        ds = bd.RetornarDataSet(sql.ToString)
        Return ds
    End Function
    ''' <summary>
    ''' Same lookup as clnTribpis.Buscar, with text quoted and apostrophes doubled and other types
    ''' appended as-is, but always against cat.tbunidades regardless of vNomeEsquema; a Nothing
    ''' value raises NullReferenceException at GetType.
    ''' </summary>
    Public Sub BuscarPorCampo(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim sql As String
        Dim ds As DataSet
        Dim tp As Type
        tp = ValorAProcurar.GetType
        If tp.ToString = "System.String" Or tp.ToString = "System.Char" Then
            sql = "Select * From cat.tbunidades Where " & Campo & "='" & Replace(CStr(ValorAProcurar), "'", "''") & "'"
        Else
            sql = "Select * From cat.tbunidades Where " & Campo & "=" & ValorAProcurar & ""
        End If
        Dim bd As New clsDados
        ds = bd.RetornarDataSet(sql)
        numregistros = ds.Tables(0).Rows.Count
        If numregistros > 0 Then
            Me.codunidade = ds.Tables(0).Rows(0).Item("codunidade")
            Me.sigla = ds.Tables(0).Rows(0).Item("sigla")
            Me.descricao = ds.Tables(0).Rows(0).Item("descricao")
            Me.fracionado = ds.Tables(0).Rows(0).Item("fracionado")
            Me.unidadedearea = ds.Tables(0).Rows(0).Item("unidadedearea")
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("casasdecimais")) Then Me.casasdecimais = ds.Tables(0).Rows(0).Item("casasdecimais")
        End If
    End Sub
End Class

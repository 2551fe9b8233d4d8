''' <summary>
''' Maps rows of cat.tbformapgtoitens onto three integer properties and runs SQL against that table,
''' creating a new clsDados for every call. As the joins in PesquisarGrid show, each row links a row
''' of cat.tbcondicoespgto (through codcondicoespgto) to a row of cat.tbformaefetivapg (through
''' idformaefetivapg). Buscar, Buscar2 and Buscarx fill the properties from the first matching row
''' and store the match count in NumRegistros. Gravar, Editar and Excluir write the current property
''' values back, keyed on idformapgtoitens. Pesquisar and PesquisarGrid return whole joined DataSets
''' instead of touching the properties, so a loaded row stays in the object until another lookup or
''' assignment replaces it.
''' </summary>
Public Class clnFormapgtoitens

    Private midformapgtoitens As Integer
    Public Property idformapgtoitens() As Integer
        Get
            Return midformapgtoitens
        End Get
        Set(ByVal value As Integer)
            midformapgtoitens = value
        End Set
    End Property

    Private mcodcondicoespgto As Integer
    Public Property codcondicoespgto() As Integer
        Get
            Return mcodcondicoespgto
        End Get
        Set(ByVal value As Integer)
            mcodcondicoespgto = value
        End Set
    End Property

    Private midformaefetivapg As Integer
    Public Property idformaefetivapg() As Integer
        Get
            Return midformaefetivapg
        End Get
        Set(ByVal value As Integer)
            midformaefetivapg = value
        End Set
    End Property

    ''' <summary>
    ''' Row count of the last Buscar, Buscar2 or Buscarx call, held as a Double. A value of 0 means
    ''' that lookup left the other three properties unchanged.
    ''' </summary>
    Private mNumRegistros As Double
    Public Property NumRegistros() As Double
        Get
            Return mNumRegistros
        End Get
        Set(ByVal Value As Double)
            mNumRegistros = Value
        End Set
    End Property

    ''' <summary>
    ''' Reads the largest idformapgtoitens in the table, taken as the first row of a descending
    ''' sort, through clsDados.RetornarIdNumerico. It returns that id itself, not the id plus one.
    ''' </summary>
    Public Function BuscarCod() As Integer
        Dim SqlBuscarCod As String
        SqlBuscarCod = "Select idformapgtoitens From cat.tbformapgtoitens order by idformapgtoitens desc limit 1"

        Dim RetornarIdNumerico As Integer
        Dim Conexao As New clsDados

        RetornarIdNumerico = Conexao.RetornarIdNumerico(SqlBuscarCod)
        ' A zero from the helper is turned into 1, so callers never receive 0 from this method.
        If RetornarIdNumerico = 0 Then
            RetornarIdNumerico = 1
        End If

        Return RetornarIdNumerico
    End Function


    ''' <summary>
    ''' Campo is pasted into the SQL as a column name. ValorAProcurar's runtime type decides whether
    ''' the value is quoted. A Nothing value throws at GetType before any SQL is built.
    ''' </summary>
    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim SQL As String

        Dim Valor As Type
        Valor = ValorAProcurar.GetType
        ' Only String and Char values get quotes, with each apostrophe doubled. For example,
        ' Buscar("codcondicoespgto", 3) gives "...Where codcondicoespgto=3", while the string a'b
        ' gives "='a''b'".
        If Valor.ToString = "System.String" Or Valor.ToString = "System.Char" Then
            SQL = "Select * From cat.tbformapgtoitens Where " & Campo & "='" & Replace(CStr(ValorAProcurar), "'", "''") & "'"
        Else
            SQL = "Select * From cat.tbformapgtoitens Where " & Campo & "=" & ValorAProcurar & ""
        End If


        Dim Conexao As New clsDados
        Dim Tabela As DataSet

        Tabela = Conexao.RetornarDataSet(SQL)

        ' Any row count is stored, but only row 0 is read. If there are no rows, the properties
        ' keep whatever values they had before.
        NumRegistros = Tabela.Tables(0).Rows.Count
        If NumRegistros > 0 Then

            ' A DBNull column is skipped rather than reset, so the property keeps its previous
            ' value for that column.
            If Not IsDBNull(Tabela.Tables(0).Rows(0).Item("idformapgtoitens")) Then idformapgtoitens = Tabela.Tables(0).Rows(0).Item("idformapgtoitens")
            If Not IsDBNull(Tabela.Tables(0).Rows(0).Item("codcondicoespgto")) Then codcondicoespgto = Tabela.Tables(0).Rows(0).Item("codcondicoespgto")
            If Not IsDBNull(Tabela.Tables(0).Rows(0).Item("idformaefetivapg")) Then idformaefetivapg = Tabela.Tables(0).Rows(0).Item("idformaefetivapg")

        End If

    End Sub

    ''' <summary>
    ''' Both conditions are joined with AND. The type of the first value alone decides quoting for
    ''' both, so a numeric first value leaves ValorAProcurar2 unquoted and unescaped.
    ''' </summary>
    Public Sub Buscar2(ByVal Campo As String, ByVal ValorAProcurar As Object,
                      ByVal Campo2 As String, ByVal ValorAProcurar2 As String)
        Dim SQL As String

        Dim Valor As Type
        Valor = ValorAProcurar.GetType
        If Valor.ToString = "System.String" Or Valor.ToString = "System.Char" Then
            SQL = "Select * From cat.tbformapgtoitens Where " & Campo & "='" & Replace(CStr(ValorAProcurar), "'", "''") & "' and " & Campo2 & "='" & Replace(ValorAProcurar2, "'", "''") & "';"
        Else
            SQL = "Select * From cat.tbformapgtoitens Where " & Campo & "=" & ValorAProcurar & " and " & Campo2 & "=" & ValorAProcurar2 & ";"
        End If


        Dim Conexao As New clsDados
        Dim Tabela As DataSet

        Tabela = Conexao.RetornarDataSet(SQL)

        NumRegistros = Tabela.Tables(0).Rows.Count
        If NumRegistros > 0 Then

            If Not IsDBNull(Tabela.Tables(0).Rows(0).Item("idformapgtoitens")) Then idformapgtoitens = Tabela.Tables(0).Rows(0).Item("idformapgtoitens")
            If Not IsDBNull(Tabela.Tables(0).Rows(0).Item("codcondicoespgto")) Then codcondicoespgto = Tabela.Tables(0).Rows(0).Item("codcondicoespgto")
            If Not IsDBNull(Tabela.Tables(0).Rows(0).Item("idformaefetivapg")) Then idformaefetivapg = Tabela.Tables(0).Rows(0).Item("idformaefetivapg")

        End If

    End Sub

    ''' <summary>
    ''' Inserts all three properties as bare numbers, including idformapgtoitens, so the id must
    ''' already be set on the object. This method does not generate it.
    ''' </summary>
    Public Sub Gravar()

        Dim SQL As New System.Text.StringBuilder
        SQL.Append("insert into cat.tbformapgtoitens ")
        SQL.Append(" (")
        SQL.Append("idformapgtoitens")
        SQL.Append(", ")
        SQL.Append("codcondicoespgto")
        SQL.Append(", ")
        SQL.Append("idformaefetivapg")
        SQL.Append(") ")
        SQL.Append(" VALUES (")
        SQL.Append("" & midformapgtoitens)
        SQL.Append(", " & mcodcondicoespgto)
        SQL.Append(", " & midformaefetivapg)
        SQL.Append(");")

        Dim conexao As New clsDados
        conexao.ExecutarComando(SQL.ToString)

    End Sub


    ''' <summary>
    ''' Overwrites codcondicoespgto and idformaefetivapg on the row whose id equals
    ''' idformapgtoitens. If no row has that id, nothing is changed.
    ''' </summary>
    Public Sub Editar()

        Dim SQL As New System.Text.StringBuilder
        SQL.Append("Update cat.tbformapgtoitens ")
        SQL.Append("set ")
        SQL.Append("codcondicoespgto=" & mcodcondicoespgto)
        SQL.Append(", ")
        SQL.Append("idformaefetivapg=" & midformaefetivapg)
        SQL.Append(" where idformapgtoitens=")
        SQL.Append(midformapgtoitens & ";")

        Dim conexao As New clsDados
        conexao.ExecutarComando(SQL.ToString)

    End Sub


    ''' <summary>
    ''' Deletes by idformapgtoitens alone. The other properties play no part.
    ''' </summary>
    Public Sub Excluir()

        Dim SQL As New System.Text.StringBuilder
        SQL.Append("Delete From cat.tbformapgtoitens ")
        SQL.Append(" where idformapgtoitens=")
        SQL.Append(midformapgtoitens & ";")

        Dim conexao As New clsDados
        conexao.ExecutarComando(SQL.ToString)

    End Sub


    ''' <summary>
    ''' Returns the item rows inner-joined to cat.tbformaefetivapg, so items without a matching form
    ''' are left out. The result adds the form's descricao, imagempadrao and arquivoimagem columns.
    ''' </summary>
    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim SQL As New System.Text.StringBuilder
        SQL.Append(" SELECT")
        SQL.Append(" tbformapgtoitens.idformapgtoitens, tbformaefetivapg.descricao, tbformapgtoitens.idformaefetivapg, tbformapgtoitens.codcondicoespgto, ")
        SQL.Append("  tbformaefetivapg.imagempadrao,")
        SQL.Append("  tbformaefetivapg.arquivoimagem")
        SQL.Append(" FROM")
        SQL.Append("  cat.tbformapgtoitens")
        SQL.Append("  inner join cat.tbformaefetivapg on tbformapgtoitens.idformaefetivapg = tbformaefetivapg.idformaefetivapg")
        ' Campo and Parametro go into the SQL text as written, and only Valor is bound as @p0
        ' after clsDados.ValorDoLiteral. For example, Campo "tbformapgtoitens.codcondicoespgto"
        ' with Parametro "=" gives "WHERE tbformapgtoitens.codcondicoespgto = @p0".
        SQL.Append(" WHERE " & Campo & " ")
        SQL.Append(Parametro & " ")
        SQL.Append("@p0")

        Dim strsql As String = SQL.ToString

        Dim Conexao As New clsDados
        Dim Tabela As DataSet

        Tabela = Conexao.RetornarDataSet(strsql, clsDados.ValorDoLiteral(Valor))

        Return Tabela

    End Function

    ''' <summary>
    ''' Grid view of the items: each row joins both lookup tables and is renamed to codigo, condicao
    ''' and forma. Rows missing either lookup match are dropped by the inner joins.
    ''' </summary>
    Public Function PesquisarGrid(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim SQL As New System.Text.StringBuilder
        SQL.Append(" SELECT  tbformapgtoitens.idformapgtoitens as codigo, tbcondicoespgto.descricao as condicao,  tbformaefetivapg.descricao as forma ")
        SQL.Append("  FROM ")
        SQL.Append("  cat.tbformapgtoitens tbformapgtoitens ")
        SQL.Append("  inner join cat.tbformaefetivapg tbformaefetivapg on tbformapgtoitens.idformaefetivapg = tbformaefetivapg.idformaefetivapg ")
        SQL.Append("  inner join cat.tbcondicoespgto  tbcondicoespgto  on tbformapgtoitens.codcondicoespgto = tbcondicoespgto.codcondicoespgto ")
        ' Both joined lookup tables have a descricao column, so a Campo naming descricao must be
        ' qualified with its table alias to avoid an ambiguous column.
        SQL.Append(" WHERE " & Campo & " ")
        SQL.Append(Parametro & " ")
        SQL.Append("@p0")

        Dim strsql As String = SQL.ToString


        Dim Conexao As New clsDados
        Dim Tabela As DataSet

        Tabela = Conexao.RetornarDataSet(SQL.ToString, clsDados.ValorDoLiteral(Valor))

        Return Tabela

    End Function

    ''' <summary>
    ''' Builds the same two-condition query as Buscar2 but without doubling apostrophes in either
    ''' value, then loads the first row the same way.
    ''' </summary>
    Public Sub Buscarx(ByVal Campo As String, ByVal ValorAProcurar As Object,
                      ByVal Campo2 As String, ByVal ValorAProcurar2 As String)
        Dim SQL As String

        Dim Valor As Type
        Valor = ValorAProcurar.GetType
        If Valor.ToString = "System.String" Or Valor.ToString = "System.Char" Then
            SQL = "Select * From cat.tbformapgtoitens Where " & Campo & "='" & ValorAProcurar & "' and " & Campo2 & "='" & ValorAProcurar2 & "';"
        Else
            SQL = "Select * From cat.tbformapgtoitens Where " & Campo & "=" & ValorAProcurar & " and " & Campo2 & "=" & ValorAProcurar2 & ";"
        End If
        ' Every doubled apostrophe anywhere in the finished statement is collapsed into one, so an
        ' empty quoted value '' also becomes a single quote.
        SQL = Replace(SQL, "''", "'")


        Dim Conexao As New clsDados
        Dim Tabela As DataSet

        Tabela = Conexao.RetornarDataSet(SQL)

        NumRegistros = Tabela.Tables(0).Rows.Count
        If NumRegistros > 0 Then

            If Not IsDBNull(Tabela.Tables(0).Rows(0).Item("idformapgtoitens")) Then idformapgtoitens = Tabela.Tables(0).Rows(0).Item("idformapgtoitens")
            If Not IsDBNull(Tabela.Tables(0).Rows(0).Item("codcondicoespgto")) Then codcondicoespgto = Tabela.Tables(0).Rows(0).Item("codcondicoespgto")
            If Not IsDBNull(Tabela.Tables(0).Rows(0).Item("idformaefetivapg")) Then idformaefetivapg = Tabela.Tables(0).Rows(0).Item("idformaefetivapg")

        End If

    End Sub


End Class

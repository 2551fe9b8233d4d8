''' <summary>
''' Holds one row of cat.tbFormularios in string properties: descriptive fields, a system and type,
''' and the Incluir, Alterar, Excluir, Imprimir and Outro columns. Buscar and Buscar2 load the first
''' matching row into those properties and set numRegistros. Gravar, Editar and Excluir write the
''' properties back, with Editar and Excluir keyed on idformulario. Every call opens its own
''' clsDados, and state is shared only through the properties, so a lookup must run (or the
''' properties must be filled by hand) before an edit or delete. Pesquisar returns a DataSet without
''' changing the object.
''' </summary>
Public Class clnFormularios

    Private midformulario As Integer
    Public Property idformulario() As Integer
        Get
            Return midformulario
        End Get
        Set(ByVal value As Integer)
            midformulario = value
        End Set
    End Property

    Private mDescricaoForm As String
    Public Property DescricaoForm() As String
        Get
            Return mDescricaoForm
        End Get
        Set(ByVal Value As String)
            mDescricaoForm = Value
        End Set
    End Property

    Private mNomeForm As String
    Public Property NomeForm() As String
        Get
            Return mNomeForm
        End Get
        Set(ByVal Value As String)
            mNomeForm = Value
        End Set
    End Property

    Private mSistema As String
    Public Property Sistema() As String
        Get
            Return mSistema
        End Get
        Set(ByVal Value As String)
            mSistema = Value
        End Set
    End Property


    Private mTipo As String
    Public Property Tipo() As String
        Get
            Return mTipo
        End Get
        Set(ByVal Value As String)
            mTipo = Value
        End Set
    End Property

    Private mIncluir As String
    Public Property Incluir() As String
        Get
            Return mIncluir
        End Get
        Set(ByVal Value As String)
            mIncluir = Value
        End Set
    End Property

    Private mAlterar As String
    Public Property Alterar() As String
        Get
            Return mAlterar
        End Get
        Set(ByVal Value As String)
            mAlterar = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds the table's Excluir column. It uses a different name because Excluir is already the
    ''' delete method of this class.
    ''' </summary>
    Private mExcluirReg As String
    Public Property ExcluirReg() As String
        Get
            Return mExcluirReg
        End Get
        Set(ByVal Value As String)
            mExcluirReg = Value
        End Set
    End Property

    Private mImprimir As String
    Public Property Imprimir() As String
        Get
            Return mImprimir
        End Get
        Set(ByVal Value As String)
            mImprimir = Value
        End Set
    End Property

    Private mOutro As String
    Public Property Outro() As String
        Get
            Return mOutro
        End Get
        Set(ByVal Value As String)
            mOutro = Value
        End Set
    End Property

    Private mdescricaooutro As String
    Public Property descricaooutro() As String
        Get
            Return mdescricaooutro
        End Get
        Set(ByVal value As String)
            mdescricaooutro = value
        End Set
    End Property

    ''' <summary>
    ''' Row count of the last Buscar or Buscar2, as an Integer. When it is 0, the other properties
    ''' keep their earlier values.
    ''' </summary>
    Private mnumRegistros As Integer
    Public Property numRegistros() As Integer
        Get
            Return mnumRegistros
        End Get
        Set(ByVal value As Integer)
            mnumRegistros = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the largest idformulario, taken from a descending sort limited to one row, or 1 when
    ''' the helper yields 0. The result is the highest existing id, not the next free one.
    ''' </summary>
    Public Function BuscarCod() As Integer
        Dim SqlBuscarCod As String
        SqlBuscarCod = "select idformulario from tbformularios order by idformulario desc limit 1"

        Dim RetornarIdNumerico As Integer
        Dim Conexao As New clsDados

        RetornarIdNumerico = Conexao.RetornarIdNumerico(SqlBuscarCod)
        If RetornarIdNumerico = 0 Then
            RetornarIdNumerico = 1
        End If
        Return RetornarIdNumerico
    End Function

    ''' <summary>
    ''' Looks the form up by the current NomeForm, so NomeForm must be set first. The name is placed
    ''' between quotes as it stands, without doubling apostrophes.
    ''' </summary>
    Public Sub Buscar()

        Dim Sql As String
        Sql = "Select * From cat.tbFormularios Where NomeForm='" & mNomeForm & "'"

        Dim Conexao As New clsDados
        Dim Tabela As DataSet
        Tabela = Conexao.RetornarDataSet(Sql)
        numRegistros = Tabela.Tables(0).Rows.Count
        If Tabela.Tables(0).Rows.Count > 0 Then
            If Not IsDBNull(Tabela.Tables(0).Rows(0).Item("idformulario")) Then idformulario = Tabela.Tables(0).Rows(0).Item("idformulario")
            ' Unlike idformulario and descricaooutro, these columns are assigned without a DBNull
            ' check. A null in any of them makes the conversion to String fail and stops the load
            ' part-way.
            DescricaoForm = Tabela.Tables(0).Rows(0).Item("DescricaoForm")
            NomeForm = Tabela.Tables(0).Rows(0).Item("NomeForm")
            Sistema = Tabela.Tables(0).Rows(0).Item("Sistema")
            Tipo = Tabela.Tables(0).Rows(0).Item("Tipo")
            Incluir = Tabela.Tables(0).Rows(0).Item("Incluir")
            Alterar = Tabela.Tables(0).Rows(0).Item("Alterar")
            ExcluirReg = Tabela.Tables(0).Rows(0).Item("Excluir")
            Imprimir = Tabela.Tables(0).Rows(0).Item("Imprimir")
            Outro = Tabela.Tables(0).Rows(0).Item("Outro")
            If Not IsDBNull(Tabela.Tables(0).Rows(0).Item("descricaooutro")) Then descricaooutro = Tabela.Tables(0).Rows(0).Item("descricaooutro")
        End If
    End Sub

    Public Sub Buscar2(ByVal pcampo As String, ByVal pvalor As String)
        Dim sql As String
        sql = "Select * From cat.tbFormularios Where " & pcampo & "= @p0 ;"

        Dim Conexao As New clsDados
        Dim Tabela As DataSet
        Tabela = Conexao.RetornarDataSet(sql, pvalor)
        numRegistros = Tabela.Tables(0).Rows.Count
        If Tabela.Tables(0).Rows.Count > 0 Then
            ' Same mapping as Buscar: a null idformulario or descricaooutro keeps the previous
            ' property value, while the other columns are assigned unconditionally.
            If Not IsDBNull(Tabela.Tables(0).Rows(0).Item("idformulario")) Then idformulario = Tabela.Tables(0).Rows(0).Item("idformulario")
            DescricaoForm = Tabela.Tables(0).Rows(0).Item("DescricaoForm")
            NomeForm = Tabela.Tables(0).Rows(0).Item("NomeForm")
            Sistema = Tabela.Tables(0).Rows(0).Item("Sistema")
            Tipo = Tabela.Tables(0).Rows(0).Item("Tipo")
            Incluir = Tabela.Tables(0).Rows(0).Item("Incluir")
            Alterar = Tabela.Tables(0).Rows(0).Item("Alterar")
            ExcluirReg = Tabela.Tables(0).Rows(0).Item("Excluir")
            Imprimir = Tabela.Tables(0).Rows(0).Item("Imprimir")
            Outro = Tabela.Tables(0).Rows(0).Item("Outro")
            If Not IsDBNull(Tabela.Tables(0).Rows(0).Item("descricaooutro")) Then descricaooutro = Tabela.Tables(0).Rows(0).Item("descricaooutro")
        End If
    End Sub

    ''' <summary>
    ''' Fetches the DescricaoForm that comes first in descending order and passes it through the
    ''' numeric id helper. A zero result becomes 1, the same fallback BuscarCod uses.
    ''' </summary>
    Public Function BuscarDescricaoForm() As Integer
        Dim BuscarDescricao As String
        BuscarDescricao = "Select (DescricaoForm) From cat.tbFormularios order by DescricaoForm desc limit 1"

        Dim RetornarIdNumerico As Integer
        Dim Conexao As New clsDados

        RetornarIdNumerico = Conexao.RetornarIdNumerico(BuscarDescricao)
        If RetornarIdNumerico = 0 Then
            RetornarIdNumerico = 1
        End If

        Return RetornarIdNumerico
    End Function

    ''' <summary>
    ''' Rewrites every descriptive column of the row whose idformulario matches. Each string has its
    ''' apostrophes doubled, and a property never set is written as an empty string.
    ''' </summary>
    Public Sub Editar()

        Dim SQL As New System.Text.StringBuilder
        SQL.Append("Update cat.tbFormularios ")
        SQL.Append("set ")
        SQL.Append("DescricaoForm='")
        SQL.Append(Replace(mDescricaoForm, "'", "''"))
        SQL.Append("', NomeForm='")
        SQL.Append(Replace(mNomeForm, "'", "''"))
        SQL.Append("', Sistema='")
        SQL.Append(Replace(mSistema, "'", "''"))
        SQL.Append("', Tipo='")
        SQL.Append(Replace(mTipo, "'", "''"))
        SQL.Append("', Incluir='")
        SQL.Append(Replace(mIncluir, "'", "''"))
        SQL.Append("', Alterar='")
        SQL.Append(Replace(mAlterar, "'", "''"))
        SQL.Append("', Excluir='")
        SQL.Append(Replace(mExcluirReg, "'", "''"))
        SQL.Append("', Imprimir='")
        SQL.Append(Replace(mImprimir, "'", "''"))
        SQL.Append("', Outro='")
        SQL.Append(Replace(mOutro, "'", "''"))
        SQL.Append("'")
        SQL.Append(", ")
        ' descricaooutro has its apostrophes removed rather than doubled, so "it's" is stored as
        ' "its".
        SQL.Append("descricaooutro=")
        SQL.Append("'" & Replace(mdescricaooutro, "'", "") & "'")
        SQL.Append(" where idformulario=")
        SQL.Append(midformulario & ";")

        Dim conexao As New clsDados
        conexao.ExecutarComando(SQL.ToString)

    End Sub

    ''' <summary>
    ''' Deletes by idformulario only, so the id must be loaded or set before this call.
    ''' </summary>
    Public Sub Excluir()

        Dim SQL As New System.Text.StringBuilder
        SQL.Append("Delete From cat.tbFormularios")
        SQL.Append(" where idformulario=")
        SQL.Append(midformulario & ";")
        Dim conexao As New clsDados
        conexao.ExecutarComando(SQL.ToString)

    End Sub

    ''' <summary>
    ''' idformulario is left out of the column list, so its value comes from the table's default.
    ''' The same escaping rules as Editar apply: apostrophes are doubled for the first nine columns
    ''' and dropped for descricaooutro.
    ''' </summary>
    Public Sub Gravar()

        Dim SQL As New System.Text.StringBuilder
        SQL.Append("Insert into cat.tbFormularios ")
        SQL.Append(" (")
        SQL.Append("DescricaoForm,")
        SQL.Append("NomeForm,")
        SQL.Append("Sistema,")
        SQL.Append("Tipo,")
        SQL.Append("Incluir,")
        SQL.Append("Alterar,")
        SQL.Append("Excluir,")
        SQL.Append("Imprimir,")
        SQL.Append("Outro")
        SQL.Append(", ")
        SQL.Append("descricaooutro")
        SQL.Append(") ")
        SQL.Append(" VALUES (")
        SQL.Append("'" & Replace(mDescricaoForm, "'", "''") & "'")
        SQL.Append(", '" & Replace(mNomeForm, "'", "''") & "'")
        SQL.Append(", '" & Replace(mSistema, "'", "''") & "'")
        SQL.Append(", '" & Replace(mTipo, "'", "''") & "'")
        SQL.Append(", '" & Replace(mIncluir, "'", "''") & "'")
        SQL.Append(", '" & Replace(mAlterar, "'", "''") & "'")
        SQL.Append(", '" & Replace(mExcluirReg, "'", "''") & "'")
        SQL.Append(", '" & Replace(mImprimir, "'", "''") & "'")
        SQL.Append(", '" & Replace(mOutro, "'", "''") & "'")
        SQL.Append(", ")
        SQL.Append("'" & Replace(mdescricaooutro, "'", "") & "'")
        SQL.Append(");")

        Dim conexao As New clsDados
        conexao.ExecutarComando(SQL.ToString)

    End Sub

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim SQL As New System.Text.StringBuilder
        SQL.Append("Select * From cat.tbFormularios ")
        SQL.Append("where " & Campo & " ")
        SQL.Append(Parametro & " ")
        SQL.Append("@p0")

        Dim strsql As String = SQL.ToString

        Dim Conexao As New clsDados
        Dim Tabela As DataSet

        Tabela = Conexao.RetornarDataSet(SQL.ToString, clsDados.ValorDoLiteral(Valor))

        Return Tabela

    End Function


End Class

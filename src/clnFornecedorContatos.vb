''' <summary>
''' Maps one row of the supplier contacts table, whose name is prefixed with vNomeEsquema, onto
''' eight properties and reads or writes it with SQL text sent through clsDados. The key
''' codfornecedorcontato is the shared state: buscar, editar and excluir all select the row by the
''' value already in that field, so it must be set first. buscarcod can supply a value taken from
''' the table. gravar and editar write every field, so all string fields should be assigned before
''' either is called.
''' </summary>
Public Class clnFornecedorContatos

#Region "Atributos"
    Private mcodfornecedorcontato As Integer
    Private mcodfornecedor As Integer
    Private mnomecontato As String
    Private mdepartamento As String
    Private mtelefone As String
    Private mcargo As String
    Private memail As String
    Private mapelido As String
#End Region

#Region "propriedades"
    Public Property codfornecedorcontato() As Integer
        Get
            Return mcodfornecedorcontato
        End Get
        Set(ByVal value As Integer)
            mcodfornecedorcontato = value
        End Set
    End Property
    Public Property codfornecedor() As Integer
        Get
            Return mcodfornecedor
        End Get
        Set(ByVal value As Integer)
            mcodfornecedor = value
        End Set
    End Property
    Public Property nomecontato() As String
        Get
            Return mnomecontato
        End Get
        Set(ByVal value As String)
            mnomecontato = value
        End Set
    End Property
    Public Property departamento() As String
        Get
            Return mdepartamento
        End Get
        Set(ByVal value As String)
            mdepartamento = value
        End Set
    End Property
    Public Property telefone() As String
        Get
            Return mtelefone
        End Get
        Set(ByVal value As String)
            mtelefone = value
        End Set
    End Property
    Public Property cargo() As String
        Get
            Return mcargo
        End Get
        Set(ByVal value As String)
            mcargo = value
        End Set
    End Property
    Public Property email() As String
        Get
            Return memail
        End Get
        Set(ByVal value As String)
            memail = value
        End Set
    End Property
    Public Property apelido() As String
        Get
            Return mapelido
        End Get
        Set(ByVal value As String)
            mapelido = value
        End Set
    End Property
#End Region

#Region "Metodos"
    ''' <summary>
    ''' Copies the first matching row by column position, 0 to 7, so the table's column order must
    ''' match this list. A null in any column makes the CInt or CStr conversion fail. With no match,
    ''' the properties keep their earlier values.
    ''' </summary>
    Public Sub buscar()
        Dim sSQL As String
        sSQL = "select * from " & vNomeEsquema & "tbfornecedorcontatos where codfornecedorcontato=" & mcodfornecedorcontato & ""
        Dim objDs As DataSet
        Dim clsD As New clsDados
        objDs = clsD.RetornarDataSet(sSQL)

        If objDs.Tables(0).Rows.Count > 0 Then

            codfornecedorcontato = CInt(objDs.Tables(0).Rows(0).Item(0))
            codfornecedor = CInt(objDs.Tables(0).Rows(0).Item(1))
            nomecontato = CStr(objDs.Tables(0).Rows(0).Item(2))
            departamento = CStr(objDs.Tables(0).Rows(0).Item(3))
            telefone = CStr(objDs.Tables(0).Rows(0).Item(4))
            cargo = CStr(objDs.Tables(0).Rows(0).Item(5))
            email = CStr(objDs.Tables(0).Rows(0).Item(6))
            apelido = CStr(objDs.Tables(0).Rows(0).Item(7))

        End If

    End Sub
    ''' <summary>
    ''' Returns the highest stored key, because the query sorts descending and keeps one row. A 0
    ''' from the helper becomes 1.
    ''' </summary>
    Public Function buscarcod() As Integer
        Dim sSQL As String
        sSQL = "select (codfornecedorcontato) from " & vNomeEsquema & "tbfornecedorcontatos order by codfornecedorcontato desc limit 1"
        Dim clsD As New clsDados
        buscarcod = clsD.RetornarIdNumerico(sSQL)
        If buscarcod = 0 Then buscarcod = 1
    End Function
    ''' <summary>
    ''' Writes every column, the key included, onto the row selected by the current key. Apostrophes
    ''' in text are doubled, so D'Ávila is sent as 'D''Ávila'.
    ''' </summary>
    Public Sub editar()
        Dim vSQL As New System.Text.StringBuilder
        vSQL.Append("update " & vNomeEsquema & "tbfornecedorcontatos ")
        vSQL.Append("set ")
        vSQL.Append("codfornecedorcontato=")
        vSQL.Append(mcodfornecedorcontato)
        vSQL.Append(", codfornecedor=")
        vSQL.Append(mcodfornecedor)
        vSQL.Append(", nomecontato='")
        vSQL.Append(Replace(mnomecontato, "'", "''"))
        vSQL.Append("', departamento='")
        vSQL.Append(Replace(mdepartamento, "'", "''"))
        vSQL.Append("', telefone='")
        vSQL.Append(Replace(mtelefone, "'", "''"))
        vSQL.Append("', cargo='")
        vSQL.Append(Replace(mcargo, "'", "''"))
        vSQL.Append("', email='")
        vSQL.Append(Replace(memail, "'", "''"))
        vSQL.Append("', apelido='")
        vSQL.Append(Replace(mapelido, "'", "''"))
        vSQL.Append("'")
        vSQL.Append(" where codfornecedorcontato=")
        vSQL.Append(mcodfornecedorcontato & ";")
        Dim clsD As New clsDados

        clsD.ExecutarComando(vSQL.ToString)
    End Sub
    ''' <summary>
    ''' Deletes only the row whose key equals the current codfornecedorcontato.
    ''' </summary>
    Public Sub excluir()
        Dim vSQL As New System.Text.StringBuilder
        vSQL.Append("delete from " & vNomeEsquema & "tbfornecedorcontatos ")
        vSQL.Append("where codfornecedorcontato=")
        vSQL.Append(mcodfornecedorcontato)
        Dim clsd As New clsDados
        clsd.ExecutarComando(vSQL.ToString)
    End Sub
    ''' <summary>
    ''' When vGerarCodigo is true, the key is written from codfornecedorcontato in both the column
    ''' list and the values. Otherwise it is left out of the statement. Text fields are quoted with
    ''' apostrophes doubled.
    ''' </summary>
    Public Sub gravar()
        Dim vsql As New System.Text.StringBuilder
        vsql.Append("insert into " & vNomeEsquema & "tbfornecedorcontatos ")
        vsql.Append("(")
        If vGerarCodigo Then
            vsql.Append("codfornecedorcontato,")
        End If
        vsql.Append("codfornecedor,")
        vsql.Append("nomecontato,")
        vsql.Append("departamento,")
        vsql.Append("telefone,")
        vsql.Append("cargo,")
        vsql.Append("email,")
        vsql.Append("apelido")
        vsql.Append(") ")
        vsql.Append(" values (")
        If vGerarCodigo Then
            vsql.Append(mcodfornecedorcontato & ",")
        End If
        vsql.Append(" " & mcodfornecedor & "")
        vsql.Append(", '" & Replace(mnomecontato, "'", "''") & "'")
        vsql.Append(", '" & Replace(mdepartamento, "'", "''") & "'")
        vsql.Append(", '" & Replace(mtelefone, "'", "''") & "'")
        vsql.Append(", '" & Replace(mcargo, "'", "''") & "'")
        vsql.Append(", '" & Replace(memail, "'", "''") & "'")
        vsql.Append(", '" & Replace(mapelido, "'", "''") & "'")
        vsql.Append(");")
        Dim clsd As New clsDados
        clsd.ExecutarComando(vsql.ToString)
    End Sub
    ''' <summary>
    ''' valor is appended exactly as given, so a text value must already carry its quotes; for
    ''' example, parametro = with valor 'abc'. campo and parametro are likewise inserted as column
    ''' and operator text.
    ''' </summary>
    Public Function pesquisar(campo As String, parametro As String, valor As String, tipo As String) As DataSet
        Dim vsql As New System.Text.StringBuilder
        vsql.Append("select * from " & vNomeEsquema & "tbfornecedorcontatos ")
        vsql.Append("where " & campo & " ")
        vsql.Append(parametro & " ")
        vsql.Append(valor)
        Dim vconsulta As String = vsql.ToString
        Dim objds As DataSet
        Dim clsd As New clsDados
        objds = clsd.RetornarDataSet(vsql.ToString)
        Return objds
    End Function

#End Region

End Class

''' <summary>
''' Represents one row of the client-contacts table as private fields behind public properties, and
''' moves that row to and from the database by building SQL text for a data-access helper. The two
''' lookup methods fill the properties from the first row returned, while editar and gravar write
''' the current field values back and excluir deletes by the contact code. Each statement puts the
''' schema prefix held in vNomeEsquema in front of the table name, and gravar also reads
''' vGerarCodigo to decide whether it sends the key itself. Callers must set codclientecontato
''' before buscar, editar or excluir, and set a nonzero codcliente before gravar. Text values have
''' each single quote doubled before they are placed inside quoted literals.
''' </summary>
Public Class clnclientecontatos

    Private mcodclientecontato As Integer
    Private mcodcliente As Integer
    Private mnomecontato As String
    Private mdepartamento As String
    Private mtelefone As String
    Private mcargo As String
    Private memail As String
    Private mapelido As String
    ''' <summary>
    ''' The six Boolean flags map one-to-one to columns of the same names. They start False and are
    ''' only changed by a load when the column is not null.
    ''' </summary>
    Private memail_cobranca As Boolean
    Private memail_orcamento As Boolean
    Private memail_andamento As Boolean
    Private msms_cobranca As Boolean
    Private msms_orcamento As Boolean
    Private msms_andamento As Boolean
    ''' <summary>
    ''' Set only by buscarContato, to the number of rows the query matched. buscar leaves it
    ''' untouched, so after buscar it still holds whatever an earlier call stored.
    ''' </summary>
    Private mNumRegistros As Double

    Property codclientecontato As Integer
        Get
            Return mcodclientecontato
        End Get
        Set(value As Integer)
            mcodclientecontato = value
        End Set
    End Property

    Property codcliente As Integer
        Get
            Return mcodcliente
        End Get
        Set(value As Integer)
            mcodcliente = value
        End Set
    End Property
    Property nomecontato As String
        Get
            Return mnomecontato
        End Get
        Set(value As String)
            mnomecontato = value
        End Set
    End Property

    Property departamento As String
        Get
            Return mdepartamento
        End Get
        Set(value As String)
            mdepartamento = value
        End Set
    End Property
    Property telefone As String
        Get
            Return mtelefone
        End Get
        Set(value As String)
            mtelefone = value
        End Set
    End Property
    Property cargo As String
        Get
            Return mcargo
        End Get
        Set(value As String)
            mcargo = value
        End Set
    End Property
    Property email As String
        Get
            Return memail
        End Get
        Set(value As String)
            memail = value
        End Set
    End Property

    Property apelido As String
        Get
            Return mapelido
        End Get
        Set(value As String)
            mapelido = value
        End Set
    End Property

    Property email_cobranca As Boolean
        Get
            Return memail_cobranca
        End Get
        Set(value As Boolean)
            memail_cobranca = value
        End Set
    End Property

    Property email_orcamento As Boolean
        Get
            Return memail_orcamento
        End Get
        Set(value As Boolean)
            memail_orcamento = value
        End Set
    End Property

    Property email_andamento As Boolean
        Get
            Return memail_andamento
        End Get
        Set(value As Boolean)
            memail_andamento = value
        End Set
    End Property

    Property sms_cobranca As Boolean
        Get
            Return msms_cobranca
        End Get
        Set(value As Boolean)
            msms_cobranca = value
        End Set
    End Property

    Property sms_orcamento As Boolean
        Get
            Return msms_orcamento
        End Get
        Set(value As Boolean)
            msms_orcamento = value
        End Set
    End Property

    Property sms_andamento As Boolean
        Get
            Return msms_andamento
        End Get
        Set(value As Boolean)
            msms_andamento = value
        End Set
    End Property

    Property NumRegistros As Double
        Get
            Return mNumRegistros
        End Get
        Set(value As Double)
            mNumRegistros = value
        End Set
    End Property

    ''' <summary>
    ''' Looks a contact up by client code plus exact contact name and copies the first match into
    ''' the properties. NumRegistros lets the caller tell a hit from a miss: 0 means nothing matched
    ''' and every other property keeps its previous value.
    ''' </summary>
    Public Sub buscarContato(pCodCliente As Integer, pNomeContato As String)
        Dim SQL As String
        ' Doubling quotes keeps a name such as it's intact as the literal 'it''s' instead of
        ' ending the string early.
        SQL = "select * from " + vNomeEsquema + "tbclientecontatos where codcliente=" & pCodCliente & " and nomecontato = '" & Replace(pNomeContato, "'", "''") & "';"
        Dim ds As DataSet
        Dim objcon As New clsDados
        ds = objcon.RetornarDataSet(SQL)
        NumRegistros = ds.Tables(0).Rows.Count
        If ds.Tables(0).Rows.Count > 0 Then
            ' The first eight columns are read by position, so this depends on the table's column
            ' order: code, client, name, department, phone, role, email, nickname. The flags below
            ' are read by column name.
            codclientecontato = ds.Tables(0).Rows(0).Item(0)
            codcliente = ds.Tables(0).Rows(0).Item(1)
            nomecontato = ds.Tables(0).Rows(0).Item(2)
            departamento = ds.Tables(0).Rows(0).Item(3)
            telefone = ds.Tables(0).Rows(0).Item(4)
            cargo = ds.Tables(0).Rows(0).Item(5)
            email = ds.Tables(0).Rows(0).Item(6)
            apelido = ds.Tables(0).Rows(0).Item(7)

            ' A null flag column is skipped rather than treated as False, so the property keeps
            ' the value it had before the load.
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("email_cobranca")) Then
                email_cobranca = ds.Tables(0).Rows(0).Item("email_cobranca")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("email_orcamento")) Then
                email_orcamento = ds.Tables(0).Rows(0).Item("email_orcamento")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("email_andamento")) Then
                email_andamento = ds.Tables(0).Rows(0).Item("email_andamento")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("sms_cobranca")) Then
                sms_cobranca = ds.Tables(0).Rows(0).Item("sms_cobranca")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("sms_orcamento")) Then
                sms_orcamento = ds.Tables(0).Rows(0).Item("sms_orcamento")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("sms_andamento")) Then
                sms_andamento = ds.Tables(0).Rows(0).Item("sms_andamento")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads every property from the row whose key is already in mcodclientecontato. With no
    ''' match the object is left unchanged.
    ''' </summary>
    Public Sub buscar()
        Dim SQL As String
        SQL = "select * from " + vNomeEsquema + "tbclientecontatos where codclientecontato=" & mcodclientecontato & ""
        Dim ds As DataSet
        Dim objcon As New clsDados
        ds = objcon.RetornarDataSet(SQL)

        If ds.Tables(0).Rows.Count > 0 Then
            codclientecontato = ds.Tables(0).Rows(0).Item(0)
            codcliente = ds.Tables(0).Rows(0).Item(1)
            nomecontato = ds.Tables(0).Rows(0).Item(2)
            departamento = ds.Tables(0).Rows(0).Item(3)
            telefone = ds.Tables(0).Rows(0).Item(4)
            cargo = ds.Tables(0).Rows(0).Item(5)
            email = ds.Tables(0).Rows(0).Item(6)
            apelido = ds.Tables(0).Rows(0).Item(7)

            If Not IsDBNull(ds.Tables(0).Rows(0).Item("email_cobranca")) Then
                email_cobranca = ds.Tables(0).Rows(0).Item("email_cobranca")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("email_orcamento")) Then
                email_orcamento = ds.Tables(0).Rows(0).Item("email_orcamento")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("email_andamento")) Then
                email_andamento = ds.Tables(0).Rows(0).Item("email_andamento")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("sms_cobranca")) Then
                sms_cobranca = ds.Tables(0).Rows(0).Item("sms_cobranca")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("sms_orcamento")) Then
                sms_orcamento = ds.Tables(0).Rows(0).Item("sms_orcamento")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("sms_andamento")) Then
                sms_andamento = ds.Tables(0).Rows(0).Item("sms_andamento")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the highest contact code in the table by sorting descending and taking one row. For
    ''' codes 1 to 7 it returns 7, not 8. When the helper yields 0 the result becomes 1.
    ''' </summary>
    Public Function buscarcod() As Integer
        Dim SQL As String
        SQL = "select (codclientecontato) from " + vNomeEsquema + "tbclientecontatos order by codclientecontato desc limit 1"
        Dim codigo As Integer
        Dim objcon As New clsDados
        codigo = objcon.RetornarIdNumerico(SQL)
        If codigo = 0 Then
            codigo = 1
        End If
        Return codigo
    End Function

    ''' <summary>
    ''' Overwrites the row keyed by mcodclientecontato with the current field values, including the
    ''' key column itself.
    ''' </summary>
    Public Sub editar()
        Dim SQL As New System.Text.StringBuilder
        SQL.Append("update " + vNomeEsquema + "tbclientecontatos ")
        SQL.Append("set ")
        SQL.Append("codclientecontato=")
        SQL.Append(mcodclientecontato)
        SQL.Append(", codcliente=")
        SQL.Append(mcodcliente)
        SQL.Append(", nomecontato='")
        SQL.Append(Replace(mnomecontato, "'", "''"))
        ' Department, role and nickname are written only when non-empty, so clearing one of them
        ' in the object leaves the stored value as it was. Each optional block opens with "', " to
        ' close the previous literal, and its own closing quote comes from the next Append.
        If mdepartamento <> "" Then
            SQL.Append("', departamento='")
            SQL.Append(Replace(mdepartamento, "'", "''"))
        End If
        SQL.Append("', telefone='")
        SQL.Append(Replace(mtelefone, "'", "''"))
        If mcargo <> "" Then
            SQL.Append("', cargo='")
            SQL.Append(Replace(mcargo, "'", "''"))
        End If
        SQL.Append("', email='")
        SQL.Append(Replace(memail, "'", "''"))
        If mapelido <> "" Then
            SQL.Append("', apelido='")
            SQL.Append(Replace(mapelido, "'", "''"))
        End If
        ' Closes the nickname literal, or the email literal when the nickname was skipped, before
        ' the unquoted flag assignments.
        SQL.Append("', ")
        SQL.Append("email_cobranca=")
        ' Flag values go in unquoted here, while gravar wraps the same formatoBoleano output in
        ' single quotes.
        SQL.Append(formatoBoleano(memail_cobranca))
        SQL.Append(", ")

        SQL.Append("email_orcamento=")
        SQL.Append(formatoBoleano(memail_orcamento))
        SQL.Append(", ")

        SQL.Append("email_andamento=")
        SQL.Append(formatoBoleano(memail_andamento))
        SQL.Append(", ")

        SQL.Append("sms_cobranca=")
        SQL.Append(formatoBoleano(msms_cobranca))
        SQL.Append(", ")

        SQL.Append("sms_orcamento=")
        SQL.Append(formatoBoleano(msms_orcamento))
        SQL.Append(", ")

        SQL.Append("sms_andamento=")
        SQL.Append(formatoBoleano(msms_andamento))
        SQL.Append("")
        SQL.Append(" where codclientecontato=")
        SQL.Append(mcodclientecontato & ";")

        Dim objcon As New clsDados
        objcon.ExecutarComando(SQL.ToString)

    End Sub

    ''' <summary>
    ''' Deletes only the row matching mcodclientecontato. If the key was never set, the statement
    ''' targets code 0.
    ''' </summary>
    Public Sub excluir()
        Dim SQL As New System.Text.StringBuilder
        SQL.Append("delete from " + vNomeEsquema + "tbclientecontatos ")
        SQL.Append("where codclientecontato=")
        SQL.Append(mcodclientecontato)
        Dim objcon As New clsDados
        objcon.ExecutarComando(SQL.ToString)
    End Sub

    ''' <summary>
    ''' Inserts the current field values as a new row. Unlike editar, every text column is always
    ''' sent, including empty ones.
    ''' </summary>
    Public Sub gravar()
        Dim SQL As New System.Text.StringBuilder
        ' For an Integer, comparing with Nothing means comparing with 0. A contact with no client
        ' set is therefore silently not inserted.
        If mcodcliente = Nothing Then Exit Sub
        SQL.Append("insert into " + vNomeEsquema + "tbclientecontatos ")
        SQL.Append("(")
        ' When vGerarCodigo is True the object supplies its own key. Otherwise the key is left out
        ' of the column list, and its value is left to the database.
        If vGerarCodigo = True Then SQL.Append("codclientecontato,")
        SQL.Append("codcliente,")
        SQL.Append("nomecontato,")
        SQL.Append("departamento,")
        SQL.Append("telefone,")
        SQL.Append("cargo,")
        SQL.Append("email,")
        SQL.Append("apelido")
        SQL.Append(", ")
        SQL.Append("email_cobranca")
        SQL.Append(", ")
        SQL.Append("email_orcamento")
        SQL.Append(", ")
        SQL.Append("email_andamento")
        SQL.Append(", ")
        SQL.Append("sms_cobranca")
        SQL.Append(", ")
        SQL.Append("sms_orcamento")
        SQL.Append(", ")
        SQL.Append("sms_andamento")
        SQL.Append(") ")
        SQL.Append(" values (")
        ' Must follow the same vGerarCodigo test as the column list so values stay aligned with
        ' columns. buscarcod can supply the code beforehand.
        If vGerarCodigo = True Then SQL.Append(mcodclientecontato & ",")
        SQL.Append(" " & mcodcliente)
        SQL.Append(", '" & Replace(mnomecontato, "'", "''") & "'")
        SQL.Append(", '" & Replace(mdepartamento, "'", "''") & "'")
        SQL.Append(", '" & Replace(mtelefone, "'", "''") & "'")
        SQL.Append(", '" & Replace(mcargo, "'", "''") & "'")
        SQL.Append(", '" & Replace(memail, "'", "''") & "'")
        SQL.Append(", '" & Replace(mapelido, "'", "''") & "'")
        SQL.Append(", ")
        SQL.Append("'" + formatoBoleano(memail_cobranca) + "'")
        SQL.Append(", ")
        SQL.Append("'" + formatoBoleano(memail_orcamento) + "'")
        SQL.Append(", ")
        SQL.Append("'" + formatoBoleano(memail_andamento) + "'")
        SQL.Append(", ")
        SQL.Append("'" + formatoBoleano(msms_cobranca) + "'")
        SQL.Append(", ")
        SQL.Append("'" + formatoBoleano(msms_orcamento) + "'")
        SQL.Append(", ")
        SQL.Append("'" + formatoBoleano(msms_andamento) + "'")
        SQL.Append(");")

        Dim objcon As New clsDados
        objcon.ExecutarComando(SQL.ToString)
    End Sub

    ''' <summary>
    ''' Builds "where campo parametro valor" by plain concatenation with no quoting. The caller must
    ''' pass the operator and a ready-formed value; for example, campo "codcliente", parametro "="
    ''' and valor "5" give "... where codcliente = 5". String values need their own quotes.
    ''' </summary>
    Public Function pesquisar(campo As String, parametro As String, valor As String, tipo As String) As DataSet

        Dim SQL As New System.Text.StringBuilder
        SQL.Append("select * from " + vNomeEsquema + "tbclientecontatos ")
        SQL.Append("where " & campo & " ")
        SQL.Append(parametro & " ")
        SQL.Append(valor)

        Dim texto As String
        texto = SQL.ToString

        Dim ds As DataSet
        Dim objcon As New clsDados

        ds = objcon.RetornarDataSet(SQL.ToString)

        Return ds
    End Function
End Class

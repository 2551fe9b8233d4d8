''' <summary>
''' Maps one row of cat.tbalmoxarifados onto private fields exposed as properties, and builds the
''' SQL that reads, inserts, updates and deletes that row, handing each statement to a new clsDados.
''' Buscar copies the first matching row into the fields and stores the number of rows found in
''' NumRegistros. Gravar and Editar write the current field values back. Editar and Excluir act on
''' the row whose key is held in idalmoxarifado, so that key has to be set, usually by Buscar,
''' before they are called. BuscarCod and Pesquisar only read the table and leave the fields
''' unchanged.
''' </summary>
Public Class clnAlmoxarifados
 Private midalmoxarifado As Integer
Private mnome As String
Private mcnpj As String
Private minscricaoestadual As String
Private mlogradouro As String
Private mnumero As String
Private mbairro As String
Private mcomplemento As String
Private mcep As String
Private mcodmunibge As String
Private mtelefone As String
Private mmunicipio As String
Private muf As String
Private mativo As Boolean
''' <summary>
''' Row count from the last Buscar, kept as a Double. It is 0 on a new instance until Buscar runs,
''' so callers test it before trusting the other properties.
''' </summary>
Private mNumRegistros As Double
Public Property idalmoxarifado() As Integer
        Get
            Return midalmoxarifado
        End Get
        Set(ByVal value As Integer)
            midalmoxarifado = value
        End Set
    End Property
Public Property nome() As String
        Get
            Return mnome
        End Get
        Set(ByVal value As String)
            mnome = value
        End Set
    End Property
Public Property cnpj() As String
        Get
            Return mcnpj
        End Get
        Set(ByVal value As String)
            mcnpj = value
        End Set
    End Property
Public Property inscricaoestadual() As String
        Get
            Return minscricaoestadual
        End Get
        Set(ByVal value As String)
            minscricaoestadual = value
        End Set
    End Property
Public Property logradouro() As String
        Get
            Return mlogradouro
        End Get
        Set(ByVal value As String)
            mlogradouro = value
        End Set
    End Property
Public Property numero() As String
        Get
            Return mnumero
        End Get
        Set(ByVal value As String)
            mnumero = value
        End Set
    End Property
Public Property bairro() As String
        Get
            Return mbairro
        End Get
        Set(ByVal value As String)
            mbairro = value
        End Set
    End Property
Public Property complemento() As String
        Get
            Return mcomplemento
        End Get
        Set(ByVal value As String)
            mcomplemento = value
        End Set
    End Property
Public Property cep() As String
        Get
            Return mcep
        End Get
        Set(ByVal value As String)
            mcep = value
        End Set
    End Property
Public Property codmunibge() As String
        Get
            Return mcodmunibge
        End Get
        Set(ByVal value As String)
            mcodmunibge = value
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
Public Property municipio() As String
        Get
            Return mmunicipio
        End Get
        Set(ByVal value As String)
            mmunicipio = value
        End Set
    End Property
Public Property uf() As String
        Get
            Return muf
        End Get
        Set(ByVal value As String)
            muf = value
        End Set
    End Property
Public Property ativo() As Boolean
        Get
            Return mativo
        End Get
        Set(ByVal value As Boolean)
            mativo = value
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
''' Sorts the keys in descending order and keeps one row, so RetornarIdNumerico receives the largest
''' idalmoxarifado currently stored.
''' </summary>
Public Function BuscarCod() As Integer
        Dim sSql As String
        Dim NovoId As Integer
        sSql = "Select idalmoxarifado From cat.tbalmoxarifados order by idalmoxarifado desc limit 1"
        Dim clsdd As New clsDados
        NovoId = clsdd.RetornarIdNumerico(sSql)
        ' A result of 0 is turned into 1, so this method never returns 0; an empty table and a
        ' table whose top key is 1 both give 1.
        If NovoId = 0 Then NovoId = 1
        Return NovoId

    End Function
Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim sSql As String
        ' The runtime type of the value decides whether it gets quoted. A Nothing argument has no
        ' type, so the call fails here before any SQL is built.
        Dim ValorTipo As Type = ValorAProcurar.GetType
        ' Example: Buscar("nome", "Rua d'Agua") builds nome='Rua d''Agua', doubling the quote so
        ' it stays inside the literal; Buscar("idalmoxarifado", 5) builds idalmoxarifado=5. Campo
        ' is pasted in as written and must be a real column name.
        If ValorTipo.ToString = "System.String" Or ValorTipo.ToString = "System.Char" Then
            'se for texto colocamos aspas
            sSql = "Select * From cat.tbalmoxarifados Where " & Campo & "='" & Replace(ValorAProcurar.ToString, "'", "''") & "'"
        Else
            'se for valor numerico nao colocamos aspas, isso vale para inteiro (int), double, decimal, single, etc
            sSql = "Select * From cat.tbalmoxarifados Where " & Campo & "=" & ValorAProcurar & ""

        End If
        Dim dt As DataSet
        Dim clsDd As New clsDados
        dt = clsDd.RetornarDataSet(sSql)
        ' Set before any field is touched, so after a search with no match NumRegistros is 0 and
        ' every other property keeps whatever it held before.
        NumRegistros = dt.Tables(0).Rows.Count
        ' Only row 0 is copied. If the condition matches several rows, the rest are ignored,
        ' although they still count in NumRegistros.
        If NumRegistros > 0 Then
             ' Each column is copied only when it is not NULL. A NULL leaves the property's
             ' earlier value in place, so reusing one instance for several searches can mix data
             ' from different rows.
             If Not (IsDBNull(dt.Tables(0).Rows(0)("idalmoxarifado"))) Then
            idalmoxarifado = dt.Tables(0).Rows(0)("idalmoxarifado")
        End If
             If Not (IsDBNull(dt.Tables(0).Rows(0)("nome"))) Then
            nome = dt.Tables(0).Rows(0)("nome")
        End If
             If Not (IsDBNull(dt.Tables(0).Rows(0)("cnpj"))) Then
            cnpj = dt.Tables(0).Rows(0)("cnpj")
        End If
             If Not (IsDBNull(dt.Tables(0).Rows(0)("inscricaoestadual"))) Then
            inscricaoestadual = dt.Tables(0).Rows(0)("inscricaoestadual")
        End If
             If Not (IsDBNull(dt.Tables(0).Rows(0)("logradouro"))) Then
            logradouro = dt.Tables(0).Rows(0)("logradouro")
        End If
             If Not (IsDBNull(dt.Tables(0).Rows(0)("numero"))) Then
            numero = dt.Tables(0).Rows(0)("numero")
        End If
             If Not (IsDBNull(dt.Tables(0).Rows(0)("bairro"))) Then
            bairro = dt.Tables(0).Rows(0)("bairro")
        End If
             If Not (IsDBNull(dt.Tables(0).Rows(0)("complemento"))) Then
            complemento = dt.Tables(0).Rows(0)("complemento")
        End If
             If Not (IsDBNull(dt.Tables(0).Rows(0)("cep"))) Then
            cep = dt.Tables(0).Rows(0)("cep")
        End If
             If Not (IsDBNull(dt.Tables(0).Rows(0)("codmunibge"))) Then
            codmunibge = dt.Tables(0).Rows(0)("codmunibge")
        End If
             If Not (IsDBNull(dt.Tables(0).Rows(0)("telefone"))) Then
            telefone = dt.Tables(0).Rows(0)("telefone")
        End If
             If Not (IsDBNull(dt.Tables(0).Rows(0)("municipio"))) Then
            municipio = dt.Tables(0).Rows(0)("municipio")
        End If
             If Not (IsDBNull(dt.Tables(0).Rows(0)("uf"))) Then
            uf = dt.Tables(0).Rows(0)("uf")
        End If
             If Not (IsDBNull(dt.Tables(0).Rows(0)("ativo"))) Then
            ' The database value is converted to Boolean by Visual Basic's implicit conversion
            ' when it is assigned to ativo.
            ativo = dt.Tables(0).Rows(0)("ativo")
        End If
            End If
    End Sub

    ''' <summary>
    ''' Inserts a new row built from the current field values. idalmoxarifado is not in the column
    ''' list, so its value is left to the table definition and is not read back into this instance.
    ''' </summary>
    Public Sub Gravar()
        Dim Strsql As New System.Text.StringBuilder
        Strsql.Append("insert into cat.tbalmoxarifados ")
        Strsql.Append(" (")
        Strsql.Append("nome")
        Strsql.Append(", ")
        Strsql.Append("cnpj")
        Strsql.Append(", ")
        Strsql.Append("inscricaoestadual")
        Strsql.Append(", ")
        Strsql.Append("logradouro")
        Strsql.Append(", ")
        Strsql.Append("numero")
        Strsql.Append(", ")
        Strsql.Append("bairro")
        Strsql.Append(", ")
        Strsql.Append("complemento")
        Strsql.Append(", ")
        Strsql.Append("cep")
        Strsql.Append(", ")
        Strsql.Append("codmunibge")
        Strsql.Append(", ")
        Strsql.Append("telefone")
        Strsql.Append(", ")
        Strsql.Append("municipio")
        Strsql.Append(", ")
        Strsql.Append("uf")
        Strsql.Append(", ")
        Strsql.Append("ativo")
        Strsql.Append(") ")
        Strsql.Append(" VALUES (")
        ' Apostrophes are removed rather than escaped in this field and in most others, so a name
        ' typed with an apostrophe is stored without it.
        Strsql.Append("'" & Replace(mnome, "'", "") & "'")
        Strsql.Append(", ")
        Strsql.Append("'" & Replace(mcnpj, "'", "") & "'")
        Strsql.Append(", ")
        Strsql.Append("'" & Replace(minscricaoestadual, "'", "") & "'")
        Strsql.Append(", ")
        Strsql.Append("'" & Replace(mlogradouro, "'", "") & "'")
        Strsql.Append(", ")
        Strsql.Append("'" & Replace(mnumero, "'", "") & "'")
        Strsql.Append(", ")
        Strsql.Append("'" & Replace(mbairro, "'", "") & "'")
        Strsql.Append(", ")
        Strsql.Append("'" & Replace(mcomplemento, "'", "") & "'")
        Strsql.Append(", ")
        Strsql.Append("'" & Replace(mcep, "'", "") & "'")
        Strsql.Append(", ")
        Strsql.Append("'" & Replace(mcodmunibge, "'", "") & "'")
        Strsql.Append(", ")
        Strsql.Append("'" & Replace(mtelefone, "'", "") & "'")
        Strsql.Append(", ")
        ' municipio is the only text field here whose apostrophes are doubled instead of removed,
        ' so the stored city name keeps them; Editar treats it the same way.
        Strsql.Append("'" & Replace(mmunicipio, "'", "''") & "'")
        Strsql.Append(", ")
        Strsql.Append("'" & Replace(muf, "'", "") & "'")
        Strsql.Append(", ")
        ' formatoBoleano turns the Boolean into text, and that text is wrapped in single quotes
        ' like the other fields.
        Strsql.Append("'" & formatoBoleano(mativo) & "'")
        Strsql.Append(");")

        Dim clsDd As New clsDados
        clsDd.ExecutarComando(Strsql.ToString)

    End Sub
    ''' <summary>
    ''' Overwrites every column of the row whose key is in midalmoxarifado with the current field
    ''' values, including fields that were never loaded or set.
    ''' </summary>
    Public Sub Editar()
        Dim Strsql As New System.Text.StringBuilder
        Strsql.Append("Update cat.tbalmoxarifados ")
        Strsql.Append("set ")
        Strsql.Append("nome=")
        Strsql.Append("'" & Replace(mnome, "'", "") & "'")
        Strsql.Append(", ")
        Strsql.Append("cnpj=")
        Strsql.Append("'" & Replace(mcnpj, "'", "") & "'")
        Strsql.Append(", ")
        Strsql.Append("inscricaoestadual=")
        Strsql.Append("'" & Replace(minscricaoestadual, "'", "") & "'")
        Strsql.Append(", ")
        Strsql.Append("logradouro=")
        Strsql.Append("'" & Replace(mlogradouro, "'", "") & "'")
        Strsql.Append(", ")
        Strsql.Append("numero=")
        Strsql.Append("'" & Replace(mnumero, "'", "") & "'")
        Strsql.Append(", ")
        Strsql.Append("bairro=")
        Strsql.Append("'" & Replace(mbairro, "'", "") & "'")
        Strsql.Append(", ")
        Strsql.Append("complemento=")
        Strsql.Append("'" & Replace(mcomplemento, "'", "") & "'")
        Strsql.Append(", ")
        Strsql.Append("cep=")
        Strsql.Append("'" & Replace(mcep, "'", "") & "'")
        Strsql.Append(", ")
        Strsql.Append("codmunibge=")
        Strsql.Append("'" & Replace(mcodmunibge, "'", "") & "'")
        Strsql.Append(", ")
        Strsql.Append("telefone=")
        Strsql.Append("'" & Replace(mtelefone, "'", "") & "'")
        Strsql.Append(", ")
        Strsql.Append("municipio=")
        Strsql.Append("'" & Replace(mmunicipio, "'", "''") & "'")
        Strsql.Append(", ")
        Strsql.Append("uf=")
        Strsql.Append("'" & Replace(muf, "'", "") & "'")
        Strsql.Append(", ")
        Strsql.Append("ativo=")
        Strsql.Append("'" & formatoBoleano(mativo) & "'")
        ' The key is written without quotes as a plain Integer. On a new instance it is 0, so no
        ' row is changed unless a row with key 0 exists.
        Strsql.Append(" where idalmoxarifado=")
        Strsql.Append(midalmoxarifado & ";")

        Dim clsDd As New clsDados
        clsDd.ExecutarComando(Strsql.ToString)

    End Sub
    ''' <summary>
    ''' Deletes the single row whose key is in midalmoxarifado. The fields keep their values
    ''' afterwards, so Gravar could insert the same data again.
    ''' </summary>
    Public Sub Excluir()
        Dim Strsql As New System.Text.StringBuilder
        Strsql.Append("Delete From cat.tbalmoxarifados ")
        Strsql.Append(" where idalmoxarifado=")
        Strsql.Append(midalmoxarifado & ";")

        Dim clsDd As New clsDados
        clsDd.ExecutarComando(Strsql.ToString)

    End Sub
    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet

        Dim Strsql As New System.Text.StringBuilder

        Strsql.Append("Select * From cat.tbalmoxarifados ")
        Strsql.Append("where " & Campo & " ")
        'vamos personalizar um modo de mudar o parametro que definimos na chamada da funcao ou subrotina
        Strsql.Append(Parametro & " ")
        ' Example: Pesquisar("nome", "like", "%Central%", "") produces "Select * From
        ' cat.tbalmoxarifados where nome like @p0", and the pattern is supplied as the value of
        ' @p0.
        Strsql.Append("@p0")


        Dim strSql2 As String
        strSql2 = Strsql.ToString

        Dim dt As DataSet
        Dim clsDd As New clsDados
        ' Valor is passed through clsDados.ValorDoLiteral before being bound to @p0. The returned
        ' DataSet comes straight from RetornarDataSet and is not copied into this instance's
        ' fields.
        dt = clsDd.RetornarDataSet(Strsql.ToString, clsDados.ValorDoLiteral(Valor))
        Return dt
    End Function
End Class

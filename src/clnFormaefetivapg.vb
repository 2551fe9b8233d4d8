''' <summary>
''' Maps one row of the tbformaefetivapg table, whose name is prefixed by the global vNomeEsquema,
''' onto private fields that the public properties read and write, and builds every SQL statement as
''' a string passed to clsDados. A caller fills the properties and then calls gravar to insert,
''' editar to update or excluir to delete, all keyed by idformaefetivapg; or it sets the id and
''' calls buscar, or calls buscarForma, to load the first matching row back into the same fields.
''' When the global vSGBD is 0, the image columns go through the PostgreSQL large-object functions
''' lo_import and lo_export. Those branches use the file path held in imagempadrao, so that field
''' must be assigned, even to an empty string, before gravar or editar runs in that mode. pesquisar
''' and pesquisarGrid return DataSets and leave the fields untouched.
''' </summary>
Public Class clnFormaefetivapg

    Private midformaefetivapg As Integer
    Private mdescricao As String
    ''' <summary>
    ''' Holds a file path when saving, which lo_import reads and which is also stored in
    ''' arquivoimagem. After a load it holds the imagempadrao column's value as text, and only
    ''' whether it is blank is tested.
    ''' </summary>
    Private mimagempadrao As String
    ''' <summary>
    ''' Written to the arquivoimagem column only by editar. When vSGBD is 0, loading replaces it
    ''' with the exported file path or with an empty string.
    ''' </summary>
    Private marquivoimagem As String
    Private mboleto As Boolean
    Private mnumbanco As String
    Private mpix As Boolean
    Private mnumconvenio As String
    Private mcodempresa As String
    Private mcarteira As String
    Private minstrucoes As String
    Private magencia As String
    Private midleiauteboleto As Integer
    ''' <summary>
    ''' Row count of the last buscar or buscarForma query. It is 0 when nothing matched, and then
    ''' every other field keeps its previous value.
    ''' </summary>
    Private mNumRegistros As Double
    Public Property idformaefetivapg As Integer
        Get
            Return midformaefetivapg
        End Get
        Set(ByVal value As Integer)
            midformaefetivapg = value
        End Set
    End Property
    Public Property descricao As String
        Get
            Return mdescricao
        End Get
        Set(ByVal value As String)
            mdescricao = value
        End Set
    End Property
    Public Property imagempadrao As String
        Get
            Return mimagempadrao
        End Get
        Set(ByVal value As String)
            mimagempadrao = value
        End Set
    End Property

    Public Property arquivoimagem As String
        Get
            Return marquivoimagem
        End Get
        Set(ByVal value As String)
            marquivoimagem = value
        End Set
    End Property
    Public Property boleto As Boolean
        Get
            Return mboleto
        End Get
        Set(value As Boolean)
            mboleto = value
        End Set
    End Property

    Public Property pix As Boolean
        Get
            Return mpix
        End Get
        Set(value As Boolean)
            mpix = value
        End Set
    End Property

    Public Property numbanco As String
        Get
            Return mnumbanco
        End Get
        Set(value As String)
            mnumbanco = value
        End Set
    End Property

    Public Property numconvenio As String
        Get
            Return mnumconvenio
        End Get
        Set(value As String)
            mnumconvenio = value
        End Set
    End Property

    Public Property codempresa As String
        Get
            Return mcodempresa
        End Get
        Set(value As String)
            mcodempresa = value
        End Set
    End Property

    Public Property carteira As String
        Get
            Return mcarteira
        End Get
        Set(value As String)
            mcarteira = value
        End Set
    End Property

    Public Property instrucoes As String
        Get
            Return minstrucoes
        End Get
        Set(value As String)
            minstrucoes = value
        End Set
    End Property

    Public Property agencia As String
        Get
            Return magencia
        End Get
        Set(value As String)
            magencia = value
        End Set
    End Property

    Public Property idleiauteboleto As Integer
        Get
            Return midleiauteboleto
        End Get
        Set(value As Integer)
            midleiauteboleto = value
        End Set
    End Property

    Public Property NumRegistros As Double
        Get
            Return mNumRegistros
        End Get
        Set(ByVal value As Double)
            mNumRegistros = value
        End Set
    End Property

    ''' <summary>
    ''' Loads the row whose id equals the current idformaefetivapg. The id is concatenated as a
    ''' number, with no quoting.
    ''' </summary>
    Public Sub buscar()
        Dim comando As String = "select * from " & vNomeEsquema & "tbformaefetivapg where idformaefetivapg=" & midformaefetivapg & ""
        Dim dsTemp As DataSet
        Dim trans As New clsDados
        dsTemp = trans.RetornarDataSet(comando)
        ' Callers can test NumRegistros > 0 to tell whether the load found a row.
        NumRegistros = dsTemp.Tables(0).Rows.Count
        If (dsTemp.Tables(0).Rows.Count > 0) Then
            ' The id and descricao are read without a DBNull check, so those columns are expected
            ' to be non-null.
            idformaefetivapg = dsTemp.Tables(0).Rows(0).Item("idformaefetivapg")
            descricao = dsTemp.Tables(0).Rows(0).Item("descricao")
            ' Resets the optional fields first, so that a NULL column leaves a default value
            ' rather than the value from an earlier load on the same object.
            idleiauteboleto = 0
            boleto = False
            pix = False
            numbanco = ""
            numconvenio = ""
            codempresa = ""
            carteira = ""
            instrucoes = ""
            agencia = ""
            arquivoimagem = ""

            If Not IsDBNull(dsTemp.Tables(0).Rows(0).Item("boleto")) Then
                boleto = dsTemp.Tables(0).Rows(0).Item("boleto")
            End If

            If Not IsDBNull(dsTemp.Tables(0).Rows(0).Item("pix")) Then
                pix = dsTemp.Tables(0).Rows(0).Item("pix")
            End If

            If Not IsDBNull(dsTemp.Tables(0).Rows(0).Item("numbanco")) Then
                numbanco = dsTemp.Tables(0).Rows(0).Item("numbanco")
            End If

            If Not IsDBNull(dsTemp.Tables(0).Rows(0).Item("numconvenio")) Then
                numconvenio = dsTemp.Tables(0).Rows(0).Item("numconvenio")
            End If

            If Not IsDBNull(dsTemp.Tables(0).Rows(0).Item("codempresa")) Then
                codempresa = dsTemp.Tables(0).Rows(0).Item("codempresa")
            End If

            If Not IsDBNull(dsTemp.Tables(0).Rows(0).Item("carteira")) Then
                carteira = dsTemp.Tables(0).Rows(0).Item("carteira")
            End If

            If Not IsDBNull(dsTemp.Tables(0).Rows(0).Item("instrucoes")) Then
                instrucoes = dsTemp.Tables(0).Rows(0).Item("instrucoes")
            End If
            If Not IsDBNull(dsTemp.Tables(0).Rows(0).Item("agencia")) Then
                agencia = dsTemp.Tables(0).Rows(0).Item("agencia")
            End If

            If Not IsDBNull(dsTemp.Tables(0).Rows(0).Item("idleiauteboleto")) Then
                idleiauteboleto = dsTemp.Tables(0).Rows(0).Item("idleiauteboleto")
            End If

            ' imagempadrao is reset apart from the others, just before its own read.
            imagempadrao = ""
            If Not IsDBNull(dsTemp.Tables(0).Rows(0).Item("imagempadrao")) Then
                imagempadrao = dsTemp.Tables(0).Rows(0).Item("imagempadrao")
            End If
            If Not IsDBNull(dsTemp.Tables(0).Rows(0).Item("arquivoimagem")) Then
                arquivoimagem = dsTemp.Tables(0).Rows(0).Item("arquivoimagem")
            End If

            ' In this mode arquivoimagem is always recomputed, and the column value read just
            ' above is discarded. In any other mode the column value is kept.
            If vSGBD = 0 Then
                If (imagempadrao.Trim <> "" And vRunAtServer) Then
                    ' Example: with vPathImagens "C:\img" and id 5, backslashes become slashes and
                    ' the path is "C:/img/fabricante5.jpg".
                    Dim vArquivoImagem As String = Replace(vPathImagens.Trim, "\", "/").Trim & "/fabricante" & midformaefetivapg.ToString.Trim & ".jpg"
                    ' lo_export runs inside the database process and writes the large object to
                    ' that path. The export only happens when vRunAtServer is set, and
                    ' arquivoimagem then points at that file.
                    comando = "select lo_export(imagempadrao,'" & vArquivoImagem & "') from " & vNomeEsquema & "tbformaefetivapg where idformaefetivapg=" & midformaefetivapg & ""
                    Dim trans2 As New clsDados
                    trans2.ExecutarComando(comando)
                    arquivoimagem = vArquivoImagem
                Else
                    ' With no image, or when vRunAtServer is false, arquivoimagem is blanked.
                    arquivoimagem = ""
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same load as buscar, but matches any column. Campo is inserted as the column name, and the
    ''' value is compared as a quoted text literal.
    ''' </summary>
    Public Sub buscarForma(ByVal Campo As String, ByVal ValorAProcurar As Object)
        ' Example: Campo "numbanco" with value 12 gives "where numbanco='12'". Convert.ToString
        ' turns Nothing into an empty string, so a Nothing value searches for ''.
        Dim comando As String = "select * from " & vNomeEsquema & "tbformaefetivapg where  " & Campo & "='" & Replace(Convert.ToString(ValorAProcurar), "'", "''") & "'"
        Dim dsTemp As DataSet
        Dim trans As New clsDados
        dsTemp = trans.RetornarDataSet(comando)
        ' If several rows match, only Rows(0) is loaded, but NumRegistros still reports the full
        ' count.
        NumRegistros = dsTemp.Tables(0).Rows.Count
        If (dsTemp.Tables(0).Rows.Count > 0) Then
            idformaefetivapg = dsTemp.Tables(0).Rows(0).Item("idformaefetivapg")
            descricao = dsTemp.Tables(0).Rows(0).Item("descricao")
            idleiauteboleto = 0
            boleto = False
            numbanco = ""
            pix = False
            numconvenio = ""
            codempresa = ""
            carteira = ""
            instrucoes = ""
            agencia = ""
            arquivoimagem = ""

            If Not IsDBNull(dsTemp.Tables(0).Rows(0).Item("boleto")) Then
                boleto = dsTemp.Tables(0).Rows(0).Item("boleto")
            End If

            If Not IsDBNull(dsTemp.Tables(0).Rows(0).Item("pix")) Then
                pix = dsTemp.Tables(0).Rows(0).Item("pix")
            End If

            If Not IsDBNull(dsTemp.Tables(0).Rows(0).Item("numbanco")) Then
                numbanco = dsTemp.Tables(0).Rows(0).Item("numbanco")
            End If

            If Not IsDBNull(dsTemp.Tables(0).Rows(0).Item("numconvenio")) Then
                numconvenio = dsTemp.Tables(0).Rows(0).Item("numconvenio")
            End If

            If Not IsDBNull(dsTemp.Tables(0).Rows(0).Item("codempresa")) Then
                codempresa = dsTemp.Tables(0).Rows(0).Item("codempresa")
            End If

            If Not IsDBNull(dsTemp.Tables(0).Rows(0).Item("carteira")) Then
                carteira = dsTemp.Tables(0).Rows(0).Item("carteira")
            End If

            If Not IsDBNull(dsTemp.Tables(0).Rows(0).Item("instrucoes")) Then
                instrucoes = dsTemp.Tables(0).Rows(0).Item("instrucoes")
            End If
            If Not IsDBNull(dsTemp.Tables(0).Rows(0).Item("agencia")) Then
                agencia = dsTemp.Tables(0).Rows(0).Item("agencia")
            End If

            If Not IsDBNull(dsTemp.Tables(0).Rows(0).Item("idleiauteboleto")) Then
                idleiauteboleto = dsTemp.Tables(0).Rows(0).Item("idleiauteboleto")
            End If

            imagempadrao = ""
            If Not IsDBNull(dsTemp.Tables(0).Rows(0).Item("imagempadrao")) Then
                imagempadrao = dsTemp.Tables(0).Rows(0).Item("imagempadrao")
            End If
            If Not IsDBNull(dsTemp.Tables(0).Rows(0).Item("arquivoimagem")) Then
                arquivoimagem = dsTemp.Tables(0).Rows(0).Item("arquivoimagem")
            End If

            ' Same image handling as buscar, using the id just read from the matched row.
            If vSGBD = 0 Then
                If (imagempadrao.Trim <> "" And vRunAtServer) Then
                    Dim vArquivoImagem As String = Replace(vPathImagens.Trim, "\", "/").Trim & "/fabricante" & midformaefetivapg.ToString.Trim & ".jpg"
                    comando = "select lo_export(imagempadrao,'" & vArquivoImagem & "') from " & vNomeEsquema & "tbformaefetivapg where idformaefetivapg=" & midformaefetivapg & ""
                    Dim trans2 As New clsDados
                    trans2.ExecutarComando(comando)
                    arquivoimagem = vArquivoImagem
                Else
                    arquivoimagem = ""
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Imports the file at the imagempadrao path as a large object into the row with the current
    ''' id. It also records that same path in arquivoimagem.
    ''' </summary>
    Public Sub salvaimagem()
        Dim strImagem As New Text.StringBuilder
        strImagem.Append("update " & vNomeEsquema & "tbformaefetivapg ")
        strImagem.Append("set imagempadrao = ")
        ' Single quotes are doubled so that a path containing an apostrophe stays one SQL literal.
        strImagem.Append("lo_import('")
        strImagem.Append(Replace(mimagempadrao, "'", "''"))
        strImagem.Append("')")
        strImagem.Append(", arquivoimagem='")
        strImagem.Append(Replace(mimagempadrao, "'", "''"))
        strImagem.Append("'")
        strImagem.Append(" where idformaefetivapg=")
        strImagem.Append(midformaefetivapg & ";")
        Dim trans As New clsDados
        trans.ExecutarComando(strImagem.ToString)
    End Sub

    ''' <summary>
    ''' Clears both image columns of the current row. The loaded fields on this object are left
    ''' unchanged.
    ''' </summary>
    Public Sub apagaimagem()
        Dim strImagem As New Text.StringBuilder
        strImagem.Append("update " & vNomeEsquema & "tbformaefetivapg ")
        strImagem.Append("set imagempadrao = null, arquivoimagem=''")
        strImagem.Append(" where idformaefetivapg=")
        strImagem.Append(midformaefetivapg & ";")
        Dim trans As New clsDados
        trans.ExecutarComando(strImagem.ToString)
    End Sub
    ''' <summary>
    ''' Returns the highest existing idformaefetivapg, not the next free value, and returns 1 when
    ''' RetornarIdNumerico yields 0.
    ''' </summary>
    Public Function buscarcod() As Integer
        Dim Comando As String = "select (idformaefetivapg) from " & vNomeEsquema & "tbformaefetivapg order by idformaefetivapg desc limit 1"
        Dim vResult As Integer
        Dim trans As New clsDados
        vResult = trans.RetornarIdNumerico(Comando)
        ' Example: ids 3 and 7 exist, so the query returns 7 and 7 is returned. With an empty
        ' table, or a 0 from RetornarIdNumerico, the result becomes 1.
        If (vResult = 0) Then
            vResult = 1
        End If
        Return vResult
    End Function
    ''' <summary>
    ''' Updates every column of the row whose id equals the current idformaefetivapg, then, when
    ''' vSGBD is 0, may re-import the image.
    ''' </summary>
    Public Sub editar()
        Dim strEditar As New Text.StringBuilder
        strEditar.Append("update " & vNomeEsquema & "tbformaefetivapg ")
        strEditar.Append("set ")
        ' The id is set to its own value, because the WHERE clause uses the same field, so an
        ' update cannot change a row's key.
        strEditar.Append("idformaefetivapg=")
        strEditar.Append(midformaefetivapg)
        strEditar.Append(", descricao='")
        ' descricao keeps its apostrophes by doubling them. Example: "O'Neil" is written as
        ' 'O''Neil'.
        strEditar.Append(Replace(mdescricao, "'", "''"))
        strEditar.Append("'")
        strEditar.Append(", ")
        strEditar.Append("boleto=")
        strEditar.Append("'" & formatoBoleano(mboleto) & "'")
        strEditar.Append(", ")
        strEditar.Append("pix=")
        strEditar.Append("'" & formatoBoleano(mpix) & "'")
        strEditar.Append(", ")
        strEditar.Append("numbanco=")
        ' The bank fields below drop apostrophes instead of doubling them. Example: "12'3" is
        ' stored as "123", so a value with an apostrophe does not round-trip.
        strEditar.Append("'" & Replace(mnumbanco, "'", "") & "'")
        strEditar.Append(", ")
        strEditar.Append("numconvenio=")
        strEditar.Append("'" & Replace(mnumconvenio, "'", "") & "'")
        strEditar.Append(", ")
        strEditar.Append("codempresa=")
        strEditar.Append("'" & Replace(mcodempresa, "'", "") & "'")
        strEditar.Append(", ")
        strEditar.Append("carteira=")
        strEditar.Append("'" & Replace(mcarteira, "'", "") & "'")
        strEditar.Append(", ")
        strEditar.Append("instrucoes=")
        strEditar.Append("'" & Replace(minstrucoes, "'", "") & "'")
        strEditar.Append(", ")
        strEditar.Append("agencia=")
        strEditar.Append("'" & Replace(magencia, "'", "") & "'")
        strEditar.Append(", ")
        strEditar.Append("idleiauteboleto=")
        ' Written unquoted as a number, and 0 when unset.
        strEditar.Append("" & CStr(midleiauteboleto) & "")
        strEditar.Append(", ")
        strEditar.Append("arquivoimagem=")
        ' arquivoimagem is also stripped of apostrophes here, unlike the doubling salvaimagem
        ' applies to the same column.
        strEditar.Append("'" & Replace(marquivoimagem, "'", "") & "'")
        strEditar.Append(" where idformaefetivapg=")
        strEditar.Append(midformaefetivapg & ";")
        Dim trans As New clsDados
        trans.ExecutarComando(strEditar.ToString)
        ' salvaimagem runs after the main UPDATE, so its arquivoimagem value (the imagempadrao
        ' path) overwrites the one written above whenever an image path is set.
        If vSGBD = 0 Then
            If mimagempadrao.Trim <> "" Then
                salvaimagem()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes by the current id only. Image columns and loaded fields need no separate clearing.
    ''' </summary>
    Public Sub excluir()
        Dim strExcluir As New Text.StringBuilder
        strExcluir.Append("delete from " & vNomeEsquema & "tbformaefetivapg ")
        strExcluir.Append("where idformaefetivapg=")
        strExcluir.Append(midformaefetivapg)
        Dim trans As New clsDados
        trans.ExecutarComando(strExcluir.ToString)
    End Sub

    ''' <summary>
    ''' Inserts a new row. The column list and the values list are built in parallel and must keep
    ''' the same order and the same conditions, or values land in the wrong columns.
    ''' </summary>
    Public Sub gravar()
        Dim sInsert As New Text.StringBuilder
        sInsert.Append("insert into " & vNomeEsquema & "tbformaefetivapg ")
        sInsert.Append(" (")
        ' When vGerarCodigo is false the id column is left out, and the database must supply it.
        ' When it is true, the current idformaefetivapg is used, for example the result of
        ' buscarcod.
        If vGerarCodigo Then
            sInsert.Append("idformaefetivapg,")
        End If
        sInsert.Append("descricao")
        ' Both image columns are added only when vSGBD is 0 and an image path is set. The second
        ' test repeats the first, so they always appear together.
        If vSGBD = 0 Then
            If (mimagempadrao.Trim <> "") Then
                sInsert.Append(", imagempadrao")
            End If
            If (mimagempadrao.Trim <> "") Then
                sInsert.Append(", arquivoimagem")
            End If
        End If
        sInsert.Append(", ")
        sInsert.Append("boleto")
        sInsert.Append(", ")
        sInsert.Append("pix")
        sInsert.Append(", ")
        sInsert.Append("numbanco")
        sInsert.Append(", ")
        sInsert.Append("numconvenio")
        sInsert.Append(", ")
        sInsert.Append("codempresa")
        sInsert.Append(", ")
        sInsert.Append("carteira")
        sInsert.Append(", ")
        sInsert.Append("instrucoes")
        sInsert.Append(", ")
        sInsert.Append("agencia")
        sInsert.Append(", ")
        sInsert.Append("idleiauteboleto")
        sInsert.Append(") ")
        sInsert.Append(" values (")
        If vGerarCodigo Then
            sInsert.Append(" " & CStr(midformaefetivapg) & ", ")
        End If
        sInsert.Append(" '" & Replace(mdescricao, "'", "''") & "'")
        If vSGBD = 0 Then
            If (mimagempadrao.Trim <> "") Then
                ' The values side adds exactly the two entries the column side added, under the
                ' same conditions.
                sInsert.Append(", lo_import('" & Replace(mimagempadrao, "'", "''") & "') ")
            End If
            If (mimagempadrao.Trim <> "") Then
                ' arquivoimagem receives the imagempadrao path here too. marquivoimagem is not
                ' used by the insert.
                sInsert.Append(", '" & Replace(mimagempadrao, "'", "''") & "' ")
            End If
        End If
        sInsert.Append(", ")
        ' Booleans are passed through formatoBoleano and quoted, in the same way as in editar.
        sInsert.Append("'" & formatoBoleano(mboleto) & "'")
        sInsert.Append(", ")
        sInsert.Append("'" & formatoBoleano(mpix) & "'")
        sInsert.Append(", ")
        sInsert.Append("'" & Replace(mnumbanco, "'", "") & "'")
        sInsert.Append(", ")
        sInsert.Append("'" & Replace(mnumconvenio, "'", "") & "'")
        sInsert.Append(", ")
        sInsert.Append("'" & Replace(mcodempresa, "'", "") & "'")
        sInsert.Append(", ")
        sInsert.Append("'" & Replace(mcarteira, "'", "") & "'")
        sInsert.Append(", ")
        sInsert.Append("'" & Replace(minstrucoes, "'", "") & "'")
        sInsert.Append(", ")
        sInsert.Append("'" & Replace(magencia, "'", "") & "'")
        sInsert.Append(", ")
        sInsert.Append("" & CStr(midleiauteboleto) & "")
        sInsert.Append(");")
        Dim trans As New clsDados
        trans.ExecutarComando(sInsert.ToString)
    End Sub

    Public Function pesquisar(ByVal campo As String, ByVal parametro As String, ByVal valor As String, ByVal tipo As String) As DataSet
        Dim sSelect As New Text.StringBuilder
        sSelect.Append("select * from " & vNomeEsquema & "tbformaefetivapg ")
        sSelect.Append("where " & campo & " ")
        sSelect.Append(parametro & " ")
        sSelect.Append("@p0")
        Dim comando As String = sSelect.ToString()
        Dim dst As DataSet
        Dim trans As New clsDados
        ' Example: campo "descricao", parametro "like" gives "select * from
        ' <schema>tbformaefetivapg where descricao like @p0". The value is converted by
        ' clsDados.ValorDoLiteral before binding.
        dst = trans.RetornarDataSet(comando, clsDados.ValorDoLiteral(valor))
        Return dst
    End Function

    ''' <summary>
    ''' Same search as pesquisar, but returns only the id and descricao columns, a shape suited to a
    ''' list or grid.
    ''' </summary>
    Public Function pesquisarGrid(ByVal campo As String, ByVal parametro As String, ByVal valor As String) As DataSet
        Dim sSelect As New Text.StringBuilder
        sSelect.Append("select idformaefetivapg, descricao from " & vNomeEsquema & "tbformaefetivapg ")
        sSelect.Append("where " & campo & " ")
        sSelect.Append(parametro & " ")
        sSelect.Append("@p0")
        Dim comando As String = sSelect.ToString()
        Dim dst As DataSet
        Dim trans As New clsDados
        dst = trans.RetornarDataSet(sSelect.ToString, clsDados.ValorDoLiteral(valor))
        Return dst
    End Function

End Class

Imports System.Data
Imports System.Text
Public Class clngrupoproduto
    ''' <summary>
    ''' Key of the tbgrupoproduto row; every update, delete and image statement targets the row with
    ''' this value, so it must be set before calling them.
    ''' </summary>
    Private mcodgrupoproduto As Integer
    ''' <summary>
    ''' Description; gravar and editar do nothing while it is blank, and they strip single quotes
    ''' from it rather than escaping them, so "O'Neil" is stored as "ONeil".
    ''' </summary>
    Private mdescricao As String
    ''' <summary>
    ''' When vSGBD is 0, writes treat this as a file path that PostgreSQL lo_import reads on the
    ''' database server; buscar fills it with whatever the imagempadrao column returns. It must not
    ''' be Nothing when editar runs with vSGBD 0, because editar calls Trim on it.
    ''' </summary>
    Private mimagempadrao As String
    ''' <summary>
    ''' Image file path: written to the column directly when vSGBD is not 0, or set by buscar to the
    ''' file lo_export produced. gravar and editar need it non-Nothing in the non-zero vSGBD branch.
    ''' </summary>
    Private marquivoimagem As String
    ''' <summary>
    ''' Raw image bytes, sent only by salvaimagem2 as a bound parameter.
    ''' </summary>
    Private mimagempadrao2() As Byte = Nothing
    Private mNumRegistros As Double

    ''' <summary>
    ''' The backing field is a Double but is exposed as Integer, so reads convert it; BuscarPorCampo
    ''' sets it to the number of matching rows.
    ''' </summary>
    Public Property numregistros() As Integer
        Get
            Return mNumRegistros
        End Get
        Set(ByVal value As Integer)
            mNumRegistros = value
        End Set
    End Property

    Public Property codgrupoproduto() As Integer
        Get
            Return Me.mcodgrupoproduto
        End Get
        Set(ByVal value As Integer)
            Me.mcodgrupoproduto = value
        End Set
    End Property

    Public Property descricao() As String
        Get
            Return Me.mdescricao
        End Get
        Set(ByVal value As String)
            Me.mdescricao = value
        End Set
    End Property

    Public Property imagempadrao() As String
        Get
            Return Me.mimagempadrao
        End Get
        Set(ByVal value As String)
            Me.mimagempadrao = value
        End Set
    End Property

    Public Property arquivoimagem() As String
        Get
            Return Me.marquivoimagem
        End Get
        Set(ByVal value As String)
            Me.marquivoimagem = value
        End Set
    End Property

    Public Property imagempadrao2() As Byte()
        Get
            Return Me.mimagempadrao2
        End Get
        Set(ByVal value As Byte())
            Me.mimagempadrao2 = value
        End Set
    End Property

    ''' <summary>
    ''' Loads the row for the current codgrupoproduto into the properties; if no row matches, every
    ''' property keeps its previous value.
    ''' </summary>
    Public Sub buscar()
        Dim strSQL As String = "select * from " + vNomeEsquema + "tbgrupoproduto where codgrupoproduto=" & Me.mcodgrupoproduto & ""
        Dim dt As DataSet
        With New clsDados : dt = .RetornarDataSet(strSQL) : End With
        If dt.Tables(0).Rows.Count > 0 Then
            codgrupoproduto = dt.Tables(0).Rows(0).Item("CodGrupoProduto")
            descricao = dt.Tables(0).Rows(0).Item("Descricao")
            ' The vSGBD 0 branch reads the large-object column and may export it to a file; the
            ' other branch copies both image columns as stored, with NULL read as "".
            If vSGBD = 0 Then
                imagempadrao = ""
                If Not IsDBNull(dt.Tables(0).Rows(0).Item("imagempadrao")) Then
                    imagempadrao = dt.Tables(0).Rows(0).Item("imagempadrao")
                End If
                ' Export happens only when running at the server and the row has an image value.
                ' Example: vPathImagens "C:\img" and code 7 give "C:/img/grupo7.jpg", and
                ' lo_export writes the object there.
                If imagempadrao.Trim <> "" And vRunAtServer Then
                    Dim arquivo As String
                    arquivo = Replace(vPathImagens.Trim, "\", "/").Trim + "/grupo" + mcodgrupoproduto.ToString.Trim + ".jpg"
                    ' Single quotes in the path are doubled so the path stays one SQL string
                    ' literal.
                    strSQL = "select lo_export(imagempadrao,'" & Replace(arquivo, "'", "''") & "') from " + vNomeEsquema + "tbgrupoproduto where codgrupoproduto=" & Me.mcodgrupoproduto & ""
                    With New clsDados : .ExecutarComando(strSQL) : End With
                    arquivoimagem = arquivo
                Else
                    arquivoimagem = ""
                End If
            Else
                imagempadrao = ""
                arquivoimagem = ""
                If Not IsDBNull(dt.Tables(0).Rows(0).Item("imagempadrao")) Then
                    imagempadrao = dt.Tables(0).Rows(0).Item("imagempadrao")
                End If
                If Not IsDBNull(dt.Tables(0).Rows(0).Item("arquivoimagem")) Then
                    arquivoimagem = dt.Tables(0).Rows(0).Item("arquivoimagem")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the highest existing codgrupoproduto; when RetornarIdNumerico yields 0 the result is
    ''' forced to 1.
    ''' </summary>
    Public Function buscarcod() As Int32
        Dim strSQL As String
        If vSGBD = 0 Then
            strSQL = "select (codgrupoproduto) from " + vNomeEsquema + "tbgrupoproduto order by codgrupoproduto desc limit 1 "
        Else
            strSQL = "select (codgrupoproduto) from " + vNomeEsquema + "tbgrupoproduto order by codgrupoproduto desc limit 1 "
        End If
        Dim cd As Int32
        With New clsDados : cd = .RetornarIdNumerico(strSQL) : End With
        If cd = 0 Then cd = 1
        Return cd
    End Function

    ''' <summary>
    ''' Rewrites the description, and for non-zero vSGBD also arquivoimagem, of the row matching the
    ''' current code; a blank description skips the update entirely.
    ''' </summary>
    Public Sub editar()
        If Me.mdescricao.ToString.Trim = "" Then
            Return
        End If
        Dim strsql As New StringBuilder
        strsql.Append("update " + vNomeEsquema + "tbgrupoproduto ")
        strsql.Append("set ")
        strsql.Append("codgrupoproduto=")
        strsql.Append(Me.mcodgrupoproduto)
        strsql.Append(", descricao='")
        strsql.Append(Replace(Me.mdescricao, "'", ""))
        strsql.Append("'")
        If vSGBD = 1 Then
            strsql.Append(", arquivoimagem='")
            strsql.Append(Replace(Me.marquivoimagem, "'", "''"))
            strsql.Append("'")
        End If
        strsql.Append(" where codgrupoproduto=")
        strsql.Append(Me.mcodgrupoproduto & ";")
        With New clsDados : .ExecutarComando(strsql.ToString) : End With
        ' With vSGBD 0 the image is stored in a separate statement, only after the text update and
        ' only when a path is set.
        If vSGBD = 0 Then
            If mimagempadrao.Trim <> "" Then
                salvaimagem()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Imports the file named by mimagempadrao as a large object and stores that same path in
    ''' arquivoimagem, so both columns change together.
    ''' </summary>
    Public Sub salvaimagem()
        Dim strsql As New StringBuilder
        strsql.Append("update " + vNomeEsquema + "tbgrupoproduto ")
        strsql.Append("set imagempadrao = ")
        strsql.Append("lo_import('")
        strsql.Append(Replace(mimagempadrao, "'", "''"))
        strsql.Append("')")
        strsql.Append(", arquivoimagem='")
        strsql.Append(Replace(Me.mimagempadrao, "'", "''"))
        strsql.Append("'")
        strsql.Append(" where codgrupoproduto=")
        strsql.Append(Me.mcodgrupoproduto & ";")
        With New clsDados : .ExecutarComando(strsql.ToString) : End With
    End Sub

    ''' <summary>
    ''' Clears both image columns but leaves the row and its description.
    ''' </summary>
    Public Sub apagaimagem()
        Dim strsql As New StringBuilder
        strsql.Append("update " + vNomeEsquema + "tbgrupoproduto ")
        strsql.Append("set imagempadrao = null, arquivoimagem=''")
        strsql.Append(" where codgrupoproduto=")
        strsql.Append(Me.mcodgrupoproduto & ";")
        With New clsDados : .ExecutarComando(strsql.ToString) : End With
    End Sub

    Public Sub salvaimagem2()
        Dim strsql As New StringBuilder
        strsql.Append("update " + vNomeEsquema + "tbgrupoproduto ")
        strsql.Append("set ")
        strsql.Append("imagempadrao2=@p0")
        strsql.Append(" where codgrupoproduto=")
        strsql.Append(Me.mcodgrupoproduto & ";")
        With New clsDados : .ExecutarComando(strsql.ToString, mimagempadrao2) : End With
    End Sub

    ''' <summary>
    ''' Removes the row whose key equals the current codgrupoproduto.
    ''' </summary>
    Public Sub excluir()
        Dim strsql As New StringBuilder
        strsql.Append("delete from " + vNomeEsquema + "tbgrupoproduto ")
        strsql.Append("where codgrupoproduto=")
        strsql.Append(Me.mcodgrupoproduto)
        With New clsDados : .ExecutarComando(strsql.ToString) : End With
    End Sub

    ''' <summary>
    ''' Inserts a new row; the code column is included only when vGerarCodigo is True, and a blank
    ''' description means nothing is inserted.
    ''' </summary>
    Public Sub gravar()
        If Me.mdescricao.ToString.Trim = "" Then
            Return
        End If
        Dim strsql As New StringBuilder
        If vSGBD = 0 Then
            strsql.Append("insert into " + vNomeEsquema + "tbgrupoproduto ")
            strsql.Append(" (")
            If vGerarCodigo = True Then strsql.Append("codgrupoproduto,")
            strsql.Append("descricao")
            ' Both image columns are named only when a non-blank path is set, and the values below
            ' add lo_import plus the same path in matching order.
            If Me.mimagempadrao <> Nothing Then
                If mimagempadrao.Trim <> "" Then
                    strsql.Append(", imagempadrao")
                End If
                If mimagempadrao.Trim <> "" Then
                    strsql.Append(", arquivoimagem")
                End If
            End If
            strsql.Append(") ")
            strsql.Append(" values (")
            If vGerarCodigo Then strsql.Append(" " & mcodgrupoproduto & ", ")
            strsql.Append(" '" & Replace(Me.mdescricao, "'", "") & "' ")

            If Me.mimagempadrao <> "" Then strsql.Append(", lo_import('" & Replace(mimagempadrao, "'", "''") & "') ")
            If Me.mimagempadrao <> "" Then strsql.Append(", '" & Replace(mimagempadrao, "'", "''") & "' ")

            strsql.Append(");")
        Else
            strsql.Append("insert into " + vNomeEsquema + "tbgrupoproduto ")
            strsql.Append(" (")
            If vGerarCodigo = True Then strsql.Append("codgrupoproduto,")
            strsql.Append("descricao")
            ' In this branch only arquivoimagem is stored, quoted with doubled single quotes.
            If Me.marquivoimagem.Trim <> "" Then strsql.Append(", arquivoimagem")
            strsql.Append(") ")
            strsql.Append(" values (")
            If vGerarCodigo Then strsql.Append(" " & mcodgrupoproduto & ", ")
            strsql.Append(" '" & Replace(Me.mdescricao, "'", "") & "' ")
            If Me.marquivoimagem <> "" Then strsql.Append(", '" & Replace(marquivoimagem, "'", "''") & "' ")
            strsql.Append(");")
        End If
        With New clsDados : .ExecutarComando(strsql.ToString) : End With
    End Sub

    ''' <summary>
    ''' campo, parametro and valor are joined verbatim into the WHERE clause, so valor must already
    ''' be a SQL literal: "descricao", "like", "'A%'" gives "where descricao like 'A%'".
    ''' </summary>
    Public Function pesquisar(ByVal campo As String, ByVal parametro As String,
                              ByVal valor As String, ByVal tipo As String) As DataSet
        Dim strsql As New StringBuilder
        strsql.Append("select * from " + vNomeEsquema + "tbgrupoproduto ")
        strsql.Append("where " & campo & " ")
        strsql.Append(parametro & " ")
        strsql.Append(valor)
        Dim mySQL As String = strsql.ToString
        Dim ds As DataSet
        With New clsDados : ds = .RetornarDataSet(strsql.ToString) : End With
        Return ds
    End Function

    Public Function pesquisarGrid(ByVal campo As String, ByVal parametro As String,
                              ByVal valor As String, ByVal tipo As String) As DataSet
        Dim strsql As New StringBuilder
        strsql.Append("select codgrupoproduto, descricao from " + vNomeEsquema + "tbgrupoproduto ")
        strsql.Append("where " & campo & " ")
        strsql.Append(parametro & " ")
        strsql.Append("@p0")
        Dim mySQL As String = strsql.ToString
        Dim ds As DataSet
        With New clsDados : ds = .RetornarDataSet(strsql.ToString, clsDados.ValorDoLiteral(valor)) : End With
        Return ds
    End Function

    ''' <summary>
    ''' Builds the same verbatim WHERE clause as pesquisar and returns all columns.
    ''' </summary>
    Public Function consultar(ByVal campo As String, ByVal parametro As String,
                              ByVal valor As String, ByVal tipo As String) As DataSet
        Dim strsql As New StringBuilder
        strsql.Append("select * from " + vNomeEsquema + "tbgrupoproduto ")
        strsql.Append("where " & campo & " ")
        strsql.Append(parametro & " ")
        strsql.Append(valor)
        Dim mySQL As String = strsql.ToString

        Dim ds As DataSet
        With New clsDados : ds = .RetornarDataSet(strsql.ToString) : End With
        Return ds
    End Function

    ''' <summary>
    ''' Finds rows where Campo equals the value, records the match count, and copies code and
    ''' description from the first row only. A blank value sets the count to 0 with no query.
    ''' </summary>
    Public Sub BuscarPorCampo(ByVal Campo As String, ByVal ValorAProcurar As Object)
        If ValorAProcurar.ToString.Trim = "" Then
            numregistros = 0
            Exit Sub
        End If
        Dim strSQL As String
        Dim vTipo As System.Type = ValorAProcurar.GetType
        ' String and Char values are uppercased, one pair of enclosing quotes is removed, and
        ' inner quotes are doubled: "'abc'" becomes ='ABC'. Other types go in unquoted, so 5
        ' becomes =5.
        If vTipo.ToString = "System.String" Or vTipo.ToString = "System.Char" Then
            Dim vValor As String = ValorAProcurar.ToString.ToUpper
            If vValor.Length >= 2 AndAlso vValor.StartsWith("'") AndAlso vValor.EndsWith("'") Then
                vValor = vValor.Substring(1, vValor.Length - 2)
            End If
            ' This table is qualified with the fixed schema cat rather than vNomeEsquema.
            strSQL = "Select * From cat.tbgrupoproduto Where " & Campo & "='" & Replace(vValor, "'", "''") & "'"
        Else
            strSQL = "Select * From cat.tbgrupoproduto Where " & Campo & "=" & ValorAProcurar.ToString.ToUpper & ""
        End If

        Dim ds As DataSet
        With New clsDados : ds = .RetornarDataSet(strSQL) : End With

        numregistros = ds.Tables(0).Rows.Count

        If numregistros > 0 Then
            ' A NULL column leaves the matching property unchanged rather than clearing it.
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("codgrupoproduto")) Then
                Me.codgrupoproduto = ds.Tables(0).Rows(0).Item("codgrupoproduto")
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("descricao")) Then
                Me.descricao = ds.Tables(0).Rows(0).Item("descricao")
            End If
        End If
    End Sub

End Class

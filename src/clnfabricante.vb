''' <summary>
''' Maps one row of the manufacturer table tbfabricante to properties and builds the SQL for
''' reading, inserting, updating and deleting it, sending each statement through clsDados.
''' vNomeEsquema is put in front of the table name in every query. vSGBD picks the image handling.
''' With vSGBD = 0, imagempadrao is a large-object column filled by lo_import from a file path and
''' written back out with lo_export. With any other value, only the arquivoimagem path text is
''' stored. The lookups fill the properties that editar, salvaimagem, apagaimagem and excluir then
''' use, all keyed on codfabricante.
''' </summary>
Public Class clnfabricante

    Private mcodfabricante As Integer
    Private mnomefabricante As String
    ''' <summary>
    ''' With vSGBD = 0 this holds either a file path waiting to be imported or the stored column
    ''' value read back by the lookups.
    ''' </summary>
    Private mimagempadrao As String
    Private marquivoimagem As String
    Private mNumRegistros As Double ' usada somente para retornar o numero de registros de uma pesquisa

    ''' <summary>
    ''' The value is stored in a Double but exposed as an Integer, so CInt rounds on the way out.
    ''' </summary>
    Public Property numregistros() As Integer
        Get
            Return CInt(mNumRegistros)
        End Get
        Set(ByVal value As Integer)
            mNumRegistros = value
        End Set
    End Property

    Public Property codfabricante() As Integer
        Get
            Return mcodfabricante
        End Get
        Set(ByVal value As Integer)
            mcodfabricante = value
        End Set
    End Property

    Public Property nomefabricante() As String
        Get
            Return mnomefabricante
        End Get
        Set(ByVal value As String)
            mnomefabricante = value
        End Set
    End Property

    Public Property imagempadrao() As String
        Get
            Return mimagempadrao
        End Get
        Set(ByVal value As String)
            mimagempadrao = value
        End Set
    End Property

    Public Property arquivoimagem() As String
        Get
            Return marquivoimagem
        End Get
        Set(ByVal value As String)
            marquivoimagem = value
        End Set
    End Property

    ''' <summary>
    ''' Looks up the row whose codfabricante equals mcodfabricante and sets numregistros to the
    ''' number of rows found. Only the first row is copied. When no row matches, every property
    ''' except numregistros keeps its previous value.
    ''' </summary>
    Public Sub buscar()

        Dim SQL As String = "select * from " & vNomeEsquema & "tbfabricante where codfabricante=" & mcodfabricante & ""
        Dim ds As DataSet
        Dim dd As New clsDados
        ds = dd.RetornarDataSet(SQL)
        numregistros = ds.Tables(0).Rows.Count
        If ds.Tables(0).Rows.Count > 0 Then
            codfabricante = ds.Tables(0).Rows(0)("CodFabricante")
            nomefabricante = ds.Tables(0).Rows(0)("NomeFabricante")

            ' imagempadrao is reset to "" before the null check, so the Trim call below never runs
            ' on Nothing.
            If vSGBD = 0 Then
                imagempadrao = ""
                If Not IsDBNull(ds.Tables(0).Rows(0)("imagempadrao")) Then imagempadrao = ds.Tables(0).Rows(0)("imagempadrao")

                If imagempadrao.Trim <> "" And vRunAtServer Then

                    ' Backslashes become forward slashes, so a vPathImagens of "C:\img" and a code
                    ' of 7 give "C:/img/fabricante7.jpg".
                    Dim varquivo As String = Replace(vPathImagens.Trim, "\", "/").Trim & "/fabricante" & mcodfabricante.ToString.Trim & ".jpg"

                    ' recupera a imagem para o servidor
                    SQL = "select lo_export(imagempadrao,'" & varquivo & "') from " & vNomeEsquema & "tbfabricante where codfabricante=" & mcodfabricante & ""

                    ' lo_export runs inside the database server and writes the stored image to
                    ' varquivo. After that, arquivoimagem points at the exported file rather than
                    ' the stored column.
                    Dim did As New clsDados
                    did.ExecutarComando(SQL)

                    arquivoimagem = varquivo
                Else
                    arquivoimagem = ""
                End If

            Else
                imagempadrao = ""
                arquivoimagem = ""
                If Not IsDBNull(ds.Tables(0).Rows(0)("imagempadrao")) Then imagempadrao = ds.Tables(0).Rows(0)("imagempadrao")
                If Not IsDBNull(ds.Tables(0).Rows(0)("arquivoimagem")) Then arquivoimagem = ds.Tables(0).Rows(0)("arquivoimagem")
            End If

        End If

    End Sub

    ''' <summary>
    ''' Works like buscar, but matches on the column named in Campo, which goes into the SQL text as
    ''' is. The value is uppercased and its quotes are doubled, so "o'neil" is compared as
    ''' 'O''NEIL'. Only the first matching row fills the properties.
    ''' </summary>
    Public Sub buscarPorCampo(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim SQL As String = "select * from " & vNomeEsquema & "tbfabricante where " & Campo & "='" & Replace(ValorAProcurar.ToString.ToUpper, "'", "''") & "'"
        Dim ds As DataSet
        Dim dd As New clsDados
        ds = dd.RetornarDataSet(SQL)
        numregistros = ds.Tables(0).Rows.Count
        If ds.Tables(0).Rows.Count > 0 Then
            codfabricante = ds.Tables(0).Rows(0)("CodFabricante")
            nomefabricante = ds.Tables(0).Rows(0)("NomeFabricante")

            If vSGBD = 0 Then
                imagempadrao = ""
                If Not IsDBNull(ds.Tables(0).Rows(0)("imagempadrao")) Then imagempadrao = ds.Tables(0).Rows(0)("imagempadrao")

                If imagempadrao.Trim <> "" And vRunAtServer Then

                    Dim varquivo As String = Replace(vPathImagens.Trim, "\", "/").Trim & "/fabricante" & mcodfabricante.ToString.Trim & ".jpg"

                    ' recupera a imagem para o servidor
                    SQL = "select lo_export(imagempadrao,'" & varquivo & "') from " & vNomeEsquema & "tbfabricante where codfabricante=" & mcodfabricante & ""

                    Dim did As New clsDados
                    did.ExecutarComando(SQL)

                    arquivoimagem = varquivo
                Else
                    arquivoimagem = ""
                End If

            Else
                imagempadrao = ""
                arquivoimagem = ""
                If Not IsDBNull(ds.Tables(0).Rows(0)("imagempadrao")) Then imagempadrao = ds.Tables(0).Rows(0)("imagempadrao")
                If Not IsDBNull(ds.Tables(0).Rows(0)("arquivoimagem")) Then arquivoimagem = ds.Tables(0).Rows(0)("arquivoimagem")
            End If

        End If

    End Sub

    ''' <summary>
    ''' Runs lo_import on the file named by mimagempadrao, which must be a path the database server
    ''' can read. The new object goes into imagempadrao, and that same path is saved in
    ''' arquivoimagem for the row with mcodfabricante.
    ''' </summary>
    Public Sub salvaimagem()

        Dim SQL As New System.Text.StringBuilder
        SQL.Append("update " & vNomeEsquema & "tbfabricante ")

        SQL.Append("set imagempadrao = ")
        SQL.Append("lo_import('")
        SQL.Append(Replace(mimagempadrao, "'", "''"))
        SQL.Append("')")
        SQL.Append(", arquivoimagem='")
        SQL.Append(Replace(mimagempadrao, "'", "''"))
        SQL.Append("'")

        SQL.Append(" where codfabricante=")
        SQL.Append(mcodfabricante & ";")


        Dim dd As New clsDados
        dd.ExecutarComando(SQL.ToString)


    End Sub

    ''' <summary>
    ''' Clears both image columns of the current row when vSGBD = 0. For any other value, nothing is
    ''' executed.
    ''' </summary>
    Public Sub apagaimagem()

        Dim SQL As New System.Text.StringBuilder
        If vSGBD = 0 Then
            SQL.Append("update " & vNomeEsquema & "tbfabricante ")
            SQL.Append("set imagempadrao = null, arquivoimagem=''")
            SQL.Append(" where codfabricante=")
            SQL.Append(mcodfabricante & ";")
            Dim dd As New clsDados
            dd.ExecutarComando(SQL.ToString)
        End If


    End Sub


    ''' <summary>
    ''' Returns the highest codfabricante in the table, read as a single number, or 1 when
    ''' RetornarIdNumerico gives 0, as it does on an empty table if that call maps no row to 0. Both
    ''' branches build the same query.
    ''' </summary>
    Public Function buscarcod() As Integer
        Dim SQL As String
        If vSGBD = 0 Then
            SQL = "select codfabricante from " & vNomeEsquema & "tbfabricante order by codfabricante desc limit 1"
        Else
            SQL = "select codfabricante from " & vNomeEsquema & "tbfabricante order by codfabricante desc limit 1"
        End If

        Dim codbusc As Integer
        Dim ds As New clsDados
        codbusc = ds.RetornarIdNumerico(SQL)
        If codbusc = 0 Then codbusc = 1
        Return codbusc
    End Function

    ''' <summary>
    ''' Rewrites the name of the row keyed by mcodfabricante. The code column is set to its own
    ''' value, so this cannot change a row's key.
    ''' </summary>
    Public Sub editar()
        Dim SQL As New System.Text.StringBuilder
        SQL.Append("update " & vNomeEsquema & "tbfabricante ")
        SQL.Append("set ")

        SQL.Append("codfabricante=")
        SQL.Append(mcodfabricante)

        SQL.Append(", nomefabricante='")
        SQL.Append(Replace(mnomefabricante, "'", "''"))
        SQL.Append("'")
        ' Only this branch stores the arquivoimagem text. The vSGBD = 0 branch handles the image
        ' through salvaimagem below.
        If vSGBD = 1 Then
            SQL.Append(", arquivoimagem='")
            SQL.Append(Replace(marquivoimagem, "'", "''"))
            SQL.Append("'")
        End If
        SQL.Append(" where codfabricante=")
        SQL.Append(mcodfabricante & ";")

        Dim dd As New clsDados
        dd.ExecutarComando(SQL.ToString)

        ' mimagempadrao must not be Nothing here. A numeric value, such as the one lo_import
        ' leaves in the column and buscar reads back, is skipped. Only a new non-numeric path
        ' starts a fresh import.
        If vSGBD = 0 Then
            If mimagempadrao.Trim <> "" And Not IsNumeric(mimagempadrao.Trim) Then salvaimagem()
        End If


    End Sub

    ''' <summary>
    ''' Deletes by mcodfabricante alone. A code that matches no row runs without changing anything.
    ''' </summary>
    Public Sub excluir()
        Dim SQL As New System.Text.StringBuilder
        SQL.Append("delete from " & vNomeEsquema & "tbfabricante ")
        SQL.Append("where codfabricante=")
        SQL.Append(mcodfabricante)

        Dim dd As New clsDados
        dd.ExecutarComando(SQL.ToString)


    End Sub

    ''' <summary>
    ''' When vGerarCodigo is set, mcodfabricante is inserted explicitly, for example from buscarcod.
    ''' Otherwise the column is left out and the database supplies it. Example with vSGBD = 0, code
    ''' 5, name "O'Neil" and imagempadrao "/tmp/a.jpg": values ( 5,  'O''Neil',
    ''' lo_import('/tmp/a.jpg') , '/tmp/a.jpg' ).
    ''' </summary>
    Public Sub gravar()

        Dim SQL As New System.Text.StringBuilder
        If vSGBD = 0 Then
            SQL.Append("insert into " & vNomeEsquema & "tbfabricante ")
            SQL.Append(" (")
            If vGerarCodigo Then SQL.Append("codfabricante,")
            SQL.Append("nomefabricante")
            ' A blank imagempadrao leaves out both image columns, so the column list and the value
            ' list stay the same length.
            If Trim(imagempadrao) <> "" Then SQL.Append(", imagempadrao")
            If Trim(imagempadrao) <> "" Then SQL.Append(", arquivoimagem")
            SQL.Append(") ")
            SQL.Append(" values (")
            If vGerarCodigo Then SQL.Append(" " & mcodfabricante & ", ")
            SQL.Append(" '" & Replace(mnomefabricante, "'", "''") & "'")
            If Trim(imagempadrao) <> "" Then SQL.Append(", lo_import('" & Replace(imagempadrao, "'", "''") & "') ")
            If Trim(imagempadrao) <> "" Then SQL.Append(", '" & Replace(imagempadrao, "'", "''") & "' ")
            SQL.Append(");")
        Else
            SQL.Append("insert into " & vNomeEsquema & "tbfabricante ")
            SQL.Append(" (")
            If vGerarCodigo Then SQL.Append("codfabricante,")
            SQL.Append("nomefabricante")
            ' This branch checks marquivoimagem rather than imagempadrao, and marquivoimagem must
            ' not be Nothing.
            If marquivoimagem.Trim <> "" Then SQL.Append(", arquivoimagem")
            SQL.Append(") ")
            SQL.Append(" values (")
            If vGerarCodigo Then SQL.Append(" " & mcodfabricante & ", ")
            SQL.Append(" '" & Replace(mnomefabricante, "'", "''") & "'")
            If marquivoimagem.Trim <> "" Then SQL.Append(", '" & Replace(marquivoimagem, "'", "''") & "' ")
            SQL.Append(");")
        End If

        Dim dd As New clsDados
        dd.ExecutarComando(SQL.ToString)


    End Sub

    Public Function pesquisar(ByVal campo As String, ByVal parametro As String, ByVal valor As String, ByVal tipo As String) As DataSet

        Dim SQL As New System.Text.StringBuilder
        SQL.Append("select * from " & vNomeEsquema & "tbfabricante ")
        SQL.Append("where " & campo & " ")
        SQL.Append(parametro & " ")
        SQL.Append("@p0")
        Dim SSQL = SQL.ToString
        Dim ds As DataSet
        Dim dd As New clsDados
        ds = dd.RetornarDataSet(SQL.ToString, clsDados.ValorDoLiteral(valor))

        Return ds

    End Function

    ''' <summary>
    ''' Same search as pesquisar, but it returns only codfabricante and nomefabricante for each
    ''' matching row.
    ''' </summary>
    Public Function pesquisarGrid(ByVal campo As String, ByVal parametro As String, ByVal valor As String, ByVal tipo As String) As DataSet

        Dim SQL As New System.Text.StringBuilder
        SQL.Append("select codfabricante, nomefabricante from " & vNomeEsquema & "tbfabricante ")
        SQL.Append("where " & campo & " ")
        SQL.Append(parametro & " ")
        SQL.Append("@p0")
        Dim SSQL = SQL.ToString
        Dim ds As DataSet
        Dim dd As New clsDados
        ds = dd.RetornarDataSet(SQL.ToString, clsDados.ValorDoLiteral(valor))

        Return ds

    End Function


End Class

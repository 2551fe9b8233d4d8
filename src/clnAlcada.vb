Imports System.Text
Public Class clnAlcada

    Private mcodusuario As Integer
    Property codusuario() As Integer
        Get
            Return mcodusuario
        End Get
        Set(ByVal value As Integer)
            mcodusuario = value
        End Set
    End Property

    Private mnomeform As String
    Property nomeform() As String
        Get
            Return mnomeform
        End Get
        Set(ByVal value As String)
            mnomeform = value
        End Set
    End Property

    Private macessar As String
    Property acessar() As String
        Get
            Return macessar
        End Get
        Set(ByVal value As String)
            macessar = value
        End Set
    End Property

    Private mincluir As String
    Property incluir() As String
        Get
            Return mincluir
        End Get
        Set(ByVal value As String)
            mincluir = value
        End Set
    End Property

    Private malterar As String
    Property alterar() As String
        Get
            Return malterar
        End Get
        Set(ByVal value As String)
            malterar = value
        End Set
    End Property

    Private mexcluirreg As String
    Property excluirreg() As String
        Get
            Return mexcluirreg
        End Get
        Set(ByVal value As String)
            mexcluirreg = value
        End Set
    End Property

    Private mimprimir As String
    Property imprimir() As String
        Get
            Return mimprimir
        End Get
        Set(ByVal value As String)
            mimprimir = value
        End Set
    End Property

    Private moutro As String
    Property outro() As String
        Get
            Return moutro
        End Get
        Set(ByVal value As String)
            moutro = value
        End Set
    End Property

    Private mnumregistros As Integer
    Property numregistros() As Integer
        Get
            Return mnumregistros
        End Get
        Set(ByVal value As Integer)
            mnumregistros = value
        End Set
    End Property

    ''' <summary>
    ''' Requires codusuario and nomeform to be set first, because they form the filter. If a row
    ''' matches, the first row's columns are copied into the properties and overwrite those two
    ''' inputs with the stored values. The table column excluir lands in excluirreg.
    ''' </summary>
    Public Sub buscar()
        Dim sql As String
        ' codusuario is inserted as a bare number, while nomeform is wrapped in single quotes as
        ' text. For example, 3 and "frmCliente" give "where codusuario=3 and nomeform =
        ' 'frmCliente'".
        sql = "select * from cat.tbalcada where codusuario=" & mcodusuario & " and nomeform = '" & mnomeform & "'"

        Dim dt As DataSet
        Dim bd As New clsDados
        dt = bd.RetornarDataSet(sql)
        ' The count is stored before the branch, so callers can test numregistros for 0 (no row
        ' found). When the count is 0, the other properties keep whatever they held before the
        ' call.
        numregistros = dt.Tables(0).Rows.Count
        ' Only the first row is read; any further matching rows are ignored.
        If dt.Tables(0).Rows.Count > 0 Then
            codusuario = dt.Tables(0).Rows(0)("codusuario")
            nomeform = dt.Tables(0).Rows(0)("nomeform")
            acessar = dt.Tables(0).Rows(0)("acessar")
            incluir = dt.Tables(0).Rows(0)("incluir")
            alterar = dt.Tables(0).Rows(0)("alterar")
            excluirreg = dt.Tables(0).Rows(0)("excluir")
            imprimir = dt.Tables(0).Rows(0)("imprimir")
            outro = dt.Tables(0).Rows(0)("outro")
        End If
    End Sub

    Public Function buscarcodusuario() As Integer
        Dim sql As String
        Return 0
    End Function

    ''' <summary>
    ''' Rewrites every column of the row matched by the current codusuario and nomeform. The WHERE
    ''' clause uses the same two fields that the SET writes. So this method cannot move a row to a
    ''' new key: changing either property first makes it target the row with the new key instead.
    ''' </summary>
    Public Sub editar()
        Dim sql As New StringBuilder
        sql.Append("update cat.tbalcada ")
        sql.Append("set ")
        sql.Append("codusuario=")
        sql.Append(mcodusuario)
        sql.Append(", ")
        ' Every value after codusuario is written inside single quotes, so the string properties
        ' are stored as text literals.
        sql.Append("nomeform='")
        sql.Append(mnomeform)
        sql.Append("', ")
        sql.Append("acessar='")
        sql.Append(macessar)
        sql.Append("', ")
        sql.Append("incluir='")
        sql.Append(mincluir)
        sql.Append("', ")
        sql.Append("alterar='")
        sql.Append(malterar)
        sql.Append("', ")
        sql.Append("excluir='")
        sql.Append(mexcluirreg)
        sql.Append("', ")
        sql.Append("imprimir='")
        sql.Append(mimprimir)
        sql.Append("', ")
        sql.Append("outro='")
        sql.Append(moutro)
        sql.Append("'")
        sql.Append(" where codusuario=")
        sql.Append(mcodusuario & " and nomeform = '" & mnomeform & "';")

        Dim bd As New clsDados
        bd.ExecutarComando(sql.ToString)
    End Sub

    ''' <summary>
    ''' Only codusuario is in the filter, so this removes that user's rows for every form, not just
    ''' the one in nomeform.
    ''' </summary>
    Public Sub excluir()
        Dim sql As New StringBuilder
        sql.Append("delete from cat.tbalcada ")
        sql.Append("where codusuario=")
        sql.Append(mcodusuario)
        Dim bd As New clsDados
        bd.ExecutarComando(sql.ToString)
    End Sub

    ''' <summary>
    ''' Inserts one new row from all eight fields, with the value list in the same order as the
    ''' column list. It does not look for an existing row first; buscar with numregistros is the way
    ''' to check for one.
    ''' </summary>
    Public Sub gravar()
        Dim sql As New StringBuilder
        sql.Append("insert into cat.tbalcada ")
        sql.Append(" (")
        sql.Append("codusuario,")
        sql.Append("nomeform,")
        sql.Append("acessar,")
        sql.Append("incluir,")
        sql.Append("alterar,")
        sql.Append("excluir,")
        sql.Append("imprimir,")
        sql.Append("outro")
        sql.Append(") ")
        sql.Append(" values (")
        sql.Append(mcodusuario)
        sql.Append(", '" & mnomeform & "'")
        sql.Append(", '" & macessar & "'")
        sql.Append(", '" & mincluir & "'")
        sql.Append(", '" & malterar & "'")
        sql.Append(", '" & mexcluirreg & "'")
        sql.Append(", '" & mimprimir & "'")
        sql.Append(", '" & moutro & "'")
        sql.Append(");")
        Dim bd As New clsDados
        bd.ExecutarComando(sql.ToString)
    End Sub

    ''' <summary>
    ''' The three arguments are joined with spaces after WHERE. For example, campo "codusuario",
    ''' parametro "=" and valor "5" give "where codusuario = 5". Text values must arrive already
    ''' quoted, e.g. valor "'frmCliente'".
    ''' </summary>
    Public Function pesquisar(ByVal campo As String, ByVal parametro As String, ByVal valor As String, ByVal tipo As String) As DataSet
        Dim sql As New StringBuilder
        sql.Append("select * from cat.tbalcada ")
        sql.Append("where " & campo & " ")
        sql.Append(parametro & " ")
        sql.Append(valor)

        Dim tt As String
        tt = sql.ToString

        Dim dt As DataSet
        Dim bd As New clsDados
        dt = bd.RetornarDataSet(sql.ToString)
        Return dt
    End Function
    ''' <summary>
    ''' LEFT JOINs keep every tbalcada row even when its form or user is missing, leaving
    ''' descricaoform, descricaooutro or nome null. Campo should carry its table alias when the
    ''' column exists in more than one joined table, such as tbalcada.codusuario.
    ''' </summary>
    Public Function PesquisarGridAlcada(ByVal Campo As String,
                                      ByVal Parametro As String,
                                      ByVal Valor As String,
                                      ByVal tipo As String) As DataSet
        Dim Sql As New StringBuilder
        Sql.Append(" SELECT tbalcada.idalcada, tbalcada.codusuario, tbalcada.idformulario, tbformularios.descricaoform, ")
        Sql.Append("        tbalcada.acessar, tbalcada.incluir, tbalcada.alterar, tbalcada.excluir, tbalcada.imprimir, ")
        Sql.Append(" 	     tbalcada.outro, tbformularios.descricaooutro, tbusuario.nome ")
        Sql.Append(" FROM   cat.tbalcada tbalcada ")
        Sql.Append("        LEFT JOIN cat.tbformularios tbformularios ON tbalcada.idformulario=tbformularios.idformulario")
        Sql.Append("     	 LEFT JOIN cat.tbusuario tbusuario ON tbalcada.codusuario=tbusuario.codusuario ")
        Sql.Append(" WHERE " & Campo & " ")
        Sql.Append(Parametro & " ")
        Sql.Append(Valor)
        ' Rows come back sorted by form description.
        Sql.Append(" ORDER BY tbformularios.descricaoform ")
        Dim tt As String = Sql.ToString()
        Dim dt As DataSet
        Dim bd As New clsDados
        dt = bd.RetornarDataSet(tt)
        Return dt
    End Function
    ''' <summary>
    ''' Updates only the six permission columns of the row with idalcada = pIdalcada and leaves
    ''' codusuario and nomeform untouched. Unlike editar, values are appended without quotes, so
    ''' each property must hold a literal the database accepts as is, such as 1 or 0.
    ''' </summary>
    Public Sub EditarGrid(pIdalcada As String)
        Dim Sql As New StringBuilder
        Sql.Append("Update cat.tbalcada ")
        Sql.Append("Set ")
        Sql.Append("incluir=")
        Sql.Append(mincluir & "")
        Sql.Append(", ")
        Sql.Append("alterar=")
        Sql.Append(malterar & "")
        Sql.Append(", ")
        Sql.Append("excluir=")
        Sql.Append(mexcluirreg & "")
        Sql.Append(", ")
        Sql.Append("imprimir=")
        Sql.Append(mimprimir & "")
        Sql.Append(", ")
        Sql.Append("acessar=")
        Sql.Append(macessar & "")
        Sql.Append(", ")
        Sql.Append("outro=")
        Sql.Append(moutro & "")
        Sql.Append(" where idalcada=")
        Sql.Append(pIdalcada & ";")
        Dim bd As New clsDados
        bd.ExecutarComando(Sql.ToString)
    End Sub

End Class

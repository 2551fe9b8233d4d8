Imports System.Text
''' <summary>
''' Mirrors one row of cat.tbalcadasgrupo, which holds a user group's permission flags for one form.
''' The flags are held as integers and the row is keyed by idalcadagrupo. Each method builds SQL
''' from the fields and runs it through clsDados.
''' </summary>
Public Class clnAlcadasgrupo

#Region "Variaveis de classe"
    Private midalcadagrupo As Integer
    Private midgrupousuario As Integer
    Private midformulario As Integer
    Private macessar As Integer
    Private mincluir As Integer
    Private malterar As Integer
    Private mexcluir As Integer
    Private mimprimir As Integer
    Private moutro As Integer
    ''' <summary>
    ''' Row count stored by Buscar; 0 means nothing matched.
    ''' </summary>
    Private mNumRegistros As Double
#End Region

#Region "Propriedades ou procedimentos de acesso"
    Property idalcadagrupo() As Integer
        Get
            Return midalcadagrupo
        End Get
        Set(ByVal value As Integer)
            midalcadagrupo = value
        End Set
    End Property

    Property idgrupousuario() As Integer
        Get
            Return midgrupousuario
        End Get
        Set(ByVal value As Integer)
            midgrupousuario = value
        End Set
    End Property

    Property idformulario() As Integer
        Get
            Return midformulario
        End Get
        Set(ByVal value As Integer)
            midformulario = value
        End Set
    End Property

    Property acessar() As Integer
        Get
            Return macessar
        End Get
        Set(ByVal value As Integer)
            macessar = value
        End Set
    End Property

    Property incluir() As Integer
        Get
            Return mincluir
        End Get
        Set(ByVal value As Integer)
            mincluir = value
        End Set
    End Property

    Property alterar() As Integer
        Get
            Return malterar
        End Get
        Set(ByVal value As Integer)
            malterar = value
        End Set
    End Property

    Property excluir() As Integer
        Get
            Return mexcluir
        End Get
        Set(ByVal value As Integer)
            mexcluir = value
        End Set
    End Property
    Property imprimir() As Integer
        Get
            Return mimprimir
        End Get
        Set(ByVal value As Integer)
            mimprimir = value
        End Set
    End Property

    Property outro() As Integer
        Get
            Return moutro
        End Get
        Set(ByVal value As Integer)
            moutro = value
        End Set
    End Property

    Property NumRegistros() As Double
        Get
            Return mNumRegistros
        End Get
        Set(ByVal value As Double)
            mNumRegistros = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Reads the highest existing idalcadagrupo through the descending sort and limit 1. If the
    ''' table's top id is 7, the result is 7, not the next free value. When RetornarIdNumerico
    ''' yields 0, the result is raised to 1.
    ''' </summary>
    Public Function BuscarCod() As Integer
        Dim Lc_sql As String
        Lc_sql = "select idalcadagrupo from cat.tbalcadasgrupo order by idalcadagrupo desc limit 1"
        Dim bd As New clsDados
        BuscarCod = bd.RetornarIdNumerico(Lc_sql)
        If BuscarCod = 0 Then BuscarCod = 1
    End Function
    ''' <summary>
    ''' ValorAProcurar must not be Nothing, since its runtime type is read before the query is
    ''' built. The filter is Campo equal to that value within group pIdgrupo. pIdgrupo is appended
    ''' without quotes, so it must be numeric text.
    ''' </summary>
    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object, ByVal pIdgrupo As String)
        Dim sql As String
        Dim TipoValor As System.Type
        TipoValor = ValorAProcurar.GetType
        ' Strings and chars are quoted, with embedded single quotes doubled: O'Brien becomes
        ' 'O''Brien'. Any other type is appended through its default string conversion, e.g. 12
        ' gives "=12".
        If TipoValor.ToString = "System.String" Or TipoValor.ToString = "System.Char" Then
            sql = "Select * From cat.tbalcadasgrupo Where " & Campo & "='" & Replace(ValorAProcurar.ToString, "'", "''") & "' and idgrupousuario = " & pIdgrupo & ""
        Else
            sql = "Select * From cat.tbalcadasgrupo Where " & Campo & "=" & ValorAProcurar & " and idgrupousuario = " & pIdgrupo & ""
        End If

        Dim dt As DataSet
        Dim bd As New clsDados
        dt = bd.RetornarDataSet(sql)
        ' Set even when no row matched. In that case the branch is skipped and every property
        ' keeps its previous value.
        NumRegistros = dt.Tables(0).Rows.Count
        If NumRegistros > 0 Then
            ' Each column is copied only when it is not DBNull, so a null column leaves the
            ' matching property at its prior value instead of failing the assignment.
            If IsDBNull(dt.Tables(0).Rows(0)("idalcadagrupo")) = False Then idalcadagrupo = dt.Tables(0).Rows(0)("idalcadagrupo")
            If IsDBNull(dt.Tables(0).Rows(0)("idgrupousuario")) = False Then idgrupousuario = dt.Tables(0).Rows(0)("idgrupousuario")
            If IsDBNull(dt.Tables(0).Rows(0)("idformulario")) = False Then idformulario = dt.Tables(0).Rows(0)("idformulario")
            If IsDBNull(dt.Tables(0).Rows(0)("acessar")) = False Then acessar = dt.Tables(0).Rows(0)("acessar")
            If IsDBNull(dt.Tables(0).Rows(0)("incluir")) = False Then incluir = dt.Tables(0).Rows(0)("incluir")
            If IsDBNull(dt.Tables(0).Rows(0)("alterar")) = False Then alterar = dt.Tables(0).Rows(0)("alterar")
            If IsDBNull(dt.Tables(0).Rows(0)("excluir")) = False Then excluir = dt.Tables(0).Rows(0)("excluir")
            If IsDBNull(dt.Tables(0).Rows(0)("imprimir")) = False Then imprimir = dt.Tables(0).Rows(0)("imprimir")
            If IsDBNull(dt.Tables(0).Rows(0)("outro")) = False Then outro = dt.Tables(0).Rows(0)("outro")

        End If
    End Sub

    ''' <summary>
    ''' Writes every field except idalcadagrupo, so that field's current value plays no part in the
    ''' insert. BuscarCod can read the highest id afterwards.
    ''' </summary>
    Public Sub Gravar()
        Dim Sql As New StringBuilder
        Sql.Append("insert into cat.tbalcadasgrupo ")
        Sql.Append(" (")
        Sql.Append("idgrupousuario")
        Sql.Append(", ")
        Sql.Append("idformulario")
        Sql.Append(", ")
        Sql.Append("acessar")
        Sql.Append(", ")
        Sql.Append("incluir")
        Sql.Append(", ")
        Sql.Append("alterar")
        Sql.Append(", ")
        Sql.Append("excluir")
        Sql.Append(", ")
        Sql.Append("imprimir")
        Sql.Append(", ")
        Sql.Append("outro")
        Sql.Append(") ")
        Sql.Append(" VALUES (")
        Sql.Append(midgrupousuario & "")
        Sql.Append(", ")
        Sql.Append(midformulario & "")
        Sql.Append(", ")
        Sql.Append(macessar & "")
        Sql.Append(", ")
        Sql.Append(mincluir & "")
        Sql.Append(", ")
        Sql.Append(malterar & "")
        Sql.Append(", ")
        Sql.Append(mexcluir & "")
        Sql.Append(", ")
        Sql.Append(mimprimir & "")
        Sql.Append(", ")
        Sql.Append(moutro & "")
        Sql.Append(");")
        Dim bd As New clsDados
        bd.ExecutarComando(Sql.ToString)
    End Sub

    ''' <summary>
    ''' Overwrites all columns, including idgrupousuario and idformulario, of the row whose id is in
    ''' idalcadagrupo. That field must therefore be loaded first, by Buscar or by setting it
    ''' directly.
    ''' </summary>
    Public Sub Editar()
        Dim Sql As New StringBuilder
        Sql.Append("Update cat.tbalcadasgrupo ")
        Sql.Append("set ")
        Sql.Append("idgrupousuario=")
        Sql.Append(midgrupousuario & "")
        Sql.Append(", ")
        Sql.Append("idformulario=")
        Sql.Append(midformulario & "")
        Sql.Append(", ")
        Sql.Append("acessar=")
        Sql.Append(macessar & "")
        Sql.Append(", ")
        Sql.Append("incluir=")
        Sql.Append(mincluir & "")
        Sql.Append(", ")
        Sql.Append("alterar=")
        Sql.Append(malterar & "")
        Sql.Append(", ")
        Sql.Append("excluir=")
        Sql.Append(mexcluir & "")
        Sql.Append(", ")
        Sql.Append("imprimir=")
        Sql.Append(mimprimir & "")
        Sql.Append(", ")
        Sql.Append("outro=")
        Sql.Append(moutro & "")
        Sql.Append(" where idalcadagrupo=")
        Sql.Append(midalcadagrupo & ";")
        Dim bd As New clsDados
        bd.ExecutarComando(Sql.ToString)
    End Sub
    ''' <summary>
    ''' Overload that takes the row id as a string and changes only the six permission flags,
    ''' leaving the group and form ids as they are. pAlcadaGrupo is appended without quotes.
    ''' </summary>
    Public Sub Editar(pAlcadaGrupo As String)
        Dim Sql As New StringBuilder
        Sql.Append("Update cat.tbalcadasgrupo ")
        Sql.Append("set ")
        Sql.Append("acessar=")
        Sql.Append(macessar & "")
        Sql.Append(", ")
        Sql.Append("incluir=")
        Sql.Append(mincluir & "")
        Sql.Append(", ")
        Sql.Append("alterar=")
        Sql.Append(malterar & "")
        Sql.Append(", ")
        Sql.Append("excluir=")
        Sql.Append(mexcluir & "")
        Sql.Append(", ")
        Sql.Append("imprimir=")
        Sql.Append(mimprimir & "")
        Sql.Append(", ")
        Sql.Append("outro=")
        Sql.Append(moutro & "")
        Sql.Append(" where idalcadagrupo = ")
        Sql.Append(pAlcadaGrupo & ";")
        Dim bd As New clsDados
        bd.ExecutarComando(Sql.ToString)
    End Sub

    ''' <summary>
    ''' Deletes the single row whose id is in idalcadagrupo. Left at its default of 0, the field
    ''' targets id 0.
    ''' </summary>
    Public Sub ExcluirReg()
        Dim Sql As New StringBuilder
        Sql.Append("Delete From cat.tbalcadasgrupo ")
        Sql.Append(" where idalcadagrupo=")
        Sql.Append(midalcadagrupo & ";")
        Dim bd As New clsDados
        bd.ExecutarComando(Sql.ToString)
    End Sub
    ''' <summary>
    ''' Same WHERE construction as the grid query below: Campo, Parametro and Valor are joined with
    ''' spaces, and text values must arrive already quoted.
    ''' </summary>
    Public Function Pesquisar(ByVal Campo As String,
                              ByVal Parametro As String,
                              ByVal Valor As String,
                              ByVal tipo As String) As DataSet
        Dim Sql As New StringBuilder
        Sql.Append("Select * From cat.tbalcadasgrupo ")
        Sql.Append("where " & Campo & " ")
        Sql.Append(Parametro & " ")
        Sql.Append(Valor)
        Dim tt As String
        tt = Sql.ToString()
        Dim dt As DataSet
        Dim bd As New clsDados
        dt = bd.RetornarDataSet(Sql.ToString)
        Return dt
    End Function
    ''' <summary>
    ''' INNER JOINs drop any permission row whose form or group has no match, unlike the LEFT JOINs
    ''' in PesquisarGridAlcada. Campo needs its alias for columns present in two joined tables, such
    ''' as tbalcadasgrupo.idformulario or tbalcadasgrupo.idgrupousuario.
    ''' </summary>
    Public Function PesquisarGridAlcadaGrupo(ByVal Campo As String,
                                      ByVal Parametro As String,
                                      ByVal Valor As String,
                                      ByVal tipo As String) As DataSet
        Dim Sql As New StringBuilder
        Sql.Append(" SELECT tbalcadasgrupo.idalcadagrupo, tbalcadasgrupo.idgrupousuario, tbalcadasgrupo.idformulario, tbformularios.descricaoform, ")
        Sql.Append("        tbalcadasgrupo.acessar, tbalcadasgrupo.incluir, tbalcadasgrupo.alterar, tbalcadasgrupo.excluir, tbalcadasgrupo.imprimir, ")
        Sql.Append(" 	     tbalcadasgrupo.outro, tbformularios.descricaooutro, tbgrupousuarios.descricao ")
        Sql.Append(" FROM   cat.tbalcadasgrupo tbalcadasgrupo ")
        Sql.Append("        INNER JOIN cat.tbformularios tbformularios ON tbalcadasgrupo.idformulario=tbformularios.idformulario")
        Sql.Append("     	 INNER JOIN cat.tbgrupousuarios tbgrupousuarios ON tbalcadasgrupo.idgrupousuario=tbgrupousuarios.idgrupousuario ")
        Sql.Append(" WHERE " & Campo & " ")
        Sql.Append(Parametro & " ")
        Sql.Append(Valor)
        ' Results are ordered by form description for display in the grid.
        Sql.Append(" ORDER BY tbformularios.descricaoform ")
        Dim tt As String = Sql.ToString()
        Dim dt As DataSet
        Dim bd As New clsDados
        dt = bd.RetornarDataSet(Sql.ToString)
        Return dt
    End Function
End Class

''' <summary>
''' Maps one row of cat.tbtribpis onto its properties and moves it to and from the database through
''' clsDados, building each SQL statement as text. Buscar fills the properties from the first row
''' matching a chosen column. Gravar inserts the current values as a new row. Editar and Excluir act
''' on the row whose idtribpis equals the idtribpis property, so that property must be set first,
''' directly or by a successful Buscar. Pesquisar returns a DataSet for a caller-chosen column and
''' operator.
''' </summary>
Public Class clnTribpis

    Public Property idtribpis As Integer
    Public Property cst As String
    Public Property descricao As String
    Public Property vbcpis As Boolean
    Public Property ppis As Boolean
    Public Property vpis As Boolean
    Public Property qbcprod As Boolean
    Public Property valiqprod As Boolean
    Public Property idfmlvbcpis As Integer
    Public Property idfmlvpis As Integer
    Public Property ativo As Boolean
    Public Property simplesnacional As Boolean
    Public Property tipo As Integer
    ''' <summary>
    ''' Row count from the last Buscar; 0 means nothing matched and the other properties kept their
    ''' previous values.
    ''' </summary>
    Public Property NumRegistros As Double

    ''' <summary>
    ''' Queries for the single highest idtribpis and returns what RetornarIdNumerico yields for it,
    ''' substituting 1 when that is 0. With ids 3 and 7 stored it returns 7, the current maximum
    ''' rather than the next value.
    ''' </summary>
    Function BuscarCod() As Integer
        Dim sql As String
        Dim bd As New clsDados
        Dim idp As Integer
        sql = "Select idtribpis From cat.tbtribpis order by idtribpis desc limit 1"
        idp = bd.RetornarIdNumerico(sql)
        If idp = 0 Then idp = 1
        Return idp
    End Function

    Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim sql As String
        Dim ds As DataSet
        Dim tp As Type
        ' GetType needs a non-Nothing argument; passing Nothing raises NullReferenceException
        ' here.
        tp = ValorAProcurar.GetType
        ' Text values are quoted with embedded apostrophes doubled, so Buscar("cst", "01") gives
        ' Where cst='01'; any other type is appended as its string form, so Buscar("idtribpis", 5)
        ' gives Where idtribpis=5. Campo is inserted as written and must be a column name.
        If tp.ToString = "System.String" Or tp.ToString = "System.Char" Then
            sql = "Select * From cat.tbtribpis Where " & Campo & "='" & Replace(CStr(ValorAProcurar), "'", "''") & "'"
        Else
            sql = "Select * From cat.tbtribpis Where " & Campo & "=" & ValorAProcurar & ""
        End If
        Dim bd As New clsDados
        ds = bd.RetornarDataSet(sql)
        NumRegistros = ds.Tables(0).Rows.Count
        ' Only the first row is copied even when several match, and a column holding DBNull leaves
        ' its property unchanged.
        If NumRegistros > 0 Then
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("idtribpis")) Then Me.idtribpis = ds.Tables(0).Rows(0).Item("idtribpis")
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("cst")) Then Me.cst = ds.Tables(0).Rows(0).Item("cst")
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("descricao")) Then Me.descricao = ds.Tables(0).Rows(0).Item("descricao")
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("vbcpis")) Then Me.vbcpis = ds.Tables(0).Rows(0).Item("vbcpis")
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("ppis")) Then Me.ppis = ds.Tables(0).Rows(0).Item("ppis")
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("vpis")) Then Me.vpis = ds.Tables(0).Rows(0).Item("vpis")
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("qbcprod")) Then Me.qbcprod = ds.Tables(0).Rows(0).Item("qbcprod")
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("valiqprod")) Then Me.valiqprod = ds.Tables(0).Rows(0).Item("valiqprod")
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("idfmlvbcpis")) Then Me.idfmlvbcpis = ds.Tables(0).Rows(0).Item("idfmlvbcpis")
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("idfmlvpis")) Then Me.idfmlvpis = ds.Tables(0).Rows(0).Item("idfmlvpis")
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("ativo")) Then Me.ativo = ds.Tables(0).Rows(0).Item("ativo")
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("simplesnacional")) Then Me.simplesnacional = ds.Tables(0).Rows(0).Item("simplesnacional")
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("tipo")) Then Me.tipo = ds.Tables(0).Rows(0).Item("tipo")
        End If
    End Sub

    ''' <summary>
    ''' Inserts every property except idtribpis and NumRegistros; values are matched to columns by
    ''' position, so both lists must stay in the same order.
    ''' </summary>
    Sub Gravar()
        Dim sql As New Text.StringBuilder
        sql.Append("insert into cat.tbtribpis ")
        sql.Append(" (")
        sql.Append("cst")
        sql.Append(", ")
        sql.Append("descricao")
        sql.Append(", ")
        sql.Append("vbcpis")
        sql.Append(", ")
        sql.Append("ppis")
        sql.Append(", ")
        sql.Append("vpis")
        sql.Append(", ")
        sql.Append("qbcprod")
        sql.Append(", ")
        sql.Append("valiqprod")
        sql.Append(", ")
        sql.Append("idfmlvbcpis")
        sql.Append(", ")
        sql.Append("idfmlvpis")
        sql.Append(", ")
        sql.Append("ativo")
        sql.Append(", ")
        sql.Append("simplesnacional")
        sql.Append(", ")
        sql.Append("tipo")
        sql.Append(") ")
        sql.Append(" VALUES (")
        ' Apostrophes are removed from cst and descricao here rather than doubled as in Buscar, so
        ' stored text loses them.
        sql.Append("'" & Replace(cst, "'", "") & "'")
        sql.Append(", ")
        sql.Append("'" & Replace(descricao, "'", "") & "'")
        sql.Append(", ")
        ' Each Boolean passes through formatoBoleano and is then wrapped in quotes; the two
        ' formula ids and tipo are written unquoted as numbers.
        sql.Append("'" & formatoBoleano(vbcpis) & "'")
        sql.Append(", ")
        sql.Append("'" & formatoBoleano(ppis) & "'")
        sql.Append(", ")
        sql.Append("'" & formatoBoleano(vpis) & "'")
        sql.Append(", ")
        sql.Append("'" & formatoBoleano(qbcprod) & "'")
        sql.Append(", ")
        sql.Append("'" & formatoBoleano(valiqprod) & "'")
        sql.Append(", ")
        sql.Append("" & idfmlvbcpis & "")
        sql.Append(", ")
        sql.Append("" & idfmlvpis & "")
        sql.Append(", ")
        sql.Append("'" & formatoBoleano(ativo) & "'")
        sql.Append(", ")
        sql.Append("'" & formatoBoleano(simplesnacional) & "'")
        sql.Append(", ")
        sql.Append("" & tipo & "")
        sql.Append(");")
        Dim bd As New clsDados
        bd.ExecutarComando(sql.ToString)
    End Sub

    ''' <summary>
    ''' Overwrites every column except the key on the row whose idtribpis matches the property; if
    ''' no row has that id, no row is changed.
    ''' </summary>
    Sub Editar()
        Dim sql As New Text.StringBuilder
        sql.Append("Update cat.tbtribpis ")
        sql.Append("set ")
        sql.Append("cst=")
        sql.Append("'" & Replace(cst, "'", "") & "'")
        sql.Append(", ")
        sql.Append("descricao=")
        sql.Append("'" & Replace(descricao, "'", "") & "'")
        sql.Append(", ")
        sql.Append("vbcpis=")
        sql.Append("'" & formatoBoleano(vbcpis) & "'")
        sql.Append(", ")
        sql.Append("ppis=")
        sql.Append("'" & formatoBoleano(ppis) & "'")
        sql.Append(", ")
        sql.Append("vpis=")
        sql.Append("'" & formatoBoleano(vpis) & "'")
        sql.Append(", ")
        sql.Append("qbcprod=")
        sql.Append("'" & formatoBoleano(qbcprod) & "'")
        sql.Append(", ")
        sql.Append("valiqprod=")
        sql.Append("'" & formatoBoleano(valiqprod) & "'")
        sql.Append(", ")
        sql.Append("idfmlvbcpis=")
        sql.Append("" & idfmlvbcpis & "")
        sql.Append(", ")
        sql.Append("idfmlvpis=")
        sql.Append("" & idfmlvpis & "")
        sql.Append(", ")
        sql.Append("ativo=")
        sql.Append("'" & formatoBoleano(ativo) & "'")
        sql.Append(", ")
        sql.Append("simplesnacional=")
        sql.Append("'" & formatoBoleano(simplesnacional) & "'")
        sql.Append(", ")
        sql.Append("tipo=")
        sql.Append("" & tipo & "")
        sql.Append(" where idtribpis=")
        sql.Append("" & idtribpis & ";")
        Dim bd As New clsDados
        bd.ExecutarComando(sql.ToString)
    End Sub

    ''' <summary>
    ''' Deletes by the current idtribpis only, so it must hold the intended row's id before the
    ''' call.
    ''' </summary>
    Sub Excluir()
        Dim sql As New Text.StringBuilder
        sql.Append("Delete From cat.tbtribpis ")
        sql.Append(" where idtribpis=")
        sql.Append("" & idtribpis & ";")
        Dim bd As New clsDados
        bd.ExecutarComando(sql.ToString)
    End Sub

    Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim ds As DataSet
        Dim sql As New Text.StringBuilder
        sql.Append("Select * From cat.tbtribpis ")
        sql.Append("where " & Campo & " ")
        sql.Append(Parametro & " ")
        sql.Append("@p0")
        Dim res As String
        res = sql.ToString
        Dim bd As New clsDados
        ds = bd.RetornarDataSet(sql.ToString, clsDados.ValorDoLiteral(Valor))
        Return ds
    End Function

End Class

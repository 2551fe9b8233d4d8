Imports System.Text
Imports MileRo.modMileRo

Public Class clnLog
    ''' <summary>
    ''' Row key. Editar and Excluir use it in their WHERE clause, and Gravar leaves it out of the
    ''' insert. It is filled by the idlog setter or by BuscarLogOutro.
    ''' </summary>
    Dim midlog As Integer
    ''' <summary>
    ''' Exposed as the usuario property. Gravar and Editar write it as given, while most other text
    ''' fields have their apostrophes deleted first.
    ''' </summary>
    Dim mcodusuario As String
    Dim mnomeusuario As String
    Dim mdata As Date
    Dim mhorario As String
    Dim mformulario As String
    Dim mnomeform As String
    ''' <summary>
    ''' Numeric action code. The Buscar queries label 1 to 6 and 9, and any other value comes back
    ''' as an empty label.
    ''' </summary>
    Dim macao As Integer
    Dim mdescoutraacao As String
    Dim midregistro As Integer
    Dim mestacao As String
    ''' <summary>
    ''' Row count of the last query that sets it. It is a Double only because of how it is declared;
    ''' it always holds a whole count.
    ''' </summary>
    Dim mNumRegistros As Double

    Public Property idlog() As Integer
        Get
            Return midlog
        End Get
        Set(ByVal value As Integer)
            midlog = value
        End Set
    End Property
    Public Property usuario() As String
        Get
            Return mcodusuario
        End Get
        Set(ByVal value As String)
            mcodusuario = value
        End Set
    End Property
    Public Property estacao() As String
        Get
            Return mestacao
        End Get
        Set(ByVal value As String)
            mestacao = value
        End Set
    End Property
    Public Property nomeform() As String
        Get
            Return mnomeform
        End Get
        Set(ByVal value As String)
            mnomeform = value
        End Set
    End Property
    Public Property nomeusuario() As String
        Get
            Return mnomeusuario
        End Get
        Set(ByVal value As String)
            mnomeusuario = value
        End Set
    End Property
    Public Property data() As Date
        Get
            Return mdata
        End Get
        Set(ByVal value As Date)
            mdata = value
        End Set
    End Property
    Public Property horario() As String
        Get
            Return mhorario
        End Get
        Set(ByVal value As String)
            mhorario = value
        End Set
    End Property
    Public Property formulario() As String
        Get
            Return mformulario
        End Get
        Set(ByVal value As String)
            mformulario = value
        End Set
    End Property
    Public Property acao() As Integer
        Get
            Return macao
        End Get
        Set(ByVal value As Integer)
            macao = value
        End Set
    End Property
    Public Property descoutraacao() As String
        Get
            Return mdescoutraacao
        End Get
        Set(ByVal value As String)
            mdescoutraacao = value
        End Set
    End Property
    Public Property idregistro() As Integer
        Get
            Return midregistro
        End Get
        Set(ByVal value As Integer)
            midregistro = value
        End Set
    End Property
    Public Property NumRegistros() As Double
        Get
            Return mNumRegistros
        End Get
        Set(value As Double)
            mNumRegistros = value
        End Set
    End Property
    ''' <summary>
    ''' Asks for the highest existing idlog, using descending order with limit 1, and returns it
    ''' as-is rather than the next free value. For example, if the top row is 57 the method returns
    ''' 57. A 0 result from RetornarIdNumerico, as from an empty table, is turned into 1.
    ''' </summary>
    Function BuscarCod() As Integer
        Dim pSQL As String, pID As Integer
        Dim dr As DataSet
        pSQL = "Select idlog From cat.tblog order by idlog desc limit 1"

        Dim cDados As New clsDados
        pID = cDados.RetornarIdNumerico(pSQL)
        If pID = 0 Then
            pID = 1
        End If
        BuscarCod = pID
    End Function
    ''' <summary>
    ''' Looks for a log row matching user, date, time, form and action, the same columns Gravar
    ''' writes. It returns that row's idlog, or 0 when nothing matches. With no ORDER BY, when
    ''' several rows match, the database's row order decides which one is returned.
    ''' </summary>
    Function UltimoCod(pUsuario As String, pData As Date, pHorario As String, pFormulario As String, pAcao As Integer) As Integer
        Dim pSQL As String
        Dim dr As DataSet
        ' Only the first 11 characters of the user are compared. For example, "ABCDEFGHIJKLM" is
        ' searched as 'ABCDEFGHIJK', so longer codes never match a stored full-length value.
        pSQL = "Select * From cat.tblog Where usuario ='" & Mid(pUsuario, 1, 11) & "' and data = " & FormatoDataSql(pData) & " and horario = '" & pHorario & "' and formulario = '" & pFormulario & "' and acao = " & pAcao & ""
        Dim cDados As New clsDados
        dr = cDados.RetornarDataSet(pSQL)
        Me.NumRegistros = dr.Tables(0).Rows.Count
        UltimoCod = 0
        If NumRegistros > 0 Then
            UltimoCod = dr.Tables(0).Rows(0)("idlog")
        End If
    End Function
    ''' <summary>
    ''' Returns the log rows of one form where the column named by Campo equals ValorAProcurar,
    ''' newest idlog first. Campo is inserted verbatim as a column name. The display query labels
    ''' acao and keeps 80 characters of descoutraacao.
    ''' </summary>
    Function Buscar(pFormulario As String, Campo As String, ValorAProcurar As Object) As DataSet
        Dim tipo As Type
        Dim pSQL As String
        Dim dr As DataSet
        ' ValorAProcurar must not be Nothing, because GetType is called on it.
        tipo = ValorAProcurar.GetType
        ' The type is chosen by its name text. A String or Char is quoted with each apostrophe
        ' doubled, so d'agua becomes 'd''agua'. Any other value, such as Integer 42, is appended
        ' unquoted as its string form, giving Campo=42.
        If tipo.ToString = "System.String" Or tipo.ToString = "System.Char" Then
            pSQL = "Select idlog, nomeform as formulario, idregistro as codigo, usuario, data, horario, case " &
                   "when acao=1 then 'Acessou a Tela' when acao = 2 then 'Incluiu Registro' " &
                   "when acao = 3 then 'Alterou Registro' when acao = 4 then 'Excluiu registro' " &
                   "when acao = 5 then 'Imprimiu' when acao = 6 then 'Outro' " &
                   "when acao = 9 then 'Erro interno do sistema' else '' end as acao, estacao, mid(descoutraacao,1,80) as 'Outra acao' " &
                   "From cat.tblog Where " & Campo & "='" & Replace(CStr(ValorAProcurar), "'", "''") & "' and formulario = '" & pFormulario & "' order by idlog desc"
        Else
            pSQL = "Select idlog, nomeform as formulario, idregistro as codigo, usuario, data, horario, case " &
                   "when acao=1 then 'Acessou a Tela' when acao = 2 then 'Incluiu Registro' " &
                   "when acao = 3 then 'Alterou Registro' when acao = 4 then 'Excluiu registro' " &
                   "when acao = 5 then 'Imprimiu' when acao = 6 then 'Outro' " &
                   "when acao = 9 then 'Erro interno do sistema' else '' end as acao, estacao, mid(descoutraacao,1,80) as 'Outra acao' " &
                   "From cat.tblog Where " & Campo & "=" & ValorAProcurar & " and formulario = '" & pFormulario & "' order by idlog desc"
        End If
        Dim cDados As New clsDados
        dr = cDados.RetornarDataSet(pSQL)
        Me.NumRegistros = dr.Tables(0).Rows.Count
        Buscar = dr
    End Function
    ''' <summary>
    ''' Same result shape as Buscar, but ordered by data rather than idlog. It can also filter by
    ''' action and user. A pAcao of 0 or less means all actions, and an empty pUsuario means all
    ''' users.
    ''' </summary>
    Function BuscarAcao(pAcao As Integer, pFormulario As String, Campo As String, ValorAProcurar As Object, Optional pUsuario As String = "") As DataSet
        Dim tipo As Type
        Dim pSQL As String
        Dim dr As DataSet
        ' Builds the optional user clause once so that all four query variants can append it. An
        ' empty pUsuario gives an empty string, which adds no condition.
        Dim pUser As String = IIf(pUsuario <> "", " and usuario = '" & pUsuario & "'", "")
        tipo = ValorAProcurar.GetType
        ' String and Char values are placed between quotes exactly as given. Other types go in
        ' unquoted, as in Buscar.
        If tipo.ToString = "System.String" Or tipo.ToString = "System.Char" Then
            ' Only a positive code adds the acao condition. For example, pAcao = 3 restricts the
            ' rows to 'Alterou Registro' entries.
            If pAcao > 0 Then
                pSQL = "Select idlog, nomeform as formulario, idregistro as codigo, usuario, data, horario, case " &
                    "when acao=1 then 'Acessou a Tela' when acao = 2 then 'Incluiu Registro' " &
                    "when acao = 3 then 'Alterou Registro' when acao = 4 then 'Excluiu registro' " &
                    "when acao = 5 then 'Imprimiu' when acao = 6 then 'Outro' " &
                    "when acao = 9 then 'Erro interno do sistema' else '' end as acao, estacao, mid(descoutraacao,1,80) as 'Outra acao' " &
                    "From cat.tblog Where " & Campo & "='" & ValorAProcurar & "' and formulario = '" & pFormulario & "' and acao = " & pAcao & " " & pUser & " order by data desc"
            Else
                pSQL = "Select idlog, nomeform as formulario, idregistro as codigo, usuario, data, horario, case " &
                    "when acao=1 then 'Acessou a Tela' when acao = 2 then 'Incluiu Registro' " &
                    "when acao = 3 then 'Alterou Registro' when acao = 4 then 'Excluiu registro' " &
                    "when acao = 5 then 'Imprimiu' when acao = 6 then 'Outro' " &
                    "when acao = 9 then 'Erro interno do sistema' else '' end as acao, estacao, mid(descoutraacao,1,80) as 'Outra acao' " &
                    "From cat.tblog Where " & Campo & "='" & ValorAProcurar & "' and formulario = '" & pFormulario & "' " & pUser & " order by data desc"
            End If
        Else
            If pAcao > 0 Then
                pSQL = "Select idlog, nomeform as formulario, idregistro as codigo, usuario, data, horario, case " &
                "when acao=1 then 'Acessou a Tela' when acao = 2 then 'Incluiu Registro' " &
                "when acao = 3 then 'Alterou Registro' when acao = 4 then 'Excluiu registro' " &
                "when acao = 5 then 'Imprimiu' when acao = 6 then 'Outro' " &
                "when acao = 9 then 'Erro interno do sistema' else '' end as acao, estacao, mid(descoutraacao,1,80) as 'Outra acao' " &
                    "From cat.tblog Where " & Campo & "=" & ValorAProcurar & " and formulario = '" & pFormulario & "' and acao = " & pAcao & " " & pUser & " order by data desc"
            Else
                pSQL = "Select idlog, nomeform as formulario, idregistro as codigo, usuario, data, horario, case " &
                "when acao=1 then 'Acessou a Tela' when acao = 2 then 'Incluiu Registro' " &
                "when acao = 3 then 'Alterou Registro' when acao = 4 then 'Excluiu registro' " &
                "when acao = 5 then 'Imprimiu' when acao = 6 then 'Outro' " &
                "when acao = 9 then 'Erro interno do sistema' else '' end as acao, estacao, mid(descoutraacao,1,80) as 'Outra acao' " &
                    "From cat.tblog Where " & Campo & "=" & ValorAProcurar & " and formulario = '" & pFormulario & "'  " & pUser & " order by data desc"
            End If
        End If
        Dim cDados As New clsDados
        dr = cDados.RetornarDataSet(pSQL)
        Me.NumRegistros = dr.Tables(0).Rows.Count
        BuscarAcao = dr
    End Function
    ''' <summary>
    ''' Finds log rows by record id, date and exact descoutraacao text. It copies the first row into
    ''' this object's fields and sets NumRegistros. With no match, every field keeps its previous
    ''' value.
    ''' </summary>
    Sub BuscarLogOutro(pTexto As String, pIdRegistro As String, pData As String)
        Dim pSQL As String
        Dim dr As DataSet
        ' Apostrophes are removed from pTexto the same way Gravar removes them from descoutraacao
        ' before storing. So a text logged as d'agua is stored as dagua and is found again by
        ' searching for d'agua.
        pSQL = "Select * From cat.tblog Where idregistro = " & pIdRegistro & " and data =" & FormatoDataSql(pData) & " and descoutraacao = '" & Replace(pTexto, "'", "") & "' order by data desc"
        Dim cDados As New clsDados
        dr = cDados.RetornarDataSet(pSQL)
        Me.NumRegistros = dr.Tables(0).Rows.Count
        If Me.NumRegistros > 0 Then
            ' Each column is copied only when it is not DBNull. A null column therefore leaves the
            ' value from earlier use of this object, not a default.
            If Not IsDBNull(dr.Tables(0).Rows(0)("idlog")) Then idlog = dr.Tables(0).Rows(0)("idlog")
            If Not IsDBNull(dr.Tables(0).Rows(0)("usuario")) Then usuario = dr.Tables(0).Rows(0)("usuario")
            If Not IsDBNull(dr.Tables(0).Rows(0)("estacao")) Then estacao = dr.Tables(0).Rows(0)("estacao")
            If Not IsDBNull(dr.Tables(0).Rows(0)("nomeusuario")) Then nomeusuario = dr.Tables(0).Rows(0)("nomeusuario")
            If Not IsDBNull(dr.Tables(0).Rows(0)("data")) Then data = dr.Tables(0).Rows(0)("data")
            If Not IsDBNull(dr.Tables(0).Rows(0)("horario")) Then horario = dr.Tables(0).Rows(0)("horario")
            If Not IsDBNull(dr.Tables(0).Rows(0)("formulario")) Then formulario = dr.Tables(0).Rows(0)("formulario")
            If Not IsDBNull(dr.Tables(0).Rows(0)("nomeform")) Then nomeform = dr.Tables(0).Rows(0)("nomeform")
            If Not IsDBNull(dr.Tables(0).Rows(0)("acao")) Then acao = dr.Tables(0).Rows(0)("acao")
            If Not IsDBNull(dr.Tables(0).Rows(0)("descoutraacao")) Then descoutraacao = dr.Tables(0).Rows(0)("descoutraacao")
            If Not IsDBNull(dr.Tables(0).Rows(0)("idregistro")) Then idregistro = dr.Tables(0).Rows(0)("idregistro")
        End If
    End Sub
    ''' <summary>
    ''' Inserts the current field values as a new log row. idlog is not in the column list, so
    ''' whatever midlog holds is not written.
    ''' </summary>
    Public Sub Gravar()
        Dim strSQL As New StringBuilder
        strSQL.Append("insert into cat.tblog ")
        strSQL.Append(" (")
        strSQL.Append("usuario")
        strSQL.Append(", ")
        strSQL.Append("nomeusuario")
        strSQL.Append(", ")
        strSQL.Append("estacao")
        strSQL.Append(", ")
        strSQL.Append("data")
        strSQL.Append(", ")
        strSQL.Append("horario")
        strSQL.Append(", ")
        strSQL.Append("formulario")
        strSQL.Append(", ")
        strSQL.Append("nomeform")
        strSQL.Append(", ")
        strSQL.Append("acao")
        strSQL.Append(", ")
        strSQL.Append("descoutraacao")
        strSQL.Append(", ")
        strSQL.Append("idregistro")
        strSQL.Append(") ")
        strSQL.Append(" VALUES (")
        strSQL.Append("'" & mcodusuario & "'")
        strSQL.Append(", ")
        ' Apostrophes are deleted rather than escaped, so a name such as d'Avila is stored as
        ' dAvila. The same applies to the other stripped fields below.
        strSQL.Append("'" & Replace(mnomeusuario, "'", "") & "'")
        strSQL.Append(", ")
        strSQL.Append("'" & Replace(mestacao, "'", "") & "'")
        strSQL.Append(", ")
        strSQL.Append("" & FormatoDataSql(mdata) & "")
        strSQL.Append(", ")
        strSQL.Append("'" & Replace(mhorario, "'", "") & "'")
        strSQL.Append(", ")
        strSQL.Append("'" & Replace(mformulario, "'", "") & "'")
        strSQL.Append(", ")
        strSQL.Append("'" & Replace(mnomeform, "'", "") & "'")
        strSQL.Append(", ")
        strSQL.Append("" & macao & "")
        strSQL.Append(", ")
        strSQL.Append("'" & Replace(mdescoutraacao, "'", "") & "'")
        strSQL.Append(", ")
        strSQL.Append("" & midregistro & "")
        strSQL.Append(");")

        Dim cDados As New clsDados
        cDados.ExecutarComando(strSQL.ToString)
    End Sub
    ''' <summary>
    ''' Overwrites every column of the row whose idlog equals midlog. If midlog was never set it is
    ''' 0, and the WHERE clause targets idlog=0.
    ''' </summary>
    Public Sub Editar()
        Dim strSQL As New StringBuilder
        strSQL.Append("Update cat.tblog ")
        strSQL.Append("set ")
        strSQL.Append("usuario=")
        strSQL.Append("'" & mcodusuario & "'")
        strSQL.Append(", ")
        strSQL.Append("estacao=")
        ' Here estacao is written without removing apostrophes, although Gravar removes them for
        ' the same field.
        strSQL.Append("'" & mestacao & "'")
        strSQL.Append(", ")
        strSQL.Append("nomeusuario=")
        strSQL.Append("'" & Replace(mnomeusuario, "'", "") & "'")
        strSQL.Append(", ")
        strSQL.Append("data=")
        strSQL.Append(FormatoDataSql(mdata))
        strSQL.Append(", ")
        strSQL.Append("horario=")
        strSQL.Append("'" & Replace(mhorario, "'", "") & "'")
        strSQL.Append(", ")
        strSQL.Append("formulario=")
        strSQL.Append("'" & Replace(mformulario, "'", "") & "'")
        strSQL.Append(", ")
        strSQL.Append("nomeform=")
        strSQL.Append("'" & Replace(mnomeform, "'", "") & "'")
        strSQL.Append(", ")
        strSQL.Append("acao=")
        strSQL.Append("" & macao & "")
        strSQL.Append(", ")
        strSQL.Append("descoutraacao=")
        strSQL.Append("'" & Replace(mdescoutraacao, "'", "") & "'")
        strSQL.Append(", ")
        strSQL.Append("idregistro=")
        strSQL.Append("" & midregistro & "")
        strSQL.Append(" where idlog=")
        strSQL.Append("" & midlog & ";")

        Dim cDados As New clsDados
        cDados.ExecutarComando(strSQL.ToString)
    End Sub
    ''' <summary>
    ''' Removes the single row whose key is midlog, so idlog must be set, or loaded by
    ''' BuscarLogOutro, beforehand.
    ''' </summary>
    Public Sub Excluir()
        Dim strSQL As New StringBuilder
        strSQL.Append("Delete From cat.tblog ")
        strSQL.Append(" where idlog=")
        strSQL.Append("" & midlog & ";")

        Dim cDados As New clsDados
        cDados.ExecutarComando(strSQL.ToString)
    End Sub
    ''' <summary>
    ''' Deletes every row with a positive idlog. Rows whose idlog is 0 or negative are kept.
    ''' </summary>
    Public Sub ExcluirTudo()
        Dim strSQL As New StringBuilder
        strSQL.Append("Delete From cat.tblog ")
        strSQL.Append(" where idlog > 0;")

        Dim cDados As New clsDados
        cDados.ExecutarComando(strSQL.ToString)
    End Sub
    ''' <summary>
    ''' Free-form filter that joins column, operator and value text with spaces. For example, Campo
    ''' "acao", Parametro "=" and Valor "5" give "where acao = 5". Valor must already carry any
    ''' quotes it needs. NumRegistros is not updated.
    ''' </summary>
    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, Valor As String, tipo As String) As DataSet
        Dim strSQL As New StringBuilder
        Dim dr As DataSet

        strSQL.Append("Select * From cat.tblog ")
        strSQL.Append("where " & Campo & " ")
        strSQL.Append(Parametro & " ")
        strSQL.Append(Valor)

        Dim pSQL As String = strSQL.ToString

        Dim cDados As New clsDados
        dr = cDados.RetornarDataSet(strSQL.ToString)

        Return dr
    End Function
    ''' <summary>
    ''' Same free-form filter as Pesquisar, with equality conditions on acao and idregistro always
    ''' appended. The Valor expression is combined with them by AND.
    ''' </summary>
    Public Function PesquisarAcao(ByVal Campo As String, ByVal Parametro As String, Valor As String,
                                  pAcao As Integer, pIdregistro As Integer) As DataSet
        Dim strSQL As New StringBuilder
        Dim dr As DataSet

        strSQL.Append("Select * From cat.tblog ")
        strSQL.Append("where " & Campo & " ")
        strSQL.Append(Parametro & " ")
        strSQL.Append(Valor & " and acao = " & pAcao & " and idregistro = " & pIdregistro)

        Dim pSQL As String = strSQL.ToString

        Dim cDados As New clsDados
        dr = cDados.RetornarDataSet(strSQL.ToString)

        Return dr
    End Function
    ''' <summary>
    ''' Collects the message-sending entries for one record id by joining three LIKE searches on
    ''' descoutraacao: SMS, e-mail and WhatsApp. UNION drops rows that are exact duplicates across
    ''' the three parts. pCodCliente is placed unquoted, so it is read as a number or expression.
    ''' </summary>
    Public Function PesquisarMensagens(ByVal pCodCliente As String) As DataSet
        Dim strSQL As New StringBuilder
        Dim dr As DataSet

        strSQL.Append("Select * From cat.tblog ")
        strSQL.Append("where descoutraacao like '%Envio SMS%' ")
        strSQL.Append(" and idregistro = " & pCodCliente & " ")
        strSQL.Append(" UNION ")
        strSQL.Append("Select * From cat.tblog ")
        strSQL.Append("where descoutraacao like '%Envio de e-mail%' ")
        strSQL.Append(" and idregistro = " & pCodCliente & " ")
        strSQL.Append(" UNION ")
        strSQL.Append("Select * From cat.tblog ")
        strSQL.Append("where descoutraacao like '%Envio WhatsApp%' ")
        strSQL.Append(" and idregistro = " & pCodCliente & ";")

        Dim pSQL As String = strSQL.ToString

        Dim cDados As New clsDados
        dr = cDados.RetornarDataSet(strSQL.ToString)

        Return dr
    End Function
    ''' <summary>
    ''' Returns the most recent data in the log, or today's date when the table has no rows. The
    ''' DataSet is disposed before returning, since only the single value is kept.
    ''' </summary>
    Public Function BuscarUltimaData() As Date
        Dim pSQL As String
        Dim dr As DataSet
        pSQL = "Select data From cat.tblog order by data desc limit 1"
        Dim cDados As New clsDados
        dr = cDados.RetornarDataSet(pSQL)
        Me.NumRegistros = dr.Tables(0).Rows.Count
        If NumRegistros > 0 Then BuscarUltimaData = dr.Tables(0).Rows(0)("data") Else BuscarUltimaData = Date.Today
        dr.Dispose() : dr = Nothing
    End Function
End Class

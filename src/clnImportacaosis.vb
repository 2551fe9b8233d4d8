''' <summary>
''' Holds one row of cat.tbimportacaosis, which pairs a source system and entity with a destination
''' system and entity, and moves that row to and from the database through clsDados using SQL text
''' built in each method. Buscar fills the properties from the first matching row, adds names and
''' database details joined from cat.tbentidades and cat.tbsistemas, and sets NumRegistros to the
''' match count. Gravar inserts the four id fields. Editar and Excluir act on the row whose key is
''' held in mid_importacaosis, so Buscar or the caller must set id_importacaosis before calling
''' them. BuscarCod and Pesquisar only read the table and leave the object's properties as they are.
''' </summary>
Public Class clnImportacaosis

    Public Property id_importacaosis As Integer
        Get
            Return mid_importacaosis
        End Get
        Set(ByVal value As Integer)
            mid_importacaosis = value
        End Set
    End Property
    Private mid_importacaosis As Integer

    Public Property id_sistema_origem As Integer
        Get
            Return mid_sistema_origem
        End Get
        Set(ByVal value As Integer)
            mid_sistema_origem = value
        End Set
    End Property
    Private mid_sistema_origem As Integer

    Public Property id_sistema_destino As Integer
        Get
            Return mid_sistema_destino
        End Get
        Set(ByVal value As Integer)
            mid_sistema_destino = value
        End Set
    End Property
    Private mid_sistema_destino As Integer

    Public Property id_entidade_origem As Integer
        Get
            Return mid_entidade_origem
        End Get
        Set(ByVal value As Integer)
            mid_entidade_origem = value
        End Set
    End Property
    Private mid_entidade_origem As Integer

    Public Property id_entidade_destino As Integer
        Get
            Return mid_entidade_destino
        End Get
        Set(ByVal value As Integer)
            mid_entidade_destino = value
        End Set
    End Property
    Private mid_entidade_destino As Integer

    ''' <summary>
    ''' Set only by Buscar, to the number of rows the last lookup matched; the count is kept as a
    ''' Double.
    ''' </summary>
    Public Property NumRegistros() As Double
        Get
            Return mNumRegistros
        End Get
        Set(ByVal Value As Double)
            mNumRegistros = Value
        End Set
    End Property
    Private mNumRegistros As Double

    Public Property entidade_origem As String
        Get
            Return mentidade_origem
        End Get
        Set(ByVal value As String)
            mentidade_origem = value
        End Set
    End Property
    Private mentidade_origem As String

    ''' <summary>
    ''' Filled by Buscar from nm_database of the source entity's cat.tbentidades row.
    ''' </summary>
    Public Property nm_database_origem As String
        Get
            Return mnm_database_origem
        End Get
        Set(ByVal value As String)
            mnm_database_origem = value
        End Set
    End Property
    Private mnm_database_origem As String

    Public Property entidade_destino As String
        Get
            Return mentidade_destino
        End Get
        Set(ByVal value As String)
            mentidade_destino = value
        End Set
    End Property
    Private mentidade_destino As String

    ''' <summary>
    ''' Filled from the destino column of the cat.tbsistemas row joined on id_sistema_origem, so it
    ''' describes the source system, not the destination.
    ''' </summary>
    Public Property destino_dados As String
        Get
            Return mdestino_dados
        End Get
        Set(ByVal value As String)
            mdestino_dados = value
        End Set
    End Property
    Private mdestino_dados As String

    ''' <summary>
    ''' Also read from the source system's cat.tbsistemas row, through its tp_banco column.
    ''' </summary>
    Public Property tp_banco_origem As String
        Get
            Return mtp_banco_origem
        End Get
        Set(ByVal value As String)
            mtp_banco_origem = value
        End Set
    End Property
    Private mtp_banco_origem As String

    ''' <summary>
    ''' Filled from nm_database of the destination entity, through the cat.tbentidades join aliased
    ''' e in Buscar.
    ''' </summary>
    Public Property nm_database_destino As String
        Get
            Return mnm_database_destino
        End Get
        Set(ByVal value As String)
            mnm_database_destino = value
        End Set
    End Property
    Private mnm_database_destino As String

    ''' <summary>
    ''' Returns the highest id_importacaosis stored, by sorting descending and keeping one row. For
    ''' example, with ids 3, 7 and 5 stored, it returns 7. The result is an id that already exists,
    ''' not a new one.
    ''' </summary>
    Public Function BuscarCod() As Integer
        Dim lSQL As String
        Dim lID As Integer
        Dim lDados As New clsDados
        lSQL = "Select " & _
               "id_importacaosis " & _
               "From cat.tbimportacaosis " & _
               "order by id_importacaosis desc " & _
               "limit 1"

        lID = lDados.RetornarIdNumerico(lSQL)
        ' A zero from RetornarIdNumerico is replaced by 1, so this method never returns 0.
        If lID = 0 Then
            lID = 1
        End If
        BuscarCod = lID

    End Function
    ''' <summary>
    ''' Loads the first row where column Campo of cat.tbimportacaosis equals ValorAProcurar.
    ''' ValorAProcurar must not be Nothing, because GetType is called on it before anything else.
    ''' Campo is written into the SQL text right after the alias a.
    ''' </summary>
    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim lSQL As New Text.StringBuilder
        Dim lTipo As Type
        Dim lDataSet As DataSet
        Dim lDados As New clsDados
        lTipo = ValorAProcurar.GetType
        lSQL.Append("Select")
        lSQL.Append("  a.id_importacaosis, a.id_sistema_origem, a.id_sistema_destino, a.id_entidade_origem, a.id_entidade_destino,  ")
        lSQL.Append("  b.ds_entidade as entidade_origem,")
        lSQL.Append("  b.nm_database as nm_database_origem,")
        lSQL.Append("  c.ds_entidade as entidade_destino,")
        lSQL.Append("  d.destino     as destino_dados,")
        lSQL.Append("  d.tp_banco    as tp_banco_origem,")
        lSQL.Append("  e.nm_database as nm_database_destino")
        lSQL.Append(" From")
        lSQL.Append(" cat.tbimportacaosis as a")
        ' These are left joins, so an import row still comes back when an entity or system id has
        ' no match. The joined names then arrive as DBNull and are skipped below.
        lSQL.Append(" left join cat.tbentidades as b on a.id_entidade_origem  = b.id_entidade")
        lSQL.Append(" left join cat.tbentidades as c on a.id_entidade_destino = c.id_entidade")
        lSQL.Append(" left join cat.tbsistemas  as d on a.id_sistema_origem   = d.id_sistema")
        lSQL.Append(" left join cat.tbentidades as e on a.id_entidade_destino = e.id_entidade")
        ' String and Char values are quoted, with inner single quotes doubled, so O'Hara becomes
        ' 'O''Hara'. Any other type is appended through VB string conversion, so the integer 12
        ' gives =12.
        If lTipo.ToString = "System.String" Or lTipo.ToString = "System.Char" Then
            lSQL.Append(" Where a." & Campo & "='" & Replace(CStr(ValorAProcurar), "'", "''") & "'")
        Else
            lSQL.Append(" Where a." & Campo & "=" & ValorAProcurar & "")
        End If
        lDataSet = lDados.RetornarDataSet(lSQL.ToString.Trim)
        ' The count is stored before any value is copied. Callers can test NumRegistros > 0 to
        ' know whether the properties now reflect a match.
        NumRegistros = lDataSet.Tables(0).Rows.Count

        If NumRegistros > 0 Then
            ' Only the first row is copied. A DBNull column leaves its property untouched, so
            ' values from an earlier load or assignment survive. With zero rows, nothing changes
            ' at all.
            If Not IsDBNull(lDataSet.Tables(0).Rows(0).Item("id_importacaosis")) Then
                id_importacaosis = CInt(lDataSet.Tables(0).Rows(0).Item("id_importacaosis"))
            End If
            If Not IsDBNull(lDataSet.Tables(0).Rows(0).Item("id_sistema_origem")) Then
                id_sistema_origem = CInt(lDataSet.Tables(0).Rows(0).Item("id_sistema_origem"))
            End If
            If Not IsDBNull(lDataSet.Tables(0).Rows(0).Item("id_sistema_destino")) Then
                id_sistema_destino = CInt(lDataSet.Tables(0).Rows(0).Item("id_sistema_destino"))
            End If
            If Not IsDBNull(lDataSet.Tables(0).Rows(0).Item("id_entidade_origem")) Then
                id_entidade_origem = CInt(lDataSet.Tables(0).Rows(0).Item("id_entidade_origem"))
            End If
            If Not IsDBNull(lDataSet.Tables(0).Rows(0).Item("id_entidade_destino")) Then
                id_entidade_destino = CInt(lDataSet.Tables(0).Rows(0).Item("id_entidade_destino"))
            End If
            If Not IsDBNull(lDataSet.Tables(0).Rows(0).Item("entidade_origem")) Then
                entidade_origem = CStr(lDataSet.Tables(0).Rows(0).Item("entidade_origem"))
            End If
            If Not IsDBNull(lDataSet.Tables(0).Rows(0).Item("nm_database_origem")) Then
                nm_database_origem = CStr(lDataSet.Tables(0).Rows(0).Item("nm_database_origem"))
            End If
            If Not IsDBNull(lDataSet.Tables(0).Rows(0).Item("entidade_destino")) Then
                entidade_destino = CStr(lDataSet.Tables(0).Rows(0).Item("entidade_destino"))
            End If
            If Not IsDBNull(lDataSet.Tables(0).Rows(0).Item("destino_dados")) Then
                destino_dados = CStr(lDataSet.Tables(0).Rows(0).Item("destino_dados"))
            End If
            If Not IsDBNull(lDataSet.Tables(0).Rows(0).Item("tp_banco_origem")) Then
                tp_banco_origem = CStr(lDataSet.Tables(0).Rows(0).Item("tp_banco_origem"))
            End If
            If Not IsDBNull(lDataSet.Tables(0).Rows(0).Item("nm_database_destino")) Then
                nm_database_destino = CStr(lDataSet.Tables(0).Rows(0).Item("nm_database_destino"))
            End If

        End If
    End Sub
    ''' <summary>
    ''' Inserts the four id fields as bare integers taken from the backing fields. id_importacaosis
    ''' is not in the column list, so the new row's key does not come from this object, and the
    ''' object's id stays unchanged.
    ''' </summary>
    Public Sub Gravar()
        Dim lSQL As New Text.StringBuilder
        lSQL.Append("insert into cat.tbimportacaosis ")
        lSQL.Append(" (")
        lSQL.Append("id_sistema_origem")
        lSQL.Append(", ")
        lSQL.Append("id_sistema_destino")
        lSQL.Append(", ")
        lSQL.Append("id_entidade_origem")
        lSQL.Append(", ")
        lSQL.Append("id_entidade_destino")
        lSQL.Append(") ")
        lSQL.Append(" VALUES (")
        lSQL.Append(CStr(mid_sistema_origem) & _
                    ", ")
        lSQL.Append(CStr(mid_sistema_destino) & _
                    ", ")
        lSQL.Append(CStr(mid_entidade_origem) & _
                    ", ")
        lSQL.Append(CStr(mid_entidade_destino) & _
                    ");")
        Dim lDados As New clsDados
        lDados.ExecutarComando(lSQL.ToString)
    End Sub

    ''' <summary>
    ''' Rewrites all four id columns of the row keyed by mid_importacaosis. Fields never assigned
    ''' are written as 0, the default for Integer.
    ''' </summary>
    Public Sub Editar()
        Dim lSQL As New Text.StringBuilder
        lSQL.Append("Update cat.tbimportacaosis ")
        lSQL.Append("set ")
        lSQL.Append("id_sistema_origem=" & CStr(mid_sistema_origem))
        lSQL.Append(", ")
        lSQL.Append("id_sistema_destino=" & CStr(mid_sistema_destino))
        lSQL.Append(", ")
        lSQL.Append("id_entidade_origem=" & CStr(mid_entidade_origem))
        lSQL.Append(", ")
        lSQL.Append("id_entidade_destino=" & CStr(mid_entidade_destino))
        lSQL.Append(" where id_importacaosis=" & CStr(mid_importacaosis) & ";")
        Dim lDados As New clsDados
        lDados.ExecutarComando(lSQL.ToString)
    End Sub

    ''' <summary>
    ''' Deletes the row whose key equals mid_importacaosis. The properties on this object keep their
    ''' values after the delete.
    ''' </summary>
    Public Sub Excluir()
        Dim lSQL As New Text.StringBuilder
        lSQL.Append("Delete From cat.tbimportacaosis ")
        lSQL.Append(" where id_importacaosis=" & CStr(mid_importacaosis) & ";")
        Dim lDados As New clsDados
        lDados.ExecutarComando(lSQL.ToString)
    End Sub

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim lSQL As New Text.StringBuilder
        Dim mSQLComando As String
        Dim lDataSet As DataSet
        Dim lDados As New clsDados
        lSQL.Append("Select * From cat.tbimportacaosis ")
        lSQL.Append("where " & Campo & " ")
        lSQL.Append(Parametro & " ")
        lSQL.Append("@p0")

        mSQLComando = lSQL.ToString
        lDataSet = lDados.RetornarDataSet(lSQL.ToString, clsDados.ValorDoLiteral(Valor))
        Pesquisar = lDataSet
    End Function

End Class

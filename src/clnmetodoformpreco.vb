''' <summary>
''' Maps rows of tbmetodoformpreco, under the schema prefix in vNomeEsquema, to an object holding a
''' code, a description and a detail text. buscar reads the row for the current code by column
''' position and records the row count in NumRegistros. editar, excluir and gravar write the fields
''' back with apostrophes doubled. gravar sends the code only when vGerarCodigo is true, and
''' buscarcod gives the highest existing code. pesquisar returns a DataSet built from a
''' caller-supplied condition.
''' </summary>
Public Class clnmetodoformpreco
    Private mcodmetodoformpreco As Integer
    Private mdescricao As String
    Private mdetalhamento As String
    ''' <summary>
    ''' Row count of the last buscar; the other fields keep old values when it is 0.
    ''' </summary>
    Private mNumRegistros As Double
    Public Property codmetodoformpreco() As Integer
        Get
            Return mcodmetodoformpreco
        End Get
        Set(ByVal value As Integer)
            mcodmetodoformpreco = value
        End Set
    End Property
    Public Property descricao() As String
        Get
            Return mdescricao
        End Get
        Set(ByVal value As String)
            mdescricao = value
        End Set
    End Property

    Public Property detalhamento() As String
        Get
            Return mdetalhamento
        End Get
        Set(ByVal value As String)
            mdetalhamento = value
        End Set
    End Property

    ''' <summary>
    ''' codmetodoformpreco must be set before the call; columns 0 to 2 are read by position as code,
    ''' descricao and detalhamento, and CStr throws if either text column is DBNull.
    ''' </summary>
    Public Sub buscar()
        Dim sql As String
        sql = "select * " _
          & "from " + vNomeEsquema + "tbmetodoformpreco " _
          & "where codmetodoformpreco=" & mcodmetodoformpreco & ""
        Dim vdataset As DataSet
        Dim cdados As New clsDados
        vdataset = cdados.RetornarDataSet(sql)
        Me.NumRegistros = vdataset.Tables(0).Rows.Count

        If vdataset.Tables(0).Rows.Count > 0 Then
            Me.codmetodoformpreco = CInt(vdataset.Tables(0).Rows(0).Item(0))
            Me.descricao = CStr(vdataset.Tables(0).Rows(0).Item(1))
            Me.detalhamento = CStr(vdataset.Tables(0).Rows(0).Item(2))
        End If
    End Sub
    ''' <summary>
    ''' With codes 2, 4 and 9 the query yields 9; a result of 0 from RetornarIdNumerico becomes 1.
    ''' </summary>
    Public Function buscarcod() As Integer
        Dim sql As String
        sql = "select  (codmetodoformpreco) " _
          & "from " + vNomeEsquema + "tbmetodoformpreco " _
          & "order by codmetodoformpreco desc limit 1"
        Dim cdados As New clsDados
        buscarcod = cdados.RetornarIdNumerico(sql)
        If buscarcod = 0 Then
            buscarcod = 1
        End If
    End Function
    ''' <summary>
    ''' The key is both set to itself and used in WHERE, so only descricao and detalhamento really
    ''' change; both have apostrophes doubled.
    ''' </summary>
    Public Sub editar()
        Dim sql As New System.Text.StringBuilder
        sql.Append("update " + vNomeEsquema + "tbmetodoformpreco ")
        sql.Append("set ")
        sql.Append("codmetodoformpreco=")
        sql.Append(Me.mcodmetodoformpreco)
        sql.Append(", descricao='")
        sql.Append(Replace(Me.mdescricao, "'", "''"))
        sql.Append("'")
        sql.Append(", detalhamento='")
        sql.Append(Replace(Me.mdetalhamento, "'", "''"))
        sql.Append("'")
        sql.Append(" where codmetodoformpreco=")
        sql.Append(mcodmetodoformpreco & ";")
        Dim vdados As New clsDados
        vdados.ExecutarComando(sql.ToString)
    End Sub
    Public Sub excluir()
        Dim sql As New System.Text.StringBuilder
        sql.Append("delete from " + vNomeEsquema + "tbmetodoformpreco ")
        sql.Append("where codmetodoformpreco=")
        sql.Append(Me.mcodmetodoformpreco)
        Dim vdados As New clsDados
        vdados.ExecutarComando(sql.ToString)
    End Sub
    ''' <summary>
    ''' The code column and its value are added together under vGerarCodigo, keeping both lists the
    ''' same length; otherwise the database supplies the code.
    ''' </summary>
    Public Sub gravar()
        Dim sql As New System.Text.StringBuilder
        sql.Append("insert into " + vNomeEsquema + "tbmetodoformpreco ")
        sql.Append(" (")
        If vGerarCodigo Then
            sql.Append("codmetodoformpreco, ")
        End If
        sql.Append("descricao, ")
        sql.Append("detalhamento")
        sql.Append(") ")
        sql.Append(" values (")
        If vGerarCodigo Then
            sql.Append(" " & mcodmetodoformpreco & ", ")
        End If
        sql.Append(" '" + Replace(mdescricao, "'", "''") + "'")
        sql.Append(", '" + Replace(mdetalhamento, "'", "''") + "'")
        sql.Append(");")
        Dim vdados As New clsDados
        vdados.ExecutarComando(sql.ToString)
    End Sub
    ''' <summary>
    ''' Unlike clnmarcamodelo.pesquisar, valor is concatenated rather than bound, so it must carry
    ''' its own quotes: ("descricao", "=", "'A'") gives "where descricao = 'A'".
    ''' </summary>
    Public Function pesquisar(ByVal campo As String, ByVal parametro As String, ByVal valor As String, ByVal tipo As String) As DataSet
        Dim sql As New System.Text.StringBuilder
        sql.Append("select * from " + vNomeEsquema + "tbmetodoformpreco ")
        sql.Append("where " + campo + " ")
        sql.Append(parametro + " ")
        sql.Append(valor)
        Dim SQLComando As String = sql.ToString
        Dim vdataset As DataSet
        Dim vdados As New clsDados
        vdataset = vdados.RetornarDataSet(sql.ToString)
        Return vdataset
    End Function

    Public Property NumRegistros As Double
        Get
            Return mNumRegistros
        End Get
        Set(value As Double)
            mNumRegistros = value
        End Set
    End Property
End Class

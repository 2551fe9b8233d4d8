''' <summary>
''' Maps one row of the cat.tbnfetransporte table onto an object. The private fields hold the column
''' values and the properties expose them. Each data method builds a SQL string and hands it to a
''' new clsDados instance. Buscar fills the fields from the first row that matches one column and
''' stores the match count in NumRegistros. Gravar inserts the current field values as a new row,
''' and Editar and Excluir act on the row whose idnfetransporte equals the loaded key, so that key
''' must be set first, by Buscar or through the property. Pesquisar and BuscarCod only read, and
''' leave the fields untouched.
''' </summary>
Public Class clnNfetransporte
    ''' <summary>
    ''' Gravar and Editar read these fields directly rather than through the properties. Any field
    ''' that Buscar finds as DBNull keeps whatever value it had before, so reusing an instance can
    ''' carry old values into the next insert or update.
    ''' </summary>
    Private midnfetransporte As Integer
    Private midnfe As Integer
    Private mcodfornecedor As Integer
    Private mvserv As Decimal
    Private mvbcret As Decimal
    Private mpicmsret As Decimal
    Private mvicmsret As Decimal
    Private mcfop As String
    Private mcmunfg As String
    Private mplaca As String
    Private muf As String
    Private mrntc As String
    Private mplacareboque As String
    Private mufreboque As String
    Private muficmstrans As String
    Private mrntcreboque As String
    Private mvagao As String
    Private mbalsa As String
    ''' <summary>
    ''' Holds the row count from the last Buscar call. It is typed Double even though it only ever
    ''' receives a count. Its value is stale until Buscar runs again.
    ''' </summary>
    Private mNumRegistros As Double


    ''' <summary>
    ''' Key of the row. Buscar loads it, and Editar and Excluir use it as their only WHERE
    ''' condition. Gravar leaves it out of the insert, so the new row's key is whatever the table
    ''' assigns, and this field is not refreshed afterwards.
    ''' </summary>
    Public Property idnfetransporte As Integer
        Get
            Return midnfetransporte
        End Get
        Set(value As Integer)
            midnfetransporte = value
        End Set
    End Property

    Public Property idnfe As Integer
        Get
            Return midnfe
        End Get
        Set(value As Integer)
            midnfe = value
        End Set
    End Property

    Public Property codfornecedor As Integer
        Get
            Return mcodfornecedor
        End Get
        Set(value As Integer)
            mcodfornecedor = value
        End Set
    End Property

    Public Property vserv As Decimal
        Get
            Return mvserv
        End Get
        Set(value As Decimal)
            mvserv = value
        End Set
    End Property

    Public Property vbcret As Decimal
        Get
            Return mvbcret
        End Get
        Set(value As Decimal)
            mvbcret = value
        End Set
    End Property

    Public Property picmsret As Decimal
        Get
            Return mpicmsret
        End Get
        Set(value As Decimal)
            mpicmsret = value
        End Set
    End Property

    Public Property vicmsret As Decimal
        Get
            Return mvicmsret
        End Get
        Set(value As Decimal)
            mvicmsret = value
        End Set
    End Property

    Public Property cfop As String
        Get
            Return mcfop
        End Get
        Set(value As String)
            mcfop = value
        End Set
    End Property

    Public Property cmunfg As String
        Get
            Return mcmunfg
        End Get
        Set(value As String)
            mcmunfg = value
        End Set
    End Property

    Public Property placa As String
        Get
            Return mplaca
        End Get
        Set(value As String)
            mplaca = value
        End Set
    End Property

    Public Property uf As String
        Get
            Return muf
        End Get
        Set(value As String)
            muf = value
        End Set
    End Property

    Public Property rntc As String
        Get
            Return mrntc
        End Get
        Set(value As String)
            mrntc = value
        End Set
    End Property

    Public Property placareboque As String
        Get
            Return mplacareboque
        End Get
        Set(value As String)
            mplacareboque = value
        End Set
    End Property

    Public Property ufreboque As String
        Get
            Return mufreboque
        End Get
        Set(value As String)
            mufreboque = value
        End Set
    End Property

    Public Property uficmstrans As String
        Get
            Return muficmstrans
        End Get
        Set(value As String)
            muficmstrans = value
        End Set
    End Property

    Public Property rntcreboque As String
        Get
            Return mrntcreboque
        End Get
        Set(value As String)
            mrntcreboque = value
        End Set
    End Property

    Public Property vagao As String
        Get
            Return mvagao
        End Get
        Set(value As String)
            mvagao = value
        End Set
    End Property

    Public Property balsa As String
        Get
            Return mbalsa
        End Get
        Set(value As String)
            mbalsa = value
        End Set
    End Property

    Public Property NumRegistros As Double
        Get
            Return mNumRegistros
        End Get
        Set(value As Double)
            mNumRegistros = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the largest idnfetransporte, found by sorting descending and taking one row, as read
    ''' by clsDados.RetornarIdNumerico. It does not add one. If the largest key is 57, the result is
    ''' 57. Only a returned 0 is replaced by 1.
    ''' </summary>
    Public Function BuscarCod() As Integer
        Dim Sql As String
        Sql = "Select idnfetransporte From cat.tbnfetransporte order by idnfetransporte desc limit 1"
        Dim Dados As New clsDados
        BuscarCod = Dados.RetornarIdNumerico(Sql)
        If BuscarCod = 0 Then
            BuscarCod = 1
        End If
    End Function

    ''' <summary>
    ''' Loads the first row where Campo equals ValorAProcurar. Campo is placed into the SQL as
    ''' written, so it must be a real column name of the table. ValorAProcurar must not be Nothing,
    ''' because GetType is called on it.
    ''' </summary>
    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim Sql As String
        Dim tipo As Type

        tipo = ValorAProcurar.GetType
        ' String and Char values are quoted, with each single quote doubled, so O'Neil is searched
        ' as 'O''Neil'. Any other type is joined unquoted through VB string conversion, so the
        ' number 15 gives "=15".
        If tipo.ToString() = "System.String" Or tipo.ToString() = "System.Char" Then
            Sql = "Select * From cat.tbnfetransporte Where " & Campo & "='" & Replace(ValorAProcurar.ToString(), "'", "''") & "'"
        Else
            Sql = "Select * From cat.tbnfetransporte Where " & Campo & "=" & ValorAProcurar & ""
        End If

        Dim Dados As New clsDados
        Dim Tb As DataSet
        Tb = Dados.RetornarDataSet(Sql)

        ' Set before the check so callers can test NumRegistros for zero, meaning no match, or for
        ' more than one match. When several rows match, only row 0 is copied below.
        NumRegistros = Tb.Tables(0).Rows.Count

        ' With no match the fields keep their previous values rather than being cleared.
        If NumRegistros > 0 Then
            ' Each column is copied only when it is not DBNull. The implicit conversion from the
            ' cell's type to the property type happens on assignment and depends on the column
            ' types returned.
            If Not IsDBNull(Tb.Tables.Item(0).Rows(0)("idnfetransporte")) Then Me.idnfetransporte = Tb.Tables.Item(0).Rows(0)("idnfetransporte")
            If Not IsDBNull(Tb.Tables.Item(0).Rows(0)("idnfe")) Then Me.idnfe = Tb.Tables.Item(0).Rows(0)("idnfe")
            If Not IsDBNull(Tb.Tables.Item(0).Rows(0)("codfornecedor")) Then Me.codfornecedor = Tb.Tables.Item(0).Rows(0)("codfornecedor")
            If Not IsDBNull(Tb.Tables.Item(0).Rows(0)("vserv")) Then Me.vserv = Tb.Tables.Item(0).Rows(0)("vserv")
            If Not IsDBNull(Tb.Tables.Item(0).Rows(0)("vbcret")) Then Me.vbcret = Tb.Tables.Item(0).Rows(0)("vbcret")
            If Not IsDBNull(Tb.Tables.Item(0).Rows(0)("picmsret")) Then Me.picmsret = Tb.Tables.Item(0).Rows(0)("picmsret")
            If Not IsDBNull(Tb.Tables.Item(0).Rows(0)("vicmsret")) Then Me.vicmsret = Tb.Tables.Item(0).Rows(0)("vicmsret")
            If Not IsDBNull(Tb.Tables.Item(0).Rows(0)("cfop")) Then Me.cfop = Tb.Tables.Item(0).Rows(0)("cfop")
            If Not IsDBNull(Tb.Tables.Item(0).Rows(0)("cmunfg")) Then Me.cmunfg = Tb.Tables.Item(0).Rows(0)("cmunfg")
            If Not IsDBNull(Tb.Tables.Item(0).Rows(0)("placa")) Then Me.placa = Tb.Tables.Item(0).Rows(0)("placa")
            If Not IsDBNull(Tb.Tables.Item(0).Rows(0)("uf")) Then Me.uf = Tb.Tables.Item(0).Rows(0)("uf")
            If Not IsDBNull(Tb.Tables.Item(0).Rows(0)("rntc")) Then Me.rntc = Tb.Tables.Item(0).Rows(0)("rntc")
            If Not IsDBNull(Tb.Tables.Item(0).Rows(0)("placareboque")) Then Me.placareboque = Tb.Tables.Item(0).Rows(0)("placareboque")
            If Not IsDBNull(Tb.Tables.Item(0).Rows(0)("ufreboque")) Then Me.ufreboque = Tb.Tables.Item(0).Rows(0)("ufreboque")
            If Not IsDBNull(Tb.Tables.Item(0).Rows(0)("rntcreboque")) Then Me.rntcreboque = Tb.Tables.Item(0).Rows(0)("rntcreboque")
            If Not IsDBNull(Tb.Tables.Item(0).Rows(0)("uficmstrans")) Then Me.uficmstrans = Tb.Tables.Item(0).Rows(0)("uficmstrans")
            If Not IsDBNull(Tb.Tables.Item(0).Rows(0)("vagao")) Then Me.vagao = Tb.Tables.Item(0).Rows(0)("vagao")
            If Not IsDBNull(Tb.Tables.Item(0).Rows(0)("balsa")) Then Me.balsa = Tb.Tables.Item(0).Rows(0)("balsa")
        End If
    End Sub

    ''' <summary>
    ''' Inserts all columns except idnfetransporte. The column list and the VALUES list are built in
    ''' the same order and must stay aligned, so a column added to one list needs the matching entry
    ''' at the same position in the other.
    ''' </summary>
    Public Sub Gravar()
        Dim Sql As New Text.StringBuilder
        Sql.Append("insert into cat.tbnfetransporte ")
        Sql.Append(" (")
        Sql.Append("idnfe")
        Sql.Append(", ")
        Sql.Append("codfornecedor")
        Sql.Append(", ")
        Sql.Append("vserv")
        Sql.Append(", ")
        Sql.Append("vbcret")
        Sql.Append(", ")
        Sql.Append("picmsret")
        Sql.Append(", ")
        Sql.Append("vicmsret")
        Sql.Append(", ")
        Sql.Append("cfop")
        Sql.Append(", ")
        Sql.Append("cmunfg")
        Sql.Append(", ")
        Sql.Append("placa")
        Sql.Append(", ")
        Sql.Append("uf")
        Sql.Append(", ")
        Sql.Append("rntc")
        Sql.Append(", ")
        Sql.Append("placareboque")
        Sql.Append(", ")
        Sql.Append("ufreboque")
        Sql.Append(", ")
        Sql.Append("uficmstrans")
        Sql.Append(", ")
        Sql.Append("rntcreboque")
        Sql.Append(", ")
        Sql.Append("vagao")
        Sql.Append(", ")
        Sql.Append("balsa")
        Sql.Append(") ")
        Sql.Append(" VALUES (")
        ' Integers are appended unquoted through VB conversion, so idnfe 42 is written as 42.
        Sql.Append("" & midnfe & "")
        Sql.Append(", ")
        Sql.Append("" & mcodfornecedor & "")
        Sql.Append(", ")
        ' Decimal.ToString follows the current culture, so 12.5 can come out as "12,5". The
        ' FormatoDecimalSql result is inserted unquoted, which means it must already be valid SQL
        ' numeric text.
        Dim sd0 As String = mvserv.ToString
        sd0 = FormatoDecimalSql(sd0)
        Sql.Append("" & sd0 & "")
        Sql.Append(", ")
        Dim sd1 As String = mvbcret.ToString
        sd1 = FormatoDecimalSql(sd1)
        Sql.Append("" & sd1 & "")
        Sql.Append(", ")
        Dim sd2 As String = mpicmsret.ToString
        sd2 = FormatoDecimalSql(sd2)
        Sql.Append("" & sd2 & "")
        Sql.Append(", ")
        Dim sd6 As String = mvicmsret.ToString
        sd6 = FormatoDecimalSql(sd6)
        Sql.Append("" & sd6 & "")
        Sql.Append(", ")
        ' Text values are wrapped in quotes after every single quote is removed rather than
        ' doubled. A value such as D'Agua is therefore stored as DAgua, which differs from how
        ' Buscar quotes the same text when searching.
        Sql.Append("'" & Replace(mcfop, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("'" & Replace(mcmunfg, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("'" & Replace(mplaca, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("'" & Replace(muf, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("'" & Replace(mrntc, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("'" & Replace(mplacareboque, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("'" & Replace(mufreboque, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("'" & Replace(muficmstrans, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("'" & Replace(mrntcreboque, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("'" & Replace(mvagao, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("'" & Replace(mbalsa, "'", "") & "'")
        Sql.Append(");")

        Dim Dados As New clsDados
        Dados.ExecutarComando(Sql.ToString)
    End Sub

    ''' <summary>
    ''' Rewrites every non-key column of the row whose idnfetransporte equals the current field,
    ''' using the same number formatting and quote removal as Gravar. If Buscar found nothing, or
    ''' the key was never set, the WHERE condition uses whatever value the field holds.
    ''' </summary>
    Public Sub Editar()
        Dim Sql As New Text.StringBuilder
        Sql.Append("Update cat.tbnfetransporte ")

        Sql.Append("set ")
        Sql.Append("idnfe=")
        Sql.Append("" & midnfe & "")
        Sql.Append(", ")
        Sql.Append("codfornecedor=")
        Sql.Append("" & mcodfornecedor & "")
        Sql.Append(", ")
        Dim sd3 As String = mvserv.ToString
        sd3 = FormatoDecimalSql(sd3)
        Sql.Append("vserv=")
        Sql.Append("" & sd3 & "")
        Sql.Append(", ")
        Dim sd4 As String = mvbcret.ToString
        sd4 = FormatoDecimalSql(sd4)
        Sql.Append("vbcret=")
        Sql.Append("" & sd4 & "")
        Sql.Append(", ")
        Dim sd5 As String = mpicmsret.ToString
        sd5 = FormatoDecimalSql(sd5)
        Sql.Append("picmsret=")
        Sql.Append("" & sd5 & "")
        Sql.Append(", ")
        Dim sd7 As String = mvicmsret.ToString
        sd7 = FormatoDecimalSql(sd7)
        Sql.Append("vicmsret=")
        Sql.Append("" & sd7 & "")
        Sql.Append(", ")
        Sql.Append("cfop=")
        Sql.Append("'" & Replace(mcfop, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("cmunfg=")
        Sql.Append("'" & Replace(mcmunfg, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("placa=")
        Sql.Append("'" & Replace(mplaca, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("uf=")
        Sql.Append("'" & Replace(muf, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("rntc=")
        Sql.Append("'" & Replace(mrntc, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("placareboque=")
        Sql.Append("'" & Replace(mplacareboque, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("ufreboque=")
        Sql.Append("'" & Replace(mufreboque, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("uficmstrans=")
        Sql.Append("'" & Replace(muficmstrans, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("rntcreboque=")
        Sql.Append("'" & Replace(mrntcreboque, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("vagao=")
        Sql.Append("'" & Replace(mvagao, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("balsa=")
        Sql.Append("'" & Replace(mbalsa, "'", "") & "'")

        ' There is no comma before the WHERE clause, so balsa must remain the last assignment in
        ' the list, or a separator has to be added when columns are reordered.
        Sql.Append(" where idnfetransporte=")
        Sql.Append(midnfetransporte & ";")

        Dim Dados As New clsDados
        Dados.ExecutarComando(Sql.ToString)
    End Sub

    ''' <summary>
    ''' Deletes the single row whose key equals idnfetransporte. The other fields keep their values
    ''' after the delete.
    ''' </summary>
    Public Sub Excluir()
        Dim Sql As New Text.StringBuilder

        Sql.Append("Delete From cat.tbnfetransporte ")
        Sql.Append(" where idnfetransporte=")
        Sql.Append(midnfetransporte & ";")

        Dim Dados As New clsDados
        Dados.ExecutarComando(Sql.ToString)
    End Sub

    ''' <summary>
    ''' Builds the condition by joining Campo, Parametro and Valor with spaces, exactly as given.
    ''' Any quoting belongs to the caller: Campo "placa", Parametro "like" and Valor "'ABC%'"
    ''' produce "where placa like 'ABC%'". The DataSet from clsDados is returned as is, and the
    ''' object's fields are not changed.
    ''' </summary>
    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim Sql As New Text.StringBuilder

        Sql.Append("Select * From cat.tbnfetransporte ")

        Sql.Append("where " & Campo & " ")
        Sql.Append(Parametro & " ")
        Sql.Append(Valor)

        Dim t As String = Sql.ToString
        Dim Dados As New clsDados
        Dim Tb As DataSet
        Tb = Dados.RetornarDataSet(Sql.ToString)
        Return Tb
    End Function


End Class

''' <summary>
''' Keeps one row of the cat.tbtribicms table in private fields behind plain properties, and moves
''' that row to and from the database through clsDados using SQL text built here. Buscar fills the
''' fields from the first row where one column matches a value, and stores the match count in
''' NumRegistros. Gravar inserts every field except the key as a new row. Editar and Excluir change
''' or delete the row whose idtribicms equals the key this instance currently holds. That key is the
''' state these calls share: Buscar must load it, or code must assign it, before Editar or Excluir
''' run. BuscarCod and Pesquisar only read the table and never change these fields.
''' </summary>
Public Class clnTribicms
    ''' <summary>
    ''' Key of the row this instance stands for. Buscar loads it, and Editar and Excluir use it in
    ''' their where clause. Gravar does not write it and does not refresh it, so after an insert it
    ''' still holds whatever value it had before.
    ''' </summary>
    Private midtribicms As Integer
    ''' <summary>
    ''' Text column. Gravar and Editar remove apostrophes from it before quoting it, while Buscar
    ''' doubles apostrophes when the search value is a String.
    ''' </summary>
    Private mcst As String
    ''' <summary>
    ''' Each Integer column field, this one and the other idfml fields and tipo, is written into the
    ''' SQL text without quotes, so a field that was never set is stored as 0.
    ''' </summary>
    Private midfmlvbc As Integer
    Private mdescricao As String
    ''' <summary>
    ''' Each Boolean column field is written as formatoBoleano's output inside apostrophes, in both
    ''' Gravar and Editar. Buscar reads it back with CType to Boolean.
    ''' </summary>
    Private mvbc As Boolean
    Private mpredbc As Boolean
    Private mpicms As Boolean
    Private mvicms As Boolean
    Private midfmlvicms As Integer
    Private mmodbcst As Boolean
    Private mpmvast As Boolean
    Private mpredbcst As Boolean
    Private mvbcst As Boolean
    Private midfmlvbcst As Integer
    Private mpicmsst As Boolean
    Private mvicmsst As Boolean
    Private midfmlvicmss As Integer
    Private mmotdesicms As Boolean
    Private mpbcop As Boolean
    Private mufst As Boolean
    Private mvbcstret As Boolean
    Private midfmlvbcstret As Integer
    Private mvicmsstret As Boolean
    Private midfmlvicmsstret As Integer
    Private mvbcstdest As Boolean
    Private midfmlvbcstdest As Integer
    Private mvicmsstdest As Boolean
    Private midfmlvicmsstdest As Integer
    Private msimplesnacional As Boolean
    Private mpcredsn As Boolean
    Private mvcredicmssn As Boolean
    Private midfmlvcredicmssn As Integer
    Private mativo As Boolean
    Private mmodbc As Boolean
    Private mtipo As Integer
    ''' <summary>
    ''' Row count from the last Buscar, held as a Double. It is never written to the table, and no
    ''' other method changes it.
    ''' </summary>
    Private mNumRegistros As Double
    Public Property idtribicms() As Integer
        Get
            Return Me.midtribicms
        End Get
        Set(ByVal Value As Integer)
            Me.midtribicms = Value
        End Set
    End Property
    Public Property cst() As String
        Get
            Return Me.mcst
        End Get
        Set(ByVal Value As String)
            Me.mcst = Value
        End Set
    End Property
    Public Property idfmlvbc() As Integer
        Get
            Return Me.midfmlvbc
        End Get
        Set(ByVal Value As Integer)
            Me.midfmlvbc = Value
        End Set
    End Property
    Public Property descricao() As String
        Get
            Return Me.mdescricao
        End Get
        Set(ByVal Value As String)
            Me.mdescricao = Value
        End Set
    End Property
    Public Property vbc() As Boolean
        Get
            Return Me.mvbc
        End Get
        Set(ByVal Value As Boolean)
            Me.mvbc = Value
        End Set
    End Property
    Public Property predbc() As Boolean
        Get
            Return Me.mpredbc
        End Get
        Set(ByVal Value As Boolean)
            Me.mpredbc = Value
        End Set
    End Property
    Public Property picms() As Boolean
        Get
            Return Me.mpicms
        End Get
        Set(ByVal Value As Boolean)
            Me.mpicms = Value
        End Set
    End Property
    Public Property vicms() As Boolean
        Get
            Return Me.mvicms
        End Get
        Set(ByVal Value As Boolean)
            Me.mvicms = Value
        End Set
    End Property
    Public Property idfmlvicms() As Integer
        Get
            Return Me.midfmlvicms
        End Get
        Set(ByVal Value As Integer)
            Me.midfmlvicms = Value
        End Set
    End Property
    Public Property modbcst() As Boolean
        Get
            Return Me.mmodbcst
        End Get
        Set(ByVal Value As Boolean)
            Me.mmodbcst = Value
        End Set
    End Property
    Public Property pmvast() As Boolean
        Get
            Return Me.mpmvast
        End Get
        Set(ByVal Value As Boolean)
            Me.mpmvast = Value
        End Set
    End Property
    Public Property predbcst() As Boolean
        Get
            Return Me.mpredbcst
        End Get
        Set(ByVal Value As Boolean)
            Me.mpredbcst = Value
        End Set
    End Property
    Public Property vbcst() As Boolean
        Get
            Return Me.mvbcst
        End Get
        Set(ByVal Value As Boolean)
            Me.mvbcst = Value
        End Set
    End Property
    Public Property idfmlvbcst() As Integer
        Get
            Return Me.midfmlvbcst
        End Get
        Set(ByVal Value As Integer)
            Me.midfmlvbcst = Value
        End Set
    End Property
    Public Property picmsst() As Boolean
        Get
            Return Me.mpicmsst
        End Get
        Set(ByVal Value As Boolean)
            Me.mpicmsst = Value
        End Set
    End Property
    Public Property vicmsst() As Boolean
        Get
            Return Me.mvicmsst
        End Get
        Set(ByVal Value As Boolean)
            Me.mvicmsst = Value
        End Set
    End Property
    Public Property idfmlvicmss() As Integer
        Get
            Return Me.midfmlvicmss
        End Get
        Set(ByVal Value As Integer)
            Me.midfmlvicmss = Value
        End Set
    End Property
    Public Property motdesicms() As Boolean
        Get
            Return Me.mmotdesicms
        End Get
        Set(ByVal Value As Boolean)
            Me.mmotdesicms = Value
        End Set
    End Property
    Public Property pbcop() As Boolean
        Get
            Return Me.mpbcop
        End Get
        Set(ByVal Value As Boolean)
            Me.mpbcop = Value
        End Set
    End Property
    Public Property ufst() As Boolean
        Get
            Return Me.mufst
        End Get
        Set(ByVal Value As Boolean)
            Me.mufst = Value
        End Set
    End Property
    Public Property vbcstret() As Boolean
        Get
            Return Me.mvbcstret
        End Get
        Set(ByVal Value As Boolean)
            Me.mvbcstret = Value
        End Set
    End Property
    Public Property idfmlvbcstret() As Integer
        Get
            Return Me.midfmlvbcstret
        End Get
        Set(ByVal Value As Integer)
            Me.midfmlvbcstret = Value
        End Set
    End Property
    Public Property vicmsstret() As Boolean
        Get
            Return Me.mvicmsstret
        End Get
        Set(ByVal Value As Boolean)
            Me.mvicmsstret = Value
        End Set
    End Property
    Public Property idfmlvicmsstret() As Integer
        Get
            Return Me.midfmlvicmsstret
        End Get
        Set(ByVal Value As Integer)
            Me.midfmlvicmsstret = Value
        End Set
    End Property
    Public Property vbcstdest() As Boolean
        Get
            Return Me.mvbcstdest
        End Get
        Set(ByVal Value As Boolean)
            Me.mvbcstdest = Value
        End Set
    End Property
    Public Property idfmlvbcstdest() As Integer
        Get
            Return Me.midfmlvbcstdest
        End Get
        Set(ByVal Value As Integer)
            Me.midfmlvbcstdest = Value
        End Set
    End Property
    Public Property vicmsstdest() As Boolean
        Get
            Return Me.mvicmsstdest
        End Get
        Set(ByVal Value As Boolean)
            Me.mvicmsstdest = Value
        End Set
    End Property
    Public Property idfmlvicmsstdest() As Integer
        Get
            Return Me.midfmlvicmsstdest
        End Get
        Set(ByVal Value As Integer)
            Me.midfmlvicmsstdest = Value
        End Set
    End Property
    Public Property simplesnacional() As Boolean
        Get
            Return Me.msimplesnacional
        End Get
        Set(ByVal Value As Boolean)
            Me.msimplesnacional = Value
        End Set
    End Property
    Public Property pcredsn() As Boolean
        Get
            Return Me.mpcredsn
        End Get
        Set(ByVal Value As Boolean)
            Me.mpcredsn = Value
        End Set
    End Property
    Public Property vcredicmssn() As Boolean
        Get
            Return Me.mvcredicmssn
        End Get
        Set(ByVal Value As Boolean)
            Me.mvcredicmssn = Value
        End Set
    End Property
    Public Property idfmlvcredicmssn() As Integer
        Get
            Return Me.midfmlvcredicmssn
        End Get
        Set(ByVal Value As Integer)
            Me.midfmlvcredicmssn = Value
        End Set
    End Property
    Public Property ativo() As Boolean
        Get
            Return Me.mativo
        End Get
        Set(ByVal Value As Boolean)
            Me.mativo = Value
        End Set
    End Property
    Public Property modbc() As Boolean
        Get
            Return Me.mmodbc
        End Get
        Set(ByVal Value As Boolean)
            Me.mmodbc = Value
        End Set
    End Property
    Public Property tipo() As Integer
        Get
            Return Me.mtipo
        End Get
        Set(ByVal Value As Integer)
            Me.mtipo = Value
        End Set
    End Property
    ''' <summary>
    ''' Reads 0 after a Buscar that matched nothing. This is the only way to tell a miss from a hit,
    ''' because a miss leaves every other field with its old value.
    ''' </summary>
    Public Property NumRegistros() As Double
        Get
            Return Me.mNumRegistros
        End Get
        Set(ByVal Value As Double)
            Me.mNumRegistros = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns the largest idtribicms currently stored, found by sorting in descending order and
    ''' keeping one row. For keys 3, 7 and 12 the result is 12; the value is not incremented here.
    ''' Callers that need a new key must do their own arithmetic.
    ''' </summary>
    Public Function BuscarCod() As Integer
        Dim strSQL As String
        strSQL = "Select idtribicms From cat.tbtribicms order by idtribicms desc limit 1"
        Dim objDados As New clsDados
        ' Assigning to the function name sets the return value. The test below therefore reads
        ' back whatever RetornarIdNumerico produced.
        BuscarCod = objDados.RetornarIdNumerico(strSQL)
        ' A zero result is turned into 1, so this function never returns 0.
        If (BuscarCod = 0) Then
            BuscarCod = 1
        End If
    End Function
    ''' <summary>
    ''' Copies the first row where column Campo equals ValorAProcurar into this instance. Campo goes
    ''' into the SQL text unchanged, so it must be a column name of cat.tbtribicms. Only row 0 is
    ''' copied, even when several rows match, but NumRegistros still receives the full count.
    ''' </summary>
    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim strSQL As String
        Dim Retorno As DataSet
        ' Strings and Chars are compared as quoted literals with each apostrophe doubled, so D'Or
        ' gives cst='D''Or'. Any other type is concatenated through its string form, so the
        ' Integer 5 gives idtribicms=5. Or evaluates both sides and GetType is called directly, so
        ' a Nothing value throws NullReferenceException before any query runs.
        If (ValorAProcurar.GetType().ToString = "System.String" Or ValorAProcurar.GetType().ToString = "System.Char") Then
            strSQL = "Select * From cat.tbtribicms Where " + Campo + "='" & Replace(CStr(ValorAProcurar), "'", "''") & "'"
        Else
            strSQL = "Select * From cat.tbtribicms Where " + Campo + "=" & ValorAProcurar & ""
        End If
        Dim objDados As New clsDados
        ' A new clsDados is created for each call; this class keeps no connection state between
        ' methods.
        Retorno = objDados.RetornarDataSet(strSQL)
        ' The count is stored before the test. A search with no match therefore sets NumRegistros
        ' to 0 and changes nothing else.
        mNumRegistros = Retorno.Tables(0).Rows.Count
        If mNumRegistros > 0 Then
            ' Each column is copied only when it is not DBNull. A null leaves the matching
            ' property unchanged, so an instance reused across searches can keep a value from an
            ' earlier row. Every column named in this block must exist in the result, because
            ' DataRow.Item throws ArgumentException for an unknown column name.
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("idtribicms")) Then
                Me.idtribicms = CType(Retorno.Tables(0).Rows(0).Item("idtribicms"), Integer)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("cst")) Then
                Me.cst = CType(Retorno.Tables(0).Rows(0).Item("cst"), String)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("idfmlvbc")) Then
                Me.idfmlvbc = CType(Retorno.Tables(0).Rows(0).Item("idfmlvbc"), Integer)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("descricao")) Then
                Me.descricao = CType(Retorno.Tables(0).Rows(0).Item("descricao"), String)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("vbc")) Then
                ' CType from an Object uses Visual Basic conversion rules. A numeric column gives
                ' True for any nonzero value, and a string column must read True or False, or the
                ' cast throws InvalidCastException.
                Me.vbc = CType(Retorno.Tables(0).Rows(0).Item("vbc"), Boolean)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("predbc")) Then
                Me.predbc = CType(Retorno.Tables(0).Rows(0).Item("predbc"), Boolean)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("picms")) Then
                Me.picms = CType(Retorno.Tables(0).Rows(0).Item("picms"), Boolean)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("vicms")) Then
                Me.vicms = CType(Retorno.Tables(0).Rows(0).Item("vicms"), Boolean)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("idfmlvicms")) Then
                Me.idfmlvicms = CType(Retorno.Tables(0).Rows(0).Item("idfmlvicms"), Integer)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("modbcst")) Then
                Me.modbcst = CType(Retorno.Tables(0).Rows(0).Item("modbcst"), Boolean)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("pmvast")) Then
                Me.pmvast = CType(Retorno.Tables(0).Rows(0).Item("pmvast"), Boolean)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("predbcst")) Then
                Me.predbcst = CType(Retorno.Tables(0).Rows(0).Item("predbcst"), Boolean)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("vbcst")) Then
                Me.vbcst = CType(Retorno.Tables(0).Rows(0).Item("vbcst"), Boolean)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("idfmlvbcst")) Then
                Me.idfmlvbcst = CType(Retorno.Tables(0).Rows(0).Item("idfmlvbcst"), Integer)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("picmsst")) Then
                Me.picmsst = CType(Retorno.Tables(0).Rows(0).Item("picmsst"), Boolean)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("vicmsst")) Then
                Me.vicmsst = CType(Retorno.Tables(0).Rows(0).Item("vicmsst"), Boolean)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("idfmlvicmss")) Then
                Me.idfmlvicmss = CType(Retorno.Tables(0).Rows(0).Item("idfmlvicmss"), Integer)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("motdesicms")) Then
                Me.motdesicms = CType(Retorno.Tables(0).Rows(0).Item("motdesicms"), Boolean)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("pbcop")) Then
                Me.pbcop = CType(Retorno.Tables(0).Rows(0).Item("pbcop"), Boolean)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("ufst")) Then
                Me.ufst = CType(Retorno.Tables(0).Rows(0).Item("ufst"), Boolean)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("vbcstret")) Then
                Me.vbcstret = CType(Retorno.Tables(0).Rows(0).Item("vbcstret"), Boolean)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("idfmlvbcstret")) Then
                Me.idfmlvbcstret = CType(Retorno.Tables(0).Rows(0).Item("idfmlvbcstret"), Integer)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("vicmsstret")) Then
                Me.vicmsstret = CType(Retorno.Tables(0).Rows(0).Item("vicmsstret"), Boolean)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("idfmlvicmsstret")) Then
                Me.idfmlvicmsstret = CType(Retorno.Tables(0).Rows(0).Item("idfmlvicmsstret"), Integer)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("vbcstdest")) Then
                Me.vbcstdest = CType(Retorno.Tables(0).Rows(0).Item("vbcstdest"), Boolean)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("idfmlvbcstdest")) Then
                Me.idfmlvbcstdest = CType(Retorno.Tables(0).Rows(0).Item("idfmlvbcstdest"), Integer)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("vicmsstdest")) Then
                Me.vicmsstdest = CType(Retorno.Tables(0).Rows(0).Item("vicmsstdest"), Boolean)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("idfmlvicmsstdest")) Then
                Me.idfmlvicmsstdest = CType(Retorno.Tables(0).Rows(0).Item("idfmlvicmsstdest"), Integer)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("simplesnacional")) Then
                Me.simplesnacional = CType(Retorno.Tables(0).Rows(0).Item("simplesnacional"), Boolean)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("pcredsn")) Then
                Me.pcredsn = CType(Retorno.Tables(0).Rows(0).Item("pcredsn"), Boolean)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("vcredicmssn")) Then
                Me.vcredicmssn = CType(Retorno.Tables(0).Rows(0).Item("vcredicmssn"), Boolean)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("idfmlvcredicmssn")) Then
                Me.idfmlvcredicmssn = CType(Retorno.Tables(0).Rows(0).Item("idfmlvcredicmssn"), Integer)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("ativo")) Then
                Me.ativo = CType(Retorno.Tables(0).Rows(0).Item("ativo"), Boolean)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("modbc")) Then
                Me.modbc = CType(Retorno.Tables(0).Rows(0).Item("modbc"), Boolean)
            End If
            If Not IsDBNull(Retorno.Tables(0).Rows(0).Item("tipo")) Then
                ' tipo is the last column copied. A column added to the table is ignored here
                ' until it gets its own test and assignment like the ones above.
                Me.tipo = CType(Retorno.Tables(0).Rows(0).Item("tipo"), Integer)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Inserts the current field values as a new row. The column list and the VALUES list each hold
    ''' 34 entries, from cst to tipo, in the same order. Adding or moving a column means changing
    ''' both lists at the same position, or values land in the wrong columns. idtribicms appears in
    ''' neither list.
    ''' </summary>
    Public Sub Gravar()
        Dim strSQL As New System.Text.StringBuilder
        strSQL.Append("insert into cat.tbtribicms ")
        strSQL.Append(" (")
        strSQL.Append("cst")
        strSQL.Append(", ")
        strSQL.Append("idfmlvbc")
        strSQL.Append(", ")
        strSQL.Append("descricao")
        strSQL.Append(", ")
        strSQL.Append("vbc")
        strSQL.Append(", ")
        strSQL.Append("predbc")
        strSQL.Append(", ")
        strSQL.Append("picms")
        strSQL.Append(", ")
        strSQL.Append("vicms")
        strSQL.Append(", ")
        strSQL.Append("idfmlvicms")
        strSQL.Append(", ")
        strSQL.Append("modbcst")
        strSQL.Append(", ")
        strSQL.Append("pmvast")
        strSQL.Append(", ")
        strSQL.Append("predbcst")
        strSQL.Append(", ")
        strSQL.Append("vbcst")
        strSQL.Append(", ")
        strSQL.Append("idfmlvbcst")
        strSQL.Append(", ")
        strSQL.Append("picmsst")
        strSQL.Append(", ")
        strSQL.Append("vicmsst")
        strSQL.Append(", ")
        strSQL.Append("idfmlvicmss")
        strSQL.Append(", ")
        strSQL.Append("motdesicms")
        strSQL.Append(", ")
        strSQL.Append("pbcop")
        strSQL.Append(", ")
        strSQL.Append("ufst")
        strSQL.Append(", ")
        strSQL.Append("vbcstret")
        strSQL.Append(", ")
        strSQL.Append("idfmlvbcstret")
        strSQL.Append(", ")
        strSQL.Append("vicmsstret")
        strSQL.Append(", ")
        strSQL.Append("idfmlvicmsstret")
        strSQL.Append(", ")
        strSQL.Append("vbcstdest")
        strSQL.Append(", ")
        strSQL.Append("idfmlvbcstdest")
        strSQL.Append(", ")
        strSQL.Append("vicmsstdest")
        strSQL.Append(", ")
        strSQL.Append("idfmlvicmsstdest")
        strSQL.Append(", ")
        strSQL.Append("simplesnacional")
        strSQL.Append(", ")
        strSQL.Append("pcredsn")
        strSQL.Append(", ")
        strSQL.Append("vcredicmssn")
        strSQL.Append(", ")
        strSQL.Append("idfmlvcredicmssn")
        strSQL.Append(", ")
        strSQL.Append("ativo")
        strSQL.Append(", ")
        strSQL.Append("modbc")
        strSQL.Append(", ")
        strSQL.Append("tipo")
        strSQL.Append(") ")
        strSQL.Append(" VALUES (")
        ' Apostrophes are removed rather than doubled, so a cst of A'B is stored as AB. descricao
        ' is treated the same way two entries below.
        strSQL.Append("'" & Replace(Me.mcst, "'", "") & "'")
        strSQL.Append(", ")
        ' Integer fields are appended bare, with no quotes around them.
        strSQL.Append((Me.midfmlvbc))
        strSQL.Append(", ")
        strSQL.Append("'" & Replace(Me.mdescricao, "'", "") & "'")
        strSQL.Append(", ")
        ' Each Boolean is wrapped in apostrophes around formatoBoleano's output, exactly as Editar
        ' does. Inserted and updated rows therefore carry the same representation.
        strSQL.Append("'" & formatoBoleano(Me.mvbc) & "'")
        strSQL.Append(", ")
        strSQL.Append("'" & formatoBoleano(Me.mpredbc) & "'")
        strSQL.Append(", ")
        strSQL.Append("'" & formatoBoleano(Me.mpicms) & "'")
        strSQL.Append(", ")
        strSQL.Append("'" & formatoBoleano(Me.mvicms) & "'")
        strSQL.Append(", ")
        strSQL.Append((Me.midfmlvicms))
        strSQL.Append(", ")
        strSQL.Append("'" & formatoBoleano(Me.mmodbcst) & "'")
        strSQL.Append(", ")
        strSQL.Append("'" & formatoBoleano(Me.mpmvast) & "'")
        strSQL.Append(", ")
        strSQL.Append("'" & formatoBoleano(Me.mpredbcst) & "'")
        strSQL.Append(", ")
        strSQL.Append("'" & formatoBoleano(Me.mvbcst) & "'")
        strSQL.Append(", ")
        strSQL.Append((Me.midfmlvbcst))
        strSQL.Append(", ")
        strSQL.Append("'" & formatoBoleano(Me.mpicmsst) & "'")
        strSQL.Append(", ")
        strSQL.Append("'" & formatoBoleano(Me.mvicmsst) & "'")
        strSQL.Append(", ")
        strSQL.Append((Me.midfmlvicmss))
        strSQL.Append(", ")
        strSQL.Append("'" & formatoBoleano(Me.mmotdesicms) & "'")
        strSQL.Append(", ")
        strSQL.Append("'" & formatoBoleano(Me.mpbcop) & "'")
        strSQL.Append(", ")
        strSQL.Append("'" & formatoBoleano(Me.mufst) & "'")
        strSQL.Append(", ")
        strSQL.Append("'" & formatoBoleano(Me.mvbcstret) & "'")
        strSQL.Append(", ")
        strSQL.Append((Me.midfmlvbcstret))
        strSQL.Append(", ")
        strSQL.Append("'" & formatoBoleano(Me.mvicmsstret) & "'")
        strSQL.Append(", ")
        strSQL.Append((Me.midfmlvicmsstret))
        strSQL.Append(", ")
        strSQL.Append("'" & formatoBoleano(Me.mvbcstdest) & "'")
        strSQL.Append(", ")
        strSQL.Append((Me.midfmlvbcstdest))
        strSQL.Append(", ")
        strSQL.Append("'" & formatoBoleano(Me.mvicmsstdest) & "'")
        strSQL.Append(", ")
        strSQL.Append((Me.midfmlvicmsstdest))
        strSQL.Append(", ")
        strSQL.Append("'" & formatoBoleano(Me.msimplesnacional) & "'")
        strSQL.Append(", ")
        strSQL.Append("'" & formatoBoleano(Me.mpcredsn) & "'")
        strSQL.Append(", ")
        strSQL.Append("'" & formatoBoleano(Me.mvcredicmssn) & "'")
        strSQL.Append(", ")
        strSQL.Append((Me.midfmlvcredicmssn))
        strSQL.Append(", ")
        strSQL.Append("'" & formatoBoleano(Me.mativo) & "'")
        strSQL.Append(", ")
        strSQL.Append("'" & formatoBoleano(Me.mmodbc) & "'")
        strSQL.Append(", ")
        ' tipo closes the list; its position must match the last column name appended above.
        strSQL.Append((Me.mtipo))
        strSQL.Append(");")
        Dim objDados As New clsDados
        ' The statement runs once through a fresh clsDados. Nothing from the insert, such as the
        ' key the new row received, is read back into this instance.
        objDados.ExecutarComando(strSQL.ToString())
    End Sub
    ''' <summary>
    ''' Overwrites every column of the row whose idtribicms equals midtribicms with the current
    ''' field values. A field that was neither loaded by Buscar nor set by the caller overwrites
    ''' stored data with its default; for example, an Integer left unset writes 0. The assignments
    ''' use the same order and formatting as Gravar.
    ''' </summary>
    Public Sub Editar()
        Dim strSQL As New System.Text.StringBuilder
        strSQL.Append("Update cat.tbtribicms ")
        strSQL.Append("set ")
        strSQL.Append("cst=")
        ' Apostrophes are dropped here as in Gravar, so a value that Buscar read back as A'B is
        ' saved as AB.
        strSQL.Append("'" & Replace(Me.mcst, "'", "") & "'")
        strSQL.Append(", ")
        strSQL.Append("idfmlvbc=")
        strSQL.Append((Me.midfmlvbc))
        strSQL.Append(", ")
        strSQL.Append("descricao=")
        strSQL.Append("'" & Replace(Me.mdescricao, "'", "") & "'")
        strSQL.Append(", ")
        strSQL.Append("vbc=")
        strSQL.Append("'" & formatoBoleano(Me.mvbc) & "'")
        strSQL.Append(", ")
        strSQL.Append("predbc=")
        strSQL.Append("'" & formatoBoleano(Me.mpredbc) & "'")
        strSQL.Append(", ")
        strSQL.Append("picms=")
        strSQL.Append("'" & formatoBoleano(Me.mpicms) & "'")
        strSQL.Append(", ")
        strSQL.Append("vicms=")
        strSQL.Append("'" & formatoBoleano(Me.mvicms) & "'")
        strSQL.Append(", ")
        strSQL.Append("idfmlvicms=")
        strSQL.Append((Me.midfmlvicms))
        strSQL.Append(", ")
        strSQL.Append("modbcst=")
        strSQL.Append("'" & formatoBoleano(Me.mmodbcst) & "'")
        strSQL.Append(", ")
        strSQL.Append("pmvast=")
        strSQL.Append("'" & formatoBoleano(Me.mpmvast) & "'")
        strSQL.Append(", ")
        strSQL.Append("predbcst=")
        strSQL.Append("'" & formatoBoleano(Me.mpredbcst) & "'")
        strSQL.Append(", ")
        strSQL.Append("vbcst=")
        strSQL.Append("'" & formatoBoleano(Me.mvbcst) & "'")
        strSQL.Append(", ")
        strSQL.Append("idfmlvbcst=")
        strSQL.Append((Me.midfmlvbcst))
        strSQL.Append(", ")
        strSQL.Append("picmsst=")
        strSQL.Append("'" & formatoBoleano(Me.mpicmsst) & "'")
        strSQL.Append(", ")
        strSQL.Append("vicmsst=")
        strSQL.Append("'" & formatoBoleano(Me.mvicmsst) & "'")
        strSQL.Append(", ")
        strSQL.Append("idfmlvicmss=")
        strSQL.Append((Me.midfmlvicmss))
        strSQL.Append(", ")
        strSQL.Append("motdesicms=")
        strSQL.Append("'" & formatoBoleano(Me.mmotdesicms) & "'")
        strSQL.Append(", ")
        strSQL.Append("pbcop=")
        strSQL.Append("'" & formatoBoleano(Me.mpbcop) & "'")
        strSQL.Append(", ")
        strSQL.Append("ufst=")
        strSQL.Append("'" & formatoBoleano(Me.mufst) & "'")
        strSQL.Append(", ")
        strSQL.Append("vbcstret=")
        strSQL.Append("'" & formatoBoleano(Me.mvbcstret) & "'")
        strSQL.Append(", ")
        strSQL.Append("idfmlvbcstret=")
        strSQL.Append((Me.midfmlvbcstret))
        strSQL.Append(", ")
        strSQL.Append("vicmsstret=")
        strSQL.Append("'" & formatoBoleano(Me.mvicmsstret) & "'")
        strSQL.Append(", ")
        strSQL.Append("idfmlvicmsstret=")
        strSQL.Append((Me.midfmlvicmsstret))
        strSQL.Append(", ")
        strSQL.Append("vbcstdest=")
        strSQL.Append("'" & formatoBoleano(Me.mvbcstdest) & "'")
        strSQL.Append(", ")
        strSQL.Append("idfmlvbcstdest=")
        strSQL.Append((Me.midfmlvbcstdest))
        strSQL.Append(", ")
        strSQL.Append("vicmsstdest=")
        strSQL.Append("'" & formatoBoleano(Me.mvicmsstdest) & "'")
        strSQL.Append(", ")
        strSQL.Append("idfmlvicmsstdest=")
        strSQL.Append((Me.midfmlvicmsstdest))
        strSQL.Append(", ")
        strSQL.Append("simplesnacional=")
        strSQL.Append("'" & formatoBoleano(Me.msimplesnacional) & "'")
        strSQL.Append(", ")
        strSQL.Append("pcredsn=")
        strSQL.Append("'" & formatoBoleano(Me.mpcredsn) & "'")
        strSQL.Append(", ")
        strSQL.Append("vcredicmssn=")
        strSQL.Append("'" & formatoBoleano(Me.mvcredicmssn) & "'")
        strSQL.Append(", ")
        strSQL.Append("idfmlvcredicmssn=")
        strSQL.Append((Me.midfmlvcredicmssn))
        strSQL.Append(", ")
        strSQL.Append("ativo=")
        strSQL.Append("'" & formatoBoleano(Me.mativo) & "'")
        strSQL.Append(", ")
        strSQL.Append("modbc=")
        strSQL.Append("'" & formatoBoleano(Me.mmodbc) & "'")
        strSQL.Append(", ")
        strSQL.Append("tipo=")
        strSQL.Append((Me.mtipo))
        ' The key is appended last with no quotes. If midtribicms was never set, the statement
        ' targets idtribicms=0.
        strSQL.Append(" where idtribicms=")
        strSQL.Append(Me.midtribicms & ";")
        Dim objDados As New clsDados
        objDados.ExecutarComando(strSQL.ToString())
    End Sub
    ''' <summary>
    ''' Deletes the row whose idtribicms equals midtribicms. The fields of this instance stay as
    ''' they were, so a later Gravar would insert the same values again as a new row under a new
    ''' key.
    ''' </summary>
    Public Sub Excluir()
        Dim strSQL As New System.Text.StringBuilder
        strSQL.Append("Delete From cat.tbtribicms ")
        strSQL.Append(" where idtribicms=")
        strSQL.Append(Me.midtribicms & ";")
        Dim objDados As New clsDados
        objDados.ExecutarComando(strSQL.ToString())
    End Sub
    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim strSQL As New System.Text.StringBuilder
        strSQL.Append("Select * From cat.tbtribicms ")
        strSQL.Append("where " & Campo & " ")
        strSQL.Append(Parametro & " ")
        ' @p0 is the only placeholder in the statement, so exactly one value is passed along with
        ' the text.
        strSQL.Append("@p0")
        Dim strcSQL As String
        strcSQL = strSQL.ToString()
        Dim objTabela As DataSet
        Dim objDados As New clsDados
        objTabela = objDados.RetornarDataSet(strSQL.ToString(), clsDados.ValorDoLiteral(Valor))
        Return objTabela
    End Function
End Class

''' <summary>
''' Vouchers (advances) given to the professionals (tbvales). status 0 open, 1 settled (offset).
''' Each voucher keeps the cash register movement (idcaixamovimento) and the receivable (idcc) it posted.
''' </summary>
Public Class clnVales

    Private midvale As Integer
    Private mdata As Date
    Private mstatus As Integer
    Private mdatacompensacao As Date
    Private mvalor As Decimal
    Private midprofissional As Integer
    Private midcaixamovimento As Integer
    Private midcc As Integer
    Private mNumRegistros As Double

    Public Property idvale() As Integer
        Get
            Return midvale
        End Get
        Set(ByVal Value As Integer)
            midvale = Value
        End Set
    End Property

    Public Property data() As Date
        Get
            Return mdata
        End Get
        Set(ByVal Value As Date)
            mdata = Value
        End Set
    End Property

    Public Property status() As Integer
        Get
            Return mstatus
        End Get
        Set(ByVal Value As Integer)
            mstatus = Value
        End Set
    End Property

    Public Property datacompensacao() As Date
        Get
            Return mdatacompensacao
        End Get
        Set(ByVal Value As Date)
            mdatacompensacao = Value
        End Set
    End Property

    Public Property valor() As Decimal
        Get
            Return mvalor
        End Get
        Set(ByVal Value As Decimal)
            mvalor = Value
        End Set
    End Property

    Public Property idprofissional() As Integer
        Get
            Return midprofissional
        End Get
        Set(ByVal Value As Integer)
            midprofissional = Value
        End Set
    End Property

    Public Property idcaixamovimento() As Integer
        Get
            Return midcaixamovimento
        End Get
        Set(ByVal Value As Integer)
            midcaixamovimento = Value
        End Set
    End Property

    Public Property idcc() As Integer
        Get
            Return midcc
        End Get
        Set(ByVal Value As Integer)
            midcc = Value
        End Set
    End Property

    Public Property NumRegistros() As Double
        Get
            Return mNumRegistros
        End Get
        Set(ByVal Value As Double)
            mNumRegistros = Value
        End Set
    End Property

    ''' <summary>
    ''' Only non-null columns are copied into the fields; a null keeps the value from an earlier
    ''' load, so an instance reused across searches can hold values from two vouchers.
    ''' </summary>
    Private Sub CarregarLinha(ByVal Linha As DataRow)
        If Not IsDBNull(Linha("idvale")) Then midvale = Linha("idvale")
        If Not IsDBNull(Linha("data")) Then mdata = Linha("data")
        If Not IsDBNull(Linha("status")) Then mstatus = Linha("status")
        If Not IsDBNull(Linha("datacompensacao")) Then mdatacompensacao = Linha("datacompensacao")
        If Not IsDBNull(Linha("valor")) Then mvalor = Linha("valor")
        If Not IsDBNull(Linha("idprofissional")) Then midprofissional = Linha("idprofissional")
        If Not IsDBNull(Linha("idcaixamovimento")) Then midcaixamovimento = Linha("idcaixamovimento")
        If Not IsDBNull(Linha("idcc")) Then midcc = Linha("idcc")
    End Sub

    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim Dados As New clsDados
        ' Every method of this class names the table under the fixed schema cat rather than
        ' vNomeEsquema; unlike the other Buscar methods, the searched value goes through
        ' clsDados.ValorDoLiteral before binding.
        Dim ds As DataSet = Dados.RetornarDataSet("Select * From cat.tbvales Where " & Campo & " = @p0", clsDados.ValorDoLiteral(ValorAProcurar))
        NumRegistros = ds.Tables(0).Rows.Count
        ' With no match the fields are left unchanged, so callers should check NumRegistros before
        ' using them.
        If NumRegistros > 0 Then CarregarLinha(ds.Tables(0).Rows(0))
    End Sub

    ''' <summary>The next code the table will give (AUTO_INCREMENT); after Gravar, the code written is BuscarCod - 1.</summary>
    Public Function BuscarCod() As Integer
        Dim Dados As New clsDados
        ' Reads the table's AUTO_INCREMENT counter from information_schema, that is, the code the
        ' next insert would receive, not the largest code in use.
        Dim Cod As Integer = Dados.RetornarNumero("Select AUTO_INCREMENT From information_schema.tables Where table_schema = 'cat' And table_name = 'tbvales'")
        ' A result of 0 is returned as 1, so the method never returns 0.
        If Cod = 0 Then Cod = 1
        Return Cod
    End Function

    Public Sub Gravar()
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Insert Into cat.tbvales (")
        Sql.Append("data, status, datacompensacao, valor, idprofissional, idcaixamovimento, ")
        Sql.Append("idcc")
        If vGerarCodigo Then Sql.Append(", idvale")
        Sql.Append(") Values (")
        Sql.Append("@p0, @p1, @p2, @p3, @p4, @p5, @p6")
        If vGerarCodigo Then Sql.Append(", @p7")
        Sql.Append(")")
        Dim Dados As New clsDados
        ' Values in placeholder order: data @p0, status @p1, datacompensacao @p2, valor @p3,
        ' idprofissional @p4, idcaixamovimento @p5, idcc @p6 and idvale @p7.
        Dados.ExecutarComando(Sql.ToString, _
            mdata, mstatus, mdatacompensacao, mvalor, midprofissional, midcaixamovimento, _
            midcc, midvale)
    End Sub

    Public Sub Editar()
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Update cat.tbvales Set ")
        Sql.Append("data = @p0, status = @p1, datacompensacao = @p2, valor = @p3, idprofissional = @p4, ")
        Sql.Append("idcaixamovimento = @p5, idcc = @p6")
        ' Every column except the key is rewritten from the fields, so the voucher should be
        ' loaded by Buscar before changing some of them, or the rest are overwritten with
        ' defaults.
        Sql.Append(" Where idvale = @p7")
        Dim Dados As New clsDados
        Dados.ExecutarComando(Sql.ToString, _
            mdata, mstatus, mdatacompensacao, mvalor, midprofissional, midcaixamovimento, _
            midcc, midvale)
    End Sub

    Public Sub Excluir()
        Dim Dados As New clsDados
        Dados.ExecutarComando("Delete From cat.tbvales Where idvale = @p0", midvale)
    End Sub

    Public Sub AtualizaIdCaixa(ByVal pIdVale As Integer, ByVal pIdCaixaMovimento As Integer)
        Dim Dados As New clsDados
        Dados.ExecutarComando("Update cat.tbvales Set idcaixamovimento = @p0 Where idvale = @p1", pIdCaixaMovimento, pIdVale)
    End Sub

    ''' <summary>
    ''' Like AtualizaIdCaixa, it only sets the receivable code of voucher pIdVale and leaves the
    ''' loaded fields untouched.
    ''' </summary>
    Public Sub AtualizaIdcc(ByVal pIdVale As Integer, ByVal pIdcc As Integer)
        Dim Dados As New clsDados
        Dados.ExecutarComando("Update cat.tbvales Set idcc = @p0 Where idvale = @p1", pIdcc, pIdVale)
    End Sub

    ''' <summary>Writes the offsetting of voucher idvale: datacompensacao and status.</summary>
    Public Sub CompensaVale()
        Dim Dados As New clsDados
        ' Only the two offset columns are written, from the fields; the caller sets
        ' datacompensacao and status (1 for settled) and idvale beforehand.
        Dados.ExecutarComando("Update cat.tbvales Set datacompensacao = @p0, status = @p1 Where idvale = @p2", mdatacompensacao, mstatus, midvale)
    End Sub

    ''' <summary>The vouchers with the professional's name, for printing.</summary>
    Public Function PesquisarVale(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim Dados As New clsDados
        ' nome comes from tbusuario through a left join, so a voucher whose idprofissional matches
        ' no user still appears, with a null nome; rows come ordered by idvale.
        Return Dados.RetornarDataSet("Select tbvales.*, tbusuario.nome From cat.tbvales tbvales Left Join cat.tbusuario tbusuario On tbusuario.codusuario = tbvales.idprofissional " & _
            "Where " & Campo & " " & Parametro & " @p0 Order By tbvales.idvale", clsDados.ValorDoLiteral(Valor))
    End Function

End Class

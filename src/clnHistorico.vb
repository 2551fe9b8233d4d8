''' <summary>
''' History of the contacts with the client about a service order (tbhistorico): date, time, user, subject and text.
''' </summary>
Public Class clnHistorico

    ''' <summary>
    ''' Key of the record. Buscar fills it, and Editar and Excluir use it to pick the row. Gravar
    ''' does not send it, so the database gives the code and this field keeps whatever it held
    ''' before the insert.
    ''' </summary>
    Private midhistorico As Integer
    Private midos As Integer
    Private midcliente As Integer
    Private musuario_contato As Integer
    Private mdata_contato As Date
    Private mhorario_contato As String = ""
    Private massunto As Integer
    Private mtexto As String = ""
    ''' <summary>
    ''' Row count of the last Buscar. 0 means nothing was found, and then every other field keeps
    ''' the value it had before the call.
    ''' </summary>
    Private mNumRegistros As Double

    Public Property idhistorico() As Integer
        Get
            Return midhistorico
        End Get
        Set(ByVal Value As Integer)
            midhistorico = Value
        End Set
    End Property

    Public Property idos() As Integer
        Get
            Return midos
        End Get
        Set(ByVal Value As Integer)
            midos = Value
        End Set
    End Property

    Public Property idcliente() As Integer
        Get
            Return midcliente
        End Get
        Set(ByVal Value As Integer)
            midcliente = Value
        End Set
    End Property

    Public Property usuario_contato() As Integer
        Get
            Return musuario_contato
        End Get
        Set(ByVal Value As Integer)
            musuario_contato = Value
        End Set
    End Property

    Public Property data_contato() As Date
        Get
            Return mdata_contato
        End Get
        Set(ByVal Value As Date)
            mdata_contato = Value
        End Set
    End Property

    Public Property horario_contato() As String
        Get
            Return mhorario_contato
        End Get
        Set(ByVal Value As String)
            mhorario_contato = Value
        End Set
    End Property

    Public Property assunto() As Integer
        Get
            Return massunto
        End Get
        Set(ByVal Value As Integer)
            massunto = Value
        End Set
    End Property

    Public Property texto() As String
        Get
            Return mtexto
        End Get
        Set(ByVal Value As String)
            mtexto = Value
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
    ''' Copies the row's columns into the fields. A null column leaves its field untouched, so an
    ''' instance reused for a second search can keep a value from the first record.
    ''' </summary>
    Private Sub CarregarLinha(ByVal Linha As DataRow)
        If Not IsDBNull(Linha("idhistorico")) Then midhistorico = Linha("idhistorico")
        If Not IsDBNull(Linha("idos")) Then midos = Linha("idos")
        If Not IsDBNull(Linha("idcliente")) Then midcliente = Linha("idcliente")
        If Not IsDBNull(Linha("usuario_contato")) Then musuario_contato = Linha("usuario_contato")
        If Not IsDBNull(Linha("data_contato")) Then mdata_contato = Linha("data_contato")
        If Not IsDBNull(Linha("horario_contato")) Then mhorario_contato = Linha("horario_contato")
        If Not IsDBNull(Linha("assunto")) Then massunto = Linha("assunto")
        If Not IsDBNull(Linha("texto")) Then mtexto = Linha("texto")
    End Sub

    ''' <summary>
    ''' Campo goes into the SQL text as written, so it must be a column of tbhistorico. Only the
    ''' first row is loaded. Searching by idos where a service order has 3 contacts gives
    ''' NumRegistros 3 and loads one of them, with no Order By to say which.
    ''' </summary>
    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim Dados As New clsDados
        Dim ds As DataSet = Dados.RetornarDataSet("Select * From cat.tbhistorico Where " & Campo & " = @p0", clsDados.ValorDoLiteral(ValorAProcurar))
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros > 0 Then CarregarLinha(ds.Tables(0).Rows(0))
    End Sub

    ''' <summary>
    ''' Inserts a new record from the fields. The new idhistorico is not read back, so Editar or
    ''' Excluir on this instance right after Gravar still use the old midhistorico, not the new
    ''' row's code.
    ''' </summary>
    Public Sub Gravar()
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Insert Into cat.tbhistorico (")
        Sql.Append("idos, idcliente, usuario_contato, data_contato, horario_contato, assunto, ")
        Sql.Append("texto")
        Sql.Append(") Values (")
        ' The seven values passed below fill @p0 to @p6 in this order, so a new column must be
        ' added to both lists at the same position.
        Sql.Append("@p0, @p1, @p2, @p3, @p4, @p5, @p6")
        Sql.Append(")")
        Dim Dados As New clsDados
        Dados.ExecutarComando(Sql.ToString, _
            midos, midcliente, musuario_contato, mdata_contato, mhorario_contato, massunto, _
            mtexto)
    End Sub

    ''' <summary>
    ''' Overwrites all seven columns with the fields, so load the record with Buscar first. Fields
    ''' never set go out as 0, an empty string or the default Date.
    ''' </summary>
    Public Sub Editar()
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Update cat.tbhistorico Set ")
        Sql.Append("idos = @p0, idcliente = @p1, usuario_contato = @p2, data_contato = @p3, horario_contato = @p4, ")
        Sql.Append("assunto = @p5, texto = @p6")
        Sql.Append(" Where idhistorico = @p7")
        Dim Dados As New clsDados
        Dados.ExecutarComando(Sql.ToString, _
            midos, midcliente, musuario_contato, mdata_contato, mhorario_contato, massunto, _
            mtexto, midhistorico)
    End Sub

    Public Sub Excluir()
        Dim Dados As New clsDados
        Dados.ExecutarComando("Delete From cat.tbhistorico Where idhistorico = @p0", midhistorico)
    End Sub

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim Dados As New clsDados
        Return Dados.RetornarDataSet("Select * From cat.tbhistorico Where " & Campo & " " & Parametro & " @p0 Order By data_contato, horario_contato, idhistorico", clsDados.ValorDoLiteral(Valor))
    End Function

End Class

''' <summary>
''' Holds one row of cat.tbprodutosipi in private fields exposed as plain properties, and moves it
''' to and from the database through clsDados. Buscar fills the properties from the first row that
''' matches one column and records the match count in NumRegistros. Gravar inserts the current
''' values, Editar overwrites every column of the row whose idprodutosipi matches, and Excluir
''' deletes that row. Because update and delete both key on idprodutosipi, it must be set, by Buscar
''' or directly, before they are called. Pesquisar and BuscarCod only read and leave the properties
''' untouched; each method builds its own SQL text and its own clsDados.
''' </summary>
Public Class clnProdutosipi

    ''' <summary>
    ''' Row key: Gravar never writes it, while Editar and Excluir use only it in their where clause.
    ''' </summary>
    Private midprodutosipi As Integer
    Private mcodproduto As Integer
    Private midtribipi As Integer
    Private mtipocalcipi As Integer
    Private mvbcipi As Decimal
    Private mpipi As Decimal
    Private mqunid As Decimal
    Private mvunid As Decimal
    Private mclenq As String
    Private mcnpjprodutor As String
    Private mcselo As String
    Private mqselo As Integer
    Private mcenq As String
    Private mdatainicio As Date
    Private mdatafinal As Date
    ''' <summary>
    ''' Row count from the last Buscar call; no other method changes it, so it keeps its old value
    ''' until Buscar runs again.
    ''' </summary>
    Private mNumRegistros As Double

    Public Property idprodutosipi() As Integer
        Get
            Return midprodutosipi
        End Get
        Set(ByVal Value As Integer)
            midprodutosipi = Value
        End Set
    End Property
    Public Property codproduto() As Integer
        Get
            Return mcodproduto
        End Get
        Set(ByVal Value As Integer)
            mcodproduto = Value
        End Set
    End Property
    Public Property idtribipi() As Integer
        Get
            Return midtribipi
        End Get
        Set(ByVal Value As Integer)
            midtribipi = Value
        End Set
    End Property
    Public Property tipocalcipi() As Integer
        Get
            Return mtipocalcipi
        End Get
        Set(ByVal Value As Integer)
            mtipocalcipi = Value
        End Set
    End Property
    Public Property vbcipi() As Decimal
        Get
            Return mvbcipi
        End Get
        Set(ByVal Value As Decimal)
            mvbcipi = Value
        End Set
    End Property
    Public Property pipi() As Decimal
        Get
            Return mpipi
        End Get
        Set(ByVal Value As Decimal)
            mpipi = Value
        End Set
    End Property
    Public Property qunid() As Decimal
        Get
            Return mqunid
        End Get
        Set(ByVal Value As Decimal)
            mqunid = Value
        End Set
    End Property
    Public Property vunid() As Decimal
        Get
            Return mvunid
        End Get
        Set(ByVal Value As Decimal)
            mvunid = Value
        End Set
    End Property
    Public Property clenq() As String
        Get
            Return mclenq
        End Get
        Set(ByVal Value As String)
            mclenq = Value
        End Set
    End Property
    Public Property cnpjprodutor() As String
        Get
            Return mcnpjprodutor
        End Get
        Set(ByVal Value As String)
            mcnpjprodutor = Value
        End Set
    End Property
    Public Property cselo() As String
        Get
            Return mcselo
        End Get
        Set(ByVal Value As String)
            mcselo = Value
        End Set
    End Property
    Public Property qselo() As Integer
        Get
            Return mqselo
        End Get
        Set(ByVal Value As Integer)
            mqselo = Value
        End Set
    End Property
    Public Property cenq() As String
        Get
            Return mcenq
        End Get
        Set(ByVal Value As String)
            mcenq = Value
        End Set
    End Property
    Public Property datainicio() As Date
        Get
            Return mdatainicio
        End Get
        Set(ByVal Value As Date)
            mdatainicio = Value
        End Set
    End Property
    Public Property datafinal() As Date
        Get
            Return mdatafinal
        End Get
        Set(ByVal Value As Date)
            mdatafinal = Value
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
    ''' Returns the highest existing idprodutosipi, not the next free one: with ids 3, 7 and 12 the
    ''' query orders descending, takes 12, and 12 is returned.
    ''' </summary>
    Public Function BuscarCod() As Integer
        Dim Comando As String = "Select idprodutosipi From cat.tbprodutosipi order by idprodutosipi desc limit 1"
        Dim Cod As Integer
        Dim banco As New clsDados
        Cod = banco.RetornarIdNumerico(Comando)
        ' A result of 0 from RetornarIdNumerico is reported as 1 instead, so callers never receive
        ' 0 from this method.
        If (Cod = 0) Then
            Cod = 1
        End If
        Return Cod
    End Function

    ''' <summary>
    ''' Campo is placed into the SQL text as written, so it must be a real column name of the table.
    ''' A Nothing value fails at GetType before any query is built.
    ''' </summary>
    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim Tipo As Type = ValorAProcurar.GetType
        Dim Comando As String
        ' The choice rests on the runtime type's full name, so only String and Char values get
        ' quotes; every other type goes in bare.
        If Tipo.ToString = "System.String" Or Tipo.ToString = "System.Char" Then
            ' Embedded quotes are doubled to stay inside the literal: a value of O'Neil becomes
            ' 'O''Neil'.
            Comando = "Select * From cat.tbprodutosipi Where " & Campo & "='" & Replace(ValorAProcurar, "'", "''") & "'"
        Else
            ' Numbers and other values are joined through their default string conversion, so the
            ' text produced must read as valid SQL for that column.
            Comando = "Select * From cat.tbprodutosipi Where " & Campo & "=" & ValorAProcurar & ""
        End If
        Dim banco As New clsDados
        Dim RegistroBD As DataSet
        RegistroBD = banco.RetornarDataSet(Comando)
        ' Only the first row is copied into the properties even when several match; NumRegistros
        ' still reports the full count.
        NumRegistros = RegistroBD.Tables(0).Rows.Count
        ' With no match nothing but NumRegistros changes, so the properties keep whatever they
        ' held before.
        If (NumRegistros > 0) Then
            ' A null column is skipped rather than cleared, so that property keeps its value from
            ' an earlier load or assignment.
            If IsDBNull(RegistroBD.Tables(0).Rows(0)("idprodutosipi")) = False Then
                idprodutosipi = RegistroBD.Tables(0).Rows(0)("idprodutosipi")
            End If

            If IsDBNull(RegistroBD.Tables(0).Rows(0)("codproduto")) = False Then
                codproduto = RegistroBD.Tables(0).Rows(0)("codproduto")
            End If

            If IsDBNull(RegistroBD.Tables(0).Rows(0)("idtribipi")) = False Then
                idtribipi = RegistroBD.Tables(0).Rows(0)("idtribipi")
            End If

            If IsDBNull(RegistroBD.Tables(0).Rows(0)("tipocalcipi")) = False Then
                tipocalcipi = RegistroBD.Tables(0).Rows(0)("tipocalcipi")
            End If

            If IsDBNull(RegistroBD.Tables(0).Rows(0)("vbcipi")) = False Then
                vbcipi = RegistroBD.Tables(0).Rows(0)("vbcipi")
            End If

            If IsDBNull(RegistroBD.Tables(0).Rows(0)("pipi")) = False Then
                pipi = RegistroBD.Tables(0).Rows(0)("pipi")
            End If

            If IsDBNull(RegistroBD.Tables(0).Rows(0)("qunid")) = False Then
                qunid = RegistroBD.Tables(0).Rows(0)("qunid")
            End If

            If IsDBNull(RegistroBD.Tables(0).Rows(0)("vunid")) = False Then
                vunid = RegistroBD.Tables(0).Rows(0)("vunid")
            End If

            If IsDBNull(RegistroBD.Tables(0).Rows(0)("clenq")) = False Then
                clenq = RegistroBD.Tables(0).Rows(0)("clenq")
            End If

            If IsDBNull(RegistroBD.Tables(0).Rows(0)("cnpjprodutor")) = False Then
                cnpjprodutor = RegistroBD.Tables(0).Rows(0)("cnpjprodutor")
            End If

            If IsDBNull(RegistroBD.Tables(0).Rows(0)("cselo")) = False Then
                cselo = RegistroBD.Tables(0).Rows(0)("cselo")
            End If

            If IsDBNull(RegistroBD.Tables(0).Rows(0)("qselo")) = False Then
                qselo = RegistroBD.Tables(0).Rows(0)("qselo")
            End If

            If IsDBNull(RegistroBD.Tables(0).Rows(0)("cenq")) = False Then
                cenq = RegistroBD.Tables(0).Rows(0)("cenq")
            End If

            If IsDBNull(RegistroBD.Tables(0).Rows(0)("datainicio")) = False Then
                datainicio = RegistroBD.Tables(0).Rows(0)("datainicio")
            End If

            If IsDBNull(RegistroBD.Tables(0).Rows(0)("datafinal")) = False Then
                datafinal = RegistroBD.Tables(0).Rows(0)("datafinal")
            End If

        End If
    End Sub

    ''' <summary>
    ''' Inserts a new row from the current field values. The column list leaves out idprodutosipi,
    ''' so the new row takes that column's table default and this object's midprodutosipi is not
    ''' updated.
    ''' </summary>
    Public Sub Gravar()
        Dim SQL As New System.Text.StringBuilder
        SQL.Append("insert into cat.tbprodutosipi ")
        SQL.Append(" (")
	' The 14 column names here must stay in the same order as the 14 values appended below; adding
	' a column means adding it in both lists.
	SQL.Append("codproduto")
        SQL.Append(", ")
	SQL.Append("idtribipi")
        SQL.Append(", ")
	SQL.Append("tipocalcipi")
        SQL.Append(", ")
	SQL.Append("vbcipi")
        SQL.Append(", ")
	SQL.Append("pipi")
        SQL.Append(", ")
	SQL.Append("qunid")
        SQL.Append(", ")
	SQL.Append("vunid")
        SQL.Append(", ")
	SQL.Append("clenq")
        SQL.Append(", ")
	SQL.Append("cnpjprodutor")
        SQL.Append(", ")
	SQL.Append("cselo")
        SQL.Append(", ")
	SQL.Append("qselo")
        SQL.Append(", ")
	SQL.Append("cenq")
        SQL.Append(", ")
	SQL.Append("datainicio")
        SQL.Append(", ")
	SQL.Append("datafinal") 
        SQL.Append(") ")
        SQL.Append(" VALUES (")

        ' Integer fields go in unquoted through the builder's own number formatting.
        SQL.Append(mcodproduto)
        SQL.Append(", ")
        SQL.Append(midtribipi)
        SQL.Append(", ")
        SQL.Append(mtipocalcipi)
        SQL.Append(", ")
        ' Each decimal is converted with ToString and passed through FormatoDecimalSql, then
        ' appended without quotes, so that helper's output must already be a bare numeric literal.
        Dim valorMVBCIPI As String = mvbcipi.ToString
        valorMVBCIPI = modMileRo.FormatoDecimalSql(valorMVBCIPI)
        SQL.Append(valorMVBCIPI)
        SQL.Append(", ")
        Dim valorMPIPI As String = mpipi.ToString
        valorMPIPI = modMileRo.FormatoDecimalSql(valorMPIPI)
        SQL.Append(valorMPIPI)
        SQL.Append(", ")
        Dim valorMQUNID As String = mqunid.ToString
        valorMQUNID = modMileRo.FormatoDecimalSql(valorMQUNID)
        SQL.Append(valorMQUNID)
        SQL.Append(", ")
        Dim valorMVUNID As String = mvunid.ToString
        valorMVUNID = modMileRo.FormatoDecimalSql(valorMVUNID)
        SQL.Append(valorMVUNID)
        SQL.Append(", ")
        ' Single quotes are removed rather than doubled, unlike in Buscar: a stored value of AB'C
        ' becomes ABC.
        SQL.Append("'" & Replace(mclenq, "'", "") & "'")
        SQL.Append(", ")
        SQL.Append("'" & Replace(mcnpjprodutor, "'", "") & "'")
        SQL.Append(", ")
        SQL.Append("'" & Replace(mcselo, "'", "") & "'")
        SQL.Append(", ")
        SQL.Append(mqselo)
        SQL.Append(", ")
        SQL.Append("'" & Replace(mcenq, "'", "") & "'")
        SQL.Append(", ")
        ' No quotes are added around the date, so any quoting the column needs must come from
        ' FormatoDataSql.
        SQL.Append("" & modMileRo.FormatoDataSql(mdatainicio) & "")
        SQL.Append(", ")
        SQL.Append("" & modMileRo.FormatoDataSql(mdatafinal) & "")
        SQL.Append(");")
        Dim banco As New clsDados
        banco.ExecutarComando(SQL.ToString)
    End Sub

    ''' <summary>
    ''' Writes every column from the current fields, so a caller that changes one property should
    ''' load the row with Buscar first, or the unset fields overwrite the stored ones with their
    ''' defaults.
    ''' </summary>
    Public Sub Editar()
        Dim SQL As New System.Text.StringBuilder

        SQL.Append("Update cat.tbprodutosipi ")
        SQL.Append("set ")
        SQL.Append("codproduto=")
        SQL.Append(mcodproduto)
        SQL.Append(", ")
        SQL.Append("idtribipi=")
        SQL.Append(midtribipi)
        SQL.Append(", ")
        SQL.Append("tipocalcipi=")
        SQL.Append(mtipocalcipi)
        SQL.Append(", ")
        Dim valorMVBCIPI As String = mvbcipi.ToString
        valorMVBCIPI = modMileRo.FormatoDecimalSql(valorMVBCIPI)
        SQL.Append("vbcipi=")
        SQL.Append(valorMVBCIPI)
        SQL.Append(", ")
        Dim valorMPIPI As String = mpipi.ToString
        valorMPIPI = modMileRo.FormatoDecimalSql(valorMPIPI)
        SQL.Append("pipi=")
        SQL.Append(valorMPIPI)
        SQL.Append(", ")
        Dim valorMQUNID As String = mqunid.ToString
        valorMQUNID = modMileRo.FormatoDecimalSql(valorMQUNID)
        SQL.Append("qunid=")
        SQL.Append(valorMQUNID)
        SQL.Append(", ")
        Dim valorMVUNID As String = mvunid.ToString
        valorMVUNID = modMileRo.FormatoDecimalSql(valorMVUNID)
        SQL.Append("vunid=")
        SQL.Append(valorMVUNID)
        SQL.Append(", ")
        SQL.Append("clenq=")
        ' String columns lose their single quotes here exactly as in Gravar.
        SQL.Append("'" & Replace(mclenq, "'", "") & "'")
        SQL.Append(", ")
        SQL.Append("cnpjprodutor=")
        SQL.Append("'" & Replace(mcnpjprodutor, "'", "") & "'")
        SQL.Append(", ")
        SQL.Append("cselo=")
        SQL.Append("'" & Replace(mcselo, "'", "") & "'")
        SQL.Append(", ")
        SQL.Append("qselo=")
        SQL.Append(mqselo)
        SQL.Append(", ")
        SQL.Append("cenq=")
        SQL.Append("'" & Replace(mcenq, "'", "") & "'")
        SQL.Append(", ")
        SQL.Append("datainicio=")
        SQL.Append(modMileRo.FormatoDataSql(mdatainicio))
        SQL.Append(", ")
        SQL.Append("datafinal=")
        SQL.Append(modMileRo.FormatoDataSql(mdatafinal))
        ' The row is chosen by midprodutosipi alone; when no row has that id, the statement
        ' changes nothing.
        SQL.Append(" where idprodutosipi=")
        SQL.Append(midprodutosipi & ";")

        Dim banco As New clsDados
        banco.ExecutarComando(SQL.ToString)
    End Sub

    ''' <summary>
    ''' Deletes only the row whose id equals midprodutosipi; the properties keep their values
    ''' afterwards, so Gravar could insert them again as a new row.
    ''' </summary>
    Public Sub Excluir()
        Dim SQL As New System.Text.StringBuilder
        SQL.Append("Delete From cat.tbprodutosipi ")
        SQL.Append(" where idprodutosipi=")
        SQL.Append(midprodutosipi & ";")

        Dim banco As New clsDados
        banco.ExecutarComando(SQL.ToString)
    End Sub

    ''' <summary>
    ''' Runs a search and returns the DataSet as is, without filling the properties or NumRegistros.
    ''' </summary>
    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim SQL As New System.Text.StringBuilder
        SQL.Append("Select * From cat.tbprodutosipi ")
        ' Campo and Parametro are joined as text, so Parametro must be a SQL operator. For
        ' example, codproduto and = give "where codproduto = @p0".
        SQL.Append("where " & Campo & " ")
        SQL.Append(Parametro & " ")
        SQL.Append("@p0")
        Dim Comando As String = SQL.ToString
        Dim banco As New clsDados
        Dim RegistroBD As DataSet
        ' Only Valor travels as a parameter, converted by ValorDoLiteral and bound to the @p0
        ' placeholder.
        RegistroBD = banco.RetornarDataSet(SQL.ToString, clsDados.ValorDoLiteral(Valor))
        Return RegistroBD
    End Function
End Class

''' <summary>
''' Maps one row of cat.tbitemnfecofins onto private fields exposed through plain properties, and
''' moves it to and from the database by building SQL text that a new clsDados instance runs in each
''' method. Buscar fills the properties from the first row matching one column. Gravar inserts the
''' current values, and Editar writes them back. Excluir deletes rows, and both Editar and Excluir
''' select their rows by idnfeitens rather than by iditemnfecofins. criar copies a
''' cat.tbprodutoscofins row into this table without reading or changing the object's fields, and
''' Pesquisar returns matching rows as a DataSet instead of loading them.
''' </summary>
Public Class clnItemnfecofins
    ''' <summary>
    ''' Row key filled only by Buscar; Gravar and criar never write it, and neither Editar nor
    ''' Excluir uses it to choose rows.
    ''' </summary>
    Private miditemnfecofins As Integer
    ''' <summary>
    ''' Item reference that Editar and Excluir use as their filter, so every row sharing this value
    ''' is affected by them.
    ''' </summary>
    Private midnfeitens As Integer
    Private midtribcofins As Integer
    Private mtipocalccofinsprod As Integer
    Private mtipocalcsttribtcofins As Integer
    Private mvbccofins As Decimal
    Private mpcofins As Decimal
    Private mvaliqprodcofins As Decimal
    Private mqbcprodcofins As Decimal
    ''' <summary>
    ''' Stays DateTime.MinValue unless set or loaded, and Gravar and Editar still pass it to
    ''' FormatoDataSql in that case.
    ''' </summary>
    Private mdatainicio As DateTime
    Private mdatafinal As DateTime
    ''' <summary>
    ''' Buscar stores the matched row count here, so callers can test it for zero to learn whether
    ''' the other properties were loaded.
    ''' </summary>
    Private mNumRegistros As Double
    Public Property iditemnfecofins() As Integer
        Get
            Return miditemnfecofins
        End Get
        Set(value As Integer)
            miditemnfecofins = value
        End Set
    End Property
    Public Property idnfeitens() As Integer
        Get
            Return midnfeitens
        End Get
        Set(value As Integer)
            midnfeitens = value
        End Set
    End Property
    Public Property idtribcofins() As Integer
        Get
            Return midtribcofins
        End Get
        Set(value As Integer)
            midtribcofins = value
        End Set
    End Property
    Public Property tipocalccofinsprod() As Integer
        Get
            Return mtipocalccofinsprod
        End Get
        Set(value As Integer)
            mtipocalccofinsprod = value
        End Set
    End Property
    Public Property tipocalcsttribtcofins() As Integer
        Get
            Return mtipocalcsttribtcofins
        End Get
        Set(value As Integer)
            mtipocalcsttribtcofins = value
        End Set
    End Property
    Public Property vbccofins() As Decimal
        Get
            Return mvbccofins
        End Get
        Set(value As Decimal)
            mvbccofins = value
        End Set
    End Property
    Public Property pcofins() As Decimal
        Get
            Return mpcofins
        End Get
        Set(value As Decimal)
            mpcofins = value
        End Set
    End Property
    Public Property valiqprodcofins() As Decimal
        Get
            Return mvaliqprodcofins
        End Get
        Set(value As Decimal)
            mvaliqprodcofins = value
        End Set
    End Property
    Public Property qbcprodcofins() As Decimal
        Get
            Return mqbcprodcofins
        End Get
        Set(value As Decimal)
            mqbcprodcofins = value
        End Set
    End Property
    Public Property datainicio() As DateTime
        Get
            Return mdatainicio
        End Get
        Set(value As DateTime)
            mdatainicio = value
        End Set
    End Property
    Public Property datafinal() As DateTime
        Get
            Return mdatafinal
        End Get
        Set(value As DateTime)
            mdatafinal = value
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
    Public Function BuscarCod() As Integer
        ' Reads the highest existing key, not the next free one: with keys up to 57 the function
        ' returns 57.
        Dim strSQL As String = "Select iditemnfecofins From cat.tbitemnfecofins order by iditemnfecofins desc limit 1"
        Dim db As New clsDados
        Dim xCod As Integer = db.RetornarIdNumerico(strSQL)
        ' A 0 from RetornarIdNumerico is turned into 1, so the function never returns 0.
        If xCod = 0 Then
            xCod = 1
        End If
        BuscarCod = xCod
    End Function

    ''' <summary>
    ''' Campo is placed into the SQL text as the column name, and the runtime type of ValorAProcurar
    ''' decides the quoting; passing Nothing makes GetType throw before any query runs.
    ''' </summary>
    Public Sub Buscar(Campo As String, ValorAProcurar As Object)
        Dim strSQL As String
        Dim tipo As System.Type = ValorAProcurar.GetType()
        ' Strings and chars are quoted, with each single quote doubled: the text it's becomes
        ' 'it''s'.
        If tipo.ToString = "System.String" Or tipo.ToString = "System.Char" Then
            strSQL = "Select * From cat.tbitemnfecofins Where " & Campo & "='" & Replace(CStr(ValorAProcurar), "'", "''") & "'"
        Else
            ' Other types are concatenated unquoted through their default string conversion, so
            ' Campo idnfeitens with the Integer 42 yields Where idnfeitens=42.
            strSQL = "Select * From cat.tbitemnfecofins Where " & Campo & "=" & ValorAProcurar & ""
        End If
        Dim rsDomain As DataSet
        Dim db As New clsDados
        rsDomain = db.RetornarDataSet(strSQL)
        ' Set before the row check, so a search with no match leaves NumRegistros at 0 while every
        ' other property keeps its earlier value.
        Me.NumRegistros = rsDomain.Tables(0).Rows.Count
        If Me.NumRegistros > 0 Then
            ' Only the first row is copied even when several match; a DBNull column is skipped,
            ' leaving the property's previous value in place rather than clearing it.
            If Not IsDBNull(rsDomain.Tables(0).Rows(0).Item("iditemnfecofins")) Then Me.iditemnfecofins = rsDomain.Tables(0).Rows(0).Item("iditemnfecofins")
            If Not IsDBNull(rsDomain.Tables(0).Rows(0).Item("idnfeitens")) Then Me.idnfeitens = rsDomain.Tables(0).Rows(0).Item("idnfeitens")
            If Not IsDBNull(rsDomain.Tables(0).Rows(0).Item("idtribcofins")) Then Me.idtribcofins = rsDomain.Tables(0).Rows(0).Item("idtribcofins")
            If Not IsDBNull(rsDomain.Tables(0).Rows(0).Item("tipocalccofinsprod")) Then Me.tipocalccofinsprod = rsDomain.Tables(0).Rows(0).Item("tipocalccofinsprod")
            If Not IsDBNull(rsDomain.Tables(0).Rows(0).Item("tipocalcsttribtcofins")) Then Me.tipocalcsttribtcofins = rsDomain.Tables(0).Rows(0).Item("tipocalcsttribtcofins")
            If Not IsDBNull(rsDomain.Tables(0).Rows(0).Item("vbccofins")) Then Me.vbccofins = rsDomain.Tables(0).Rows(0).Item("vbccofins")
            If Not IsDBNull(rsDomain.Tables(0).Rows(0).Item("pcofins")) Then Me.pcofins = rsDomain.Tables(0).Rows(0).Item("pcofins")
            If Not IsDBNull(rsDomain.Tables(0).Rows(0).Item("valiqprodcofins")) Then Me.valiqprodcofins = rsDomain.Tables(0).Rows(0).Item("valiqprodcofins")
            If Not IsDBNull(rsDomain.Tables(0).Rows(0).Item("qbcprodcofins")) Then Me.qbcprodcofins = rsDomain.Tables(0).Rows(0).Item("qbcprodcofins")
            If Not IsDBNull(rsDomain.Tables(0).Rows(0).Item("datainicio")) Then Me.datainicio = rsDomain.Tables(0).Rows(0).Item("datainicio")
            If Not IsDBNull(rsDomain.Tables(0).Rows(0).Item("datafinal")) Then Me.datafinal = rsDomain.Tables(0).Rows(0).Item("datafinal")
        End If
    End Sub

    ''' <summary>
    ''' Inserts a new row from the current property values; the column list and the VALUES list are
    ''' built in the same order and must stay aligned if a column is added.
    ''' </summary>
    Public Sub Gravar()
        Dim sSQL As New Text.StringBuilder
        sSQL.Append("insert into cat.tbitemnfecofins ")
        sSQL.Append(" (")
        sSQL.Append("idnfeitens")
        sSQL.Append(", ")
        sSQL.Append("idtribcofins")
        sSQL.Append(", ")
        sSQL.Append("tipocalccofinsprod")
        sSQL.Append(", ")
        sSQL.Append("tipocalcsttribtcofins")
        sSQL.Append(", ")
        sSQL.Append("vbccofins")
        sSQL.Append(", ")
        sSQL.Append("pcofins")
        sSQL.Append(", ")
        sSQL.Append("valiqprodcofins")
        sSQL.Append(", ")
        sSQL.Append("qbcprodcofins")
        sSQL.Append(", ")
        sSQL.Append("datainicio")
        sSQL.Append(", ")
        sSQL.Append("datafinal")
        sSQL.Append(") ")
        sSQL.Append(" VALUES (")
        ' Integer fields are appended unquoted through implicit string conversion.
        sSQL.Append("" & midnfeitens & "")
        sSQL.Append(", ")
        sSQL.Append("" & midtribcofins & "")
        sSQL.Append(", ")
        sSQL.Append("" & mtipocalccofinsprod & "")
        sSQL.Append(", ")
        sSQL.Append("" & mtipocalcsttribtcofins & "")
        sSQL.Append(", ")
        ' Each Decimal goes through ToString and then FormatoDecimalSql, and the result is
        ' appended as returned.
        Dim xvbccofins As String = mvbccofins.ToString
        xvbccofins = FormatoDecimalSql(xvbccofins)
        sSQL.Append("" & xvbccofins & "")
        sSQL.Append(", ")
        Dim xpcofins As String = mpcofins.ToString
        xpcofins = FormatoDecimalSql(xpcofins)
        sSQL.Append("" & xpcofins & "")
        sSQL.Append(", ")
        Dim xvaliqprodcofins As String = mvaliqprodcofins.ToString
        xvaliqprodcofins = FormatoDecimalSql(xvaliqprodcofins)
        sSQL.Append("" & xvaliqprodcofins & "")
        sSQL.Append(", ")
        Dim xqbcprodcofins As String = mqbcprodcofins.ToString
        xqbcprodcofins = FormatoDecimalSql(xqbcprodcofins)
        sSQL.Append("" & xqbcprodcofins & "")
        sSQL.Append(", ")
        ' Dates are appended exactly as FormatoDataSql returns them, with no quotes added here.
        sSQL.Append("" & FormatoDataSql(mdatainicio) & "")
        sSQL.Append(", ")
        sSQL.Append("" & FormatoDataSql(mdatafinal) & "")
        sSQL.Append(");")
        Dim db As New clsDados
        db.ExecutarComando(sSQL.ToString)
    End Sub
    ''' <summary>
    ''' Copies the data of one cat.tbprodutoscofins row into a new row here for item pidnfeitens;
    ''' the object's own fields are neither read nor updated.
    ''' </summary>
    Public Sub criar(pidprodutoscofins As Integer, pidnfeitens As Integer)
        Dim sSQL As New Text.StringBuilder
        sSQL.Append("insert into cat.tbitemnfecofins ")
        sSQL.Append(" (")
        sSQL.Append("idnfeitens")
        sSQL.Append(", ")
        sSQL.Append("idtribcofins")
        sSQL.Append(", ")
        sSQL.Append("tipocalccofinsprod")
        sSQL.Append(", ")
        sSQL.Append("tipocalcsttribtcofins")
        sSQL.Append(", ")
        sSQL.Append("vbccofins")
        sSQL.Append(", ")
        sSQL.Append("pcofins")
        sSQL.Append(", ")
        sSQL.Append("valiqprodcofins")
        sSQL.Append(", ")
        sSQL.Append("qbcprodcofins")
        sSQL.Append(", ")
        sSQL.Append("datainicio")
        sSQL.Append(", ")
        sSQL.Append("datafinal")
        sSQL.Append(") ")
        ' INSERT ... SELECT adds one row per matching source row, so an unknown pidprodutoscofins
        ' inserts nothing without an error from the empty selection.
        sSQL.Append(" SELECT ")
        ' The item id is written as a constant in the select list, while the other nine columns
        ' are taken by name from the source table in the same order as the target list.
        sSQL.Append(pidnfeitens)
        sSQL.Append(", ")
        sSQL.Append("idtribcofins")
        sSQL.Append(", ")
        sSQL.Append("tipocalccofinsprod")
        sSQL.Append(", ")
        sSQL.Append("tipocalcsttribtcofins")
        sSQL.Append(", ")
        sSQL.Append("vbccofins")
        sSQL.Append(", ")
        sSQL.Append("pcofins")
        sSQL.Append(", ")
        sSQL.Append("valiqprodcofins")
        sSQL.Append(", ")
        sSQL.Append("qbcprodcofins")
        sSQL.Append(", ")
        sSQL.Append("datainicio")
        sSQL.Append(", ")
        ' The trailing space keeps the column name apart from the following from keyword.
        sSQL.Append("datafinal ")
        sSQL.Append("from cat.tbprodutoscofins where idprodutoscofins = " & pidprodutoscofins & "")
        sSQL.Append(";")
        Dim db As New clsDados
        db.ExecutarComando(sSQL.ToString)
    End Sub
    ''' <summary>
    ''' Overwrites every column from the current properties on all rows whose idnfeitens equals the
    ''' current value, not just the row identified by iditemnfecofins.
    ''' </summary>
    Public Sub Editar()
        Dim sSQL As New Text.StringBuilder
        sSQL.Append("Update cat.tbitemnfecofins ")
        sSQL.Append("set ")
        sSQL.Append("idnfeitens=")
        sSQL.Append("" & midnfeitens & "")
        sSQL.Append(", ")
        sSQL.Append("idtribcofins=")
        sSQL.Append("" & midtribcofins & "")
        sSQL.Append(", ")
        sSQL.Append("tipocalccofinsprod=")
        sSQL.Append("" & mtipocalccofinsprod & "")
        sSQL.Append(", ")
        sSQL.Append("tipocalcsttribtcofins=")
        sSQL.Append("" & mtipocalcsttribtcofins & "")
        sSQL.Append(", ")
        Dim xvbccofins As String = mvbccofins.ToString
        xvbccofins = FormatoDecimalSql(xvbccofins)
        sSQL.Append("vbccofins=")
        sSQL.Append("" & xvbccofins & "")
        sSQL.Append(", ")
        Dim xpcofins As String = mpcofins.ToString
        xpcofins = FormatoDecimalSql(xpcofins)
        sSQL.Append("pcofins=")
        sSQL.Append("" & xpcofins & "")
        sSQL.Append(", ")
        Dim xvaliqprodcofins As String = mvaliqprodcofins.ToString
        xvaliqprodcofins = FormatoDecimalSql(xvaliqprodcofins)
        sSQL.Append("valiqprodcofins=")
        sSQL.Append("" & xvaliqprodcofins & "")
        sSQL.Append(", ")
        Dim xqbcprodcofins As String = mqbcprodcofins.ToString
        xqbcprodcofins = FormatoDecimalSql(xqbcprodcofins)
        sSQL.Append("qbcprodcofins=")
        sSQL.Append("" & xqbcprodcofins & "")
        sSQL.Append(", ")
        sSQL.Append("datainicio=")
        sSQL.Append(FormatoDataSql(mdatainicio))
        sSQL.Append(", ")
        sSQL.Append("datafinal=")
        sSQL.Append(FormatoDataSql(mdatafinal))
        ' The filter uses the same midnfeitens written in the set clause, so changing idnfeitens
        ' before this call targets rows under the new value, not the one Buscar loaded.
        sSQL.Append(" where idnfeitens=")
        sSQL.Append("" & midnfeitens & "" & ";")
        Dim db As New clsDados
        db.ExecutarComando(sSQL.ToString)
    End Sub
    ''' <summary>
    ''' Removes every row for the current idnfeitens; if idnfeitens was never set it is 0, so rows
    ''' whose idnfeitens is 0 are the ones targeted.
    ''' </summary>
    Public Sub Excluir()
        Dim sSQL As New Text.StringBuilder
        sSQL.Append("Delete From cat.tbitemnfecofins ")
        sSQL.Append(" where idnfeitens=")
        sSQL.Append("" & midnfeitens & "" & ";")
        Dim db As New clsDados
        db.ExecutarComando(sSQL.ToString)
    End Sub
    ''' <summary>
    ''' Returns all columns of the matching rows as a DataSet; only Valor is sent as a parameter,
    ''' while Campo and Parametro become part of the statement text.
    ''' </summary>
    Public Function Pesquisar(Campo As String, Parametro As String, Valor As String, tipo As String) As DataSet
        Dim sSQL As New Text.StringBuilder
        sSQL.Append("Select * From cat.tbitemnfecofins ")
        sSQL.Append("where " & Campo & " ")
        ' Parametro sits between the column and the placeholder, so it supplies the comparison
        ' operator: Campo idnfeitens with Parametro = gives where idnfeitens = @p0.
        sSQL.Append("" & Parametro & " ")
        sSQL.Append("@p0")
        Dim pesq As String
        pesq = sSQL.ToString
        Dim rs As DataSet
        Dim db As New clsDados
        ' Valor is converted by clsDados.ValorDoLiteral and bound to @p0, so unlike Buscar no
        ' quote doubling is done here; the properties of this object are left untouched.
        rs = db.RetornarDataSet(sSQL.ToString, clsDados.ValorDoLiteral(Valor))
        Pesquisar = rs
    End Function
End Class

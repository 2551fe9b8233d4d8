''' <summary>
''' Holds one row of the cat.tbnfeitens table in private fields exposed as properties, and moves
''' that row between memory and the database by building SQL text and handing it to clsDados. Buscar
''' fills the properties from the first row that matches a column and value, and records how many
''' rows matched in NumRegistros. Gravar inserts the current property values as a new row. Editar,
''' EditarNCM and editarII rewrite all columns, only the ncm column, or four columns of the row
''' whose idnfeitens equals the idnfeitens property, and Excluir deletes that row. Because the
''' update and delete statements select their row by idnfeitens, that property must be set first,
''' either directly or by a successful Buscar. BuscarCod and Pesquisar leave the properties alone:
''' BuscarCod returns the highest stored idnfeitens, and Pesquisar returns a DataSet for a condition
''' the caller builds.
''' </summary>
Public Class clnNfeitens
    ''' <summary>
    ''' Key of the row. Gravar never writes it, and Editar, EditarNCM, editarII and Excluir use it
    ''' as the only selector in their where clauses.
    ''' </summary>
    Private midnfeitens As Integer
    Public Property idnfeitens() As Integer
        Get
            Return midnfeitens
        End Get
        Set(ByVal value As Integer)
            midnfeitens = value
        End Set
    End Property
    ''' <summary>
    ''' Written as a bare integer literal by Gravar and Editar, with no quotes or formatting.
    ''' </summary>
    Private midnfe As Integer
    Public Property idnfe() As Integer
        Get
            Return midnfe
        End Get
        Set(ByVal value As Integer)
            midnfe = value
        End Set
    End Property
    Private midorcamentositens As Integer
    Public Property idorcamentositens() As Integer
        Get
            Return midorcamentositens
        End Get
        Set(ByVal value As Integer)
            midorcamentositens = value
        End Set
    End Property
    ''' <summary>
    ''' Gravar, Editar and EditarNCM write this text field and the others from here on between
    ''' single quotes, with any apostrophes removed.
    ''' </summary>
    Private mcprod As String
    Public Property cprod() As String
        Get
            Return mcprod
        End Get
        Set(ByVal value As String)
            mcprod = value
        End Set
    End Property
    Private mcean As String
    Public Property cean() As String
        Get
            Return mcean
        End Get
        Set(ByVal value As String)
            mcean = value
        End Set
    End Property
    Private mxprod As String
    Public Property xprod() As String
        Get
            Return mxprod
        End Get
        Set(ByVal value As String)
            mxprod = value
        End Set
    End Property
    Private mncm As String
    Public Property ncm() As String
        Get
            Return mncm
        End Get
        Set(ByVal value As String)
            mncm = value
        End Set
    End Property
    Private mextipi As String
    Public Property extipi() As String
        Get
            Return mextipi
        End Get
        Set(ByVal value As String)
            mextipi = value
        End Set
    End Property
    Private mcfop As String
    Public Property cfop() As String
        Get
            Return mcfop
        End Get
        Set(ByVal value As String)
            mcfop = value
        End Set
    End Property
    Private mucom As String
    Public Property ucom() As String
        Get
            Return mucom
        End Get
        Set(ByVal value As String)
            mucom = value
        End Set
    End Property
    ''' <summary>
    ''' Gravar, Editar and editarII convert this decimal field and the other decimal fields to text
    ''' and pass the result through FormatoDecimalSql before writing it unquoted.
    ''' </summary>
    Private mqcom As Decimal
    Public Property qcom() As Decimal
        Get
            Return mqcom
        End Get
        Set(ByVal value As Decimal)
            mqcom = value
        End Set
    End Property
    Private mvuncom As Decimal
    Public Property vuncom() As Decimal
        Get
            Return mvuncom
        End Get
        Set(ByVal value As Decimal)
            mvuncom = value
        End Set
    End Property
    Private mceantrib As String
    Public Property ceantrib() As String
        Get
            Return mceantrib
        End Get
        Set(ByVal value As String)
            mceantrib = value
        End Set
    End Property
    Private mutrib As String
    Public Property utrib() As String
        Get
            Return mutrib
        End Get
        Set(ByVal value As String)
            mutrib = value
        End Set
    End Property
    Private mqtrib As Decimal
    Public Property qtrib() As Decimal
        Get
            Return mqtrib
        End Get
        Set(ByVal value As Decimal)
            mqtrib = value
        End Set
    End Property
    Private mvuntrib As Decimal
    Public Property vuntrib() As Decimal
        Get
            Return mvuntrib
        End Get
        Set(ByVal value As Decimal)
            mvuntrib = value
        End Set
    End Property
    Private mvfrete As Decimal
    Public Property vfrete() As Decimal
        Get
            Return mvfrete
        End Get
        Set(ByVal value As Decimal)
            mvfrete = value
        End Set
    End Property
    Private mvseg As Decimal
    Public Property vseg() As Decimal
        Get
            Return mvseg
        End Get
        Set(ByVal value As Decimal)
            mvseg = value
        End Set
    End Property
    Private mvdesc As Decimal
    Public Property vdesc() As Decimal
        Get
            Return mvdesc
        End Get
        Set(ByVal value As Decimal)
            mvdesc = value
        End Set
    End Property
    Private mvoutro As Decimal
    Public Property voutro() As Decimal
        Get
            Return mvoutro
        End Get
        Set(ByVal value As Decimal)
            mvoutro = value
        End Set
    End Property
    ''' <summary>
    ''' Unlike the decimal fields, this integer is appended directly as a literal and skips
    ''' FormatoDecimalSql.
    ''' </summary>
    Private mindtot As Integer
    Public Property indtot() As Integer
        Get
            Return mindtot
        End Get
        Set(ByVal value As Integer)
            mindtot = value
        End Set
    End Property
    Private mvbcii As Decimal
    Public Property vbcii() As Decimal
        Get
            Return mvbcii
        End Get
        Set(ByVal value As Decimal)
            mvbcii = value
        End Set
    End Property
    ''' <summary>
    ''' This field backs the despadu property, but Buscar, Gravar, Editar and editarII all read and
    ''' write the column named vdespadu. Renaming either side means keeping that mapping in all four
    ''' places.
    ''' </summary>
    Private mdespadu As Decimal
    Public Property despadu() As Decimal
        Get
            Return mdespadu
        End Get
        Set(ByVal value As Decimal)
            mdespadu = value
        End Set
    End Property
    Private mvii As Decimal
    Public Property vii() As Decimal
        Get
            Return mvii
        End Get
        Set(ByVal value As Decimal)
            mvii = value
        End Set
    End Property
    Private mviof As Decimal
    Public Property viof() As Decimal
        Get
            Return mviof
        End Get
        Set(ByVal value As Decimal)
            mviof = value
        End Set
    End Property
    ''' <summary>
    ''' Row count from the last Buscar. Zero means Buscar did not refresh the other properties. It
    ''' is held as a Double even though only whole counts are ever stored.
    ''' </summary>
    Private mNumRegistros As Double
    Public Property NumRegistros() As Double
        Get
            Return mNumRegistros
        End Get
        Set(ByVal value As Double)
            mNumRegistros = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the largest idnfeitens currently stored, by sorting in descending order and keeping
    ''' one row. The value is not incremented, so with stored ids 3, 8 and 5 the result is 8.
    ''' </summary>
    Public Function BuscarCod() As Integer
        Dim SqlBuscarCod As String
        SqlBuscarCod = "Select idnfeitens From cat.tbnfeitens " & _
                       "order by idnfeitens desc limit 1"
        Dim objDados As New clsDados
        BuscarCod = objDados.RetornarIdNumerico(SqlBuscarCod)
        ' A zero from RetornarIdNumerico is turned into 1, so this function never returns 0.
        If BuscarCod = 0 Then
            BuscarCod = 1
        End If
    End Function
    ''' <summary>
    ''' Copies the first row where Campo equals ValorAProcurar into the properties. Campo is
    ''' inserted as raw column text, so it has to be a real column name of cat.tbnfeitens. Passing
    ''' Nothing as the value fails at GetType before any query runs.
    ''' </summary>
    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim Sql As String
        Dim t As System.Type
        t = ValorAProcurar.GetType
        ' Strings and chars are quoted with any embedded apostrophe doubled, so Buscar("cprod",
        ' "AB'C") gives where cprod='AB''C'. Every other type is concatenated bare, so an Integer
        ' 42 gives where idnfeitens=42.
        If t.ToString = "System.String" Or t.ToString = "System.Char" Then
            Sql = "Select * From cat.tbnfeitens Where " & _
                   Campo & "=" & "'" & Replace(CStr(ValorAProcurar), "'", "''") & "'"
        Else
            Sql = "Select * From cat.tbnfeitens Where " & _
                   Campo & "=" & ValorAProcurar & ""
        End If
        Dim objDados As New clsDados
        Dim Tabela As DataSet
        Tabela = objDados.RetornarDataSet(Sql)
        ' The count is set before the check so that a miss reports 0. When several rows match,
        ' only the first one returned is used.
        NumRegistros = Tabela.Tables(0).Rows.Count
        If NumRegistros > 0 Then
            ' A DBNull column leaves its property holding whatever it had before, so values from
            ' an earlier Buscar or assignment can survive into the loaded object. Each assignment
            ' relies on implicit conversion from the column value to the property's type.
            If Not IsDBNull(Tabela.Tables(0).Rows(0)("idnfeitens")) Then idnfeitens = Tabela.Tables(0).Rows(0)("idnfeitens")
            If Not IsDBNull(Tabela.Tables(0).Rows(0)("idnfe")) Then idnfe = Tabela.Tables(0).Rows(0)("idnfe")
            If Not IsDBNull(Tabela.Tables(0).Rows(0)("idorcamentositens")) Then idorcamentositens = Tabela.Tables(0).Rows(0)("idorcamentositens")
            If Not IsDBNull(Tabela.Tables(0).Rows(0)("cprod")) Then cprod = Tabela.Tables(0).Rows(0)("cprod")
            If Not IsDBNull(Tabela.Tables(0).Rows(0)("cean")) Then cean = Tabela.Tables(0).Rows(0)("cean")
            If Not IsDBNull(Tabela.Tables(0).Rows(0)("xprod")) Then xprod = Tabela.Tables(0).Rows(0)("xprod")
            If Not IsDBNull(Tabela.Tables(0).Rows(0)("ncm")) Then ncm = Tabela.Tables(0).Rows(0)("ncm")
            If Not IsDBNull(Tabela.Tables(0).Rows(0)("extipi")) Then extipi = Tabela.Tables(0).Rows(0)("extipi")
            If Not IsDBNull(Tabela.Tables(0).Rows(0)("cfop")) Then cfop = Tabela.Tables(0).Rows(0)("cfop")
            If Not IsDBNull(Tabela.Tables(0).Rows(0)("ucom")) Then ucom = Tabela.Tables(0).Rows(0)("ucom")
            If Not IsDBNull(Tabela.Tables(0).Rows(0)("qcom")) Then qcom = Tabela.Tables(0).Rows(0)("qcom")
            If Not IsDBNull(Tabela.Tables(0).Rows(0)("vuncom")) Then vuncom = Tabela.Tables(0).Rows(0)("vuncom")
            If Not IsDBNull(Tabela.Tables(0).Rows(0)("ceantrib")) Then ceantrib = Tabela.Tables(0).Rows(0)("ceantrib")
            If Not IsDBNull(Tabela.Tables(0).Rows(0)("utrib")) Then utrib = Tabela.Tables(0).Rows(0)("utrib")
            If Not IsDBNull(Tabela.Tables(0).Rows(0)("qtrib")) Then qtrib = Tabela.Tables(0).Rows(0)("qtrib")
            If Not IsDBNull(Tabela.Tables(0).Rows(0)("vuntrib")) Then vuntrib = Tabela.Tables(0).Rows(0)("vuntrib")
            If Not IsDBNull(Tabela.Tables(0).Rows(0)("vfrete")) Then vfrete = Tabela.Tables(0).Rows(0)("vfrete")
            If Not IsDBNull(Tabela.Tables(0).Rows(0)("vseg")) Then vseg = Tabela.Tables(0).Rows(0)("vseg")
            If Not IsDBNull(Tabela.Tables(0).Rows(0)("vdesc")) Then vdesc = Tabela.Tables(0).Rows(0)("vdesc")
            If Not IsDBNull(Tabela.Tables(0).Rows(0)("voutro")) Then voutro = Tabela.Tables(0).Rows(0)("voutro")
            If Not IsDBNull(Tabela.Tables(0).Rows(0)("indtot")) Then indtot = Tabela.Tables(0).Rows(0)("indtot")
            If Not IsDBNull(Tabela.Tables(0).Rows(0)("vbcii")) Then vbcii = Tabela.Tables(0).Rows(0)("vbcii")
            ' The column vdespadu feeds the despadu property here.
            If Not IsDBNull(Tabela.Tables(0).Rows(0)("vdespadu")) Then despadu = Tabela.Tables(0).Rows(0)("vdespadu")
            If Not IsDBNull(Tabela.Tables(0).Rows(0)("vii")) Then vii = Tabela.Tables(0).Rows(0)("vii")
            If Not IsDBNull(Tabela.Tables(0).Rows(0)("viof")) Then viof = Tabela.Tables(0).Rows(0)("viof")
        End If
    End Sub
    ''' <summary>
    ''' Inserts the current property values as a new row. idnfeitens is not in the column list, so
    ''' the insert does not change the object's idnfeitens property. Decimal values are converted
    ''' with the current culture's ToString and passed through FormatoDecimalSql.
    ''' </summary>
    Public Sub Gravar()
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("insert into cat.tbnfeitens ")
        Sql.Append(" (")
        ' The 24 column names listed from here must stay in the same order as the values appended
        ' after VALUES. Adding a column means adding it to both lists at the same position.
        Sql.Append("idnfe")
        Sql.Append(", ")
        Sql.Append("idorcamentositens")
        Sql.Append(", ")
        Sql.Append("cprod")
        Sql.Append(", ")
        Sql.Append("cean")
        Sql.Append(", ")
        Sql.Append("xprod")
        Sql.Append(", ")
        Sql.Append("ncm")
        Sql.Append(", ")
        Sql.Append("extipi")
        Sql.Append(", ")
        Sql.Append("cfop")
        Sql.Append(", ")
        Sql.Append("ucom")
        Sql.Append(", ")
        Sql.Append("qcom")
        Sql.Append(", ")
        Sql.Append("vuncom")
        Sql.Append(", ")
        Sql.Append("ceantrib")
        Sql.Append(", ")
        Sql.Append("utrib")
        Sql.Append(", ")
        Sql.Append("qtrib")
        Sql.Append(", ")
        Sql.Append("vuntrib")
        Sql.Append(", ")
        Sql.Append("vfrete")
        Sql.Append(", ")
        Sql.Append("vseg")
        Sql.Append(", ")
        Sql.Append("vdesc")
        Sql.Append(", ")
        Sql.Append("voutro")
        Sql.Append(", ")
        Sql.Append("indtot")
        Sql.Append(", ")
        Sql.Append("vbcii")
        Sql.Append(", ")
        Sql.Append("vdespadu")
        Sql.Append(", ")
        Sql.Append("vii")
        Sql.Append(", ")
        Sql.Append("viof")
        Sql.Append(") ")
        Sql.Append(" VALUES (")
        Sql.Append("" & midnfe & "")
        Sql.Append(", ")
        Sql.Append("" & midorcamentositens & "")
        Sql.Append(", ")
        ' Apostrophes are removed from text values here rather than doubled as in Buscar, so a
        ' cprod of AB'C is stored as ABC.
        Sql.Append("'" & Replace(mcprod, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("'" & Replace(mcean, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("'" & Replace(mxprod, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("'" & Replace(mncm, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("'" & Replace(mextipi, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("'" & Replace(mcfop, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("'" & Replace(mucom, "'", "") & "'")
        Sql.Append(", ")
        ' The culture-formatted text of the decimal goes through FormatoDecimalSql and is appended
        ' without quotes, so the result has to read as an SQL numeric literal.
        Dim vqcom As String = mqcom.ToString
        vqcom = FormatoDecimalSql(vqcom)
        Sql.Append("" & vqcom & "")
        Sql.Append(", ")
        Dim vvuncom As String = mvuncom.ToString
        vvuncom = FormatoDecimalSql(vvuncom)
        Sql.Append("" & vvuncom & "")
        Sql.Append(", ")
        Sql.Append("'" & Replace(mceantrib, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("'" & Replace(mutrib, "'", "") & "'")
        Sql.Append(", ")
        Dim vqtrib As String = mqtrib.ToString
        vqtrib = FormatoDecimalSql(vqtrib)
        Sql.Append("" & vqtrib & "")
        Sql.Append(", ")
        Dim vvuntrib As String = mvuntrib.ToString
        vvuntrib = FormatoDecimalSql(vvuntrib)
        Sql.Append("" & vvuntrib & "")
        Sql.Append(", ")
        Dim vvfrete As String = mvfrete.ToString
        vvfrete = FormatoDecimalSql(vvfrete)
        Sql.Append("" & vvfrete & "")
        Sql.Append(", ")
        Dim vvseg As String = mvseg.ToString
        vvseg = FormatoDecimalSql(vvseg)
        Sql.Append("" & vvseg & "")
        Sql.Append(", ")
        Dim vvdesc As String = mvdesc.ToString
        vvdesc = FormatoDecimalSql(vvdesc)
        Sql.Append("" & vvdesc & "")
        Sql.Append(", ")
        Dim vvoutro As String = mvoutro.ToString
        vvoutro = FormatoDecimalSql(vvoutro)
        Sql.Append("" & vvoutro & "")
        Sql.Append(", ")
        Sql.Append("" & mindtot & "")
        Sql.Append(", ")
        Dim vvbcii As String = mvbcii.ToString
        vvbcii = FormatoDecimalSql(vvbcii)
        Sql.Append("" & vvbcii & "")
        Sql.Append(", ")
        ' The local is named after the vdespadu column, but its value comes from the despadu
        ' field.
        Dim vdespadu As String = mdespadu.ToString
        vdespadu = FormatoDecimalSql(vdespadu)
        Sql.Append("" & vdespadu & "")
        Sql.Append(", ")
        Dim vvii As String = mvii.ToString
        vvii = FormatoDecimalSql(vvii)
        Sql.Append("" & vvii & "")
        Sql.Append(", ")
        Dim vviof As String = mviof.ToString
        vviof = FormatoDecimalSql(vviof)
        Sql.Append("" & vviof & "")
        ' The finished statement ends with a semicolon and is run once through ExecutarComando.
        ' Nothing is returned to the caller.
        Sql.Append(");")
        Dim objDados As New clsDados
        objDados.ExecutarComando(Sql.ToString)
    End Sub
    ''' <summary>
    ''' Overwrites every column except the key in the row whose idnfeitens equals the property,
    ''' using the same quoting and formatting as Gravar. Properties that were neither loaded nor
    ''' assigned hold their defaults, and those defaults are written over the stored values. If
    ''' idnfeitens was never set, it is 0 and the statement targets idnfeitens=0.
    ''' </summary>
    Public Sub Editar()
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Update cat.tbnfeitens ")
        Sql.Append("set ")
        Sql.Append("idnfe=")
        Sql.Append("" & midnfe & "")
        Sql.Append(", ")
        Sql.Append("idorcamentositens=")
        Sql.Append("" & midorcamentositens & "")
        Sql.Append(", ")
        Sql.Append("cprod=")
        Sql.Append("'" & Replace(mcprod, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("cean=")
        Sql.Append("'" & Replace(mcean, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("xprod=")
        Sql.Append("'" & Replace(mxprod, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("ncm=")
        Sql.Append("'" & Replace(mncm, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("extipi=")
        Sql.Append("'" & Replace(mextipi, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("cfop=")
        Sql.Append("'" & Replace(mcfop, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("ucom=")
        Sql.Append("'" & Replace(mucom, "'", "") & "'")
        Sql.Append(", ")
        Dim vqcom As String = mqcom.ToString
        vqcom = FormatoDecimalSql(vqcom)
        Sql.Append("qcom=")
        Sql.Append("" & vqcom & "")
        Sql.Append(", ")
        Dim vvuncom As String = mvuncom.ToString
        vvuncom = FormatoDecimalSql(vvuncom)
        Sql.Append("vuncom=")
        Sql.Append("" & vvuncom & "")
        Sql.Append(", ")
        Sql.Append("ceantrib=")
        Sql.Append("'" & Replace(mceantrib, "'", "") & "'")
        Sql.Append(", ")
        Sql.Append("utrib=")
        Sql.Append("'" & Replace(mutrib, "'", "") & "'")
        Sql.Append(", ")
        Dim vqtrib As String = mqtrib.ToString
        vqtrib = FormatoDecimalSql(vqtrib)
        Sql.Append("qtrib=")
        Sql.Append("" & vqtrib & "")
        Sql.Append(", ")
        Dim vvuntrib As String = mvuntrib.ToString
        vvuntrib = FormatoDecimalSql(vvuntrib)
        Sql.Append("vuntrib=")
        Sql.Append("" & vvuntrib & "")
        Sql.Append(", ")
        Dim vvfrete As String = mvfrete.ToString
        vvfrete = FormatoDecimalSql(vvfrete)
        Sql.Append("vfrete=")
        Sql.Append("" & vvfrete & "")
        Sql.Append(", ")
        Dim vvseg As String = mvseg.ToString
        vvseg = FormatoDecimalSql(vvseg)
        Sql.Append("vseg=")
        Sql.Append("" & vvseg & "")
        Sql.Append(", ")
        Dim vvdesc As String = mvdesc.ToString
        vvdesc = FormatoDecimalSql(vvdesc)
        Sql.Append("vdesc=")
        Sql.Append("" & vvdesc & "")
        Sql.Append(", ")
        Dim vvoutro As String = mvoutro.ToString
        vvoutro = FormatoDecimalSql(vvoutro)
        Sql.Append("voutro=")
        Sql.Append("" & vvoutro & "")
        Sql.Append(", ")
        Sql.Append("indtot=")
        Sql.Append("" & mindtot & "")
        Sql.Append(", ")
        Dim vvbcii As String = mvbcii.ToString
        vvbcii = FormatoDecimalSql(vvbcii)
        Sql.Append("vbcii=")
        Sql.Append("" & vvbcii & "")
        Sql.Append(", ")
        Dim vdespadu As String = mdespadu.ToString
        vdespadu = FormatoDecimalSql(vdespadu)
        Sql.Append("vdespadu=")
        Sql.Append("" & vdespadu & "")
        Sql.Append(", ")
        Dim vvii As String = mvii.ToString
        vvii = FormatoDecimalSql(vvii)
        Sql.Append("vii=")
        Sql.Append("" & vvii & "")
        Sql.Append(", ")
        Dim vviof As String = mviof.ToString
        vviof = FormatoDecimalSql(vviof)
        Sql.Append("viof=")
        Sql.Append("" & vviof & "")
        ' This where clause is the only thing that limits the update to one row. It is built from
        ' midnfeitens, not from whatever column Buscar searched on.
        Sql.Append(" where idnfeitens=")
        Sql.Append(midnfeitens & ";")
        Dim objDados As New clsDados
        objDados.ExecutarComando(Sql.ToString)
    End Sub
    ''' <summary>
    ''' Changes only the ncm column of the keyed row, so the other properties do not need to be
    ''' loaded first. Apostrophes in ncm are removed, as in Gravar.
    ''' </summary>
    Public Sub EditarNCM()
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Update cat.tbnfeitens ")
        Sql.Append("set ")
        Sql.Append("ncm=")
        Sql.Append("'" & Replace(mncm, "'", "") & "'")
        Sql.Append(" where idnfeitens=")
        Sql.Append(midnfeitens & ";")
        Dim objDados As New clsDados
        objDados.ExecutarComando(Sql.ToString)
    End Sub
    ''' <summary>
    ''' Updates only vbcii, vdespadu, viof and vii of the keyed row and leaves every other column
    ''' untouched.
    ''' </summary>
    Public Sub editarII()
        Dim Sql As New System.Text.StringBuilder
        ' Unlike the other statements, this one prefixes the table with vNomeEsquema instead of
        ' the fixed cat. schema. The value is placed directly before tbnfeitens, so it has to
        ' carry its own trailing dot.
        Sql.Append("update " & vNomeEsquema & "tbnfeitens ")
        Sql.Append("set ")
        Dim vvbcii As String = mvbcii.ToString
        vvbcii = FormatoDecimalSql(vvbcii)
        Sql.Append("vbcii=")
        Sql.Append("" & vvbcii & "")
        Sql.Append(", ")
        Dim vdespadu As String = mdespadu.ToString
        vdespadu = FormatoDecimalSql(vdespadu)
        Sql.Append("vdespadu=")
        Sql.Append("" & vdespadu & "")
        Sql.Append(", ")
        Dim vviof As String = mviof.ToString
        vviof = FormatoDecimalSql(vviof)
        Sql.Append("viof=")
        Sql.Append("" & vviof & "")
        Sql.Append(", ")
        Dim vvii As String = mvii.ToString
        vvii = FormatoDecimalSql(vvii)
        Sql.Append("vii=")
        Sql.Append("" & vvii & "")
        Sql.Append(" where idnfeitens=")
        Sql.Append(midnfeitens & ";")
        Dim objDados As New clsDados
        objDados.ExecutarComando(Sql.ToString)
    End Sub
    ''' <summary>
    ''' Deletes the row whose idnfeitens equals the property. The in-memory properties keep their
    ''' values afterwards.
    ''' </summary>
    Public Sub Excluir()
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Delete From cat.tbnfeitens ")
        Sql.Append(" where idnfeitens=")
        Sql.Append(midnfeitens & ";")
        Dim objDados As New clsDados
        objDados.ExecutarComando(Sql.ToString)
    End Sub
    Public Function Pesquisar(ByVal Campo As String, _
                               ByVal Parametro As String, _
                               ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim Sql As New System.Text.StringBuilder
        Sql.Append("Select * From cat.tbnfeitens ")
        Sql.Append("where " & Campo & " ")
        Sql.Append(Parametro & " ")
        Sql.Append("@p0")
        Dim Sql2 As String
        Sql2 = Sql.ToString
        Dim objDados As New clsDados
        Pesquisar = objDados.RetornarDataSet(Sql.ToString, clsDados.ValorDoLiteral(Valor))
    End Function
End Class

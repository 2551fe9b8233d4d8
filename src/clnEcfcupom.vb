Imports System.Text

''' <summary>
''' Maps one row of cat.tbecfcupom onto private fields exposed through properties, and moves it to
''' and from the database by building SQL text and handing it to clsDados. Buscar fills the fields
''' from the first matching row and records the match count in NumRegistros. Gravar inserts the
''' current field values. Editar and Excluir act on the row whose idecfcupom equals the current
''' field, so that key must be loaded by Buscar or set before they are called. BuscarCod and
''' Pesquisar only read and leave the fields untouched.
''' </summary>
Public Class clnEcfcupom

    Dim midecfcupom As Int32
    Dim midecf As Int32
    Dim mnumero As Int32
    Dim macrescimo As Decimal
    Dim mdesconto As Decimal
    Dim mdata As Date
    Dim msubtotal As Decimal
    Dim mstatus As String
    Dim mcodcliente As Int32
    Dim mcodusuario As Int32
    ''' <summary>
    ''' Holds the row count from the last Buscar; it is stored as a Double even though it only
    ''' receives whole counts.
    ''' </summary>
    Dim mNumRegistros As Double

    Public Property idecfcupom As Int32
        Get
            Return midecfcupom
        End Get
        Set(ByVal Value As Int32)
            midecfcupom = Value
        End Set
    End Property

    Public Property idecf As Int32
        Get
            Return midecf
        End Get
        Set(ByVal Value As Int32)
            midecf = Value
        End Set
    End Property

    Public Property numero As Int32
        Get
            Return mnumero
        End Get
        Set(ByVal Value As Int32)
            mnumero = Value
        End Set
    End Property

    Public Property acrescimo As Decimal
        Get
            Return macrescimo
        End Get
        Set(ByVal Value As Decimal)
            macrescimo = Value
        End Set
    End Property

    Public Property desconto As Decimal
        Get
            Return mdesconto
        End Get
        Set(ByVal Value As Decimal)
            mdesconto = Value
        End Set
    End Property

    Public Property data As Date
        Get
            Return mdata
        End Get
        Set(ByVal Value As Date)
            mdata = Value
        End Set
    End Property

    Public Property subtotal As Decimal
        Get
            Return msubtotal
        End Get
        Set(ByVal Value As Decimal)
            msubtotal = Value
        End Set
    End Property

    Public Property status As String
        Get
            Return mstatus
        End Get
        Set(ByVal Value As String)
            mstatus = Value
        End Set
    End Property

    Public Property codcliente As Int32
        Get
            Return mcodcliente
        End Get
        Set(ByVal Value As Int32)
            mcodcliente = Value
        End Set
    End Property

    Public Property codusuario As Int32
        Get
            Return mcodusuario
        End Get
        Set(ByVal Value As Int32)
            mcodusuario = Value
        End Set
    End Property

    Public Property NumRegistros As Double
        Get
            Return mNumRegistros
        End Get
        Set(ByVal Value As Double)
            mNumRegistros = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the largest idecfcupom already stored, not the next free value, by sorting
    ''' descending and taking one row. With ids 3, 8 and 12 stored it returns 12. A result of 0 from
    ''' RetornarIdNumerico is turned into 1.
    ''' </summary>
    Function BuscarCod() As Int32

        Dim sql As String
        Dim qcod As Int32
        'Monta Instrução SQL
        sql = "Select " & "idecfcupom" & " From cat.tbecfcupom order by idecfcupom desc limit 1"
        Dim dd As New clsDados
        qcod = dd.RetornarIdNumerico(sql)

        If qcod = 0 Then
            qcod = 1
        End If

        Return qcod

    End Function

    ''' <summary>
    ''' Campo goes into the SQL unquoted, so it must be an actual column name. ValorAProcurar cannot
    ''' be Nothing, because GetType is called on it.
    ''' </summary>
    Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)

        Dim Tipo As Type
        Dim sql As String

        'Monta Instrução SQL
        Tipo = ValorAProcurar.GetType
        ' String and Char values are wrapped in single quotes after every embedded quote is
        ' removed, so O'Neil becomes 'ONeil'. Every other type is concatenated in its plain string
        ' form.
        If Tipo.ToString = "System.String" Or Tipo.ToString = "System.Char" Then
            sql = "Select * From cat.tbecfcupom Where " & Campo & "='" & Replace(CStr(ValorAProcurar), "'", "") & "'"
        Else
            sql = "Select * From cat.tbecfcupom Where " & Campo & "=" & ValorAProcurar & ""
        End If
        ' Skipping an empty value keeps the literal ='' intact. For a non-empty value, any doubled
        ' quote left in the text collapses to one.
        If CStr(ValorAProcurar) <> "" Then sql = Replace(sql, "''", "'")

        Dim dd As New clsDados
        Dim ds As DataSet
        ds = dd.RetornarDataSet(sql)

        ' Only the first row is read when several match. A DBNull column, or an empty result,
        ' leaves the earlier field value in place, so a reused instance keeps values from previous
        ' loads.
        mNumRegistros = ds.Tables(0).Rows.Count
        If mNumRegistros > 0 Then

            If Not IsDBNull(ds.Tables(0).Rows(0)("idecfcupom")) Then Me.idecfcupom = ds.Tables(0).Rows(0)("idecfcupom")

            If Not IsDBNull(ds.Tables(0).Rows(0)("idecf")) Then Me.idecf = ds.Tables(0).Rows(0)("idecf")

            If Not IsDBNull(ds.Tables(0).Rows(0)("numero")) Then Me.numero = ds.Tables(0).Rows(0)("numero")

            If Not IsDBNull(ds.Tables(0).Rows(0)("acrescimo")) Then Me.acrescimo = ds.Tables(0).Rows(0)("acrescimo")

            If Not IsDBNull(ds.Tables(0).Rows(0)("desconto")) Then Me.desconto = ds.Tables(0).Rows(0)("desconto")

            If Not IsDBNull(ds.Tables(0).Rows(0)("data")) Then Me.data = ds.Tables(0).Rows(0)("data")

            If Not IsDBNull(ds.Tables(0).Rows(0)("subtotal")) Then Me.subtotal = ds.Tables(0).Rows(0)("subtotal")

            If Not IsDBNull(ds.Tables(0).Rows(0)("status")) Then Me.status = ds.Tables(0).Rows(0)("status")

            If Not IsDBNull(ds.Tables(0).Rows(0)("codcliente")) Then Me.codcliente = ds.Tables(0).Rows(0)("codcliente")

            If Not IsDBNull(ds.Tables(0).Rows(0)("codusuario")) Then Me.codusuario = ds.Tables(0).Rows(0)("codusuario")

        End If

    End Sub

    ''' <summary>
    ''' Inserts the current fields as a new row. idecfcupom is not in the column list, so the
    ''' field's value plays no part in this statement.
    ''' </summary>
    Sub Gravar()

        Dim sql As New StringBuilder

        sql.Append("insert into cat.tbecfcupom ")
        sql.Append(" (")
        sql.Append("idecf")
        sql.Append(", " & "numero")
        sql.Append(", " & "acrescimo")
        sql.Append(", " & "desconto")
        sql.Append(", " & "data")
        sql.Append(", " & "subtotal")
        sql.Append(", " & "status")
        sql.Append(", " & "codcliente")
        sql.Append(", " & "codusuario")
        sql.Append(") ")
        sql.Append(" VALUES (")
        sql.Append("" & midecf & "")
        sql.Append(", " & mnumero & "")

        ' Decimal.ToString follows the current culture, so the text goes through FormatoDecimalSql
        ' before being placed in the statement; desconto and subtotal take the same path.
        Dim vacrescimo As String = macrescimo.ToString
        vacrescimo = FormatoDecimalSql(vacrescimo)
        sql.Append(", " & vacrescimo & "")

        Dim vdesconto As String = mdesconto.ToString
        vdesconto = FormatoDecimalSql(vdesconto)
        sql.Append(", " & vdesconto & "")
        ' FormatoDataSql supplies the whole date literal, so no quotes are added here, unlike for
        ' status.
        sql.Append(", " & "" & FormatoDataSql(mdata) & "")

        Dim vsubtotal As String = msubtotal.ToString
        vsubtotal = FormatoDecimalSql(vsubtotal)
        sql.Append(", " & vsubtotal & "")
        sql.Append(", " & "'" & Replace(mstatus, "'", "") & "'")
        sql.Append(", " & mcodcliente & "")
        sql.Append(", " & mcodusuario & "")
        sql.Append(");")

        Dim dd As New clsDados
        dd.ExecutarComando(sql.ToString)

    End Sub

    ''' <summary>
    ''' Overwrites every non-key column of the row whose idecfcupom equals midecfcupom. If that
    ''' field is still 0 because nothing was loaded, the statement matches only a row with key 0.
    ''' </summary>
    Sub Editar()

        Dim sql As New StringBuilder

        sql.Append("Update cat.tbecfcupom ")
        sql.Append("set ")
        sql.Append("idecf=")
        sql.Append("" & midecf & "")
        sql.Append(", " & "numero=")
        sql.Append("" & mnumero & "")

        Dim vacrescimo As String = macrescimo.ToString
        vacrescimo = FormatoDecimalSql(vacrescimo)
        sql.Append(", " & "acrescimo=")
        sql.Append(vacrescimo & "")

        Dim vdesconto As String = mdesconto.ToString
        vdesconto = FormatoDecimalSql(vdesconto)
        sql.Append(", " & "desconto=")
        sql.Append(vdesconto & "")
        sql.Append(", " & "data=")
        sql.Append(FormatoDataSql(mdata))

        Dim vsubtotal As String = msubtotal.ToString
        vsubtotal = FormatoDecimalSql(vsubtotal)
        sql.Append(", " & "subtotal=")
        sql.Append(vsubtotal & "")
        sql.Append(", " & "status=")
        sql.Append("'" & Replace(mstatus, "'", "") & "'")
        sql.Append(", " & "codcliente=")
        sql.Append("" & mcodcliente & "")
        sql.Append(", " & "codusuario=")
        sql.Append("" & mcodusuario & "")
        sql.Append(" where idecfcupom=")
        sql.Append(midecfcupom & ";")

        Dim dd As New clsDados
        dd.ExecutarComando(sql.ToString)

    End Sub

    ''' <summary>
    ''' Deletes by midecfcupom alone, under the same key precondition as Editar.
    ''' </summary>
    Sub Excluir()

        Dim sql As New StringBuilder

        sql.Append("Delete From cat.tbecfcupom ")
        sql.Append(" where idecfcupom=")
        sql.Append(midecfcupom & ";")

        Dim dd As New clsDados
        dd.ExecutarComando(sql.ToString)

    End Sub

    Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet

        Dim sql As New StringBuilder
        sql.Append("Select * From cat.tbecfcupom ")
        sql.Append("where " & Campo & " ")
        sql.Append(Parametro & " ")
        sql.Append("@p0")

        Dim vsql As String = sql.ToString

        Dim ds As DataSet
        Dim dd As New clsDados
        ds = dd.RetornarDataSet(sql.ToString, clsDados.ValorDoLiteral(Valor))
        Return ds

    End Function

End Class

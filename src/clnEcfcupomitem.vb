Imports System.Text

''' <summary>
''' Maps one row of cat.tbecfcupomitem, keyed by ecfcupomitem, onto private fields, and reads and
''' writes it through SQL text sent to clsDados. The idecfcupom field has the same column name as
''' the key clnEcfcupom works with, and Gravar and Editar write it like any other value. Buscar
''' loads fields from the first matching row and sets NumRegistros. Editar and Excluir act on the
''' row whose ecfcupomitem equals the current field, so that key has to be loaded or set first.
''' BuscarCod and Pesquisar only read and leave the fields alone.
''' </summary>
Public Class clnEcfcupomitem

    ''' <summary>
    ''' Primary key used in the where clause of Editar and Excluir; Gravar never writes it.
    ''' </summary>
    Dim mecfcupomitem As Int32
    Dim midecfcupom As Int32
    Dim mcodproduto As Int32
    Dim mnumerosequencial As Int32
    Dim mquantidade As Decimal
    Dim mvalorunitario As Decimal
    Dim macrescimo As Decimal
    Dim mdesconto As Decimal
    Dim mvaloraliquota As Decimal
    Dim mtipoaliquota As String
    Dim mstatus As String
    Dim mtotalrateio As Decimal
    ''' <summary>
    ''' Match count from the last Buscar, stored as a Double.
    ''' </summary>
    Dim mNumRegistros As Double

    Public Property ecfcupomitem As Int32
        Get
            Return mecfcupomitem
        End Get
        Set(ByVal Value As Int32)
            mecfcupomitem = Value
        End Set
    End Property

    Public Property idecfcupom As Int32
        Get
            Return midecfcupom
        End Get
        Set(ByVal Value As Int32)
            midecfcupom = Value
        End Set
    End Property

    Public Property codproduto As Int32
        Get
            Return mcodproduto
        End Get
        Set(ByVal Value As Int32)
            mcodproduto = Value
        End Set
    End Property

    Public Property numerosequencial As Int32
        Get
            Return mnumerosequencial
        End Get
        Set(ByVal Value As Int32)
            mnumerosequencial = Value
        End Set
    End Property

    Public Property quantidade As Decimal
        Get
            Return mquantidade
        End Get
        Set(ByVal Value As Decimal)
            mquantidade = Value
        End Set
    End Property

    Public Property valorunitario As Decimal
        Get
            Return mvalorunitario
        End Get
        Set(ByVal Value As Decimal)
            mvalorunitario = Value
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

    Public Property valoraliquota As Decimal
        Get
            Return mvaloraliquota
        End Get
        Set(ByVal Value As Decimal)
            mvaloraliquota = Value
        End Set
    End Property

    Public Property tipoaliquota As String
        Get
            Return mtipoaliquota
        End Get
        Set(ByVal Value As String)
            mtipoaliquota = Value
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

    Public Property totalrateio As Decimal
        Get
            Return mtotalrateio
        End Get
        Set(ByVal Value As Decimal)
            mtotalrateio = Value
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
    ''' Returns the highest ecfcupomitem present rather than a new number; with keys 5, 6 and 9 it
    ''' returns 9. A zero result is replaced by 1, so a caller sees 1 both when the top key is 1 and
    ''' when the lookup yields 0.
    ''' </summary>
    Function BuscarCod() As Int32

        Dim sql As String
        Dim qcod As Int32
        'Monta Instrução SQL
        sql = "Select " & "ecfcupomitem" & " From cat.tbecfcupomitem order by ecfcupomitem desc limit 1"
        Dim dd As New clsDados
        qcod = dd.RetornarIdNumerico(sql)

        If qcod = 0 Then
            qcod = 1
        End If

        Return qcod

    End Function

    ''' <summary>
    ''' Fills the fields from the first row where Campo equals ValorAProcurar. Campo is inserted
    ''' unquoted as a column name, and ValorAProcurar cannot be Nothing because GetType is called on
    ''' it.
    ''' </summary>
    Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)

        Dim Tipo As Type
        Dim sql As String

        'Monta Instrução SQL
        Tipo = ValorAProcurar.GetType
        ' Text values are quoted after all single quotes are stripped. Numbers, dates and other
        ' types are appended through their default string conversion, so a Decimal or Date here is
        ' rendered in the current culture's format.
        If Tipo.ToString = "System.String" Or Tipo.ToString = "System.Char" Then
            sql = "Select * From cat.tbecfcupomitem Where " & Campo & "='" & Replace(CStr(ValorAProcurar), "'", "") & "'"
        Else
            sql = "Select * From cat.tbecfcupomitem Where " & Campo & "=" & ValorAProcurar & ""
        End If
        ' The EndsWith test keeps an empty-value search, which ends in ='', from having its quotes
        ' collapsed; any other doubled quote becomes a single one. clnEcfcupom.Buscar gets the
        ' same effect by testing the value instead of the text.
        If Not sql.EndsWith("=''") Then sql = Replace(sql, "''", "'")

        Dim dd As New clsDados
        Dim ds As DataSet
        ds = dd.RetornarDataSet(sql)

        ' Only the first row is copied. Fields are set only for non-DBNull columns, so a null
        ' column or an empty result keeps what the instance held before; check NumRegistros to
        ' know whether anything was loaded.
        mNumRegistros = ds.Tables(0).Rows.Count
        If mNumRegistros > 0 Then

            If Not IsDBNull(ds.Tables(0).Rows(0)("ecfcupomitem")) Then Me.ecfcupomitem = ds.Tables(0).Rows(0)("ecfcupomitem")

            If Not IsDBNull(ds.Tables(0).Rows(0)("idecfcupom")) Then Me.idecfcupom = ds.Tables(0).Rows(0)("idecfcupom")

            If Not IsDBNull(ds.Tables(0).Rows(0)("codproduto")) Then Me.codproduto = ds.Tables(0).Rows(0)("codproduto")

            If Not IsDBNull(ds.Tables(0).Rows(0)("numerosequencial")) Then Me.numerosequencial = ds.Tables(0).Rows(0)("numerosequencial")

            If Not IsDBNull(ds.Tables(0).Rows(0)("quantidade")) Then Me.quantidade = ds.Tables(0).Rows(0)("quantidade")

            If Not IsDBNull(ds.Tables(0).Rows(0)("valorunitario")) Then Me.valorunitario = ds.Tables(0).Rows(0)("valorunitario")

            If Not IsDBNull(ds.Tables(0).Rows(0)("acrescimo")) Then Me.acrescimo = ds.Tables(0).Rows(0)("acrescimo")

            If Not IsDBNull(ds.Tables(0).Rows(0)("desconto")) Then Me.desconto = ds.Tables(0).Rows(0)("desconto")

            If Not IsDBNull(ds.Tables(0).Rows(0)("valoraliquota")) Then Me.valoraliquota = ds.Tables(0).Rows(0)("valoraliquota")

            If Not IsDBNull(ds.Tables(0).Rows(0)("tipoaliquota")) Then Me.tipoaliquota = ds.Tables(0).Rows(0)("tipoaliquota")

            If Not IsDBNull(ds.Tables(0).Rows(0)("status")) Then Me.status = ds.Tables(0).Rows(0)("status")

            If Not IsDBNull(ds.Tables(0).Rows(0)("totalrateio")) Then Me.totalrateio = ds.Tables(0).Rows(0)("totalrateio")

        End If

    End Sub

    ''' <summary>
    ''' Inserts a new item from the current fields. The column list and the VALUES list are built in
    ''' the same order, so a new column must be appended at matching positions in both.
    ''' </summary>
    Sub Gravar()

        Dim sql As New StringBuilder

        sql.Append("insert into cat.tbecfcupomitem ")
        sql.Append(" (")
        sql.Append("idecfcupom")
        sql.Append(", " & "codproduto")
        sql.Append(", " & "numerosequencial")
        sql.Append(", " & "quantidade")
        sql.Append(", " & "valorunitario")
        sql.Append(", " & "acrescimo")
        sql.Append(", " & "desconto")
        sql.Append(", " & "valoraliquota")
        sql.Append(", " & "tipoaliquota")
        sql.Append(", " & "status")
        sql.Append(", " & "totalrateio")
        sql.Append(") ")
        sql.Append(" VALUES (")
        sql.Append("" & midecfcupom & "")
        sql.Append(", " & mcodproduto & "")
        sql.Append(", " & mnumerosequencial & "")

        ' Each Decimal is turned into text with the current culture's ToString and then passed
        ' through FormatoDecimalSql before being appended. quantidade, valorunitario, acrescimo,
        ' desconto, valoraliquota and totalrateio all follow this path.
        Dim vquantidade As String = mquantidade.ToString
        vquantidade = FormatoDecimalSql(vquantidade)
        sql.Append(", " & vquantidade & "")

        Dim vvalorunitario As String = mvalorunitario.ToString
        vvalorunitario = FormatoDecimalSql(vvalorunitario)
        sql.Append(", " & vvalorunitario & "")

        Dim vacrescimo As String = macrescimo.ToString
        vacrescimo = FormatoDecimalSql(vacrescimo)
        sql.Append(", " & vacrescimo & "")

        Dim vdesconto As String = mdesconto.ToString
        vdesconto = FormatoDecimalSql(vdesconto)
        sql.Append(", " & vdesconto & "")

        Dim vvaloraliquota As String = mvaloraliquota.ToString
        vvaloraliquota = FormatoDecimalSql(vvaloraliquota)
        sql.Append(", " & vvaloraliquota & "")
        ' tipoaliquota and status are the only text columns; each is quoted with embedded single
        ' quotes removed.
        sql.Append(", " & "'" & Replace(mtipoaliquota, "'", "") & "'")
        sql.Append(", " & "'" & Replace(mstatus, "'", "") & "'")

        Dim vtotalrateio As String = mtotalrateio.ToString
        vtotalrateio = FormatoDecimalSql(vtotalrateio)
        sql.Append(", " & vtotalrateio & "")
        sql.Append(");")

        Dim dd As New clsDados
        dd.ExecutarComando(sql.ToString)

    End Sub

    ''' <summary>
    ''' Rewrites every column except the key for the row whose ecfcupomitem matches mecfcupomitem.
    ''' Columns appear as name=value pairs, so their order here need not match Gravar.
    ''' </summary>
    Sub Editar()

        Dim sql As New StringBuilder

        sql.Append("Update cat.tbecfcupomitem ")
        sql.Append("set ")
        sql.Append("idecfcupom=")
        sql.Append("" & midecfcupom & "")
        sql.Append(", " & "codproduto=")
        sql.Append("" & mcodproduto & "")
        sql.Append(", " & "numerosequencial=")
        sql.Append("" & mnumerosequencial & "")

        Dim vquantidade As String = mquantidade.ToString
        vquantidade = FormatoDecimalSql(vquantidade)
        sql.Append(", " & "quantidade=")
        sql.Append("" & vquantidade & "")

        Dim vvalorunitario As String = mvalorunitario.ToString
        vvalorunitario = FormatoDecimalSql(vvalorunitario)
        sql.Append(", " & "valorunitario=")
        sql.Append("" & vvalorunitario & "")

        Dim vacrescimo As String = macrescimo.ToString
        vacrescimo = FormatoDecimalSql(vacrescimo)
        sql.Append(", " & "acrescimo=")
        sql.Append("" & vacrescimo & "")

        Dim vdesconto As String = mdesconto.ToString
        vdesconto = FormatoDecimalSql(vdesconto)
        sql.Append(", " & "desconto=")
        sql.Append("" & vdesconto & "")

        Dim vvaloraliquota As String = mvaloraliquota.ToString
        vvaloraliquota = FormatoDecimalSql(vvaloraliquota)
        sql.Append(", " & "valoraliquota=")
        sql.Append("" & vvaloraliquota & "")
        sql.Append(", " & "tipoaliquota=")
        sql.Append("'" & Replace(mtipoaliquota, "'", "") & "'")
        sql.Append(", " & "status=")
        sql.Append("'" & Replace(mstatus, "'", "") & "'")

        Dim vtotalrateio As String = mtotalrateio.ToString
        vtotalrateio = FormatoDecimalSql(vtotalrateio)
        sql.Append(", " & "totalrateio=")
        sql.Append("" & vtotalrateio & "")
        ' The where clause is the only filter, so a zero key left in a fresh instance targets key
        ' 0 instead of the intended item.
        sql.Append(" where ecfcupomitem=")
        sql.Append(mecfcupomitem & ";")

        Dim dd As New clsDados
        dd.ExecutarComando(sql.ToString)

    End Sub

    ''' <summary>
    ''' Removes the single row keyed by mecfcupomitem, under the same key precondition as Editar.
    ''' </summary>
    Sub Excluir()

        Dim sql As New StringBuilder

        sql.Append("Delete From cat.tbecfcupomitem ")
        sql.Append(" where ecfcupomitem=")
        sql.Append(mecfcupomitem & ";")

        Dim dd As New clsDados
        dd.ExecutarComando(sql.ToString)

    End Sub

    Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet

        Dim sql As New StringBuilder
        sql.Append("Select * From cat.tbecfcupomitem ")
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

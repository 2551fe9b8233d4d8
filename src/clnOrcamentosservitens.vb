''' <summary>
''' Keeps one row of the cat.tborcamentosservitens table in private fields and moves it to and from
''' the database through clsDados. Buscar fills the properties from the first row that matches a
''' column value. Gravar inserts the current values as a new row, and Editar and Excluir act on the
''' row whose idorcamentoservitem equals the object's key, so that key must be set, usually by
''' Buscar, before either is called. BuscarCod and Pesquisar read from the table without changing
''' the object's fields.
''' </summary>
Public Class clnOrcamentosservitens
    Private midorcamentoservitem As Integer
    Public Property idorcamentoservitem() As Integer
        Get
            Return midorcamentoservitem
        End Get
        Set(ByVal value As Integer)
            midorcamentoservitem = value
        End Set
    End Property
    ''' <summary>
    ''' Parent key, written by both Gravar and Editar.
    ''' </summary>
    Private midorcamentoserv As Integer
    Public Property idorcamentoserv() As Integer
        Get
            Return midorcamentoserv
        End Get
        Set(ByVal value As Integer)
            midorcamentoserv = value
        End Set
    End Property
    Private mitem As Integer
    Public Property item() As Integer
        Get
            Return mitem
        End Get
        Set(ByVal value As Integer)
            mitem = value
        End Set
    End Property
    Private mcoditem As Integer
    Public Property coditem() As Integer
        Get
            Return mcoditem
        End Get
        Set(ByVal value As Integer)
            mcoditem = value
        End Set
    End Property
    Private mqtd As Decimal
    Public Property qtd() As Decimal
        Get
            Return mqtd
        End Get
        Set(ByVal value As Decimal)
            mqtd = value
        End Set
    End Property
    Private mcodund As Integer
    Public Property codund() As Integer
        Get
            Return mcodund
        End Get
        Set(ByVal value As Integer)
            mcodund = value
        End Set
    End Property
    Private mdesconto As Decimal
    Public Property desconto() As Decimal
        Get
            Return mdesconto
        End Get
        Set(ByVal value As Decimal)
            mdesconto = value
        End Set
    End Property
    Private munitario As Decimal
    Public Property unitario() As Decimal
        Get
            Return munitario
        End Get
        Set(ByVal value As Decimal)
            munitario = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the row count from the last Buscar call, stored as a Double; no other method updates
    ''' it.
    ''' </summary>
    Private mNumRegistros As Double
    Public Property NumRegistros() As Double
        Get
            Return Me.mNumRegistros
        End Get
        Set(ByVal value As Double)
            Me.mNumRegistros = value
        End Set
    End Property

    ''' <summary>
    ''' Reads the highest idorcamentoservitem by sorting descending and keeping one row.
    ''' </summary>
    Public Function BuscarCod() As Integer

        Dim SQL As String
        Dim id As Integer
        Dim objdados As New clsDados

        SQL = "Select idorcamentoservitem From cat.tborcamentosservitens order by idorcamentoservitem desc limit 1"
        id = objdados.RetornarIdNumerico(SQL)
        ' A result of 0 from RetornarIdNumerico is replaced by 1, so a caller never receives 0
        ' from this method.
        If id = 0 Then
            id = 1
        End If
        Return id

    End Function

    ''' <summary>
    ''' ValorAProcurar must not be Nothing, because GetType is called on it first.
    ''' </summary>
    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)

        Dim SQL As String
        Dim Tipo As Type = ValorAProcurar.GetType()

        ' Strings and chars are quoted, and each single quote is doubled, so O'Neil becomes
        ' 'O''Neil'; any other type is joined to the SQL as its plain string form.
        If Tipo.ToString = "System.String" Or Tipo.ToString = "System.Char" Then
            SQL = "Select * From cat.tborcamentosservitens Where " & Campo & "='" & Replace(CStr(ValorAProcurar), "'", "''") & "'"
        Else
            SQL = "Select * From cat.tborcamentosservitens Where " & Campo & "=" & ValorAProcurar & ""
        End If

        Dim dst As DataSet
        Dim objdados As New clsDados

        dst = objdados.RetornarDataSet(SQL)
        ' Counts every matching row, but only the first row is copied into the properties below.
        NumRegistros = dst.Tables(0).Rows.Count
        ' With no match, every property keeps its earlier value, so NumRegistros is the only way
        ' to tell a miss from a hit.
        If (NumRegistros > 0) Then
            ' A NULL column is skipped and leaves that property at its previous value, so values
            ' can carry over from an earlier search or assignment.
            If Not IsDBNull(dst.Tables(0).Rows(0)("idorcamentoservitem")) Then
                idorcamentoservitem = dst.Tables(0).Rows(0)("idorcamentoservitem")
            End If

            If Not IsDBNull(dst.Tables(0).Rows(0)("idorcamentoserv")) Then
                idorcamentoserv = dst.Tables(0).Rows(0)("idorcamentoserv")
            End If

            If Not IsDBNull(dst.Tables(0).Rows(0)("item")) Then
                item = dst.Tables(0).Rows(0)("item")
            End If

            If Not IsDBNull(dst.Tables(0).Rows(0)("coditem")) Then
                coditem = dst.Tables(0).Rows(0)("coditem")
            End If

            If Not IsDBNull(dst.Tables(0).Rows(0)("qtd")) Then
                qtd = dst.Tables(0).Rows(0)("qtd")
            End If

            If Not IsDBNull(dst.Tables(0).Rows(0)("codund")) Then
                codund = dst.Tables(0).Rows(0)("codund")
            End If

            If Not IsDBNull(dst.Tables(0).Rows(0)("desconto")) Then
                desconto = dst.Tables(0).Rows(0)("desconto")
            End If

            If Not IsDBNull(dst.Tables(0).Rows(0)("unitario")) Then
                unitario = dst.Tables(0).Rows(0)("unitario")
            End If

        End If
    End Sub

    ''' <summary>
    ''' Builds the column list and then the values in the same order, and the two must stay aligned.
    ''' idorcamentoservitem is not part of the insert, so the stored key does not come from this
    ''' object.
    ''' </summary>
    Public Sub Gravar()
        Dim SQL As New Text.StringBuilder

        SQL.Append("insert into cat.tborcamentosservitens ")
        SQL.Append(" (")
        SQL.Append("idorcamentoserv")
        SQL.Append(", ")
        SQL.Append("item")
        SQL.Append(", ")
        SQL.Append("coditem")
        SQL.Append(", ")
        SQL.Append("qtd")
        SQL.Append(", ")
        SQL.Append("codund")
        SQL.Append(", ")
        SQL.Append("desconto")
        SQL.Append(", ")
        SQL.Append("unitario")
        SQL.Append(") ")
        SQL.Append(" VALUES (")

        SQL.Append(midorcamentoserv)
        SQL.Append(", ")
        SQL.Append(mitem)
        SQL.Append(", ")
        SQL.Append(mcoditem)
        SQL.Append(", ")
        ' Each decimal is turned into text with ToString and passed through FormatoDecimalSql
        ' before it is appended. Integers are appended directly.
        Dim qtd As String = mqtd.ToString
        qtd = FormatoDecimalSql(qtd)
        SQL.Append(qtd)
        SQL.Append(", ")
        SQL.Append(mcodund)
        SQL.Append(", ")
        Dim desconto As String = mdesconto.ToString
        desconto = FormatoDecimalSql(desconto)
        SQL.Append(desconto)
        SQL.Append(", ")
        Dim unitario As String = munitario.ToString
        unitario = FormatoDecimalSql(unitario)
        SQL.Append(unitario)
        SQL.Append(");")

        Dim objdados As New clsDados
        objdados.ExecutarComando(SQL.ToString)

    End Sub

    ''' <summary>
    ''' Overwrites all seven data columns of the row keyed by midorcamentoservitem, so any property
    ''' that was not loaded or set is written with its current value.
    ''' </summary>
    Public Sub Editar()
        Dim SQL As New Text.StringBuilder

        SQL.Append("Update cat.tborcamentosservitens ")
        SQL.Append("set ")
        SQL.Append("idorcamentoserv=")
        SQL.Append(midorcamentoserv)
        SQL.Append(", ")
        SQL.Append("item=")
        SQL.Append(mitem)
        SQL.Append(", ")
        SQL.Append("coditem=")
        SQL.Append(mcoditem)
        SQL.Append(", ")
        Dim qtd As String = mqtd.ToString
        qtd = FormatoDecimalSql(qtd)
        SQL.Append("qtd=")
        SQL.Append(qtd)
        SQL.Append(", ")
        SQL.Append("codund=")
        SQL.Append(mcodund)
        SQL.Append(", ")
        Dim desconto As String = mdesconto.ToString
        desconto = FormatoDecimalSql(desconto)
        SQL.Append("desconto=")
        SQL.Append(desconto)
        SQL.Append(", ")
        Dim unitario As String = munitario.ToString
        unitario = FormatoDecimalSql(unitario)
        SQL.Append("unitario=")
        SQL.Append(unitario)
        ' The key is used only in the WHERE clause, so it is never changed by an update.
        SQL.Append(" where idorcamentoservitem=")
        SQL.Append(midorcamentoservitem & ";")

        Dim objdados As New clsDados
        objdados.ExecutarComando(SQL.ToString)

    End Sub

    ''' <summary>
    ''' Deletes only the row whose key matches midorcamentoservitem.
    ''' </summary>
    Public Sub Excluir()
        Dim SQL As New Text.StringBuilder

        SQL.Append("Delete From cat.tborcamentosservitens ")
        SQL.Append(" where idorcamentoservitem=")
        SQL.Append(midorcamentoservitem & ";")

        Dim objdados As New clsDados
        objdados.ExecutarComando(SQL.ToString)

    End Sub

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet

        Dim SQL As New Text.StringBuilder

        SQL.Append("Select * From cat.tborcamentosservitens ")
        SQL.Append("where " & Campo & " ")
        SQL.Append(Parametro & " ")
        SQL.Append("@p0")
        Dim teste As String = SQL.ToString
        Dim dst As DataSet
        Dim objdados As New clsDados

        ' The converted Valor from clsDados.ValorDoLiteral is passed with the SQL, and the whole
        ' result set is returned without changing any property of the object.
        dst = objdados.RetornarDataSet(SQL.ToString, clsDados.ValorDoLiteral(Valor))

        Return dst

    End Function

End Class

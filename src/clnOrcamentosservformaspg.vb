Option Explicit On
Option Compare Binary

Imports System.Text


''' <summary>
''' Holds one row of cat.tborcamentosservfpg in its fields and moves it to and from the database
''' through clsDados. The lookup methods copy the first matching row into the fields. The write
''' methods build SQL text from the current field values, so callers set the properties before
''' calling Gravar, GravarCheque, Editar or EditaCheque.
''' </summary>
Public Class clnOrcamentosservformaspg


#Region "Atributos"

    ''' <summary>
    ''' Key of the row. Buscar and BuscarCheque fill it, but neither insert method writes it, so its
    ''' value on insert comes from the table itself.
    ''' </summary>
    Private midorcamentosservfpg As Integer
    Private midorcamentoserv As Integer
    Private mcodformapgto As Integer
    Private mvalor As Decimal
    Private mtroco As Decimal
    Private mnumch As String
    Private mbanco As String
    Private mnumautorizacao As String
    Private msupervisor As Integer
    Private mendosocartao As String
    ''' <summary>
    ''' Date fields default to Date.MinValue when never set, and that value is still passed to
    ''' FormatoDataSql by the insert and update methods.
    ''' </summary>
    Private mvalidadecartao As Date
    Private mvencimentoch As Date
    ''' <summary>
    ''' Row count of the last query run by Buscar, BuscarCheque or TotalPago. After a lookup it is
    ''' the only sign of a miss, because the other fields keep their previous values when no row
    ''' matches.
    ''' </summary>
    Private mNumRegistros As Double

#End Region

    Public Property idorcamentosservfpg() As Integer
        Get
            Return midorcamentosservfpg
        End Get
        Set(ByVal Value As Integer)
            midorcamentosservfpg = Value
        End Set
    End Property

    Public Property idorcamentoserv() As Integer
        Get
            Return midorcamentoserv
        End Get
        Set(ByVal Value As Integer)
            midorcamentoserv = Value
        End Set
    End Property

    Public Property codformapgto() As Integer
        Get
            Return mcodformapgto
        End Get
        Set(ByVal Value As Integer)
            mcodformapgto = Value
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

    Public Property troco() As Decimal
        Get
            Return mtroco
        End Get
        Set(ByVal Value As Decimal)
            mtroco = Value
        End Set
    End Property

    Public Property numch() As String
        Get
            Return mnumch
        End Get
        Set(ByVal Value As String)
            mnumch = Value
        End Set
    End Property

    Public Property banco() As String
        Get
            Return mbanco
        End Get
        Set(ByVal Value As String)
            mbanco = Value
        End Set
    End Property

    Public Property numautorizacao() As String
        Get
            Return mnumautorizacao
        End Get
        Set(ByVal Value As String)
            mnumautorizacao = Value
        End Set
    End Property

    Public Property supervisor() As Integer
        Get
            Return msupervisor
        End Get
        Set(ByVal Value As Integer)
            msupervisor = Value
        End Set
    End Property

    Public Property endosocartao() As String
        Get
            Return mendosocartao
        End Get
        Set(ByVal Value As String)
            mendosocartao = Value
        End Set
    End Property

    Public Property validadecartao() As Date
        Get
            Return mvalidadecartao
        End Get
        Set(ByVal Value As Date)
            mvalidadecartao = Value
        End Set
    End Property

    Public Property vencimentoch() As Date
        Get
            Return mvencimentoch
        End Get
        Set(ByVal Value As Date)
            mvencimentoch = Value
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
    ''' Returns the largest stored key itself, with no increment: with keys 3 and 7 stored it
    ''' returns 7. When the helper returns 0 it returns 1 instead.
    ''' </summary>
    Public Function BuscarCod() As Integer

        Dim Cod As Integer
        Dim Dados As New clsDados
        Dim Sql As String

        Sql = "Select idorcamentosservfpg From cat.tborcamentosservfpg order by idorcamentosservfpg desc limit 1"

        Cod = Dados.RetornarIdNumerico(Sql)
        If Cod = 0 Then
            Cod = 1
        End If
        BuscarCod = Cod

    End Function

    ''' <summary>
    ''' Campo is the idorcamentoserv value and ValorAProcurar the codformapgto value, both pasted
    ''' unquoted into the SQL text. ValorAProcurar must not be Nothing, since GetType is called on
    ''' it first.
    ''' </summary>
    Public Sub Buscar(Campo As String, ValorAProcurar As Object)

        Dim TipoValor As Type = ValorAProcurar.GetType()
        Dim Sql As String
        Sql = "Select * From cat.tborcamentosservfpg Where idorcamentoserv = " & Campo & " and codformapgto = " & ValorAProcurar & " "
        ' Collapses doubled single quotes in the finished text to single ones, so an argument
        ' passed as ''5'' reaches the database as '5'.
        Sql = Replace(Sql, "''", "'")

        Dim Dados As New clsDados
        Dim ds As DataSet

        ds = Dados.RetornarDataSet(Sql)


        ' Set before the test, so a miss leaves NumRegistros at 0 and every other field untouched.
        NumRegistros = ds.Tables(0).Rows.Count

        ' Only row 0 is read, even if several payments share the same order and form. A NULL
        ' column is skipped, so its property keeps whatever an earlier call or the type default
        ' left there, for example 0 for supervisor.
        If NumRegistros > 0 Then

            If Not IsDBNull(ds.Tables(0).Rows(0)("idorcamentosservfpg")) Then
                idorcamentosservfpg = CType(ds.Tables(0).Rows(0)("idorcamentosservfpg"), Integer)
            End If

            If Not IsDBNull(ds.Tables(0).Rows(0)("idorcamentoserv")) Then
                idorcamentoserv = CType(ds.Tables(0).Rows(0)("idorcamentoserv"), Integer)
            End If

            If Not IsDBNull(ds.Tables(0).Rows(0)("codformapgto")) Then
                codformapgto = CType(ds.Tables(0).Rows(0)("codformapgto"), Integer)
            End If

            If Not IsDBNull(ds.Tables(0).Rows(0)("valor")) Then
                valor = CType(ds.Tables(0).Rows(0)("valor"), Decimal)
            End If

            If Not IsDBNull(ds.Tables(0).Rows(0)("troco")) Then
                troco = CType(ds.Tables(0).Rows(0)("troco"), Decimal)
            End If

            If Not IsDBNull(ds.Tables(0).Rows(0)("numch")) Then
                numch = CType(ds.Tables(0).Rows(0)("numch"), String)
            End If

            If Not IsDBNull(ds.Tables(0).Rows(0)("banco")) Then
                banco = CType(ds.Tables(0).Rows(0)("banco"), String)
            End If

            If Not IsDBNull(ds.Tables(0).Rows(0)("numautorizacao")) Then
                numautorizacao = CType(ds.Tables(0).Rows(0)("numautorizacao"), String)
            End If

            If Not IsDBNull(ds.Tables(0).Rows(0)("supervisor")) Then
                supervisor = CType(ds.Tables(0).Rows(0)("supervisor"), Integer)
            End If

            If Not IsDBNull(ds.Tables(0).Rows(0)("endosocartao")) Then
                endosocartao = CType(ds.Tables(0).Rows(0)("endosocartao"), String)
            End If

            If Not IsDBNull(ds.Tables(0).Rows(0)("validadecartao")) Then
                validadecartao = CType(ds.Tables(0).Rows(0)("validadecartao"), Date)
            End If

            If Not IsDBNull(ds.Tables(0).Rows(0)("vencimentoch")) Then
                vencimentoch = CType(ds.Tables(0).Rows(0)("vencimentoch"), Date)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same lookup as Buscar, narrowed by cheque number and bank. Single quotes are stripped from
    ''' both values, so O'Neil becomes ONeil, matching how GravarCheque stored them.
    ''' </summary>
    Public Sub BuscarCheque(Campo As String, ValorAProcurar As Object, pBanco As String, pNumch As String)

        Dim TipoValor As Type = ValorAProcurar.GetType()
        Dim Sql As String
        Sql = "Select * From cat.tborcamentosservfpg Where idorcamentoserv = " & Campo & " and codformapgto = " & ValorAProcurar & " and numch = '" & Replace(pNumch, "'", "") & "' and banco = '" & Replace(pBanco, "'", "") & "' "

        Dim Dados As New clsDados
        Dim ds As DataSet

        ds = Dados.RetornarDataSet(Sql)


        ' Zero here means no cheque with that order, form, number and bank exists. The fields then
        ' still hold earlier data.
        NumRegistros = ds.Tables(0).Rows.Count

        If NumRegistros > 0 Then

            If Not IsDBNull(ds.Tables(0).Rows(0)("idorcamentosservfpg")) Then
                idorcamentosservfpg = CType(ds.Tables(0).Rows(0)("idorcamentosservfpg"), Integer)
            End If

            If Not IsDBNull(ds.Tables(0).Rows(0)("idorcamentoserv")) Then
                idorcamentoserv = CType(ds.Tables(0).Rows(0)("idorcamentoserv"), Integer)
            End If

            If Not IsDBNull(ds.Tables(0).Rows(0)("codformapgto")) Then
                codformapgto = CType(ds.Tables(0).Rows(0)("codformapgto"), Integer)
            End If

            If Not IsDBNull(ds.Tables(0).Rows(0)("valor")) Then
                valor = CType(ds.Tables(0).Rows(0)("valor"), Decimal)
            End If

            If Not IsDBNull(ds.Tables(0).Rows(0)("troco")) Then
                troco = CType(ds.Tables(0).Rows(0)("troco"), Decimal)
            End If

            If Not IsDBNull(ds.Tables(0).Rows(0)("numch")) Then
                numch = CType(ds.Tables(0).Rows(0)("numch"), String)
            End If

            If Not IsDBNull(ds.Tables(0).Rows(0)("banco")) Then
                banco = CType(ds.Tables(0).Rows(0)("banco"), String)
            End If

            If Not IsDBNull(ds.Tables(0).Rows(0)("numautorizacao")) Then
                numautorizacao = CType(ds.Tables(0).Rows(0)("numautorizacao"), String)
            End If

            If Not IsDBNull(ds.Tables(0).Rows(0)("supervisor")) Then
                supervisor = CType(ds.Tables(0).Rows(0)("supervisor"), Integer)
            End If

            If Not IsDBNull(ds.Tables(0).Rows(0)("endosocartao")) Then
                endosocartao = CType(ds.Tables(0).Rows(0)("endosocartao"), String)
            End If

            If Not IsDBNull(ds.Tables(0).Rows(0)("validadecartao")) Then
                validadecartao = CType(ds.Tables(0).Rows(0)("validadecartao"), Date)
            End If

            If Not IsDBNull(ds.Tables(0).Rows(0)("vencimentoch")) Then
                vencimentoch = CType(ds.Tables(0).Rows(0)("vencimentoch"), Date)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Inserts the current field values as a new row. The column list and the VALUES list must stay
    ''' in the same order, eleven entries each, or values land in the wrong columns.
    ''' </summary>
    Public Sub Gravar()

        Dim sql As New StringBuilder


        sql.Append("insert into cat.tborcamentosservfpg ")
        sql.Append(" (")
        sql.Append("idorcamentoserv")

        sql.Append(", ")
        sql.Append("codformapgto")

        sql.Append(", ")
        sql.Append("valor")

        sql.Append(", ")
        sql.Append("troco")

        sql.Append(", ")
        sql.Append("numch")

        sql.Append(", ")
        sql.Append("banco")
        sql.Append(", ")
        sql.Append("numautorizacao")
        sql.Append(", ")
        sql.Append("supervisor")


        sql.Append(", ")
        sql.Append("endosocartao")

        sql.Append(", ")
        sql.Append("validadecartao")
        sql.Append(", ")
        sql.Append("vencimentoch")
        sql.Append(") ")
        sql.Append(" VALUES (")


        ' Integer fields are appended as bare numbers with no quoting.
        sql.Append(midorcamentoserv)

        sql.Append(", ")
        sql.Append(mcodformapgto)

        sql.Append(", ")
        ' ToString follows the current culture, and the result is passed through FormatoDecimalSql
        ' before being spliced in unquoted.
        Dim valorF As String = mvalor.ToString

        valorF = FormatoDecimalSql(valorF)

        sql.Append(valorF)

        sql.Append(", ")
        Dim trocoF As String = mtroco.ToString

        trocoF = FormatoDecimalSql(trocoF)

        sql.Append(trocoF)

        sql.Append(", ")
        ' Single quotes are removed rather than doubled, so the stored text can differ from what
        ' the caller set.
        sql.Append("'" & Replace(mnumch, "'", "") & "'")

        sql.Append(", ")
        sql.Append("'" & Replace(mbanco, "'", "") & "'")

        sql.Append(", ")
        sql.Append("'" & Replace(mnumautorizacao, "'", "") & "'")

        sql.Append(", ")
        sql.Append(msupervisor)

        sql.Append(", ")
        sql.Append("'" & Replace(mendosocartao, "'", "") & "'")

        sql.Append(", ")
        ' Dates are spliced with no quotes added here, so any quoting or NULL handling must come
        ' from FormatoDataSql.
        sql.Append("" & FormatoDataSql(mvalidadecartao) & "")

        sql.Append(", ")
        sql.Append("" & FormatoDataSql(mvencimentoch) & "")
        sql.Append(");")

        Dim Dados As New clsDados

        Dados.ExecutarComando(sql.ToString)

    End Sub

    ''' <summary>
    ''' Rewrites codformapgto, valor and troco on every row of order pIdOrcamento whose form is
    ''' pIdFormaPg. Because codformapgto comes from the field, setting it to 4 and passing 2 moves
    ''' those payments from form 2 to form 4. Cheque, card and supervisor columns are not touched.
    ''' </summary>
    Public Sub Editar(pIdOrcamento As Integer, pIdFormaPg As Integer)
        Dim sql As New StringBuilder

        sql.Append("Update cat.tborcamentosservfpg ")
        sql.Append("set ")

        sql.Append("codformapgto=")
        sql.Append(mcodformapgto)
        sql.Append(", ")

        Dim valorF As String = mvalor.ToString

        valorF = FormatoDecimalSql(valorF)

        sql.Append("valor=")
        sql.Append(valorF)

        sql.Append(", ")
        Dim trocoF As String = mtroco.ToString

        trocoF = FormatoDecimalSql(trocoF)
        sql.Append("troco=")
        sql.Append(trocoF)

        ' Leading space keeps the troco value from running into the keyword.
        sql.Append(" where idorcamentoserv =")

        sql.Append(pIdOrcamento & " and ")
        sql.Append(" codformapgto =")
        sql.Append(pIdFormaPg & " ")

        Dim Dados As New clsDados

        Dados.ExecutarComando(sql.ToString)

    End Sub

    ''' <summary>
    ''' Deletes the payments of one order. With pIdFormaPg 3 only the rows of form 3 go. With 0 or
    ''' any negative value the form filter is left out and every payment row of that order is
    ''' deleted.
    ''' </summary>
    Public Sub Excluir(pIdOrcamento As Integer, pIdFormaPg As Integer)

        Dim sql As New StringBuilder

        sql.Append("Delete From cat.tborcamentosservfpg ")
        sql.Append(" where idorcamentoserv =")
        sql.Append(pIdOrcamento & " ")

        If pIdFormaPg > 0 Then
            sql.Append(" and codformapgto =")
            sql.Append(pIdFormaPg & " ")
        End If


        Dim Dados As New clsDados

        Dados.ExecutarComando(sql.ToString)

    End Sub

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, tipo As String) As DataSet

        Dim Sql As New StringBuilder

        Sql.Append(" SELECT")
        Sql.Append("  tbformaefetivapg.descricao, ")
        Sql.Append("  tborcamentosservfpg.valor, tborcamentosservfpg.codformapgto, tborcamentosservfpg.troco, tborcamentosservfpg.numch, tborcamentosservfpg.banco, tborcamentosservfpg.numautorizacao, tborcamentosservfpg.vencimentoch  ")
        Sql.Append(" FROM")
        Sql.Append("  cat.tbformaefetivapg")
        ' Inner join: a payment whose codformapgto has no matching idformaefetivapg does not
        ' appear in the result.
        Sql.Append("  inner join cat.tborcamentosservfpg on tbformaefetivapg.idformaefetivapg = tborcamentosservfpg.codformapgto")

        Sql.Append(" WHERE " & Campo & " ")
        Sql.Append(Parametro & " ")
        Sql.Append("@p0")


        Dim sqlf As String = Sql.ToString

        Dim Dados As New clsDados
        Dim dts As DataSet = Dados.RetornarDataSet(Sql.ToString, clsDados.ValorDoLiteral(Valor))

        Pesquisar = dts

    End Function

    ''' <summary>
    ''' Sums valor over all payment rows of the order. SQL SUM over no rows gives NULL, which the
    ''' IsDBNull guard turns into 0. Payments of 30.00 and 20.50 give 50.50.
    ''' </summary>
    Public Function TotalPago(ByVal pIdOrcamento As Integer) As Decimal

        Dim Sql As String = "Select sum(valor) as total from cat.tborcamentosservfpg where idorcamentoserv = " & pIdOrcamento & ""

        Dim Dados As New clsDados
        Dim ds As DataSet
        Dim result As Decimal = 0
        ds = Dados.RetornarDataSet(Sql)


        ' An aggregate query returns one row, so this overwrites a count left by Buscar with that
        ' single row.
        NumRegistros = ds.Tables(0).Rows.Count

        If NumRegistros > 0 Then

            If Not IsDBNull(ds.Tables(0).Rows(0)("total")) Then
                result = CType(ds.Tables(0).Rows(0)("total"), Decimal)
            End If

        End If
        Return result
    End Function

    ''' <summary>
    ''' Updates valor, numautorizacao, supervisor, vencimentoch and troco of one cheque. The row is
    ''' matched by pIdOrcamento, pIdFormaPg and the current mnumch and mbanco fields, so those
    ''' fields must hold the cheque's number and bank as stored. Fields usually come from
    ''' BuscarCheque before the edited values are set.
    ''' </summary>
    Public Sub EditaCheque(ByVal pIdOrcamento As Integer, ByVal pIdFormaPg As Integer, ByVal pBanco As String, ByVal pNumch As String)
        Dim sql As New StringBuilder

        sql.Append("Update cat.tborcamentosservfpg ")
        sql.Append("Set ")

        Dim valorF As String = mvalor.ToString
        valorF = FormatoDecimalSql(valorF)
        sql.Append("valor = ")
        sql.Append(valorF)

        sql.Append(", ")

        sql.Append("numautorizacao = ")
        sql.Append("'" & Replace(mnumautorizacao, "'", "") & "'")
        sql.Append(", ")

        sql.Append("supervisor = ")
        sql.Append(msupervisor)
        sql.Append(", ")

        sql.Append("vencimentoch = ")
        sql.Append(FormatoDataSql(mvencimentoch))
        sql.Append(", ")

        Dim trocoF As String = mtroco.ToString
        trocoF = FormatoDecimalSql(trocoF)
        sql.Append("troco = ")
        sql.Append(trocoF)

        ' If several rows share order, form, number and bank, all of them receive the same values.
        sql.Append(" where idorcamentoserv =")
        sql.Append(pIdOrcamento & " and ")
        sql.Append(" codformapgto = ")
        sql.Append(pIdFormaPg & " and ")
        sql.Append("numch = ")
        sql.Append("'" & Replace(mnumch, "'", "") & "' and ")
        sql.Append("banco = ")
        sql.Append("'" & Replace(mbanco, "'", "") & "'")


        Dim Dados As New clsDados

        Dados.ExecutarComando(sql.ToString)

    End Sub

    ''' <summary>
    ''' Cheque insert with nine columns. endosocartao and validadecartao are left to the table.
    ''' troco comes last here, unlike in Gravar, so each column and its value must be kept at
    ''' matching positions.
    ''' </summary>
    Public Sub GravarCheque()

        Dim sql As New StringBuilder


        sql.Append("insert into cat.tborcamentosservfpg ")
        sql.Append(" (")
        sql.Append("idorcamentoserv")
        sql.Append(", ")
        sql.Append("codformapgto")
        sql.Append(", ")
        sql.Append("valor")
        sql.Append(", ")
        sql.Append("numch")
        sql.Append(", ")
        sql.Append("banco")
        sql.Append(", ")
        sql.Append("numautorizacao")
        sql.Append(", ")
        sql.Append("supervisor")
        sql.Append(", ")
        sql.Append("vencimentoch")
        sql.Append(", ")
        sql.Append("troco")
        sql.Append(") ")
        sql.Append(" VALUES (")


        sql.Append(midorcamentoserv)

        sql.Append(", ")
        sql.Append(mcodformapgto)

        sql.Append(", ")
        Dim valorF As String = mvalor.ToString

        valorF = FormatoDecimalSql(valorF)

        sql.Append(valorF)

        sql.Append(", ")
        ' Number and bank are stripped of single quotes the same way BuscarCheque and EditaCheque
        ' strip them. That shared rule is what lets those methods find this row again.
        sql.Append("'" & Replace(mnumch, "'", "") & "'")

        sql.Append(", ")
        sql.Append("'" & Replace(mbanco, "'", "") & "'")

        sql.Append(", ")
        sql.Append("'" & Replace(mnumautorizacao, "'", "") & "'")

        sql.Append(", ")
        sql.Append(msupervisor)

        sql.Append(", ")
        ' Only vencimentoch is written among the dates, again without added quotes.
        sql.Append("" & FormatoDataSql(mvencimentoch) & "")

        sql.Append(", ")
        Dim trocoF As String = mtroco.ToString

        trocoF = FormatoDecimalSql(trocoF)
        sql.Append(trocoF)

        sql.Append(");")

        Dim Dados As New clsDados

        ' Runs the insert through a new clsDados instance. Each method creates its own instance,
        ' so no connection or transaction is shared between calls.
        Dados.ExecutarComando(sql.ToString)

    End Sub

End Class

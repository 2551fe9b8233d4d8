Imports System.Text

''' <summary>
''' Holds one row of cat.tbtribipi in private fields exposed through properties, and moves it to and
''' from the database through a new clsDados instance created inside each method. Buscar fills the
''' properties from the first matching row. Gravar inserts the current values. Editar and Excluir
''' target the row whose idtribipi equals the current key. Pesquisar returns the matching rows as a
''' DataSet without touching the object's properties.
''' </summary>
Public Class clnTribipi

    ''' <summary>
    ''' Key of the row, used only in the WHERE clause of Editar and Excluir; Gravar leaves it out of
    ''' its column list, so an insert never sends this value and the new row's key is not read back
    ''' into it.
    ''' </summary>
    Dim midtribipi As Int32
    Property idtribipi() As Int32
        Get
            Return midtribipi
        End Get
        Set(ByVal Value As Int32)
            midtribipi = Value
        End Set
    End Property

    ''' <summary>
    ''' Written by Gravar and Editar with every single quote removed rather than doubled, so a value
    ''' read by Buscar may not round-trip unchanged.
    ''' </summary>
    Dim mcst As String
    Property cst() As String
        Get
            Return mcst
        End Get
        Set(ByVal Value As String)
            mcst = Value
        End Set
    End Property

    Dim mdescricao As String
    Property descricao() As String
        Get
            Return mdescricao
        End Get
        Set(ByVal Value As String)
            mdescricao = Value
        End Set
    End Property

    ''' <summary>
    ''' Like the other Boolean fields below, this is written as the text returned by formatoBoleano,
    ''' wrapped in single quotes.
    ''' </summary>
    Dim mclenq As Boolean
    Property clenq() As Boolean
        Get
            Return mclenq
        End Get
        Set(ByVal Value As Boolean)
            mclenq = Value
        End Set
    End Property

    Dim mcnpjprod As Boolean
    Property cnpjprod() As Boolean
        Get
            Return mcnpjprod
        End Get
        Set(ByVal Value As Boolean)
            mcnpjprod = Value
        End Set
    End Property

    Dim mcselo As Boolean
    Property cselo() As Boolean
        Get
            Return mcselo
        End Get
        Set(ByVal Value As Boolean)
            mcselo = Value
        End Set
    End Property

    Dim mqselo As Boolean
    Property qselo() As Boolean
        Get
            Return mqselo
        End Get
        Set(ByVal Value As Boolean)
            mqselo = Value
        End Set
    End Property

    Dim mcenq As Boolean
    Property cenq() As Boolean
        Get
            Return mcenq
        End Get
        Set(ByVal Value As Boolean)
            mcenq = Value
        End Set
    End Property

    Dim mvbc As Boolean
    Property vbc() As Boolean
        Get
            Return mvbc
        End Get
        Set(ByVal Value As Boolean)
            mvbc = Value
        End Set
    End Property

    Dim mpipi As Boolean
    Property pipi() As Boolean
        Get
            Return mpipi
        End Get
        Set(ByVal Value As Boolean)
            mpipi = Value
        End Set
    End Property

    Dim mqunid As Boolean
    Property qunid() As Boolean
        Get
            Return mqunid
        End Get
        Set(ByVal Value As Boolean)
            mqunid = Value
        End Set
    End Property

    Dim mvunid As Boolean
    Property vunid() As Boolean
        Get
            Return mvunid
        End Get
        Set(ByVal Value As Boolean)
            mvunid = Value
        End Set
    End Property

    Dim mvipi As Boolean
    Property vipi() As Boolean
        Get
            Return mvipi
        End Get
        Set(ByVal Value As Boolean)
            mvipi = Value
        End Set
    End Property

    ''' <summary>
    ''' Like idfmlvunid, idflmvipi and tipo, this is appended to the SQL unquoted as a plain
    ''' integer, so an unset value is written as 0.
    ''' </summary>
    Dim midfmlvbc As Int32
    Property idfmlvbc() As Int32
        Get
            Return midfmlvbc
        End Get
        Set(ByVal Value As Int32)
            midfmlvbc = Value
        End Set
    End Property

    Dim midfmlvunid As Int32
    Property idfmlvunid() As Int32
        Get
            Return midfmlvunid
        End Get
        Set(ByVal Value As Int32)
            midfmlvunid = Value
        End Set
    End Property

    Dim midflmvipi As Int32
    Property idflmvipi() As Int32
        Get
            Return midflmvipi
        End Get
        Set(ByVal Value As Int32)
            midflmvipi = Value
        End Set
    End Property

    Dim mativo As Boolean
    Property ativo() As Boolean
        Get
            Return mativo
        End Get
        Set(ByVal Value As Boolean)
            mativo = Value
        End Set
    End Property

    Dim msimplesnacional As Boolean
    Property simplesnacional() As Boolean
        Get
            Return msimplesnacional
        End Get
        Set(ByVal Value As Boolean)
            msimplesnacional = Value
        End Set
    End Property

    Dim mtipo As Int32
    Property tipo() As Int32
        Get
            Return mtipo
        End Get
        Set(ByVal Value As Int32)
            mtipo = Value
        End Set
    End Property

    ''' <summary>
    ''' Set by Buscar to the number of rows its query returned; callers can check it after Buscar,
    ''' since a value of 0 means no property was changed.
    ''' </summary>
    Dim mNumRegistros As Double
    Property NumRegistros() As Double
        Get
            Return mNumRegistros
        End Get
        Set(ByVal Value As Double)
            mNumRegistros = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the largest idtribipi currently in the table, found by sorting descending and taking
    ''' one row, for example 12 when the keys are 3, 7 and 12; it is the highest existing key, not
    ''' the next free one.
    ''' </summary>
    Public Function BuscarCod() As Int32

        Dim IdNumerico As Int32
        Dim MySQL As String = "Select idtribipi From cat.tbtribipi order by idtribipi desc limit 1"
        Dim objDados As New clsDados

        IdNumerico = objDados.RetornarIdNumerico(MySQL)
        ' A result of 0 from RetornarIdNumerico is reported as 1, so callers never receive 0 from
        ' this method.
        If IdNumerico = 0 Then
            IdNumerico = 1
        End If

        Return IdNumerico

    End Function

    ''' <summary>
    ''' Loads the first row where the column named by Campo equals ValorAProcurar; Campo is placed
    ''' into the SQL text as given, and a Nothing value fails at GetType before any query runs.
    ''' </summary>
    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)

        Dim MySQL As String
        Dim TipoDoCampo As Type = ValorAProcurar.GetType
        Dim dstTabela As DataSet
        Dim objDados As New clsDados

        ' Strings and Chars are quoted with each apostrophe doubled, so d'agua becomes 'd''agua';
        ' any other type is concatenated by its text form, so the integer 5 gives "=5".
        If TipoDoCampo.ToString = "System.String" Or TipoDoCampo.ToString = "System.Char" Then
            MySQL = "Select * From cat.tbtribipi Where " & Campo & "='" & Replace(CStr(ValorAProcurar), "'", "''") & "'"
        Else
            MySQL = "Select * From cat.tbtribipi Where " & Campo & "=" & ValorAProcurar & ""
        End If

        dstTabela = objDados.RetornarDataSet(MySQL)
        ' The count is stored before the check, so a search with no match sets NumRegistros to 0
        ' and leaves every other property as it was; when several rows match, only row 0 is
        ' copied.
        NumRegistros = dstTabela.Tables(0).Rows.Count
        If NumRegistros > 0 Then

            ' Each column is copied only when it is not DBNull, so a null column keeps the
            ' property's previous value, whether it came from an earlier Buscar or a setter.
            If Not IsDBNull(dstTabela.Tables(0).Rows(0)("idtribipi")) Then
                idtribipi = CInt(dstTabela.Tables(0).Rows(0)("idtribipi"))
            End If

            If Not IsDBNull(dstTabela.Tables(0).Rows(0)("cst")) Then
                cst = CStr(dstTabela.Tables(0).Rows(0)("cst"))
            End If

            If Not IsDBNull(dstTabela.Tables(0).Rows(0)("descricao")) Then
                descricao = CStr(dstTabela.Tables(0).Rows(0)("descricao"))
            End If

            If Not IsDBNull(dstTabela.Tables(0).Rows(0)("clenq")) Then
                clenq = CBool(dstTabela.Tables(0).Rows(0)("clenq"))
            End If

            If Not IsDBNull(dstTabela.Tables(0).Rows(0)("cnpjprod")) Then
                cnpjprod = CBool(dstTabela.Tables(0).Rows(0)("cnpjprod"))
            End If

            If Not IsDBNull(dstTabela.Tables(0).Rows(0)("cselo")) Then
                cselo = CBool(dstTabela.Tables(0).Rows(0)("cselo"))
            End If

            If Not IsDBNull(dstTabela.Tables(0).Rows(0)("qselo")) Then
                qselo = CBool(dstTabela.Tables(0).Rows(0)("qselo"))
            End If

            If Not IsDBNull(dstTabela.Tables(0).Rows(0)("cenq")) Then
                cenq = CBool(dstTabela.Tables(0).Rows(0)("cenq"))
            End If

            If Not IsDBNull(dstTabela.Tables(0).Rows(0)("vbc")) Then
                vbc = CBool(dstTabela.Tables(0).Rows(0)("vbc"))
            End If

            If Not IsDBNull(dstTabela.Tables(0).Rows(0)("pipi")) Then
                pipi = CBool(dstTabela.Tables(0).Rows(0)("pipi"))
            End If

            If Not IsDBNull(dstTabela.Tables(0).Rows(0)("qunid")) Then
                qunid = CBool(dstTabela.Tables(0).Rows(0)("qunid"))
            End If

            If Not IsDBNull(dstTabela.Tables(0).Rows(0)("vunid")) Then
                vunid = CBool(dstTabela.Tables(0).Rows(0)("vunid"))
            End If

            If Not IsDBNull(dstTabela.Tables(0).Rows(0)("vipi")) Then
                vipi = CBool(dstTabela.Tables(0).Rows(0)("vipi"))
            End If

            If Not IsDBNull(dstTabela.Tables(0).Rows(0)("idfmlvbc")) Then
                idfmlvbc = CInt(dstTabela.Tables(0).Rows(0)("idfmlvbc"))
            End If

            If Not IsDBNull(dstTabela.Tables(0).Rows(0)("idfmlvunid")) Then
                idfmlvunid = CInt(dstTabela.Tables(0).Rows(0)("idfmlvunid"))
            End If

            If Not IsDBNull(dstTabela.Tables(0).Rows(0)("idflmvipi")) Then
                idflmvipi = CInt(dstTabela.Tables(0).Rows(0)("idflmvipi"))
            End If

            If Not IsDBNull(dstTabela.Tables(0).Rows(0)("ativo")) Then
                ativo = CBool(dstTabela.Tables(0).Rows(0)("ativo"))
            End If

            If Not IsDBNull(dstTabela.Tables(0).Rows(0)("simplesnacional")) Then
                simplesnacional = CBool(dstTabela.Tables(0).Rows(0)("simplesnacional"))
            End If

            If Not IsDBNull(dstTabela.Tables(0).Rows(0)("tipo")) Then
                tipo = CInt(dstTabela.Tables(0).Rows(0)("tipo"))
            End If

        End If

    End Sub

    ''' <summary>
    ''' Inserts the current values as a new row; the column list and the VALUES list both follow the
    ''' same 18-column order, so adding or moving a column means editing both lists in step.
    ''' </summary>
    Public Sub Gravar()

        Dim MySQL As New StringBuilder
        Dim objDados As New clsDados

        'Monta a instruçao
        MySQL.Append("insert into cat.tbtribipi ")
        MySQL.Append(" (")
        MySQL.Append("cst")
        MySQL.Append(", ")
        MySQL.Append("descricao")
        MySQL.Append(", ")
        MySQL.Append("clenq")
        MySQL.Append(", ")
        MySQL.Append("cnpjprod")
        MySQL.Append(", ")
        MySQL.Append("cselo")
        MySQL.Append(", ")
        MySQL.Append("qselo")
        MySQL.Append(", ")
        MySQL.Append("cenq")
        MySQL.Append(", ")
        MySQL.Append("vbc")
        MySQL.Append(", ")
        MySQL.Append("pipi")
        MySQL.Append(", ")
        MySQL.Append("qunid")
        MySQL.Append(", ")
        MySQL.Append("vunid")
        MySQL.Append(", ")
        MySQL.Append("vipi")
        MySQL.Append(", ")
        MySQL.Append("idfmlvbc")
        MySQL.Append(", ")
        MySQL.Append("idfmlvunid")
        MySQL.Append(", ")
        MySQL.Append("idflmvipi")
        MySQL.Append(", ")
        MySQL.Append("ativo")
        MySQL.Append(", ")
        MySQL.Append("simplesnacional")
        MySQL.Append(", ")
        MySQL.Append("tipo")
        MySQL.Append(") ")

        'Insert
        MySQL.Append(" VALUES (")

        ' Apostrophes are removed, not escaped, so d'agua is stored as dagua.
        MySQL.Append("'" & Replace(mcst, "'", "") & "'")

        MySQL.Append(", ")
        MySQL.Append("'" & Replace(mdescricao, "'", "") & "'")

        MySQL.Append(", ")
        MySQL.Append("'" & formatoBoleano(mclenq) & "'")

        MySQL.Append(", ")
        MySQL.Append("'" & formatoBoleano(mcnpjprod) & "'")

        MySQL.Append(", ")
        MySQL.Append("'" & formatoBoleano(mcselo) & "'")

        MySQL.Append(", ")
        MySQL.Append("'" & formatoBoleano(mqselo) & "'")

        MySQL.Append(", ")
        MySQL.Append("'" & formatoBoleano(mcenq) & "'")

        MySQL.Append(", ")
        MySQL.Append("'" & formatoBoleano(mvbc) & "'")

        MySQL.Append(", ")
        MySQL.Append("'" & formatoBoleano(mpipi) & "'")

        MySQL.Append(", ")
        MySQL.Append("'" & formatoBoleano(mqunid) & "'")

        MySQL.Append(", ")
        MySQL.Append("'" & formatoBoleano(mvunid) & "'")

        MySQL.Append(", ")
        MySQL.Append("'" & formatoBoleano(mvipi) & "'")

        MySQL.Append(", ")
        ' The three integer fields are appended without quotes, in the same order as idfmlvbc,
        ' idfmlvunid and idflmvipi in the column list above.
        MySQL.Append(midfmlvbc)

        MySQL.Append(", ")
        MySQL.Append(midfmlvunid)

        MySQL.Append(", ")
        MySQL.Append(midflmvipi)

        MySQL.Append(", ")
        MySQL.Append("'" & formatoBoleano(mativo) & "'")

        MySQL.Append(", ")
        MySQL.Append("'" & formatoBoleano(msimplesnacional) & "'")

        MySQL.Append(", ")
        MySQL.Append(mtipo)

        ' The statement ends with a semicolon before it is passed to ExecutarComando.
        MySQL.Append(");")

        'Executar QSL
        objDados.ExecutarComando(MySQL.ToString)

    End Sub

    ''' <summary>
    ''' Overwrites all 18 data columns of the row whose idtribipi equals midtribipi, so the key must
    ''' be set first, by Buscar or the idtribipi setter; left at 0, the update targets idtribipi=0.
    ''' </summary>
    Public Sub Editar()
        Dim MySQL As New StringBuilder
        Dim objDados As New clsDados

        'Monta Instrução
        MySQL.Append("Update cat.tbtribipi ")

        MySQL.Append("set ")
        MySQL.Append("cst=")
        ' Quotes are stripped here in the same way as in Gravar, so an edit also drops apostrophes
        ' from cst and descricao.
        MySQL.Append("'" & Replace(mcst, "'", "") & "'")

        MySQL.Append(", ")
        MySQL.Append("descricao=")
        MySQL.Append("'" & Replace(mdescricao, "'", "") & "'")

        MySQL.Append(", ")
        MySQL.Append("clenq=")
        MySQL.Append("'" & formatoBoleano(mclenq) & "'")

        MySQL.Append(", ")
        MySQL.Append("cnpjprod=")
        MySQL.Append("'" & formatoBoleano(mcnpjprod) & "'")

        MySQL.Append(", ")
        MySQL.Append("cselo=")
        MySQL.Append("'" & formatoBoleano(mcselo) & "'")

        MySQL.Append(", ")
        MySQL.Append("qselo=")
        MySQL.Append("'" & formatoBoleano(mqselo) & "'")

        MySQL.Append(", ")
        MySQL.Append("cenq=")
        MySQL.Append("'" & formatoBoleano(mcenq) & "'")

        MySQL.Append(", ")
        MySQL.Append("vbc=")
        MySQL.Append("'" & formatoBoleano(mvbc) & "'")

        MySQL.Append(", ")
        MySQL.Append("pipi=")
        MySQL.Append("'" & formatoBoleano(mpipi) & "'")

        MySQL.Append(", ")
        MySQL.Append("qunid=")
        MySQL.Append("'" & formatoBoleano(mqunid) & "'")

        MySQL.Append(", ")
        MySQL.Append("vunid=")
        MySQL.Append("'" & formatoBoleano(mvunid) & "'")

        MySQL.Append(", ")
        MySQL.Append("vipi=")
        MySQL.Append("'" & formatoBoleano(mvipi) & "'")

        MySQL.Append(", ")
        MySQL.Append("idfmlvbc=")
        MySQL.Append(midfmlvbc)

        MySQL.Append(", ")
        MySQL.Append("idfmlvunid=")
        MySQL.Append(midfmlvunid)

        MySQL.Append(", ")
        MySQL.Append("idflmvipi=")
        MySQL.Append(midflmvipi)

        MySQL.Append(", ")
        MySQL.Append("ativo=")
        MySQL.Append("'" & formatoBoleano(mativo) & "'")

        MySQL.Append(", ")
        MySQL.Append("simplesnacional=")
        MySQL.Append("'" & formatoBoleano(msimplesnacional) & "'")

        MySQL.Append(", ")
        MySQL.Append("tipo=")
        MySQL.Append(mtipo)

        ' The leading space keeps "where" apart from the last value, because the tipo value is
        ' appended with no trailing space.
        MySQL.Append(" where idtribipi=")
        MySQL.Append(midtribipi & ";")

        'Executar SQL
        objDados.ExecutarComando(MySQL.ToString)
    End Sub

    ''' <summary>
    ''' Deletes the single row whose idtribipi equals midtribipi; the in-memory properties keep
    ''' their values after the delete.
    ''' </summary>
    Public Sub Excluir()

        Dim MySQL As New StringBuilder
        Dim objDados As New clsDados

        'Monta Instrução
        MySQL.Append("Delete From cat.tbtribipi ")
        MySQL.Append(" where idtribipi=")
        MySQL.Append(midtribipi & ";")

        'Executar QSL
        objDados.ExecutarComando(MySQL.ToString)

    End Sub

    Public Function Pesquisar(ByVal Campo As String,
                              ByVal Parametro As String,
                              ByVal Valor As String,
                              ByVal tipo As String) As DataSet

        Dim MySQL As New StringBuilder
        Dim MySql2 As String
        Dim dstTabela As DataSet
        Dim objDados As New clsDados

        'Montar instrução
        MySQL.Append("Select * From cat.tbtribipi ")
        MySQL.Append("where " & Campo & " ")
        MySQL.Append(Parametro & " ")
        MySQL.Append("@p0")

        'Executar SQL e retornar dados
        MySql2 = MySQL.ToString
        ' Valor goes through clsDados.ValorDoLiteral and is passed as a separate argument next to
        ' the SQL text, not concatenated into it.
        dstTabela = objDados.RetornarDataSet(MySQL.ToString, clsDados.ValorDoLiteral(Valor))
        Return dstTabela

    End Function

End Class

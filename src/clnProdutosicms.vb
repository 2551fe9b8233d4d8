''' <summary>
''' Maps one row of the table cat.tbprodutosicms to an object and back, with one private field and a
''' pass-through property for each column, plus methods that build SQL text and hand it to clsDados.
''' Buscar reads the first matching row into the fields and records the match count in NumRegistros.
''' Gravar inserts the current field values as a new row. Editar and Excluir target the row whose
''' idprodutosicms equals the field midprodutosicms, so that id must be set first, for example by a
''' successful Buscar. Pesquisar returns the matching rows as a DataSet and changes no fields, and
''' BuscarCod reads the table's highest id.
''' </summary>
Public Class clnProdutosicms
    Private midprodutosicms As Integer
    Private mcodproduto As Integer
    Private mididtribicms As Integer
    Private mcodorigemproduto As Integer
    Private mmodbcprod As Integer
    Private mpredbc As Decimal
    Private mvbc As Decimal
    Private mpicms As Decimal
    Private mpredbcst As Decimal
    Private mvbcst As Decimal
    Private mpicmsst As Decimal
    Private mpmvast As Decimal
    Private mvbcstret As Decimal
    Private mpbcop As Decimal
    Private mvicmsstret As Decimal
    ''' <summary>
    ''' Left as Nothing until assigned or loaded. Gravar and Editar pass it through Replace before
    ''' wrapping it in single quotes.
    ''' </summary>
    Private mufst As String
    Private mvbcstdest As Decimal
    Private mprpautast As Decimal
    Private mvicmsstdest As Decimal
    Private mmotdesicms As Integer
    Private mmodbcst As Integer
    ''' <summary>
    ''' Like datafim, this holds Date's default of 1 January of year 1 until it is assigned or
    ''' loaded by Buscar, and Gravar and Editar write whatever it holds.
    ''' </summary>
    Private mdatainicio As Date
    Private mdatafim As Date
    ''' <summary>
    ''' Set only by Buscar, to the number of rows its query returned. It stays at 0 on a new
    ''' instance until Buscar runs.
    ''' </summary>
    Private mNumRegistros As Double
    Public Property idprodutosicms As Integer
        Get
            idprodutosicms = midprodutosicms
        End Get
        Set(value As Integer)
            midprodutosicms = value
        End Set
    End Property
    Public Property codproduto As Integer
        Get
            codproduto = mcodproduto
        End Get
        Set(value As Integer)
            mcodproduto = value
        End Set
    End Property
    Public Property ididtribicms As Integer
        Get
            ididtribicms = mididtribicms
        End Get
        Set(value As Integer)
            mididtribicms = value
        End Set
    End Property
    Public Property codorigemproduto As Integer
        Get
            codorigemproduto = mcodorigemproduto
        End Get
        Set(value As Integer)
            mcodorigemproduto = value
        End Set
    End Property
    Public Property modbcprod As Integer
        Get
            modbcprod = mmodbcprod
        End Get
        Set(value As Integer)
            mmodbcprod = value
        End Set
    End Property
    Public Property predbc As Decimal
        Get
            predbc = mpredbc
        End Get
        Set(value As Decimal)
            mpredbc = value
        End Set
    End Property
    Public Property vbc As Decimal
        Get
            vbc = mvbc
        End Get
        Set(value As Decimal)
            mvbc = value
        End Set
    End Property
    Public Property picms As Decimal
        Get
            picms = mpicms
        End Get
        Set(value As Decimal)
            mpicms = value
        End Set
    End Property
    Public Property predbcst As Decimal
        Get
            predbcst = mpredbcst
        End Get
        Set(value As Decimal)
            mpredbcst = value
        End Set
    End Property
    Public Property vbcst As Decimal
        Get
            vbcst = mvbcst
        End Get
        Set(value As Decimal)
            mvbcst = value
        End Set
    End Property
    Public Property picmsst As Decimal
        Get
            picmsst = mpicmsst
        End Get
        Set(value As Decimal)
            mpicmsst = value
        End Set
    End Property
    Public Property pmvast As Decimal
        Get
            pmvast = mpmvast
        End Get
        Set(value As Decimal)
            mpmvast = value
        End Set
    End Property
    Public Property vbcstret As Decimal
        Get
            vbcstret = mvbcstret
        End Get
        Set(value As Decimal)
            mvbcstret = value
        End Set
    End Property
    Public Property pbcop As Decimal
        Get
            pbcop = mpbcop
        End Get
        Set(value As Decimal)
            mpbcop = value
        End Set
    End Property
    Public Property vicmsstret As Decimal
        Get
            vicmsstret = mvicmsstret
        End Get
        Set(value As Decimal)
            mvicmsstret = value
        End Set
    End Property
    Public Property ufst As String
        Get
            ufst = mufst
        End Get
        Set(value As String)
            mufst = value
        End Set
    End Property
    Public Property vbcstdest As Decimal
        Get
            vbcstdest = mvbcstdest
        End Get
        Set(value As Decimal)
            mvbcstdest = value
        End Set
    End Property
    Public Property prpautast As Decimal
        Get
            prpautast = mprpautast
        End Get
        Set(value As Decimal)
            mprpautast = value
        End Set
    End Property
    Public Property vicmsstdest As Decimal
        Get
            vicmsstdest = mvicmsstdest
        End Get
        Set(value As Decimal)
            mvicmsstdest = value
        End Set
    End Property
    Public Property motdesicms As Integer
        Get
            motdesicms = mmotdesicms
        End Get
        Set(value As Integer)
            mmotdesicms = value
        End Set
    End Property
    Public Property modbcst As Integer
        Get
            modbcst = mmodbcst
        End Get
        Set(value As Integer)
            mmodbcst = value
        End Set
    End Property
    Public Property datainicio As Date
        Get
            datainicio = mdatainicio
        End Get
        Set(value As Date)
            mdatainicio = value
        End Set
    End Property
    Public Property datafim As Date
        Get
            datafim = mdatafim
        End Get
        Set(value As Date)
            mdatafim = value
        End Set
    End Property
    ''' <summary>
    ''' A count of rows rather than a column. Callers test it after Buscar to tell whether the
    ''' fields were loaded from a match.
    ''' </summary>
    Public Property NumRegistros As Double
        Get
            NumRegistros = mNumRegistros
        End Get
        Set(value As Double)
            mNumRegistros = value
        End Set
    End Property
    ''' <summary>
    ''' Reads the highest existing idprodutosicms by sorting descending and taking one row. For ids
    ''' 3, 7 and 5 the result is 7, not the next free value.
    ''' </summary>
    Public Function BuscarCod() As Integer
        Dim strSQL As String
        Dim intRetorno As Integer
        Dim objDados As New clsDados
        strSQL = "Select idprodutosicms From cat.tbprodutosicms order by idprodutosicms desc limit 1"
        intRetorno = objDados.RetornarIdNumerico(strSQL)
        ' A 0 from RetornarIdNumerico becomes 1, so callers never receive 0 from this function.
        If intRetorno = 0 Then intRetorno = 1
        BuscarCod = intRetorno
    End Function

    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim strSQL As String
        Dim tipoDado As Type
        Dim dstRetorno As DataSet
        ' ValorAProcurar must not be Nothing, because GetType on a null reference throws
        ' NullReferenceException before any SQL is built.
        tipoDado = ValorAProcurar.GetType
        ' Only String and Char values are quoted. Each apostrophe inside them is doubled, so O'X
        ' becomes 'O''X'.
        If tipoDado.ToString = "System.String" Or tipoDado.ToString = "System.Char" Then
            strSQL = "Select * From cat.tbprodutosicms Where " & Campo & "='" & Replace(CStr(ValorAProcurar), "'", "''") & "'"
        Else
            ' Any other type is concatenated with its default string conversion and no quotes.
            ' With Campo "codproduto" and the value 42, the text reads Where codproduto=42.
            strSQL = "Select * From cat.tbprodutosicms Where " & Campo & "=" & ValorAProcurar & ""
        End If
        Dim objDados As New clsDados
        dstRetorno = objDados.RetornarDataSet(strSQL)
        ' The count is stored before any field is touched, so it reflects every matching row even
        ' though only the first is loaded.
        NumRegistros = dstRetorno.Tables(0).Rows.Count
        ' When no row matches, every field keeps the value it had before the call.
        If NumRegistros > 0 Then
            'achei o produtosicms
            If Not IsDBNull(dstRetorno.Tables(0).Rows(0)("idprodutosicms")) Then
                idprodutosicms = CInt(dstRetorno.Tables(0).Rows(0)("idprodutosicms"))
            End If
            If Not IsDBNull(dstRetorno.Tables(0).Rows(0)("codproduto")) Then
                codproduto = CInt(dstRetorno.Tables(0).Rows(0)("codproduto"))
            End If
            If Not IsDBNull(dstRetorno.Tables(0).Rows(0)("ididtribicms")) Then
                ididtribicms = CInt(dstRetorno.Tables(0).Rows(0)("ididtribicms"))
            End If
            If Not IsDBNull(dstRetorno.Tables(0).Rows(0)("codorigemproduto")) Then
                codorigemproduto = CInt(dstRetorno.Tables(0).Rows(0)("codorigemproduto"))
            End If
            If Not IsDBNull(dstRetorno.Tables(0).Rows(0)("modbcprod")) Then
                modbcprod = CInt(dstRetorno.Tables(0).Rows(0)("modbcprod"))
            End If
            If Not IsDBNull(dstRetorno.Tables(0).Rows(0)("predbc")) Then
                predbc = CDec(dstRetorno.Tables(0).Rows(0)("predbc"))
            End If
            If Not IsDBNull(dstRetorno.Tables(0).Rows(0)("vbc")) Then
                vbc = CDec(dstRetorno.Tables(0).Rows(0)("vbc"))
            End If
            If Not IsDBNull(dstRetorno.Tables(0).Rows(0)("picms")) Then
                picms = CDec(dstRetorno.Tables(0).Rows(0)("picms"))
            End If
            If Not IsDBNull(dstRetorno.Tables(0).Rows(0)("predbcst")) Then
                predbcst = CDec(dstRetorno.Tables(0).Rows(0)("predbcst"))
            End If
            If Not IsDBNull(dstRetorno.Tables(0).Rows(0)("vbcst")) Then
                vbcst = CDec(dstRetorno.Tables(0).Rows(0)("vbcst"))
            End If
            If Not IsDBNull(dstRetorno.Tables(0).Rows(0)("picmsst")) Then
                picmsst = CDec(dstRetorno.Tables(0).Rows(0)("picmsst"))
            End If
            If Not IsDBNull(dstRetorno.Tables(0).Rows(0)("pmvast")) Then
                pmvast = CDec(dstRetorno.Tables(0).Rows(0)("pmvast"))
            End If
            If Not IsDBNull(dstRetorno.Tables(0).Rows(0)("vbcstret")) Then
                vbcstret = CDec(dstRetorno.Tables(0).Rows(0)("vbcstret"))
            End If
            If Not IsDBNull(dstRetorno.Tables(0).Rows(0)("pbcop")) Then
                pbcop = CDec(dstRetorno.Tables(0).Rows(0)("pbcop"))
            End If
            If Not IsDBNull(dstRetorno.Tables(0).Rows(0)("vicmsstret")) Then
                vicmsstret = CDec(dstRetorno.Tables(0).Rows(0)("vicmsstret"))
            End If
            ' ufst is converted with CStr. The other columns use CInt, CDec or CDate, which throw
            ' if the stored value cannot convert to that type.
            If Not IsDBNull(dstRetorno.Tables(0).Rows(0)("ufst")) Then
                ufst = CStr(dstRetorno.Tables(0).Rows(0)("ufst"))
            End If
            If Not IsDBNull(dstRetorno.Tables(0).Rows(0)("vbcstdest")) Then
                vbcstdest = CDec(dstRetorno.Tables(0).Rows(0)("vbcstdest"))
            End If
            If Not IsDBNull(dstRetorno.Tables(0).Rows(0)("prpautast")) Then
                prpautast = CDec(dstRetorno.Tables(0).Rows(0)("prpautast"))
            End If
            If Not IsDBNull(dstRetorno.Tables(0).Rows(0)("vicmsstdest")) Then
                vicmsstdest = CDec(dstRetorno.Tables(0).Rows(0)("vicmsstdest"))
            End If
            If Not IsDBNull(dstRetorno.Tables(0).Rows(0)("motdesicms")) Then
                motdesicms = CInt(dstRetorno.Tables(0).Rows(0)("motdesicms"))
            End If
            If Not IsDBNull(dstRetorno.Tables(0).Rows(0)("modbcst")) Then
                modbcst = CInt(dstRetorno.Tables(0).Rows(0)("modbcst"))
            End If
            ' Both dates are read the same way, so a NULL date column leaves the field at its
            ' earlier value, or at Date's default on a fresh object.
            If Not IsDBNull(dstRetorno.Tables(0).Rows(0)("datainicio")) Then
                datainicio = CDate(dstRetorno.Tables(0).Rows(0)("datainicio"))
            End If
            If Not IsDBNull(dstRetorno.Tables(0).Rows(0)("datafim")) Then
                datafim = CDate(dstRetorno.Tables(0).Rows(0)("datafim"))
            End If
        Else
            'nao achei o produtosicms

        End If
    End Sub
    ''' <summary>
    ''' Builds one INSERT from the current field values and runs it through ExecutarComando.
    ''' Repeated calls insert repeated rows, because this code does no existence check.
    ''' </summary>
    Public Sub Gravar()
        Dim strSQL As New System.Text.StringBuilder
        ' The column list leaves out idprodutosicms, so the new row's key is not taken from this
        ' object's idprodutosicms.
        strSQL.Append("insert into cat.tbprodutosicms ")
        strSQL.Append(" (")

        ' The 22 column names here must stay in the same order as the 22 values appended after
        ' VALUES. Adding or moving a column means changing both lists together.
        strSQL.Append("codproduto")
        strSQL.Append(", ")
        strSQL.Append("ididtribicms")
        strSQL.Append(", ")
        strSQL.Append("codorigemproduto")
        strSQL.Append(", ")
        strSQL.Append("modbcprod")
        strSQL.Append(", ")
        strSQL.Append("predbc")
        strSQL.Append(", ")
        strSQL.Append("vbc")
        strSQL.Append(", ")
        strSQL.Append("picms")
        strSQL.Append(", ")
        strSQL.Append("predbcst")
        strSQL.Append(", ")
        strSQL.Append("vbcst")
        strSQL.Append(", ")
        strSQL.Append("picmsst")
        strSQL.Append(", ")
        strSQL.Append("pmvast")
        strSQL.Append(", ")
        strSQL.Append("vbcstret")
        strSQL.Append(", ")
        strSQL.Append("pbcop")
        strSQL.Append(", ")
        strSQL.Append("vicmsstret")
        strSQL.Append(", ")
        strSQL.Append("ufst")
        strSQL.Append(", ")
        strSQL.Append("vbcstdest")
        strSQL.Append(", ")
        strSQL.Append("prpautast")
        strSQL.Append(", ")
        strSQL.Append("vicmsstdest")
        strSQL.Append(", ")
        strSQL.Append("motdesicms")
        strSQL.Append(", ")
        strSQL.Append("modbcst")
        strSQL.Append(", ")
        strSQL.Append("datainicio")
        strSQL.Append(", ")
        strSQL.Append("datafim")
        strSQL.Append(") ")

        ' Integer fields are appended with their default text conversion and no quotes. Decimal
        ' fields go through FormatoDecimalSql, and dates go through FormatoDataSql.
        strSQL.Append(" VALUES (")

        strSQL.Append("" & mcodproduto & "")
        strSQL.Append(", ")
        strSQL.Append("" & mididtribicms & "")
        strSQL.Append(", ")
        strSQL.Append("" & mcodorigemproduto & "")
        strSQL.Append(", ")
        strSQL.Append("" & mmodbcprod & "")
        strSQL.Append(", ")
        ' Decimal.ToString follows the current culture, so 12.5 may render as "12,5". The text is
        ' passed through FormatoDecimalSql before it is appended.
        Dim tmppredbc As String = mpredbc.ToString
        tmppredbc = modMileRo.FormatoDecimalSql(tmppredbc)
        strSQL.Append("" & tmppredbc & "")
        strSQL.Append(", ")
        Dim tmpvbc As String = mvbc.ToString
        tmpvbc = modMileRo.FormatoDecimalSql(tmpvbc)
        strSQL.Append("" & tmpvbc & "")
        strSQL.Append(", ")
        Dim tmppicms As String = mpicms.ToString
        tmppicms = modMileRo.FormatoDecimalSql(tmppicms)
        strSQL.Append("" & tmppicms & "")
        strSQL.Append(", ")
        Dim tmppredbcst As String = mpredbcst.ToString
        tmppredbcst = modMileRo.FormatoDecimalSql(tmppredbcst)
        strSQL.Append("" & tmppredbcst & "")
        strSQL.Append(", ")
        Dim tmpvbcst As String = mvbcst.ToString
        tmpvbcst = modMileRo.FormatoDecimalSql(tmpvbcst)
        strSQL.Append("" & tmpvbcst & "")
        strSQL.Append(", ")
        Dim tmppicmsst As String = mpicmsst.ToString
        tmppicmsst = modMileRo.FormatoDecimalSql(tmppicmsst)
        strSQL.Append("" & tmppicmsst & "")
        strSQL.Append(", ")
        Dim tmppmvast As String = mpmvast.ToString
        tmppmvast = modMileRo.FormatoDecimalSql(tmppmvast)
        strSQL.Append("" & tmppmvast & "")
        strSQL.Append(", ")
        Dim tmpvbcstret As String = mvbcstret.ToString
        tmpvbcstret = modMileRo.FormatoDecimalSql(tmpvbcstret)
        strSQL.Append("" & tmpvbcstret & "")
        strSQL.Append(", ")
        Dim tmppbcop As String = mpbcop.ToString
        tmppbcop = modMileRo.FormatoDecimalSql(tmppbcop)
        strSQL.Append("" & tmppbcop & "")
        strSQL.Append(", ")
        Dim tmpvicmsstret As String = mvicmsstret.ToString
        tmpvicmsstret = modMileRo.FormatoDecimalSql(tmpvicmsstret)
        strSQL.Append("" & tmpvicmsstret & "")
        strSQL.Append(", ")
        ' Apostrophes are removed, not doubled as in Buscar, so a value such as S'P is stored as
        ' SP.
        strSQL.Append("'" & Replace(mufst, "'", "") & "'")
        strSQL.Append(", ")
        Dim tmpvbcstdest As String = mvbcstdest.ToString
        tmpvbcstdest = modMileRo.FormatoDecimalSql(tmpvbcstdest)
        strSQL.Append("" & tmpvbcstdest & "")
        strSQL.Append(", ")
        Dim tmpprpautast As String = mprpautast.ToString
        tmpprpautast = modMileRo.FormatoDecimalSql(tmpprpautast)
        strSQL.Append("" & tmpprpautast & "")
        strSQL.Append(", ")
        Dim tmpvicmsstdest As String = mvicmsstdest.ToString
        tmpvicmsstdest = modMileRo.FormatoDecimalSql(tmpvicmsstdest)
        strSQL.Append("" & tmpvicmsstdest & "")
        strSQL.Append(", ")
        strSQL.Append("" & mmotdesicms & "")
        strSQL.Append(", ")
        strSQL.Append("" & mmodbcst & "")
        strSQL.Append(", ")
        ' The FormatoDataSql result is appended as is, with no quotes added here, so any
        ' delimiters the SQL needs must come from that function.
        strSQL.Append("" & modMileRo.FormatoDataSql(mdatainicio) & "")
        strSQL.Append(", ")
        strSQL.Append("" & modMileRo.FormatoDataSql(mdatafim) & "")
        strSQL.Append(");")
        Dim objDados As New clsDados
        ' The finished text ends with a semicolon and runs through ExecutarComando. This method
        ' returns nothing to report how many rows were inserted.
        objDados.ExecutarComando(strSQL.ToString)
    End Sub
    ''' <summary>
    ''' Rewrites every column except idprodutosicms from the current fields. Callers should load all
    ''' fields first, for example with Buscar, or unset fields overwrite stored values with 0, empty
    ''' text or Date's default.
    ''' </summary>
    Public Sub Editar()
        Dim strSQL As New System.Text.StringBuilder

        ' The SET list uses the same per-type formatting as Gravar: plain integers, decimals
        ' through FormatoDecimalSql and dates through FormatoDataSql.
        strSQL.Append("Update cat.tbprodutosicms ")
        strSQL.Append("set ")
        strSQL.Append("codproduto=")
        strSQL.Append("" & mcodproduto & "")
        strSQL.Append(", ")
        strSQL.Append("ididtribicms=")
        strSQL.Append("" & mididtribicms & "")
        strSQL.Append(", ")
        strSQL.Append("codorigemproduto=")
        strSQL.Append("" & mcodorigemproduto & "")
        strSQL.Append(", ")
        strSQL.Append("modbcprod=")
        strSQL.Append("" & mmodbcprod & "")
        strSQL.Append(", ")
        Dim tmppredbc As String = mpredbc.ToString
        tmppredbc = modMileRo.FormatoDecimalSql(tmppredbc)
        strSQL.Append("predbc=")
        strSQL.Append("" & tmppredbc & "")
        strSQL.Append(", ")
        Dim tmpvbc As String = mvbc.ToString
        tmpvbc = modMileRo.FormatoDecimalSql(tmpvbc)
        strSQL.Append("vbc=")
        strSQL.Append("" & tmpvbc & "")
        strSQL.Append(", ")
        Dim tmppicms As String = mpicms.ToString
        tmppicms = modMileRo.FormatoDecimalSql(tmppicms)
        strSQL.Append("picms=")
        strSQL.Append("" & tmppicms & "")
        strSQL.Append(", ")
        Dim tmppredbcst As String = mpredbcst.ToString
        tmppredbcst = modMileRo.FormatoDecimalSql(tmppredbcst)
        strSQL.Append("predbcst=")
        strSQL.Append("" & tmppredbcst & "")
        strSQL.Append(", ")
        Dim tmpvbcst As String = mvbcst.ToString
        tmpvbcst = modMileRo.FormatoDecimalSql(tmpvbcst)
        strSQL.Append("vbcst=")
        strSQL.Append("" & tmpvbcst & "")
        strSQL.Append(", ")
        Dim tmppicmsst As String = mpicmsst.ToString
        tmppicmsst = modMileRo.FormatoDecimalSql(tmppicmsst)
        strSQL.Append("picmsst=")
        strSQL.Append("" & tmppicmsst & "")
        strSQL.Append(", ")
        Dim tmppmvast As String = mpmvast.ToString
        tmppmvast = modMileRo.FormatoDecimalSql(tmppmvast)
        strSQL.Append("pmvast=")
        strSQL.Append("" & tmppmvast & "")
        strSQL.Append(", ")
        Dim tmpvbcstret As String = mvbcstret.ToString
        tmpvbcstret = modMileRo.FormatoDecimalSql(tmpvbcstret)
        strSQL.Append("vbcstret=")
        strSQL.Append("" & tmpvbcstret & "")
        strSQL.Append(", ")
        Dim tmppbcop As String = mpbcop.ToString
        tmppbcop = modMileRo.FormatoDecimalSql(tmppbcop)
        strSQL.Append("pbcop=")
        strSQL.Append("" & tmppbcop & "")
        strSQL.Append(", ")
        Dim tmpvicmsstret As String = mvicmsstret.ToString
        tmpvicmsstret = modMileRo.FormatoDecimalSql(tmpvicmsstret)
        strSQL.Append("vicmsstret=")
        strSQL.Append("" & tmpvicmsstret & "")
        strSQL.Append(", ")
        strSQL.Append("ufst=")
        ' As in Gravar, apostrophes in ufst are stripped rather than escaped before quoting.
        strSQL.Append("'" & Replace(mufst, "'", "") & "'")
        strSQL.Append(", ")
        Dim tmpvbcstdest As String = mvbcstdest.ToString
        tmpvbcstdest = modMileRo.FormatoDecimalSql(tmpvbcstdest)
        strSQL.Append("vbcstdest=")
        strSQL.Append("" & tmpvbcstdest & "")
        strSQL.Append(", ")
        Dim tmpprpautast As String = mprpautast.ToString
        tmpprpautast = modMileRo.FormatoDecimalSql(tmpprpautast)
        strSQL.Append("prpautast=")
        strSQL.Append("" & tmpprpautast & "")
        strSQL.Append(", ")
        Dim tmpvicmsstdest As String = mvicmsstdest.ToString
        tmpvicmsstdest = modMileRo.FormatoDecimalSql(tmpvicmsstdest)
        strSQL.Append("vicmsstdest=")
        strSQL.Append("" & tmpvicmsstdest & "")
        strSQL.Append(", ")
        strSQL.Append("motdesicms=")
        strSQL.Append("" & mmotdesicms & "")
        strSQL.Append(", ")
        strSQL.Append("modbcst=")
        strSQL.Append("" & mmodbcst & "")
        strSQL.Append(", ")
        strSQL.Append("datainicio=")
        strSQL.Append(modMileRo.FormatoDataSql(mdatainicio))
        strSQL.Append(", ")
        strSQL.Append("datafim=")
        strSQL.Append(modMileRo.FormatoDataSql(mdatafim))
        ' The WHERE clause uses midprodutosicms. If it is still 0 on a fresh object, only a row
        ' whose id is 0 would be updated.
        strSQL.Append(" where idprodutosicms=")
        strSQL.Append("" & midprodutosicms & ";")
        Dim objDados As New clsDados
        objDados.ExecutarComando(strSQL.ToString)
    End Sub
    ''' <summary>
    ''' Deletes by midprodutosicms alone, so the id must be set beforehand. Nothing here checks
    ''' whether a row was actually removed.
    ''' </summary>
    Public Sub Excluir()
        Dim strSQL As New System.Text.StringBuilder
        ' The statement has the form Delete From cat.tbprodutosicms where idprodutosicms=N; with N
        ' taken from the field.
        strSQL.Append("Delete From cat.tbprodutosicms ")
        strSQL.Append(" where idprodutosicms=")
        strSQL.Append("" & midprodutosicms & ";")
        Dim objDados As New clsDados
        objDados.ExecutarComando(strSQL.ToString)
    End Sub
    ''' <summary>
    ''' Returns all matching rows and changes none of the object's fields or NumRegistros. Unlike
    ''' Buscar, the compared value travels as a parameter rather than as SQL text.
    ''' </summary>
    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim strSQL As New System.Text.StringBuilder
        strSQL.Append("Select * From cat.tbprodutosicms ")
        ' Campo and Parametro are placed into the SQL text verbatim, so they must be a valid
        ' column name and a valid comparison operator.
        strSQL.Append("where " & Campo & " ")
        strSQL.Append(Parametro & " ")
        ' With Campo "codproduto" and Parametro "=", the text becomes Select * From
        ' cat.tbprodutosicms where codproduto = @p0.
        strSQL.Append("@p0")
        Dim tmpsql As String = strSQL.ToString
        Dim dstRetorno As DataSet
        Dim objDados As New clsDados
        ' Valor is passed through clsDados.ValorDoLiteral and sent as the value for @p0, apart
        ' from the SQL text.
        dstRetorno = objDados.RetornarDataSet(strSQL.ToString, clsDados.ValorDoLiteral(Valor))
        Pesquisar = dstRetorno
    End Function
End Class

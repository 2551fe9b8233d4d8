''' <summary>
''' Holds one row of cat.tbimportacaosisdet, a field mapping from a source property to a destination
''' property inside the import keyed by id_importacaosis, the same key clnImportacaosis reads and
''' writes. Buscar fills the properties from the first matching row, with rows ordered by
''' tipoderegistro and then sequencia. It also adds the names, size, text, required flag and type
''' read from cat.tbpropriedades for the properties involved. Gravar inserts the editable columns,
''' while Editar and Excluir act on the row keyed by mid_importacaosisdet, which must be set first
''' by Buscar or the caller. Pesquisar returns the whole ordered result as a DataSet instead of
''' loading the object.
''' </summary>
Public Class clnImportacaosisdet

    ''' <summary>
    ''' Name of the source property, read only by Buscar from cat.tbpropriedades. Gravar and Editar
    ''' never write it back.
    ''' </summary>
    Public Property propriedade_origem As String
        Get
            Return mpropriedade_origem
        End Get
        Set(ByVal value As String)
            mpropriedade_origem = value
        End Set
    End Property
    Private mpropriedade_origem As String

    ''' <summary>
    ''' Record type of the mapping line. Buscar and Pesquisar sort by it first, and Gravar and
    ''' Editar save it as quoted text with single quotes removed.
    ''' </summary>
    Public Property tipoderegistro As String
        Get
            Return mtipoderegistro
        End Get
        Set(ByVal value As String)
            mtipoderegistro = value
        End Set
    End Property
    Private mtipoderegistro As String

    Public Property propriedade_destino As String
        Get
            Return mpropriedade_destino
        End Get
        Set(ByVal value As String)
            mpropriedade_destino = value
        End Set
    End Property
    Private mpropriedade_destino As String

    ''' <summary>
    ''' Size of the destination property, held as text because Buscar reads it with CStr. Like the
    ''' other joined values, this class never saves it.
    ''' </summary>
    Public Property tamanho_destino As String
        Get
            Return mtamanho_destino
        End Get
        Set(ByVal value As String)
            mtamanho_destino = value
        End Set
    End Property
    Private mtamanho_destino As String

    Public Property descricao_campo_destino As String
        Get
            Return mdescricao_campo_destino
        End Get
        Set(ByVal value As String)
            mdescricao_campo_destino = value
        End Set
    End Property
    Private mdescricao_campo_destino As String

    ''' <summary>
    ''' Required flag of the destination property, converted with CBool in Buscar. It comes only
    ''' from the join and is never saved by this class.
    ''' </summary>
    Public Property obrigatorio As Boolean
        Get
            Return mobrigatorio
        End Get
        Set(ByVal value As Boolean)
            mobrigatorio = value
        End Set
    End Property
    Private mobrigatorio As Boolean

    Public Property tp_propriedade_destino As String
        Get
            Return mtp_propriedade_destino
        End Get
        Set(ByVal value As String)
            mtp_propriedade_destino = value
        End Set
    End Property
    Private mtp_propriedade_destino As String

    Public Property id_importacaosisdet As Integer
        Get
            Return mid_importacaosisdet
        End Get
        Set(ByVal value As Integer)
            mid_importacaosisdet = value
        End Set
    End Property
    Private mid_importacaosisdet As Integer

    Public Property id_importacaosis As Integer
        Get
            Return mid_importacaosis
        End Get
        Set(ByVal value As Integer)
            mid_importacaosis = value
        End Set
    End Property
    Private mid_importacaosis As Integer

    ''' <summary>
    ''' Orders lines within a tipoderegistro in Buscar and Pesquisar. It is saved as a quoted
    ''' string.
    ''' </summary>
    Public Property sequencia As String
        Get
            Return msequencia
        End Get
        Set(ByVal value As String)
            msequencia = value
        End Set
    End Property
    Private msequencia As String

    Public Property id_propriedade_origem As Integer
        Get
            Return mid_propriedade_origem
        End Get
        Set(ByVal value As Integer)
            mid_propriedade_origem = value
        End Set
    End Property
    Private mid_propriedade_origem As Integer

    Public Property id_propriedade_destino As Integer
        Get
            Return mid_propriedade_destino
        End Get
        Set(ByVal value As Integer)
            mid_propriedade_destino = value
        End Set
    End Property
    Private mid_propriedade_destino As Integer

    Public Property posicao_inicial As Integer
        Get
            Return mposicao_inicial
        End Get
        Set(ByVal value As Integer)
            mposicao_inicial = value
        End Set
    End Property
    Private mposicao_inicial As Integer

    Public Property posicao_final As Integer
        Get
            Return mposicao_final
        End Get
        Set(ByVal value As Integer)
            mposicao_final = value
        End Set
    End Property
    Private mposicao_final As Integer

    ''' <summary>
    ''' Saved through formatoBoleano in both Gravar and Editar, and read back in Buscar with CBool.
    ''' </summary>
    Public Property embranco As Boolean
        Get
            Return membranco
        End Get
        Set(ByVal value As Boolean)
            membranco = value
        End Set
    End Property
    Private membranco As Boolean

    Public Property valorfixo As String
        Get
            Return mvalorfixo
        End Get
        Set(ByVal value As String)
            mvalorfixo = value
        End Set
    End Property
    Private mvalorfixo As String

    ''' <summary>
    ''' Row count of the last Buscar. Pesquisar leaves it unchanged.
    ''' </summary>
    Public Property NumRegistros() As Double
        Get
            Return mNumRegistros
        End Get
        Set(ByVal Value As Double)
            mNumRegistros = Value
        End Set
    End Property
    Private mNumRegistros As Double

    ''' <summary>
    ''' Returns the highest id_importacaosisdet stored, the same way the header class does. When the
    ''' lookup yields 0, it returns 1 instead.
    ''' </summary>
    Public Function BuscarCod() As Integer
        Dim lSQL As String
        Dim lID As Integer
        Dim lDados As New clsDados
        lSQL = "Select " & _
               "id_importacaosisdet " & _
               "From cat.tbimportacaosisdet " & _
               "order by id_importacaosisdet desc " & _
               "limit 1"

        lID = lDados.RetornarIdNumerico(lSQL)
        If lID = 0 Then
            lID = 1
        End If
        BuscarCod = lID

    End Function
    ''' <summary>
    ''' Loads the first detail row where a.Campo equals ValorAProcurar. ValorAProcurar must not be
    ''' Nothing, because its GetType is read first.
    ''' </summary>
    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim lSQL As New Text.StringBuilder
        Dim lTipo As Type
        Dim lDataSet As DataSet
        Dim lDados As New clsDados
        lTipo = ValorAProcurar.GetType
        lSQL.Append(" Select ")
        lSQL.Append("   a.*, ")
        lSQL.Append("   b.ds_propriedade as propriedade_origem,")
        lSQL.Append("   c.ds_propriedade as propriedade_destino, ")
        lSQL.Append("   c.tamanho        as tamanho_destino, ")
        lSQL.Append("   c.texto          as descricao_campo_destino, ")
        lSQL.Append("   c.obrigatorio    as obrigatorio, ")
        lSQL.Append("   c.tp_propriedade as tp_propriedade_destino ")
        lSQL.Append(" From ")
        lSQL.Append("  cat.tbimportacaosisdet as a ")
        ' Alias b resolves the source property and alias c the destination property. Both are left
        ' joins, so a line whose property id has no match still comes back, with DBNull
        ' descriptions.
        lSQL.Append("  left join cat.tbpropriedades as b on a.id_propriedade_origem  = b.id_propriedade")
        lSQL.Append("  left join cat.tbpropriedades as c on a.id_propriedade_destino = c.id_propriedade")
        ' Text values are quoted, with inner single quotes doubled. Other values are appended as
        ' their string form, so the integer 5 gives =5.
        If lTipo.ToString = "System.String" Or lTipo.ToString = "System.Char" Then
            lSQL.Append(" Where a." & Campo & "='" & Replace(CStr(ValorAProcurar), "'", "''") & "'")
        Else
            lSQL.Append(" Where a." & Campo & "=" & ValorAProcurar & "")
        End If
        ' Because of this ordering, a search by id_importacaosis that matches several lines loads
        ' the line that sorts first by tipoderegistro and then by sequencia.
        lSQL.Append(" order by a.tipoderegistro, a.sequencia ")
        lDataSet = lDados.RetornarDataSet(lSQL.ToString)
        NumRegistros = lDataSet.Tables(0).Rows.Count

        If NumRegistros > 0 Then
            ' Only row 0 is copied. A DBNull column leaves its property unchanged, so reusing one
            ' object across searches can keep values from an earlier row.
            If Not IsDBNull(lDataSet.Tables(0).Rows(0).Item("id_importacaosisdet")) Then
                id_importacaosisdet = CInt(lDataSet.Tables(0).Rows(0).Item("id_importacaosisdet"))
            End If
            If Not IsDBNull(lDataSet.Tables(0).Rows(0).Item("id_importacaosis")) Then
                id_importacaosis = CInt(lDataSet.Tables(0).Rows(0).Item("id_importacaosis"))
            End If
            If Not IsDBNull(lDataSet.Tables(0).Rows(0).Item("sequencia")) Then
                sequencia = CStr(lDataSet.Tables(0).Rows(0).Item("sequencia"))
            End If
            If Not IsDBNull(lDataSet.Tables(0).Rows(0).Item("id_propriedade_origem")) Then
                id_propriedade_origem = CInt(lDataSet.Tables(0).Rows(0).Item("id_propriedade_origem"))
            End If
            If Not IsDBNull(lDataSet.Tables(0).Rows(0).Item("id_propriedade_destino")) Then
                id_propriedade_destino = CInt(lDataSet.Tables(0).Rows(0).Item("id_propriedade_destino"))
            End If
            If Not IsDBNull(lDataSet.Tables(0).Rows(0).Item("posicao_inicial")) Then
                posicao_inicial = CInt(lDataSet.Tables(0).Rows(0).Item("posicao_inicial"))
            End If
            If Not IsDBNull(lDataSet.Tables(0).Rows(0).Item("posicao_final")) Then
                posicao_final = CInt(lDataSet.Tables(0).Rows(0).Item("posicao_final"))
            End If
            If Not IsDBNull(lDataSet.Tables(0).Rows(0).Item("embranco")) Then
                ' Read with CBool, so the stored value must convert to Boolean.
                embranco = CBool(lDataSet.Tables(0).Rows(0).Item("embranco"))
            End If
            If Not IsDBNull(lDataSet.Tables(0).Rows(0).Item("valorfixo")) Then
                valorfixo = CStr(lDataSet.Tables(0).Rows(0).Item("valorfixo"))
            End If

            If Not IsDBNull(lDataSet.Tables(0).Rows(0).Item("propriedade_origem")) Then
                propriedade_origem = CStr(lDataSet.Tables(0).Rows(0).Item("propriedade_origem"))
            End If
            If Not IsDBNull(lDataSet.Tables(0).Rows(0).Item("propriedade_destino")) Then
                propriedade_destino = CStr(lDataSet.Tables(0).Rows(0).Item("propriedade_destino"))
            End If

            If Not IsDBNull(lDataSet.Tables(0).Rows(0).Item("tamanho_destino")) Then
                tamanho_destino = CStr(lDataSet.Tables(0).Rows(0).Item("tamanho_destino"))
            End If
            If Not IsDBNull(lDataSet.Tables(0).Rows(0).Item("descricao_campo_destino")) Then
                descricao_campo_destino = CStr(lDataSet.Tables(0).Rows(0).Item("descricao_campo_destino"))
            End If
            If Not IsDBNull(lDataSet.Tables(0).Rows(0).Item("obrigatorio")) Then
                obrigatorio = CBool(lDataSet.Tables(0).Rows(0).Item("obrigatorio"))
            End If
            If Not IsDBNull(lDataSet.Tables(0).Rows(0).Item("tp_propriedade_destino")) Then
                tp_propriedade_destino = CStr(lDataSet.Tables(0).Rows(0).Item("tp_propriedade_destino"))
            End If

            If Not IsDBNull(lDataSet.Tables(0).Rows(0).Item("tipoderegistro")) Then
                tipoderegistro = CStr(lDataSet.Tables(0).Rows(0).Item("tipoderegistro"))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Inserts the nine mapping columns. id_importacaosisdet is not in the list, so the object's
    ''' own key does not reach the new row.
    ''' </summary>
    Public Sub Gravar()
        Dim lSQL As New Text.StringBuilder
        lSQL.Append("insert into cat.tbimportacaosisdet ")
        lSQL.Append(" (")
        lSQL.Append("id_importacaosis")
        lSQL.Append(", ")
        lSQL.Append("sequencia")
        lSQL.Append(", ")
        lSQL.Append("id_propriedade_origem")
        lSQL.Append(", ")
        lSQL.Append("id_propriedade_destino")
        lSQL.Append(", ")
        lSQL.Append("posicao_inicial")
        lSQL.Append(", ")
        lSQL.Append("posicao_final")
        lSQL.Append(", ")
        lSQL.Append("embranco")
        lSQL.Append(", ")
        lSQL.Append("valorfixo")
        lSQL.Append(", ")
        lSQL.Append("tipoderegistro")
        lSQL.Append(") ")
        lSQL.Append(" VALUES (")
        lSQL.Append(CStr(mid_importacaosis) & _
                    ", ")
        ' Text fields have their single quotes removed, not doubled, so a sequencia of 1'A is
        ' stored as 1A. Buscar, by contrast, doubles quotes in the values it searches for.
        lSQL.Append("'" & Replace(msequencia, "'", "") & "'" & _
                    ", ")
        lSQL.Append(CStr(mid_propriedade_origem) & _
                    ", ")
        lSQL.Append(CStr(mid_propriedade_destino) & _
                    ", ")
        lSQL.Append(CStr(mposicao_inicial) & _
                    ", ")
        lSQL.Append(CStr(mposicao_final) & _
                    ", ")
        ' The value produced by formatoBoleano for embranco is placed inside single quotes here.
        lSQL.Append("'" & formatoBoleano(membranco) & "'" & _
                    ", ")
        lSQL.Append("'" & Replace(mvalorfixo, "'", "") & "'" & _
                    ", ")
        lSQL.Append("'" & Replace(mtipoderegistro, "'", "") & "'" & _
                    ");")
        Dim lDados As New clsDados
        lDados.ExecutarComando(lSQL.ToString)
    End Sub

    ''' <summary>
    ''' Overwrites every saved column of the row keyed by mid_importacaosisdet, including
    ''' id_importacaosis. Changing that property before the call moves the line to another import.
    ''' </summary>
    Public Sub Editar()
        Dim lSQL As New Text.StringBuilder
        lSQL.Append("Update cat.tbimportacaosisdet ")
        lSQL.Append("set ")
        lSQL.Append("id_importacaosis=" & CStr(mid_importacaosis))
        lSQL.Append(", ")
        lSQL.Append("sequencia=")
        lSQL.Append("'" & Replace(msequencia, "'", "") & "'")
        lSQL.Append(", ")
        lSQL.Append("id_propriedade_origem=" & CStr(mid_propriedade_origem))
        lSQL.Append(", ")
        lSQL.Append("id_propriedade_destino=" & CStr(mid_propriedade_destino))
        lSQL.Append(", ")
        lSQL.Append("posicao_inicial=" & CStr(mposicao_inicial))
        lSQL.Append(", ")
        lSQL.Append("posicao_final=" & CStr(mposicao_final))
        lSQL.Append(", ")
        ' Here the formatoBoleano result is written without surrounding quotes, unlike in Gravar.
        lSQL.Append("embranco=" & formatoBoleano(membranco))
        lSQL.Append(", ")
        lSQL.Append("valorfixo=")
        lSQL.Append("'" & Replace(mvalorfixo, "'", "") & "'")
        lSQL.Append(", ")
        lSQL.Append("tipoderegistro=")
        lSQL.Append("'" & Replace(mtipoderegistro, "'", "") & "'")
        lSQL.Append(" where id_importacaosisdet=" & CStr(mid_importacaosisdet) & ";")
        Dim lDados As New clsDados
        lDados.ExecutarComando(lSQL.ToString)
    End Sub

    ''' <summary>
    ''' Deletes only the detail row whose key is mid_importacaosisdet. Other lines of the same
    ''' import stay in place.
    ''' </summary>
    Public Sub Excluir()
        Dim lSQL As New Text.StringBuilder
        lSQL.Append("Delete From cat.tbimportacaosisdet ")
        lSQL.Append(" where id_importacaosisdet=" & CStr(mid_importacaosisdet) & ";")
        Dim lDados As New clsDados
        lDados.ExecutarComando(lSQL.ToString)
    End Sub

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim lSQL As New Text.StringBuilder
        Dim mSQLComando As String
        Dim lDataSet As DataSet
        Dim lDados As New clsDados
        lSQL.Append(" Select ")
        lSQL.Append("   a.*, ")
        lSQL.Append("   b.ds_propriedade as propriedade_origem,")
        lSQL.Append("   c.ds_propriedade as propriedade_destino, ")
        lSQL.Append("   c.tamanho        as tamanho_destino, ")
        lSQL.Append("   b.tamanho        as tamanho_origem, ")
        lSQL.Append("   c.texto          as descricao_campo_destino, ")
        lSQL.Append("   c.obrigatorio    as obrigatorio, ")
        lSQL.Append("   b.tp_propriedade as tp_propriedade_origem, ")
        lSQL.Append("   c.tp_propriedade as tp_propriedade_destino ")
        lSQL.Append(" From ")
        lSQL.Append("  cat.tbimportacaosisdet as a ")
        lSQL.Append("  left join cat.tbpropriedades as b on a.id_propriedade_origem  = b.id_propriedade")
        lSQL.Append("  left join cat.tbpropriedades as c on a.id_propriedade_destino = c.id_propriedade")
        ' Campo has no alias added, so it must name a single column across a, b and c. For
        ' example, passing a.id_importacaosis with "=" and "4" selects the lines of import 4.
        lSQL.Append(" Where " & Campo & " ")
        lSQL.Append(Parametro & " ")
        lSQL.Append("@p0")

        ' Rows come back in the same tipoderegistro and sequencia order that Buscar uses.
        lSQL.Append(" order by a.tipoderegistro, a.sequencia ")

        mSQLComando = lSQL.ToString
        lDataSet = lDados.RetornarDataSet(lSQL.ToString, clsDados.ValorDoLiteral(Valor))
        Pesquisar = lDataSet
    End Function

End Class

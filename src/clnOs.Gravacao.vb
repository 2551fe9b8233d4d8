' Builds SQL statements from the m-prefixed fields of a service order and runs them against the
' cat.tbos table through clsDados. Gravar puts the whole order into one INSERT, fills in missing
' entry and delivery times, reads back the new id and, in the PRO edition, gives the order's
' client an access key if it lacks one. Each Editar method rewrites a single column of an existing
' row chosen by midos, so midos must be loaded before it is called. Values are spliced into the
' text after passing through TextoSql, FormatoDecimalSql, FormatoDataSql or formatoBoleano,
' depending on their kind.
Imports MileRo.clsDados
Imports MileRo.modMileRo
Imports MySql.Data.MySqlClient
Partial Public Class clnOs

    ''' <summary>
    ''' Inserts the current field values as a new order and returns the id read back afterwards. The
    ''' object also changes: mstatusdaosStr is always set here, and mhorarioentrada and
    ''' mhorarioentrega are set when they arrive empty.
    ''' </summary>
    Public Function Gravar() As Integer
        Dim sql As New Text.StringBuilder
        'finalizado
        sql.Append("insert into cat.tbos ")
        ' Columns are matched to values by position only. A column added here needs its value
        ' appended at the same position in the VALUES list below, or values land in the wrong
        ' columns or MySQL rejects the count mismatch.
        sql.Append(" (")
        sql.Append("idchamado")
        sql.Append(", ")
        sql.Append("idrat")
        sql.Append(", ")
        sql.Append("codcliente")
        sql.Append(", ")
        sql.Append("nomecontato")
        sql.Append(", ")
        sql.Append("telefonecontato")
        sql.Append(", ")
        sql.Append("emailcontato")
        sql.Append(", ")
        sql.Append("idformaefetivapg")
        sql.Append(", ")
        sql.Append("idclientecontratoitem")
        sql.Append(", ")
        sql.Append("valorrecebido")
        sql.Append(", ")
        sql.Append("adiantamento")
        sql.Append(", ")
        sql.Append("horimetro")
        sql.Append(", ")
        sql.Append("entregaautorizadap")
        sql.Append(", ")
        sql.Append("idstatus")
        sql.Append(", ")
        sql.Append("selecao")
        sql.Append(", ")
        sql.Append("codtipoequipamento")
        sql.Append(", ")
        sql.Append("codfabricante")
        sql.Append(", ")
        sql.Append("descfabricante")
        sql.Append(", ")
        sql.Append("codmarcamodelo")
        sql.Append(", ")
        sql.Append("descmarca")
        sql.Append(", ")
        sql.Append("nrserie")
        sql.Append(", ")
        sql.Append("nrpatrimonio")
        sql.Append(", ")
        sql.Append("qtdacessorios")
        sql.Append(", ")
        sql.Append("descacessorios")
        sql.Append(", ")
        sql.Append("iddefeito")
        sql.Append(", ")
        sql.Append("descdefeito")
        sql.Append(", ")
        sql.Append("horarioentrada")
        sql.Append(", ")
        sql.Append("horarioentrega")
        sql.Append(", ")
        sql.Append("dataentrada")
        sql.Append(", ")
        sql.Append("garantiaos")
        sql.Append(", ")
        sql.Append("tensaochegada")
        sql.Append(", ")
        sql.Append("hodometro")
        sql.Append(", ")
        sql.Append("niveltanque")
        sql.Append(", ")
        sql.Append("laboratorio")
        sql.Append(", ")
        sql.Append("pegonocampo")
        sql.Append(", ")
        sql.Append("entregarnocampo")
        sql.Append(", ")
        sql.Append("prometidopara")
        sql.Append(", ")
        sql.Append("valorhora")
        sql.Append(", ")
        sql.Append("totalservicos")
        sql.Append(", ")
        sql.Append("totalpecas")
        sql.Append(", ")
        sql.Append("servicoexecutado")
        sql.Append(", ")
        sql.Append("laudo")
        sql.Append(", ")
        sql.Append("garantiaemdias")
        sql.Append(", ")
        sql.Append("desconto")
        sql.Append(", ")
        sql.Append("idosgarantia")
        sql.Append(", ")
        sql.Append("observacoes")
        sql.Append(", ")
        sql.Append("distanciadeslocamento")
        sql.Append(", ")
        sql.Append("localidade")
        sql.Append(", ")
        sql.Append("imei")
        sql.Append(", ")
        sql.Append("anomodelo")
        sql.Append(", ")
        sql.Append("campo01")
        sql.Append(", ")
        sql.Append("campo02")
        sql.Append(", ")
        sql.Append("campo03")
        sql.Append(", ")
        sql.Append("campo04")
        sql.Append(", ")
        sql.Append("campo05")
        sql.Append(", ")
        sql.Append("campo06")
        sql.Append(", ")
        sql.Append("rotulo01")
        sql.Append(", ")
        sql.Append("rotulo02")
        sql.Append(", ")
        sql.Append("rotulo03")
        sql.Append(", ")
        sql.Append("rotulo04")
        sql.Append(", ")
        sql.Append("rotulo05")
        sql.Append(", ")
        sql.Append("rotulo06")
        sql.Append(", ")
        sql.Append("operadora")
        sql.Append(", ")
        sql.Append("pindesbloqueio")
        sql.Append(", ")
        sql.Append("numero")
        sql.Append(", ")
        sql.Append("numeronfcompra")
        sql.Append(", ")
        sql.Append("datanfcompra")
        sql.Append(", ")
        sql.Append("placa")
        sql.Append(", ")
        sql.Append("cor")
        sql.Append(", ")
        sql.Append("avarias")
        sql.Append(", ")
        sql.Append("numeronfprodutos")
        sql.Append(", ")
        sql.Append("numeronfservicos")
        sql.Append(", ")
        sql.Append("datanfprodutos")
        sql.Append(", ")
        sql.Append("datanfservicos")
        sql.Append(", ")
        sql.Append("servicoautorizado")
        sql.Append(", ")
        sql.Append("usuarioinclusao")
        sql.Append(", ")
        sql.Append("datainclusao")
        sql.Append(", ")
        sql.Append("statusdaos")
        sql.Append(") ")
        sql.Append(" VALUES (")
        'finalizado
        sql.Append(midchamado)
        sql.Append(", ")
        sql.Append(midrat)
        sql.Append(", ")
        sql.Append(mcodcliente)
        sql.Append(", ")
        sql.Append(TextoSql(mnomecontato))
        sql.Append(", ")
        sql.Append(TextoSql(mtelefonecontato))
        sql.Append(", ")
        sql.Append(TextoSql(memailcontato))
        sql.Append(", ")
        sql.Append(midformaefetivapg)
        sql.Append(", ")
        sql.Append(midclientecontratoitem)
        sql.Append(", ")
        ' Each decimal is turned into text with ToString, which follows the current culture, then
        ' passed through FormatoDecimalSql. The result is appended without quotes, so it has to
        ' read as a SQL number.
        Dim varDouble As String = mvalorrecebido.ToString
        varDouble = FormatoDecimalSql(varDouble)
        sql.Append(varDouble)
        sql.Append(", ")
        Dim varDouble1 As String = madiantamento.ToString
        varDouble1 = FormatoDecimalSql(varDouble1)
        sql.Append(varDouble1)
        sql.Append(", ")
        Dim varDouble2 As String = mhorimetro.ToString
        varDouble2 = FormatoDecimalSql(varDouble2)
        sql.Append(varDouble2)
        sql.Append(", ")
        sql.Append(mentregaautorizadap)
        sql.Append(", ")
        sql.Append(midstatus)
        sql.Append(", ")
        ' The formatoBoleano result is wrapped in single quotes here, so flag columns receive a
        ' string literal, not a bare number.
        sql.Append("'" & formatoBoleano(mselecao) & "'")
        sql.Append(", ")
        sql.Append(mcodtipoequipamento)
        sql.Append(", ")
        sql.Append(mcodfabricante)
        sql.Append(", ")
        sql.Append(TextoSql(mdescfabricante))
        sql.Append(", ")
        sql.Append(mcodmarcamodelo)
        sql.Append(", ")
        sql.Append(TextoSql(mdescmarca))
        sql.Append(", ")
        sql.Append(TextoSql(mnrserie))
        sql.Append(", ")
        sql.Append(TextoSql(mnrpatrimonio))
        sql.Append(", ")
        sql.Append(mqtdacessorios)
        sql.Append(", ")
        sql.Append(TextoSql(mdescacessorios))
        sql.Append(", ")
        sql.Append(middefeito)
        sql.Append(", ")
        sql.Append(TextoSql(mdescdefeito))
        ' An empty entry time defaults to the current clock time cut to its first five characters.
        ' For example, a TimeOfDay of 14:07:33.1234567 gives "14:07". The field itself is
        ' overwritten, so the object keeps the default after the call.
        If mhorarioentrada = "" Then
            mhorarioentrada = Mid(Date.Now.TimeOfDay.ToString, 1, 5)
        End If
        sql.Append(", ")
        sql.Append(TextoSql(mhorarioentrada))
        ' Same default for the delivery time. It reads the clock separately, so it can differ from
        ' the entry time by a minute if the minute turns in between.
        If mhorarioentrega = "" Then
            mhorarioentrega = Mid(Date.Now.TimeOfDay.ToString, 1, 5)
        End If
        sql.Append(", ")
        sql.Append(TextoSql(mhorarioentrega))
        sql.Append(", ")
        ' The FormatoDataSql output is appended as is. The empty strings around it add nothing,
        ' and no quotes are added at this point.
        sql.Append("" & modMileRo.FormatoDataSql(mdataentrada) & "")
        sql.Append(", ")
        sql.Append("'" & formatoBoleano(mgarantiaos) & "'")
        sql.Append(", ")
        sql.Append(TextoSql(mtensaochegada))
        sql.Append(", ")
        sql.Append(mhodometro)
        sql.Append(", ")
        sql.Append(TextoSql(mniveltanque))
        sql.Append(", ")
        sql.Append("'" & formatoBoleano(mlaboratorio) & "'")
        sql.Append(", ")
        sql.Append("'" & formatoBoleano(mpegonocampo) & "'")
        sql.Append(", ")
        sql.Append("'" & formatoBoleano(mentregarnocampo) & "'")
        sql.Append(", ")
        sql.Append("" & modMileRo.FormatoDataSql(mprometidopara) & "")
        sql.Append(", ")
        Dim varDouble3 As String = mvalorhora.ToString
        varDouble3 = FormatoDecimalSql(varDouble3)
        sql.Append(varDouble3)
        sql.Append(", ")
        Dim varDouble4 As String = mtotalservicos.ToString
        varDouble4 = FormatoDecimalSql(varDouble4)
        sql.Append(varDouble4)
        sql.Append(", ")
        Dim varDouble5 As String = mtotalpecas.ToString
        varDouble5 = FormatoDecimalSql(varDouble5)
        sql.Append(varDouble5)
        sql.Append(", ")
        sql.Append(TextoSql(mservicoexecutado))
        sql.Append(", ")
        sql.Append(TextoSql(mlaudo))
        sql.Append(", ")
        ' Guarantee days and the guarantee order id are appended unquoted, like the other integer
        ' fields.
        sql.Append(mgarantiaemdias)
        sql.Append(", ")
        Dim varDouble6 As String = mdesconto.ToString
        varDouble6 = FormatoDecimalSql(varDouble6)
        sql.Append(varDouble6)
        sql.Append(", ")
        sql.Append(midosgarantia)
        sql.Append(", ")
        sql.Append(TextoSql(mobservacoes))
        sql.Append(", ")
        Dim varDouble7 As String = mdistanciadeslocamento.ToString
        varDouble7 = FormatoDecimalSql(varDouble7)
        sql.Append(varDouble7)
        sql.Append(", ")
        sql.Append(TextoSql(mlocalidade))
        sql.Append(", ")
        sql.Append(TextoSql(mimei))
        sql.Append(", ")
        sql.Append(TextoSql(manomodelo))
        sql.Append(", ")
        sql.Append(TextoSql(mcampo01))
        sql.Append(", ")
        sql.Append(TextoSql(mcampo02))
        sql.Append(", ")
        sql.Append(TextoSql(mcampo03))
        sql.Append(", ")
        sql.Append(TextoSql(mcampo04))
        sql.Append(", ")
        sql.Append(TextoSql(mcampo05))
        sql.Append(", ")
        sql.Append(TextoSql(mcampo06))
        sql.Append(", ")
        sql.Append(TextoSql(mrotulo01))
        sql.Append(", ")
        sql.Append(TextoSql(mrotulo02))
        sql.Append(", ")
        sql.Append(TextoSql(mrotulo03))
        sql.Append(", ")
        sql.Append(TextoSql(mrotulo04))
        sql.Append(", ")
        sql.Append(TextoSql(mrotulo05))
        sql.Append(", ")
        sql.Append(TextoSql(mrotulo06))
        sql.Append(", ")
        sql.Append(TextoSql(moperadora))
        sql.Append(", ")
        sql.Append(TextoSql(mpindesbloqueio))
        sql.Append(", ")
        sql.Append(TextoSql(mnumero))
        sql.Append(", ")
        sql.Append(TextoSql(mnumeronfcompra))
        sql.Append(", ")
        sql.Append("" & modMileRo.FormatoDataSql(mdatanfcompra) & "")
        sql.Append(", ")
        sql.Append(TextoSql(mplaca))
        sql.Append(", ")
        sql.Append(TextoSql(mcor))
        sql.Append(", ")
        sql.Append(TextoSql(mavarias))
        sql.Append(", ")
        ' Invoice numbers for products and services go in raw, unlike the purchase invoice number,
        ' which is quoted through TextoSql.
        sql.Append(mnumeronfprodutos)
        sql.Append(", ")
        sql.Append(mnumeronfservicos)
        sql.Append(", ")
        sql.Append("" & modMileRo.FormatoDataSql(mdatanfprodutos) & "")
        sql.Append(", ")
        sql.Append("" & modMileRo.FormatoDataSql(mdatanfservicos) & "")
        sql.Append(", ")
        sql.Append("'" & formatoBoleano(mservicoautorizado) & "'")
        sql.Append(", ")
        ' The user id is unquoted, while the inclusion date uses the same date formatting as the
        ' other dates.
        sql.Append(musuarioinclusao)
        sql.Append(", ")
        sql.Append("" & modMileRo.FormatoDataSql(mdatainclusao) & "")
        ' The status text is replaced before the insert whatever it held before, so every new
        ' order starts in this one status and the object's field changes with it.
        mstatusdaosStr = "Orçamento não Realizado"
        sql.Append(", ")
        sql.Append("'" & mstatusdaosStr & "'")
        sql.Append(");")

        Dim dd As New clsDados
        ' The insert must complete before the max query below, which relies on the new row already
        ' being in the table.
        dd.ExecutarComando(sql.ToString)

        ' clsDados opens a connection per command, so last_insert_id() would not see the insert
        ' above; the new order is the highest idos.
        Dim ds As DataSet = dd.RetornarDataSet("Select max(idos) From cat.tbos")
        ' The single cell returned by max is converted implicitly to Integer for the return value.
        Dim iid As Integer = ds.Tables(0).Rows(0).Item(0)
        ds = Nothing

        ' The access-key step runs only when versaoComercial reports the PRO edition. In other
        ' editions Gravar ends after reading the id.
        If versaoComercial() = "PRO" Then
            Dim cliente As New clnclientes
            Dim chaveacesso As String = ""
            ' The stored key is read only when the search by the order's client code finds exactly
            ' one client. A DBNull key leaves chaveacesso empty, which sends it to the creation
            ' branch.
            cliente.procurar("codcliente", "=", mcodcliente)
            If cliente.NumRegistros = 1 Then
                If Not IsDBNull(cliente.chaveacessoos) Then
                    chaveacesso = cliente.chaveacessoos
                End If
            End If

            ' A new key is the first three characters of the client's name, trimmed, followed by
            ' its code. For example, "Acme Ltda" with code 42 gives "Acm42", and a short name "Jo"
            ' with code 7 gives "Jo7".
            If chaveacesso = "" Then 'se a chave de acesso nao existir no cliente criar uma para ele
                chaveacesso = Mid(cliente.nomerazao, 1, 3).Trim & cliente.codcliente.ToString
                cliente.chaveacessoos = chaveacesso
                ' The client code is set back to the order's code before EditarChaveAcesso is
                ' called, so the update is made for the order's client.
                cliente.codcliente = mcodcliente
                cliente.EditarChaveAcesso()
            End If
            cliente = Nothing
        End If
        ' Returns the id obtained from the max query whether or not the access-key branch ran.
        Return iid
    End Function
    Public Sub GravarServicoAutorizado()
    End Sub
    ''' <summary>
    ''' Writes only the advance amount to the row whose idos equals midos, with the same decimal
    ''' handling as in Gravar. Other columns are left as they are.
    ''' </summary>
    Public Sub EditarAdiantamento()
        Dim sql As New Text.StringBuilder
        sql.Append("Update cat.tbos ")
        sql.Append("set ")
        Dim varDouble1 As String = madiantamento.ToString
        varDouble1 = FormatoDecimalSql(varDouble1)
        sql.Append("adiantamento = ")
        sql.Append(varDouble1)
        sql.Append(" where idos = ")
        sql.Append(midos & ";")

        Dim dd As New clsDados
        dd.ExecutarComando(sql.ToString)

    End Sub
    ''' <summary>
    ''' Writes only the status id, unquoted, to the row selected by midos. Unlike Gravar, it leaves
    ''' the statusdaos text alone.
    ''' </summary>
    Public Sub EditarStatusManual()
        Dim sql As New Text.StringBuilder
        sql.Append("Update cat.tbos ")
        sql.Append("set ")
        sql.Append("idstatus=")
        sql.Append(midstatus)
        sql.Append(" where idos = ")
        sql.Append(midos & ";")

        Dim dd As New clsDados
        dd.ExecutarComando(sql.ToString)

    End Sub
    ''' <summary>
    ''' Writes only the unlock PIN. It passes through TextoSql, so any apostrophe typed in the PIN
    ''' is dropped before storage.
    ''' </summary>
    Public Sub Editarpindesbloqueio()
        Dim sql As New Text.StringBuilder
        sql.Append("Update cat.tbos ")
        sql.Append("set ")
        sql.Append("pindesbloqueio=")
        sql.Append(TextoSql(mpindesbloqueio))
        sql.Append(" where idos = ")
        sql.Append(midos & ";")

        Dim dd As New clsDados
        dd.ExecutarComando(sql.ToString)

    End Sub
    ''' <summary>
    ''' Writes only the contact phone of the row selected by midos, with the same text handling as
    ''' in Gravar.
    ''' </summary>
    Public Sub EditarTelefoneContato()
        Dim sql As New Text.StringBuilder
        sql.Append("Update cat.tbos ")
        sql.Append("set ")
        sql.Append("telefonecontato=")
        sql.Append(TextoSql(mtelefonecontato))
        sql.Append(" where idos = ")
        sql.Append(midos & ";")

        Dim dd As New clsDados
        dd.ExecutarComando(sql.ToString)

    End Sub
    ''' <summary>
    ''' Turns a value into a quoted SQL string literal. Apostrophes are first removed, not escaped.
    ''' A null or empty result, including a value made only of apostrophes, becomes the empty
    ''' literal ''. Any other result is passed through MySqlHelper.EscapeString, which handles
    ''' backslashes and similar characters, and wrapped in single quotes. For example, O'Brien is
    ''' stored as 'OBrien', so stored text never contains an apostrophe.
    ''' </summary>
    Private Shared Function TextoSql(ByVal valor As String) As String
        Dim texto As String = Replace(valor, "'", "")
        If String.IsNullOrEmpty(texto) Then
            Return "''"
        End If
        Return "'" & MySqlHelper.EscapeString(texto) & "'"
    End Function

End Class

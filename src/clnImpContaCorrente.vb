Imports Microsoft.VisualBasic
Imports System.Text

''' <summary>
''' Holds the fields of one current-account entry, along with the person and accounting-code columns
''' its reports return. It also builds the report queries over cat.tbcontacorrente. Each query
''' method creates its own clsDados and returns the DataSet from that call unchanged.
''' </summary>
Public Class clnImpContaCorrente
    ''' <summary>
    ''' Backing fields for the properties below. Names such as idcc, vencimento, total,
    ''' codigopessoa, descricao, atraso and hoje match column aliases that PesquisarRpt and
    ''' PesquisarCarne return.
    ''' </summary>
    Private midcc As Integer
    Private midpessoa As Integer
    Private midos As Integer
    Private midchamado As Integer
    Private midorcamento As Integer
    Private midpedido As Integer
    Private mdatalancamento As Date
    Private mhoralancamento As String
    Private mvalor As Decimal
    Private mtipo As String
    Private mtipodoc As Integer
    Private mnumerodoc As String
    Private mdatadoc As Date
    Private mhistorico As String
    Private mvencimento As Date
    Private mdescontoperc As Decimal
    Private mmultaperc As Decimal
    Private matualizacao As Decimal
    Private mjuros As Decimal
    Private mmulta As Decimal
    Private mvalorpago As Decimal
    Private mdatapgamento As Date
    Private mcodcontabil As Integer
    Private mreferencia As String
    Private mnossonumero As String
    Private mbanco As String
    Private mformacobranca As Integer
    Private mobservacao As String
    Private moperacao As String
    Private mParcela As Integer
    Private mDesconto As Decimal
    Private mcodbanco As Integer
    Private mtipobaixa As Integer
    Private mformapagamento As Integer
    Private mjurosperc As Decimal
    Private mespecie As String
    Private mnumcheque As String
    Private mmontante As Decimal
    ''' <summary>
    ''' Matches the total column that PesquisarRpt computes in SQL; no code in this class fills it.
    ''' </summary>
    Private mtotal As Decimal
    Private mcodbarras As String
    Private mlinhadigitavel As String
    Private mcodigopessoa As Integer
    Private mnomerazao As String
    Private mnomefantasia As String
    Private mcnpj As String
    Private mcpf As String
    Private mdescricao As String
    ''' <summary>
    ''' Shares its name with the atraso column, which the queries compute on the database side as
    ''' now() minus vencimento.
    ''' </summary>
    Private matraso As Date
    ''' <summary>
    ''' Shares its name with the hoje column, which is the database's now() when the query runs and
    ''' is the reference point for atraso.
    ''' </summary>
    Private mhoje As Date
    Private mencargosperc As Decimal
    Private mencargos As Decimal
    ''' <summary>
    ''' Every property from here down to encargos is a plain get/set over its backing field, with no
    ''' validation, defaulting or derived value.
    ''' </summary>
    Public Property idcc() As Integer
        Get
            Return Me.midcc
        End Get
        Set(ByVal value As Integer)
            Me.midcc = value
        End Set
    End Property
    Public Property idpessoa() As Integer
        Get
            Return Me.midpessoa
        End Get
        Set(ByVal value As Integer)
            Me.midpessoa = value
        End Set
    End Property
    Public Property idos() As Integer
        Get
            Return Me.midos
        End Get
        Set(ByVal value As Integer)
            Me.midos = value
        End Set
    End Property
    Public Property idchamado() As Integer
        Get
            Return Me.midchamado
        End Get
        Set(ByVal value As Integer)
            Me.midchamado = value
        End Set
    End Property
    Public Property idorcamento() As Integer
        Get
            Return Me.midorcamento
        End Get
        Set(ByVal value As Integer)
            Me.midorcamento = value
        End Set
    End Property
    Public Property idpedido() As Integer
        Get
            Return Me.midpedido
        End Get
        Set(ByVal value As Integer)
            Me.midpedido = value
        End Set
    End Property
    Public Property datalancamento() As Date
        Get
            Return Me.mdatalancamento
        End Get
        Set(ByVal value As Date)
            Me.mdatalancamento = value
        End Set
    End Property
    Public Property horalancamento() As String
        Get
            Return Me.mhoralancamento
        End Get
        Set(ByVal value As String)
            Me.mhoralancamento = value
        End Set
    End Property
    Public Property valor() As Decimal
        Get
            Return Me.mvalor
        End Get
        Set(ByVal value As Decimal)
            Me.mvalor = value
        End Set
    End Property
    Public Property tipo() As String
        Get
            Return Me.mtipo
        End Get
        Set(ByVal value As String)
            Me.mtipo = value
        End Set
    End Property
    Public Property tipodoc() As Integer
        Get
            Return Me.mtipodoc
        End Get
        Set(ByVal value As Integer)
            Me.mtipodoc = value
        End Set
    End Property
    Public Property numerodoc() As String
        Get
            Return Me.mnumerodoc
        End Get
        Set(ByVal value As String)
            Me.mnumerodoc = value
        End Set
    End Property
    Public Property datadoc() As Date
        Get
            Return Me.mdatadoc
        End Get
        Set(ByVal value As Date)
            Me.mdatadoc = value
        End Set
    End Property
    Public Property historico() As String
        Get
            Return Me.mhistorico
        End Get
        Set(ByVal value As String)
            Me.mhistorico = value
        End Set
    End Property
    Public Property vencimento() As Date
        Get
            Return Me.mvencimento
        End Get
        Set(ByVal value As Date)
            Me.mvencimento = value
        End Set
    End Property
    Public Property descontoperc() As Decimal
        Get
            Return Me.mdescontoperc
        End Get
        Set(ByVal value As Decimal)
            Me.mdescontoperc = value
        End Set
    End Property
    Public Property multaperc() As Decimal
        Get
            Return Me.mmultaperc
        End Get
        Set(ByVal value As Decimal)
            Me.mmultaperc = value
        End Set
    End Property
    Public Property atualizacao() As Decimal
        Get
            Return Me.matualizacao
        End Get
        Set(ByVal value As Decimal)
            Me.matualizacao = value
        End Set
    End Property
    Public Property juros() As Decimal
        Get
            Return Me.mjuros
        End Get
        Set(ByVal value As Decimal)
            Me.mjuros = value
        End Set
    End Property
    Public Property multa() As Decimal
        Get
            Return Me.mmulta
        End Get
        Set(ByVal value As Decimal)
            Me.mmulta = value
        End Set
    End Property
    Public Property valorpago() As Decimal
        Get
            Return Me.mvalorpago
        End Get
        Set(ByVal value As Decimal)
            Me.mvalorpago = value
        End Set
    End Property
    Public Property datapgamento() As Date
        Get
            Return Me.mdatapgamento
        End Get
        Set(ByVal value As Date)
            Me.mdatapgamento = value
        End Set
    End Property
    Public Property codcontabil() As Integer
        Get
            Return Me.mcodcontabil
        End Get
        Set(ByVal value As Integer)
            Me.mcodcontabil = value
        End Set
    End Property
    Public Property referencia() As String
        Get
            Return Me.mreferencia
        End Get
        Set(ByVal value As String)
            Me.mreferencia = value
        End Set
    End Property
    Public Property nossonumero() As String
        Get
            Return Me.mnossonumero
        End Get
        Set(ByVal value As String)
            Me.mnossonumero = value
        End Set
    End Property
    Public Property banco() As String
        Get
            Return Me.mbanco
        End Get
        Set(ByVal value As String)
            Me.mbanco = value
        End Set
    End Property
    Public Property formacobranca() As Integer
        Get
            Return Me.mformacobranca
        End Get
        Set(ByVal value As Integer)
            Me.mformacobranca = value
        End Set
    End Property
    Public Property observacao() As String
        Get
            Return Me.mobservacao
        End Get
        Set(ByVal value As String)
            Me.mobservacao = value
        End Set
    End Property
    Public Property operacao() As String
        Get
            Return Me.moperacao
        End Get
        Set(ByVal value As String)
            Me.moperacao = value
        End Set
    End Property
    Public Property parcela() As Integer
        Get
            Return Me.mParcela
        End Get
        Set(ByVal value As Integer)
            Me.mParcela = value
        End Set
    End Property
    Public Property desconto() As Decimal
        Get
            Return Me.mDesconto
        End Get
        Set(ByVal value As Decimal)
            Me.mDesconto = value
        End Set
    End Property
    Public Property codbanco() As Integer
        Get
            Return Me.mcodbanco
        End Get
        Set(ByVal value As Integer)
            Me.mcodbanco = value
        End Set
    End Property
    Public Property tipobaixa() As Integer
        Get
            Return Me.mtipobaixa
        End Get
        Set(ByVal value As Integer)
            Me.mtipobaixa = value
        End Set
    End Property
    Public Property formapagamento() As Integer
        Get
            Return Me.mformapagamento
        End Get
        Set(ByVal value As Integer)
            Me.mformapagamento = value
        End Set
    End Property
    Public Property jurosperc() As Decimal
        Get
            Return Me.mjurosperc
        End Get
        Set(ByVal value As Decimal)
            Me.mjurosperc = value
        End Set
    End Property
    Public Property especie() As String
        Get
            Return Me.mespecie
        End Get
        Set(ByVal value As String)
            Me.mespecie = value
        End Set
    End Property
    Public Property numcheque() As String
        Get
            Return Me.mnumcheque
        End Get
        Set(ByVal value As String)
            Me.mnumcheque = value
        End Set
    End Property
    Public Property montante() As Decimal
        Get
            Return Me.mmontante
        End Get
        Set(ByVal value As Decimal)
            Me.mmontante = value
        End Set
    End Property
    Public Property total() As Decimal
        Get
            Return Me.mtotal
        End Get
        Set(ByVal value As Decimal)
            Me.mtotal = value
        End Set
    End Property
    Public Property codbarras() As String
        Get
            Return Me.mcodbarras
        End Get
        Set(ByVal value As String)
            Me.mcodbarras = value
        End Set
    End Property
    Public Property linhadigitavel() As String
        Get
            Return Me.mlinhadigitavel
        End Get
        Set(ByVal value As String)
            Me.mlinhadigitavel = value
        End Set
    End Property
    Public Property descricao() As String
        Get
            Return Me.mdescricao
        End Get
        Set(ByVal value As String)
            Me.mdescricao = value
        End Set
    End Property

    Public Property nomerazao() As String
        Get
            Return Me.mnomerazao
        End Get
        Set(ByVal value As String)
            Me.mnomerazao = value
        End Set
    End Property
    Public Property nomefantasia() As String
        Get
            Return Me.mnomefantasia
        End Get
        Set(ByVal value As String)
            Me.mnomefantasia = value
        End Set
    End Property
    Public Property codigopessoa() As Integer
        Get
            Return Me.mcodigopessoa
        End Get
        Set(ByVal value As Integer)
            Me.mcodigopessoa = value
        End Set
    End Property
    Public Property cnpj() As String
        Get
            Return Me.mcnpj
        End Get
        Set(ByVal value As String)
            Me.mcnpj = value
        End Set
    End Property
    Public Property cpf() As String
        Get
            Return Me.mcpf
        End Get
        Set(ByVal value As String)
            Me.mcpf = value
        End Set
    End Property
    Public Property atraso() As Date
        Get
            Return Me.matraso
        End Get
        Set(ByVal value As Date)
            Me.matraso = value
        End Set
    End Property
    Public Property hoje() As Date
        Get
            Return Me.mhoje
        End Get
        Set(ByVal value As Date)
            Me.mhoje = value
        End Set
    End Property
    Public Property encargosperc() As Decimal
        Get
            Return Me.mencargosperc
        End Get
        Set(ByVal value As Decimal)
            Me.mencargosperc = value
        End Set
    End Property
    Public Property encargos() As Decimal
        Get
            Return Me.mencargos
        End Get
        Set(ByVal value As Decimal)
            Me.mencargos = value
        End Set
    End Property

    Public Function PesquisarRpt(ByVal pDataInicial As String, ByVal pDataFinal As String, ByVal pIdPessoaInicial As Integer, ByVal pIdPessoaFinal As String _
                           , ByVal pStatus As String, ByVal pTipo As String, ByVal pCampoReferencia As String _
                           , ByVal pcodcontabil As String, Optional ByVal pCampo As String = "", Optional ByVal pParametro As String = "", Optional ByVal pValor As String = "", Optional ByVal pCampoOrdem As String = "", Optional ByVal pOrdem As Boolean = False, Optional ByVal pCampoPeriodo As String = "") As DataSet
        Dim vcampoData As String = IIf(pCampoPeriodo.ToUpper = "", "tbcontacorrente.vencimento", "tbcontacorrente.datapgamento")
        Dim strSQL As New StringBuilder
        ' Fragments start with spaces, and the trailing commas are the only column separators, so
        ' removing a comma merges two select items into one.
        strSQL.Append("  SELECT")
        strSQL.Append("    tbcontacorrente.idcc, ")
        strSQL.Append("    tbcontacorrente.vencimento, ")
        strSQL.Append("    tbcontacorrente.numerodoc,")
        strSQL.Append("    tbcontacorrente.historico,")
        ' Turns the stored tipodoc code into a label by comparing it with quoted digits. A code
        ' outside 0 to 7, or a null, falls to the else branch and gets 'Outros', the same label as
        ' code 0.
        strSQL.Append("       case")
        strSQL.Append("          when tbcontacorrente.tipodoc='0' then")
        strSQL.Append("	       'Outros'")
        strSQL.Append("          when tbcontacorrente.tipodoc='1' then")
        strSQL.Append("               'Nota Fiscal'")
        strSQL.Append("          when tbcontacorrente.tipodoc='2' then")
        strSQL.Append("               'Cupom'")
        strSQL.Append("          when tbcontacorrente.tipodoc='3' then")
        strSQL.Append("               'DANFE/NFE'")
        strSQL.Append("          when tbcontacorrente.tipodoc='4' then")
        strSQL.Append("               'OS'")
        strSQL.Append("          when tbcontacorrente.tipodoc='5' then")
        strSQL.Append("               'Vale'")
        strSQL.Append("          when tbcontacorrente.tipodoc='6' then")
        strSQL.Append("               'Acerto de comissão'")
        strSQL.Append("          when tbcontacorrente.tipodoc='7' then")
        strSQL.Append("               'Boleto'")
        strSQL.Append("          else")
        strSQL.Append("               'Outros'")
        strSQL.Append("       end")
        strSQL.Append("       as tipodoc,")
        ' Same technique for formacobranca: codes 0 to 8 keep their digit in the label (3 gives '3
        ' - Cheque pré-datado'). Any other value, null included, reads 'Outros não especificados'.
        strSQL.Append("       case")
        strSQL.Append("          when tbcontacorrente.formacobranca='0' then")
        strSQL.Append("	            '0 - Carteira'")
        strSQL.Append("          when tbcontacorrente.formacobranca='1' then")
        strSQL.Append("               '1 - Boleto s/aceite'")
        strSQL.Append("          when tbcontacorrente.formacobranca='2' then")
        strSQL.Append("               '2 - Boleto c/aceite'")
        strSQL.Append("          when tbcontacorrente.formacobranca='3' then")
        strSQL.Append("               '3 - Cheque pré-datado'")
        strSQL.Append("          when tbcontacorrente.formacobranca='4' then")
        strSQL.Append("               '4 - Carnê'")
        strSQL.Append("          when tbcontacorrente.formacobranca='5' then")
        strSQL.Append("               '5 - Nota Promissória'")
        strSQL.Append("          when tbcontacorrente.formacobranca='6' then")
        strSQL.Append("               '6 - Título'")
        strSQL.Append("          when tbcontacorrente.formacobranca='7' then")
        strSQL.Append("               '7 - Fatura'")
        strSQL.Append("          when tbcontacorrente.formacobranca='8' then")
        strSQL.Append("               '8 - Outra forma'")
        strSQL.Append("          else")
        strSQL.Append("               'Outros não especificados'")
        strSQL.Append("       end")
        strSQL.Append("       as formacobranca,")
        ' Only codes 0 to 3 are matched here. Every other value, null included, takes the else
        ' label '4 - Outra forma', so a stored 4 and a stored 9 print the same.
        strSQL.Append("       case")
        strSQL.Append("          when tbcontacorrente.formapagamento='0' then")
        strSQL.Append("	            '0 - Caixa da Empresa'")
        strSQL.Append("          when tbcontacorrente.formapagamento='1' then")
        strSQL.Append("               '1 - Boleto'")
        strSQL.Append("          when tbcontacorrente.formapagamento='2' then")
        strSQL.Append("               '2 - Cheque pré-datado compensado'")
        strSQL.Append("          when tbcontacorrente.formapagamento='3' then")
        strSQL.Append("               '3 - Em Conta Corrente'")
        strSQL.Append("          else")
        strSQL.Append("               '4 - Outra forma'")
        strSQL.Append("       end")
        strSQL.Append("       as formapagamento,")
        strSQL.Append("    tbcontacorrente.datadoc,")
        strSQL.Append("    tbcontacorrente.parcela,")
        strSQL.Append("    tbcontacorrente.valor,")
        strSQL.Append("    tbcontacorrente.referencia, ")
        strSQL.Append("    tbcontacorrente.multa,")
        strSQL.Append("    tbcontacorrente.juros,")
        strSQL.Append("    tbcontacorrente.atualizacao,")
        strSQL.Append("    tbcontacorrente.encargos,")
        strSQL.Append("    tbcontacorrente.desconto, ")
        strSQL.Append("    tbcontacorrente.valorpago,")
        ' Amount due per entry: the charges are added to valor and desconto is subtracted. For
        ' example, valor 100, multa 2, juros 1, atualizacao 0, encargos 0 and desconto 5 give 98.
        ' valorpago is not subtracted, and by SQL null rules a null in any of the six columns
        ' makes total null.
        strSQL.Append("    ((tbcontacorrente.valor + tbcontacorrente.multa + tbcontacorrente.juros + tbcontacorrente.atualizacao + tbcontacorrente.encargos) - (tbcontacorrente.desconto)) as total,")
        strSQL.Append("    tbcontacorrente.datapgamento, ")

        ' The person columns come from tbfornecedores when pTipo is "P" and from tbclientes for
        ' any other value. Both branches alias the id as codigopessoa and keep the same names, so
        ' the result columns are the same either way. This test must match the one that picks the
        ' join below.
        If pTipo = "P" Then
            strSQL.Append("    tbfornecedores.codfornecedor as codigopessoa, ")
            strSQL.Append("    tbfornecedores.nomerazao, ")
            strSQL.Append("    tbfornecedores.cpf, ")
            strSQL.Append("    tbfornecedores.cnpj,")
        Else
            strSQL.Append("    tbclientes.codcliente as codigopessoa, ")
            strSQL.Append("    tbclientes.nomerazao, ")
            strSQL.Append("    tbclientes.cpf, ")
            strSQL.Append("    tbclientes.cnpj,")
        End If
        ' These come from the accounting-code join, so descricao is that code's description, not a
        ' field of the entry.
        strSQL.Append("    tbcodcontabil.codcontabil,")
        strSQL.Append("    tbcodcontabil.descricao,")
        ' atraso is computed per row at query time as the database's current time minus
        ' vencimento; its type is whatever the database yields for that subtraction.
        strSQL.Append("    now() - tbcontacorrente.vencimento as atraso, ")
        strSQL.Append("    now() as hoje")
        strSQL.Append("  FROM  ")
        strSQL.Append("    cat.tbcontacorrente tbcontacorrente")

        ' Must test pTipo exactly as the column list above does; otherwise the selected columns
        ' name a table alias that is absent from FROM and the query fails. LEFT JOIN keeps entries
        ' whose idpessoa has no matching person, with the person columns null.
        If (pTipo = "P") Then
            strSQL.Append("    LEFT JOIN cat.tbfornecedores tbfornecedores ON tbcontacorrente.idpessoa = tbfornecedores.codfornecedor ")
        Else
            strSQL.Append("    LEFT JOIN cat.tbclientes tbclientes ON tbcontacorrente.idpessoa = tbclientes.codcliente ")
        End If

        ' Entries with a null or unmatched codcontabil still appear; codcontabil and descricao
        ' then come back null, because both are read from tbcodcontabil.
        strSQL.Append("    LEFT JOIN cat.tbcodcontabil tbcodcontabil ON tbcontacorrente.codcontabil = tbcodcontabil.codcontabil ")
        strSQL.Append("  WHERE ")
        ' Rows are limited to the requested type. pTipo is wrapped in single quotes here, while
        ' the later filter values are appended unquoted.
        strSQL.Append("    tbcontacorrente.tipo = '" & pTipo & "' ")
        ' Each recognised status adds the same inclusive range on the column named by
        ' pCampoReferencia and on idpessoa. T adds nothing more; R and P require valorpago > 0,
        ' and A requires valorpago = 0. Any other pStatus adds no range at all. Example:
        ' pIdPessoaInicial 10 and pIdPessoaFinal "20" keep ids 10 through 20.
        If pStatus = "T" Then
            strSQL.Append(" and   (tbcontacorrente." & pCampoReferencia & " >=" & pDataInicial & " and  ")
            strSQL.Append("   tbcontacorrente." & pCampoReferencia & " <=" & pDataFinal & ") and  ")
            strSQL.Append("  (tbcontacorrente.idpessoa >=" & pIdPessoaInicial & " and  ")
            strSQL.Append("   tbcontacorrente.idpessoa <=" & pIdPessoaFinal & ") ")
        ElseIf pStatus = "R" Then
            strSQL.Append(" and   (tbcontacorrente." & pCampoReferencia & " >=" & pDataInicial & " and  ")
            strSQL.Append("   tbcontacorrente." & pCampoReferencia & " <=" & pDataFinal & ") and  ")
            strSQL.Append("  (tbcontacorrente.idpessoa >=" & pIdPessoaInicial & " and  ")
            strSQL.Append("   tbcontacorrente.idpessoa <=" & pIdPessoaFinal & ") and  ")
            strSQL.Append("    tbcontacorrente.valorpago >0 ")
        ElseIf pStatus = "A" Then
            strSQL.Append(" and   (tbcontacorrente." & pCampoReferencia & " >=" & pDataInicial & " and  ")
            strSQL.Append("   tbcontacorrente." & pCampoReferencia & " <=" & pDataFinal & ") and  ")
            strSQL.Append("  (tbcontacorrente.idpessoa >=" & pIdPessoaInicial & " and  ")
            strSQL.Append("   tbcontacorrente.idpessoa <=" & pIdPessoaFinal & ") and  ")
            strSQL.Append("    tbcontacorrente.valorpago =0 ")
        ElseIf pStatus = "P" Then
            strSQL.Append(" and   (tbcontacorrente." & pCampoReferencia & " >=" & pDataInicial & " and  ")
            strSQL.Append("   tbcontacorrente." & pCampoReferencia & " <=" & pDataFinal & ") and  ")
            strSQL.Append("  (tbcontacorrente.idpessoa >=" & pIdPessoaInicial & " and  ")
            strSQL.Append("   tbcontacorrente.idpessoa <=" & pIdPessoaFinal & ") and  ")
            strSQL.Append("    tbcontacorrente.valorpago >0 ")
        End If

        ' The accounting-code filter applies only when pcodcontabil parses as a nonzero number.
        ' "12" adds codcontabil = 12, while "0", "" or non-numeric text add nothing, so zero means
        ' all codes.
        If IsNumeric(pcodcontabil) Then
            If (CDbl(pcodcontabil) <> 0) Then
                strSQL.Append(" and  tbcontacorrente.codcontabil =" & pcodcontabil & " ")
            End If
        End If

        ' Rows whose somar is zero are always left out, whatever the other parameters. By SQL
        ' comparison rules, a null somar is left out as well.
        strSQL.Append("   and tbcontacorrente.somar <> 0 ")

        ' Adds one caller-defined condition, but only when field, operator and value are all
        ' non-empty. The value is not written into the text; it is bound as @p0.
        If pValor <> "" And pParametro <> "" And pCampo <> "" Then
            strSQL.Append(" and " & pCampo & " " & pParametro & " @p0 ")
        End If

        ' pCampoOrdem replaces the default vencimento ordering and is inserted verbatim, so it may
        ' list several columns. DESC below then applies only to the last one listed.
        If pCampoOrdem <> "" Then
            strSQL.Append("  ORDER BY  " & pCampoOrdem & " ")
        Else
            strSQL.Append("  ORDER BY  tbcontacorrente.vencimento ")
        End If

        ' Without pOrdem the order stays ascending, the SQL default.
        If pOrdem = True Then
            strSQL.Append(" DESC ")
        End If

        Dim vRetorno As DataSet

        ' A new clsDados is created for each call. The statement text and pValor, after passing
        ' through clsDados.ValorDoLiteral, go to RetornarDataSet.
        Dim Conn As New clsDados
        vRetorno = Conn.RetornarDataSet(strSQL.ToString, clsDados.ValorDoLiteral(pValor))

        Return vRetorno
    End Function
    ''' <summary>
    ''' Returns the rows with a nonzero parcela for entries whose column named pCampo equals pid and
    ''' whose idpessoa equals pIdPessoa. Each row carries the tipodoc label, client columns and
    ''' accounting-code description. Unlike PesquisarRpt, it always joins tbclientes, has no tipo
    ''' filter and no ORDER BY, so row order is left to the database.
    ''' </summary>
    Public Function PesquisarCarne(ByVal pid As String, ByVal pIdPessoa As String, ByVal pCampo As String) As DataSet
        Dim strSQL As New StringBuilder
        ' An empty pIdPessoa becomes "0" (the Integer 0 converted back to String), so the idpessoa
        ' comparison still has a right-hand side. It then matches only entries stored with
        ' idpessoa 0.
        If pIdPessoa = "" Then
            pIdPessoa = 0
        End If
        ' The column list is a subset of PesquisarRpt's. formacobranca, formapagamento, encargos
        ' and total are not selected, so the returned table has no such columns.
        strSQL.Append("  SELECT")
        strSQL.Append("    tbcontacorrente.idcc, ")
        strSQL.Append("    tbcontacorrente.vencimento, ")
        strSQL.Append("    tbcontacorrente.numerodoc,")
        strSQL.Append("    tbcontacorrente.historico,")
        strSQL.Append("       case")
        strSQL.Append("          when tbcontacorrente.tipodoc='0' then")
        strSQL.Append("	       'Outros'")
        strSQL.Append("          when tbcontacorrente.tipodoc='1' then")
        strSQL.Append("               'Nota Fiscal'")
        strSQL.Append("          when tbcontacorrente.tipodoc='2' then")
        strSQL.Append("               'Cupom'")
        strSQL.Append("          when tbcontacorrente.tipodoc='3' then")
        strSQL.Append("               'DANFE/NFE'")
        strSQL.Append("          when tbcontacorrente.tipodoc='4' then")
        strSQL.Append("               'OS'")
        strSQL.Append("          when tbcontacorrente.tipodoc='5' then")
        strSQL.Append("               'Vale'")
        strSQL.Append("          when tbcontacorrente.tipodoc='6' then")
        strSQL.Append("               'Acerto de comissão'")
        strSQL.Append("          when tbcontacorrente.tipodoc='7' then")
        strSQL.Append("               'Boleto'")
        strSQL.Append("          else")
        strSQL.Append("               'Outros'")
        strSQL.Append("       end")
        strSQL.Append("       as tipodoc,")
        strSQL.Append("    tbcontacorrente.datadoc,")
        strSQL.Append("    tbcontacorrente.parcela,")
        strSQL.Append("    tbcontacorrente.valor,")
        strSQL.Append("    tbcontacorrente.referencia, ")
        strSQL.Append("    tbcontacorrente.multa,")
        strSQL.Append("    tbcontacorrente.juros,")
        strSQL.Append("    tbcontacorrente.atualizacao,")
        strSQL.Append("    tbcontacorrente.desconto, ")
        strSQL.Append("    tbcontacorrente.valorpago,")
        strSQL.Append("    tbcontacorrente.datapgamento, ")
        strSQL.Append("    tbclientes.codcliente as codigopessoa, ")
        strSQL.Append("    tbclientes.nomerazao, ")
        strSQL.Append("    tbclientes.cpf, ")
        strSQL.Append("    tbclientes.cnpj,")
        strSQL.Append("    tbcodcontabil.codcontabil,")
        strSQL.Append("    tbcodcontabil.descricao,")
        strSQL.Append("    now() - tbcontacorrente.vencimento as atraso, ")
        strSQL.Append("    now() as hoje")
        strSQL.Append("  FROM  ")
        strSQL.Append("    cat.tbcontacorrente tbcontacorrente")
        ' Left joins keep an entry even when its client or accounting code has no match; the
        ' joined columns then come back null.
        strSQL.Append("    LEFT JOIN cat.tbclientes tbclientes ON tbcontacorrente.idpessoa = tbclientes.codcliente ")
        strSQL.Append("    LEFT JOIN cat.tbcodcontabil tbcodcontabil ON tbcontacorrente.codcontabil = tbcodcontabil.codcontabil ")
        strSQL.Append("  WHERE ")
        ' pCampo names the key column, and pid is compared as quoted text while pIdPessoa is
        ' appended unquoted. parcela <> 0 drops entries whose parcela is zero or null.
        strSQL.Append("    tbcontacorrente." & pCampo & " = '" & pid & "' and tbcontacorrente.idpessoa = " & pIdPessoa & " and tbcontacorrente.parcela <> 0 ")
        ' Applies the same somar exclusion as the report query.
        strSQL.Append("    and tbcontacorrente.somar <> 0 ")
        Dim vRetorno As DataSet
        Dim Conn As New clsDados
        ' No parameter is bound here; every value is already in the statement text.
        vRetorno = Conn.RetornarDataSet(strSQL.ToString)
        Return vRetorno
    End Function
End Class

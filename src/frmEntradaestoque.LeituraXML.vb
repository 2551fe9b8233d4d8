' Imports an NF-e XML file into the stock-entry form by making two passes over the children of the
' document's NFe element. The first pass collects header values from ide, transp and total, saves
' the issuer as a supplier and the carrier as a carrier record through clnFornecedores, and adds
' one dgv2 row per cobr child. After a duplicate check on note number and supplier, the header is
' saved with clnEntradaestoque and its new code is put in txtCodigo. The second pass reads each
' det, finds or creates the product and unit, saves the item and links the taxes it finds to the
' product as encargos. Finally the dgv2 rows with a valid due date are saved as bills;
' txtCodigo.Text ties items and bills to the header, so the header save must come first.
Imports MileRo.modMileRo
Imports System.Xml

Partial Public Class frmEntradaestoque
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' pNomeArquivoXML is loaded as a path by XmlDocument.Load, and nothing here catches a missing
    ''' file or malformed XML, so those errors reach the caller. The method returns early when the
    ''' supplier save fails, when the note was already imported, when the header save fails and when
    ''' an item save fails. None of these exits removes records written before it, so part of an
    ''' import can remain in the database.
    ''' </summary>
    Public Sub LeituraXML(pNomeArquivoXML As String)
        Dim configfile As New XmlDocument()
        ' With XmlResolver set to Nothing, Load fetches no external resources such as a DTD or
        ' external entities the file refers to; it has to be set before Load to take effect.
        configfile.XmlResolver = Nothing
        configfile.Load(pNomeArquivoXML)

        ' These locals gather the header during the first pass and are copied to clnEntradaestoque
        ' after it. A value whose element is missing keeps the default shown here; a note without
        ' vFrete, for example, is saved with valorfrete 0. id and qtditens are not assigned from
        ' the XML anywhere in this method, so they are saved as the empty string and 0.
        Dim id As String = "" 'chave
        Dim codfornecedor As Integer = 0 'codfornecedor
        Dim tipodocumento As Integer = 2 'tipodocumento
        Dim numdocumento As String = "" 'numdocumento
        ' Without initializers, these two hold the default DateTime until dhEmi or dhSaiEnt is
        ' read.
        Dim datadocumento As DateTime
        Dim dataexpedicao As DateTime
        Dim idpedido As Integer = 0 'idpedido
        Dim numcontrolefornecedor As String = "" 'numcontrolefornecedor
        Dim codtransportadora As Integer = 0 'codtransportadora
        Dim tipopgtofrete As Integer = 0 'resp frete
        Dim valorfrete As Decimal = 0 'valorfrete
        Dim placaveiculo As String = "" 'placaveiculo
        Dim ufplacaveiculo As String = "" 'placaveiculo
        Dim qtditens As Integer = 0 'qtditens
        Dim pesoliquido As Decimal = 0 'pesoliquido
        Dim valortotal As Decimal = 0 'valortotal

        ' Clearing dgv2 first keeps rows from an earlier import from being saved as bills for this
        ' note, since the cobr branch below adds to it and the final loop reads every row.
        dgv2.Rows.Clear()

        ' When OuterXml is empty the whole import is skipped and the method goes straight to the
        ' completion message.
        If Len(configfile.OuterXml) > 0 Then
            ' The loop variables are typed XmlElement, so the children walked here and in the
            ' nested loops are expected to be elements; a comment node among them would fail the
            ' conversion. Only root children named NFe are processed, so the NFe element must sit
            ' one level below the document root, as it does inside an nfeProc wrapper.
            For Each cada As XmlElement In configfile.DocumentElement.ChildNodes

                If cada.Name = "NFe" Then
                    For Each cada2 As XmlElement In cada
                        ' Inside infNFe the children are dispatched by name through the chain
                        ' below to ide, emit, transp, cobr and total. det is left for the second
                        ' pass, which runs after the header has its code.
                        If cada2.Name = "infNFe" Then
                            For Each cada3 As XmlElement In cada2
                                If cada3.Name = "ide" Then
                                    For Each child As XmlElement In cada3
                                        ' nNF is kept as text here; after the pass it is converted
                                        ' to an integer and zero-padded to nine digits, both for
                                        ' the duplicate check and for the saved numdocumento.
                                        If child.Name = "nNF" Then
                                            numdocumento = child.Innertext
                                        End If
                                        If child.Name = "dhEmi" Then
                                            ' Mid keeps the first ten characters of the timestamp,
                                            ' its yyyy-MM-dd date part, so the time and the UTC
                                            ' offset are dropped before CDate parses it.
                                            datadocumento = CDate(Mid(child.Innertext, 1, 10))
                                        End If
                                        If child.Name = "dhSaiEnt" Then
                                            ' Unlike dhEmi, the whole dhSaiEnt text goes to CDate
                                            ' with its time and offset. When the element is
                                            ' absent, dataexpedicao keeps its default value.
                                            dataexpedicao = CDate(child.Innertext)
                                        End If
                                    Next
                                    ' These header values are fixed for every imported note rather
                                    ' than read from the XML: no order is linked and the supplier
                                    ' control number stays empty.
                                    tipodocumento = 2
                                    idpedido = 0
                                    numcontrolefornecedor = ""

                                Else

                                    ' The emit branch builds one clnFornecedores from the issuer's
                                    ' data. Whether it is inserted or edited depends on the name
                                    ' lookup made when xNome is read, because codfornecedor stays
                                    ' 0 unless that lookup matches exactly one record.
                                    If cada3.Name = "emit" Then
                                        Dim objfornecedores As New clnFornecedores
                                        Dim nomefornecedor = ""
                                        For Each child As XmlElement In cada3
                                            ' Address fields are cut with Mid to fixed lengths: 50
                                            ' for street and district, 10 for number, 60 for
                                            ' complement, city and phone. Mid returns the whole
                                            ' text when it is shorter, so a 30-character street is
                                            ' kept intact and an 80-character one keeps its first
                                            ' 50.
                                            If child.Name = "enderEmit" Then
                                                For Each child2 As XmlElement In child
                                                    If child2.Name = "CEP" Then
                                                        ' The issuer's CEP is stored as the XML gives it,
                                                        ' with no characters removed.
                                                        objfornecedores.cep = child2.Innertext
                                                    End If
                                                    If child2.Name = "xLgr" Then
                                                        objfornecedores.logradouro = Mid(child2.Innertext, 1, 50)
                                                    End If
                                                    If child2.Name = "xBairro" Then
                                                        objfornecedores.bairro = Mid(child2.Innertext, 1, 50)
                                                    End If
                                                    If child2.Name = "nro" Then
                                                        objfornecedores.numero = Mid(child2.Innertext, 1, 10)
                                                    End If
                                                    If child2.Name = "xCpl" Then
                                                        Try
                                                            objfornecedores.complemento = Mid(child2.Innertext, 1, 60)
                                                        Catch ex As Exception

                                                        End Try

                                                    End If
                                                    If child2.Name = "UF" Then
                                                        objfornecedores.uf = child2.Innertext
                                                    End If
                                                    If child2.Name = "xMun" Then
                                                        objfornecedores.cidade = Mid(child2.Innertext, 1, 60)
                                                    End If
                                                    If child2.Name = "fone" Then
                                                        Try
                                                            objfornecedores.telefonegeral = Mid(child2.Innertext, 1, 60)
                                                        Catch ex As Exception

                                                        End Try

                                                    End If
                                                    If child2.Name = "cMun" Then
                                                        ' cMun is seven digits. The two-digit state code is
                                                        ' dropped and the other five are kept, as FrmCep stores
                                                        ' city codes, so "1234567" gives "34567".
                                                        objfornecedores.codmunibge = Mid(child2.Innertext, 3, 5)
                                                    End If
                                                Next
                                            Else
                                                ' The lookup compares nomerazao with the first 70
                                                ' characters of xNome. Zero matches and several
                                                ' matches both leave codfornecedor at 0, so when two
                                                ' suppliers share the name a new supplier is
                                                ' inserted.
                                                If child.Name = "xNome" Then
                                                    nomefornecedor = Mid(child.Innertext, 1, 70)
                                                    objfornecedores.buscarPorCampo("nomerazao", nomefornecedor)
                                                    If objfornecedores.numregistros = 1 Then
                                                        ' This codfornecedor also becomes the header's
                                                        ' supplier, the key of the duplicate check after the
                                                        ' pass, and the codultimofornecedor of any product
                                                        ' created in the second pass.
                                                        codfornecedor = objfornecedores.codfornecedor
                                                    End If
                                                End If
                                                ' CNPJ is copied unchanged; the issuer's cpf is set
                                                ' to empty after the loop.
                                                If child.Name = "CNPJ" Then

                                                    objfornecedores.cnpj = child.Innertext
                                                End If
                                                If child.Name = "xFant" Then
                                                    Try
                                                        objfornecedores.nomefantasia = Mid(child.Innertext, 1, 70)
                                                    Catch ex As Exception

                                                    End Try

                                                End If
                                                ' IE keeps at most 14 characters.
                                                If child.Name = "IE" Then
                                                    objfornecedores.inscricaoestadual = Mid(child.Innertext, 1, 14)
                                                End If
                                            End If
                                        Next
                                        ' These values are set after the loop. For a new supplier
                                        ' nomefantasia is set empty here, so the xFant value read above is not kept.
                                        objfornecedores.nomerazao = nomefornecedor.ToString
                                        ' The issuer gets naturezajuridica "1" and transportadora
                                        ' False whatever the XML holds. The carrier below goes
                                        ' through the same class but gets transportadora True, and
                                        ' it switches to "2" when it has a CPF.
                                        objfornecedores.naturezajuridica = "1"
                                        objfornecedores.status = 1
                                        objfornecedores.transportadora = False
                                        objfornecedores.cpf = ""
                                        ' The inclusion date and the import note are set only for
                                        ' a supplier that is about to be inserted, so an existing
                                        ' supplier gets neither from here.
                                        If codfornecedor = 0 Then
                                            objfornecedores.nomefantasia = ""
                                            objfornecedores.datainclusao = Date.Today
                                            objfornecedores.observacoes = "IMPORTADO ARQUIVO XML ENTRADA PRODUTOS"
                                        End If
                                        ' A failure here shows a message and ends the import.
                                        ' Because this runs inside the first pass, the stock entry
                                        ' header has not been written yet.
                                        Try
                                            If codfornecedor = 0 Then
                                                objfornecedores.gravar()
                                                ' As elsewhere in this method, the new record's code
                                                ' is taken as buscarcod minus 1 right after gravar.
                                                ' It is kept in codfornecedor for the header and the
                                                ' products.
                                                codfornecedor = objfornecedores.buscarcod - 1
                                            Else
                                                objfornecedores.editar()
                                            End If
                                        Catch ex As Exception
                                            MessageBox.Show("Erro gravando dados do fornecedor" & vbCr & ex.Message, "Erro")
                                            Exit Sub
                                        End Try

                                    Else
                                        ' Each child of transp is handled on its own. transporta
                                        ' gives the carrier record, veicTransp the plate, vol the
                                        ' net weight and modFrete the freight type.
                                        ' codtransportadora lives outside this loop, so the value
                                        ' found under transporta reaches the header.
                                        If cada3.Name = "transp" Then
                                            For Each child As XmlElement In cada3
                                                ' Both are declared inside the loop, so each child
                                                ' of transp starts with a fresh carrier object, and
                                                ' only the one made for transporta is filled and
                                                ' saved.
                                                Dim nometransportadora As String = ""

                                                Dim objtransportadora As New clnFornecedores
                                                If child.Name = "transporta" Then
                                                    For Each child2 As XmlElement In child
                                                        If child2.Name = "xNome" Then
                                                            nometransportadora = Mid(child2.Innertext, 1, 70)
                                                            ' As with the issuer, codtransportadora is set only
                                                            ' when exactly one record has this name; otherwise a
                                                            ' new carrier is inserted below.
                                                            objtransportadora.buscarPorCampo("nomerazao", nometransportadora)
                                                            If objtransportadora.numregistros = 1 Then
                                                                codtransportadora = objtransportadora.codfornecedor
                                                            Else


                                                                objtransportadora.cpf = ""
                                                                objtransportadora.cnpj = ""

                                                            End If
                                                            objtransportadora.nomerazao = nometransportadora.ToString

                                                        End If
                                                        If child2.Name = "CNPJ" Then
                                                            objtransportadora.cnpj = child2.Innertext
                                                        End If
                                                        If child2.Name = "CPF" Then
                                                            objtransportadora.cpf = child2.Innertext
                                                        End If
                                                        If child2.Name = "xEnder" Then
                                                            objtransportadora.logradouro = Mid(child2.Innertext, 1, 50)
                                                        End If
                                                        If child2.Name = "CEP" Then
                                                            objtransportadora.cep = Replace(Replace(child2.Innertext, "-", ""), ".", "")
                                                        End If
                                                        If child2.Name = "UF" Then
                                                            objtransportadora.uf = child2.Innertext
                                                        End If
                                                        If child2.Name = "xMun" Then
                                                            objtransportadora.cidade = Mid(child2.Innertext, 1, 60)
                                                        End If
                                                        If child2.Name = "IE" Then
                                                            objtransportadora.inscricaoestadual = Mid(child2.Innertext, 1, 14)
                                                        End If
                                                    Next
                                                    objtransportadora.nomefantasia = ""
                                                    objtransportadora.naturezajuridica = "1"
                                                    ' naturezajuridica becomes "2" when a CPF was read
                                                    ' and stays "1" otherwise, for example for a carrier
                                                    ' that has only a CNPJ.
                                                    If Not objtransportadora.cpf = "" Then
                                                        objtransportadora.naturezajuridica = "2"
                                                    End If
                                                    objtransportadora.cep = ""
                                                    objtransportadora.bairro = ""
                                                    objtransportadora.numero = ""
                                                    objtransportadora.complemento = ""
                                                    objtransportadora.telefonegeral = ""
                                                    objtransportadora.status = 1
                                                    objtransportadora.datainclusao = Date.Today
                                                    ' transportadora True is what sets this record apart
                                                    ' from the issuer, which is saved through the same
                                                    ' class with False.
                                                    objtransportadora.transportadora = True
                                                    objtransportadora.codmunibge = ""

                                                    Try

                                                        ' A new carrier gets the import note and takes its
                                                        ' code from buscarcod minus 1. An existing carrier
                                                        ' is edited under the code found in the lookup,
                                                        ' which is set on the object before editar.
                                                        If codtransportadora = 0 Then
                                                            objtransportadora.observacoes = "IMPORTADO DE ARQUIVO XML ENTRADA PRODUTOS"
                                                            objtransportadora.gravar()
                                                            codtransportadora = objtransportadora.buscarcod - 1
                                                        Else
                                                            objtransportadora.codfornecedor = codtransportadora
                                                            objtransportadora.editar()
                                                        End If

                                                    Catch ex As Exception
                                                        ' Unlike the issuer's failure, a carrier save
                                                        ' failure only shows a message and the import
                                                        ' continues. If the insert failed, codtransportadora
                                                        ' is still 0 and the header is saved without a
                                                        ' carrier.
                                                        MessageBox.Show("Erro gravando dados do fornecedor/transportadora" & vbCr & ex.Message, "Erro")
                                                    End Try
                                                End If
                                                ' Plate and state are cleared before reading, so a
                                                ' later veicTransp replaces the values of an earlier
                                                ' one, and a veicTransp without placa leaves the
                                                ' plate empty.
                                                If child.Name = "veicTransp" Then
                                                    placaveiculo = ""
                                                    ufplacaveiculo = ""
                                                    For Each child2 As XmlElement In child
                                                        If child2.Name = "placa" Then
                                                            placaveiculo = child2.Innertext
                                                        End If
                                                        If child2.Name = "UF" Then
                                                            ufplacaveiculo = child2.Innertext
                                                        End If
                                                    Next
                                                End If
                                                ' Each pesoL found overwrites pesoliquido, so when
                                                ' there are several vol elements the last one's
                                                ' weight is saved, not their sum.
                                                If child.Name = "vol" Then
                                                    For Each child2 As XmlElement In child
                                                        If child2.Name = "pesoL" Then
                                                            pesoliquido = converteDecimal(child2.Innertext)
                                                        End If
                                                    Next
                                                End If
                                                If child.Name = "modFrete" Then
                                                    ' The freight code is copied only when the text is
                                                    ' numeric, through an implicit conversion to
                                                    ' Integer; any other text leaves tipopgtofrete at 0.
                                                    If IsNumeric(child.Innertext) Then
                                                        tipopgtofrete = child.Innertext
                                                    End If
                                                End If

                                            Next
                                        Else
                                            '---------------Cobranca da NFe-----------

                                            If cada3.Name = "cobr" Then
                                                ' These values live for the whole cobr element, not
                                                ' per child. A row added for a non-dup child repeats
                                                ' the last dVenc and vDup read, and a dup without
                                                ' dVenc inherits the previous dup's due date.
                                                Dim vencimentoduplicata As String = ""
                                                Dim valorduplicata As Decimal = 0
                                                Dim referentea As String = "0"
                                                Dim numeroduplicata As String = ""
                                                Dim auxiliar As Integer = 0
                                                For Each child2 As XmlElement In cada3
                                                    If child2.Name = "dup" Then
                                                        auxiliar = auxiliar + 1
                                                    End If
                                                    If child2.Name = "fat" Then
                                                        For Each child3 As XmlElement In child2
                                                            If child3.Name = "nFat" Then
                                                                ' nFat keeps at most 20 characters, and the row
                                                                ' number is cut to 20 again after the suffix is
                                                                ' added. A 20-character nFat therefore leaves no
                                                                ' room for "-01", and every row gets the same
                                                                ' number.
                                                                numeroduplicata = Mid(child3.Innertext, 1, 20)
                                                            End If
                                                        Next
                                                    End If
                                                    If child2.Name = "dup" Then
                                                        For Each child3 As XmlElement In child2
                                                            If child3.Name = "dVenc" Then
                                                                ' The due date stays as text; the final loop uses
                                                                ' IsDate on it to decide whether a row becomes a
                                                                ' bill.
                                                                vencimentoduplicata = child3.Innertext
                                                            End If
                                                            If child3.Name = "vDup" Then
                                                                ' vDup is parsed with converteDecimal, and
                                                                ' FormatNumber then writes it into the grid as text
                                                                ' with two decimals in the current culture's format.
                                                                valorduplicata = converteDecimal(child3.Innertext)
                                                            End If
                                                        Next
                                                    End If
                                                    ' One row is added for every child of cobr,
                                                    ' including fat, and auxiliar counts only dup. Take
                                                    ' nFat "123" followed by two dup elements: the rows
                                                    ' are numbered 0, 1 and 2 as "123-00", "123-01" and
                                                    ' "123-02". The first row has an empty due date, so
                                                    ' the IsDate test at 807 drops it. The loop at 806
                                                    ' reads cells by the names nTituloFatura, Valor and
                                                    ' Vencimento, so the argument order here must follow
                                                    ' the grid's column order.
                                                    dgv2.Rows.Add(auxiliar, Mid(numeroduplicata & "-" & auxiliar.ToString("00"), 1, 20), FormatNumber(valorduplicata, 2), vencimentoduplicata, "0,00", "0,00", referentea)
                                                Next
                                            Else
                                                ' From ICMSTot only vFrete and vNF are read. They
                                                ' give the header's freight value and its total.
                                                If cada3.Name = "total" Then
                                                    For Each child2 As XmlElement In cada3
                                                        If child2.Name = "ICMSTot" Then
                                                            For Each child As XmlElement In child2
                                                                If child.Name = "vFrete" Then
                                                                    valorfrete = converteDecimal(child.Innertext)
                                                                End If
                                                                If child.Name = "vNF" Then
                                                                    valortotal = converteDecimal(child.Innertext)
                                                                End If
                                                            Next
                                                        End If
                                                    Next
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            Next
                        End If
                    Next
                End If
            Next

            ' The duplicate check pads the number to nine digits, so nNF "123" is searched as
            ' "000000123" together with codfornecedor. An nNF that is empty or not numeric makes
            ' CType throw here, outside any Try.
            Dim entradaestoque As New clnEntradaestoque
            entradaestoque.BuscarNfFornecedor(CType(numdocumento, Integer).ToString("000000000"), codfornecedor)
            ' When the note was imported before, its entry code is put in txtCodigo and the method
            ' stops without writing a header, items or bills. The supplier and carrier writes from
            ' the first pass have already happened by then.
            If entradaestoque.NumRegistros = 1 Then
                MsgBox("Esta NFe já foi importada/cadastrada anteriormente", vbInformation, Me.Text)
                txtCodigo.Text = entradaestoque.identradaestoque
                entradaestoque = Nothing
                ' The form's LostFocus handler is called directly, with Nothing for sender and
                ' arguments, once txtCodigo holds the existing entry's code.
                txtCodigo_LostFocus(Nothing, Nothing)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            ' The same entradaestoque object used for the duplicate search is filled here and
            ' saved.
            entradaestoque.id = id
            entradaestoque.tipodocumento = tipodocumento
            entradaestoque.numdocumento = CType(numdocumento, Integer).ToString("000000000")
            If IsDate(datadocumento) Then
                entradaestoque.datadocumento = datadocumento
            End If
            If IsDate(dataexpedicao) Then
                entradaestoque.dataexpedicao = dataexpedicao
            End If

            entradaestoque.idpedido = idpedido
            entradaestoque.numcontrolefornecedor = numcontrolefornecedor
            entradaestoque.tipopgtofrete = tipopgtofrete
            entradaestoque.valorfrete = valorfrete
            entradaestoque.placaveiculo = placaveiculo
            entradaestoque.ufplacaveiculo = ufplacaveiculo
            entradaestoque.qtditens = qtditens
            entradaestoque.pesoliquido = pesoliquido
            entradaestoque.valortotal = valortotal
            entradaestoque.codfornecedor = codfornecedor
            entradaestoque.codtransportadora = codtransportadora
            Try
                ' txtCodigo.Text receives the new header code as BuscarCod minus 1, and the second
                ' pass and the bill loop read it back as their link to this header. On failure the
                ' group box is cleared and no items or bills are written.
                entradaestoque.Gravar()
                txtCodigo.Text = entradaestoque.BuscarCod - 1
            Catch ex As Exception
                MsgBox("Ocorreu o erro: " & ex.Message)
                LimparForm(GroupBox1)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            '------OPERADORES CAMPOS-----------------
            Dim objentradasestoqueprod As New clnEntradaestoqueprodutos
            Dim codproduto As Integer = 0
            Dim codigoprodutofornecedor = ""
            Dim descricao As String = ""
            Dim qtd As Decimal = 0
            Dim unitario As Decimal = 0
            Dim total As Decimal = 0
            Dim undcompra As Integer = 0
            Dim ean As String = ""
            Dim codsubgrupo As Integer = 0
            Dim undcomercial As String = ""
            Dim ncm As String = ""
            Dim cest As String = ""
            Dim cfop As String = ""
            Dim desconto As Decimal = 0
            Dim codgrupo As Integer = 0
            Dim pPIS As Decimal = 0
            Dim vPIS As Decimal = 0
            Dim pCOFINS As Decimal = 0
            Dim vCOFINS As Decimal = 0
            Dim codICMS As Integer = 0
            Dim codIPI As Integer = 0
            Dim codCOFINS As Integer = 0
            Dim codPIS As Integer = 0
            Dim vBCPIS As Decimal = 0
            Dim vBCCOFINS As Decimal = 0
            ' The second pass walks the same document again, now looking only at det. It has to
            ' follow the header save because each item takes its identradaestoque from
            ' txtCodigo.Text.
            For Each cada As XmlElement In configfile.DocumentElement.ChildNodes
                If cada.Name = "NFe" Then
                    For Each cada2 As XmlElement In cada
                        If cada2.Name = "infNFe" Then
                            For Each cada3 As XmlElement In cada2
                                If cada3.Name = "det" Then
                                    ' Within a det, prod fills the item, and imposto adds the
                                    ' taxes and then saves it. An item is therefore written only
                                    ' when its imposto element is reached, and prod must come
                                    ' before imposto, which is the order the NF-e schema uses.
                                    For Each child As XmlElement In cada3
                                        If child.Name = "prod" Then
                                            ' These are reset at each prod so that a field missing
                                            ' from one item does not take the previous item's
                                            ' value.
                                            codigoprodutofornecedor = ""
                                            descricao = ""
                                            qtd = 0
                                            unitario = 0
                                            total = 0
                                            undcompra = 0
                                            ean = ""
                                            codsubgrupo = 0
                                            undcomercial = ""
                                            ncm = ""
                                            cest = ""
                                            cfop = ""
                                            desconto = 0
                                            vBCPIS = 0
                                            vBCCOFINS = 0
                                            codgrupo = 0
                                            codsubgrupo = 0
                                            pPIS = 0
                                            vPIS = 0
                                            pCOFINS = 0
                                            vCOFINS = 0

                                            ' A fresh clnprodutos per prod serves for the lookups
                                            ' and, when nothing is found, as the new product
                                            ' record that is saved.
                                            Dim objprodutos As New clnprodutos
                                            For Each child2 As XmlElement In child
                                                If child2.Name = "cProd" Then
                                                    codigoprodutofornecedor = Mid(child2.Innertext, 1, 20)
                                                End If
                                                If child2.Name = "cEAN" Then
                                                    ean = Mid(child2.Innertext, 1, 20)
                                                    ' "SEM GTIN" is the text the XML uses for an item
                                                    ' without a barcode. It becomes an empty string, so
                                                    ' the barcode lookup is skipped and a new product is
                                                    ' saved without a barcode.
                                                    If ean = "SEM GTIN" Then
                                                        ean = ""
                                                    End If
                                                End If
                                                If child2.Name = "NCM" Then
                                                    ' NCM keeps 8 characters and CFOP 4; both are copied
                                                    ' later to the item.
                                                    ncm = Mid(child2.Innertext, 1, 8)
                                                End If
                                                If child2.Name = "CEST" Then
                                                    cest = Mid(child2.Innertext, 1, 3)
                                                End If
                                                If child2.Name = "CFOP" Then
                                                    cfop = Mid(child2.Innertext, 1, 4)
                                                End If
                                                If child2.Name = "qCom" Then
                                                    qtd = converteDecimal(child2.Innertext)
                                                End If
                                                If child2.Name = "uCom" Then
                                                    undcomercial = child2.Innertext
                                                End If
                                                If child2.Name = "vUnCom" Then
                                                    unitario = converteDecimal(child2.Innertext)
                                                End If
                                                If child2.Name = "vProd" Then
                                                    total = converteDecimal(child2.Innertext)
                                                End If
                                                If child2.Name = "vDesc" Then
                                                    desconto = converteDecimal(child2.Innertext)
                                                End If
                                                ' -------------buscar produto
                                                If child2.Name = "xProd" Then
                                                    ' The description is cut to 70 characters and
                                                    ' cleaned before the lookup: a backslash becomes a
                                                    ' slash, and an apostrophe or plus becomes a space,
                                                    ' so "TUBO 1/2' PVC+" becomes "TUBO 1/2  PVC ". The
                                                    ' apostrophe matters because the description is
                                                    ' wrapped in quotes to build the search value, where
                                                    ' it would end the quoted text.
                                                    descricao = Mid(child2.Innertext, 1, 70)
                                                    descricao = descricao.Replace("\", "/")
                                                    descricao = descricao.Replace("'", " ")
                                                    descricao = descricao.Replace("+", " ")
                                                    ' The lookup runs when xProd is met, so it uses the
                                                    ' cEAN read earlier in the same prod. The searches
                                                    ' go by barcode, then by the uppercased description,
                                                    ' then by descricaoamp. An item with no barcode gets
                                                    ' only the two description searches.
                                                    If ean <> "" Then
                                                        ' Apostrophes in the barcode are doubled before
                                                        ' quoting, the usual SQL escape, so "12'3" is
                                                        ' searched as '12''3'.
                                                        objprodutos.buscaProduto("codigodebarras", "=", "'" & ean.Replace("'", "''") & "'")
                                                        If objprodutos.NumRegistros = 0 Then

                                                            objprodutos.buscaProduto("descricao", "=", "'" & descricao.ToUpper & "'")
                                                        End If
                                                    Else
                                                        objprodutos.buscaProduto("descricao", "=", "'" & descricao.ToUpper & "'")
                                                    End If
                                                    If objprodutos.NumRegistros = 0 Then
                                                        objprodutos.buscaProduto("descricaoamp", "=", "'" & descricao.ToUpper & "'")
                                                    End If
                                                    ' Any count above zero is accepted, so with several
                                                    ' matches the product is whatever codproduto the
                                                    ' object holds after the search. That product's
                                                    ' undvenda becomes the item's purchase unit.
                                                    If objprodutos.NumRegistros > 0 Then
                                                        codproduto = objprodutos.codproduto
                                                        undcompra = objprodutos.undvenda
                                                    Else
                                                        ' A product that is not found goes into the subgroup
                                                        ' described "NÃO INFORMADO" and that subgroup's
                                                        ' group. If no such subgroup exists, both codes stay
                                                        ' 0.
                                                        Dim objsubgrupo As New clnsubgrupoproduto
                                                        objsubgrupo.buscarPorCampo("descricao", "NÃO INFORMADO")
                                                        If objsubgrupo.numregistros > 0 Then
                                                            codsubgrupo = objsubgrupo.codsubgrupoproduto
                                                            codgrupo = objsubgrupo.codgrupoproduto
                                                        End If
                                                        objsubgrupo = Nothing
                                                        codproduto = 0
                                                    End If
                                                End If
                                            Next
                                            ' A product that is not found is created from the XML
                                            ' with the uppercased description, the raw description
                                            ' in descricaoamp, vUnCom as cost price, a zero sale
                                            ' price and zero stock, and its code comes from
                                            ' buscarcod minus 1. Neither this save nor the unit
                                            ' save below is in a Try. A failure in either ends the
                                            ' method with the exception, after the header and
                                            ' earlier items have been written.
                                            If codproduto = 0 Then
                                                objprodutos.descricao = descricao.ToUpper
                                                objprodutos.codigodebarras = ean
                                                objprodutos.descricaoamp = descricao
                                                objprodutos.ncm = ncm
                                                objprodutos.datainclusao = Date.Today
                                                objprodutos.codultimofornecedor = codfornecedor
                                                objprodutos.precocusto = unitario
                                                objprodutos.precodevenda = 0
                                                objprodutos.codgrupoproduto = codgrupo
                                                objprodutos.codsubgrupo = codsubgrupo
                                                objprodutos.codmetodoformpreco = 1
                                                ' Whatever reduznome returns, Mid caps the short
                                                ' description at 29 characters.
                                                objprodutos.descricaored = Mid(reduznome(descricao, 29), 1, 29)
                                                objprodutos.statusproduto = "1"
                                                objprodutos.fatorconversao = 1
                                                objprodutos.tipoestoque = "1"
                                                ' An item without uCom is treated as unit "UN".
                                                If undcomercial = "" Then
                                                    undcomercial = "UN"
                                                End If
                                                Dim objunidades As New clnunidades
                                                ' The unit is matched by sigla. When none matches, a
                                                ' fractional unit is created with uCom as both
                                                ' description and sigla, and its code is taken as
                                                ' buscarcod minus 1. In both cases undcompra ends up
                                                ' as the unit code that the product uses for
                                                ' purchase and sale.
                                                objunidades.BuscarPorCampo("sigla", undcomercial)
                                                If objunidades.numregistros > 0 Then
                                                    objprodutos.undcompra = objunidades.codunidade
                                                    objprodutos.undvenda = objunidades.codunidade
                                                    undcompra = objunidades.codunidade

                                                Else
                                                    objunidades.descricao = undcomercial
                                                    objunidades.sigla = undcomercial
                                                    objunidades.fracionado = True
                                                    objunidades.gravar()
                                                    undcompra = objunidades.buscarcod - 1
                                                End If
                                                objunidades = Nothing
                                                objprodutos.undcompra = undcompra
                                                objprodutos.undvenda = undcompra
                                                objprodutos.qtdestoqueatual = 0
                                                objprodutos.usaremos = True
                                                objprodutos.gravar()
                                                codproduto = objprodutos.buscarcod - 1
                                            End If


                                            ' identradaestoque is read from txtCodigo.Text, which
                                            ' the header save set, through an implicit conversion.
                                            objentradasestoqueprod.identradaestoque = txtCodigo.Text
                                            objentradasestoqueprod.codproduto = codproduto
                                            ' The item keeps the cleaned description as read, not
                                            ' the uppercased one saved on a new product.
                                            objentradasestoqueprod.descricao = descricao
                                            objentradasestoqueprod.undcompra = undcompra
                                            objentradasestoqueprod.ncmsh = ncm
                                            objentradasestoqueprod.cfop = cfop


                                            objentradasestoqueprod.ncmsh = ncm
                                            objentradasestoqueprod.qtd = qtd
                                            objentradasestoqueprod.unitario = unitario
                                            objentradasestoqueprod.total = total

                                            objentradasestoqueprod.desconto = desconto
                                            ' cProd, up to 20 characters, keeps the supplier's own
                                            ' product code on the item.
                                            objentradasestoqueprod.codprodfornecedor = codigoprodutofornecedor

                                        End If
                                        ' Only the ICMS, IPI, COFINS and PIS children of imposto
                                        ' are read; other tax groups are ignored.
                                        If child.Name = "imposto" Then
                                            For Each child2 As XmlElement In child
                                                ' The vBC, pICMS and vICMS of whichever ICMS group is
                                                ' present are read. Fields the group lacks stay 0,
                                                ' and codICMS is resolved below.
                                                If child2.Name = "ICMS" Then
                                                    codICMS = 0
                                                    objentradasestoqueprod.bcalcicms = 0
                                                    objentradasestoqueprod.aliqicms = 0
                                                    objentradasestoqueprod.valoricms = 0
                                                    For Each child3 As XmlElement In child2
                                                        ' The prefix match catches each group name that
                                                        ' begins with ICMS, such as ICMS00 or ICMSSN102,
                                                        ' without listing them. If two such groups appeared,
                                                        ' the later one's values would overwrite the earlier
                                                        ' one's.
                                                        If child3.Name.StartsWith("ICMS") Then
                                                            For Each child4 As XmlElement In child3
                                                                If child4.Name = "vBC" Then

                                                                    objentradasestoqueprod.bcalcicms = converteDecimal(child4.Innertext)
                                                                End If
                                                                If child4.Name = "pICMS" Then
                                                                    objentradasestoqueprod.aliqicms = converteDecimal(child4.Innertext)
                                                                End If
                                                                If child4.Name = "vICMS" Then
                                                                    objentradasestoqueprod.valoricms = converteDecimal(child4.Innertext)
                                                                End If
                                                            Next
                                                        End If
                                                    Next
                                                    Try
                                                        Dim objencargos As New clnEncargos
                                                        ' The encargo used is the first one whose
                                                        ' description contains "ICMS", and one is created
                                                        ' when none exists. Any error here shows a message and
                                                        ' leaves codICMS at 0, so no ICMS link is written
                                                        ' for this item.
                                                        Dim dtEncargos As DataSet = objencargos.Pesquisar("descricao", "like", "'%ICMS%'", "System.String")
                                                        If dtEncargos.Tables(0).Rows.Count > 0 Then
                                                            ' When several encargos have ICMS in their
                                                            ' description, the first row returned is used, so
                                                            ' the choice depends on the order in which Pesquisar
                                                            ' returns rows. The value is converted implicitly to
                                                            ' Integer.
                                                            codICMS = dtEncargos.Tables(0).Rows.Item(0)("idencargo")
                                                        Else
                                                            objencargos.descricao = "ICMS"
                                                            objencargos.tipo = 2
                                                            objencargos.tipovencimento = 4
                                                            objencargos.diavencimento = 0
                                                            objencargos.mesvencimento = 0
                                                            objencargos.reembolsavel = False
                                                            ' A new encargo is saved with the fixed values
                                                            ' above, and its code is taken as BuscarCod minus 1.
                                                            objencargos.Gravar()
                                                            codICMS = objencargos.BuscarCod - 1
                                                        End If
                                                        dtEncargos.Dispose()
                                                    Catch ex As Exception
                                                        MsgBox("Ocorreu o erro: " & ex.Message, vbCritical, Me.Text)
                                                    End Try

                                                Else
                                                    If child2.Name = "IPI" Then
                                                        ' codIPI and the IPI fields start at 0 for this item
                                                        ' because the item object is shared.
                                                        codIPI = 0
                                                        objentradasestoqueprod.aliqipi = 0
                                                        objentradasestoqueprod.bcalcipi = 0
                                                        objentradasestoqueprod.valoripi = 0
                                                        For Each child3 As XmlElement In child2
                                                            If child3.Name = "cEnq" Then

                                                            End If
                                                            ' Only IPITrib carries rates. Under other IPI groups
                                                            ' the item's IPI fields stay 0.
                                                            If child3.Name = "IPITrib" Then
                                                                For Each child4 As XmlElement In child3
                                                                    If child4.Name = "pIPI" Then

                                                                        objentradasestoqueprod.aliqipi = converteDecimal(child4.Innertext)
                                                                    End If
                                                                    If child4.Name = "vBC" Then

                                                                        objentradasestoqueprod.bcalcipi = converteDecimal(child4.Innertext)
                                                                    End If
                                                                    If child4.Name = "vIPI" Then

                                                                        objentradasestoqueprod.valoripi = converteDecimal(child4.Innertext)
                                                                    End If
                                                                Next
                                                            End If
                                                        Next
                                                        Try
                                                            Dim objencargos As New clnEncargos
                                                            ' The IPI encargo is found the same way as the ICMS
                                                            ' one, as the first whose description contains IPI,
                                                            ' and is created when none exists. An error leaves
                                                            ' codIPI at 0, so no IPI link is written.
                                                            Dim dtEncargos As DataSet = objencargos.Pesquisar("descricao", "like", "'%IPI%'", "System.String")
                                                            If dtEncargos.Tables(0).Rows.Count > 0 Then
                                                                codIPI = dtEncargos.Tables(0).Rows.Item(0)("idencargo")
                                                            Else
                                                                objencargos.descricao = "IPI"
                                                                objencargos.tipo = 2
                                                                objencargos.tipovencimento = 4
                                                                objencargos.diavencimento = 0
                                                                objencargos.mesvencimento = 0
                                                                objencargos.reembolsavel = False
                                                                objencargos.Gravar()
                                                                codIPI = objencargos.BuscarCod - 1
                                                            End If
                                                            dtEncargos.Dispose()
                                                        Catch ex As Exception
                                                            MsgBox("Ocorreu o erro: " & ex.Message, vbCritical, Me.Text)
                                                        End Try

                                                    Else
                                                        ' Only COFINSAliq carries the rate and base read
                                                        ' here. Under other COFINS groups, pCOFINS,
                                                        ' vBCCOFINS and vCOFINS keep the 0 they were reset
                                                        ' to at prod.
                                                        If child2.Name = "COFINS" Then
                                                            For Each child3 As XmlElement In child2
                                                                If child3.Name = "COFINSAliq" Then
                                                                    For Each child4 As XmlElement In child3
                                                                        If child4.Name = "pCOFINS" Then
                                                                            pCOFINS = converteDecimal(child4.Innertext)
                                                                        End If
                                                                        If child4.Name = "vBC" Then
                                                                            vBCCOFINS = converteDecimal(child4.Innertext)
                                                                        End If
                                                                        If child4.Name = "vCOFINS" Then
                                                                            vCOFINS = converteDecimal(child4.Innertext)
                                                                        End If
                                                                    Next
                                                                End If
                                                            Next
                                                            Try
                                                                Dim objencargos As New clnEncargos
                                                                ' codCOFINS is reset inside the Try, so a failed
                                                                ' lookup or save leaves it at 0 and no COFINS link
                                                                ' is written.
                                                                codCOFINS = 0
                                                                Dim dtEncargos As DataSet = objencargos.Pesquisar("descricao", "like", "'%COFINS%'", "System.String")
                                                                If dtEncargos.Tables(0).Rows.Count > 0 Then
                                                                    codCOFINS = dtEncargos.Tables(0).Rows.Item(0)("idencargo")
                                                                Else
                                                                    objencargos.descricao = "COFINS"
                                                                    objencargos.tipo = 2
                                                                    objencargos.tipovencimento = 4
                                                                    objencargos.diavencimento = 0
                                                                    objencargos.mesvencimento = 0
                                                                    objencargos.reembolsavel = False
                                                                    objencargos.Gravar()
                                                                    codCOFINS = objencargos.BuscarCod - 1
                                                                End If
                                                                dtEncargos.Dispose()
                                                            Catch ex As Exception
                                                                MsgBox("Ocorreu o erro: " & ex.Message, vbCritical, Me.Text)
                                                            End Try

                                                        Else
                                                            If child2.Name = "PIS" Then
                                                                For Each child3 As XmlElement In child2
                                                                    ' As with COFINS, only PISAliq is read; other PIS
                                                                    ' groups leave pPIS and vBCPIS at 0.
                                                                    If child3.Name = "PISAliq" Then
                                                                        For Each child4 As XmlElement In child3
                                                                            If child4.Name = "pPIS" Then
                                                                                pPIS = converteDecimal(child4.Innertext)
                                                                            End If
                                                                            If child4.Name = "vBC" Then
                                                                                vBCPIS = converteDecimal(child4.Innertext)
                                                                            End If
                                                                            If child4.Name = "vPIS" Then
                                                                                vPIS = converteDecimal(child4.Innertext)
                                                                            End If
                                                                        Next
                                                                    End If
                                                                Next

                                                                Try
                                                                    Dim objencargos As New clnEncargos
                                                                    ' codPIS is cleared before the search, so when this
                                                                    ' Try fails no PIS link is written.
                                                                    codPIS = 0
                                                                    Dim dtEncargos As DataSet = objencargos.Pesquisar("descricao", "like", "'%PIS%'", "System.String")
                                                                    If dtEncargos.Tables(0).Rows.Count > 0 Then
                                                                        codPIS = dtEncargos.Tables(0).Rows.Item(0)("idencargo")
                                                                    Else
                                                                        objencargos.descricao = "PIS"
                                                                        objencargos.tipo = 2
                                                                        objencargos.tipovencimento = 4
                                                                        objencargos.diavencimento = 0
                                                                        objencargos.mesvencimento = 0
                                                                        objencargos.reembolsavel = False
                                                                        objencargos.Gravar()
                                                                        codPIS = objencargos.BuscarCod - 1
                                                                    End If
                                                                    dtEncargos.Dispose()
                                                                Catch ex As Exception
                                                                    MsgBox("Ocorreu o erro: " & ex.Message, vbCritical, Me.Text)
                                                                End Try
                                                            Else

                                                            End If
                                                        End If
                                                    End If
                                                End If

                                            Next
                                            Try
                                                ' The item is saved after all its tax groups have
                                                ' been read, with the values of this det's prod and
                                                ' imposto.
                                                objentradasestoqueprod.Gravar()
                                            Catch ex As Exception
                                                ' A failed item save clears the group box and stops
                                                ' the import. The header, earlier items and any
                                                ' products created stay written, and no bills are
                                                ' saved.
                                                MsgBox("Ocorreu o erro: " & ex.Message & vbCr & " ao tentar gravar o item na tabela de produtos.", vbCritical, Me.Text)
                                                LimparForm(GroupBox1)
                                                Me.Cursor = Cursors.Default
                                                Exit Sub
                                            End Try
                                            ' For each tax that has a code, the product gets a
                                            ' link row to that encargo holding the rate and the
                                            ' share of the line total that forms the tax base.
                                            ' Buscar2 is called with codproduto and idencargo set,
                                            ' and NumRegistros afterwards chooses between Gravar
                                            ' and Editar.
                                            Dim objprodencargos As New clnProdutosencargos
                                            If codICMS > 0 Then

                                                objprodencargos.codproduto = codproduto
                                                objprodencargos.idencargo = codICMS
                                                objprodencargos.Buscar2()
                                                ' The base percentage is the tax base over the line
                                                ' total, capped at 100. With total 10.00 and vBC
                                                ' 6.00 it is 60, and any vBC of 10.00 or more gives
                                                ' 100. When total is 0, any base of zero or more
                                                ' takes this first branch, which keeps the zero out
                                                ' of the division.
                                                If objentradasestoqueprod.bcalcicms >= total Then

                                                    objprodencargos.percentualbasedecalculo = 100
                                                Else
                                                    objprodencargos.percentualbasedecalculo = (objentradasestoqueprod.bcalcicms / total) * 100
                                                End If

                                                ' The rate is copied as given, so a pICMS of 18.00
                                                ' is stored as 18.00.
                                                objprodencargos.percentual = objentradasestoqueprod.aliqicms
                                                If objprodencargos.NumRegistros = 0 Then
                                                    objprodencargos.Gravar()
                                                Else
                                                    objprodencargos.idencargo = objprodencargos.idencargo
                                                    objprodencargos.Editar()
                                                End If

                                            End If
                                            If codIPI > 0 Then
                                                objprodencargos.codproduto = codproduto
                                                objprodencargos.idencargo = codIPI
                                                objprodencargos.Buscar2()
                                                If objentradasestoqueprod.bcalcipi >= total Then

                                                    objprodencargos.percentualbasedecalculo = 100
                                                Else
                                                    objprodencargos.percentualbasedecalculo = (objentradasestoqueprod.bcalcipi / total) * 100
                                                End If

                                                ' The IPI rate comes from pIPI under IPITrib and is
                                                ' 0 when that group was absent.
                                                objprodencargos.percentual = objentradasestoqueprod.aliqipi
                                                If objprodencargos.NumRegistros = 0 Then
                                                    objprodencargos.Gravar()
                                                Else
                                                    objprodencargos.idencargo = objprodencargos.idencargo
                                                    objprodencargos.Editar()
                                                End If
                                            End If
                                            If codCOFINS > 0 Then
                                                objprodencargos.codproduto = codproduto
                                                objprodencargos.idencargo = codCOFINS
                                                objprodencargos.Buscar2()
                                                ' COFINS uses its own base, vBCCOFINS. With a vBC of
                                                ' 150 on a line total of 200, the base percentage is
                                                ' 75.
                                                If vBCCOFINS >= total Then

                                                    objprodencargos.percentualbasedecalculo = 100
                                                Else
                                                    objprodencargos.percentualbasedecalculo = (vBCCOFINS / total) * 100
                                                End If
                                                objprodencargos.percentual = pCOFINS
                                                If objprodencargos.NumRegistros = 0 Then
                                                    objprodencargos.Gravar()
                                                Else
                                                    objprodencargos.idencargo = objprodencargos.idencargo
                                                    objprodencargos.Editar()
                                                End If
                                            End If
                                            If codPIS > 0 Then
                                                objprodencargos.codproduto = codproduto
                                                objprodencargos.idencargo = codPIS
                                                objprodencargos.Buscar2()
                                                ' When the PIS group is not PISAliq, vBCPIS is 0, so
                                                ' with a positive total the base percentage works
                                                ' out to 0 and the rate pPIS is 0 too.
                                                If vBCPIS >= total Then

                                                    objprodencargos.percentualbasedecalculo = 100
                                                Else
                                                    objprodencargos.percentualbasedecalculo = (vBCPIS / total) * 100
                                                End If
                                                objprodencargos.percentual = pPIS
                                                If objprodencargos.NumRegistros = 0 Then
                                                    objprodencargos.Gravar()
                                                Else
                                                    objprodencargos.idencargo = objprodencargos.idencargo
                                                    objprodencargos.Editar()
                                                End If
                                            End If
                                            objprodencargos = Nothing
                                        End If

                                    Next

                                End If

                            Next
                        End If
                    Next
                End If
            Next
            'faturas
            If dgv2.Rows.Count > 0 Then
                ' Interest and fine are not read from the grid, so they stay 0 on every bill.
                Dim nroparcela As String = ""
                Dim vlrparcela As String = ""
                Dim vctoparcela As String = ""
                Dim jurosparcela As Decimal = 0
                Dim multaparcela As Decimal = 0
                ' An error outside the per-bill Try ends the loop without a message, and the
                ' completion message still appears.
                Try
                    For i = 0 To dgv2.Rows.Count - 1
                        ' IsDate judges the cell text by the current culture, so a dVenc it can't
                        ' read as a date is skipped in the same way as the fat row.
                        If IsDate(dgv2.Rows(i).Cells("Vencimento").Value) Then
                            Try
                                nroparcela = dgv2.Rows(i).Cells("nTituloFatura").Value
                            Catch ex As Exception

                            End Try
                            Try
                                ' Valor holds the text written by FormatNumber. It passes through
                                ' a String into valor by implicit conversion.
                                vlrparcela = dgv2.Rows(i).Cells("Valor").Value
                            Catch ex As Exception

                            End Try
                            Try
                                vctoparcela = dgv2.Rows(i).Cells("Vencimento").Value
                            Catch ex As Exception

                            End Try
                            Dim objentradaestoquefaturas As New clnEntradaestoquefaturas
                            ' The bill is tied to the header through txtCodigo.Text, as the items
                            ' are.
                            objentradaestoquefaturas.identradaestoque = txtCodigo.Text
                            objentradaestoquefaturas.numero = nroparcela
                            objentradaestoquefaturas.valor = vlrparcela
                            objentradaestoquefaturas.vencimento = vctoparcela
                            objentradaestoquefaturas.multa = multaparcela
                            objentradaestoquefaturas.moradia = jurosparcela
                            ' referentea is written as 0 for every bill, whatever the grid's last
                            ' column holds.
                            objentradaestoquefaturas.referentea = 0
                            ' A bill that fails to save shows a message and is skipped, and the
                            ' final message still appears.
                            Try
                                objentradaestoquefaturas.Gravar()
                            Catch ex As Exception
                                MsgBox("Ocorreu o erro: " & ex.Message, vbCritical, Me.Text)
                            End Try
                        End If
                    Next

                Catch ex As Exception

                End Try
            End If
        End If

        ' The completion message appears whenever the method reaches its end. That includes an
        ' empty document and runs where tax or carrier saves only showed an error message.
        MsgBox("Procedimento concluído", MsgBoxStyle.Exclamation, Me.Text)

    End Sub
End Class

''' <summary>
''' Builds one electronic invoice in memory as rows of the DataSet dsNFe. That DataSet's tables,
''' columns and relations come from the XSD loaded through l_SCHEMAxsd. Each public method copies
''' its arguments into the columns of a DataRow kept in a private field, one field per table. Child
''' rows are tied to their parents by copying key columns such as infNFe_Id, emit_Id, dest_Id,
''' det_Id, imposto_Id, ICMS_Id and prod_Id from the parent row held at call time, so a child method
''' links to whatever parent row its field holds at that moment. Gera_Indices, NFRef and
''' Gerar_Produtos add rows to their tables; the other methods only set values on their held rows.
''' </summary>
Public Class NFEletronica
    ''' <summary>
    ''' Holds every table of the invoice. All DataRow fields at the end of the class are created
    ''' with NewRow on its tables, and l_SCHEMAxsd gives it the table layout they rely on.
    ''' </summary>
    Private dsNFe As New DataSet

    ''' <summary>
    ''' Has no getter: assigning a path is the only way to load the schema, and the value is not
    ''' kept after the setter runs.
    ''' </summary>
    Public WriteOnly Property l_SCHEMAxsd As String
        Set(value As String)
            'Carrega na memória o Schema (*.xsd) da NF-e 2.00
            If System.IO.File.Exists(value) AndAlso value.Substring(value.Length - 4) = ".xsd" Then
                ' ReadXmlSchema builds tables, columns and relations from the XSD into dsNFe. It
                ' runs only when the file exists and the path's last four characters are ".xsd".
                ' AndAlso skips the Substring test when the file is missing. For example,
                ' "schemas\nfe_v2.00.xsd" passes the test when that file exists.
                dsNFe.ReadXmlSchema(value)
            Else
                ' The setter returns normally after the message, so the caller gets no exception
                ' and cannot tell from the assignment alone that dsNFe was left without the
                ' invoice tables.
                MsgBox("Não consegui encontrar o Schema da NF-e 2.00")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Sets the root index: Indice becomes Nfe_Id on the NFe row, and the same value is copied to
    ''' the infNFe row, so Indice 5 gives both rows the key 5. drNFe and drInfNfe are the same
    ''' objects on every call. Adding a row that already belongs to its table raises an exception,
    ''' so this runs once per instance.
    ''' </summary>
    Public Sub Gera_Indices(Indice As Integer)
        With drNFe
            .Item("Nfe_Id") = Indice
            ' DataTable.Namespace sets the XML namespace the NFe table's elements carry when the
            ' DataSet is written out as XML.
            .Table.Namespace = "http://www.portalfiscal.inf.br/nfe"
        End With
        ' The row is added only after Nfe_Id is set, so the table receives it with its final key
        ' value.
        dsNFe.Tables("Nfe").Rows.Add(drNFe)

        With (drInfNfe)
            ' The infNFe row takes its NFe_Id from the NFe row instead of from Indice, so the two
            ' always match even if the first assignment is changed.
            .Item("NFe_Id") = (drNFe.Item("Nfe_Id"))
            .Item("versao") = "2.00"
        End With
        ' Added after the NFe row, whose key it points to; the version text "2.00" is fixed here
        ' and is not a parameter.
        dsNFe.Tables("infNfe").Rows.Add(drInfNfe)

    End Sub

    Public Sub NFRef(ByVal CAMPO_refNFe As String, Optional ByVal CAMPO_refCTe As String = "")
        ' Replaces the field with a fresh row each call, so a row added by an earlier call stays
        ' in the table untouched.
        drNFref = dsNFe.Tables("NFref").NewRow
        With drNFref
            .Item("refNFe") = CAMPO_refNFe
            ' An empty CAMPO_refCTe, the default, leaves refCTe at the column's default value
            ' instead of storing an empty string.
            If CAMPO_refCTe <> "" Then .Item("refCTe") = CAMPO_refCTe
        End With
        ' Each call starts a new drNFref row, so one invoice can hold several references.
        dsNFe.Tables("NFref").Rows.Add(drNFref)
    End Sub

    ''' <summary>
    ''' Fills the ide row from the arguments, one column each, with no checks or conversions in this
    ''' method. cUF is not among them: Gerar_Emitente sets it on the same row.
    ''' </summary>
    Public Sub Gerar_IDE(ByVal CAMPO_natOp As String, _
                         ByVal CAMPO_indPag As Integer, _
                         ByVal CAMPO_mod As String, _
                         ByVal CAMPO_serie As String, _
                         ByVal CAMPO_nNF As Integer, _
                         ByVal CAMPO_dEmi As DateTime, _
                         ByVal CAMPO_hSaiEnt As DateTime, _
                         ByVal CAMPO_dSaiEnt As DateTime, _
                         ByVal CAMPO_tpNF As Integer, _
                         ByVal CAMPO_cMunFG As Integer, _
                         ByVal CAMPO_tpImp As Integer, _
                         ByVal CAMPO_tpEmis As Integer, _
                         ByVal CAMPO_tpAmb As Integer, _
                         ByVal CAMPO_finNFe As Integer, _
                         ByVal CAMPO_procEmi As Integer, _
                         ByVal CAMPO_verProc As String, _
                         ByVal CAMPO_dhCont As String)
        ' dride is the single held ide row, so a second call overwrites every column listed here.
        With dride
            .Item("natOp") = CAMPO_natOp
            .Item("indPag") = CAMPO_indPag
            .Item("mod") = CAMPO_mod
            .Item("serie") = CAMPO_serie
            .Item("nNF") = CAMPO_nNF
            .Item("dEmi") = CAMPO_dEmi
            .Item("dSaiEnt") = CAMPO_dSaiEnt
            .Item("hSaiEnt") = CAMPO_hSaiEnt
            .Item("tpNF") = CAMPO_tpNF
            .Item("cMunFG") = CAMPO_cMunFG
            .Item("tpImp") = CAMPO_tpImp
            .Item("tpEmis") = CAMPO_tpEmis
            .Item("tpAmb") = CAMPO_tpAmb
            .Item("finNFe") = CAMPO_finNFe
            .Item("procEmi") = CAMPO_procEmi
            .Item("verProc") = CAMPO_verProc
            ' dhCont is a String and is stored as passed, so an empty string stays an empty
            ' string.
            .Item("dhCont") = CAMPO_dhCont
            ' Links ide to infNFe by copying infNFe_Id from drInfNfe as it stands when this method
            ' runs.
            .Item("InfNFe_Id") = drInfNfe.Item("infNFe_Id")
        End With
    End Sub

    ''' <summary>
    ''' CEP and fone are Integer, so values above 2,147,483,647 cannot be passed. CEP is stored
    ''' padded to eight digits, so 1234567 is stored as 01234567. The optional CRT and CNAE default
    ''' to "", so an empty string is stored, not DBNull.
    ''' </summary>
    Public Sub Gerar_Emitente(ByVal CAMPO_CNPJ As String, _
                           ByVal CAMPO_CPF As String, _
                           ByVal CAMPO_xNome As String, _
                           ByVal CAMPO_xFant As String, _
                           ByVal CAMPO_IE As String, _
                           ByVal CAMPO_IEST As String, _
                           ByVal CAMPO_IM As String, _
                           ByVal CAMPO_xLgr As String, _
                           ByVal CAMPO_nro As String, _
                           ByVal CAMPO_xCpl As String, _
                           ByVal CAMPO_xBairro As String, _
                           ByVal CAMPO_xMun As String, _
                           ByVal CAMPO_UF As String, _
                           ByVal CAMPO_CEP As Integer, _
                           ByVal CAMPO_xPais As String, _
                           ByVal CAMPO_fone As Integer, _
                           Optional ByVal CAMPO_CRT As String = "", _
                           Optional ByVal CAMPO_CNAE As String = "")

        ' CNPJ and CPF are both written whatever is passed; the method does not choose between
        ' them, so an unused one must be passed as the value wanted in that column.
        With (dremit)
            .Item("CNPJ") = CAMPO_CNPJ
            .Item("CPF") = CAMPO_CPF
            .Item("xNome") = CAMPO_xNome
            .Item("xFant") = CAMPO_xFant
            .Item("IE") = CAMPO_IE
            .Item("IEST") = CAMPO_IEST
            .Item("IM") = CAMPO_IM
            ' CNAE and CRT are written even when the caller omits them, because their defaults are
            ' "" rather than missing.
            .Item("CNAE") = CAMPO_CNAE
            .Item("CRT") = CAMPO_CRT
            ' Ties the emitter row to the invoice through the infNFe_Id key of the held infNFe
            ' row.
            .Item("infNFe_Id") = (drInfNfe.Item("infNFe_Id"))
        End With

        ' The address row is filled after dremit so that the emit_Id copied below is read from an
        ' already-populated emitter row.
        With (drenderEmit)
            .Item("xLgr") = CAMPO_xLgr
            .Item("nro") = CAMPO_nro
            .Item("xCpl") = CAMPO_xCpl
            .Item("xBairro") = CAMPO_xBairro
            .Item("xMun") = CAMPO_xMun
            .Item("UF") = CAMPO_UF
            ' The "00000000" format pads with zeros to eight digits. A negative value keeps its
            ' sign, so -5 becomes "-00000005".
            .Item("CEP") = CAMPO_CEP.ToString("00000000")
            ' cPais is always the fixed 1058, whatever text CAMPO_xPais holds.
            .Item("cPais") = 1058
            .Item("xPais") = CAMPO_xPais
            ' fone goes in as an Integer, so a leading zero cannot survive: a number typed as
            ' 0112345678 arrives as 112345678.
            .Item("fone") = CAMPO_fone
            ' Links the address to its emitter by the emit_Id of dremit.
            .Item("emit_Id") = dremit.Item("emit_Id")
        End With
        ' Writes cUF into the dride field, following CAMPO_UF.
        dride.Item("cUF") = CAMPO_UF
    End Sub

    ''' <summary>
    ''' Same Integer limits on CEP and fone as Gerar_Emitente: values above 2,147,483,647 are
    ''' rejected, and CEP is stored padded to eight digits.
    ''' </summary>
    Public Sub Gerar_destinatario(ByVal CAMPO_CNPJ As String, _
                               ByVal CAMPO_CPF As String, _
                               ByVal CAMPO_xNome As String, _
                               ByVal CAMPO_xFant As String, _
                               ByVal CAMPO_IE As String, _
                               ByVal CAMPO_ISUF As String, _
                               ByVal CAMPO_email As String, _
                               ByVal CAMPO_xLgr As String, _
                               ByVal CAMPO_nro As String, _
                               ByVal CAMPO_xCpl As String, _
                               ByVal CAMPO_xBairro As String, _
                               ByVal CAMPO_xMun As String, _
                               ByVal CAMPO_UF As String, _
                               ByVal CAMPO_CEP As Integer, _
                               ByVal CAMPO_xPais As String, _
                               ByVal CAMPO_fone As Integer)

        ' Writes the recipient row: CNPJ, CPF, name, IE, ISUF and email are stored as given, with
        ' the same rules as the emitter.
        With (drdest)
            .Item("CNPJ") = CAMPO_CNPJ
            .Item("CPF") = CAMPO_CPF
            .Item("xNome") = CAMPO_xNome
            .Item("IE") = CAMPO_IE
            .Item("ISUF") = CAMPO_ISUF
            .Item("email") = CAMPO_email
            ' Links the recipient to the invoice through the held infNFe row's key.
            .Item("infNFe_Id") = (drInfNfe.Item("infNFe_Id"))
        End With

        ' Address of the recipient, filled after drdest so dest_Id can be read from it.
        With (drenderDest)
            .Item("xLgr") = CAMPO_xLgr
            .Item("nro") = CAMPO_nro
            .Item("xCpl") = CAMPO_xCpl
            .Item("xBairro") = CAMPO_xBairro
            .Item("xMun") = CAMPO_xMun
            .Item("UF") = CAMPO_UF
            ' Same eight-digit padding as the emitter's CEP.
            .Item("CEP") = CAMPO_CEP.ToString("00000000")
            .Item("cPais") = 1058
            .Item("xPais") = CAMPO_xPais
            .Item("fone") = CAMPO_fone
            ' Ties the address to the recipient through dest_Id.
            .Item("dest_Id") = drdest.Item("dest_Id")
        End With
    End Sub

    Public _TotaisIndice As String
    ''' <summary>
    ''' INDICE_Prod is zero-based. This call adds the imposto and ICMS rows that the ICMS group
    ''' methods later link to through ICMS_Id. Each call starts new drImposto and drICMS rows, so
    ''' every product gets its own.
    ''' </summary>
    Public Sub Gerar_Produtos(ByVal INDICE_Prod As Integer, _
    ByVal CAMPO_cProd As Integer, _
    ByVal CAMPO_cEAN As String, _
    ByVal CAMPO_xProd As String, _
    ByVal CAMPO_NCM As String, _
    ByVal CAMPO_EXTIPI As String, _
    ByVal CAMPO_CFOP As String, _
    ByVal CAMPO_uCom As String, _
    ByVal CAMPO_qCom As Double, _
    ByVal CAMPO_vUnCom As Double, _
    ByVal CAMPO_vProd As Double, _
    ByVal CAMPO_cEANTrib As String, _
    ByVal CAMPO_uTrib As String, _
    ByVal CAMPO_qTrib As Double, _
    ByVal CAMPO_vUnTrib As Double, _
    ByVal CAMPO_vFrete As Double, _
    ByVal CAMPO_vSeg As Double, _
    ByVal CAMPO_vDesc As Double, _
    Optional ByVal CAMPO_vOutro As Double = 0, _
    Optional ByVal CAMPO_indTot As String = "", _
    Optional ByVal CAMPO_xPed As String = "", _
    Optional ByVal CAMPO_nItemPed As String = "", _
    Optional ByVal CAMPO_infAdProd As String = "")

        ' drdet and drprod are the same held rows on every call; only their values change.
        ' drImposto and drICMS, by contrast, are recreated further down.
        With (drdet)
            ' nItem is one-based and det_Id zero-based: INDICE_Prod 0 gives nItem 1 and det_Id 0,
            ' and INDICE_Prod 2 gives nItem 3 and det_Id 2.
            .Item("nItem") = INDICE_Prod + 1
            .Item("det_Id") = INDICE_Prod
            ' infAdProd defaults to "", so an empty string is stored when the caller omits it.
            .Item("infAdProd") = CAMPO_infAdProd
        End With

        ' Product values are copied without checks. vProd is stored as passed and is not computed
        ' from qCom times vUnCom.
        With (drprod)
            .Item("cProd") = CAMPO_cProd
            .Item("cEAN") = CAMPO_cEAN
            .Item("xProd") = CAMPO_xProd
            .Item("NCM") = CAMPO_NCM
            .Item("EXTIPI") = CAMPO_EXTIPI
            .Item("CFOP") = CAMPO_CFOP
            .Item("uCom") = CAMPO_uCom
            .Item("qCom") = CAMPO_qCom
            .Item("vUnCom") = CAMPO_vUnCom
            .Item("vProd") = CAMPO_vProd
            .Item("cEANTrib") = CAMPO_cEANTrib
            .Item("uTrib") = CAMPO_uTrib
            .Item("qTrib") = CAMPO_qTrib
            .Item("vUnTrib") = CAMPO_vUnTrib
            .Item("vFrete") = CAMPO_vFrete
            .Item("vSeg") = CAMPO_vSeg
            .Item("vDesc") = CAMPO_vDesc
            ' The optional vOutro defaults to 0 and indTot, xPed and nItemPed default to "", so
            ' each optional column always gets a value.
            .Item("vOutro") = CAMPO_vOutro
            .Item("indTot") = CAMPO_indTot
            .Item("xPed") = CAMPO_xPed
            .Item("nItemPed") = CAMPO_nItemPed
            ' The product row points to its item through det_Id, copied from drdet after drdet was
            ' set above.
            .Item("det_Id") = drdet.Item("det_Id")
        End With

        ' Both fields are replaced by new rows. Rows added for an earlier product stay in their
        ' tables, while the ICMS group methods now link to the new ICMS row.
        drImposto = dsNFe.Tables("imposto").NewRow
        drICMS = dsNFe.Tables("ICMS").NewRow
        With drImposto
            ' The tax row points back to the item through det_Id, so each product's imposto row
            ' carries its own item key.
            .Item("det_id") = drdet.Item("det_Id")
        End With
        ' The imposto row is added before the ICMS row reads imposto_Id, so the ICMS row links to
        ' a row that is already in the table.
        dsNFe.Tables("imposto").Rows.Add(drImposto)

        With drICMS
            ' Links ICMS to imposto; the ICMS group methods then read ICMS_Id from this row, so
            ' they must follow Gerar_Produtos for the product they describe.
            .Item("imposto_Id") = drImposto.Item("imposto_Id")
        End With
        ' After this add, drICMS is the row whose ICMS_Id every Gerar_0xx and Gerar_ICMSSN method
        ' copies until the next Gerar_Produtos call.
        dsNFe.Tables("ICMS").Rows.Add(drICMS)
    End Sub

    ''' <summary>
    ''' The three Complementar_Produto overloads differ only in their parameters. Five arguments
    ''' (String, Double, Date, Date, Double) select this one, which fills the med row.
    ''' </summary>
    Public Sub Complementar_Produto(ByVal modelo_nLote As String, _
                                    ByVal modelo_qLote As Double, _
                                    ByVal modelo_dFab As Date, _
                                    ByVal modelo_dVal As Date, _
                                    ByVal modelo_vPMC As Double)
        With (drmed)
            .Item("nLote") = modelo_nLote
            .Item("qLote") = modelo_qLote
            .Item("dFab") = modelo_dFab
            .Item("dVal") = modelo_dVal
            .Item("vPMC") = modelo_vPMC
            ' Links the extra data to the product through prod_Id of the held drprod row.
            .Item("prod_Id") = drprod.Item("prod_Id")
        End With
    End Sub
    ''' <summary>
    ''' Four arguments that are all String select this overload. With a Double as the third
    ''' argument, the fuel overload below is chosen instead.
    ''' </summary>
    Public Sub Complementar_Produto(ByVal ARMA_tpArma As String, _
                                    ByVal ARMA_nSerie As String, _
                                    ByVal ARMA_nCano As String, _
                                    ByVal ARMA_descr As String)

        'Campo A11. Grupamento de armas de fogo
        With (drarma)
            .Item("tpArma") = ARMA_tpArma
            .Item("nSerie") = ARMA_nSerie
            .Item("nCano") = ARMA_nCano
            .Item("descr") = ARMA_descr
            ' Same prod_Id link as the other overloads, taken from drprod as it is at call time.
            .Item("prod_Id") = drprod.Item("prod_Id")
        End With
    End Sub
    ''' <summary>
    ''' Chosen for four arguments whose third is a Double, for example ("a", "b", 20.0, "SP").
    ''' </summary>
    Public Sub Complementar_Produto(ByVal COMBUSTIVEL_cProdANP As String, _
                                    ByVal COMBUSTIVEL_CODIF As String, _
                                    ByVal COMBUSTIVEL_qTemp As Double, _
                                    ByVal COMBUSTIVEL_UFCons As String)

        'Campo L10. Grupamento de classes de produto combustível
        With (drcomb)
            .Item("cProdANP") = COMBUSTIVEL_cProdANP
            .Item("CODIF") = COMBUSTIVEL_CODIF
            .Item("qTemp") = COMBUSTIVEL_qTemp
            .Item("UFCons") = COMBUSTIVEL_UFCons
            ' Linked to the product by prod_Id, as in the other two overloads.
            .Item("prod_Id") = drprod.Item("prod_Id")
        End With
    End Sub

    ''' <summary>
    ''' Each ICMS group method fills its own held row with the values given, adds no rows and
    ''' computes nothing. Gerar_000 writes the ICMS00 row.
    ''' </summary>
    Public Sub Gerar_000(ByVal ICMS00_orig As Integer, _
    ByVal ICMS00_CST As String, _
    ByVal ICMS00_modBC As String, _
    ByVal ICMS00_vBC As Double, _
    ByVal ICMS00_pICMS As Double, _
    ByVal ICMS00_vICMS As Double)

        With drICMS00
            .Item("orig") = ICMS00_orig
            .Item("CST") = ICMS00_CST
            .Item("modBC") = ICMS00_modBC
            .Item("vBC") = ICMS00_vBC
            .Item("pICMS") = ICMS00_pICMS
            .Item("vICMS") = ICMS00_vICMS
            ' The column written is ICMS_id, taken from drICMS's ICMS_Id; the link follows the
            ' product of the most recent Gerar_Produtos call.
            .Item("ICMS_id") = drICMS.Item("ICMS_Id")
        End With
    End Sub
    ''' <summary>
    ''' Fills the ICMS10 row: the ICMS00 columns plus the six ST columns from modBCST to vICMSST.
    ''' </summary>
    Public Sub Gerar_010(ByVal ICMS10_orig As Integer, _
                         ByVal ICMS10_CST As String, _
                         ByVal ICMS10_modBC As String, _
                         ByVal ICMS10_vBC As Double, _
                         ByVal ICMS10_pICMS As Double, _
                         ByVal ICMS10_vICMS As Double, _
                         ByVal ICMS10_modBCST As String, _
                         ByVal ICMS10_pMVAST As Double, _
                         ByVal ICMS10_pRedBCST As Double, _
                         ByVal ICMS10_vBCST As Double, _
                         ByVal ICMS10_pICMSST As Double, _
                         ByVal ICMS10_vICMSST As Double)

        With drICMS10
            .Item("orig") = ICMS10_orig
            .Item("CST") = ICMS10_CST
            .Item("modBC") = ICMS10_modBC
            .Item("vBC") = ICMS10_vBC
            .Item("pICMS") = ICMS10_pICMS
            .Item("vICMS") = ICMS10_vICMS
            .Item("modBCST") = ICMS10_modBCST
            .Item("pMVAST") = ICMS10_pMVAST
            .Item("pRedBCST") = ICMS10_pRedBCST
            .Item("vBCST") = ICMS10_vBCST
            .Item("pICMSST") = ICMS10_pICMSST
            .Item("vICMSST") = ICMS10_vICMSST
            .Item("ICMS_id") = drICMS.Item("ICMS_Id")
        End With
    End Sub

    ''' <summary>
    ''' Fills the ICMS20 row: like ICMS00 plus pRedBC.
    ''' </summary>
    Public Sub Gerar_020(ByVal ICMS20_orig As Integer, _
                         ByVal ICMS20_CST As String, _
                         ByVal ICMS20_modBC As String, _
                         ByVal ICMS20_pRedBC As Double, _
                         ByVal ICMS20_vBC As Double, _
                         ByVal ICMS20_pICMS As Double, _
                         ByVal ICMS20_vICMS As Double)

        With drICMS20
            .Item("orig") = ICMS20_orig
            .Item("CST") = ICMS20_CST
            .Item("modBC") = ICMS20_modBC
            .Item("pRedBC") = ICMS20_pRedBC
            .Item("vBC") = ICMS20_vBC
            .Item("pICMS") = ICMS20_pICMS
            .Item("vICMS") = ICMS20_vICMS
            .Item("ICMS_id") = drICMS.Item("ICMS_Id")
        End With
    End Sub

    ''' <summary>
    ''' Fills the ICMS30 row, which has only the ST columns besides orig and CST, with no vBC, pICMS
    ''' or vICMS.
    ''' </summary>
    Public Sub Gerar_030(ByVal ICMS30_orig As Integer, _
                         ByVal ICMS30_CST As String, _
                         ByVal ICMS30_modBCST As String, _
                         ByVal ICMS30_pMVAST As Double, _
                         ByVal ICMS30_pRedBCST As Double, _
                         ByVal ICMS30_vBCST As Double, _
                         ByVal ICMS30_pICMSST As Double, _
                         ByVal ICMS30_vICMSST As Double)

        With drICMS30
            .Item("orig") = ICMS30_orig
            .Item("CST") = ICMS30_CST
            .Item("modBCST") = ICMS30_modBCST
            .Item("pMVAST") = ICMS30_pMVAST
            .Item("pRedBCST") = ICMS30_pRedBCST
            .Item("vBCST") = ICMS30_vBCST
            .Item("pICMSST") = ICMS30_pICMSST
            .Item("vICMSST") = ICMS30_vICMSST
            .Item("ICMS_id") = drICMS.Item("ICMS_Id")
        End With
    End Sub

    ''' <summary>
    ''' Fills the ICMS40 row with vICMS and motDesICMS alongside orig and CST.
    ''' </summary>
    Public Sub Gerar_040(ByVal ICMS40_orig As Integer, ByVal ICMS40_CST As String, ByVal ICMS40_vICMS As Double, ByVal ICMS40_motDesICMS As String)
        With drICMS40
            .Item("orig") = ICMS40_orig
            .Item("CST") = ICMS40_CST
            .Item("vICMS") = ICMS40_vICMS
            .Item("motDesICMS") = ICMS40_motDesICMS
            .Item("ICMS_id") = drICMS.Item("ICMS_Id")
        End With
    End Sub

    ''' <summary>
    ''' Same columns as Gerar_020, written to the ICMS51 row.
    ''' </summary>
    Public Sub Gerar_051(ByVal ICMS51_orig As Integer, _
                         ByVal ICMS51_CST As String, _
                         ByVal ICMS51_modBC As String, _
                         ByVal ICMS51_pRedBC As Double, _
                         ByVal ICMS51_vBC As Double, _
                         ByVal ICMS51_pICMS As Double, _
                         ByVal ICMS51_vICMS As Double)

        With drICMS51
            .Item("orig") = ICMS51_orig
            .Item("CST") = ICMS51_CST
            .Item("modBC") = ICMS51_modBC
            .Item("pRedBC") = ICMS51_pRedBC
            .Item("vBC") = ICMS51_vBC
            .Item("pICMS") = ICMS51_pICMS
            .Item("vICMS") = ICMS51_vICMS
            .Item("ICMS_id") = drICMS.Item("ICMS_Id")
        End With
    End Sub
    ''' <summary>
    ''' Fills the ICMS60 row with only vBCSTRet and vICMSSTRet besides orig and CST.
    ''' </summary>
    Public Sub Gerar_060(ByVal ICMS60_orig As Integer, _
                         ByVal ICMS60_CST As String, _
                         ByVal ICMS60_vBCSTRet As Double, _
                         ByVal ICMS60_vICMSSTRet As Double)

        With drICMS60
            .Item("orig") = ICMS60_orig
            .Item("CST") = ICMS60_CST
            .Item("vBCSTRet") = ICMS60_vBCSTRet
            .Item("vICMSSTRet") = ICMS60_vICMSSTRet
            .Item("ICMS_id") = drICMS.Item("ICMS_Id")
        End With
    End Sub
    ''' <summary>
    ''' Fills the ICMS70 row: the Gerar_020 columns plus the six ST columns.
    ''' </summary>
    Public Sub Gerar_070(ByVal ICMS70_orig As Integer, _
                         ByVal ICMS70_CST As String, _
                         ByVal ICMS70_modBC As String, _
                         ByVal ICMS70_pRedBC As Double, _
                         ByVal ICMS70_vBC As Double, _
                         ByVal ICMS70_pICMS As Double, _
                         ByVal ICMS70_vICMS As Double, _
                         ByVal ICMS70_modBCST As String, _
                         ByVal ICMS70_pMVAST As Double, _
                         ByVal ICMS70_pRedBCST As Double, _
                         ByVal ICMS70_vBCST As Double, _
                         ByVal ICMS70_pICMSST As Double, _
                         ByVal ICMS70_vICMSST As Double)

        With drICMS70
            .Item("orig") = ICMS70_orig
            .Item("CST") = ICMS70_CST
            .Item("modBC") = ICMS70_modBC
            .Item("pRedBC") = ICMS70_pRedBC
            .Item("vBC") = ICMS70_vBC
            .Item("pICMS") = ICMS70_pICMS
            .Item("vICMS") = ICMS70_vICMS
            .Item("modBCST") = ICMS70_modBCST
            .Item("pMVAST") = ICMS70_pMVAST
            .Item("pRedBCST") = ICMS70_pRedBCST
            .Item("vBCST") = ICMS70_vBCST
            .Item("pICMSST") = ICMS70_pICMSST
            .Item("vICMSST") = ICMS70_vICMSST
            .Item("ICMS_id") = drICMS.Item("ICMS_Id")
        End With
    End Sub
    ''' <summary>
    ''' Fills the ICMS90 row with the same columns as Gerar_070, with vBC taken before pRedBC in the
    ''' parameter order. Positional callers switching from Gerar_070 must swap those two arguments.
    ''' </summary>
    Public Sub Gerar_090(ByVal ICMS90_orig As Integer, _
                         ByVal ICMS90_CST As String, _
                         ByVal ICMS90_modBC As String, _
                         ByVal ICMS90_vBC As Double, _
                         ByVal ICMS90_pRedBC As Double, _
                         ByVal ICMS90_pICMS As Double, _
                         ByVal ICMS90_vICMS As Double, _
                         ByVal ICMS90_modBCST As String, _
                         ByVal ICMS90_pMVAST As Double, _
                         ByVal ICMS90_pRedBCST As Double, _
                         ByVal ICMS90_vBCST As Double, _
                         ByVal ICMS90_pICMSST As Double, _
                         ByVal ICMS90_vICMSST As Double)

        With drICMS90
            .Item("orig") = ICMS90_orig
            .Item("CST") = ICMS90_CST
            .Item("modBC") = ICMS90_modBC
            .Item("vBC") = ICMS90_vBC
            .Item("pRedBC") = ICMS90_pRedBC
            .Item("pICMS") = ICMS90_pICMS
            .Item("vICMS") = ICMS90_vICMS
            .Item("modBCST") = ICMS90_modBCST
            .Item("pMVAST") = ICMS90_pMVAST
            .Item("pRedBCST") = ICMS90_pRedBCST
            .Item("vBCST") = ICMS90_vBCST
            .Item("pICMSST") = ICMS90_pICMSST
            .Item("vICMSST") = ICMS90_vICMSST
            .Item("ICMS_id") = drICMS.Item("ICMS_Id")
        End With
    End Sub

    ''' <summary>
    ''' Fills the ICMSPart row: the Gerar_090 columns plus pBCOp and UFST, in the same
    ''' vBC-before-pRedBC order.
    ''' </summary>
    Public Sub Gerar_ICMSPart(ByVal ICMSPart_orig As Integer, _
                              ByVal ICMSPart_CST As String, _
                               ByVal ICMSPart_modBC As String, _
                               ByVal ICMSPart_vBC As Double, _
                               ByVal ICMSPart_pRedBC As Double, _
                               ByVal ICMSPart_pICMS As Double, _
                               ByVal ICMSPart_vICMS As Double, _
                               ByVal ICMSPart_modBCST As String, _
                               ByVal ICMSPart_pMVAST As Double, _
                               ByVal ICMSPart_pRedBCST As Double, _
                               ByVal ICMSPart_vBCST As Double, _
                               ByVal ICMSPart_pICMSST As Double, _
                               ByVal ICMSPart_vICMSST As Double, _
                               ByVal ICMSPart_pBCOp As Double, _
                               ByVal ICMSPart_UFST As String)

        With drICMSPart
            .Item("orig") = ICMSPart_orig
            .Item("CST") = ICMSPart_CST
            .Item("modBC") = ICMSPart_modBC
            .Item("vBC") = ICMSPart_vBC
            .Item("pRedBC") = ICMSPart_pRedBC
            .Item("pICMS") = ICMSPart_pICMS
            .Item("vICMS") = ICMSPart_vICMS
            .Item("modBCST") = ICMSPart_modBCST
            .Item("pMVAST") = ICMSPart_pMVAST
            .Item("pRedBCST") = ICMSPart_pRedBCST
            .Item("vBCST") = ICMSPart_vBCST
            .Item("pICMSST") = ICMSPart_pICMSST
            .Item("vICMSST") = ICMSPart_vICMSST
            .Item("pBCOp") = ICMSPart_pBCOp
            .Item("UFST") = ICMSPart_UFST
            .Item("ICMS_id") = drICMS.Item("ICMS_Id")
        End With
    End Sub
    ''' <summary>
    ''' Fills the ICMSST row with retained values and destination values, vBCSTDest and vICMSSTDest.
    ''' </summary>
    Public Sub Gerar_ICMSST(ByVal ICMSST_orig As Integer, _
                            ByVal ICMSST_CST As String, _
                               ByVal ICMSST_vBCSTRet As Double, _
                               ByVal ICMSST_vICMSSTRet As Double, _
                               ByVal ICMSST_vBCSTDest As Double, _
                               ByVal ICMSST_vICMSSTDest As Double)

        With drICMSST
            .Item("orig") = ICMSST_orig
            .Item("CST") = ICMSST_CST
            .Item("vBCSTRet") = ICMSST_vBCSTRet
            .Item("vICMSSTRet") = ICMSST_vICMSSTRet
            .Item("vBCSTDest") = ICMSST_vBCSTDest
            .Item("vICMSSTDest") = ICMSST_vICMSSTDest
            .Item("ICMS_id") = drICMS.Item("ICMS_Id")
        End With
    End Sub

    ''' <summary>
    ''' The ICMSSN methods write CSOSN where the groups above write CST; this one fills the
    ''' ICMSSN101 row with pCredSN and vCredICMSSN.
    ''' </summary>
    Public Sub Gerar_ICMSSN101(ByVal ICMSSN101_orig As Integer, _
                           ByVal ICMSSN101_CSOSN As String, _
                          ByVal ICMSSN101_pCredSN As Double, _
                          ByVal ICMSSN101_vCredICMSSN As Double)

        With drICMSSN101
            .Item("orig") = ICMSSN101_orig
            .Item("CSOSN") = ICMSSN101_CSOSN
            .Item("pCredSN") = ICMSSN101_pCredSN
            .Item("vCredICMSSN") = ICMSSN101_vCredICMSSN
            .Item("ICMS_id") = drICMS.Item("ICMS_Id")
        End With
    End Sub
    ''' <summary>
    ''' Fills the ICMSSN102 row with only orig and CSOSN.
    ''' </summary>
    Public Sub Gerar_ICMSSN102(ByVal ICMSSN102_orig As Integer, _
                               ByVal ICMSSN102_CSOSN As String)

        With drICMSSN102
            .Item("orig") = ICMSSN102_orig
            .Item("CSOSN") = ICMSSN102_CSOSN
            .Item("ICMS_id") = drICMS.Item("ICMS_Id")
        End With
    End Sub
    ''' <summary>
    ''' Fills the ICMSSN201 row: the six ST columns plus pCredSN and vCredICMSSN.
    ''' </summary>
    Public Sub Gerar_ICMSSN201(ByVal ICMSSN201_orig As Integer, _
                               ByVal ICMSSN201_CSOSN As String, _
                               ByVal ICMSSN201_modBCST As String, _
                               ByVal ICMSSN201_pMVAST As Double, _
                               ByVal ICMSSN201_pRedBCST As Double, _
                              ByVal ICMSSN201_vBCST As Double, _
                              ByVal ICMSSN201_pICMSST As Double, _
                              ByVal ICMSSN201_vICMSST As Double, _
                              ByVal ICMSSN201_pCredSN As Double, _
                              ByVal ICMSSN201_vCredICMSSN As Double)

        With drICMSSN201
            .Item("orig") = ICMSSN201_orig
            .Item("CSOSN") = ICMSSN201_CSOSN
            .Item("modBCST") = ICMSSN201_modBCST
            .Item("pMVAST") = ICMSSN201_pMVAST
            .Item("pRedBCST") = ICMSSN201_pRedBCST
            .Item("vBCST") = ICMSSN201_vBCST
            .Item("pICMSST") = ICMSSN201_pICMSST
            .Item("vICMSST") = ICMSSN201_vICMSST
            .Item("pCredSN") = ICMSSN201_pCredSN
            .Item("vCredICMSSN") = ICMSSN201_vCredICMSSN
            .Item("ICMS_id") = drICMS.Item("ICMS_Id")
        End With
    End Sub
    ''' <summary>
    ''' Fills the ICMSSN202 row with the ICMSSN201 columns minus the two credit columns.
    ''' </summary>
    Public Sub Gerar_ICMSSN202(ByVal CMSSN202_orig As Integer, _
                         ByVal CMSSN202_CSOSN As String, _
                         ByVal CMSSN202_modBCST As String, _
                         ByVal CMSSN202_pMVAST As Double, _
                         ByVal CMSSN202_pRedBCST As Double, _
                        ByVal CMSSN202_vBCST As Double, _
                        ByVal CMSSN202_pICMSST As Double, _
                        ByVal CMSSN202_vICMSST As Double)

        With drICMSSN202
            .Item("orig") = CMSSN202_orig
            .Item("CSOSN") = CMSSN202_CSOSN
            .Item("modBCST") = CMSSN202_modBCST
            .Item("pMVAST") = CMSSN202_pMVAST
            .Item("pRedBCST") = CMSSN202_pRedBCST
            .Item("vBCST") = CMSSN202_vBCST
            .Item("pICMSST") = CMSSN202_pICMSST
            .Item("vICMSST") = CMSSN202_vICMSST
            .Item("ICMS_id") = drICMS.Item("ICMS_Id")
        End With
    End Sub
    ''' <summary>
    ''' Fills the ICMSSN500 row with the two retained-ST values.
    ''' </summary>
    Public Sub Gerar_ICMSSN500(ByVal ICMSSN500_orig As Integer, _
                               ByVal ICMSSN500_CSOSN As String, _
                               ByVal ICMSSN500_vBCSTRet As Double, _
                               ByVal ICMSSN500_vICMSSTRet As Double)

        With drICMSSN500
            .Item("orig") = ICMSSN500_orig
            .Item("CSOSN") = ICMSSN500_CSOSN
            .Item("vBCSTRet") = ICMSSN500_vBCSTRet
            .Item("vICMSSTRet") = ICMSSN500_vICMSSTRet
            .Item("ICMS_id") = drICMS.Item("ICMS_Id")
        End With
    End Sub
    ''' <summary>
    ''' Fills the ICMSSN900 row, the widest SN group: base, reduction, rate, ST and credit columns
    ''' together.
    ''' </summary>
    Public Sub Gerar_ICMSSN900(ByVal ICMSSN900_orig As Integer, _
                               ByVal ICMSSN900_CSOSN As String, _
                               ByVal ICMSSN900_modBC As String, _
                               ByVal ICMSSN900_vBC As Double, _
                               ByVal ICMSSN900_pRedBC As Double, _
                               ByVal ICMSSN900_pICMS As Double, _
                               ByVal ICMSSN900_vICMS As Double, _
                               ByVal ICMSSN900_modBCST As String, _
                               ByVal ICMSSN900_pMVAST As Double, _
                               ByVal ICMSSN900_pRedBCST As Double, _
                               ByVal ICMSSN900_vBCST As Double, _
                               ByVal ICMSSN900_pICMSST As Double, _
                               ByVal ICMSSN900_vICMSST As Double, _
                               ByVal ICMSSN900_pCredSN As Double, _
                               ByVal ICMSSN900_vCredICMSSN As Double)
        With drICMSSN900
            .Item("orig") = ICMSSN900_orig
            .Item("CSOSN") = ICMSSN900_CSOSN
            .Item("modBC") = ICMSSN900_modBC
            .Item("vBC") = ICMSSN900_vBC
            .Item("pRedBC") = ICMSSN900_pRedBC
            .Item("pICMS") = ICMSSN900_pICMS
            .Item("vICMS") = ICMSSN900_vICMS
            .Item("modBCST") = ICMSSN900_modBCST
            .Item("pMVAST") = ICMSSN900_pMVAST
            .Item("pRedBCST") = ICMSSN900_pRedBCST
            .Item("vBCST") = ICMSSN900_vBCST
            .Item("pICMSST") = ICMSSN900_pICMSST
            .Item("vICMSST") = ICMSSN900_vICMSST
            .Item("pCredSN") = ICMSSN900_pCredSN
            .Item("vCredICMSSN") = ICMSSN900_vCredICMSSN
            .Item("ICMS_id") = drICMS.Item("ICMS_Id")
        End With
    End Sub

    ''' <summary>
    ''' From here on most parameters have no As clause, so they are Object and any value is
    ''' accepted. A value the column's type cannot take fails only when it is assigned to .Item.
    ''' </summary>
    Public Sub IPI(CAMPO_clEnq, CAMPO_CNPJProd, CAMPO_cSelo, CAMPO_qSelo, CAMPO_cEnq)
        With drIPI
            .Item("clEnq") = CAMPO_clEnq
            .Item("CNPJProd") = CAMPO_CNPJProd
            .Item("cSelo") = CAMPO_cSelo
            .Item("qSelo") = CAMPO_qSelo
            .Item("cEnq") = CAMPO_cEnq
        End With
    End Sub

    ''' <summary>
    ''' Fills the IPITrib row; vBC with pIPI and qUnid with vUnid are all stored as passed, and
    ''' nothing is computed between them.
    ''' </summary>
    Public Sub IPITrib(CAMPO_CST, CAMPO_vBC, CAMPO_pIPI, CAMPO_qUnid, CAMPO_vUnid, CAMPO_vIPI)
        With drIPITrib
            .Item("CST") = CAMPO_CST
            .Item("vBC") = CAMPO_vBC
            .Item("pIPI") = CAMPO_pIPI
            .Item("qUnid") = CAMPO_qUnid
            .Item("vUnid") = CAMPO_vUnid
            .Item("vIPI") = CAMPO_vIPI
        End With
    End Sub

    ''' <summary>
    ''' Writes only CST to the IPINT row.
    ''' </summary>
    Public Sub IPINT(CAMPO_CST)
        With drIPINT
            .Item("CST") = CAMPO_CST
        End With
    End Sub

    ''' <summary>
    ''' Fills the II row with the four values as given.
    ''' </summary>
    Public Sub II(CAMPO_vBC, CAMPO_vDespAdu, CAMPO_vII, CAMPO_vIOF)
        With drII
            .Item("vBC") = CAMPO_vBC
            .Item("vDespAdu") = CAMPO_vDespAdu
            .Item("vII") = CAMPO_vII
            .Item("vIOF") = CAMPO_vIOF
        End With
    End Sub

    ''' <summary>
    ''' Fills the ISSQN row; cMunFG here is independent of the cMunFG written to ide by Gerar_IDE.
    ''' </summary>
    Public Sub ISSQN(CAMPO_vBC, CAMPO_vAliq, CAMPO_vISSQN, CAMPO_cMunFG, CAMPO_cListServ, CAMPO_cSitTrib)
        With drISSQN
            .Item("vBC") = CAMPO_vBC
            .Item("vAliq") = CAMPO_vAliq
            .Item("vISSQN") = CAMPO_vISSQN
            .Item("cMunFG") = CAMPO_cMunFG
            .Item("cListServ") = CAMPO_cListServ
            .Item("cSitTrib") = CAMPO_cSitTrib
        End With
    End Sub
    ''' <summary>
    ''' Fills the PISAliq row; vPIS is stored as passed, not derived from vBC and pPIS.
    ''' </summary>
    Public Sub PISAliq(CAMPO_CST, CAMPO_vBC, CAMPO_pPIS, CAMPO_vPIS)
        With drPISAliq
            .Item("CST") = CAMPO_CST
            .Item("vBC") = CAMPO_vBC
            .Item("pPIS") = CAMPO_pPIS
            .Item("vPIS") = CAMPO_vPIS
        End With
    End Sub

    ''' <summary>
    ''' Fills the PISQtde row with quantity, rate and value as given.
    ''' </summary>
    Public Sub PISQtde(CAMPO_CST, CAMPO_qBCProd, CAMPO_vAliqProd, CAMPO_vPIS)
        With drPISQtde
            .Item("CST") = CAMPO_CST
            .Item("qBCProd") = CAMPO_qBCProd
            .Item("vAliqProd") = CAMPO_vAliqProd
            .Item("vPIS") = CAMPO_vPIS
        End With
    End Sub

    ''' <summary>
    ''' Writes only CST to the PISNT row.
    ''' </summary>
    Public Sub PISNT(CAMPO_CST)
        With drPISNT
            .Item("CST") = CAMPO_CST
        End With
    End Sub

    ''' <summary>
    ''' Unlike the other untyped methods, this one first replaces drPISOutr with a new row, so each
    ''' call starts from empty columns instead of overwriting the previous values.
    ''' </summary>
    Public Sub PISOutr(CAMPO_CST, CAMPO_vBC, CAMPO_pPIS, CAMPO_qBCProd, CAMPO_vAliqProd, CAMPO_vPIS)
        drPISOutr = dsNFe.Tables("PISOutr").NewRow

        With drPISOutr
            .Item("CST") = CAMPO_CST
            .Item("vBC") = CAMPO_vBC
            .Item("pPIS") = CAMPO_pPIS
            .Item("qBCProd") = CAMPO_qBCProd
            .Item("vAliqProd") = CAMPO_vAliqProd
            .Item("vPIS") = CAMPO_vPIS
        End With
    End Sub
    ''' <summary>
    ''' Fills the PISST row; it has no CST column, unlike the other PIS groups.
    ''' </summary>
    Public Sub PISST(CAMPO_vBC, CAMPO_pPIS, CAMPO_qBCProd, CAMPO_vAliqProd, CAMPO_vPIS)
        With drPISST
            .Item("vBC") = CAMPO_vBC
            .Item("pPIS") = CAMPO_pPIS
            .Item("qBCProd") = CAMPO_qBCProd
            .Item("vAliqProd") = CAMPO_vAliqProd
            .Item("vPIS") = CAMPO_vPIS
        End With
    End Sub

    ''' <summary>
    ''' Fills the COFINSAliq row, mirroring PISAliq with COFINS column names.
    ''' </summary>
    Public Sub COFINSAliq(CAMPO_CST, CAMPO_vBC, CAMPO_pCOFINS, CAMPO_vCOFINS)
        With drCOFINSAliq
            .Item("CST") = CAMPO_CST
            .Item("vBC") = CAMPO_vBC
            .Item("pCOFINS") = CAMPO_pCOFINS
            .Item("vCOFINS") = CAMPO_vCOFINS
        End With
    End Sub

    ''' <summary>
    ''' Fills the COFINSQtde row, mirroring PISQtde.
    ''' </summary>
    Public Sub COFINSQtde(CAMPO_CST, CAMPO_qBCProd, CAMPO_vAliqProd, CAMPO_vCOFINS)
        With drCOFINSQtde
            .Item("CST") = CAMPO_CST
            .Item("qBCProd") = CAMPO_qBCProd
            .Item("vAliqProd") = CAMPO_vAliqProd
            .Item("vCOFINS") = CAMPO_vCOFINS
        End With
    End Sub

    ''' <summary>
    ''' Writes only CST to the COFINSNT row.
    ''' </summary>
    Public Sub COFINSNT(CAMPO_CST)
        With drCOFINSNT
            .Item("CST") = CAMPO_CST
        End With
    End Sub

    ''' <summary>
    ''' Fills the COFINSOutr row in place. Unlike PISOutr, it reuses the same held row on each call.
    ''' </summary>
    Public Sub COFINSOutr(CAMPO_CST, CAMPO_vBC, CAMPO_pCOFINS, CAMPO_qBCProd, CAMPO_vAliqProd, CAMPO_vCOFINS)
        With drCOFINSOutr
            .Item("CST") = CAMPO_CST
            .Item("vBC") = CAMPO_vBC
            .Item("pCOFINS") = CAMPO_pCOFINS
            .Item("qBCProd") = CAMPO_qBCProd
            .Item("vAliqProd") = CAMPO_vAliqProd
            .Item("vCOFINS") = CAMPO_vCOFINS
        End With
    End Sub

    ''' <summary>
    ''' Fills the COFINSST row, mirroring PISST.
    ''' </summary>
    Public Sub COFINSST(CAMPO_vBC, CAMPO_pCOFINS, CAMPO_qBCProd, CAMPO_vAliqProd, CAMPO_vCOFINS)
        With drCOFINSST
            .Item("vBC") = CAMPO_vBC
            .Item("pCOFINS") = CAMPO_pCOFINS
            .Item("qBCProd") = CAMPO_qBCProd
            .Item("vAliqProd") = CAMPO_vAliqProd
            .Item("vCOFINS") = CAMPO_vCOFINS
        End With
    End Sub

    ''' <summary>
    ''' Stores the invoice totals exactly as passed: nothing is summed from product or tax rows
    ''' here, so vNF and the other totals must already be computed by the caller.
    ''' </summary>
    Public Sub ICMSTot(CAMPO_vBC, _
                       CAMPO_vICMS, _
                       CAMPO_vBCST, _
                       CAMPO_vST, _
                       CAMPO_vProd, _
                       CAMPO_vFrete, _
                       CAMPO_vSeg, _
                       CAMPO_vDesc, _
                       CAMPO_vII, _
                       CAMPO_vIPI, _
                       CAMPO_vPIS, _
                       CAMPO_vCOFINS, _
                       CAMPO_vOutro, _
                       CAMPO_vNF)
        With drICMSTot
            .Item("vBC") = CAMPO_vBC
            .Item("vICMS") = CAMPO_vICMS
            .Item("vBCST") = CAMPO_vBCST
            .Item("vST") = CAMPO_vST
            .Item("vProd") = CAMPO_vProd
            .Item("vFrete") = CAMPO_vFrete
            .Item("vSeg") = CAMPO_vSeg
            .Item("vDesc") = CAMPO_vDesc
            .Item("vII") = CAMPO_vII
            .Item("vIPI") = CAMPO_vIPI
            .Item("vPIS") = CAMPO_vPIS
            .Item("vCOFINS") = CAMPO_vCOFINS
            .Item("vOutro") = CAMPO_vOutro
            .Item("vNF") = CAMPO_vNF
        End With
    End Sub


    ''' <summary>
    ''' Stores the service totals as passed, without relation to the ISSQN item row.
    ''' </summary>
    Public Sub ISSQNtot(CAMPO_vServ, CAMPO_vBC, CAMPO_vISS, CAMPO_vPIS, CAMPO_vCOFINS)
        With drISSQNtot
            .Item("vServ") = CAMPO_vServ
            .Item("vBC") = CAMPO_vBC
            .Item("vISS") = CAMPO_vISS
            .Item("vPIS") = CAMPO_vPIS
            .Item("vCOFINS") = CAMPO_vCOFINS
        End With
    End Sub

    ''' <summary>
    ''' Fills the retTrib row with the seven values as given.
    ''' </summary>
    Public Sub retTrib(CAMPO_vRetPIS, CAMPO_vRetCOFINS, CAMPO_vRetCSLL, CAMPO_vBCIRRF, CAMPO_vIRRF, CAMPO_vBCRetPrev, CAMPO_vRetPrev)
        With drretTrib
            .Item("vRetPIS") = CAMPO_vRetPIS
            .Item("vRetCOFINS") = CAMPO_vRetCOFINS
            .Item("vRetCSLL") = CAMPO_vRetCSLL
            .Item("vBCIRRF") = CAMPO_vBCIRRF
            .Item("vIRRF") = CAMPO_vIRRF
            .Item("vBCRetPrev") = CAMPO_vBCRetPrev
            .Item("vRetPrev") = CAMPO_vRetPrev
        End With
    End Sub

    ''' <summary>
    ''' Fills the transp row with modFrete, vagao and balsa.
    ''' </summary>
    Public Sub transp(CAMPO_modFrete, CAMPO_vagao, CAMPO_balsa)
        With drtransp
            .Item("modFrete") = CAMPO_modFrete
            .Item("vagao") = CAMPO_vagao
            .Item("balsa") = CAMPO_balsa
        End With
    End Sub

    ''' <summary>
    ''' Fills the transporta row; CNPJ and CPF are both written as passed.
    ''' </summary>
    Public Sub Transporta(CAMPO_CNPJ, CAMPO_CPF, CAMPO_xNome, CAMPO_IE, CAMPO_xEnder, CAMPO_xMun, CAMPO_UF)
        With drtransporta
            .Item("CNPJ") = CAMPO_CNPJ
            .Item("CPF") = CAMPO_CPF
            .Item("xNome") = CAMPO_xNome
            .Item("IE") = CAMPO_IE
            .Item("xEnder") = CAMPO_xEnder
            .Item("xMun") = CAMPO_xMun
            .Item("UF") = CAMPO_UF
        End With
    End Sub

    ''' <summary>
    ''' Fills the retTransp row; vICMSRet is stored as passed, not computed from vBCRet and
    ''' pICMSRet.
    ''' </summary>
    Public Sub retTransp(CAMPO_vServ, CAMPO_vBCRet, CAMPO_pICMSRet, CAMPO_vICMSRet, CAMPO_CFOP, CAMPO_cMunFG)
        With drretTransp
            .Item("vServ") = CAMPO_vServ
            .Item("vBCRet") = CAMPO_vBCRet
            .Item("pICMSRet") = CAMPO_pICMSRet
            .Item("vICMSRet") = CAMPO_vICMSRet
            .Item("CFOP") = CAMPO_CFOP
            .Item("cMunFG") = CAMPO_cMunFG
        End With
    End Sub

    ''' <summary>
    ''' Fills the veicTransp row; reboque below writes the same three columns to its own row.
    ''' </summary>
    Public Sub veicTransp(CAMPO_placa, CAMPO_UF, CAMPO_RNTC)
        With drveicTransp
            .Item("placa") = CAMPO_placa
            .Item("UF") = CAMPO_UF
            .Item("RNTC") = CAMPO_RNTC
        End With
    End Sub
    ''' <summary>
    ''' Writes one held reboque row, so a second call replaces the first call's values.
    ''' </summary>
    Public Sub reboque(CAMPO_placa, CAMPO_UF, CAMPO_RNTC)
        With drreboque
            .Item("placa") = CAMPO_placa
            .Item("UF") = CAMPO_UF
            .Item("RNTC") = CAMPO_RNTC
        End With
    End Sub
    ''' <summary>
    ''' Fills the vol row; pesoL and pesoB are stored as passed.
    ''' </summary>
    Public Sub Vol(CAMPO_qVol, CAMPO_esp, CAMPO_marca, CAMPO_nVol, CAMPO_pesoL, CAMPO_pesoB)
        With drvol
            .Item("qVol") = CAMPO_qVol
            .Item("esp") = CAMPO_esp
            .Item("marca") = CAMPO_marca
            .Item("nVol") = CAMPO_nVol
            .Item("pesoL") = CAMPO_pesoL
            .Item("pesoB") = CAMPO_pesoB
        End With
    End Sub
    ''' <summary>
    ''' Writes one nLacre value to the single held lacres row.
    ''' </summary>
    Public Sub lacres(CAMPO_nLacre)
        With drlacres
            .Item("nLacre") = CAMPO_nLacre
        End With
    End Sub

    ''' <summary>
    ''' Copies all 24 vehicle arguments one-to-one into the veicProd row, in parameter order.
    ''' </summary>
    Public Sub VeicProd(CAMPO_tpOp, CAMPO_chassi, CAMPO_cCor, CAMPO_xCor, CAMPO_pot, CAMPO_cilin, CAMPO_pesoL, CAMPO_pesoB, CAMPO_nSerie, CAMPO_tpComb, CAMPO_nMotor, CAMPO_CMT, CAMPO_dist, CAMPO_anoMod, CAMPO_anoFab, CAMPO_tpPint, CAMPO_tpVeic, CAMPO_espVeic, CAMPO_VIN, CAMPO_condVeic, CAMPO_cMod, CAMPO_cCorDENATRAN, CAMPO_lota, CAMPO_tpRest)
        With drveicProd
            .Item("tpOp") = CAMPO_tpOp
            .Item("chassi") = CAMPO_chassi
            .Item("cCor") = CAMPO_cCor
            .Item("xCor") = CAMPO_xCor
            .Item("pot") = CAMPO_pot
            .Item("cilin") = CAMPO_cilin
            .Item("pesoL") = CAMPO_pesoL
            .Item("pesoB") = CAMPO_pesoB
            .Item("nSerie") = CAMPO_nSerie
            .Item("tpComb") = CAMPO_tpComb
            .Item("nMotor") = CAMPO_nMotor
            .Item("CMT") = CAMPO_CMT
            .Item("dist") = CAMPO_dist
            .Item("anoMod") = CAMPO_anoMod
            .Item("anoFab") = CAMPO_anoFab
            .Item("tpPint") = CAMPO_tpPint
            .Item("tpVeic") = CAMPO_tpVeic
            .Item("espVeic") = CAMPO_espVeic
            .Item("VIN") = CAMPO_VIN
            .Item("condVeic") = CAMPO_condVeic
            .Item("cMod") = CAMPO_cMod
            .Item("cCorDENATRAN") = CAMPO_cCorDENATRAN
            .Item("lota") = CAMPO_lota
            .Item("tpRest") = CAMPO_tpRest
        End With
    End Sub

    ''' <summary>
    ''' Fills the fat row; vLiq is stored as given, not computed from vOrig minus vDesc.
    ''' </summary>
    Public Sub fat(CAMPO_nFat, CAMPO_vOrig, CAMPO_vDesc, CAMPO_vLiq)
        With drfat
            .Item("nFat") = CAMPO_nFat
            .Item("vOrig") = CAMPO_vOrig
            .Item("vDesc") = CAMPO_vDesc
            .Item("vLiq") = CAMPO_vLiq
        End With
    End Sub

    ''' <summary>
    ''' Writes one held dup row, so each call replaces the previous installment's values.
    ''' </summary>
    Public Sub dup(CAMPO_nDup, CAMPO_dVenc, CAMPO_vDup)
        With drdup
            .Item("nDup") = CAMPO_nDup
            .Item("dVenc") = CAMPO_dVenc
            .Item("vDup") = CAMPO_vDup
        End With
    End Sub

    ''' <summary>
    ''' Fills infAdic with the two free-text values.
    ''' </summary>
    Public Sub infAdic(CAMPO_infAdFisco, CAMPO_infCpl)
        With drinfAdic
            .Item("infAdFisco") = CAMPO_infAdFisco
            .Item("infCpl") = CAMPO_infCpl
        End With
    End Sub

    ''' <summary>
    ''' Writes xTexto to the obsCont row.
    ''' </summary>
    Public Sub obsCont(CAMPO_xTexto)
        With drobsCont
            .Item("xTexto") = CAMPO_xTexto
        End With
    End Sub

    ''' <summary>
    ''' Writes xTexto to the obsFisco row, separate from obsCont.
    ''' </summary>
    Public Sub obsFisco(CAMPO_xTexto)
        With drobsFisco
            .Item("xTexto") = CAMPO_xTexto
        End With
    End Sub

    ''' <summary>
    ''' Fills procRef with nProc and indProc.
    ''' </summary>
    Public Sub procRef(CAMPO_nProc, CAMPO_indProc)
        With drprocRef
            .Item("nProc") = CAMPO_nProc
            .Item("indProc") = CAMPO_indProc
        End With
    End Sub

    ''' <summary>
    ''' Fills exporta with UFEmbarq and xLocEmbarq.
    ''' </summary>
    Public Sub exporta(CAMPO_UFEmbarq, CAMPO_xLocEmbarq)
        With drexporta
            .Item("UFEmbarq") = CAMPO_UFEmbarq
            .Item("xLocEmbarq") = CAMPO_xLocEmbarq
        End With
    End Sub

    ''' <summary>
    ''' Fills compra with the three values as given.
    ''' </summary>
    Public Sub compra(CAMPO_xNEmp, CAMPO_xPed, CAMPO_xCont)
        With drcompra
            .Item("xNEmp") = CAMPO_xNEmp
            .Item("xPed") = CAMPO_xPed
            .Item("xCont") = CAMPO_xCont
        End With
    End Sub

    ''' <summary>
    ''' Fills the cana row; vLiqFor is stored as passed, not computed from vFor and vTodDed.
    ''' </summary>
    Public Sub cana(CAMPO_safra, CAMPO_ref, CAMPO_qTotMes, CAMPO_qTotAnt, CAMPO_qTotGer, CAMPO_vFor, CAMPO_vTodDed, CAMPO_vLiqFor)
        With drcana
            .Item("safra") = CAMPO_safra
            .Item("ref") = CAMPO_ref
            .Item("qTotMes") = CAMPO_qTotMes
            .Item("qTotAnt") = CAMPO_qTotAnt
            .Item("qTotGer") = CAMPO_qTotGer
            .Item("vFor") = CAMPO_vFor
            .Item("vTodDed") = CAMPO_vTodDed
            .Item("vLiqFor") = CAMPO_vLiqFor
        End With
    End Sub
    ''' <summary>
    ''' Writes qtde to the single held forDia row.
    ''' </summary>
    Public Sub forDia(CAMPO_qtde)
        With drforDia
            .Item("qtde") = CAMPO_qtde
        End With
    End Sub
    ''' <summary>
    ''' Writes xDed and vDed to the single held deduc row.
    ''' </summary>
    Public Sub deduc(CAMPO_xDed, CAMPO_vDed)
        With drdeduc
            .Item("xDed") = CAMPO_xDed
            .Item("vDed") = CAMPO_vDed
        End With
    End Sub

    'Rotinas para preencher a tabela em memória que representa a NOTA usada
    Public Sub Informacoes_NFe(ByVal CAMPO_cUF As String, _
                               ByVal CAMPO_AAMM As String, _
                               ByVal CAMPO_CNPJ As String, _
                               ByVal CAMPO_mod As String, _
                               ByVal CAMPO_serie As String, _
                               ByVal CAMPO_nNF As Integer)

        ' Fills the refNF row; AAMM is a String and is stored without any check of its form.
        With drrefNF
            .Item("cUF") = CAMPO_cUF
            .Item("AAMM") = CAMPO_AAMM
            .Item("CNPJ") = CAMPO_CNPJ
            .Item("mod") = CAMPO_mod
            .Item("serie") = CAMPO_serie
            .Item("nNF") = CAMPO_nNF
        End With
    End Sub

    ''' <summary>
    ''' Fills the refNFP row, which adds CPF and IE to the refNF columns.
    ''' </summary>
    Public Sub Referencia_ProdutorRural(ByVal CAMPO_cUF As String, _
                                       ByVal CAMPO_AAMM As String, _
                                       ByVal CAMPO_CNPJ As String, _
                                       ByVal CAMPO_CPF As String, _
                                       ByVal CAMPO_IE As String, _
                                       ByVal CAMPO_mod As String, _
                                       ByVal CAMPO_serie As String, _
                                       ByVal CAMPO_nNF As Integer)

        With drrefNFP
            .Item("cUF") = CAMPO_cUF
            .Item("AAMM") = CAMPO_AAMM
            .Item("CNPJ") = CAMPO_CNPJ
            .Item("CPF") = CAMPO_CPF
            .Item("IE") = CAMPO_IE
            .Item("mod") = CAMPO_mod
            .Item("serie") = CAMPO_serie
            .Item("nNF") = CAMPO_nNF
        End With
    End Sub

    ''' <summary>
    ''' Fills refECF; nECF and nCOO are Integers, so leading zeros are not kept.
    ''' </summary>
    Public Sub Informacoes_CupomFiscal(ByVal CAMPO_mod As String, _
                                       ByVal CAMPO_nECF As Integer, _
                                       ByVal CAMPO_nCOO As Integer)

        With drrefECF
            .Item("mod") = CAMPO_mod
            .Item("nECF") = CAMPO_nECF
            .Item("nCOO") = CAMPO_nCOO
        End With
    End Sub

    ''' <summary>
    ''' Fills the avulsa row; every argument is Object and is stored as passed, including both
    ''' dates.
    ''' </summary>
    Public Sub Avulsa(CAMPO_CNPJ, _
                      CAMPO_xOrgao, _
                      CAMPO_matr, _
                      CAMPO_xAgente, _
                      CAMPO_fone, _
                      CAMPO_UF, _
                      CAMPO_nDAR, _
                      CAMPO_dEmi, _
                      CAMPO_vDAR, _
                      CAMPO_repEmi, _
                      CAMPO_dPag)

        With dravulsa
            .Item("CNPJ") = CAMPO_CNPJ
            .Item("xOrgao") = CAMPO_xOrgao
            .Item("matr") = CAMPO_matr
            .Item("xAgente") = CAMPO_xAgente
            .Item("fone") = CAMPO_fone
            .Item("UF") = CAMPO_UF
            .Item("nDAR") = CAMPO_nDAR
            .Item("dEmi") = CAMPO_dEmi
            .Item("vDAR") = CAMPO_vDAR
            .Item("repEmi") = CAMPO_repEmi
            .Item("dPag") = CAMPO_dPag
        End With
    End Sub

    ''' <summary>
    ''' Fills the retirada row; entrega below writes the same columns to its own row.
    ''' </summary>
    Public Sub retirada(CAMPO_CNPJ, _
                        CAMPO_CPF, _
                        CAMPO_xLgr, _
                        CAMPO_nro, _
                        CAMPO_xCpl, _
                        CAMPO_xBairro, _
                        CAMPO_xMun, _
                        CAMPO_UF)
        With drretirada
            .Item("CNPJ") = CAMPO_CNPJ
            .Item("CPF") = CAMPO_CPF
            .Item("xLgr") = CAMPO_xLgr
            .Item("nro") = CAMPO_nro
            .Item("xCpl") = CAMPO_xCpl
            .Item("xBairro") = CAMPO_xBairro
            .Item("xMun") = CAMPO_xMun
            .Item("UF") = CAMPO_UF
        End With
    End Sub

    ''' <summary>
    ''' Same columns as retirada, written to the entrega row.
    ''' </summary>
    Public Sub entrega(CAMPO_CNPJ, _
                       CAMPO_CPF, _
                       CAMPO_xLgr, _
                       CAMPO_nro, _
                       CAMPO_xCpl, _
                       CAMPO_xBairro, _
                       CAMPO_xMun, _
                       CAMPO_UF)
        With drentrega
            .Item("CNPJ") = CAMPO_CNPJ
            .Item("CPF") = CAMPO_CPF
            .Item("xLgr") = CAMPO_xLgr
            .Item("nro") = CAMPO_nro
            .Item("xCpl") = CAMPO_xCpl
            .Item("xBairro") = CAMPO_xBairro
            .Item("xMun") = CAMPO_xMun
            .Item("UF") = CAMPO_UF
        End With
    End Sub

    ''' <summary>
    ''' Fills the DI row; dDI and dDesemb are untyped and take whatever conversion the columns
    ''' apply.
    ''' </summary>
    Public Sub DI(CAMPO_nDI, _
                  CAMPO_dDI, _
                  CAMPO_xLocDesemb, _
                  CAMPO_UFDesemb, _
                  CAMPO_dDesemb, _
                  CAMPO_cExportador)
        With drDI
            .Item("nDI") = CAMPO_nDI
            .Item("dDI") = CAMPO_dDI
            .Item("xLocDesemb") = CAMPO_xLocDesemb
            .Item("UFDesemb") = CAMPO_UFDesemb
            .Item("dDesemb") = CAMPO_dDesemb
            .Item("cExportador") = CAMPO_cExportador
        End With
    End Sub

    ''' <summary>
    ''' Fills the adi row with the four values as given.
    ''' </summary>
    Public Sub adi(CAMPO_nAdicao, _
                   CAMPO_nSeqAdic, _
                   CAMPO_cFabricante, _
                   CAMPO_vDescDI)
        With dradi
            .Item("nAdicao") = CAMPO_nAdicao
            .Item("nSeqAdic") = CAMPO_nSeqAdic
            .Item("cFabricante") = CAMPO_cFabricante
            .Item("vDescDI") = CAMPO_vDescDI
        End With
    End Sub

    ''' <summary>
    ''' Fills the CIDE row; vCIDE is stored as passed.
    ''' </summary>
    Public Sub CIDE(CAMPO_qBCProd, _
                    CAMPO_vAliqProd, _
                    CAMPO_vCIDE)
        With drCIDE
            .Item("qBCProd") = CAMPO_qBCProd
            .Item("vAliqProd") = CAMPO_vAliqProd
            .Item("vCIDE") = CAMPO_vCIDE
        End With
    End Sub

    'Campos da tabela NFe (@@ Como eu não declarei um registro para cada tabela,
    'podemos gerar erro aqui, se copiarmos uma tabela sem o seu registro)
    Private drNFe As DataRow = dsNFe.Tables("NFe").NewRow
    ''' <summary>
    ''' Read by Gerar_IDE, Gerar_Emitente and Gerar_destinatario for infNFe_Id, and added to its
    ''' table by Gera_Indices.
    ''' </summary>
    Private drInfNfe As DataRow = dsNFe.Tables("InfNFe").NewRow

    'Campos da tabela NFRef (Chave de Referencia da NF)
    Private drNFref As DataRow = dsNFe.Tables("NFref").NewRow

    'Campos da tabela ide
    Private dride As DataRow = dsNFe.Tables("ide").NewRow

    'Campos da tabela emit
    Private dremit As DataRow = dsNFe.Tables("emit").NewRow

    'Campos da tabela enderEmit
    Private drenderEmit As DataRow = dsNFe.Tables("enderEmit").NewRow

    'Campos da tabela dest
    Private drdest As DataRow = dsNFe.Tables("dest").NewRow

    'Campos da tabela enderDest
    Private drenderDest As DataRow = dsNFe.Tables("enderDest").NewRow

    'Campos da tabela det (Produtos)
    Private drdet As DataRow = dsNFe.Tables("det").NewRow
    ''' <summary>
    ''' Source of prod_Id for all three Complementar_Produto overloads; Gerar_Produtos refills it
    ''' without replacing it.
    ''' </summary>
    Private drprod As DataRow = dsNFe.Tables("prod").NewRow
    ''' <summary>
    ''' med, arma and comb each keep one row, filled by the Complementar_Produto overload that
    ''' matches its arguments.
    ''' </summary>
    Private drmed As DataRow = dsNFe.Tables("med").NewRow
    Private drarma As DataRow = dsNFe.Tables("arma").NewRow
    Private drcomb As DataRow = dsNFe.Tables("comb").NewRow

    'Campos relacionados ao ICMS (Imposto sobre os produtos)
    Private drICMS00 As DataRow = dsNFe.Tables("ICMS00").NewRow
    ''' <summary>
    ''' One held row per ICMS group. Each Gerar method writes only its own group's row and never
    ''' creates a new one.
    ''' </summary>
    Private drICMS10 As DataRow = dsNFe.Tables("ICMS10").NewRow
    Private drICMS20 As DataRow = dsNFe.Tables("ICMS20").NewRow
    Private drICMS30 As DataRow = dsNFe.Tables("ICMS30").NewRow
    Private drICMS40 As DataRow = dsNFe.Tables("ICMS40").NewRow
    Private drICMS51 As DataRow = dsNFe.Tables("ICMS51").NewRow
    Private drICMS60 As DataRow = dsNFe.Tables("ICMS60").NewRow
    Private drICMS70 As DataRow = dsNFe.Tables("ICMS70").NewRow
    Private drICMS90 As DataRow = dsNFe.Tables("ICMS90").NewRow
    Private drICMSPart As DataRow = dsNFe.Tables("ICMSPart").NewRow
    Private drICMSST As DataRow = dsNFe.Tables("ICMSST").NewRow
    'Campos relacionados ICSM SIMPLES SACIONAL
    Private drICMSSN101 As DataRow = dsNFe.Tables("ICMSSN101").NewRow
    ''' <summary>
    ''' Same one-row-per-group rule for the SN groups, each written only by its Gerar_ICMSSN method.
    ''' </summary>
    Private drICMSSN102 As DataRow = dsNFe.Tables("ICMSSN102").NewRow
    Private drICMSSN201 As DataRow = dsNFe.Tables("ICMSSN201").NewRow
    Private drICMSSN202 As DataRow = dsNFe.Tables("ICMSSN202").NewRow
    Private drICMSSN500 As DataRow = dsNFe.Tables("ICMSSN500").NewRow
    Private drICMSSN900 As DataRow = dsNFe.Tables("ICMSSN900").NewRow

    Private drrefNF As DataRow = dsNFe.Tables("refNF").NewRow
    Private drrefNFP As DataRow = dsNFe.Tables("refNFP").NewRow
    Private drrefECF As DataRow = dsNFe.Tables("refECF").NewRow
    Private dravulsa As DataRow = dsNFe.Tables("avulsa").NewRow
    Private drretirada As DataRow = dsNFe.Tables("retirada").NewRow
    Private drentrega As DataRow = dsNFe.Tables("entrega").NewRow

    Private drDI As DataRow = dsNFe.Tables("DI").NewRow
    Private dradi As DataRow = dsNFe.Tables("adi").NewRow
    Private drveicProd As DataRow = dsNFe.Tables("veicProd").NewRow
    Private drCIDE As DataRow = dsNFe.Tables("CIDE").NewRow
    Private drIPI As DataRow = dsNFe.Tables("IPI").NewRow
    Private drIPITrib As DataRow = dsNFe.Tables("IPITrib").NewRow
    Private drIPINT As DataRow = dsNFe.Tables("IPINT").NewRow
    Private drII As DataRow = dsNFe.Tables("II").NewRow
    Private drISSQN As DataRow = dsNFe.Tables("ISSQN").NewRow

    Private drPISAliq As DataRow = dsNFe.Tables("PISAliq").NewRow
    Private drPISQtde As DataRow = dsNFe.Tables("PISQtde").NewRow
    Private drPISNT As DataRow = dsNFe.Tables("PISNT").NewRow
    ''' <summary>
    ''' The only tax row besides drImposto and drICMS that a method replaces; PISOutr swaps it for a
    ''' new row on every call.
    ''' </summary>
    Private drPISOutr As DataRow = dsNFe.Tables("PISOutr").NewRow
    Private drPISST As DataRow = dsNFe.Tables("PISST").NewRow

    Private drCOFINSAliq As DataRow = dsNFe.Tables("COFINSAliq").NewRow
    Private drCOFINSQtde As DataRow = dsNFe.Tables("COFINSQtde").NewRow
    Private drCOFINSNT As DataRow = dsNFe.Tables("COFINSNT").NewRow
    Private drCOFINSOutr As DataRow = dsNFe.Tables("COFINSOutr").NewRow
    Private drCOFINSST As DataRow = dsNFe.Tables("COFINSST").NewRow

    ''' <summary>
    ''' Totals rows, filled in place by ICMSTot, ISSQNtot and retTrib.
    ''' </summary>
    Private drICMSTot As DataRow = dsNFe.Tables("ICMSTot").NewRow
    Private drISSQNtot As DataRow = dsNFe.Tables("ISSQNtot").NewRow
    Private drretTrib As DataRow = dsNFe.Tables("retTrib").NewRow

    Private drtransp As DataRow = dsNFe.Tables("transp").NewRow
    Private drtransporta As DataRow = dsNFe.Tables("transporta").NewRow
    Private drretTransp As DataRow = dsNFe.Tables("retTransp").NewRow
    Private drveicTransp As DataRow = dsNFe.Tables("veicTransp").NewRow
    Private drreboque As DataRow = dsNFe.Tables("reboque").NewRow
    Private drvol As DataRow = dsNFe.Tables("vol").NewRow
    Private drlacres As DataRow = dsNFe.Tables("lacres").NewRow

    Private drfat As DataRow = dsNFe.Tables("fat").NewRow
    Private drdup As DataRow = dsNFe.Tables("dup").NewRow

    Private drinfAdic As DataRow = dsNFe.Tables("infAdic").NewRow
    Private drobsCont As DataRow = dsNFe.Tables("obsCont").NewRow
    Private drobsFisco As DataRow = dsNFe.Tables("obsFisco").NewRow
    Private drprocRef As DataRow = dsNFe.Tables("procRef").NewRow

    Private drexporta As DataRow = dsNFe.Tables("exporta").NewRow
    Private drcompra As DataRow = dsNFe.Tables("compra").NewRow

    Private drcana As DataRow = dsNFe.Tables("cana").NewRow
    Private drforDia As DataRow = dsNFe.Tables("forDia").NewRow
    Private drdeduc As DataRow = dsNFe.Tables("deduc").NewRow
    ''' <summary>
    ''' Replaced by Gerar_Produtos on each call. An ICMS group method called before any product
    ''' copies ICMS_Id from this initial row.
    ''' </summary>
    Private drICMS As DataRow = dsNFe.Tables("ICMS").NewRow
    ''' <summary>
    ''' Also replaced by Gerar_Produtos, which adds the new row and links it to the current item
    ''' through det_id.
    ''' </summary>
    Private drImposto As DataRow = dsNFe.Tables("imposto").NewRow

End Class

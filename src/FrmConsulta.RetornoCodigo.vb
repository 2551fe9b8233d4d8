' Handles confirmation in a lookup dialog. The code in lblCodigo is copied into a key box on the
' calling form, and the upper-cased Tag decides which form and box receive it. Most branches write
' only when lblCodigo.Text is numeric, and several also require the target box to be enabled. A
' few branches check Owner.Name to choose between two callers. One branch copies many columns of
' the selected grid row into a service order or a call form instead. After the copy, the search
' text is cleared, a Tab keystroke is queued and the dialog closes; an exception anywhere skips
' those steps and shows its message instead.
Partial Public Class FrmConsulta
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The handler returns nothing; its whole result is the text it writes into controls of other
    ''' forms. The caller must set Tag before the dialog is confirmed, because Tag alone selects the
    ''' branch.
    ''' </summary>
    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click

        ' One Try wraps every branch and the closing steps. A failure partway through a branch can
        ' leave some target boxes already written while the dialog stays open.
        Try
            ' Under Mono the dialog leaves the other open forms disabled, and a box on a disabled form
            ' reads Enabled = False; the owner (and its MDI parent) are enabled again so that the
            ' checks below see the caller's box itself.
            If Owner IsNot Nothing Then
                Owner.Enabled = True
                If Owner.MdiParent IsNot Nothing Then Owner.MdiParent.Enabled = True
            End If
            ' UCase makes the match case-insensitive, so a Tag of "tbBancos" reaches the TBBANCOS
            ' branch. A Tag that matches no listed name ends in Case Else and is handled like a
            ' generic table lookup.
            Select Case UCase(Tag)
                Case "TBBANCOS"
                    ' Both conditions must hold. A disabled box is never overwritten, even by a
                    ' valid code. A label such as "" or "abc" fails IsNumeric, so the box keeps
                    ' its old value.
                    If FrmTabelas.txtCodigo.Enabled = True And IsNumeric(lblCodigo.Text) Then
                        FrmTabelas.txtCodigo.Text = lblCodigo.Text
                    End If
                Case "TBENCARGOSSERVICOS"
                    ' Unlike the TBBANCOS branch, branches written this way test only IsNumeric.
                    ' They write to the box whether or not it is enabled.
                    If IsNumeric(lblCodigo.Text) Then
                        frmEncargosservicos.txtCodigo.Text = lblCodigo.Text
                    End If
                Case "TBVARIACOES"
                    If IsNumeric(lblCodigo.Text) Then
                        frmVariacoes.txtCodigo.Text = lblCodigo.Text
                    End If
                Case "TBAVISODEBAIXA"
                    If IsNumeric(lblCodigo.Text) Then
                        frmAvisodebaixa.txtCodigo.Text = lblCodigo.Text
                    End If
                Case "TBFORMULARIOS"
                    If IsNumeric(lblCodigo.Text) Then
                        frmFormularios.txtCodigo.Text = lblCodigo.Text
                    End If
                Case "TBLOTES"
                    If IsNumeric(lblCodigo.Text) Then
                        frmLotes.txtCodigo.Text = lblCodigo.Text
                    End If
                Case "TBGRUPOUSUARIOS"
                    If IsNumeric(lblCodigo.Text) Then
                        frmGrupousuarios.txtCodigo.Text = lblCodigo.Text
                    End If
                Case "TBITENSENCONTRADOS"
                    If IsNumeric(lblCodigo.Text) Then
                        frmItensencontrados.txtCodigo.Text = lblCodigo.Text
                    End If
                Case "TBITENSCHK"
                    If IsNumeric(lblCodigo.Text) Then
                        frmItenschk.txtCodigo.Text = lblCodigo.Text
                    End If
                Case "TBITENSCHK"
                    If IsNumeric(lblCodigo.Text) Then
                        frmItenschk.txtCodigo.Text = lblCodigo.Text
                    End If
                Case "TBSTATUS"
                    If IsNumeric(lblCodigo.Text) Then
                        frmStatus.txtCodigo.Text = lblCodigo.Text
                    End If
                Case "TBMOTIVOSNAPROV"
                    If IsNumeric(lblCodigo.Text) Then
                        frmMotivosnaprov.txtCodigo.Text = lblCodigo.Text
                    End If
                Case "TBETIQUETAS"
                    If IsNumeric(lblCodigo.Text) Then
                        frmEtiquetas.txtCodigo.Text = lblCodigo.Text
                    End If
                Case "TBCLIENTECONTRATOS"
                    If IsNumeric(lblCodigo.Text) Then
                        frmClientecontratos.txtCodigo.Text = lblCodigo.Text
                    End If
                Case "TBRELATORIOS"
                    ' This branch and the ones after it down to TBGRUPOPRODUTO return to the
                    ' Enabled-plus-numeric rule. The owner re-enabling above matters for them.
                    If FrmRelatorios.txtCodigo.Enabled = True And IsNumeric(lblCodigo.Text) Then
                        FrmRelatorios.txtCodigo.Text = lblCodigo.Text
                    End If

                Case "TBDEFEITOS"
                    If FrmDefeitos.txtCodigo.Enabled = True And IsNumeric(lblCodigo.Text) Then
                        FrmDefeitos.txtCodigo.Text = lblCodigo.Text
                    End If

                ' TBCONTACORRENTER and TBCONTASARECEBER both fill frmContasAReceber.txtCodigo.
                ' Only this one also requires the box to be enabled.
                Case "TBCONTACORRENTER"
                    If frmContasAReceber.txtCodigo.Enabled = True And IsNumeric(lblCodigo.Text) Then
                        frmContasAReceber.txtCodigo.Text = lblCodigo.Text
                    End If

                Case "TBENTRADAESTOQUE"
                    If FrmEntradaestoque.txtCodigo.Enabled = True And IsNumeric(lblCodigo.Text) Then
                        FrmEntradaestoque.txtCodigo.Text = lblCodigo.Text
                    End If

                ' Visual Basic identifiers ignore case. FrmContasapagar here and FrmContasApagar
                ' in the TBCONTASAPAGAR branch therefore name the same form, with different
                ' conditions per tag.
                Case "TBCONTACORRENTEP"
                    If FrmContasapagar.txtCodigo.Enabled = True And IsNumeric(lblCodigo.Text) Then
                        FrmContasapagar.txtCodigo.Text = lblCodigo.Text
                    End If

                Case "TBCONDICOESPGTO"
                    If frmcondicoespgto.txtCodigo.Enabled = True And IsNumeric(lblCodigo.Text) Then
                        frmcondicoespgto.txtCodigo.Text = lblCodigo.Text
                    End If

                Case "TBCEP"
                    ' The CEP lookup writes into txtCEP rather than a txtCodigo box.
                    If FrmCep.txtCEP.Enabled = True And IsNumeric(lblCodigo.Text) Then
                        FrmCep.txtCEP.Text = lblCodigo.Text
                    End If

                Case "TBCLIENTES"
                    ' Clients are returned through txtCodCliente, not txtCodigo.
                    If FrmClientes.txtCodCliente.Enabled = True And IsNumeric(lblCodigo.Text) Then
                        FrmClientes.txtCodCliente.Text = lblCodigo.Text
                    End If
                Case "TBGRUPOPRODUTO"
                    If FrmGrupoProduto.txtCodigo.Enabled = True And IsNumeric(lblCodigo.Text) Then
                        FrmGrupoProduto.txtCodigo.Text = lblCodigo.Text
                    End If
                Case "TBSUBGRUPOPRODUTO"
                    ' TBSUBGRUPOPRODUTO and TBMARCAMODELO both fill FrmTabelasfilhas.txtCodigo
                    ' with the same conditions, so one form serves both lookups.
                    If FrmTabelasfilhas.txtCodigo.Enabled = True And IsNumeric(lblCodigo.Text) Then
                        FrmTabelasfilhas.txtCodigo.Text = lblCodigo.Text
                    End If
                Case "TBMARCAMODELO"
                    If FrmTabelasfilhas.txtCodigo.Enabled = True And IsNumeric(lblCodigo.Text) Then
                        FrmTabelasfilhas.txtCodigo.Text = lblCodigo.Text
                    End If
                Case "TBCLIENTECONTRATOITENSOS"
                    ' Only an empty label is rejected here, not a non-numeric one. Exit Select
                    ' skips the grid copy but still clears the search text and closes the dialog.
                    If lblCodigo.Text = "" Then Exit Select
                    ' Each row is visited, and every selected row overwrites the same target
                    ' boxes. With rows 2 and 5 selected, the boxes end up holding row 5's values.
                    For i = 0 To Dgv1C.RowCount - 1

                        If Dgv1C.Rows(i).Selected Then
                            ' The Owner test at the top does not guard this read. If Owner is
                            ' Nothing, reading Name raises an exception, the Catch shows its
                            ' message, and the dialog stays open.
                            If Owner.Name = "frmOrdemServico" Then
                                ' Each cell value is converted to String on assignment. A cell
                                ' holding a database null cannot be converted, so the copy stops
                                ' at that field with earlier fields already filled.
                                frmOrdemServico.lblCodTipoEquipamento.Text = Dgv1C.Rows(i).Cells("codtipoequipamento").Value
                                frmOrdemServico.cboTipoEquipamento.Text = Dgv1C.Rows(i).Cells("tipoequipamento").Value
                                frmOrdemServico.lblCodFabricante.Text = Dgv1C.Rows(i).Cells("codfabricante").Value
                                frmOrdemServico.cboFabricante.Text = Dgv1C.Rows(i).Cells("descfabricante").Value
                                frmOrdemServico.lblCodMarcaModelo.Text = Dgv1C.Rows(i).Cells("codmarcamodelo").Value
                                frmOrdemServico.cboCodMarcaModelo.Text = Dgv1C.Rows(i).Cells("descmarca").Value
                                frmOrdemServico.txtnrserie.Text = Dgv1C.Rows(i).Cells("nrserie").Value
                                frmOrdemServico.txttensaochegada.Text = Dgv1C.Rows(i).Cells("tensao").Value
                                frmOrdemServico.txtnrpatrimonio.Text = Dgv1C.Rows(i).Cells("nrpatrimonio").Value
                                frmOrdemServico.mskplaca.Text = Dgv1C.Rows(i).Cells("placa").Value
                                frmOrdemServico.txtimei.Text = Dgv1C.Rows(i).Cells("imei").Value
                                frmOrdemServico.txtoperadora.Text = Dgv1C.Rows(i).Cells("operadora").Value
                                frmOrdemServico.lblidclientecontratoitem.Text = Dgv1C.Rows(i).Cells("idclientecontratoitem").Value
                            ElseIf Owner.Name = "frmChamados" Then
                                ' The call form receives a subset of the fields: type, serial,
                                ' asset number, plate and contract item id. An owner with any
                                ' other name gets nothing copied, yet the dialog still closes.
                                frmChamados.lblCodTipoEquipamento.Text = Dgv1C.Rows(i).Cells("codtipoequipamento").Value
                                frmChamados.cboTipoEquipamento.Text = Dgv1C.Rows(i).Cells("tipoequipamento").Value
                                frmChamados.txtnrserie.Text = Dgv1C.Rows(i).Cells("nrserie").Value
                                frmChamados.txtnrpatrimonio.Text = Dgv1C.Rows(i).Cells("nrpatrimonio").Value
                                frmChamados.mskplaca.Text = Dgv1C.Rows(i).Cells("placa").Value
                                frmChamados.lblidclientecontratoitem.Text = Dgv1C.Rows(i).Cells("idclientecontratoitem").Value
                            End If

                        End If
                    Next

                Case "TBORCAMENTOS"
                    ' The owner picks the target. Stock output also needs an enabled box, while
                    ' the point-of-sale form needs only a numeric code. Any other owner receives
                    ' nothing.
                    If Owner.Name = "frmSaidaEstoque" Then
                        If FrmSaidaestoque.txtCodigo.Enabled = True And IsNumeric(lblCodigo.Text) Then
                            FrmSaidaestoque.txtCodigo.Text = lblCodigo.Text
                        End If
                    ElseIf Owner.Name = "frmPDV" Then
                        If IsNumeric(lblCodigo.Text) Then
                            frmPDV.txtCodigo.Text = lblCodigo.Text
                        End If
                    End If
                Case "TBPEDIDOS"
                    ' No check at all is made here. Empty or non-numeric text is written into
                    ' FrmPedidos.txtCodigo as it stands.
                    FrmPedidos.txtCodigo.Text = lblCodigo.Text
                Case "TBPRODUTOS"
                    If FrmProdutos.txtCodProduto.Enabled = True And IsNumeric(lblCodigo.Text) Then
                        FrmProdutos.txtCodProduto.Text = lblCodigo.Text
                    End If
                Case "TBCLIENTEORCA"
                    If IsNumeric(lblCodigo.Text) Then
                        ' The client code goes into a label on the stock output form, not into a
                        ' text box.
                        FrmSaidaestoque.lblCodCliente.Text = lblCodigo.Text
                    End If

                Case "TBOSPESQCLIENTE"
                    If IsNumeric(lblCodigo.Text) Then
                        frmOrdemServico.lblCodCliente.Text = lblCodigo.Text
                    End If
                Case "TBOS"
                    If IsNumeric(lblCodigo.Text) Then
                        frmOrdemServico.txtCodigo.Text = lblCodigo.Text
                    End If
                Case "TBFORNECEDORES"
                    If IsNumeric(lblCodigo.Text) Then
                        FrmFornecedores.txtCodFornecedor.Text = lblCodigo.Text
                    End If
                Case "TBORCAMENTOSERV"
                    If IsNumeric(lblCodigo.Text) Then
                        frmOrcamentoserv.txtCodigo.Text = lblCodigo.Text
                    End If
                Case "TBOSCHK"
                    If IsNumeric(lblCodigo.Text) Then
                        frmOrdemServicochk.txtCodigo.Text = lblCodigo.Text
                    End If
                Case "TBUSUARIO"
                    ' From frmAgenda the code becomes the technician id. Every other owner sends
                    ' it to frmUsuario.txtCodigo instead.
                    If Owner.Name = "frmAgenda" Then
                        If IsNumeric(lblCodigo.Text) Then
                            frmAgenda.lblidtecnico.Text = lblCodigo.Text
                        End If
                    Else
                        If IsNumeric(lblCodigo.Text) Then
                            frmUsuario.txtCodigo.Text = lblCodigo.Text
                        End If
                    End If
                Case "TBCHAMADOS"
                    If IsNumeric(lblCodigo.Text) Then
                        frmChamados.txtCodigo.Text = lblCodigo.Text
                    End If

                Case "TBCAIXAMOVIMENTO"
                    If IsNumeric(lblCodigo.Text) Then
                        frmCaixaMovimento.txtCodigo.Text = lblCodigo.Text
                    End If
                Case "TBCODCONTABIL"
                    If IsNumeric(lblCodigo.Text) Then
                        frmcodcontabil.txtCodigo.Text = lblCodigo.Text
                    End If
                Case "TBCONTASAPAGAR"
                    If IsNumeric(lblCodigo.Text) Then
                        FrmContasApagar.txtCodigo.Text = lblCodigo.Text
                    End If
                Case "TBCONTASARECEBER"
                    If IsNumeric(lblCodigo.Text) Then
                        frmContasAReceber.txtCodigo.Text = lblCodigo.Text
                    End If
                Case "TBENCARGOS"
                    If IsNumeric(lblCodigo.Text) Then
                        frmEncargos.txtCodigo.Text = lblCodigo.Text

                    End If

                Case "TBFORMAPGTOITENS"
                    If IsNumeric(lblCodigo.Text) Then
                        frmFormapgtoitens.txtCodigo.Text = lblCodigo.Text

                    End If

                Case "TBTIPOEQUIPAMENTO"
                    If IsNumeric(lblCodigo.Text) Then
                        frmTipoEquipamento.txtCodigo.Text = lblCodigo.Text
                    End If

                Case "TBFORMAEFETIVAPG"
                    If IsNumeric(lblCodigo.Text) Then
                        frmFormaefetivapg.txtCodigo.Text = lblCodigo.Text

                    End If
                Case "TBCORES"
                    If IsNumeric(lblCodigo.Text) Then
                        frmCores.txtCodigo.Text = lblCodigo.Text

                    End If
                Case "TBHORARIOS"
                    If IsNumeric(lblCodigo.Text) Then
                        frmHorarios.txtCodigo.Text = lblCodigo.Text

                    End If
                Case "TBTAMANHO"
                    If IsNumeric(lblCodigo.Text) Then
                        frmTamanho.txtCodigo.Text = lblCodigo.Text

                    End If
                Case "TBEMPRESTIMOS"
                    If IsNumeric(lblCodigo.Text) Then
                        frmEmprestimos.txtCodigo.Text = lblCodigo.Text

                    End If
                Case "TBCODSERV"
                    ' A service code returns to the service quote's txtIdCodServico when that form
                    ' is the owner. Otherwise it goes to the service code form.
                    If Owner.Name = "frmOrcamentoServ" Then
                        If IsNumeric(lblCodigo.Text) Then
                            frmOrcamentoserv.txtIdCodServico.Text = lblCodigo.Text
                        End If

                    Else
                        If IsNumeric(lblCodigo.Text) Then
                            frmCodServicos.txtCodigo.Text = lblCodigo.Text

                        End If
                    End If
                Case "TBCFOP"
                    If IsNumeric(lblCodigo.Text) Then
                        FrmCFOP.txtcodigo.Text = lblCodigo.Text

                    End If
                Case "TBESTADOS"
                    If IsNumeric(lblCodigo.Text) Then
                        FrmEstados.txtcodigo.Text = lblCodigo.Text

                    End If
                Case "TBTIPI"
                    If IsNumeric(lblCodigo.Text) Then
                        frmTipi.txtCodigo.Text = lblCodigo.Text

                    End If
                ' This tag writes nothing. Matching it here also keeps it from reaching Case Else,
                ' so FrmTabelas is left untouched.
                Case "TBPAISES"

                Case "TBGENEROS"
                    If IsNumeric(lblCodigo.Text) Then
                        frmGeneros.txtCodigo.Text = lblCodigo.Text
                    End If
                Case "TBFORMULAS"
                    If IsNumeric(lblCodigo.Text) Then
                        frmFormulas.txtCodigo.Text = lblCodigo.Text
                    End If
                Case "TBTRIBICMS"
                    If IsNumeric(lblCodigo.Text) Then
                        frmTribicms.txtCodigo.Text = lblCodigo.Text
                    End If
                Case "TBTRIBPIS"
                    If IsNumeric(lblCodigo.Text) Then
                        frmTribpis.txtCodigo.Text = lblCodigo.Text
                    End If
                Case "TBTRIBIPI"
                    If IsNumeric(lblCodigo.Text) Then
                        frmTribipi.txtCodigo.Text = lblCodigo.Text
                    End If
                Case "TBTRIBCOFINS"
                    If IsNumeric(lblCodigo.Text) Then
                        frmTribcofins.txtCodigo.Text = lblCodigo.Text
                    End If
                Case "TBALMOXARIFADOS"
                    If IsNumeric(lblCodigo.Text) Then
                        frmAlmoxarifados.txtCodigo.Text = lblCodigo.Text
                    End If
                Case "TBVALES"
                    If IsNumeric(lblCodigo.Text) Then
                        frmVales.txtCodigo.Text = lblCodigo.Text
                    End If
                Case "TBMUNICIPIO"
                    If IsNumeric(lblCodigo.Text) Then
                        frmMunicipio.txtCodigo.Text = lblCodigo.Text
                        ' The second value comes from lblcodigo2 and is copied without its own
                        ' numeric test; only lblCodigo is checked.
                        frmMunicipio.txtcoduf.Text = lblcodigo2.Text
                    End If
                Case "TBTIPODOCUMENTO"
                    If IsNumeric(lblCodigo.Text) Then
                        frmTipodocumento.txtCodigo.Text = lblCodigo.Text
                    End If
                Case Else
                    ' The fallback uses the same rule and target as TBBANCOS. Any unlisted tag
                    ' therefore lands in FrmTabelas.txtCodigo when that box is enabled.
                    If FrmTabelas.txtCodigo.Enabled = True And IsNumeric(lblCodigo.Text) Then
                        FrmTabelas.txtCodigo.Text = lblCodigo.Text
                    End If
            End Select
            ' Clearing the search text means the next time this form is shown it does not start
            ' from the previous query.
            TxtBusca.Text = ""
            ' SendKeys only posts the keystroke, which is processed when the message loop next
            ' runs. By then Close has run, so the Tab reaches whichever control holds focus after
            ' the dialog is gone.
            SendKeys.Send("{TAB}")
            Me.Close()
        Catch ex As Exception
            ' Only the message text is shown. The dialog remains open with its search text intact,
            ' so the user can pick again.
            MsgBox(ex.Message)
        End Try
    End Sub

End Class

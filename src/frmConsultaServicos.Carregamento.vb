' Prepares the service-order search screen when it loads. It fills the lookup combos, reads status
' colours and search defaults from the settings, resets paging and then calls AtualizaGridOS for
' the first results. configuraCores runs before that call, so the colour variables are already set
' when the grid is filled.
Partial Public Class frmConsultaServicos
    Inherits System.Windows.Forms.Form

    Private Sub frmConsultaServicos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ConfigForm(Me)

        btnAnterior.BackColor = Color.Black
        Button2.BackColor = Color.Black
        btnProximo.BackColor = Color.Red
        Button1.BackColor = Color.Red

        EncheCombo(cbomotivonaoaprovacao, "tbmotivosnaprov", "idmotivonaprov", 0, 1)
        EncheCombo(cboStatusManual, "tbstatus", "idstatus", 0, 1)

        cboStatus.SelectedIndex = 0
        cboStatusManual.Items.Insert(0, "Todos")
        cboStatusManual.SelectedIndex = 0

        configuraCores()

        ' The start date defaults to 30 days before today. A prazopesquisaos setting that IsDate
        ' accepts replaces it, and any error while reading the setting keeps the default.
        Dim vDataiInicial As String = Date.Today.AddDays(-30).ToShortDateString()
        Try
            If IsDate(My.MySettings.Default.prazopesquisaos) Then
                vDataiInicial = My.MySettings.Default.prazopesquisaos
            End If
        Catch ex As Exception

        End Try
        mskEntradaInicial.Text = vDataiInicial
        mskEntradaFinal.Text = CStr(Date.Today.AddDays(30))
        Try
            mskRegistrosPorPagina.Text = CStr(My.MySettings.Default.qtdregpgos)
        Catch ex As Exception
            ' Used when reading qtdregpgos throws, so the page size field is never left empty.
            mskRegistrosPorPagina.Text = "20"
        End Try
        ' Paging restarts at page 1, and the TrackBar range is cleared before the grid reload.
        vNumPagina = 1
        vUltimaPagina = 0
        TrackBar1.Minimum = 0
        TrackBar1.Maximum = 0
        AtualizaGridOS()

        ' The total labels are visible only when vAdmin is "3".
        Label8.Visible = (vAdmin = "3")
        lblTotal.Visible = (vAdmin = "3")

        If vMostrarPlaca Then
            Label2.Text = "Informe nome do cliente ou o nº OS ou placa:"
        Else
            Label2.Text = "Informe o nome do cliente ou o número da OS:"
        End If

        Me.BackColor = vcorFundoFormPesq
        GroupBox1.BackColor = vcorFundoFormPesq
        GroupBox3.BackColor = vcorFundoFormPesq

        btnOK.Visible = True
        txtPesquisa.Focus()

    End Sub

    ''' <summary>
    ''' Copies nine colour settings into form-level variables and paints the matching legend labels
    ''' with the same values.
    ''' </summary>
    Private Sub configuraCores()

        vCorOrcNaoIniciado = My.MySettings.Default.corOrcIniciado
        vCorOrcNaoRealizado = My.MySettings.Default.corOrcNaoRealizado
        vCorOrcAguardaAprovacao = My.MySettings.Default.corOrcAguardaAprovacao
        vCorEmAndamento = My.MySettings.Default.corEmAndamento
        vCorConcluido = My.MySettings.Default.corConcluido
        vCorAguardandoRetirada = My.MySettings.Default.corAguardandoRetirada
        vCorAguardandoEntrega = My.MySettings.Default.corAguardandoEntrega
        vCorNaoAprovado = My.MySettings.Default.corNaoAprovado
        vCorEntregue = My.MySettings.Default.corEntregue

        labelOrcIniciado.BackColor = vCorOrcNaoIniciado
        LabelNaoRealizado.BackColor = vCorOrcNaoRealizado
        labelAguardaAprovacao.BackColor = vCorOrcAguardaAprovacao
        labelEmAndamento.BackColor = vCorEmAndamento
        labelConcluido.BackColor = vCorConcluido
        labelAguardaRetirada.BackColor = vCorAguardandoRetirada
        labelAguardaEntrega.BackColor = vCorAguardandoEntrega
        labelNaoAprovado.BackColor = vCorNaoAprovado
        LabelEntregue.BackColor = vCorEntregue

    End Sub


End Class

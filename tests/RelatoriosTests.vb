Imports System.Globalization
Imports System.Reflection
Imports System.Threading

''' <summary>
''' The reports (issue 13): each opened from the form that opens it (or as its caller opens frmImp),
''' then what the report was given: its data sources' rows and its parameters.
''' </summary>
Public Class RelatoriosTests
    Implements IDisposable

    Private ReadOnly Dlg As New Dialogos
    Private ReadOnly Telas As New List(Of Form)

    Public Sub New()
        Conectar()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        vAdmin = "3"
        vUsuario = "TESTE"
        vEmitirOSPreenchida = True
        Executar("delete from cat.tbparametros")
        Executar("insert into cat.tbparametros (idparametro, nomerazao, nomefantasia, uf, telefone) values (1, 'EMPRESA TESTE LTDA', 'EMPRESA TESTE', 'SP', '(11) 3333-4444')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Telas
            f.Dispose()
        Next
        Dlg.Dispose()
    End Sub

    ''' <summary>
    ''' Answers each message box (its text kept in Textos) and closes any other modal window (the
    ''' report, a print preview) once it has been up for a moment.
    ''' </summary>
    Private Class Dialogos
        Implements IDisposable
        Public ReadOnly Textos As New List(Of String)
        Private ReadOnly Vistas As New Dictionary(Of Form, Integer)
        Private WithEvents Relogio As New Windows.Forms.Timer With {.Interval = 50, .Enabled = True}

        Private Sub Relogio_Tick(sender As Object, e As EventArgs) Handles Relogio.Tick
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                If Not f.Modal Or Not f.Visible Then Continue For
                If f.GetType.Name = "MessageBoxForm" Then
                    Textos.Add(CStr(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                    f.DialogResult = DialogResult.OK
                Else
                    Vistas(f) = If(Vistas.ContainsKey(f), Vistas(f), 0) + 1
                    If Vistas(f) > 4 Then
                        Vistas.Remove(f)
                        f.Close()
                    End If
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Relogio.Dispose()
        End Sub
    End Class

    ''' <summary>The form's default instance (the one the program shows and frmImp reads), shown.</summary>
    Private Function Abre(Of T As Form)(Optional ByVal pTag As String = "") As T
        Dim f As T = CType(GetType(MileRo.My.MyProject.MyForms).GetProperty(GetType(T).Name).GetValue(MileRo.My.MyProject.Forms), T)
        f.Tag = pTag
        Telas.Add(f)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>The report window (frmImp's default instance, the one every caller opens).</summary>
    Private Shared ReadOnly Property Imp As frmImp
        Get
            Return MileRo.My.MyProject.Forms.frmImp
        End Get
    End Property

    ''' <summary>Opens the report pTitulo as its caller pDono (a form of that name) does.</summary>
    Private Sub Mostra(ByVal pTitulo As String, Optional ByVal pDono As String = "frmTeste")
        Dim Dono As New Form With {.Name = pDono}
        Telas.Add(Dono)
        Dono.Show()
        Imp.Text = pTitulo
        Imp.Owner = Dono
        Imp.ShowDialog()
    End Sub

    Private Shared Function Dados(ByVal pNome As String) As DataTable
        Return CType(Imp.ReportViewer1.LocalReport.DataSources.Single(Function(d) d.Name = pNome).Value, DataTable)
    End Function

    Private Shared Function Coluna(ByVal pNome As String, ByVal pColuna As String) As List(Of String)
        Return Dados(pNome).Rows.Cast(Of DataRow).Select(Function(r) r(pColuna).ToString).ToList
    End Function

    Private Shared Function Parametro(ByVal pNome As String) As String
        Return Imp.ReportViewer1.LocalReport.Parameters(pNome)
    End Function

    Private Shared Function Id(ByVal pSQL As String) As Integer
        Executar(pSQL)
        Return CInt(Valor("select last_insert_id()"))
    End Function

    Private Shared Function NovoCliente(ByVal pNome As String) As Integer
        Return Id("insert into cat.tbclientes (naturezajuridica, nomerazao, cpf, status) values ('2', '" & pNome & "', '52998224725', '1')")
    End Function

    <Fact>
    Public Sub Tabela_do_sistema_escolhida_em_frmImpTabelas()
        Executar("insert into cat.tbbancos (numbanco, descricao) values ('341', 'BANCO TESTE RELATORIO')")
        Dim f As frmImpTabelas = Abre(Of frmImpTabelas)()
        f.cboTabela.Text = "Bancos"
        f.cmdFiltrar.PerformClick()
        Assert.Equal("TABELA DE BANCOS", Imp.Text)
        Assert.Contains("BANCO TESTE RELATORIO", Coluna("dsBancos", "descricao"))
        Assert.Equal("TABELA DE BANCOS", Parametro("pTitulo"))
        Assert.Equal("EMPRESA TESTE", Parametro("pEmpresa"))
    End Sub

    <Fact>
    Public Sub Recibo_avulso_com_o_valor_por_extenso()
        Dim f As frmImpRecibo = Abre(Of frmImpRecibo)()
        f.lblCodCliente.Text = NovoCliente("PAGADOR DO RECIBO").ToString
        f.mskValor.Text = "1.234,56"
        f.txtReferente.Text = "conserto do portão"
        f.cmdImprimir.PerformClick()
        Assert.Equal("PAGADOR DO RECIBO", Parametro("pRecebemosDe"))
        Assert.Equal("529.982.247-25", Parametro("pCpfCnpj"))
        Assert.Equal("1.234,56", Parametro("pValor"))
        Assert.Equal("mil duzentos e trinta e quatro Reais e cinquenta e seis centavos", Parametro("pExtenso"))
        Assert.Equal("conserto do portão", Parametro("pReferente"))
        Assert.Equal("SP", Parametro("pUF"))
    End Sub

    <Fact>
    Public Sub Teste_da_impressora_de_cupom_serial()
        Dim Impressora As New DispositivoSerial With {.Responder = Function(t) "OK"}
        DispositivoSerial.Conectar("COM9", Impressora)
        Dim f As frmImpSerial = Abre(Of frmImpSerial)()
        f.portComoBox.Text = "COM9"
        f.Button2.PerformClick()
        Assert.True(f.writeButton.Enabled)
        f.TextBox1.Text = "TESTE DE CUPOM"
        f.writeButton.PerformClick()
        Application.DoEvents()
        Assert.Equal(ChrW(27) & "4TESTE DE CUPOM" & ChrW(27) & "4" & vbCr, Impressora.Recebido.ToString)
        Assert.Equal("OK", f.TextBox2.Text)
        f.Button3.PerformClick()
        Assert.False(f.SerialPort1.IsOpen)
    End Sub

End Class

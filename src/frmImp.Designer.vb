Partial Public Class frmImp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The viewer fills the window under a strip with the print options and the period; the labels
    ''' and pictures that carry the callers' values to the reports stay hidden.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.chkDiretoImpressora = New System.Windows.Forms.CheckBox()
        Me.chkGerarPDF = New System.Windows.Forms.CheckBox()
        Me.chkNaoMostrar = New System.Windows.Forms.CheckBox()
        Me.chkOrcamento = New System.Windows.Forms.CheckBox()
        Me.chkSelecao = New System.Windows.Forms.CheckBox()
        Me.chkordem = New System.Windows.Forms.CheckBox()
        Me.dpDataInicial = New System.Windows.Forms.DateTimePicker()
        Me.dpDataFinal = New System.Windows.Forms.DateTimePicker()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.lblQtd = New System.Windows.Forms.Label()
        Me.lblQtd2 = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblCodInicial = New System.Windows.Forms.Label()
        Me.lblCodFinal = New System.Windows.Forms.Label()
        Me.lblCod1 = New System.Windows.Forms.Label()
        Me.lblCod2 = New System.Windows.Forms.Label()
        Me.lblNomeRpt = New System.Windows.Forms.Label()
        Me.lblReferencia = New System.Windows.Forms.Label()
        Me.lblreferencia2 = New System.Windows.Forms.Label()
        Me.lblordem = New System.Windows.Forms.Label()
        Me.lblcampo = New System.Windows.Forms.Label()
        Me.lblparametro = New System.Windows.Forms.Label()
        Me.lblvalor = New System.Windows.Forms.Label()
        Me.lbltipo = New System.Windows.Forms.Label()
        Me.lblcampo2 = New System.Windows.Forms.Label()
        Me.lblparametro2 = New System.Windows.Forms.Label()
        Me.lblvalor2 = New System.Windows.Forms.Label()
        Me.lbltipo2 = New System.Windows.Forms.Label()
        Me.lblcampo3 = New System.Windows.Forms.Label()
        Me.lblparametro3 = New System.Windows.Forms.Label()
        Me.lblvalor3 = New System.Windows.Forms.Label()
        Me.lbltipo3 = New System.Windows.Forms.Label()
        Me.lblcampo4 = New System.Windows.Forms.Label()
        Me.lblparametro4 = New System.Windows.Forms.Label()
        Me.lblvalor4 = New System.Windows.Forms.Label()
        Me.lbltipo4 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Dim Opcoes() As System.Windows.Forms.CheckBox = {Me.chkDiretoImpressora, Me.chkGerarPDF, Me.chkNaoMostrar, Me.chkOrcamento, Me.chkSelecao, Me.chkordem}
        Dim Nomes() As String = {"chkDiretoImpressora", "chkGerarPDF", "chkNaoMostrar", "chkOrcamento", "chkSelecao", "chkordem"}
        Dim Textos() As String = {"Direto na impressora", "Gerar PDF", "Não mostrar o PDF", "Orçamento", "Por entrada", "Ordenar"}
        For i As Integer = 0 To Opcoes.Length - 1
            Opcoes(i).Location = New System.Drawing.Point(8 + i * 125, 6)
            Opcoes(i).Size = New System.Drawing.Size(122, 20)
            Opcoes(i).Name = Nomes(i)
            Opcoes(i).TabIndex = i
            Opcoes(i).Text = Textos(i)
        Next
        Me.dpDataInicial.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dpDataInicial.Location = New System.Drawing.Point(760, 5)
        Me.dpDataInicial.Name = "dpDataInicial"
        Me.dpDataInicial.Size = New System.Drawing.Size(100, 20)
        Me.dpDataInicial.TabIndex = 6
        Me.dpDataFinal.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dpDataFinal.Location = New System.Drawing.Point(866, 5)
        Me.dpDataFinal.Name = "dpDataFinal"
        Me.dpDataFinal.Size = New System.Drawing.Size(100, 20)
        Me.dpDataFinal.TabIndex = 7
        Me.ReportViewer1.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ReportViewer1.Location = New System.Drawing.Point(0, 32)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.Size = New System.Drawing.Size(984, 629)
        Me.ReportViewer1.TabIndex = 8
        Dim Ocultos() As System.Windows.Forms.Control = {Me.PictureBox1, Me.PictureBox2, Me.PictureBox3, Me.PictureBox4, Me.lblQtd, Me.lblQtd2, Me.lblStatus,
            Me.lblCodInicial, Me.lblCodFinal, Me.lblCod1, Me.lblCod2, Me.lblNomeRpt, Me.lblReferencia, Me.lblreferencia2, Me.lblordem,
            Me.lblcampo, Me.lblparametro, Me.lblvalor, Me.lbltipo, Me.lblcampo2, Me.lblparametro2, Me.lblvalor2, Me.lbltipo2,
            Me.lblcampo3, Me.lblparametro3, Me.lblvalor3, Me.lbltipo3, Me.lblcampo4, Me.lblparametro4, Me.lblvalor4, Me.lbltipo4}
        Dim NomesOcultos() As String = {"PictureBox1", "PictureBox2", "PictureBox3", "PictureBox4", "lblQtd", "lblQtd2", "lblStatus",
            "lblCodInicial", "lblCodFinal", "lblCod1", "lblCod2", "lblNomeRpt", "lblReferencia", "lblreferencia2", "lblordem",
            "lblcampo", "lblparametro", "lblvalor", "lbltipo", "lblcampo2", "lblparametro2", "lblvalor2", "lbltipo2",
            "lblcampo3", "lblparametro3", "lblvalor3", "lbltipo3", "lblcampo4", "lblparametro4", "lblvalor4", "lbltipo4"}
        For i As Integer = 0 To Ocultos.Length - 1
            Ocultos(i).Name = NomesOcultos(i)
            Ocultos(i).Size = New System.Drawing.Size(100, 20)
            Ocultos(i).Visible = False
        Next
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 661)
        Me.Controls.AddRange(Opcoes)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.dpDataInicial, Me.dpDataFinal, Me.ReportViewer1})
        Me.Controls.AddRange(Ocultos)
        Me.Name = "frmImp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Impressão"
        Me.ResumeLayout(False)
    End Sub

End Class

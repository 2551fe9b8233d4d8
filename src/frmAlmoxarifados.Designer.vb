<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAlmoxarifados
    Inherits FrmTabelas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label2.Text = "Nome:"
        Me.txtDescricao.Name = "txtnome"
        Campo(Of TextBox)("txtcnpj", "CNPJ:", 10, 100, 150)
        Campo(Of TextBox)("txtinscricaoestadual", "Inscrição estadual:", 170, 100, 150)
        Campo(Of TextBox)("txttelefone", "Telefone:", 330, 100, 120)
        Campo(Of CheckBox)("chkativo", "Ativo", 460, 100, 60)
        Campo(Of TextBox)("txtlogradouro", "Logradouro:", 10, 142, 350)
        Campo(Of TextBox)("txtnumero", "Número:", 370, 142, 70)
        Campo(Of TextBox)("txtcomplemento", "Complemento:", 10, 184, 200)
        Campo(Of TextBox)("txtbairro", "Bairro:", 220, 184, 220)
        Campo(Of TextBox)("txtcep", "CEP:", 450, 184, 70)
        Campo(Of TextBox)("txtmunicipio", "Município:", 10, 226, 300)
        Campo(Of TextBox)("txtuf", "UF:", 320, 226, 40)
        Campo(Of TextBox)("txtcodmunibge", "Cód. IBGE:", 370, 226, 80)
        Me.Name = "frmAlmoxarifados"
        Me.Tag = "TBALMOXARIFADOS"
        Me.Text = "Almoxarifados - Locais de Armazenamento de Produtos"
    End Sub

End Class

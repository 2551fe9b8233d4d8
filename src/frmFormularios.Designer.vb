<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFormularios
    Inherits FrmTabelas

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label2.Text = "Descrição do formulário:"
        Me.txtDescricao.Name = "txtDescricaoForm"
        Campo(Of TextBox)("txtNomeForm", "Nome do formulário:", 10, 100, 200)
        Campo(Of TextBox)("txtSistema", "Sistema:", 220, 100, 150)
        Campo(Of TextBox)("txtTipo", "Tipo:", 380, 100, 140)
        Campo(Of CheckBox)("chkIncluir", "Incluir", 10, 142, 100)
        Campo(Of CheckBox)("chkAlterar", "Alterar", 120, 142, 100)
        Campo(Of CheckBox)("chkExcluirReg", "Excluir", 230, 142, 100)
        Campo(Of CheckBox)("chkImprimir", "Imprimir", 340, 142, 85)
        Campo(Of CheckBox)("chkOutro", "Outra operação", 430, 142, 100)
        Campo(Of TextBox)("txtdescricaooutro", "Descrição da outra operação:", 10, 198, 510)
        Me.Name = "frmFormularios"
        Me.Tag = "TBFORMULARIOS"
        Me.Text = "Formulários do Sistema (Permissões)"
    End Sub

End Class

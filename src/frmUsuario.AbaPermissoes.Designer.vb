Partial Class frmUsuario
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Dgv2 As System.Windows.Forms.DataGridView
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents acessar As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents alterar As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents btnGravar As System.Windows.Forms.Button
    Friend WithEvents btnIniciar As System.Windows.Forms.Button
    Friend WithEvents btnParar As System.Windows.Forms.Button
    Friend WithEvents btnSalvar As System.Windows.Forms.Button
    Friend WithEvents btn_help_email As System.Windows.Forms.Button
    Friend WithEvents cboMomentoComissaoProd As System.Windows.Forms.ComboBox
    Friend WithEvents cboidgrupousuario As System.Windows.Forms.ComboBox
    Friend WithEvents chkComissaoProdOS As System.Windows.Forms.CheckBox
    Friend WithEvents chkpodedesconto As System.Windows.Forms.CheckBox
    Friend WithEvents descricaoform As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descricaooutro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents excluir As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents idalcada As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idformulario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idusuario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents imprimir As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents incluir As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents lblCodFornecedor As System.Windows.Forms.Label
    Friend WithEvents lblDevice As System.Windows.Forms.Label
    Friend WithEvents lblNomeForm As System.Windows.Forms.Label
    Friend WithEvents lblidgrupousuario As System.Windows.Forms.Label
    Friend WithEvents lstDispositivos As System.Windows.Forms.ListBox
    Friend WithEvents mskComissaoVendas As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskDataExpiraracaoSenha As System.Windows.Forms.MaskedTextBox
    Friend WithEvents outro As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents picCaptura As System.Windows.Forms.PictureBox
    Friend WithEvents sfdImage As System.Windows.Forms.SaveFileDialog
End Class

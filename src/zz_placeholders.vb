' Temporary placeholders for forms of the parts not landed yet (estoque, os, ferramentas, menu): to be removed when the parts land.
Public Class frmEntradaestoque
    Inherits System.Windows.Forms.Form
    Friend WithEvents txtCodigo As New TextBox
End Class
Public Class frmSaidaEstoque
    Inherits System.Windows.Forms.Form
    Friend WithEvents lblCodCliente As New Label
    Friend WithEvents lblCodigoProduto As New Label
    Friend WithEvents lblcodprodutograde As New Label
    Friend WithEvents lblidprodutovariacao As New Label
    Friend WithEvents txtCodigo As New TextBox
    Friend WithEvents txtPesquisaProduto As New TextBox
End Class
Public Class frmPedidos
    Inherits System.Windows.Forms.Form
    Friend WithEvents txtCodigo As New TextBox
End Class
Public Class frmEmprestimos
    Inherits System.Windows.Forms.Form
    Friend WithEvents txtCodigo As New TextBox
End Class
Public Class frmAvisodebaixa
    Inherits System.Windows.Forms.Form
    Friend WithEvents txtCodigo As New TextBox
End Class
Public Class frmEtiquetas
    Inherits System.Windows.Forms.Form
    Friend WithEvents txtCodigo As New TextBox
End Class
Public Class frmOrdemServico
    Inherits System.Windows.Forms.Form
    Friend WithEvents cboCodMarcaModelo As New ComboBox
    Friend WithEvents cboDefeitoPadrao As New ComboBox
    Friend WithEvents cboFabricante As New ComboBox
    Friend WithEvents cboTipoEquipamento As New ComboBox
    Friend WithEvents chkCupom As New CheckBox
    Friend WithEvents lblCodCliente As New Label
    Friend WithEvents lblCodFabricante As New Label
    Friend WithEvents lblCodMarcaModelo As New Label
    Friend WithEvents lblCodTipoEquipamento As New Label
    Friend WithEvents lblidclientecontratoitem As New Label
    Friend WithEvents lbliddefeito As New Label
    Friend WithEvents mskdataentrega As New MaskedTextBox
    Friend WithEvents mskplaca As New MaskedTextBox
    Friend WithEvents txtCodigo As New TextBox
    Friend WithEvents txtdescacessorios As New TextBox
    Friend WithEvents txtdescdefeito As New TextBox
    Friend WithEvents txtimei As New TextBox
    Friend WithEvents txtnrpatrimonio As New TextBox
    Friend WithEvents txtnrserie As New TextBox
    Friend WithEvents txtoperadora As New TextBox
    Friend WithEvents txtqtdacessorios As New TextBox
    Friend WithEvents txttensaochegada As New TextBox
End Class
Public Class frmOrcamentoServ
    Inherits System.Windows.Forms.Form
    Friend WithEvents lblIdOrcamento As New Label
    Friend WithEvents lblcodprodutograde As New Label
    Friend WithEvents lblidprodutovariacao As New Label
    Friend WithEvents txtCodigo As New TextBox
    Friend WithEvents txtIdCodServico As New TextBox
End Class
Public Class frmConsultaServicos
    Inherits System.Windows.Forms.Form
    Friend WithEvents cboStatus As New ComboBox
    Friend WithEvents chkNaoEntregues As New CheckBox
    Friend WithEvents txtPesquisa As New TextBox
End Class
Public Class frmEditorDeFormulas
    Inherits System.Windows.Forms.Form
    Friend WithEvents lblidformula As New Label
    Friend WithEvents lbluso As New Label
    Friend WithEvents txtExpressao As New TextBox
End Class
Public Class frmAjudaContextual
    Inherits System.Windows.Forms.Form
    Friend WithEvents lblTitulo As New Label
    Friend WithEvents txtAjuda As New RichTextBox
    Friend WithEvents txtAjuda2 As New TextBox
End Class
Public Class frmCapturaImagem
    Inherits System.Windows.Forms.Form
End Class
Public Class MDIMenuPrinMileRo
    Inherits System.Windows.Forms.Form
End Class

''' <summary>
''' The central menu (Parâmetros: mostrar texto no menu principal): a button for each of the most used
''' screens, inside the main window; each button does what its menu item does.
''' </summary>
Public Class frmMenuAlternativo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Docked to fill the fixed 490 by 190 client area, so the buttons added at load flow across
    ''' and wrap row by row inside the window.
    ''' </summary>
    Friend WithEvents flpBotoes As System.Windows.Forms.FlowLayoutPanel

    Public Sub New()
        flpBotoes = New FlowLayoutPanel With {.Name = "flpBotoes", .Dock = DockStyle.Fill}
        Controls.Add(flpBotoes)
        ClientSize = New Size(490, 190)
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        StartPosition = FormStartPosition.Manual
        Name = "frmMenuAlternativo"
        Text = "Menu Central"
    End Sub

    Private Sub frmMenuAlternativo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ConfigForm(Me)
        ' The start position is set to Manual in New, so this places the menu at the top-left
        ' corner when it opens.
        Location = New Point(0, 0)
        ' MdiParent must already be a MDIMenuPrinMileRo before the form loads, because the menu
        ' items each button clicks are read from it.
        Dim Menu As MDIMenuPrinMileRo = CType(MdiParent, MDIMenuPrinMileRo)
        For Each Opcao In {("Clientes", Menu.ToolStripMenuItem10), ("Produtos", Menu.ToolStripMenuItem66), ("Ordens de Serviço", Menu.ToolStripMenuItem56),
                ("Chamados", Menu.ChamadosACampoToolStripMenuItem), ("Agenda", Menu.AgendaDeServiçosToolStripMenuItem), ("PDV", Menu.PDVToolStripMenuItem),
                ("Saídas/Vendas", Menu.SaídasVendasToolStripMenuItem), ("Entradas/Compras", Menu.EntradasComprasToolStripMenuItem),
                ("Caixa", Menu.MovimentaçãoManualToolStripMenuItem), ("Contas a Receber", Menu.ConsultaToolStripMenuItem),
                ("Contas a Pagar", Menu.ConsultaToolStripMenuItem1), ("Relatórios", Menu.CopyToolStripMenuItem)}
            Dim Item As ToolStripMenuItem = Opcao.Item2
            Dim Botao As New Button With {.Name = "btn" & Item.Name, .Text = Opcao.Item1, .Size = New Size(150, 40)}
            ' Item is declared inside the loop, so each lambda captures its own menu item; a
            ' button named from the item, e.g. btnPDVToolStripMenuItem, clicks exactly that item.
            AddHandler Botao.Click, Sub() Item.PerformClick()
            flpBotoes.Controls.Add(Botao)
        Next
    End Sub

End Class

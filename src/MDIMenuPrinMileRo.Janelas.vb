' Handles the main MDI window's menu and toolbar actions: opening forms inside this window,
' arranging or closing child windows, toggling the toolbar and status bar, and exiting the
' application. Each bar toggle copies its menu item's checked state into application settings,
' saves the settings at once, and then applies that state to the bar's visibility, so the choice
' carries over to later runs. On every activation the window shows the login dialog while LoginSis
' is False and then calls configStatus. After all children are closed, configBotoes shows the
' alternative menu form again if vMostrarTextoMenuPrin is set.
Partial Public Class MDIMenuPrinMileRo
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolBarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusBarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TesteImpressãoSerialToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RelaçãoDeOSsSintéticoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AvisosDeBaixaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As ToolStripMenuItem
    Friend WithEvents tstTipoDoc As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator26 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem17 As ToolStripMenuItem
    Friend WithEvents VariaçõesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents baixarArquivoFTP As ToolStripMenuItem
    Friend WithEvents VendasLucroObtidoPorVendedorToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RelaçãoDeOSsSintéticoComCustoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents tsEncargos As ToolStripMenuItem
    Friend WithEvents ProdutosPeçasUtilizadosEmServiçosOSsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RelaçãoDeOSsAnalíticoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LançarComissõesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VendaLucroObtidoPorDepartamentoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VendaLucroObtidoPorGrupoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ListagemGeralDeProdutosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AtualizarTabelaDeMarcasaModelossDeVeículosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AtualizarModelosDeVeículosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PedidosCotaçãoPorPeríodoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ProgressBar1 As ProgressBar

    ''' <summary>
    ''' The clients toolbar button calls ToolStripMenuItem10_Click, so the button and that menu item
    ''' share one behaviour.
    ''' </summary>
    Private Sub ShowNewForm(ByVal sender As Object, ByVal e As EventArgs) Handles clientesToolStripButton.Click
        ToolStripMenuItem10_Click(sender, e)
    End Sub
    Private Sub OpenFile(ByVal sender As Object, ByVal e As EventArgs)
        Dim OpenFileDialog As New OpenFileDialog
        ' The open and save dialogs both start in the user's Documents folder and filter for .txt
        ' files, with an All Files fallback.
        OpenFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        OpenFileDialog.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        If (OpenFileDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK) Then
            Dim FILE_NAME As String = OpenFileDialog.FileName
        End If
    End Sub
    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveAsToolStripMenuItem.Click
        Dim SaveFileDialog As New SaveFileDialog
        SaveFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        SaveFileDialog.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        If (SaveFileDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK) Then
            Dim FILE_NAME As String = SaveFileDialog.FileName
        End If
    End Sub

    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitToolStripMenuItem.Click
        Application.Exit()
    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CutToolStripMenuItem.Click
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CopyToolStripMenuItem.Click
        ' frmImpRels is opened only when modMileRo.PodeAcessar returns True for that form's name.
        If modMileRo.PodeAcessar("frmImpRels", True) Then

        ' MdiParent is set before Show, so the report form opens inside this window instead of as
        ' a separate top-level window.
        frmImpRels.MdiParent = Me
        ' Tag is assigned before Show, so the value is already in place when the form appears.
        frmImpRels.Tag = "4"
        frmImpRels.Show()
        End If
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Private Sub ToolBarToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolBarToolStripMenuItem.Click
        ' The setting is updated and saved before the toolbar's visibility changes, so after each
        ' click the stored value matches what is on screen.
        My.Settings.mostrarBarraFerramentas = ToolBarToolStripMenuItem.Checked
        My.Settings.Save()
        Me.ToolStrip.Visible = Me.ToolBarToolStripMenuItem.Checked
    End Sub

    Private Sub StatusBarToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles StatusBarToolStripMenuItem.Click
        ' This works the same way as the toolbar toggle, but for the status strip and its own
        ' setting.
        My.Settings.mostrarBarraStatus = StatusBarToolStripMenuItem.Checked
        My.Settings.Save()
        Me.StatusStrip.Visible = Me.StatusBarToolStripMenuItem.Checked
    End Sub

    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CascadeToolStripMenuItem.Click
        ' LayoutMdi only rearranges open child windows, so with no children it has no visible
        ' effect.
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticleToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TileVerticalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TileHorizontalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CloseAllToolStripMenuItem.Click
        ' Close all child forms of the parent.
        For Each ChildForm As Form In Me.MdiChildren
            ' MdiChildren returns an array, so closing a child during the loop does not disturb
            ' the iteration. A child that cancels its own closing stays open.
            ChildForm.Close()
        Next
        ' configBotoes runs only after the children are closed, so the alternative menu form is
        ' shown again when vMostrarTextoMenuPrin is True.
        configBotoes()
    End Sub

    Private Sub MDIMenuPrinMileRo_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        ' Any error in the login dialog or in configStatus jumps to the label, which shows the
        ' error message to the user before activation finishes.
        On Error GoTo trata_erro
        ' Activated fires each time this window regains focus. The modal login dialog blocks until
        ' it closes, and configStatus runs again on every activation.
        If LoginSis = False Then ' teste para mostrar a tela de login somente uma vez
            frmLogin.ShowDialog()
        End If
        configStatus()
        ' Exit Sub stops the normal path from falling through into the error handler.
        Exit Sub
trata_erro:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
    End Sub

    Private Sub configBotoes()
        ' When vMostrarTextoMenuPrin is False, nothing is shown.
        If vMostrarTextoMenuPrin Then
            frmMenuAlternativo.MdiParent = Me
            frmMenuAlternativo.Show()
        End If

    End Sub


End Class

''' <summary>Counts of what needs attention today, refreshed on opening and by Atualizar.</summary>
Public Class frmAlertas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The grid has two text columns filled in code, one row per alert; it is read-only and has no
    ''' new-row placeholder, so it only ever shows the rows added on refresh.
    ''' </summary>
    Friend WithEvents dgvAlertas As DataGridView
    Friend WithEvents btnAtualizar As Button
    Friend WithEvents btnSair As Button

    ''' <summary>
    ''' The whole layout is built in code: the grid sits on top, and both buttons are right-aligned
    ''' below it in a fixed-size window that cannot be maximized.
    ''' </summary>
    Public Sub New()
        dgvAlertas = New DataGridView With {.Name = "dgvAlertas", .Location = New Point(12, 12), .Size = New Size(440, 160), .ReadOnly = True,
            .AllowUserToAddRows = False, .RowHeadersVisible = False}
        dgvAlertas.Columns.Add("Alerta", "Alerta")
        dgvAlertas.Columns.Add("Quantidade", "Quantidade")
        dgvAlertas.Columns(0).Width = 330
        btnAtualizar = New Button With {.Name = "btnAtualizar", .Text = "&Atualizar", .Location = New Point(284, 180), .Size = New Size(80, 27)}
        btnSair = New Button With {.Name = "btnSair", .Text = "&Sair", .Location = New Point(372, 180), .Size = New Size(80, 27)}
        Controls.AddRange({dgvAlertas, btnAtualizar, btnSair})
        ClientSize = New Size(464, 217)
        FormBorderStyle = FormBorderStyle.FixedSingle
        MaximizeBox = False
        Name = "frmAlertas"
        Text = "Alertas"
    End Sub

    Private Sub frmAlertas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ConfigForm(Me)
        ' Loading calls the same handler as the button, so opening the window and pressing
        ' Atualizar produce the same rows.
        btnAtualizar_Click(sender, e)
    End Sub

    ''' <summary>
    ''' What needs attention today: receivables overdue, payables due until today, service orders
    ''' past their promised date and not delivered, active products below their minimum stock, and
    ''' today's bookings.
    ''' </summary>
    Private Sub btnAtualizar_Click(sender As Object, e As EventArgs) Handles btnAtualizar.Click
        Dim Dados As New clsDados
        ' Today's date is read once and passed as @p0 to each dated query, so every row of one
        ' refresh uses the same day.
        Dim Hoje As Date = Date.Today
        ' Clearing first makes each refresh replace the five rows instead of appending five more.
        dgvAlertas.Rows.Clear()
        ' ifnull counts an entry with no payment as 0 paid, so partly paid receivables still
        ' count; the strict < leaves out receivables due today, while the payables row below uses
        ' <= to include them.
        dgvAlertas.Rows.Add("Contas a receber vencidas", Dados.RetornarNumero("select count(*) from cat.tbcontacorrente where tipo = 'R' and ifnull(valorpago, 0) < valor and vencimento < @p0", Hoje))
        dgvAlertas.Rows.Add("Contas a pagar vencendo até hoje", Dados.RetornarNumero("select count(*) from cat.tbcontacorrente where tipo = 'P' and ifnull(valorpago, 0) < valor and vencimento <= @p0", Hoje))
        ' An order counts only while it has no delivery date, and one promised for today is not
        ' yet late.
        dgvAlertas.Rows.Add("Ordens de serviço com prazo vencido", Dados.RetornarNumero("select count(*) from cat.tbos where prometidopara < @p0 and dataentrega is null", Hoje))
        ' This query has no date parameter; it counts active products (status '1') strictly below
        ' the minimum, so a product exactly at its minimum is not counted.
        dgvAlertas.Rows.Add("Produtos abaixo do estoque mínimo", Dados.RetornarNumero("select count(*) from cat.tbprodutos where statusproduto = '1' and qtdestoqueatual < qtdestoqueminimo"))
        ' Equality on data matches only bookings dated today.
        dgvAlertas.Rows.Add("Compromissos da agenda para hoje", Dados.RetornarNumero("select count(*) from cat.tbagenda where data = @p0", Hoje))
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class

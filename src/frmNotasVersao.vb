''' <summary>
''' The versions of the program on this station and of the database. frmLogin shows it (as owner)
''' when the database was already updated by a newer version, before the program ends.
''' </summary>
Public Class frmNotasVersao
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblVersaoSistema As Label
    Friend WithEvents lblVersaoBanco As Label
    Friend WithEvents lblNota As Label
    Friend WithEvents btnOk As Button

    ''' <summary>
    ''' The controls are built here in code; btnOk is also the AcceptButton, so Enter closes the
    ''' dialog.
    ''' </summary>
    Public Sub New()
        lblVersaoSistema = New Label With {.Name = "lblVersaoSistema", .Location = New Point(12, 12), .Size = New Size(400, 20)}
        lblVersaoBanco = New Label With {.Name = "lblVersaoBanco", .Location = New Point(12, 36), .Size = New Size(400, 20)}
        lblNota = New Label With {.Name = "lblNota", .Location = New Point(12, 64), .Size = New Size(400, 60)}
        btnOk = New Button With {.Name = "btnOk", .Text = "&OK", .Location = New Point(332, 130), .Size = New Size(80, 27)}
        Controls.AddRange({lblVersaoSistema, lblVersaoBanco, lblNota, btnOk})
        AcceptButton = btnOk
        ClientSize = New Size(424, 167)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        Name = "frmNotasVersao"
        Text = "Notas de Versão"
    End Sub

    Private Sub frmNotasVersao_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Parametros As New clnParametros
        ' Parameter row 1 holds both the program version that last updated the database and the
        ' database version shown below.
        Parametros.BuscarVersao("idparametro", 1)
        ' vVersao is the same station version string that frmLogin.checaVersao compares with the
        ' database's.
        lblVersaoSistema.Text = "Versão do sistema nesta estação: " & vVersao
        lblVersaoBanco.Text = "Versão do sistema no banco de dados: " & Parametros.versaosistema & "   Banco de dados: " & Parametros.versaobanco
        ' The owner decides the note: frmLogin shows this form when the database is newer than the
        ' station, so the note asks for that version to be installed; any other owner, or none,
        ' gets the menu path for updating the database instead.
        If Owner IsNot Nothing AndAlso Owner.Name = "frmLogin" Then
            lblNota.Text = "O banco de dados já foi atualizado pela versão " & Parametros.versaosistema & " do sistema." & vbCr &
                "Instale essa versão nesta estação para continuar usando o sistema."
        Else
            lblNota.Text = "Para atualizar o banco de dados para esta versão, use Utilitários - Banco de Dados - Atualiza Versão do BD."
        End If
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Me.Close()
    End Sub

End Class

''' <summary>About the program: its version and edition, the company it serves and its database.</summary>
Public Class FrmAboutBox
    Inherits System.Windows.Forms.Form

    Friend WithEvents LogoPictureBox As PictureBox
    Friend WithEvents LabelProductName As Label
    Friend WithEvents LabelVersion As Label
    Friend WithEvents LabelCompanyName As Label
    Friend WithEvents TextBoxDescription As TextBox
    Friend WithEvents OKButton As Button

    Public Sub New()
        ' The controls are built in code at fixed pixel positions for the 427 x 245 client area
        ' set below. The logo sits at the top left, the labels to its right, and the description
        ' box spans the width beneath them.
        LogoPictureBox = New PictureBox With {.Name = "LogoPictureBox", .Image = My.Resources.Resources.cat2_transp, .Location = New Point(12, 12),
            .Size = New Size(120, 100), .SizeMode = PictureBoxSizeMode.Zoom}
        LabelProductName = New Label With {.Name = "LabelProductName", .Location = New Point(145, 12), .Size = New Size(270, 24),
            .Font = New Font("Microsoft Sans Serif", 12.0!, FontStyle.Bold)}
        LabelVersion = New Label With {.Name = "LabelVersion", .Location = New Point(145, 44), .Size = New Size(270, 20)}
        LabelCompanyName = New Label With {.Name = "LabelCompanyName", .Location = New Point(145, 68), .Size = New Size(270, 40)}
        TextBoxDescription = New TextBox With {.Name = "TextBoxDescription", .Location = New Point(12, 120), .Size = New Size(403, 80), .Multiline = True,
            .ReadOnly = True, .TabStop = False}
        OKButton = New Button With {.Name = "OKButton", .Text = "&OK", .Location = New Point(335, 208), .Size = New Size(80, 27)}
        Controls.AddRange({LogoPictureBox, LabelProductName, LabelVersion, LabelCompanyName, TextBoxDescription, OKButton})
        ' AcceptButton makes Enter press OK, which closes the dialog.
        AcceptButton = OKButton
        ClientSize = New Size(427, 245)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "FrmAboutBox"
        Text = "Sobre o Sistema"
    End Sub

    ''' <summary>
    ''' The texts are filled on Load from shared values and from versaoComercial(), so they show the
    ''' state at the moment the box is opened.
    ''' </summary>
    Private Sub FrmAboutBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LabelProductName.Text = My.Application.Info.ProductName
        LabelVersion.Text = "Versão " & vVersao & " - " & versaoComercial()
        LabelCompanyName.Text = "Empresa: " & vNomeRazao
        ' A vSGBD of 0 is shown as PostgreSql and any other value as MariaDB, after the server
        ' held in vIPServer.
        TextBoxDescription.Text = "Controle para assistências técnicas e varejo: cadastros, estoque, vendas, ordens de serviço, " &
            "chamados e contratos, financeiro, relatórios e mensagens." & vbCrLf & "Dados: " & vIPServer & " (" & If(vSGBD = 0, "PostgreSql", "MariaDB") & ")"
    End Sub

    Private Sub OKButton_Click(sender As Object, e As EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class

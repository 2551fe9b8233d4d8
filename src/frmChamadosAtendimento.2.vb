Imports System.Security.Cryptography
Imports System.Drawing.Imaging
Imports FluentFTP
Imports System.Drawing

Partial Public Class frmChamadosAtendimento
    Inherits System.Windows.Forms.Form

    Private Sub AtualizaValorOrcamento(pUsarPercentual As Boolean)
        'pUsarPercentual - Informar se deve ser utilizado o percentual nos cálculos

        Dim lValorPecas As Decimal
        Dim lValorServ As Decimal
        Dim lValorTotal As Decimal

        ' The leading "0" makes an empty label convert to zero instead of failing.
        lValorServ = CDec("0" & lblValorServicos.Text)
        lValorPecas = CDec("0" & lblValorPecas.Text)

        lValorTotal = lValorServ + lValorPecas
        lblTotalOrcamento.Text = FormatNumber(lValorTotal, 2)

        'Calcula o valor do percentual de desconto/acréscimo
        '===================================================

        'Total
        '-----
        Dim lTotal As Decimal = lValorTotal

        'Peças
        '-----
        'Percentuais
        Dim lValorDescontoPec As Decimal
        Dim lValorAcrescimoPec As Decimal

        'Serviço
        '-------
        'Percentuais
        Dim lValorDescontoServ As Decimal
        Dim lValorAcrescimoServ As Decimal

        ' When percentages are not used, the four adjustment amounts stay zero, so the charged
        ' value equals the plain total and the stored amounts keep their previous values.
        If pUsarPercentual Then
            Dim lPercDescontoPg As New Decimal(Me.vPercDescontoPg)
            Dim lPercAcrescimoPg As New Decimal(Me.vPercAcrescimoPg)

            Dim lPercDescontoServ As New Decimal(Me.vPercDescontoServ)
            Dim lPercAcrescimoServ As New Decimal(Me.vPercAcrescimoServ)

            lValorDescontoPec = lValorPecas * (lPercDescontoPg / 100)
            lValorAcrescimoPec = lValorPecas * (lPercAcrescimoPg / 100)

            lValorDescontoServ = lValorServ * (lPercDescontoServ / 100)
            lValorAcrescimoServ = lValorServ * (lPercAcrescimoServ / 100)

            ' Stored amounts are rounded to two decimal places, e.g. 10% of 33.33 in parts gives
            ' 3.333, which is stored as 3.33.
            Me.vAcrescimoPg = CDbl(FormatNumber(lValorAcrescimoPec, 2))
            Me.vDescontoPg = CDbl(FormatNumber(lValorDescontoPec, 2))
            Me.vAcrescimoServ = CDbl(FormatNumber(lValorAcrescimoServ, 2))
            Me.vDescontoServ = CDbl(FormatNumber(lValorDescontoServ, 2))
        End If

        ' Example: parts 100 with a 10% discount and services 50 with a 20% surcharge give 150 -
        ' 10 + 10 = 150.
        lTotal = lTotal + lValorAcrescimoPec + lValorAcrescimoServ - (lValorDescontoPec + lValorDescontoServ)
        mskvalorcobrado.Text = FormatNumber(lTotal, 2)
    End Sub
    Private Sub Label11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label11.Click

    End Sub

    ''' <summary>
    ''' The cancellation reason and date can be edited only while the call is marked as cancelled.
    ''' </summary>
    Private Sub chkcancelado_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtmotivocancelamento.Enabled = chkcancelado.Checked
        dtpdatacancelamento.Enabled = chkcancelado.Checked
    End Sub

    ''' <summary>
    ''' Any way of closing the window goes through the same steps as the cancel button.
    ''' </summary>
    Private Sub frmChamadosAtendimento_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        cmdCancelar_Click(sender, e)
    End Sub

#Region "Descritivo curto"
    'Define a variável global Mouse Down
    'Mover o form, pela barra de titulo
    'Mouse Move
    'Mouse Up
    'Mover o form, pela barra de titulo

#End Region
    Private Sub md_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        If e.Button = MouseButtons.Left Then
            ' The click point is stored negated so the window keeps the same distance from the
            ' cursor while dragging, e.g. a click at (30,10) with the cursor at (500,300) puts the
            ' window at (470,290).
            mouseOffset = New Point(-e.X, -e.Y)
            isMouseDown = True
        End If
    End Sub

    Private Sub mm_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If isMouseDown = True Then
            Dim mousePos As Point = Control.MousePosition
            mousePos.Offset(mouseOffset.X, mouseOffset.Y)
            Location = mousePos
        End If
    End Sub

    Private Sub mu_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        If e.Button = MouseButtons.Left Then
            isMouseDown = False
        End If
    End Sub

    Private Sub mp_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        If vFlatForm = True Then
            Dim myFont1 As Font
            Dim stringToPrint1 As String = Me.Text
            Dim Arial As String = "Arial"
            myFont1 = New Font(Arial, 10, FontStyle.Bold)
            Dim Texto1 As String = stringToPrint1.ToUpper
            ' The origin moves near the bottom-left, and rotating by -90 degrees makes the title
            ' read from bottom to top.
            e.Graphics.TranslateTransform(5, Me.ClientSize.Height - 15)
            e.Graphics.RotateTransform(-90)
            e.Graphics.DrawString(Texto1, myFont1, Brushes.White, 0, 0, StringFormat.GenericTypographic)
        End If
    End Sub

    Private Sub frmChamadosAtendimento_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If IsNumeric(txtCodigo.Text) And txtCodigo.Enabled Then txtCodigo.Focus()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

    End Sub

    Private Sub CmdPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


End Class

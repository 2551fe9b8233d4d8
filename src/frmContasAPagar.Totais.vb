' Computes the amount payable for a bill from its value, fine, interest and discount fields, shows
' it in lblMontante and can copy it into the paid-amount field. The form can be dragged with the
' left mouse button: mouse down stores an offset and sets isMouseDown, mouse move uses both, and
' mouse up clears the flag. When vFlatForm is true, the title is painted vertically. Other
' handlers open the log and repeat dialogs for the current record, and enable the cheque fields
' when the chosen payment kind has the cheque code.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports Npgsql

Partial Public Class frmContasAPagar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Non-numeric amount fields are reset to "0,00" first so the later CDbl calls get a number. A
    ''' positive percentage overwrites the typed discount, fine or interest, so percentages take
    ''' precedence over typed amounts.
    ''' </summary>
    Private Sub calculaTotal(pAtribuirAoValorAPagar As Boolean)
        Dim vTotal As Double = 0

        If Not IsNumeric(mskvalor.Text) Then
            mskvalor.Text = "0,00"
        End If

        If Not IsNumeric(mskmulta.Text) Then
            mskmulta.Text = "0,00"
        End If

        If Not IsNumeric(mskjuros.Text) Then
            mskjuros.Text = "0,00"
        End If

        If Not IsNumeric(mskdesconto.Text) Then
            mskdesconto.Text = "0,00"
        End If

        If IsNumeric(mskdescontoperc.Text) Then
            If mskdescontoperc.Text > 0 Then
                Dim pResultado As Double = 0
                ' With valor 100 and descontoperc 10, the discount becomes 100 * 0.10 = 10,00.
                pResultado = mskvalor.Text * (mskdescontoperc.Text / 100)
                mskdesconto.Text = FormatNumber(pResultado, 2)
            End If
        End If

        If IsNumeric(mskmultaperc.Text) Then
            If mskmultaperc.Text > 0 Then
                Dim pResultado As Double = 0
                ' The fine and interest also depend on the due date, which is passed to modMileRo
                ' along with the value and rate.
                pResultado = modMileRo.calculaMulta(mskvalor.Text, mskmultaperc.Text, mskvencimento.Text)
                mskmulta.Text = FormatNumber(pResultado, 2)
            End If
        End If

        If IsNumeric(mskjurosperc.Text) Then
            If mskjurosperc.Text > 0 Then
                Dim pResultado As Double = 0
                pResultado = modMileRo.calculaJuros(mskvalor.Text, mskjurosperc.Text, mskvencimento.Text)
                mskjuros.Text = FormatNumber(pResultado, 2)
            End If
        End If

        ' With valor 100, multa 2, juros 1 and desconto 10, the total is 100 + 2 + 1 - 10 = 93,00.
        vTotal = CDbl(mskvalor.Text) + CDbl(mskmulta.Text) + CDbl(mskjuros.Text) - CDbl(mskdesconto.Text)

        lblMontante.Text = FormatNumber(vTotal, 2)

        If Not pAtribuirAoValorAPagar Then
            Exit Sub
        End If

        ' A positive paid amount the user already entered is kept. Only an empty, non-numeric or
        ' zero value is replaced by the total.
        If IsNumeric(mskvalorpago.Text) Then
            If mskvalorpago.Text > 0 Then
                Exit Sub
            End If
        End If

        mskvalorpago.Text = lblMontante.Text
    End Sub

    Private Sub btnSoma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSoma.Click
        ' Refreshes the total without touching the paid-amount field.
        calculaTotal(False)
    End Sub

    Private Sub lblMontante_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMontante.Click
        ' This is a plain text test, unlike calculaTotal's numeric one, so a value such as "0" is
        ' left as it is.
        If mskvalorpago.Text = "" Or mskvalorpago.Text = "0,00" Then
            mskvalorpago.Text = lblMontante.Text
        End If
    End Sub

    Private Sub md_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' The click point is stored negated so that adding it to the screen cursor position
            ' keeps the grab point under the cursor. A click at (30,10) with the cursor at screen
            ' (500,300) moves the form to (470,290).
            Me.mouseOffset = New Point(-e.X, -e.Y)

            Me.isMouseDown = True

        End If

    End Sub

    Private Sub mm_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove

        Dim mousePos As Point

        ' The form moves only between a left-button down and the matching up.
        If Me.isMouseDown Then

            mousePos = Control.MousePosition

            mousePos.Offset(Me.mouseOffset.X, Me.mouseOffset.Y)

            Me.Location = mousePos

        End If

    End Sub

    Private Sub mu_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp

        If e.Button = Windows.Forms.MouseButtons.Left Then

            Me.isMouseDown = False

        End If

    End Sub

    Private Sub mp_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        If vFlatForm Then
            Dim vFontName As String = "Arial"
            Dim vFont As Font = New Font(vFontName, 10, FontStyle.Bold)
            Dim vStr As String = Me.Text.ToUpper

            ' The origin moves near the bottom-left corner and is then rotated -90 degrees, so the
            ' text runs bottom to top along the left edge.
            e.Graphics.TranslateTransform(5, Me.ClientSize.Height - 15)
            e.Graphics.RotateTransform(-90.0F)
            e.Graphics.DrawString(vStr, vFont, Brushes.White, 0, 0, StringFormat.GenericTypographic)
            ' The font is created on every paint, so it is disposed here each time.
            vFont.Dispose()
        End If
    End Sub

    Private Sub btnLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLog.Click
        If IsNumeric(txtCodigo.Text) Then
            frmConsultaLog.Owner = Me
            ' The log dialog receives this form's Name through Tag.
            frmConsultaLog.Tag = Name

            frmConsultaLog.ShowDialog()
        End If
    End Sub

    Private Sub btnRepetir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRepetir.Click
        ' The permission check runs before the record check, so a user without permission never
        ' sees the selection message.
        If Not PodeIncluir(Name) Then
            MsgBox("Você não tem alçada para realizar essa operação!", MsgBoxStyle.Exclamation, Text)
            Exit Sub
        End If

        If Not IsNumeric(txtCodigo.Text) Then
            MsgBox("Selecione ou salve uma conta antes!", MsgBoxStyle.Exclamation, Text)
            Exit Sub
        End If

        ' The type "P" and the record code reach the repeat dialog through its labels, set before
        ' it is shown modally.
        frmRepetirConta.lbltipo.Text = "P"
        frmRepetirConta.lblIdcc.Text = txtCodigo.Text
        frmRepetirConta.Owner = Me
        frmRepetirConta.ShowDialog()
    End Sub

    Private Sub cboespecie_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboespecie.SelectedIndexChanged
        If Trim(cboespecie.Text) = "" Then
            Exit Sub
        End If

        Try
            ' False means the description was not found, so both the text and the id are cleared.
            If BuscaCodigoLabel(lblIdformaefetivapg, "tbformaefetivapg", "descricao", cboespecie.Text, "idformaefetivapg") = False Then
                MsgBox("Espécie/Forma de pagamento não cadastrada", MsgBoxStyle.Information, Text)
                cboespecie.Text = ""
                lblIdformaefetivapg.Text = ""
                Exit Sub
            End If

            If Not IsNumeric(lblIdformaefetivapg.Text) Then
                Exit Sub
            End If

            ' Cheque fields are enabled only when the id equals vCodCodFormaPgCheque. On any
            ' exception they are disabled.
            editaCheque(CInt(lblIdformaefetivapg.Text) = vCodCodFormaPgCheque)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
            lblIdformaefetivapg.Text = ""
            editaCheque(False)
        End Try
    End Sub

    Private Sub editaCheque(pEditar As Boolean)
        'Se a espécie for cheque, vou editar as caixas relacionadas a cheque
        cboNumBanco.Enabled = pEditar
        txtnumcheque.Enabled = pEditar
    End Sub
End Class

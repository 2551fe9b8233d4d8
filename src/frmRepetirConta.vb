''' <summary>
''' Repeats an account (lbltipo "P" payable or "R" receivable, code lblIdcc) in the next months: one
''' unpaid copy a month, due the same day of each following month, with the next instalment number.
''' </summary>
Public Class frmRepetirConta

    Private Sub frmRepetirConta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ConfigForm(Me)
    End Sub

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        ' The month count must be numeric and at least 1.
        If Not IsNumeric(txtmeses.Text) OrElse CInt(txtmeses.Text) < 1 Then
            MsgBox("Informe em quantos meses a conta se repete", MsgBoxStyle.Exclamation, Text)
            Exit Sub
        End If
        Dim Conta As New clnContacorrente
        Conta.Buscar("idcc", lblIdcc.Text, lbltipo.Text)
        If Conta.NumRegistros = 0 Then
            MsgBox("Conta não encontrada", MsgBoxStyle.Exclamation, Text)
            Exit Sub
        End If
        ' The original due date and instalment are read once, so each copy counts from them. For
        ' example, a due date of 31/01 with instalment 1 gives 28/02 or 29/02 with instalment 2
        ' for i = 1, and 31/03 with instalment 3 for i = 2.
        Dim Vencimento As Date = Conta.vencimento, Parcela As Integer = Conta.parcela
        For i As Integer = 1 To CInt(txtmeses.Text)
            Conta.vencimento = Vencimento.AddMonths(i)
            Conta.parcela = Parcela + i
            Conta.referencia = Format(Conta.vencimento, "MM/yyyy")
            Conta.datalancamento = Date.Today
            Conta.horalancamento = Mid(Date.Now.TimeOfDay.ToString, 1, 8)
            ' The payment fields are reset so that each copy is saved unpaid.
            Conta.valorpago = 0
            Conta.datapgamento = Date.MinValue
            Conta.juros = 0
            Conta.multa = 0
            Conta.atualizacao = 0
            Conta.idaviso = 0
            Conta.idccunica = 0
            ' The same object is saved on every pass, and a new idcc is fetched only when
            ' vGerarCodigo is set.
            If vGerarCodigo Then Conta.idcc = Conta.BuscarCod
            Conta.Gravar()
            gravaLog(vUsuario, vOperador, Name, Text, OpLogAcao.incluir, "REPETIÇÃO DA CONTA " & lblIdcc.Text, Conta.BuscarCod - 1, Nothing, Nothing, "tbcontacorrente")
        Next
        MsgBox("Conta repetida em " & txtmeses.Text & " mes(es)", MsgBoxStyle.Information, Text)
        Close()
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Close()
    End Sub

End Class

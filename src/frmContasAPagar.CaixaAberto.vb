Partial Public Class frmContasAPagar
    Inherits System.Windows.Forms.Form

    ''' <summary>True while the cash of the day pData is open (opened and not yet closed).</summary>
    Private Function cxAberto(ByVal pData As String) As Boolean
        Return New clnCaixaAbertura().CaixaAberto(pData)
    End Function

End Class

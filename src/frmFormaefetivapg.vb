Public Class frmFormaefetivapg

    Protected Overrides Function NovoDados() As Object
        Return New clnFormaefetivapg With {.arquivoimagem = "", .imagempadrao = ""}
    End Function

    ' clnFormaefetivapg.buscar lê pelo código já dado.
    Protected Overrides Sub Buscar(ByVal Dados As Object, ByVal Codigo As String)
        Dados.idformaefetivapg = CInt(Codigo)
        Dados.buscar()
    End Sub

End Class

Partial Public Class frmLogin

    ''' <summary>
    ''' False when the database was already updated by a newer version of the program than this one
    ''' (tbparametros.versaosistema): this station must be updated before it is used.
    ''' </summary>
    Friend Function checaVersao() As Boolean
        Dim Parametros As New clnParametros
        Parametros.BuscarVersao("idparametro", 1)
        Dim VersaoBanco As Version = Nothing, VersaoSistema As Version = Nothing
        If Parametros.NumRegistros = 0 OrElse Not Version.TryParse(Parametros.versaosistema & "", VersaoBanco) OrElse Not Version.TryParse(vVersao, VersaoSistema) Then Return True
        Return VersaoSistema >= VersaoBanco
    End Function

End Class

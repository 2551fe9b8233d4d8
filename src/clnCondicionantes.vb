''' <summary>
''' Conditions that void the services' warranty (tbcondicionantes), listed on the warranty certificate;
''' each belongs to the system settings (idparametro).
''' </summary>
Public Class clnCondicionantes


    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As Object, ByVal tipo As String) As DataSet
        Dim Dados As New clsDados
        Return Dados.RetornarDataSet("Select * From cat.tbcondicionantes Where " & Campo & " " & Parametro & " @p0 Order By idcondicionante", clsDados.ValorDoLiteral(Valor))
    End Function

End Class

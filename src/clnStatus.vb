''' <summary>Manual statuses of the service orders (table tbstatus).</summary>
Public Class clnStatus
    Inherits clnTabelas

    ' Buscar, Gravar, Editar and Excluir work on the table's columns (frmStatus).
    Public Sub New()
        MyBase.New("tbstatus")
    End Sub

    Public Function PesquisarLinhas(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String, ByVal pLinhas As Integer) As DataSet
        Dim dd As New clsDados
        Return dd.RetornarDataSet("select * from " & vNomeEsquema & "tbstatus where " & Campo & " " & Parametro & " @p0 limit " & pLinhas, clsDados.ValorDoLiteral(Valor))
    End Function

End Class

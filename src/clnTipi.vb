''' <summary>IPI incidence table (TIPI), by NCM (table tbtipi).</summary>
Public Class clnTipi
    Inherits clnTabelas

    ' Buscar, Gravar, Editar and Excluir work on the table's columns (frmTipi).
    Public Sub New()
        MyBase.New("tbtipi")
    End Sub

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim dd As New clsDados
        Return dd.RetornarDataSet("select * from " & vNomeEsquema & "tbtipi where " & Campo & " " & Parametro & " @p0", clsDados.ValorDoLiteral(Valor))
    End Function

End Class

''' <summary>Checklist items of each equipment type (table tbitenschk).</summary>
Public Class clnItenschk
    Inherits clnTabelas

    ' Buscar, Gravar, Editar and Excluir work on the table's columns (frmItenschk).
    Public Sub New()
        MyBase.New("tbitenschk")
    End Sub

    Public Function PesquisarLinhas(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String, ByVal pLinhas As Integer) As DataSet
        Dim dd As New clsDados
        Return dd.RetornarDataSet("select * from " & vNomeEsquema & "tbitenschk where " & Campo & " " & Parametro & " @p0 limit " & pLinhas, clsDados.ValorDoLiteral(Valor))
    End Function

End Class

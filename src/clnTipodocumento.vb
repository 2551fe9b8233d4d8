''' <summary>Identity document types (table tbtipodocumento).</summary>
Public Class clnTipodocumento
    Inherits clnTabelas

    ' Buscar, Gravar, Editar and Excluir work on the table's columns (frmTipodocumento).
    Public Sub New()
        MyBase.New("tbtipodocumento")
    End Sub

    Public Function PesquisarLinhas(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String, ByVal pLinhas As Integer) As DataSet
        Dim dd As New clsDados
        Return dd.RetornarDataSet("select * from " & vNomeEsquema & "tbtipodocumento where " & Campo & " " & Parametro & " @p0 limit " & pLinhas, clsDados.ValorDoLiteral(Valor))
    End Function

End Class

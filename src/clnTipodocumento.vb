''' <summary>Tipos de documento de identificação (tabela tbtipodocumento).</summary>
Public Class clnTipodocumento
    Inherits clnTabelas

    ' Buscar, Gravar, Editar e Excluir pelas colunas da tabela (frmTipodocumento).
    Public Sub New()
        MyBase.New("tbtipodocumento")
    End Sub

    Public Function PesquisarLinhas(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String, ByVal pLinhas As Integer) As DataSet
        Dim dd As New clsDados
        Return dd.RetornarDataSet("select * from " & vNomeEsquema & "tbtipodocumento where " & Campo & " " & Parametro & " @p0 limit " & pLinhas, clsDados.ValorDoLiteral(Valor))
    End Function

End Class

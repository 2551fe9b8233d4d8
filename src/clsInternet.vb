''' <summary>
''' Takes a copy of modMileRo.strConexao once, when the instance is constructed.
''' </summary>
Public Class clsInternet

    Private stringConexaoOriginal As String

    Public Sub New()
        stringConexaoOriginal = modMileRo.strConexao
    End Sub

End Class

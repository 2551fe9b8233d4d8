' Clears one numbered background-image column in parameter row 1, then has clnImagens delete that
' slot's stored image.
Partial Public Class clnParametros
    Public Sub excluirImagemFundo(pOrdem As Integer)
        Dim vSQL As New System.Text.StringBuilder
        vSQL.Append("Update cat.tbparametros ")
        vSQL.Append("set ")
        ' pOrdem 3 builds column foto03, which is set to 0.
        vSQL.Append("foto0" & pOrdem.ToString & " = 0 where idparametro = 1;")
        Dim oBD As New clsDados
        oBD.ExecutarComando(vSQL.ToString)
        'excluir imagem
        Dim oImagens As New clnImagens
        Call oImagens.Excluir("tbparametros", 1, pOrdem)

    End Sub

End Class

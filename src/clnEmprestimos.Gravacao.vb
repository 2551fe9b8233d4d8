''' <summary>The members the loans screen (frmEmprestimos) uses to write a loan.</summary>
Partial Public Class clnEmprestimos
    Public Function BuscarCod() As Integer
        Return New clsDados().RetornarNumero("select max(idemprestimo) from " & vNomeEsquema & "tbemprestimos") + 1
    End Function

    ''' <summary>Writes the loan and returns its code.</summary>
    Public Function Gravar() As Integer
        Dim dd As New clsDados
        dd.ExecutarComando("insert into " & vNomeEsquema & "tbemprestimos (idemprestimo, codcliente, data) values (@p0, @p1, @p2)", idemprestimo, codcliente, data)
        Return dd.RetornarNumero("select max(idemprestimo) from " & vNomeEsquema & "tbemprestimos")
    End Function

    Public Sub Editar()
        Call New clsDados().ExecutarComando("update " & vNomeEsquema & "tbemprestimos set codcliente=@p0, data=@p1 where idemprestimo=@p2", codcliente, data, idemprestimo)
    End Sub

    ''' <summary>Removes the loan with its products.</summary>
    Public Sub Excluir()
        Call New clsDados().ExecutarComando("delete from " & vNomeEsquema & "tbemprestimositens where idemprestimo=@p0; " &
                                            "delete from " & vNomeEsquema & "tbemprestimos where idemprestimo=@p0", idemprestimo)
    End Sub
End Class

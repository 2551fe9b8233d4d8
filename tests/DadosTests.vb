''' <summary>
''' Exercises clsDados directly. ExecutarComando creates a scratch table and inserts two rows, and
''' RetornarIdNumerico reads the highest id. RetornarDataSet then reads the row one below it, which
''' should be the second insert, and the table is dropped before the asserts.
''' </summary>
Public Class DadosTests
    Public Sub New()
        Conectar()
    End Sub

    <Fact>
    Public Sub clsDados_grava_le_e_devolve_o_novo_id()
        Dim dados As New clsDados
        dados.ExecutarComando("create table if not exists cat.tbteste (id int auto_increment primary key, nome varchar(30))")
        dados.ExecutarComando("insert into cat.tbteste (nome) values ('primeiro'), ('segundo')")
        Dim id As Integer = dados.RetornarIdNumerico("select id from cat.tbteste order by id desc limit 1")
        Dim ds As DataSet = dados.RetornarDataSet("select nome from cat.tbteste where id = " & id - 1)
        dados.ExecutarComando("drop table cat.tbteste")
        Assert.True(id >= 3)
        Assert.Equal("segundo", ds.Tables(0).Rows(0)("nome"))
    End Sub
End Class

Imports MySql.Data.MySqlClient
Imports Npgsql

''' <summary>
''' Acesso ao banco de dados cat: MariaDB/MySQL (MySql.Data) quando vSGBD = 1, PostgreSQL (Npgsql) quando vSGBD = 0,
''' sempre pela string de conexão strConexao.
''' </summary>
Public Class clsDados

    Private Function NovaConexao() As Common.DbConnection
        If vSGBD = 0 Then
            Return New NpgsqlConnection(strConexao)
        End If
        Return New MySqlConnection(strConexao)
    End Function

    Private Function NovoComando(ByVal SQL As String, ByVal Conexao As Common.DbConnection) As Common.DbCommand
        Dim Comando As Common.DbCommand = Conexao.CreateCommand()
        Comando.CommandText = SQL
        Return Comando
    End Function

    Public Function RetornarDataSet(ByVal SQL As String) As DataSet
        Dim ds As New DataSet
        Using Conexao As Common.DbConnection = NovaConexao()
            Conexao.Open()
            Using Comando As Common.DbCommand = NovoComando(SQL, Conexao)
                Using Leitor As Common.DbDataReader = Comando.ExecuteReader()
                    Do
                        Dim Tabela As New DataTable
                        Tabela.Load(Leitor)
                        ds.Tables.Add(Tabela)
                    Loop While Not Leitor.IsClosed AndAlso Leitor.NextResult()
                End Using
            End Using
        End Using
        If ds.Tables.Count = 0 Then ds.Tables.Add(New DataTable)
        Return ds
    End Function

    Public Function ExecutarComando(ByVal SQL As String) As Integer
        Using Conexao As Common.DbConnection = NovaConexao()
            Conexao.Open()
            Using Comando As Common.DbCommand = NovoComando(SQL, Conexao)
                Return Comando.ExecuteNonQuery()
            End Using
        End Using
    End Function

    ''' <summary>O primeiro campo da primeira linha que a consulta devolve, como número; 0 quando não há linha.</summary>
    Public Function RetornarIdNumerico(ByVal SQL As String) As Integer
        Using Conexao As Common.DbConnection = NovaConexao()
            Conexao.Open()
            Using Comando As Common.DbCommand = NovoComando(SQL, Conexao)
                Dim Valor As Object = Comando.ExecuteScalar()
                If Valor Is Nothing OrElse IsDBNull(Valor) Then Return 0
                Return CInt(Valor)
            End Using
        End Using
    End Function

End Class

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

    ''' <summary>Os valores vão como parâmetros @p0, @p1, ... na ordem dada; Nothing e data vazia (Date.MinValue) vão como null.</summary>
    Private Function NovoComando(ByVal SQL As String, ByVal Conexao As Common.DbConnection, ByVal Valores() As Object) As Common.DbCommand
        Dim Comando As Common.DbCommand = Conexao.CreateCommand()
        Comando.CommandText = SQL
        For i As Integer = 0 To If(Valores Is Nothing, 0, Valores.Length) - 1
            Dim Parametro As Common.DbParameter = Comando.CreateParameter()
            Parametro.ParameterName = "@p" & i
            Parametro.Value = If(Valores(i) Is Nothing OrElse (TypeOf Valores(i) Is Date AndAlso CDate(Valores(i)) = Date.MinValue), DBNull.Value, Valores(i))
            Comando.Parameters.Add(Parametro)
        Next
        Return Comando
    End Function

    Public Function RetornarDataSet(ByVal SQL As String, ByVal ParamArray Valores() As Object) As DataSet
        Dim ds As New DataSet
        Using Conexao As Common.DbConnection = NovaConexao()
            Conexao.Open()
            Using Comando As Common.DbCommand = NovoComando(SQL, Conexao, Valores)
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

    Public Function ExecutarComando(ByVal SQL As String, ByVal ParamArray Valores() As Object) As Integer
        Using Conexao As Common.DbConnection = NovaConexao()
            Conexao.Open()
            Using Comando As Common.DbCommand = NovoComando(SQL, Conexao, Valores)
                Return Comando.ExecuteNonQuery()
            End Using
        End Using
    End Function

    ''' <summary>O primeiro campo da primeira linha que a consulta devolve, como número; 0 quando não há linha.</summary>
    Public Function RetornarIdNumerico(ByVal SQL As String, ByVal ParamArray Valores() As Object) As Integer
        Using Conexao As Common.DbConnection = NovaConexao()
            Conexao.Open()
            Using Comando As Common.DbCommand = NovoComando(SQL, Conexao, Valores)
                Dim Valor As Object = Comando.ExecuteScalar()
                If Valor Is Nothing OrElse IsDBNull(Valor) Then Return 0
                Return CInt(Valor)
            End Using
        End Using
    End Function

End Class

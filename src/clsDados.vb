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

    ''' <summary>Parametros: pares nome, valor ("@codigo", 10, "@nome", "x"); Nothing e a data vazia (Date.MinValue) vão como null.</summary>
    Private Function NovoComando(ByVal SQL As String, ByVal Conexao As Common.DbConnection, ByVal Parametros() As Object) As Common.DbCommand
        Dim Comando As Common.DbCommand = Conexao.CreateCommand()
        Comando.CommandText = SQL
        For i As Integer = 0 To Parametros.Length - 2 Step 2
            Dim Parametro As Common.DbParameter = Comando.CreateParameter()
            Parametro.ParameterName = CStr(Parametros(i))
            Dim Valor As Object = Parametros(i + 1)
            If Valor Is Nothing OrElse (TypeOf Valor Is Date AndAlso CDate(Valor) = Date.MinValue) Then Valor = DBNull.Value
            Parametro.Value = Valor
            Comando.Parameters.Add(Parametro)
        Next
        Return Comando
    End Function

    Public Function RetornarDataSet(ByVal SQL As String, ByVal ParamArray Parametros() As Object) As DataSet
        Dim ds As New DataSet
        Using Conexao As Common.DbConnection = NovaConexao()
            Conexao.Open()
            Using Comando As Common.DbCommand = NovoComando(SQL, Conexao, Parametros)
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

    Public Function ExecutarComando(ByVal SQL As String, ByVal ParamArray Parametros() As Object) As Integer
        Using Conexao As Common.DbConnection = NovaConexao()
            Conexao.Open()
            Using Comando As Common.DbCommand = NovoComando(SQL, Conexao, Parametros)
                Return Comando.ExecuteNonQuery()
            End Using
        End Using
    End Function

    ''' <summary>O primeiro campo da primeira linha que a consulta devolve, como número; 0 quando não há linha.</summary>
    Public Function RetornarIdNumerico(ByVal SQL As String, ByVal ParamArray Parametros() As Object) As Integer
        Using Conexao As Common.DbConnection = NovaConexao()
            Conexao.Open()
            Using Comando As Common.DbCommand = NovoComando(SQL, Conexao, Parametros)
                Dim Valor As Object = Comando.ExecuteScalar()
                If Valor Is Nothing OrElse IsDBNull(Valor) Then Return 0
                Return CInt(Valor)
            End Using
        End Using
    End Function

End Class

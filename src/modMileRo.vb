Imports System.Globalization

''' <summary>Variáveis globais e rotinas comuns do sistema.</summary>
Public Module modMileRo

    ' Banco de dados: vSGBD = 1 MariaDB/MySQL, vSGBD = 0 PostgreSQL; as tabelas estão no esquema/banco cat.
    Public vSGBD As Integer = My.Settings.sgbd
    Public vIPServer As String = My.Settings.servidor
    Public vPortaBase As String = My.Settings.porta
    Public vUserBanco As String = My.Settings.usuariobanco
    Public vPswBanco As String = My.Settings.senhabanco
    Public vNomeEsquema As String = "cat."
    Public strConexao As String = MontaStringConexao()

    Public vGerarCodigo As Boolean = False
    Public vRunAtServer As Boolean = False
    Public vPathImagens As String = ""

    ' Usuário que entrou no sistema.
    Public varCodUsuario As Integer

    ''' <summary>Bytes (um hash) escritos em hexadecimal.</summary>
    Public Function ByteArrayToString(ByVal Bytes() As Byte) As String
        Dim Texto As New System.Text.StringBuilder(Bytes.Length * 2)
        For Each b As Byte In Bytes
            Texto.Append(b.ToString("x2"))
        Next
        Return Texto.ToString
    End Function

    Public Function MontaStringConexao() As String
        If vSGBD = 0 Then
            Return "Host=" & vIPServer & ";Port=" & vPortaBase & ";Username=" & vUserBanco & ";Password=" & vPswBanco & ";Database=cat"
        End If
        Return "server=" & vIPServer & ";port=" & vPortaBase & ";User Id=" & vUserBanco & ";password=" & vPswBanco & ";database=cat;Persist Security Info=True;Allow User Variables=True;Convert Zero Datetime=True;SslMode=None"
    End Function

    ''' <summary>Número digitado no formato do usuário (1.234,56) escrito no formato do SQL (1234.56).</summary>
    Public Function FormatoDecimalSql(ByVal Valor As Object) As String
        Dim Texto As String = If(Valor Is Nothing OrElse IsDBNull(Valor), "", CStr(Valor)).Trim
        If Texto = "" Then Return "0"
        Dim Numero As Decimal
        If Not Decimal.TryParse(Texto, NumberStyles.Any, CultureInfo.CurrentCulture, Numero) Then
            If Not Decimal.TryParse(Texto, NumberStyles.Any, CultureInfo.InvariantCulture, Numero) Then Return "0"
        End If
        Return Numero.ToString(CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Data entre aspas no formato do SQL ('aaaa-mm-dd'); null quando não há data.</summary>
    Public Function FormatoDataSql(ByVal Valor As Object) As String
        If Valor Is Nothing OrElse IsDBNull(Valor) Then Return "null"
        Dim Data As Date
        If TypeOf Valor Is Date Then
            Data = CDate(Valor)
        ElseIf Not Date.TryParse(CStr(Valor).Trim, Data) Then
            Return "null"
        End If
        If Data = Date.MinValue Then Return "null"
        Return "'" & Data.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & "'"
    End Function

    ''' <summary>Valor lógico no formato do banco: 1/0 no MariaDB, true/false no PostgreSQL.</summary>
    Public Function formatoBoleano(ByVal Valor As Boolean) As String
        If vSGBD = 0 Then Return If(Valor, "true", "false")
        Return If(Valor, "1", "0")
    End Function

End Module

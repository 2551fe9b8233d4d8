Imports System.Runtime.CompilerServices

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Connects the tests to this machine's MariaDB (port in MILERO_PORTA, else the one of the settings).</summary>
Public Module Banco
    Public Sub Conectar()
        Dim porta As String = Environment.GetEnvironmentVariable("MILERO_PORTA")
        If Not String.IsNullOrEmpty(porta) Then vPortaBase = porta
        strConexao = MontaStringConexao()
    End Sub

    Public Function Valor(ByVal SQL As String) As Object
        Conectar()
        Dim ds As DataSet = New clsDados().RetornarDataSet(SQL)
        If ds.Tables(0).Rows.Count = 0 Then Return Nothing
        Return ds.Tables(0).Rows(0)(0)
    End Function

    Public Sub Executar(ByVal SQL As String)
        Conectar()
        Call New clsDados().ExecutarComando(SQL)
    End Sub

    ''' <summary>A mark that makes a test's names its own. A letter first: the searches take a text that reads as a number (1234E567) for a code.</summary>
    Public Function Marca() As String
        Return "M" & Guid.NewGuid.ToString("N").Substring(0, 7).ToUpper
    End Function
End Module

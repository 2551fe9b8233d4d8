''' <summary>Referências comerciais e pessoais de um cliente (tabela tbclientereferencias).</summary>
Public Class clnclientereferencias

    Public Property codclientereferencia As Integer
    Public Property nomereferencia As String = ""
    Public Property tiporeferencia As String = ""
    Public Property nomecontato As String = ""
    Public Property departamento As String = ""
    Public Property cargo As String = ""
    Public Property telefone As String = ""
    Public Property email As String = ""
    Public Property tiporeferenciadada As String = ""
    Public Property datacontato As Date
    Public Property valor As Decimal
    Public Property dataadmissao As Date
    Public Property NumRegistros As Integer

    Public Sub buscar()
        Dim dd As New clsDados
        Dim ds As DataSet = dd.RetornarDataSet("select * from " & vNomeEsquema & "tbclientereferencias where codclientereferencia=@p0", codclientereferencia)
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros = 0 Then Exit Sub
        Dim r As DataRow = ds.Tables(0).Rows(0)
        If Not IsDBNull(r("nomereferencia")) Then nomereferencia = r("nomereferencia")
        If Not IsDBNull(r("tiporeferencia")) Then tiporeferencia = r("tiporeferencia")
        If Not IsDBNull(r("nomecontato")) Then nomecontato = r("nomecontato")
        If Not IsDBNull(r("departamento")) Then departamento = r("departamento")
        If Not IsDBNull(r("cargo")) Then cargo = r("cargo")
        If Not IsDBNull(r("telefone")) Then telefone = r("telefone")
        If Not IsDBNull(r("email")) Then email = r("email")
        If Not IsDBNull(r("tiporeferenciadada")) Then tiporeferenciadada = r("tiporeferenciadada")
        If Not IsDBNull(r("datacontato")) Then datacontato = r("datacontato")
        If Not IsDBNull(r("valor")) Then valor = r("valor")
        If Not IsDBNull(r("dataadmissao")) Then dataadmissao = r("dataadmissao")
    End Sub

    Public Sub excluir()
        Dim dd As New clsDados
        dd.ExecutarComando("delete from " & vNomeEsquema & "tbclientereferencias where codclientereferencia=@p0", codclientereferencia)
    End Sub

End Class

''' <summary>Horários de atendimento da agenda e dos chamados (tabela tbhorarios), cada um com seu período de vigência.</summary>
Public Class clnHorarios

    Public Property horario As String = ""
    Public Property NumRegistros As Integer

    ' Vigente no dia: sem data inicial ou iniciada até o dia, e sem data final ou terminada depois dele.
    Private Const Vigente As String = " (vigenciainicial is null or vigenciainicial <= @p0) and (vigenciafinal is null or vigenciafinal >= @p0) "

    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim dd As New clsDados
        Return dd.RetornarDataSet("select * from " & vNomeEsquema & "tbhorarios where " & Campo & " " & Parametro & " @p0", clsDados.ValorDoLiteral(Valor))
    End Function

    ''' <summary>Os horários vigentes no dia pData, em ordem.</summary>
    Public Function PesquisarVigente(ByVal pData As String) As DataSet
        Dim dd As New clsDados
        Return dd.RetornarDataSet("select * from " & vNomeEsquema & "tbhorarios where" & Vigente & "order by horario", CDate(pData).Date)
    End Function

    ''' <summary>O horário vigente hoje em que cai a hora atual (o último que já começou).</summary>
    Public Sub BuscarAtual()
        Dim dd As New clsDados
        Dim ds As DataSet = dd.RetornarDataSet("select horario from " & vNomeEsquema & "tbhorarios where" & Vigente & "and horario <= @p1 order by horario desc limit 1",
                                               Date.Today, Now.ToString("HH:mm"))
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros > 0 Then horario = ds.Tables(0).Rows(0)("horario").ToString
    End Sub

End Class

Partial Public Class clnParametros
    ''' <summary>
    ''' Writes the settings row idparametro (created when missing): every column of tbparametros that
    ''' names a property of this class receives that property, as Buscar reads them.
    ''' </summary>
    Public Sub Editar()
        Dim Dados As New clsDados
        If Dados.RetornarNumero("Select count(*) From cat.tbparametros Where idparametro = @p0", idparametro) = 0 Then
            Dados.ExecutarComando("Insert Into cat.tbparametros (idparametro) Values (@p0)", idparametro)
        End If
        Dim Campos As New List(Of String)
        Dim Valores As New List(Of Object)
        For Each Coluna As DataColumn In Dados.RetornarDataSet("Select * From cat.tbparametros Where 1 = 0").Tables(0).Columns
            Dim Propriedade As Reflection.PropertyInfo = Me.GetType.GetProperty(Coluna.ColumnName,
                Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
            If Propriedade IsNot Nothing AndAlso Coluna.ColumnName.ToLower <> "idparametro" Then
                Campos.Add(Coluna.ColumnName & " = @p" & Valores.Count)
                Valores.Add(Propriedade.GetValue(Me))
            End If
        Next
        Valores.Add(idparametro)
        Dados.ExecutarComando("Update cat.tbparametros Set " & String.Join(", ", Campos) & " Where idparametro = @p" & (Valores.Count - 1), Valores.ToArray)
    End Sub
End Class

Partial Public Class clnParametros
    ''' <summary>
    ''' Reads the settings row where Campo = ValorAProcurar (the callers pass idparametro = 1). Each
    ''' column that names a property of this class is copied into it; a NULL column leaves the
    ''' property as it was. NumRegistros receives the row count.
    ''' </summary>
    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim ds As DataSet = New clsDados().RetornarDataSet("Select * From cat.tbparametros Where " & Campo & " = @p0", ValorAProcurar)
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros = 0 Then Exit Sub
        For Each Coluna As DataColumn In ds.Tables(0).Columns
            Dim Propriedade As Reflection.PropertyInfo = Me.GetType.GetProperty(Coluna.ColumnName,
                Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
            If Propriedade IsNot Nothing AndAlso Propriedade.CanWrite AndAlso Not IsDBNull(ds.Tables(0).Rows(0)(Coluna)) Then
                CallByName(Me, Propriedade.Name, CallType.Let, ds.Tables(0).Rows(0)(Coluna))
            End If
        Next
    End Sub
End Class

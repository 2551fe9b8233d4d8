''' <summary>
''' A record of a table given by name, with the fields by column name (Item); the key is the
''' first column. Serves the simple tables that have no class of their own (tbramoatuacao, tbcausas,
''' tbsolucoes, tbdefeitos, tbgrupousuarios ...) and is the base of the small tables' classes.
''' </summary>
Public Class clnTabelas

    Private mtabela As String
    Private mcolunas As DataColumnCollection
    Private mcampos As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
    Private mcodigo As Integer
    Private mNumRegistros As Double

    Public Sub New(ByVal pTabela As String)
        mtabela = pTabela.ToLower
    End Sub

    ''' <summary>The record's key value.</summary>
    Public Property codigo() As Integer
        Get
            Return mcodigo
        End Get
        Set(ByVal value As Integer)
            mcodigo = value
        End Set
    End Property

    Public Property NumRegistros() As Double
        Get
            Return mNumRegistros
        End Get
        Set(ByVal value As Double)
            mNumRegistros = value
        End Set
    End Property

    ''' <summary>The value of a column (Nothing when null or not read); only the columns given go to Gravar and Editar.</summary>
    Default Public Property Item(ByVal Coluna As String) As Object
        Get
            Dim Valor As Object = Nothing
            mcampos.TryGetValue(Coluna, Valor)
            Return Valor
        End Get
        Set(ByVal value As Object)
            mcampos(Coluna) = value
        End Set
    End Property

    ''' <summary>The table's columns; the first is the key.</summary>
    Public ReadOnly Property Colunas() As DataColumnCollection
        Get
            If mcolunas Is Nothing Then
                Dim dd As New clsDados
                mcolunas = dd.RetornarDataSet("select * from " & vNomeEsquema & mtabela & " where 1 = 0").Tables(0).Columns
            End If
            Return mcolunas
        End Get
    End Property

    Public ReadOnly Property campocodigo() As String
        Get
            Return Colunas(0).ColumnName
        End Get
    End Property

    Public Sub Buscar()
        Dim dd As New clsDados
        Dim ds As DataSet = dd.RetornarDataSet("select * from " & vNomeEsquema & mtabela & " where " & campocodigo & " = @p0", mcodigo)
        NumRegistros = ds.Tables(0).Rows.Count
        mcampos.Clear()
        If NumRegistros > 0 Then
            For Each Coluna As DataColumn In ds.Tables(0).Columns
                If Not IsDBNull(ds.Tables(0).Rows(0)(Coluna)) Then mcampos(Coluna.ColumnName) = ds.Tables(0).Rows(0)(Coluna)
            Next
        End If
    End Sub

    ''' <summary>The table's largest code.</summary>
    Public Function BuscarCod() As Integer
        Dim dd As New clsDados
        Return dd.RetornarNumero("select max(" & campocodigo & ") from " & vNomeEsquema & mtabela)
    End Function

    ''' <summary>Inserts the given fields; the key comes from the database, or from the table when vGerarCodigo is set.</summary>
    Public Sub Gravar()
        mcampos.Remove(campocodigo)
        If vGerarCodigo Then
            mcodigo = BuscarCod() + 1
            mcampos(campocodigo) = mcodigo
        End If
        Dim Nomes As New List(Of String)(mcampos.Keys)
        Dim Parametros As New List(Of String)
        For i As Integer = 0 To Nomes.Count - 1
            Parametros.Add("@p" & i)
        Next
        Dim dd As New clsDados
        dd.ExecutarComando("insert into " & vNomeEsquema & mtabela & " (" & String.Join(", ", Nomes) & ") values (" & String.Join(", ", Parametros) & ")", New List(Of Object)(mcampos.Values).ToArray)
    End Sub

    ''' <summary>Writes the given fields into the record with the code.</summary>
    Public Sub Editar()
        mcampos.Remove(campocodigo)
        Dim Atribuicoes As New List(Of String)
        Dim Valores As New List(Of Object)(mcampos.Values)
        For Each Nome As String In mcampos.Keys
            Atribuicoes.Add(Nome & " = @p" & Atribuicoes.Count)
        Next
        Valores.Add(mcodigo)
        Dim dd As New clsDados
        dd.ExecutarComando("update " & vNomeEsquema & mtabela & " set " & String.Join(", ", Atribuicoes) & " where " & campocodigo & " = @p" & Atribuicoes.Count, Valores.ToArray)
    End Sub

    Public Sub Excluir()
        Dim dd As New clsDados
        dd.ExecutarComando("delete from " & vNomeEsquema & mtabela & " where " & campocodigo & " = @p0", mcodigo)
    End Sub

End Class

''' <summary>
''' Holds one row of the cat.tbecf table (idecf, numserie, numcaixa) and moves it to and from the
''' database through clsDados by building SQL text. Buscar fills the properties from the first
''' matching row and records in NumRegistros how many rows matched. Gravar inserts the current
''' numserie and numcaixa without an idecf. Editar and Excluir act on the row whose idecf the object
''' holds now, so idecf has to be loaded by Buscar or assigned before either is called. Pesquisar
''' returns the matching rows as a DataSet instead of filling the object.
''' </summary>
Public Class clnEcf
    Private midecf As Integer
    Public Property idecf() As Integer
        Get
            Return midecf
        End Get
        Set(ByVal Value As Integer)
            midecf = Value
        End Set
    End Property
    Private mnumserie As String
    Public Property numserie() As String
        Get
            Return mnumserie
        End Get
        Set(ByVal Value As String)
            mnumserie = Value
        End Set
    End Property
    Private mnumcaixa As Integer
    Public Property numcaixa() As Integer
        Get
            Return mnumcaixa
        End Get
        Set(ByVal Value As Integer)
            mnumcaixa = Value
        End Set
    End Property
    Private mNumRegistros As Double
    Public Property NumRegistros() As Double
        Get
            Return mNumRegistros
        End Get
        Set(ByVal value As Double)
            mNumRegistros = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the largest idecf now stored, read from the top row of a descending sort. When
    ''' clsDados yields 0, as for an empty table, 1 is returned instead.
    ''' </summary>
    Public Function BuscarCod() As Integer
        Dim SQL As String
        SQL = "Select idecf From cat.tbecf order by idecf desc limit 1"
        Dim Dados As New clsDados
        BuscarCod = Dados.RetornarIdNumerico(SQL)
        If BuscarCod = 0 Then
            BuscarCod = 1
        End If
    End Function
    Public Sub Buscar(ByVal Campo As String, ByVal ValorAProcurar As Object)
        Dim SQL As String
        Dim dt As DataSet

        ' The runtime type of the value decides the quoting. Buscar("numserie", "AB'1") gives
        ' numserie='AB1' with its quotes stripped, while Buscar("numcaixa", 3) gives numcaixa=3
        ' unquoted. Campo is inserted as raw text.
        If ValorAProcurar.GetType.ToString = "System.String" Or ValorAProcurar.GetType.ToString = "System.Char" Then
            SQL = "Select * From cat.tbecf Where " & Campo & "='" & Replace(ValorAProcurar.ToString, "'", "") & "'"
        Else
            SQL = "Select * From cat.tbecf Where " & Campo & "=" & ValorAProcurar & ""
        End If
        ' An empty string leaves the literal as ''; any other value has doubled quotes in the
        ' statement collapsed to one.
        If ValorAProcurar.ToString <> "" Then SQL = Replace(SQL, "''", "'")
        Dim objDados As New clsDados
        dt = objDados.RetornarDataSet(SQL)
        ' Only the first row is copied, so NumRegistros is how the caller learns whether anything
        ' matched and how many rows did.
        NumRegistros = dt.Tables(0).Rows.Count
        If NumRegistros > 0 Then
            ' A DBNull column leaves the property's earlier value in place rather than clearing
            ' it.
            If Not IsDBNull(dt.Tables(0).Rows(0).Item("idecf")) Then
                idecf = dt.Tables(0).Rows(0).Item("idecf")
            End If
            If Not IsDBNull(dt.Tables(0).Rows(0).Item("numserie")) Then
                numserie = dt.Tables(0).Rows(0).Item("numserie")
            End If
            If Not IsDBNull(dt.Tables(0).Rows(0).Item("numcaixa")) Then
                numcaixa = dt.Tables(0).Rows(0).Item("numcaixa")
            End If

        End If
    End Sub
    Public Sub Gravar()
        Dim SQL As New System.Text.StringBuilder
        SQL.Append("insert into cat.tbecf ")
        SQL.Append(" (")
        SQL.Append("numserie")
        SQL.Append(", ")
        SQL.Append("numcaixa")
        SQL.Append(") ")
        SQL.Append(" VALUES (")
        ' Single quotes in numserie are removed, not escaped, so the stored text can differ from
        ' the property.
        SQL.Append("'" & Replace(mnumserie, "'", "") & "'")
        SQL.Append(", ")
        SQL.Append("" & mnumcaixa & "")
        SQL.Append(");")

        Dim Dados As New clsDados
        Dados.ExecutarComando(SQL.ToString)
    End Sub
    Public Sub Editar()
        Dim SQL As New System.Text.StringBuilder
        SQL.Append("Update cat.tbecf ")
        SQL.Append("set ")
        SQL.Append("numserie=")
        SQL.Append("'" & Replace(mnumserie, "'", "") & "'")
        SQL.Append(", ")
        SQL.Append("numcaixa=")
        SQL.Append("" & mnumcaixa & "")

        ' Only the row matching the idecf held on the object right now is changed.
        SQL.Append(" where idecf=")
        SQL.Append("" & midecf & ";")

        Dim Dados As New clsDados
        Dados.ExecutarComando(SQL.ToString)
    End Sub
    Public Sub Excluir()
        Dim SQL As New System.Text.StringBuilder
        SQL.Append("Delete From cat.tbecf ")

        SQL.Append(" where idecf=")
        SQL.Append("" & midecf & ";")
        Dim Dados As New clsDados
        Dados.ExecutarComando(SQL.ToString)

    End Sub
    Public Function Pesquisar(ByVal Campo As String, ByVal Parametro As String, ByVal Valor As String, ByVal tipo As String) As DataSet
        Dim SQL As New System.Text.StringBuilder

        ' Campo and the comparison operator in Parametro are spliced in as text. The search value
        ' travels as parameter @p0 after conversion by clsDados.ValorDoLiteral.
        SQL.Append("Select * From cat.tbecf ")
        SQL.Append("where " & Campo & " ")
        SQL.Append(Parametro & " ")
        SQL.Append("@p0")

        Dim Dt As DataSet
        Dim Dados As New clsDados
        Dt = Dados.RetornarDataSet(SQL.ToString, clsDados.ValorDoLiteral(Valor))
        Return Dt
    End Function

End Class

''' <summary>
''' Tabelas simples de código e descrição que não têm classe própria (tbramoatuacao, tbcausas,
''' tbsolucoes, tbdefeitos, tbgrupousuarios ...): a tabela vem pelo nome, o código é a primeira
''' coluna dela e a descrição a coluna descricao.
''' </summary>
Public Class clnTabelas

    Private mtabela As String
    Private mcampocodigo As String
    Private mcodigo As Integer
    Private mdescricao As String
    Private mNumRegistros As Double

    Public Sub New(ByVal pTabela As String)
        mtabela = pTabela.ToLower
    End Sub

    Public Property codigo() As Integer
        Get
            Return mcodigo
        End Get
        Set(ByVal value As Integer)
            mcodigo = value
        End Set
    End Property

    Public Property descricao() As String
        Get
            Return mdescricao
        End Get
        Set(ByVal value As String)
            mdescricao = value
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

    ''' <summary>Nome da primeira coluna da tabela, a do código.</summary>
    Public ReadOnly Property campocodigo() As String
        Get
            If mcampocodigo Is Nothing Then
                Dim dd As New clsDados
                mcampocodigo = dd.RetornarDataSet("select * from " & vNomeEsquema & mtabela & " where 1 = 0").Tables(0).Columns(0).ColumnName
            End If
            Return mcampocodigo
        End Get
    End Property

    Public Sub Buscar()
        Dim dd As New clsDados
        Dim ds As DataSet = dd.RetornarDataSet("select * from " & vNomeEsquema & mtabela & " where " & campocodigo & " = @p0", mcodigo)
        NumRegistros = ds.Tables(0).Rows.Count
        If NumRegistros > 0 Then
            descricao = ""
            If Not IsDBNull(ds.Tables(0).Rows(0)("descricao")) Then descricao = ds.Tables(0).Rows(0)("descricao")
        End If
    End Sub

    ''' <summary>O maior código da tabela.</summary>
    Public Function BuscarCod() As Integer
        Dim dd As New clsDados
        Return dd.RetornarIdNumerico("select max(" & campocodigo & ") from " & vNomeEsquema & mtabela)
    End Function

    Public Sub Gravar()
        Dim dd As New clsDados
        If vGerarCodigo Then
            mcodigo = BuscarCod() + 1
            dd.ExecutarComando("insert into " & vNomeEsquema & mtabela & " (" & campocodigo & ", descricao) values (@p0, @p1)", mcodigo, mdescricao)
        Else
            dd.ExecutarComando("insert into " & vNomeEsquema & mtabela & " (descricao) values (@p0)", mdescricao)
        End If
    End Sub

    Public Sub Editar()
        Dim dd As New clsDados
        dd.ExecutarComando("update " & vNomeEsquema & mtabela & " set descricao = @p0 where " & campocodigo & " = @p1", mdescricao, mcodigo)
    End Sub

    Public Sub Excluir()
        Dim dd As New clsDados
        dd.ExecutarComando("delete from " & vNomeEsquema & mtabela & " where " & campocodigo & " = @p0", mcodigo)
    End Sub

End Class

Public Class frmMunicipio

    Public Sub New()
        InitializeComponent()
        ' The city code is the IBGE one, typed by the user.
        CodigoInformado = True
    End Sub

    Protected Overrides Function NovoDados() As Object
        Return New clnmunicipio
    End Function

    Protected Overrides ReadOnly Property CampoChave() As String
        Get
            Return "codmunibge"
        End Get
    End Property

    Protected Overrides Sub Buscar(ByVal Dados As Object, ByVal Codigo As String)
        Dados.codmunibge = Codigo
        Dados.buscar()
    End Sub

End Class

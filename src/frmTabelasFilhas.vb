''' <summary>
''' Register of the tables that belong to another one, chosen by the Tag: brands/models of a
''' manufacturer (TBMARCAMODELO) and sub-groups of a product group (TBSUBGRUPOPRODUTO).
''' </summary>
Public Class frmTabelasFilhas

    ''' <summary>
    ''' Tag picks the window caption and the parent list shown above the fields; UCase makes the
    ''' match case-insensitive, and a Tag matching neither case sets neither.
    ''' </summary>
    Protected Overrides Sub Preparar()
        Select Case UCase(Tag)
            Case "TBMARCAMODELO"
                Text = "Marcas/Modelos de Produtos"
                Lista("Fabricante:", 10, 100, 300, "tbfabricante", "codfabricante", "nomefabricante")
            Case "TBSUBGRUPOPRODUTO"
                Text = "Sub-Grupos de Produtos"
                Lista("Grupo:", 10, 100, 300, "tbgrupoproduto", "codgrupoproduto", "descricao")
        End Select
    End Sub

    ''' <summary>
    ''' Every Tag other than TBSUBGRUPOPRODUTO, unknown ones included, gets a clnmarcamodelo.
    ''' </summary>
    Protected Overrides Function NovoDados() As Object
        If UCase(Tag) = "TBSUBGRUPOPRODUTO" Then Return New clnsubgrupoproduto
        Return New clnmarcamodelo
    End Function

    Protected Overrides Sub Buscar(ByVal Dados As Object, ByVal Codigo As String)
        ' The key property named by CampoChave is set late-bound, and CInt throws when Codigo is
        ' not numeric.
        CallByName(Dados, CampoChave, CallType.Let, CInt(Codigo))
        If TypeOf Dados Is clnmarcamodelo Then
            Dados.buscar()
        Else
            ' Sub-groups are searched by passing the field and value instead of relying on the
            ' preset key.
            Dados.buscarPorCampo(CampoChave, CInt(Codigo))
        End If
    End Sub

    Protected Overrides Function Critica() As String
        Dim Erros As String = MyBase.Critica()
        ' A blank parent label means no parent was chosen, and the message is added to the base
        ' errors.
        If UCase(Tag) = "TBMARCAMODELO" AndAlso GroupBox1.Controls("lblcodfabricante").Text = "" Then Erros &= "Fabricante é obrigatório" & Environment.NewLine
        If UCase(Tag) = "TBSUBGRUPOPRODUTO" AndAlso GroupBox1.Controls("lblcodgrupoproduto").Text = "" Then Erros &= "Grupo é obrigatório" & Environment.NewLine
        Return Erros
    End Function

End Class

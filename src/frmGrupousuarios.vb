''' <summary>
''' Grupos de usuários e o que cada grupo pode fazer em cada formulário do sistema (tbalcadasgrupo);
''' frmUsuario dá ao usuário as permissões do seu grupo.
''' </summary>
Public Class frmGrupousuarios

    Protected Overrides Function NovoDados() As Object
        Return New clnTabelas("tbgrupousuarios")
    End Function

    ''' <summary>Mostra o grupo e suas permissões, com uma linha, ainda sem nada permitido, para cada formulário que não tinha.</summary>
    Protected Overrides Function Carregar(ByVal Codigo As String) As Boolean
        If Not MyBase.Carregar(Codigo) Then Return False
        Dim dd As New clsDados
        Dim Novos As DataSet = dd.RetornarDataSet("select idformulario from cat.tbformularios where idformulario not in " &
                                                  "(select idformulario from cat.tbalcadasgrupo where idgrupousuario = @p0)", CInt(Codigo))
        For Each Formulario As DataRow In Novos.Tables(0).Rows
            Dim Alcada As New clnAlcadasgrupo
            Alcada.idgrupousuario = CInt(Codigo)
            Alcada.idformulario = Formulario("idformulario")
            Alcada.Gravar()
        Next
        Dim Alcadas As New clnAlcadasgrupo
        dgvAlcadas.DataSource = Alcadas.PesquisarGridAlcadaGrupo("tbalcadasgrupo.idgrupousuario", "=", CInt(Codigo).ToString, "System.Integer").Tables(0)
        Return True
    End Function

    Protected Overrides Sub Alterar(ByVal Codigo As String)
        MyBase.Alterar(Codigo)
        dgvAlcadas.EndEdit()
        For Each Linha As DataGridViewRow In dgvAlcadas.Rows
            Dim Alcada As New clnAlcadasgrupo
            Dim Permissoes As DataRowView = Linha.DataBoundItem
            Alcada.acessar = Permissoes("acessar")
            Alcada.incluir = Permissoes("incluir")
            Alcada.alterar = Permissoes("alterar")
            Alcada.excluir = Permissoes("excluir")
            Alcada.imprimir = Permissoes("imprimir")
            Alcada.outro = Permissoes("outro")
            Alcada.Editar(Permissoes("idalcadagrupo").ToString)
        Next
    End Sub

    Protected Overrides Sub Excluir(ByVal Codigo As String)
        For Each Linha As DataGridViewRow In dgvAlcadas.Rows
            Dim Alcada As New clnAlcadasgrupo
            Alcada.idalcadagrupo = CType(Linha.DataBoundItem, DataRowView)("idalcadagrupo")
            Alcada.ExcluirReg()
        Next
        MyBase.Excluir(Codigo)
    End Sub

    ''' <summary>Sem grupo na tela, a lista de permissões fica vazia.</summary>
    Private Sub txtCodigo_TextChanged(sender As Object, e As EventArgs) Handles txtCodigo.TextChanged
        If Not IsNumeric(txtCodigo.Text) Then dgvAlcadas.DataSource = Nothing
    End Sub

End Class

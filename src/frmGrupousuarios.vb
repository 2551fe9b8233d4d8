''' <summary>
''' User groups and what each group may do in each form of the system (tbalcadasgrupo);
''' frmUsuario gives a user the permissions of the user's group.
''' </summary>
Public Class frmGrupousuarios

    ''' <summary>
    ''' The data object is a clnTabelas built over the tbgrupousuarios table.
    ''' </summary>
    Protected Overrides Function NovoDados() As Object
        Return New clnTabelas("tbgrupousuarios")
    End Function

    ''' <summary>Shows the group and its permissions, adding a line, with nothing allowed yet, for each form that had none.</summary>
    Protected Overrides Function Carregar(ByVal Codigo As String) As Boolean
        ' The base load runs first; when it fails, nothing is seeded or shown. Codigo must convert
        ' with CInt, so a non-numeric code throws.
        If Not MyBase.Carregar(Codigo) Then Return False
        Dim dd As New clsDados
        ' Selects each form in cat.tbformularios with no tbalcadasgrupo row for this group, so
        ' after the loop every form has at least one row for it.
        Dim Novos As DataSet = dd.RetornarDataSet("select idformulario from cat.tbformularios where idformulario not in " &
                                                  "(select idformulario from cat.tbalcadasgrupo where idgrupousuario = @p0)", CInt(Codigo))
        For Each Formulario As DataRow In Novos.Tables(0).Rows
            Dim Alcada As New clnAlcadasgrupo
            Alcada.idgrupousuario = CInt(Codigo)
            Alcada.idformulario = Formulario("idformulario")
            Alcada.Gravar()
        Next
        Dim Alcadas As New clnAlcadasgrupo
        ' Clearing first keeps a reload of the same group from appending the rows again.
        dgvAlcadas.Rows.Clear()
        For Each Alcada As DataRow In Alcadas.PesquisarGridAlcadaGrupo("tbalcadasgrupo.idgrupousuario", "=", CInt(Codigo).ToString, "System.Integer").Tables(0).Rows
            ' Values go in grid column order: id, form description, the six flags, then the
            ' other-action description.
            dgvAlcadas.Rows.Add(Alcada("idalcadagrupo"), Alcada("descricaoform"), CBool(Alcada("acessar")), CBool(Alcada("incluir")), CBool(Alcada("alterar")),
                                CBool(Alcada("excluir")), CBool(Alcada("imprimir")), CBool(Alcada("outro")), Alcada("descricaooutro"))
        Next
        Return True
    End Function

    Protected Overrides Sub Alterar(ByVal Codigo As String)
        MyBase.Alterar(Codigo)
        ' EndEdit commits a checkbox still in edit mode, so its last click is included below.
        dgvAlcadas.EndEdit()
        For Each Linha As DataGridViewRow In dgvAlcadas.Rows
            Dim Alcada As New clnAlcadasgrupo
            ' Each checkbox is stored as 1 or 0 and saved by the row's idalcadagrupo;
            ' descricaooutro is not written back.
            Alcada.acessar = If(CBool(Linha.Cells("acessar").Value), 1, 0)
            Alcada.incluir = If(CBool(Linha.Cells("incluir").Value), 1, 0)
            Alcada.alterar = If(CBool(Linha.Cells("alterar").Value), 1, 0)
            Alcada.excluir = If(CBool(Linha.Cells("excluir").Value), 1, 0)
            Alcada.imprimir = If(CBool(Linha.Cells("imprimir").Value), 1, 0)
            Alcada.outro = If(CBool(Linha.Cells("outro").Value), 1, 0)
            Alcada.Editar(Linha.Cells("idalcadagrupo").Value.ToString)
        Next
    End Sub

    Protected Overrides Sub Excluir(ByVal Codigo As String)
        ' Only the rows now in the grid are deleted, and they go before the group itself.
        For Each Linha As DataGridViewRow In dgvAlcadas.Rows
            Dim Alcada As New clnAlcadasgrupo
            Alcada.idalcadagrupo = Linha.Cells("idalcadagrupo").Value
            Alcada.ExcluirReg()
        Next
        MyBase.Excluir(Codigo)
    End Sub

    ''' <summary>With no group on screen, the permission list is empty.</summary>
    Private Sub txtCodigo_TextChanged(sender As Object, e As EventArgs) Handles txtCodigo.TextChanged
        If Not IsNumeric(txtCodigo.Text) Then dgvAlcadas.Rows.Clear()
    End Sub

End Class

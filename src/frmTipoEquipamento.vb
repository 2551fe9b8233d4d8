''' <summary>
''' Register form whose only override hands the base a new clnTipoEquipamento.
''' </summary>
Public Class frmTipoEquipamento

    Protected Overrides Function NovoDados() As Object
        Return New clnTipoEquipamento
    End Function

End Class

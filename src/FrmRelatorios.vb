''' <summary>
''' Register of tbrelatorios: its data class is a clnTabelas over that table.
''' </summary>
Public Class FrmRelatorios

    Protected Overrides Function NovoDados() As Object
        Return New clnTabelas("tbrelatorios")
    End Function

End Class

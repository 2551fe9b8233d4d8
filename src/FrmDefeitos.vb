''' <summary>
''' Register of tbdefeitos: its data class is a clnTabelas over that table.
''' </summary>
Public Class FrmDefeitos

    Protected Overrides Function NovoDados() As Object
        Return New clnTabelas("tbdefeitos")
    End Function

End Class

''' <summary>
''' Register form whose only override hands the base a new clnTamanho.
''' </summary>
Public Class frmTamanho

    Protected Overrides Function NovoDados() As Object
        Return New clnTamanho
    End Function

End Class

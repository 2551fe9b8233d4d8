''' <summary>
''' Register form whose only override hands the base a new clnTribipi.
''' </summary>
Public Class frmTribipi

    Protected Overrides Function NovoDados() As Object
        Return New clnTribipi
    End Function

End Class

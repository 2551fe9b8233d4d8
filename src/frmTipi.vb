''' <summary>
''' Register form whose only override hands the base a new clnTipi.
''' </summary>
Public Class frmTipi

    Protected Overrides Function NovoDados() As Object
        Return New clnTipi
    End Function

End Class

''' <summary>
''' Register form whose only override hands the base a new clnTribpis.
''' </summary>
Public Class frmTribpis

    Protected Overrides Function NovoDados() As Object
        Return New clnTribpis
    End Function

End Class

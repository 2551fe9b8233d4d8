''' <summary>
''' Register form whose only override hands the base a new clnTribcofins.
''' </summary>
Public Class frmTribcofins

    Protected Overrides Function NovoDados() As Object
        Return New clnTribcofins
    End Function

End Class

''' <summary>
''' Register form whose only override hands the base a new clnTipodocumento.
''' </summary>
Public Class frmTipodocumento

    Protected Overrides Function NovoDados() As Object
        Return New clnTipodocumento
    End Function

End Class

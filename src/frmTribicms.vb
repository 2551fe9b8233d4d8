''' <summary>
''' Register form whose only override hands the base a new clnTribicms.
''' </summary>
Public Class frmTribicms

    Protected Overrides Function NovoDados() As Object
        Return New clnTribicms
    End Function

End Class

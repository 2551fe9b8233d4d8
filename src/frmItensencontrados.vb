''' <summary>
''' Supplies a new clnItensencontrados whenever the inherited form asks NovoDados for its data
''' object.
''' </summary>
Public Class frmItensencontrados

    Protected Overrides Function NovoDados() As Object
        Return New clnItensencontrados
    End Function

End Class

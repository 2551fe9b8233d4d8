''' <summary>
''' Supplies a new clnItenschk whenever the inherited form asks NovoDados for its data object.
''' </summary>
Public Class frmItenschk

    Protected Overrides Function NovoDados() As Object
        Return New clnItenschk
    End Function

End Class

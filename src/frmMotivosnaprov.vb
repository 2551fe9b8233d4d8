''' <summary>
''' Supplies a new clnMotivosnaprov whenever the inherited form asks NovoDados for its data object.
''' </summary>
Public Class frmMotivosnaprov

    Protected Overrides Function NovoDados() As Object
        Return New clnMotivosnaprov
    End Function

End Class

''' <summary>
''' Overrides the inherited NovoDados so that each call returns a new clnEncargos as the form's data
''' object.
''' </summary>
Public Class frmEncargos

    Protected Overrides Function NovoDados() As Object
        Return New clnEncargos
    End Function

End Class

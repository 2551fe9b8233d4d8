''' <summary>
''' Overrides the inherited NovoDados so that each call returns a new clnCores as the form's data
''' object.
''' </summary>
Public Class frmCores

    Protected Overrides Function NovoDados() As Object
        Return New clnCores
    End Function

End Class

''' <summary>
''' NovoDados supplies a new clnHorarios as this form's data object.
''' </summary>
Public Class frmHorarios

    Protected Overrides Function NovoDados() As Object
        Return New clnHorarios
    End Function

End Class

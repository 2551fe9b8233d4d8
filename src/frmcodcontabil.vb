''' <summary>
''' NovoDados hands the inherited screen a new clnCodcontabil as its data object.
''' </summary>
Public Class frmcodcontabil

    Protected Overrides Function NovoDados() As Object
        Return New clnCodcontabil
    End Function

End Class

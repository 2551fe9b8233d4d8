''' <summary>
''' Supplies a new clnStatus whenever the form's NovoDados override is called.
''' </summary>
Public Class frmStatus

    Protected Overrides Function NovoDados() As Object
        Return New clnStatus
    End Function

End Class

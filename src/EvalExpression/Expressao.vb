Namespace EvalExpression

''' <summary>
''' Expressions are marshalled by reference, so lists handed to an executor in another domain stay
''' in the caller's domain and are reached through a proxy.
''' </summary>
Public MustInherit Class Expressao
    Inherits MarshalByRefObject

    Public posicao As Integer = 0

    Public MustOverride Function Execute() As Double

End Class

Public MustInherit Class Unario
    Inherits Expressao

    Public exp As Expressao

    Public MustOverride Overrides Function Execute() As Double
    Public MustOverride Overloads Function Execute(ByVal val As Double) As Double

End Class


Public Class AbrePar
    Inherits Expressao

    Public Sub New(ByVal posicao As Integer)
        Me.posicao = posicao
    End Sub

    Public Overrides Function Execute() As Double
        ' Evaluates to the constant 1, whatever its position.
        Return 1
    End Function
End Class
End Namespace

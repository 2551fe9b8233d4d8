Namespace EvalExpression
''' <summary>
''' It derives from MarshalByRefObject, so a subclass created in another domain is used through a
''' proxy. Load must be called before Execute.
''' </summary>
Public MustInherit Class ExecutorDeAssembly
    Inherits System.MarshalByRefObject

    Public MustOverride Sub Load(ByVal fileName As String, ByVal typeName As String, domainOriginal As System.AppDomain)

    Public MustOverride Function Execute(ByVal lista As List(Of Expressao)) As Double

End Class
End Namespace

Imports MileRo.EvalExpression

Namespace AppDomainLoader
''' <summary>
''' The type that a DLL of formula functions exposes: ExecutorDeExpressao creates it by name and passes it
''' the terms of the expression and the source domain.
''' </summary>
Public Interface IExecutorDeDll
    Function Execute(ByVal lista As List(Of Expressao), ByVal domainOriginal As AppDomain) As Double
End Interface
End Namespace

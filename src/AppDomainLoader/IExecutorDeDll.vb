Imports MileRo.EvalExpression

Namespace AppDomainLoader
''' <summary>
''' O tipo que uma dll de funções das fórmulas expõe: ExecutorDeExpressao cria-o pelo nome e lhe passa
''' os termos da expressão e o domínio de origem.
''' </summary>
Public Interface IExecutorDeDll
    Function Execute(ByVal lista As List(Of Expressao), ByVal domainOriginal As AppDomain) As Double
End Interface
End Namespace

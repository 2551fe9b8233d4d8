Imports MileRo.EvalExpression

Namespace AppDomainLoader
Public Class ExecutorDeExpressao
    Inherits MileRo.EvalExpression.ExecutorDeAssembly

    Private assembly As System.Reflection.Assembly
    Private domainOriginal As AppDomain
    Private typeName As String

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Sub Load(ByVal p_fileName As String, ByVal p_typeName As String, p_domainOriginal As AppDomain)
        Me.domainOriginal = p_domainOriginal
        Me.typeName = p_typeName
        ' Appending ".dll" and then dropping the extension leaves a bare assembly name, e.g.
        ' "C:\calc\Soma" gives "Soma", which the domain running this object then resolves.
        Dim assemblyName As String = System.IO.Path.GetFileNameWithoutExtension(p_fileName & ".dll")
        Me.assembly = System.AppDomain.CurrentDomain.Load(assemblyName)
    End Sub

    Public Overrides Function Execute(ByVal lista As List(Of Expressao)) As Double
        ' CreateInstance yields Nothing for a type name it cannot find, and the check below turns
        ' that into an exception.
        Dim processor As IExecutorDeDll = Me.assembly.CreateInstance(typeName)
        If processor Is Nothing Then
            Throw New Exception("Tipo inv?lido para execu??o: " & typeName)
        End If
        Return processor.Execute(lista, domainOriginal)
    End Function

End Class

End Namespace

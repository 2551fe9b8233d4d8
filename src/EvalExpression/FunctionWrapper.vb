Namespace EvalExpression
Public Class FunctionWrapper

    Private fileName As String
    Private typeName As String
    Private executor As ExecutorDeAssembly

    ''' <summary>
    ''' A null processor is rejected here, so every wrapper that exists holds an executor. The error
    ''' names both the file and the type.
    ''' </summary>
    Public Sub New _
            (ByVal p_fileName As String, ByVal p_typeName As String, ByVal p_processor As ExecutorDeAssembly)
        Me.fileName = p_fileName
        Me.typeName = p_typeName
        Me.executor = p_processor
        If Me.executor Is Nothing Then
            Throw New Exception("Erro na carga da dll " & Me.fileName & " tipo " & Me.typeName)
        End If
    End Sub

    ''' <summary>
    ''' Passes the list to the executor, which may live in another domain, and returns its Double
    ''' result unchanged.
    ''' </summary>
    Public Function Execute(ByVal lista As List(Of Expressao)) As Double
        If Me.executor IsNot Nothing Then
            Return Me.executor.Execute(lista)
        Else
            Throw New Exception("Erro na execução da dll " & Me.fileName)
        End If
    End Function

End Class
End Namespace

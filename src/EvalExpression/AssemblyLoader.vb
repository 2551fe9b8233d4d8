Namespace EvalExpression
Public Class AssemblyLoader
    ''' <summary>
    ''' Every loader instance shares this field, so all of them run code in one secondary domain.
    ''' </summary>
    Private Shared executorDomain As AppDomain
    Private dllcache As Dictionary(Of String, ExecutorDeAssembly)
    ''' <summary>
    ''' This counts live instances, and only the disposal that brings it to zero unloads the shared
    ''' domain.
    ''' </summary>
    Private Shared instanceCount As Integer
    Private disposed As Boolean

    Public Sub New()
        dllcache = New Dictionary(Of String, ExecutorDeAssembly)
        System.Threading.Interlocked.Increment(instanceCount)
    End Sub

    Private Sub Dispose(ByVal disposing As Boolean)
        ' The flag stops a second Dispose, or the finalizer after Dispose, from decrementing the
        ' count twice for the same instance.
        If disposed Then Return
        disposed = True
        If System.Threading.Interlocked.Decrement(instanceCount) > 0 Then Return
        If executorDomain IsNot Nothing Then
            Try
                AppDomain.Unload(executorDomain)
            Catch
                ' ? Chamado mais de uma vez ?
            End Try
            executorDomain = Nothing
        End If
    End Sub

    Protected Overrides Sub Finalize()
        Dispose(False)
    End Sub

    Public Sub Dispose()
        Dispose(True)
    End Sub

    Public Function LoadAssembly(ByVal fileName As String, ByVal typeName As String) _
    As FunctionWrapper
        Dim info As New System.IO.FileInfo(fileName)
        Dim setupInfo As New AppDomainSetup()
        ' These settings take effect only when the shared domain is first created below. Later
        ' calls with a file in another directory reuse the first domain's base path.
        setupInfo.ApplicationBase = info.DirectoryName
        setupInfo.PrivateBinPath = AppDomain.CurrentDomain.BaseDirectory
        setupInfo.ApplicationName = "ExecutorDeAssembly"
        setupInfo.ShadowCopyFiles = "true"
        Try
            ' --- Check, if the Domain was already created ---
            If (AssemblyLoader.executorDomain Is Nothing) Then
                AssemblyLoader.executorDomain = AppDomain.CreateDomain _
                        ("ExecutorDeAssemblyDomain", Nothing, setupInfo)
            End If
            Dim processor As ExecutorDeAssembly = Nothing
            ' --- Check, if the Processor for the non-shadowCopyfile was already created ---
            If Me.dllcache.TryGetValue(fileName + " " + typeName, processor) Then
                Return New FunctionWrapper(fileName, typeName, processor)
            End If
            Try
                If processor Is Nothing Then
                    ' This creates the executor inside the secondary domain and returns a proxy,
                    ' so Load and Execute run there rather than in the caller's domain.
                    processor = CType(executorDomain.CreateInstanceAndUnwrap _
                            ("AppDomainLoader", "AppDomainLoader.ExecutorDeExpressao"), ExecutorDeAssembly)
                End If
                ' Add cannot hit a duplicate key here, because a key already in the cache returned
                ' above.
                dllcache.Add(fileName + " " + typeName, processor)
                If Not dllcache.ContainsKey(fileName) Then
                    processor.Load(fileName, typeName, AppDomain.CurrentDomain)
                End If
                Return New FunctionWrapper(fileName, typeName, processor)
            Catch ex As Exception
                Throw ex
            End Try
        Catch ex2 As Exception
            Throw ex2
        End Try
    End Function

End Class
End Namespace

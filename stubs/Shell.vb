' Stand-in for Visual Basic's Shell (Microsoft.VisualBasic.Interaction.Shell) where it fails here: on
' Windows a batch file (.bat, .cmd) is run by the command interpreter, but Mono's Shell finds no file
' to run for one. Outside Windows a batch file is handed to the system's interpreter (/bin/sh), which
' runs its lines; anything else, and everything on Windows, goes to Interaction.Shell as before. As
' Shell does, it gives 0 when it waited for the end, else the id of the process.
Public Module Interacao

    Public Function Shell(PathName As String, Optional Style As AppWinStyle = AppWinStyle.MinimizedFocus, Optional Wait As Boolean = False, Optional Timeout As Integer = -1) As Integer
        Dim Extensao As String = IO.Path.GetExtension(PathName).ToLowerInvariant
        If Environment.OSVersion.Platform <> PlatformID.Unix OrElse (Extensao <> ".bat" AndAlso Extensao <> ".cmd") Then
            Return Interaction.Shell(PathName, Style, Wait, Timeout)
        End If
        Using Processo As Diagnostics.Process = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("/bin/sh", """" & PathName & """") With {.UseShellExecute = False})
            If Wait AndAlso Processo.WaitForExit(Timeout) Then Return 0
            Return Processo.Id
        End Using
    End Function

End Module

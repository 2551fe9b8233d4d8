' Stand-in for the maker's licence server, which frmRegistro asks to register a product key for a
' company (name, system profile, version) and which can't be had here. It always refuses: no key is
' accepted, so no licence is ever written and the edition stays FREE.
Public NotInheritable Class ServidorLicencas
    ''' <summary>The server's answer to the registration: always a refusal.</summary>
    Public Shared Function Registrar(pChave As String, pNomeRazao As String, pPerfil As Integer, pVersao As String) As String
        Return "Chave não aceita pelo servidor de licenças. O sistema continua na versão FREE."
    End Function
End Class

Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Reversible encryption of the data the users store (login passwords, e-mail user and password):
''' AES with the key taken from pChave (the user's name, or "CAT"), in Base64, with a seal that checks
''' the key. Decrypting a text that was not encrypted here, or was encrypted with another key, returns ""
''' (frmLogin relies on this to write the password again).
''' </summary>
Public Class ClsCrypto

    ''' <param name="pCriptografar">True encrypts pTexto; False decrypts it.</param>
    ''' <param name="pDado">True for the users' data; the result is the same either way.</param>
    Public Function clsCrypto(ByVal pTexto As String, ByVal pCriptografar As Boolean, ByVal pChave As String, ByVal pDado As Boolean) As String
        If pTexto Is Nothing Then Return ""
        Using Aes As New AesManaged, Selo As New HMACSHA256(Chave("selo", pChave))
            Aes.Key = Chave("cifra", pChave)
            If pCriptografar Then
                Aes.GenerateIV()
                Dim Claro() As Byte = Encoding.UTF8.GetBytes(pTexto)
                Dim Cifrado() As Byte = Aes.IV.Concat(Aes.CreateEncryptor.TransformFinalBlock(Claro, 0, Claro.Length)).ToArray
                Return Convert.ToBase64String(Cifrado.Concat(Selo.ComputeHash(Cifrado).Take(16)).ToArray)
            End If
            Dim Dados() As Byte
            Try
                Dados = Convert.FromBase64String(pTexto.Trim)
            Catch ex As FormatException
                Return ""
            End Try
            If Dados.Length < 48 Then Return ""
            Dim Cifrado2() As Byte = Dados.Take(Dados.Length - 16).ToArray
            If Not Selo.ComputeHash(Cifrado2).Take(16).SequenceEqual(Dados.Skip(Dados.Length - 16)) Then Return ""
            Aes.IV = Cifrado2.Take(16).ToArray
            Return Encoding.UTF8.GetString(Aes.CreateDecryptor.TransformFinalBlock(Cifrado2, 16, Cifrado2.Length - 16))
        End Using
    End Function

    Private Function Chave(ByVal pUso As String, ByVal pChave As String) As Byte()
        Using Hash As New SHA256Managed
            Return Hash.ComputeHash(Encoding.UTF8.GetBytes(pUso & ":" & pChave))
        End Using
    End Function

End Class

''' <summary>
''' Helpers of the finance screens. Poe builds the controls of the screens whose designer code is
''' written by hand: each one named, placed and sized in its container, with its text and the next
''' tab index.
''' </summary>
Friend Module modFinancas
    Friend Function Poe(Of T As Control)(ByVal pControle As T, ByVal pPai As Control, ByVal pNome As String, ByVal pX As Integer, ByVal pY As Integer,
                                         ByVal pLargura As Integer, ByVal pAltura As Integer, Optional ByVal pTexto As String = Nothing) As T
        pControle.Name = pNome
        pControle.Location = New Point(pX, pY)
        pControle.Size = New Size(pLargura, pAltura)
        If pTexto IsNot Nothing Then pControle.Text = pTexto
        pControle.TabIndex = pPai.Controls.Count
        pPai.Controls.Add(pControle)
        Return pControle
    End Function

    ''' <summary>True when pSenha is the password of the user pCodUsuario (as the login compares it, case ignored).</summary>
    Friend Function senhaConfere(ByVal pCodUsuario As Object, ByVal pSenha As String) As Boolean
        Dim Usuario As New clnUsuario
        Usuario.Buscar("codusuario", pCodUsuario)
        If Usuario.NumRegistros = 0 Or pSenha = "" Then Return False
        Return pSenha.ToLower = New ClsCrypto().clsCrypto(Usuario.senhausuario, False, Usuario.usuario, True).ToLower
    End Function

    ''' <summary>Checks, on leaving the box, the password typed for the user of pUsuario; a wrong one is cleared.</summary>
    Friend Function confereSenha(ByVal pSenha As TextBox, ByVal pUsuario As Label) As Boolean
        pSenha.BackColor = vCorPadraoCampo
        If pSenha.Text = "" Or Not IsNumeric(pUsuario.Text) Then Return False
        If senhaConfere(pUsuario.Text, pSenha.Text) Then Return True
        MsgBox("Senha incorreta!", MsgBoxStyle.Critical, pSenha.FindForm.Text)
        pSenha.Text = ""
        Return False
    End Function

    ''' <summary>pValor as the value of a cell of the combo column pColuna: Nothing when it is not one of its items.</summary>
    Friend Function itemDaLista(ByVal pColuna As DataGridViewComboBoxColumn, ByVal pValor As Object) As Object
        Dim Texto As String = (pValor & "").ToString.Trim
        Return If(pColuna.Items.Contains(Texto), Texto, Nothing)
    End Function
End Module

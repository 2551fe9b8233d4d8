''' <summary>
''' Builds the controls of the finance screens whose designer code the first commit lacks: each one
''' named, placed and sized inside its container, with its text and the next tab index.
''' </summary>
Friend Module modTelasFinancas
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
End Module

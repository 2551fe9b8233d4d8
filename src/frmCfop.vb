''' <summary>
''' Registers CFOP codes through clnCfop, adding to the base validation a check that the code, dots
''' removed, has exactly four digits.
''' </summary>
Public Class frmCfop

    Protected Overrides Function NovoDados() As Object
        Return New clnCfop
    End Function

    ''' <summary>The CFOP has four digits (5102 or 5.102).</summary>
    Protected Overrides Function Critica() As String
        Dim Erros As String = MyBase.Critica()
        If Not txtcfop.Text.Replace(".", "").Trim Like "####" Then Erros &= "CFOP deve ter quatro algarismos" & Environment.NewLine
        Return Erros
    End Function

End Class

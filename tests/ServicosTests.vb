Imports MileRo.EvalExpression

''' <summary>
''' Each test calls the shared helpers directly and passes only if output strings and exception
''' types match exactly.
''' </summary>
Public Class ServicosTests

    <Fact>
    Public Sub Extenso_escreve_o_valor_em_reais_e_centavos()
        ' Values may be Brazilian-format text (dot for thousands, comma for decimals) or numbers;
        ' the plural unit comes before the singular.
        Assert.Equal("mil duzentos e trinta e quatro reais e cinquenta e seis centavos", Extenso("1.234,56", "reais", "real"))
        Assert.Equal("um real e um centavo", Extenso(1.01, "reais", "real"))
        Assert.Equal("cem reais", Extenso(100, "reais", "real"))
        Assert.Equal("mil cento e cinco reais", Extenso(1105, "reais", "real"))
        ' Unlike 1105, a round hundred after "mil" takes the joining "e".
        Assert.Equal("mil e cem reais", Extenso(1100, "reais", "real"))
        Assert.Equal("dois milhões e quinhentos mil reais", Extenso(2500000, "reais", "real"))
        ' An exact million puts "de" before the unit.
        Assert.Equal("um milhão de reais", Extenso(1000000, "reais", "real"))
    End Sub

    <Fact>
    Public Sub Avaliador_respeita_precedencia_e_parenteses()
        Assert.Equal(14.0, Avaliador.avalia("2+3*4"))
        Assert.Equal(20.0, Avaliador.avalia("(2+3)*4"))
        ' Power binds tighter than unary minus: -(2^2) = -4.
        Assert.Equal(-4.0, Avaliador.avalia("-2^2"))
        ' Power groups right to left: 2^(3^2) = 2^9 = 512.
        Assert.Equal(512.0, Avaliador.avalia("2^3^2"))
        ' Comma is the decimal mark; subtraction groups left to right: 6, 2.5, 1.5.
        Assert.Equal(1.5, Avaliador.avalia("10-4-3,5-1"))
        Assert.Equal(0.0, Avaliador.avalia(""))
        ' Assert.Throws demands the exact type, so an unclosed parenthesis raises plain Exception.
        Assert.Throws(Of Exception)(Function() Avaliador.avalia("(2+3*4"))
        ' Double division by zero would yield infinity, so avalia must check the divisor itself.
        Assert.Throws(Of DivideByZeroException)(Function() Avaliador.avalia("1/(2-2)"))
    End Sub

    <Fact>
    Public Sub TirarAcento_troca_letras_acentuadas_e_cedilha()
        Assert.Equal("Acao Sao Joao Mae Atencao", TirarAcento("Ação São João Mãe Atenção"))
    End Sub

    <Fact>
    Public Sub Validacoes_de_telefone_e_email()
        Assert.True(isValidTelefoneCelular("(11) 98765-4321"))
        Assert.True(isValidTelefoneCelularSemMasc("11987654321"))
        Assert.False(isValidTelefoneCelular("(11) 3765-4321"))
        Assert.False(isValidTelefoneCelular("(01) 98765-4321"))
        Assert.False(isValidTelefoneCelular("(  )      -"))
        Assert.True(isValidTelefone("(11) 3765-4321"))
        Assert.False(isValidTelefone("1176543"))
        Assert.True(IsValidEmail("cliente.um@empresa.com.br"))
        Assert.False(IsValidEmail("cliente@empresa"))
        Assert.False(IsValidEmail("cli ente@empresa.com"))
    End Sub

    <Fact>
    Public Sub MascaraCpfCnpj_pelo_tipo_de_pessoa()
        Assert.Equal("12.345.678/0001-95", MascaraCpfCnpj("12345678000195", "J"))
        Assert.Equal("123.456.789-09", MascaraCpfCnpj("12345678909", "2"))
        ' Type "1" returns the digits unmasked.
        Assert.Equal("12345678909", MascaraCpfCnpj("12345678909", "1"))
    End Sub

End Class

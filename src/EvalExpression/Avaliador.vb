Namespace EvalExpression

''' <summary>A number of the expression.</summary>
Public Class Numero
    Inherits Expressao

    ''' <summary>
    ''' The parsed value; monta has already replaced a decimal comma with a point, so "1,5" arrives
    ''' here as 1.5.
    ''' </summary>
    Public valor As Double

    Public Sub New(ByVal valor As Double, ByVal posicao As Integer)
        Me.valor = valor
        Me.posicao = posicao
    End Sub

    ''' <summary>
    ''' A leaf of the tree: it returns its value and evaluates nothing further.
    ''' </summary>
    Public Overrides Function Execute() As Double
        Return valor
    End Function
End Class

''' <summary>Operation on two terms: + - * / ^.</summary>
Public Class Operacao
    Inherits Expressao

    Public simbolo As Char
    ''' <summary>
    ''' esquerda and direita stay Nothing until Avaliador.reduz pops the two terms, so Execute must
    ''' only run on a tree that monta has finished.
    ''' </summary>
    Public esquerda As Expressao
    Public direita As Expressao

    Public Sub New(ByVal simbolo As Char, ByVal posicao As Integer)
        Me.simbolo = simbolo
        Me.posicao = posicao
    End Sub

    ''' <summary>+ and - rank 1, * and / rank 2, ^ ranks 4 (the minus sign ranks 3).</summary>
    Public ReadOnly Property precedencia As Integer
        Get
            ' Any symbol other than + - * / falls to Case Else and ranks 4, the rank monta relies
            ' on for ^. The minus sign's rank 3 comes from Avaliador.precedencia, not from here.
            Select Case simbolo
                Case "+"c, "-"c : Return 1
                Case "*"c, "/"c : Return 2
                Case Else : Return 4
            End Select
        End Get
    End Property

    Public Overrides Function Execute() As Double
        ' The left side is evaluated before the right, so when both sides would fail, the error
        ' from the left term is the one raised.
        Dim a As Double = esquerda.Execute()
        Dim b As Double = direita.Execute()
        Select Case simbolo
            Case "+"c : Return a + b
            Case "-"c : Return a - b
            Case "*"c : Return a * b
            Case "/"c
                ' Only division checks for zero, and the message gives the 1-based position of the
                ' /.
                If b = 0 Then Throw New DivideByZeroException("Divisão por zero na posição " & posicao)
                Return a / b
            ' ^ and any other symbol reach Math.Pow, so 2^3 gives 8.
            Case Else : Return Math.Pow(a, b)
        End Select
    End Function
End Class

''' <summary>Minus sign before a term.</summary>
Public Class Negativo
    Inherits Unario

    Public Sub New(ByVal posicao As Integer)
        Me.posicao = posicao
    End Sub

    ''' <summary>
    ''' Evaluates the single operand that reduz stored in exp, then negates it through the overload
    ''' below.
    ''' </summary>
    Public Overrides Function Execute() As Double
        Return Execute(exp.Execute())
    End Function

    Public Overrides Function Execute(ByVal val As Double) As Double
        Return -val
    End Function
End Class

''' <summary>
''' Evaluates the formulas' expressions: numbers (decimal point or comma), + - * / ^, minus sign and
''' parentheses, with the usual precedence (^ before * and /, these before + and -; ^ associates to
''' the right). An empty expression is 0.
''' </summary>
Public Class Avaliador

    Public Shared Function avalia(ByVal expressao As String) As Double
        ' Nothing, an empty string or a string of blanks gives 0 without building a tree.
        If expressao Is Nothing OrElse expressao.Trim = "" Then Return 0
        Return monta(expressao).Execute()
    End Function

    ''' <summary>
    ''' Builds the tree with the operator stack (AbrePar marks each open parenthesis) and the term
    ''' stack; positions count from 1.
    ''' </summary>
    Public Shared Function monta(ByVal expressao As String) As Expressao
        Dim operadores As New Stack(Of Expressao)
        Dim termos As New Stack(Of Expressao)
        ' esperaTermo is True wherever a number, "(" or a sign may come next, and False after a
        ' number or ")". Every syntax check below reads it.
        Dim esperaTermo As Boolean = True
        Dim i As Integer = 0
        While i < expressao.Length
            Dim c As Char = expressao(i)
            Dim posicao As Integer = i + 1
            If Char.IsWhiteSpace(c) Then
                i += 1
            ElseIf Char.IsDigit(c) Or c = "."c Or c = ","c Then
                ' Two numbers separated only by blanks, such as "1 2", fail here because the first
                ' number cleared esperaTermo.
                If Not esperaTermo Then Throw New Exception("Falta um operador na posição " & posicao)
                Dim inicio As Integer = i
                ' Takes the longest run of digits, points and commas, so "1.2.3" is read whole and
                ' then rejected by TryParse.
                While i < expressao.Length AndAlso (Char.IsDigit(expressao(i)) Or expressao(i) = "."c Or expressao(i) = ","c)
                    i += 1
                End While
                Dim valor As Double
                ' AllowDecimalPoint with the invariant culture accepts no sign and no thousands
                ' separator, so the single point left after the replace is always the decimal
                ' mark.
                If Not Double.TryParse(expressao.Substring(inicio, i - inicio).Replace(","c, "."c), Globalization.NumberStyles.AllowDecimalPoint, Globalization.CultureInfo.InvariantCulture, valor) Then
                    Throw New Exception("Número inválido na posição " & posicao)
                End If
                termos.Push(New Numero(valor, posicao))
                esperaTermo = False
            ElseIf c = "("c Then
                If Not esperaTermo Then Throw New Exception("Falta um operador na posição " & posicao)
                operadores.Push(New AbrePar(posicao))
                i += 1
            ElseIf c = ")"c Then
                ' "()" and "(1+)" fail here because a term was still expected.
                If esperaTermo Then Throw New Exception("Falta um termo na posição " & posicao)
                ' Reduces everything down to the matching AbrePar, which is then popped and
                ' discarded; the enclosed subtree is left as one term.
                While operadores.Count > 0 AndAlso Not TypeOf operadores.Peek() Is AbrePar
                    reduz(operadores, termos)
                End While
                If operadores.Count = 0 Then Throw New Exception("Parêntese fechado na posição " & posicao & " sem parêntese aberto")
                operadores.Pop()
                i += 1
            ElseIf "+-*/^".IndexOf(c) >= 0 Then
                ' In term position a - becomes the minus sign and a + is skipped, while * / ^ have
                ' no left term there and are rejected.
                If esperaTermo Then
                    If c = "-"c Then
                        ' The sign is pushed without reducing anything and leaves esperaTermo
                        ' True, so "--2" stacks two signs and gives 2.
                        operadores.Push(New Negativo(posicao))
                    ElseIf c <> "+"c Then
                        Throw New Exception("Falta um termo antes de " & c & " na posição " & posicao)
                    End If
                Else
                    Dim op As New Operacao(c, posicao)
                    ' Reduces what has higher precedence, or equal when it associates to the left (all but ^).
                    While operadores.Count > 0 AndAlso Not TypeOf operadores.Peek() Is AbrePar AndAlso
                        (precedencia(operadores.Peek()) > op.precedencia Or (precedencia(operadores.Peek()) = op.precedencia And c <> "^"c))
                        ' For "1-2-3" the second - finds a - of equal rank on top and reduces it
                        ' first, giving (1-2)-3 = -4. For "2^3^2" an equal ^ is not reduced,
                        ' giving 2^(3^2) = 512. For "-2^2" the sign (3) stays below ^ (4), giving
                        ' -(2^2) = -4.
                        reduz(operadores, termos)
                    End While
                    operadores.Push(op)
                    esperaTermo = True
                End If
                i += 1
            Else
                Throw New Exception("Caractere inválido '" & c & "' na posição " & posicao)
            End If
        End While
        ' Catches input such as "1+" or a lone "-", where the last token still expected a term.
        If esperaTermo Then Throw New Exception("A expressão termina sem o último termo")
        While operadores.Count > 0
            If TypeOf operadores.Peek() Is AbrePar Then Throw New Exception("Parêntese aberto na posição " & operadores.Peek().posicao & " não foi fechado")
            reduz(operadores, termos)
        End While
        ' The alternation enforced by esperaTermo and the drained operator stack leave the
        ' finished tree's root as the last term.
        Return termos.Pop()
    End Function

    Private Shared Function precedencia(ByVal op As Expressao) As Integer
        ' A Negativo ranks 3, between * / and ^. AbrePar never reaches this function because both
        ' reduction loops stop at it.
        If TypeOf op Is Unario Then Return 3
        Return CType(op, Operacao).precedencia
    End Function

    Private Shared Sub reduz(ByVal operadores As Stack(Of Expressao), ByVal termos As Stack(Of Expressao))
        ' The right operand was pushed last, so it is popped first; swapping these two pops would
        ' turn 5-2 into 2-5.
        Dim op As Expressao = operadores.Pop()
        If TypeOf op Is Unario Then
            CType(op, Unario).exp = termos.Pop()
        Else
            CType(op, Operacao).direita = termos.Pop()
            CType(op, Operacao).esquerda = termos.Pop()
        End If
        ' The completed node goes back on the term stack, so later operators take it as an
        ' operand.
        termos.Push(op)
    End Sub

End Class
End Namespace

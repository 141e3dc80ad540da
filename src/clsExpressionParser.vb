' The project's expression parser, used by MxCalc, the unit conversions and the currency totals.
Public Class clsExpressionParser
    ''' <summary>
    ''' s is the lowercased input and pos the index of the next unread character; every Parse method
    ''' advances pos past what it consumes.
    ''' </summary>
    Private s As String
    Private pos As Integer
    ''' <summary>
    ''' bad collects failures from any depth without unwinding the recursion; callers keep returning
    ''' 0, and ParseExpression checks bad once at the end.
    ''' </summary>
    Private bad As Boolean
    Private angleMode As Integer

    ''' <summary>
    ''' Evaluates the expression. mode is the angle unit of the trig functions: 0 degrees,
    ''' 1 radians, 2 grads. Sets errvalue to 1 on success, or to 0 (and returns 0) on bad input.
    ''' </summary>
    Public Function ParseExpression(ByVal expression As String, ByVal mode As Integer) As Double
        Dim r As Double
        ' Appending "" turns a Nothing argument into an empty string, which then fails as bad
        ' input; lowercasing lets "SIN(30)" and "1E3" be read.
        s = LCase(CStr(expression & ""))
        pos = 0
        bad = False
        angleMode = mode
        Try
            r = ParseSum()
            SkipSpaces()
            ' Leftover text is an error: in "2 3" the parser reads 2, stops at the 3, and the
            ' input is rejected.
            If pos < s.Length Then bad = True
        Catch
            bad = True
        End Try
        ' errvalue is the caller's only way to tell a failure from a true result of 0.
        If bad Then
            errvalue = 0
            Return 0
        End If
        errvalue = 1
        Return r
    End Function

    Private Sub SkipSpaces()
        While pos < s.Length AndAlso s.Chars(pos) = " "c
            pos = pos + 1
        End While
    End Sub

    ''' <summary>
    ''' Skips spaces first, so blanks are allowed between any tokens; returns "" at the end of the
    ''' input.
    ''' </summary>
    Private Function Peek() As String
        SkipSpaces()
        If pos < s.Length Then Return s.Chars(pos) Else Return ""
    End Function

    ' An empty term adds nothing: the currency totals "a+b+c" add up whichever rows are empty.
    Private Function ParseSum() As Double
        Dim r As Double
        ' A leading "+" skips the first term, so "+5" gives 0 + 5.
        If Peek() <> "+" Then r = ParseProduct()
        Do
            Select Case Peek()
                Case "+"
                    pos = pos + 1
                    ' A "+" followed by the end or by another "+" adds nothing: "1++2" gives 3 and
                    ' "1+" gives 1. Before ")" it still needs a term, so "(1+)" is bad.
                    If Peek() <> "" And Peek() <> "+" Then r = r + ParseProduct()
                Case "-"
                    pos = pos + 1
                    ' Unlike "+", a "-" always needs a term, so "5-" is bad.
                    r = r - ParseProduct()
                Case Else
                    Return r
            End Select
        Loop
    End Function

    ''' <summary>
    ''' The loop applies operators left to right, so 8/2/2 is 2; a zero divisor gives Infinity or
    ''' NaN and is not flagged as bad.
    ''' </summary>
    Private Function ParseProduct() As Double
        Dim r As Double = ParseUnary()
        Do
            Select Case Peek()
                Case "*"
                    pos = pos + 1
                    r = r * ParseUnary()
                Case "/"
                    pos = pos + 1
                    r = r / ParseUnary()
                Case Else
                    Return r
            End Select
        Loop
    End Function

    Private Function ParseUnary() As Double
        Select Case Peek()
            Case "-"
                pos = pos + 1
                Return -ParseUnary()
            Case "+"
                pos = pos + 1
                Return ParseUnary()
        End Select
        Return ParsePower()
    End Function

    ' Power binds tighter than a leading minus (-2^2 = -4) and groups to the right (2^3^2 = 2^9).
    Private Function ParsePower() As Double
        Dim r As Double = ParsePrimary()
        If Peek() = "^" Then
            pos = pos + 1
            ' The exponent goes through ParseUnary, so it may carry its own sign: 2^-1 gives 0.5.
            r = System.Math.Pow(r, ParseUnary())
        End If
        Return r
    End Function

    Private Function ParsePrimary() As Double
        Dim c As String = Peek()
        Dim r As Double
        Dim name As String
        If c = "" Then
            bad = True
            Return 0
        ElseIf c = "(" Then
            pos = pos + 1
            r = ParseSum()
            If Peek() <> ")" Then
                bad = True
                Return 0
            End If
            pos = pos + 1
            Return r
        ElseIf Char.IsLetter(s.Chars(pos)) Then
            name = ""
            While pos < s.Length AndAlso Char.IsLetter(s.Chars(pos))
                name = name & s.Chars(pos)
                pos = pos + 1
            End While
            While pos < s.Length AndAlso Char.IsDigit(s.Chars(pos))
                name = name & s.Chars(pos)
                pos = pos + 1
            End While
            If name = "pi" Then Return System.Math.PI
            If Peek() <> "(" Then
                bad = True
                Return 0
            End If
            pos = pos + 1
            r = ParseSum()
            If Peek() <> ")" Then
                bad = True
                Return 0
            End If
            pos = pos + 1
            Return CallFunction(name, r)
        Else
            ' Anything else, including a stray ")" or "*", goes to ParseNumber and fails there for
            ' lack of digits.
            Return ParseNumber()
        End If
    End Function

    ' Digits with "." or the culture's decimalSeparator as the point, and an optional E exponent.
    Private Function ParseNumber() As Double
        Dim t As String = ""
        ' Both "." and the separator are written into t as ".", so the invariant parse below reads
        ' either; with a "," separator, "1,5" gives 1.5.
        Dim sep As String = decimalSeparator
        Dim hasDigit As Boolean = False
        Dim hasPoint As Boolean = False
        Do While pos < s.Length
            If Char.IsDigit(s.Chars(pos)) Then
                t = t & s.Chars(pos)
                hasDigit = True
                pos = pos + 1
            ElseIf Not hasPoint And s.Chars(pos) = "."c Then
                t = t & "."
                hasPoint = True
                pos = pos + 1
            ElseIf Not hasPoint And sep <> "" AndAlso String.CompareOrdinal(s, pos, sep, 0, sep.Length) = 0 Then
                t = t & "."
                hasPoint = True
                pos = pos + sep.Length
            Else
                Exit Do
            End If
        Loop
        If Not hasDigit Then
            bad = True
            Return 0
        End If
        ' An exponent must follow the digits directly and needs at least one digit: "2e3" gives
        ' 2000, while "2e" is bad.
        If pos < s.Length AndAlso s.Chars(pos) = "e"c Then
            t = t & "E"
            pos = pos + 1
            If pos < s.Length AndAlso (s.Chars(pos) = "+"c Or s.Chars(pos) = "-"c) Then
                t = t & s.Chars(pos)
                pos = pos + 1
            End If
            If Not (pos < s.Length AndAlso Char.IsDigit(s.Chars(pos))) Then
                bad = True
                Return 0
            End If
            While pos < s.Length AndAlso Char.IsDigit(s.Chars(pos))
                t = t & s.Chars(pos)
                pos = pos + 1
            End While
        End If
        Return Double.Parse(t, System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ' Radians per unit of the current angle mode.
    Private Function AngleFactor() As Double
        ' Any mode other than 0 or 2, including 1, is treated as radians.
        Select Case angleMode
            Case 0
                Return System.Math.PI / 180
            Case 2
                Return System.Math.PI / 200
            Case Else
                Return 1
        End Select
    End Function

    ' Trig results are kept to 15 significant digits, so sin(30) in degrees gives 0.5.
    Private Function Trim15(ByVal x As Double) As Double
        ' NaN and infinities pass through unchanged. Math.Sin of 30 degrees is
        ' 0.49999999999999994, which rounds to 0.5 at 15 digits.
        If Double.IsNaN(x) Or Double.IsInfinity(x) Then Return x
        Return Double.Parse(x.ToString("G15", System.Globalization.CultureInfo.InvariantCulture), System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Function SinA(ByVal x As Double) As Double
        ' Whole half turns in degrees or grads give an exact 0.
        If angleMode = 0 AndAlso x Mod 180 = 0 Then Return 0
        ' Rounding alone would not give this: Math.Sin(Math.PI) is about 1.2E-16, not 0.
        If angleMode = 2 AndAlso x Mod 200 = 0 Then Return 0
        Return Trim15(System.Math.Sin(x * AngleFactor()))
    End Function

    Private Function CosA(ByVal x As Double) As Double
        ' Abs covers negative angles: 270 Mod 180 is 90 and -90 Mod 180 is -90, so both give an
        ' exact 0.
        If angleMode = 0 AndAlso System.Math.Abs(x Mod 180) = 90 Then Return 0
        If angleMode = 2 AndAlso System.Math.Abs(x Mod 200) = 100 Then Return 0
        Return Trim15(System.Math.Cos(x * AngleFactor()))
    End Function

    Private Function ToAngle(ByVal radians As Double) As Double
        ' asin(0.5) in degrees divides about 0.5236 radians by the factor and trims the result to
        ' 30.
        Return Trim15(radians / AngleFactor())
    End Function

    Private Function Asinh(ByVal x As Double) As Double
        ' Working on |x| and restoring the sign keeps x + sqrt(x*x + 1) from cancelling to 0 for
        ' large negative x.
        Dim a As Double = System.Math.Abs(x)
        a = System.Math.Log(a + System.Math.Sqrt(a * a + 1))
        If x < 0 Then Return -a Else Return a
    End Function

    Private Function Acosh(ByVal x As Double) As Double
        ' For x below 1 the square root is NaN, so the result is NaN while errvalue stays 1.
        Return System.Math.Log(x + System.Math.Sqrt(x * x - 1))
    End Function

    Private Function Atanh(ByVal x As Double) As Double
        Return 0.5 * System.Math.Log((1 + x) / (1 - x))
    End Function

    Private Function Factorial(ByVal x As Double) As Double
        Dim r As Double = 1
        Dim i As Integer
        ' Negative or fractional input is bad; fact(0) and fact(1) skip the loop and give 1.
        If x < 0 Or x <> System.Math.Floor(x) Then
            bad = True
            Return 0
        End If
        ' 171! exceeds the Double range, so larger inputs return Infinity without looping or
        ' reaching CInt.
        If x > 170 Then Return Double.PositiveInfinity
        For i = 2 To CInt(x)
            r = r * i
        Next
        Return r
    End Function

    Private Function CallFunction(ByVal name As String, ByVal x As Double) As Double
        Select Case name
            Case "sqrt" : Return System.Math.Sqrt(x)
            Case "recip" : Return 1 / x
            Case "sqr" : Return x * x
            Case "cube" : Return x * x * x
            Case "fact" : Return Factorial(x)
            Case "exp" : Return System.Math.Exp(x)
            Case "log" : Return System.Math.Log(x)
            Case "log10" : Return System.Math.Log10(x)
            Case "log2" : Return System.Math.Log(x) / System.Math.Log(2)
            Case "croot"
                ' Pow with a fractional exponent gives NaN for a negative base, so the sign is
                ' taken out first: croot(-8) is -(8^(1/3)).
                If x < 0 Then Return -System.Math.Pow(-x, 1 / 3) Else Return System.Math.Pow(x, 1 / 3)
            Case "sin" : Return SinA(x)
            Case "cos" : Return CosA(x)
            Case "tan"
                ' When SinA or CosA is exactly 0 the ratio is used, so tan(90) in degrees gives
                ' Infinity rather than Math.Tan's large finite value.
                If SinA(x) = 0 Or CosA(x) = 0 Then Return SinA(x) / CosA(x)
                Return Trim15(System.Math.Tan(x * AngleFactor()))
            Case "cot"
                If SinA(x) = 0 Or CosA(x) = 0 Then Return CosA(x) / SinA(x)
                Return Trim15(1 / System.Math.Tan(x * AngleFactor()))
            Case "sec" : Return Trim15(1 / CosA(x))
            Case "csc" : Return Trim15(1 / SinA(x))
            Case "asin" : Return ToAngle(System.Math.Asin(x))
            Case "acos" : Return ToAngle(System.Math.Acos(x))
            Case "atan" : Return ToAngle(System.Math.Atan(x))
            Case "acot" : Return ToAngle(System.Math.Atan(1 / x))
            Case "asec" : Return ToAngle(System.Math.Acos(1 / x))
            Case "acsc" : Return ToAngle(System.Math.Asin(1 / x))
            Case "sinh" : Return System.Math.Sinh(x)
            Case "cosh" : Return System.Math.Cosh(x)
            Case "tanh" : Return System.Math.Tanh(x)
            Case "coth" : Return 1 / System.Math.Tanh(x)
            Case "sech" : Return 1 / System.Math.Cosh(x)
            Case "csch" : Return 1 / System.Math.Sinh(x)
            Case "asinh" : Return Asinh(x)
            Case "acosh" : Return Acosh(x)
            Case "atanh" : Return Atanh(x)
            Case "acoth" : Return Atanh(1 / x)
            Case "asech" : Return Acosh(1 / x)
            Case "acsch" : Return Asinh(1 / x)
        End Select
        ' Any unknown name with parentheses, such as "foo(1)", ends here and marks the input bad.
        bad = True
        Return 0
    End Function
End Class

Public Module ExpressionParserModule
    ' The current culture's decimal point; the "." key types it and the parser accepts it.
    Public decimalSeparator As String = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator

    ''' <summary>
    ''' Evaluates a unit factor string such as "0.3048", "1/12" or "(5/9)".
    ''' </summary>
    Public Function Parse1_Exp(ByVal text As String, ByVal mode As Integer) As Double
        ' A new parser per call keeps s, pos and bad from leaking between evaluations; errvalue is
        ' still set as a side effect.
        Dim p As New clsExpressionParser
        Return p.ParseExpression(text, mode)
    End Function
End Module

Imports System.Globalization

''' <summary>
''' Evaluates the arithmetic that the entry holds: numbers with "." as decimal point whatever the
''' culture, unary minus and plus, + - * / with the usual precedence and left to right,
''' parentheses and spaces. Anything else throws, and Igual then shows "Error".
''' </summary>
Public Class Evaluator
    Private Expr As String
    Private Pos As Integer

    Public Function Eval(ByVal expression As String) As Object
        Expr = expression
        Pos = 0
        Dim value As Double = Sum()
        If Peek() <> ChrW(0) Then Throw New FormatException("Unexpected '" & Expr(Pos) & "'")
        Return value
    End Function

    ' The next character after any spaces, or ChrW(0) at the end of the text.
    Private Function Peek() As Char
        While Pos < Expr.Length AndAlso Expr(Pos) = " "c
            Pos += 1
        End While
        Return If(Pos < Expr.Length, Expr(Pos), ChrW(0))
    End Function

    Private Function Sum() As Double
        Dim value As Double = Product()
        Dim op As Char = Peek()
        While op = "+"c OrElse op = "-"c
            Pos += 1
            If op = "+"c Then value += Product() Else value -= Product()
            op = Peek()
        End While
        Return value
    End Function

    Private Function Product() As Double
        Dim value As Double = Factor()
        Dim op As Char = Peek()
        While op = "*"c OrElse op = "/"c
            Pos += 1
            If op = "*"c Then value *= Factor() Else value /= Factor()
            op = Peek()
        End While
        Return value
    End Function

    Private Function Factor() As Double
        Dim c As Char = Peek()
        If c = "+"c OrElse c = "-"c Then
            Pos += 1
            Return If(c = "-"c, -Factor(), Factor())
        End If
        If c = "("c Then
            Pos += 1
            Dim value As Double = Sum()
            If Peek() <> ")"c Then Throw New FormatException("Missing ')'")
            Pos += 1
            Return value
        End If
        Dim start As Integer = Pos
        While Pos < Expr.Length AndAlso (Char.IsDigit(Expr(Pos)) OrElse Expr(Pos) = "."c)
            Pos += 1
        End While
        Return Double.Parse(Expr.Substring(start, Pos - start), NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture)
    End Function
End Class

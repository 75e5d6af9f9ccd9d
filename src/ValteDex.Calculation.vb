' Evaluates the arithmetic typed into Calculo and shows the outcome in Resultado, adding each "="
' press to Historial. Text goes through Parentesis, which may append one closing ")", then into
' Igual, which runs it through a new Evaluator and reformats the number with formatNum; any
' exception becomes "Error". While typing, the result refreshes only when ultimo_num sees the text
' end in a digit or ")". The memory buttons copy Resultado into the memA boxes and append a box's
' text back onto Calculo with commas removed.
Partial Public Class ValteDex
    Inherits System.Windows.Forms.Form

    Public WithEvents Tab As System.Windows.Forms.TabControl

    Function Igual(ByVal CalcTxt As String)
        ' Parentesis adds at most one ")", so "2*(3+(4" becomes "2*(3+(4)" and still has an
        ' unmatched "(".
        CalcTxt = Parentesis(CalcTxt)
        Try

            ' A new Evaluator is created on every call, replacing whatever Evaluator1 held before.
            Evaluator1 = New Evaluator
            Return formatNum(Evaluator1.Eval(CalcTxt).ToString())
        Catch
            ' This also catches a failed conversion inside formatNum.
            Return "Error"
        End Try


    End Function
    Private WithEvents Evaluator1 As Evaluator

    Private Sub cmdEquals_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEquals.Click

        Dim result As String = Igual(Calculo.Text)

        Resultado.Text = result
        ' The newest entry goes on top: the expression, a line with "=" and the result, then a
        ' blank line, then the older history.
        Historial.Text = Calculo.Text + vbCrLf + "=" + result + vbCrLf + vbCrLf + Historial.Text
        ' Assigning Calculo fires Calculo_TextChanged, which evaluates again. If result is
        ' "Error", its last character "r" makes ultimo_num False, so no evaluation runs.
        Calculo.Text = result.Replace(",", "")

    End Sub

    Private Sub cmdEquals_down(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEquals.MouseDown
        ' Resultado stays cyan only while the button is held down. cmdEquals_up sets it back to
        ' white.
        Resultado.ForeColor = Color.Cyan
    End Sub
    Private Sub cmdEquals_up(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEquals.MouseUp
        Resultado.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' Splits at the first "." and rebuilds the number from the part before it and the digits after
    ''' it. For example, "123.45" gives i = 4, first is parsed from "123.", and sec = ".45". With no
    ''' ".", or a "." at index 0, the whole string is parsed into first and sec stays empty. If the
    ''' text does not convert to Double, the exception reaches Igual's Catch.
    ''' </summary>
    Function formatNum(ByVal num As String)
        Dim first As Double
        Dim sec As String = ""
        Dim len As Single = num.Length
        Dim i As Single = num.IndexOfAny(".") + 1
        If i > 1 Then
            first = num.Substring(0, i)
            sec = "." + num.Substring(i, len - i)

        Else
            first = num
        End If

        ' A number between -1 and 0 parses its integer part to 0, which would drop the sign.
        Return If(num.StartsWith("-") And first = 0, "-", "") + first.ToString + sec

    End Function

    Private Sub Calculo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calculo.TextChanged
        Dim CalcText As String = Parentesis(Calculo.Text)
        ' Igual calls Parentesis a second time, so live results can close one more parenthesis
        ' than "=" does. For "((2": here it becomes "((2)", which ends in ")", so Igual makes it
        ' "((2))". cmdEquals_Click only gets as far as "((2)".
        If ultimo_num(CalcText) = True Then Resultado.Text = Igual(CalcText)


        ' While Registered is False, the form is kept at least 640 pixels tall.
        If Not Registered Then
            If Not (Me.Height >= 640) Then
                Me.Height = 640
            End If

        End If
    End Sub
    ''' <summary>
    ''' Returns True when the last character is ")" or converts to Single, and False when the
    ''' conversion throws. For empty text no Return runs, so the result is Nothing, which the
    ''' callers treat as not True.
    ''' </summary>
    Function ultimo_num(ByVal CalcText As String)
        Dim CalcText2 As String = CalcText
        Dim length As Single = CalcText.Length
        If length > 0 Then

            CalcText2 = CalcText2.Substring(length - 1)
            If CalcText2 = ")" Then
                Return True
            End If
            Try
                ' Conversion of a single character: digits succeed, while operators and letters
                ' throw.
                Dim lastDigit As Single = CalcText2
                Return True
            Catch
                Return False
            End Try
        End If
    End Function

    Function Parentesis(ByVal CalcText As String)
        ' The number of "(" characters is the drop in length after removing them. For "(1+(2" this
        ' gives 2, and leng2 gives 0.
        Dim leng1 As Single = CalcText.Length - CalcText.Replace("(", "").Length
        Dim leng2 As Single = CalcText.Length - CalcText.Replace(")", "").Length

        ' The ")" is added only when the text ends in a digit or ")". A trailing operator such as
        ' "(1+" is left as it is.
        If leng2 < leng1 And ultimo_num(CalcText) Then
            CalcText = CalcText + ")"

        End If
        Return CalcText
    End Function


    Private Sub Calculo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Calculo.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter takes the same path as clicking "=".
            cmdEquals_Click(Me, System.EventArgs.Empty)
        End If
    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        Total1 = 0
        ' Clearing Calculo fires TextChanged. Empty text makes ultimo_num not True, so nothing is
        ' evaluated before Resultado is cleared.
        Calculo.Clear()
        Resultado.Clear()

    End Sub

    Private Sub Borar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Borar.Click
        Dim length As Single = Calculo.Text.Length
        Try
            ' On empty text, Remove(-1) throws and the Catch swallows it, so deleting from an
            ' empty field does nothing.
            Calculo.Text = Calculo.Text.Remove(length - 1)
        Catch

        End Try
    End Sub
    Private Sub wMemA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wMemA1.Click

        ' Stores whatever Resultado shows, including "Error".
        memA1.Text = Resultado.Text
    End Sub
    Private Sub wMemA2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wMemA2.Click

        memA2.Text = Resultado.Text
    End Sub

    Private Sub wMemA3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wMemA3.Click

        memA3.Text = Resultado.Text
    End Sub

    Private Sub wMemA4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wMemA4.Click


        memA4.Text = Resultado.Text
    End Sub

    Private Sub wMemA5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wMemA5.Click

        memA5.Text = Resultado.Text
    End Sub

    Private Sub wMemA6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wMemA6.Click

        memA6.Text = Resultado.Text
    End Sub

    Private Sub wMemA7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wMemA7.Click

        memA7.Text = Resultado.Text
    End Sub

    Private Sub wMemA8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wMemA8.Click

        memA8.Text = Resultado.Text
    End Sub
    Private Sub wMemA9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wMemA9.Click

        memA9.Text = Resultado.Text
    End Sub

    Private Sub wMemA10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wMemA10.Click


        memA10.Text = Resultado.Text
    End Sub
    Private Sub wMemA11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wMemA11.Click


        memA11.Text = Resultado.Text
    End Sub
    Private Sub wMemA12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wMemA12.Click

        memA12.Text = Resultado.Text
    End Sub


    Private Sub rMemA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rMemA1.Click
        ' Appends rather than replaces. With Calculo "2*" and memA1 "1,234", Calculo becomes
        ' "2*1234", and TextChanged then evaluates it.
        Calculo.Text = Calculo.Text + memA1.Text.Replace(",", "")
    End Sub
    Private Sub rMemA2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rMemA2.Click
        Calculo.Text = Calculo.Text + memA2.Text.Replace(",", "")
    End Sub

    Private Sub rMemA3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rMemA3.Click
        Calculo.Text = Calculo.Text + memA3.Text.Replace(",", "")
    End Sub

    Private Sub rMemA4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rMemA4.Click
        Calculo.Text = Calculo.Text + memA4.Text.Replace(",", "")
    End Sub
    Private Sub rMemA5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rMemA5.Click
        Calculo.Text = Calculo.Text + memA5.Text.Replace(",", "")

    End Sub

    Private Sub rMemA6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rMemA6.Click
        Calculo.Text = Calculo.Text + memA6.Text.Replace(",", "")
    End Sub

    Private Sub rMemA7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rMemA7.Click
        Calculo.Text = Calculo.Text + memA7.Text.Replace(",", "")
    End Sub

    Private Sub rMemA8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rMemA8.Click
        Calculo.Text = Calculo.Text + memA8.Text.Replace(",", "")
    End Sub

    Private Sub rMem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rMem9.Click
        Calculo.Text = Calculo.Text + memA9.Text.Replace(",", "")
    End Sub
    Private Sub rMem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rMem10.Click
        Calculo.Text = Calculo.Text + memA10.Text.Replace(",", "")
    End Sub
    Private Sub rMem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rMem11.Click
        Calculo.Text = Calculo.Text + memA11.Text.Replace(",", "")
    End Sub

End Class

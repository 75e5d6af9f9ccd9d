Imports System.Reflection

''' <summary>
''' These tests drive the calculator part of the form. Keypad buttons type into the Calculo entry
''' and Resultado shows the live value. Equals or Enter evaluates the entry, puts the entry and
''' "=result" at the top of Historial, and leaves the result in the entry. Each test starts from
''' Started(), so the window is shown and emptied first.
''' </summary>
Public Class CalculatorTests
    ''' <summary>
    ''' Evaluated sets the entry text directly and then presses equals, so it returns what equals
    ''' produced. The entry afterwards holds that result too.
    ''' </summary>
    Private Shared Function Evaluated(form As ValteDex, entry As String) As String
        form.Calculo.Text = entry
        form.cmdEquals.PerformClick()
        Return form.Resultado.Text
    End Function

    <Fact>
    Sub KeypadShowsTheLiveResultAndEqualsPutsItOnTopOfTheHistory()
        Using form = Started()
            form.Historial.Text = "1+1" & vbCrLf & "=2"
            For Each key As Button In {form.b2, form.bPlus, form.b3, form.bMult, form.b4}
                key.PerformClick()
            Next
            Assert.Equal("2+3*4", form.Calculo.Text)
            Assert.Equal("14", form.Resultado.Text)

            form.cmdEquals.PerformClick()
            Assert.Equal("14", form.Resultado.Text)
            ' The new pair goes first, then a blank line, then the older history text, so the
            ' newest calculation is always on top.
            Assert.Equal({"2+3*4", "=14", "", "1+1", "=2"}, form.Historial.Lines)
            Assert.Equal("14", form.Calculo.Text)
        End Using
    End Sub

    <Fact>
    Sub EnterInTheEntryDoesWhatEqualsDoes()
        Using form = Started()
            form.Calculo.Text = "6/4"
            ' Control offers no public way to send a key, so the protected OnKeyDown is invoked
            ' through reflection. The case 6/4 also shows that division keeps the fraction, 1.5.
            Dim onKeyDown As MethodInfo = GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance)
            onKeyDown.Invoke(form.Calculo, {New KeyEventArgs(Keys.Enter)})
            Assert.Equal("1.5", form.Resultado.Text)
            Assert.Equal("6/4", form.Historial.Lines(0))
            Assert.Equal("1.5", form.Calculo.Text)
        End Using
    End Sub

    <Fact>
    Sub EqualsFollowsPrecedenceParenthesesAndSigns()
        Using form = Started()
            Assert.Equal("20", Evaluated(form, "(2+3)*4"))
            Assert.Equal("3.5", Evaluated(form, "7/2"))
            Assert.Equal("-2", Evaluated(form, "-3+1"))
            Assert.Equal("1", Evaluated(form, "8-4-3"))
            ' An unclosed parenthesis is accepted: 3*(3+4 is evaluated as if it were closed,
            ' giving 3*7 = 21.
            Assert.Equal("21", Evaluated(form, "3*(3+4"))
            ' A large result is written out in full, with no exponent and no group separators.
            Assert.Equal("123450000", Evaluated(form, "12345*10000"))
            Assert.Equal("123450000", form.Calculo.Text)
            Assert.Equal("3*(3+4" & vbCrLf & "=21", String.Join(vbCrLf, form.Historial.Lines.Skip(3).Take(2)))
            Assert.Equal("-0.5", Evaluated(form, "1-1.5"))
        End Using
    End Sub

    <Fact>
    Sub IncompleteEntriesKeepTheLastResultUntilEqualsGivesError()
        Using form = Started()
            form.Calculo.Text = "3"
            form.bPlus.PerformClick()
            form.bPoint.PerformClick()
            ' Pressing the point straight after an operator inserts a leading zero, giving "3+0.".
            Assert.Equal("3+0.", form.Calculo.Text)
            form.Calculo.Text = "3+"
            ' A live entry that ends in an operator keeps the last value shown (3 here). Only
            ' equals turns an incomplete entry into "Error".
            Assert.Equal("3", form.Resultado.Text)
            Assert.Equal("Error", Evaluated(form, "3+"))
            Assert.Equal("Error", Evaluated(form, "2*/3"))
            Assert.Equal("Error", Evaluated(form, "(2+3))"))
            Assert.Equal("Error", Evaluated(form, "2a"))
        End Using
    End Sub

    <Fact>
    Sub ClearEmptiesBothAndBackDropsTheLastCharacter()
        Using form = Started()
            form.Calculo.Text = "12+7"
            form.Borar.PerformClick()
            Assert.Equal("12+", form.Calculo.Text)
            form.cmdClear.PerformClick()
            Assert.Equal("", form.Calculo.Text)
            Assert.Equal("", form.Resultado.Text)
            ' Back on an empty entry leaves it empty and raises nothing.
            form.Borar.PerformClick()
            Assert.Equal("", form.Calculo.Text)
        End Using
    End Sub
End Class

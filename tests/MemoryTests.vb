''' <summary>
''' These tests cover the memory slots. The wMemA buttons store the current result in the matching
''' memA box. The rMem buttons append a slot's value to the entry with commas removed, and the live
''' result follows. Months fills the tags with month names, and ClearAll empties all twelve tags and
''' values but leaves the entry alone.
''' </summary>
Public Class MemoryTests
    <Fact>
    Sub StoreButtonsKeepTheResultAndRecallButtonsAppendItWithoutCommas()
        Using form = Started()
            form.Calculo.Text = "2+3"
            form.cmdEquals.PerformClick()
            form.Tab.SelectedTab = form.Memories
            form.wMemA1.PerformClick()
            form.wMemA12.PerformClick()
            Assert.Equal("5", form.memA1.Text)
            Assert.Equal("5", form.memA12.Text)

            form.memA1.Text = "1,234"
            form.Calculo.Text = "1+"
            form.rMemA1.PerformClick()
            form.bPlus.PerformClick()
            form.rMem12.PerformClick()
            ' The value "1,234" is appended as 1234, so the entry reads 1+1234+5 and the live
            ' result is 1240.
            Assert.Equal("1+1234+5", form.Calculo.Text)
            Assert.Equal("1240", form.Resultado.Text)
        End Using
    End Sub

    <Fact>
    Sub MonthsTagsTheSlotsAndClearAllEmptiesThemButNotTheEntry()
        Using form = Started()
            form.Tab.SelectedTab = form.Memories
            form.Months.PerformClick()
            Assert.Equal("January", form.lblA1.Text)
            Assert.Equal("June", form.lblA6.Text)
            Assert.Equal("December", form.lblA12.Text)

            form.memA5.Text = "9"
            form.Calculo.Text = "4*2"
            form.ClearAll.PerformClick()
            For i As Integer = 1 To 12
                ' Box finds each lblA and memA control on the Memories page by name, so every
                ' slot's tag and value are both TextBoxes there.
                Assert.Equal("", Box(form, "lblA" & i).Text)
                Assert.Equal("", Box(form, "memA" & i).Text)
            Next
            Assert.Equal("4*2", form.Calculo.Text)
        End Using
    End Sub
End Class

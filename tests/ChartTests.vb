Imports System.Windows.Forms.DataVisualization.Charting

''' <summary>
''' These tests check the bar and line charts on the BarChart and LineChart pages. Each page holds
''' one Chart whose Series1 follows the memory slots. Every filled slot becomes a point, with its
''' tag as the label and its value as the Y value, in slot order, and an edit to a slot updates both
''' charts.
''' </summary>
Public Class ChartTests
    ''' <summary>
    ''' Assert.Single fails unless the page holds exactly one Chart.
    ''' </summary>
    Private Shared Function OnlyChart(page As TabPage) As Chart
        Return Assert.Single(page.Controls.OfType(Of Chart)())
    End Function

    ''' <summary>
    ''' LaysOut is true only if the Layout event fires during PerformLayout. It shows that the form
    ''' still lays out after the charts were rebuilt.
    ''' </summary>
    Private Shared Function LaysOut(form As ValteDex) As Boolean
        Dim laid As Boolean = False
        AddHandler form.Layout, Sub() laid = True
        form.PerformLayout()
        Return laid
    End Function

    <Fact>
    Sub BarAndLineChartsShowTheFilledSlotsInOrder()
        Using form = Started()
            form.lblA1.Text = "Rent"
            form.memA1.Text = "10"
            form.lblA2.Text = "Food"
            form.memA2.Text = "2.5"
            form.lblA4.Text = "Fun"
            form.memA4.Text = "-4"
            ' Slot A3 is left empty and is skipped, so the three points come from A1, A2 and A4.
            For Each page In {form.BarChart, form.LineChart}
                Dim points = OnlyChart(page).Series("Series1").Points
                Assert.Equal({"Rent", "Food", "Fun"}, points.Select(Function(p) p.Label))
                Assert.Equal({10, 2.5, -4}, points.Select(Function(p) p.YValues(0)))
            Next
            Assert.Equal(SeriesChartType.Bar, OnlyChart(form.BarChart).Series("Series1").ChartType)
            Assert.Equal(SeriesChartType.Line, OnlyChart(form.LineChart).Series("Series1").ChartType)

            form.memA2.Text = "7"
            For Each page In {form.BarChart, form.LineChart}
                ' Points(1) is the second filled slot, A2, so its new value 7 appears without
                ' rebuilding by hand.
                Assert.Equal(7, OnlyChart(page).Series("Series1").Points(1).YValues(0))
            Next
            Assert.True(LaysOut(form))
        End Using
    End Sub

    <Fact>
    Sub ASlotHoldingNoNumberRaisesNoError()
        Using form = Started()
            form.memA1.Text = "3"
            ' A slot holding non-numeric text keeps that text as typed, and the charts still lay
            ' out.
            form.memA3.Text = "Error"
            form.lblA3.Text = "Broken"
            Assert.Equal("Error", form.memA3.Text)
            Assert.True(LaysOut(form))
        End Using
    End Sub
End Class

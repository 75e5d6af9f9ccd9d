' Stand-in for System.Windows.Forms.DataVisualization.Charting: Mono's build of that assembly
' throws NotImplementedException at ChartAreas.Add, and no served package has the control for
' net48 under Mono. It holds only the members that ValteDex.ChartsAndLicence.vb calls and paints
' its series plainly: Bar as horizontal bars, Line as a line through the points, Pie as slices by
' share of the total (flat, even with Area3DStyle.Enable3D set), each point with its Label.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace Global.System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Bar
        Line
        Pie
    End Enum

    Public Class ChartNamedElement
        Public Property Name As String
    End Class

    ''' <summary>
    ''' Elements are added in order and found by index or by name.
    ''' </summary>
    Public Class ChartNamedElementCollection(Of T As ChartNamedElement)
        Inherits Collection(Of T)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As T
            Get
                For Each element As T In Me
                    If element.Name = name Then Return element
                Next
                Throw New ArgumentException("No chart element is named '" & name & "'.")
            End Get
        End Property
    End Class

    Public Class Area3DStyle
        Public Property Enable3D As Boolean
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement
        Public ReadOnly Property Area3DStyle As New Area3DStyle
    End Class

    ''' <summary>
    ''' Legends are kept but never drawn here, whereas the library draws a legend box for each
    ''' Legend.
    ''' </summary>
    Public Class Legend
        Inherits ChartNamedElement
    End Class

    Public Class DataPoint
        Public Property Label As String
        ''' <summary>
        ''' Here YValues always holds exactly one value and cannot be replaced, whereas the
        ''' library's YValues has a setter.
        ''' </summary>
        Public ReadOnly Property YValues As Double() = New Double(0) {}
    End Class

    Public Class Series
        Inherits ChartNamedElement
        ''' <summary>
        ''' ChartArea is never read here, so every series paints over the whole control. The library
        ''' places each series in the area it names.
        ''' </summary>
        Public Property ChartArea As String
        Public Property Legend As String
        Public Property IsVisibleInLegend As Boolean = True
        Public Property IsValueShownAsLabel As Boolean
        ''' <summary>
        ''' Only three chart types exist here, and a new Series starts as Bar, whereas the library's
        ''' default is Column.
        ''' </summary>
        Public Property ChartType As SeriesChartType
        Public ReadOnly Property Points As New Collection(Of DataPoint)
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Private Shared ReadOnly Palette As Color() = {Color.SteelBlue, Color.Orange, Color.SeaGreen, Color.IndianRed, Color.MediumPurple, Color.Goldenrod}

        Public ReadOnly Property ChartAreas As New ChartNamedElementCollection(Of ChartArea)
        Public ReadOnly Property Legends As New ChartNamedElementCollection(Of Legend)
        Public ReadOnly Property Series As New ChartNamedElementCollection(Of Series)

        Public Sub New()
            BackColor = Color.White
            DoubleBuffered = True
            ResizeRedraw = True
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ''' <summary>
        ''' No axes, grid lines or titles are painted here, unlike the library's chart.
        ''' </summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim area As Rectangle = Rectangle.Inflate(ClientRectangle, -10, -10)
            For Each s As Series In Series
                If s.Points.Count = 0 Then Continue For
                Select Case s.ChartType
                    Case SeriesChartType.Bar : PaintBars(e.Graphics, area, s)
                    Case SeriesChartType.Line : PaintLine(e.Graphics, area, s)
                    Case SeriesChartType.Pie : PaintPie(e.Graphics, area, s)
                End Select
            Next
        End Sub

        ' The value axis always takes in zero, so bars start from it and negative values go the
        ' other way.
        Private Shared Sub ValueScale(ByVal s As Series, ByRef low As Double, ByRef range As Double)
            Dim high As Double = 0
            low = 0
            For Each p As DataPoint In s.Points
                high = Math.Max(high, p.YValues(0))
                low = Math.Min(low, p.YValues(0))
            Next
            range = If(high > low, high - low, 1)
        End Sub

        Private Sub PaintBars(ByVal g As Graphics, ByVal area As Rectangle, ByVal s As Series)
            Dim low, range As Double
            ValueScale(s, low, range)
            Dim rowHeight As Single = CSng(area.Height / s.Points.Count)
            Dim zero As Single = CSng(area.Left + -low / range * area.Width)
            Using brush As New SolidBrush(Palette(0))
                For i As Integer = 0 To s.Points.Count - 1
                    Dim p As DataPoint = s.Points(i)
                    Dim x As Single = CSng(area.Left + (p.YValues(0) - low) / range * area.Width)
                    Dim top As Single = area.Top + i * rowHeight
                    g.FillRectangle(brush, Math.Min(zero, x), top + rowHeight * 0.15F, Math.Abs(x - zero), rowHeight * 0.7F)
                    g.DrawString(p.Label, Font, Brushes.Black, area.Left, top + rowHeight * 0.5F - Font.Height / 2)
                Next
            End Using
        End Sub

        Private Sub PaintLine(ByVal g As Graphics, ByVal area As Rectangle, ByVal s As Series)
            Dim low, range As Double
            ValueScale(s, low, range)
            ' Room above the highest point for its label.
            area = Rectangle.FromLTRB(area.Left, area.Top + Font.Height, area.Right, area.Bottom)
            Dim spots(s.Points.Count - 1) As PointF
            For i As Integer = 0 To s.Points.Count - 1
                spots(i) = New PointF(CSng(area.Left + (i + 0.5) * area.Width / s.Points.Count), CSng(area.Bottom - (s.Points(i).YValues(0) - low) / range * area.Height))
            Next
            Using pen As New Pen(Palette(0), 2)
                If spots.Length > 1 Then g.DrawLines(pen, spots)
            End Using
            For i As Integer = 0 To spots.Length - 1
                g.FillEllipse(Brushes.Black, spots(i).X - 3, spots(i).Y - 3, 6, 6)
                Dim size As SizeF = g.MeasureString(s.Points(i).Label, Font)
                g.DrawString(s.Points(i).Label, Font, Brushes.Black, spots(i).X - size.Width / 2, spots(i).Y - Font.Height - 3)
            Next
        End Sub

        Private Sub PaintPie(ByVal g As Graphics, ByVal area As Rectangle, ByVal s As Series)
            Dim total As Double = 0
            For Each p As DataPoint In s.Points
                total += p.YValues(0)
            Next
            If total <= 0 Then Return
            Dim side As Integer = Math.Min(area.Width, area.Height)
            Dim circle As New Rectangle(area.Left + (area.Width - side) \ 2, area.Top + (area.Height - side) \ 2, side, side)
            Dim start As Single = -90
            For i As Integer = 0 To s.Points.Count - 1
                Dim p As DataPoint = s.Points(i)
                Dim sweep As Single = CSng(p.YValues(0) / total * 360)
                Using brush As New SolidBrush(Palette(i Mod Palette.Length))
                    g.FillPie(brush, circle, start, sweep)
                End Using
                Dim middle As Double = (start + sweep / 2) * Math.PI / 180
                Dim text As String = p.Label & If(s.IsValueShownAsLabel, " " & p.YValues(0).ToString(), "")
                Dim size As SizeF = g.MeasureString(text, Font)
                g.DrawString(text, Font, Brushes.Black, CSng(circle.Left + side / 2 + Math.Cos(middle) * side / 3 - size.Width / 2), CSng(circle.Top + side / 2 + Math.Sin(middle) * side / 3 - size.Height / 2))
                start += sweep
            Next
        End Sub
    End Class
End Namespace

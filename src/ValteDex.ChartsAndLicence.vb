' Builds three charts (bar, line and pie) from the twelve text boxes memA1 to memA12, with the
' matching lblA1 to lblA12 texts as point labels, and handles the licence key that unlocks the pie
' chart and hides the ad and register controls. GenAllCharts runs BarChartGen, LineChartGen and
' PieChartGen in that order. Each generator throws away its previous chart control and puts a new
' one in its host container, so the fields Chart1, Chart2 and Chart3 always point at the chart
' currently shown. Register_Click, or Remove_ads_Click through it, leads to Key_Enter, which
' checks the key with Key_Valid and only then stores it encrypted through Crypto1 in the file
' whose path Crear_Ini returns. Leer_Ini reverses this: it decrypts the stored line and passes it
' to Key_Valid, which sets the shared Registered flag that PieChartGen checks.
Partial Public Class ValteDex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the bar chart from scratch on every call instead of updating the old one, so the
    ''' points always match the current box contents.
    ''' </summary>
    Private Sub BarChartGen()
        ' The old chart leaves its container before it is disposed, and the Dispose is skipped on
        ' the first call, when Chart1 is still Nothing.
        BarChart.Controls.Remove(Chart1)
        If Chart1 IsNot Nothing Then Chart1.Dispose()
        Dim Chartarea1 As New DataVisualization.Charting.ChartArea()
        Dim Legend1 As New DataVisualization.Charting.Legend()
        Dim Series1 As New DataVisualization.Charting.Series()
        ' All twelve points are created every time, but only those whose box has text are added to
        ' the series further down.
        Dim DataPoint1 As New DataVisualization.Charting.DataPoint()
        Dim DataPoint2 As New DataVisualization.Charting.DataPoint()
        Dim DataPoint3 As New DataVisualization.Charting.DataPoint()
        Dim DataPoint4 As New DataVisualization.Charting.DataPoint()
        Dim DataPoint5 As New DataVisualization.Charting.DataPoint()
        Dim DataPoint6 As New DataVisualization.Charting.DataPoint()
        Dim DataPoint7 As New DataVisualization.Charting.DataPoint()
        Dim DataPoint8 As New DataVisualization.Charting.DataPoint()
        Dim DataPoint9 As New DataVisualization.Charting.DataPoint()
        Dim DataPoint10 As New DataVisualization.Charting.DataPoint()
        Dim DataPoint11 As New DataVisualization.Charting.DataPoint()
        Dim DataPoint12 As New DataVisualization.Charting.DataPoint()
        Dim value1 As Double
        Dim value2 As Double
        Dim value3 As Double
        Dim value4 As Double
        Dim value5 As Double
        Dim value6 As Double
        Dim value7 As Double
        Dim value8 As Double
        Dim value9 As Double
        Dim value10 As Double
        Dim value11 As Double
        Dim value12 As Double

        Me.Chart1 = New DataVisualization.Charting.Chart()
        ' BeginInit/EndInit group the property changes. SuspendLayout is balanced by the
        ' ResumeLayout at the end, or by the one in GenAllCharts if an exception occurs in
        ' between.
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Chart1
        '
        Chartarea1.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(Chartarea1)
        Legend1.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend1)
        Me.Chart1.Location = New System.Drawing.Point(1, 10)
        Me.Chart1.Name = "Chart1"
        ' The series finds its area and legend by name, so these strings must match the names set
        ' on Chartarea1 and Legend1 above.
        Series1.ChartArea = "ChartArea1"
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        ' An empty box adds no point, so empty boxes leave no gap. For example, "5", "" and "7" in
        ' memA1 to memA3 give two bars, labelled from lblA1 and lblA3. The points are added by
        ' reference, so the Y values and labels set later still reach them.
        If memA1.Text <> "" Then
            Series1.Points.Add(DataPoint1)
        End If
        If memA2.Text <> "" Then
            Series1.Points.Add(DataPoint2)
        End If
        If memA3.Text <> "" Then
            Series1.Points.Add(DataPoint3)
        End If
        If memA4.Text <> "" Then
            Series1.Points.Add(DataPoint4)
        End If
        If memA5.Text <> "" Then
            Series1.Points.Add(DataPoint5)
        End If
        If memA6.Text <> "" Then
            Series1.Points.Add(DataPoint6)
        End If
        If memA7.Text <> "" Then
            Series1.Points.Add(DataPoint7)
        End If
        If memA8.Text <> "" Then
            Series1.Points.Add(DataPoint8)
        End If
        If memA9.Text <> "" Then
            Series1.Points.Add(DataPoint9)
        End If
        If memA10.Text <> "" Then
            Series1.Points.Add(DataPoint10)
        End If
        If memA11.Text <> "" Then
            Series1.Points.Add(DataPoint11)
        End If
        If memA12.Text <> "" Then
            Series1.Points.Add(DataPoint12)
        End If

        Me.Chart1.Series.Add(Series1)
        Me.Chart1.Size = New System.Drawing.Size(370, 440)
        Me.Chart1.TabIndex = 0
        Me.Chart1.Text = "Chart1"

        ' The single series would only add one meaningless legend entry, so it is hidden.
        Me.Chart1.Series("Series1").IsVisibleInLegend = False

        ' For an empty box the If gives 0. Otherwise the text is converted to Double at run time,
        ' so "12.5" becomes 12.5, while non-numeric text throws, which ends this generator and is
        ' caught in GenAllCharts. Values for empty boxes are computed but never drawn, because
        ' those points were not added.
        value1 = If(memA1.Text = "", 0, memA1.Text)   'Test Boxes to see if they contain anything
        value2 = If(memA2.Text = "", 0, memA2.Text)
        value3 = If(memA3.Text = "", 0, memA3.Text)
        value4 = If(memA4.Text = "", 0, memA4.Text)
        value5 = If(memA5.Text = "", 0, memA5.Text)
        value6 = If(memA6.Text = "", 0, memA6.Text)
        value7 = If(memA7.Text = "", 0, memA7.Text)
        value8 = If(memA8.Text = "", 0, memA8.Text)
        value9 = If(memA9.Text = "", 0, memA9.Text)
        value10 = If(memA10.Text = "", 0, memA10.Text)
        value11 = If(memA11.Text = "", 0, memA11.Text)
        value12 = If(memA12.Text = "", 0, memA12.Text)
        ' Writes the value into slot 0 of the point's Y-value array, the one value a bar uses.
        DataPoint1.YValues.SetValue(value1, 0)
        DataPoint2.YValues.SetValue(value2, 0)
        DataPoint3.YValues.SetValue(value3, 0)
        DataPoint4.YValues.SetValue(value4, 0)
        DataPoint5.YValues.SetValue(value5, 0)
        DataPoint6.YValues.SetValue(value6, 0)
        DataPoint7.YValues.SetValue(value7, 0)
        DataPoint8.YValues.SetValue(value8, 0)
        DataPoint9.YValues.SetValue(value9, 0)
        DataPoint10.YValues.SetValue(value10, 0)
        DataPoint11.YValues.SetValue(value11, 0)
        DataPoint12.YValues.SetValue(value12, 0)
        ' Each point is labelled with the text of the label control in the same position, even
        ' when that text is empty.
        DataPoint1.Label = lblA1.Text
        DataPoint2.Label = lblA2.Text
        DataPoint3.Label = lblA3.Text
        DataPoint4.Label = lblA4.Text
        DataPoint5.Label = lblA5.Text
        DataPoint6.Label = lblA6.Text
        DataPoint7.Label = lblA7.Text
        DataPoint8.Label = lblA8.Text
        DataPoint9.Label = lblA9.Text
        DataPoint10.Label = lblA10.Text
        DataPoint11.Label = lblA11.Text
        DataPoint12.Label = lblA12.Text
        ' The chart is shown in the BarChart container only after initialisation ends.
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        BarChart.Controls.Add(Chart1)
        ' The chart type is set after the chart is added to its container. Bar draws horizontal
        ' bars instead of the library's default vertical columns.
        Me.Chart1.Series("Series1").ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Bar
        Me.ResumeLayout()
    End Sub

    '-----------------------------------------------LINECHART---------------------------------------------

    Private Sub LineChartGen()
        ' Same steps as the bar chart, but for Chart2 in the LineChart container with the Line
        ' chart type. The two methods share no objects, so changing one does not affect the other.
        LineChart.Controls.Remove(Chart2)
        If Chart2 IsNot Nothing Then Chart2.Dispose()
        Dim Chartarea1 As New DataVisualization.Charting.ChartArea()
        Dim Legend1 As New DataVisualization.Charting.Legend()
        Dim Series1 As New DataVisualization.Charting.Series()
        Dim DataPoint1 As New DataVisualization.Charting.DataPoint()
        Dim DataPoint2 As New DataVisualization.Charting.DataPoint()
        Dim DataPoint3 As New DataVisualization.Charting.DataPoint()
        Dim DataPoint4 As New DataVisualization.Charting.DataPoint()
        Dim DataPoint5 As New DataVisualization.Charting.DataPoint()
        Dim DataPoint6 As New DataVisualization.Charting.DataPoint()
        Dim DataPoint7 As New DataVisualization.Charting.DataPoint()
        Dim DataPoint8 As New DataVisualization.Charting.DataPoint()
        Dim DataPoint9 As New DataVisualization.Charting.DataPoint()
        Dim DataPoint10 As New DataVisualization.Charting.DataPoint()
        Dim DataPoint11 As New DataVisualization.Charting.DataPoint()
        Dim DataPoint12 As New DataVisualization.Charting.DataPoint()
        Dim value1 As Double
        Dim value2 As Double
        Dim value3 As Double
        Dim value4 As Double
        Dim value5 As Double
        Dim value6 As Double
        Dim value7 As Double
        Dim value8 As Double
        Dim value9 As Double
        Dim value10 As Double
        Dim value11 As Double
        Dim value12 As Double

        Me.Chart2 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Chart2
        '
        Chartarea1.Name = "ChartArea1"
        Me.Chart2.ChartAreas.Add(Chartarea1)
        Legend1.Name = "Legend1"
        Me.Chart2.Legends.Add(Legend1)
        Me.Chart2.Location = New System.Drawing.Point(1, 10)
        Me.Chart2.Name = "chart2"
        Series1.ChartArea = "ChartArea1"
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        ' Points get positions in the order they are added, so a skipped empty box gives no vertex
        ' and the line joins its non-empty neighbours directly.
        If memA1.Text <> "" Then
            Series1.Points.Add(DataPoint1)
        End If
        If memA2.Text <> "" Then
            Series1.Points.Add(DataPoint2)
        End If
        If memA3.Text <> "" Then
            Series1.Points.Add(DataPoint3)
        End If
        If memA4.Text <> "" Then
            Series1.Points.Add(DataPoint4)
        End If
        If memA5.Text <> "" Then
            Series1.Points.Add(DataPoint5)
        End If
        If memA6.Text <> "" Then
            Series1.Points.Add(DataPoint6)
        End If
        If memA7.Text <> "" Then
            Series1.Points.Add(DataPoint7)
        End If
        If memA8.Text <> "" Then
            Series1.Points.Add(DataPoint8)
        End If
        If memA9.Text <> "" Then
            Series1.Points.Add(DataPoint9)
        End If
        If memA10.Text <> "" Then
            Series1.Points.Add(DataPoint10)
        End If
        If memA11.Text <> "" Then
            Series1.Points.Add(DataPoint11)
        End If
        If memA12.Text <> "" Then
            Series1.Points.Add(DataPoint12)
        End If
        Me.Chart2.Series.Add(Series1)
        Me.Chart2.Size = New System.Drawing.Size(370, 440)
        Me.Chart2.TabIndex = 0
        Me.Chart2.Text = "chart2"

        Me.Chart2.Series("Series1").IsVisibleInLegend = False

        ' Uses the same conversion as the bar chart: empty text gives 0, and non-numeric text
        ' throws out of the method.
        value1 = If(memA1.Text = "", 0, memA1.Text)   'Test Boxes to see if they contain anything
        value2 = If(memA2.Text = "", 0, memA2.Text)
        value3 = If(memA3.Text = "", 0, memA3.Text)
        value4 = If(memA4.Text = "", 0, memA4.Text)
        value5 = If(memA5.Text = "", 0, memA5.Text)
        value6 = If(memA6.Text = "", 0, memA6.Text)
        value7 = If(memA7.Text = "", 0, memA7.Text)
        value8 = If(memA8.Text = "", 0, memA8.Text)
        value9 = If(memA9.Text = "", 0, memA9.Text)
        value10 = If(memA10.Text = "", 0, memA10.Text)
        value11 = If(memA11.Text = "", 0, memA11.Text)
        value12 = If(memA12.Text = "", 0, memA12.Text)
        DataPoint1.YValues.SetValue(value1, 0)
        DataPoint2.YValues.SetValue(value2, 0)
        DataPoint3.YValues.SetValue(value3, 0)
        DataPoint4.YValues.SetValue(value4, 0)
        DataPoint5.YValues.SetValue(value5, 0)
        DataPoint6.YValues.SetValue(value6, 0)
        DataPoint7.YValues.SetValue(value7, 0)
        DataPoint8.YValues.SetValue(value8, 0)
        DataPoint9.YValues.SetValue(value9, 0)
        DataPoint10.YValues.SetValue(value10, 0)
        DataPoint11.YValues.SetValue(value11, 0)
        DataPoint12.YValues.SetValue(value12, 0)
        DataPoint1.Label = lblA1.Text
        DataPoint2.Label = lblA2.Text
        DataPoint3.Label = lblA3.Text
        DataPoint4.Label = lblA4.Text
        DataPoint5.Label = lblA5.Text
        DataPoint6.Label = lblA6.Text
        DataPoint7.Label = lblA7.Text
        DataPoint8.Label = lblA8.Text
        DataPoint9.Label = lblA9.Text
        DataPoint10.Label = lblA10.Text
        DataPoint11.Label = lblA11.Text
        DataPoint12.Label = lblA12.Text
        ' Ends initialisation before the chart joins the LineChart container, matching the order
        ' used in BarChartGen.
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).EndInit()
        LineChart.Controls.Add(Chart2)
        ' Line joins the points in series order instead of drawing separate bars.
        Me.Chart2.Series("Series1").ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Me.ResumeLayout()
    End Sub

    '-----------------------------------------------PIECHART---------------------------------------------

    Private Sub PieChartGen()
        ' While Registered is False nothing is removed, disposed or rebuilt, so the PieChart
        ' container and Chart3 are left exactly as they were.
        If Registered Then    'Only generates pie chart when registered
            PieChart.Controls.Remove(Chart3)
            If Chart3 IsNot Nothing Then Chart3.Dispose()
            Dim Chartarea1 As New DataVisualization.Charting.ChartArea()
            Dim Legend1 As New DataVisualization.Charting.Legend()
            Dim Series1 As New DataVisualization.Charting.Series()
            Dim DataPoint1 As New DataVisualization.Charting.DataPoint()
            Dim DataPoint2 As New DataVisualization.Charting.DataPoint()
            Dim DataPoint3 As New DataVisualization.Charting.DataPoint()
            Dim DataPoint4 As New DataVisualization.Charting.DataPoint()
            Dim DataPoint5 As New DataVisualization.Charting.DataPoint()
            Dim DataPoint6 As New DataVisualization.Charting.DataPoint()
            Dim DataPoint7 As New DataVisualization.Charting.DataPoint()
            Dim DataPoint8 As New DataVisualization.Charting.DataPoint()
            Dim DataPoint9 As New DataVisualization.Charting.DataPoint()
            Dim DataPoint10 As New DataVisualization.Charting.DataPoint()
            Dim DataPoint11 As New DataVisualization.Charting.DataPoint()
            Dim DataPoint12 As New DataVisualization.Charting.DataPoint()
            Dim value1 As Double
            Dim value2 As Double
            Dim value3 As Double
            Dim value4 As Double
            Dim value5 As Double
            Dim value6 As Double
            Dim value7 As Double
            Dim value8 As Double
            Dim value9 As Double
            Dim value10 As Double
            Dim value11 As Double
            Dim value12 As Double
            ' From here the construction matches the other two charts, except for the value labels
            ' and the 3D pie style set at the end.
            Me.Chart3 = New System.Windows.Forms.DataVisualization.Charting.Chart()
            CType(Me.Chart3, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'Chart3
            '
            Chartarea1.Name = "ChartArea1"
            Me.Chart3.ChartAreas.Add(Chartarea1)
            Legend1.Name = "Legend1"
            Me.Chart3.Legends.Add(Legend1)
            Me.Chart3.Location = New System.Drawing.Point(1, 10)
            Me.Chart3.Name = "chart3"
            Series1.ChartArea = "ChartArea1"
            Series1.Legend = "Legend1"
            Series1.Name = "Series1"
            ' Only non-empty boxes become slices, so each slice's share comes from the non-empty
            ' boxes alone. For example, 2, empty and 6 give two slices of 25% and 75%.
            If memA1.Text <> "" Then
                Series1.Points.Add(DataPoint1)
            End If
            If memA2.Text <> "" Then
                Series1.Points.Add(DataPoint2)
            End If
            If memA3.Text <> "" Then
                Series1.Points.Add(DataPoint3)
            End If
            If memA4.Text <> "" Then
                Series1.Points.Add(DataPoint4)
            End If
            If memA5.Text <> "" Then
                Series1.Points.Add(DataPoint5)
            End If
            If memA6.Text <> "" Then
                Series1.Points.Add(DataPoint6)
            End If
            If memA7.Text <> "" Then
                Series1.Points.Add(DataPoint7)
            End If
            If memA8.Text <> "" Then
                Series1.Points.Add(DataPoint8)
            End If
            If memA9.Text <> "" Then
                Series1.Points.Add(DataPoint9)
            End If
            If memA10.Text <> "" Then
                Series1.Points.Add(DataPoint10)
            End If
            If memA11.Text <> "" Then
                Series1.Points.Add(DataPoint11)
            End If
            If memA12.Text <> "" Then
                Series1.Points.Add(DataPoint12)
            End If

            Me.Chart3.Series.Add(Series1)
            Me.Chart3.Size = New System.Drawing.Size(370, 440)
            Me.Chart3.TabIndex = 0
            Me.Chart3.Text = "chart3"

            ' Same conversion as the other charts, so a non-numeric box throws, and that also
            ' skips this pie after a failure in an earlier generator.
            value1 = If(memA1.Text = "", 0, memA1.Text)   'Test Boxes to see if they contain anything
            value2 = If(memA2.Text = "", 0, memA2.Text)
            value3 = If(memA3.Text = "", 0, memA3.Text)
            value4 = If(memA4.Text = "", 0, memA4.Text)
            value5 = If(memA5.Text = "", 0, memA5.Text)
            value6 = If(memA6.Text = "", 0, memA6.Text)
            value7 = If(memA7.Text = "", 0, memA7.Text)
            value8 = If(memA8.Text = "", 0, memA8.Text)
            value9 = If(memA9.Text = "", 0, memA9.Text)
            value10 = If(memA10.Text = "", 0, memA10.Text)
            value11 = If(memA11.Text = "", 0, memA11.Text)
            value12 = If(memA12.Text = "", 0, memA12.Text)

            DataPoint1.YValues.SetValue(value1, 0)
            DataPoint2.YValues.SetValue(value2, 0)
            DataPoint3.YValues.SetValue(value3, 0)
            DataPoint4.YValues.SetValue(value4, 0)
            DataPoint5.YValues.SetValue(value5, 0)
            DataPoint6.YValues.SetValue(value6, 0)
            DataPoint7.YValues.SetValue(value7, 0)
            DataPoint8.YValues.SetValue(value8, 0)
            DataPoint9.YValues.SetValue(value9, 0)
            DataPoint10.YValues.SetValue(value10, 0)
            DataPoint11.YValues.SetValue(value11, 0)
            DataPoint12.YValues.SetValue(value12, 0)

            DataPoint1.Label = lblA1.Text
            DataPoint2.Label = lblA2.Text
            DataPoint3.Label = lblA3.Text
            DataPoint4.Label = lblA4.Text
            DataPoint5.Label = lblA5.Text
            DataPoint6.Label = lblA6.Text
            DataPoint7.Label = lblA7.Text
            DataPoint8.Label = lblA8.Text
            DataPoint9.Label = lblA9.Text
            DataPoint10.Label = lblA10.Text
            DataPoint11.Label = lblA11.Text
            DataPoint12.Label = lblA12.Text

            ' Shows the values on the slices, and the series is kept out of the legend as in the
            ' other charts.
            Me.Chart3.Series("Series1").IsValueShownAsLabel = True
            Me.Chart3.Series("Series1").IsVisibleInLegend = False
            CType(Me.Chart3, System.ComponentModel.ISupportInitialize).EndInit()
            ' Like the other charts, the new control is added to its host container only after
            ' EndInit.
            PieChart.Controls.Add(Chart3)
            Me.Chart3.Series("Series1").ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie
            ' Enable3D is set on the chart area by name, which works only because the area was
            ' named "ChartArea1" above.
            Me.Chart3.ChartAreas("ChartArea1").Area3DStyle.Enable3D = True
            Me.ResumeLayout()
        End If
    End Sub

    '------------------------------------------GenCharts-------------------------------------------------
    Private Sub GenAllCharts()
        ' A failure in any generator skips the ones after it. If BarChartGen throws, the line and
        ' pie charts are not rebuilt, and no error is shown. The generator that threw had
        ' suspended the form's layout, which is resumed here.
        Try
            ' The order is fixed: bar, then line, then pie.
            BarChartGen()
            LineChartGen()
            ' For an unregistered user this call returns at once, so only the bar and line charts
            ' are refreshed.
            PieChartGen()
        Catch
            Me.ResumeLayout()
        End Try

    End Sub
    '--------------------------------------Licence Key Address------------------------------------------- 
    Private Sub Register_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Register.Click
        'Action when the Register button is clicked. Prompts the user to enter a Liecence key
        Dim result As DialogResult = MessageBox.Show("Do you have a Licence Key? Click 'No' to get one now", "Liecence Key", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3)

        ' Answering No opens the address from GetLicenceURL and still asks for the key at once.
        ' Cancel, the default button, or closing the dialog does nothing.
        If result = DialogResult.No Then
            System.Diagnostics.Process.Start(GetLicenceURL)
            Key_Enter()
        End If
        ' Yes goes straight to the key prompt without opening the address.
        If result = DialogResult.Yes Then
            Key_Enter()
        End If

    End Sub

    ''' <summary>
    ''' Checks the key before saving it, so only a key that Key_Valid accepts reaches Guardar_Ini
    ''' and the file.
    ''' </summary>
    Private Sub Key_Enter()
        'Asks user to enter the key in an input box, then trys to validate it.
        Dim key As String = InputBox("Please enter your Licence Key")

        ' InputBox returns an empty string on Cancel as well as on a blank entry, so both leave
        ' without a message and without opening the licence address.
        If key = "" Then
            Return
        End If

        ' Key_Valid already sets Registered, hides the ad controls and resizes the form before
        ' returning True, so registration takes effect even if saving then fails quietly.
        If Key_Valid(key) = True Then
            Guardar_Ini(key)
            MsgBox("Thank you for buying ValteDex =)")
        Else
            MsgBox("Incorrect licence key")
            ' A rejected key opens the licence address again, the same address the No answer in
            ' Register_Click opens.
            System.Diagnostics.Process.Start(GetLicenceURL)
        End If

    End Sub

    '----------------------------------------Crypto from Key---------------------------------------------
    Public Function Crypto1(ByVal Key As String, ByVal Enc_Dec As String)
        'Encrypts Keys and Decrypts them. Normal Crypto Function is called
        Dim Crypto As New Crypto("Registro")
        ' The function has no As clause, so it returns Object. Callers compare the result with the
        ' string "Error", which is the failure marker.
        Try
            ' Any value of Enc_Dec other than exactly "Enc" decrypts, so Leer_Ini's "Dec" is not
            ' checked as such.
            If Enc_Dec = "Enc" Then
                Dim strInputEnc As String
                strInputEnc = Crypto.EncryptData(Key)
                Crypto1 = strInputEnc

            Else
                Dim strInputDec As String
                strInputDec = Crypto.DecryptData(Key)
                Crypto1 = strInputDec
            End If

        Catch
            ' Any exception, during either encryption or decryption, shows this message and
            ' returns the "Error" marker instead of a key.
            MsgBox("Invalid Registration Key, app will start in free mode")
            Return "Error"

        End Try

    End Function

    '----------------------------------------Escribir Ini------------------------------------------------
    Private Sub Guardar_Ini(ByVal Key As String)
        'This function saves a new file in the App data folder with the encrypted key inside.

        Key = Key.Substring(0, 20)

        Dim archivo As String
        Dim Key_Encriptada As String

        ' Any exception in the path, encryption or file steps is caught and ignored, so the user
        ' is still told the purchase succeeded.
        Try
            archivo = Crear_Ini()
            Key_Encriptada = Crypto1(Key, "Enc")

            ' If encryption fails, nothing is written and any earlier key file stays as it was.
            If Not Key_Encriptada = "Error" Then
                ' CreateText overwrites an existing file, so the file always holds one encrypted
                ' key on its first line.
                Dim SW As System.IO.StreamWriter = System.IO.File.CreateText(archivo)
                SW.WriteLine(Key_Encriptada)
                SW.Close()
            End If


        Catch
        End Try


    End Sub
    '-------------------------------------------Leer Ini-------------------------------------------------
    Private Sub Leer_Ini()
        'Reads the ini file if it's found, decrypts and launches the vailidation function to register with the saved key.
        Dim archivo As String
        ' Restores a saved registration. On success the only effect is Key_Valid's side effects,
        ' because its return value is ignored.
        Dim SR As System.IO.StreamReader
        Dim linea_encriptada As String
        Dim linea_plana As String

        Try
            ' The same path builder as Guardar_Ini, so reading and writing always use the same
            ' file.
            archivo = Crear_Ini()

            ' A missing file throws here, and the empty Catch leaves the app unregistered with no
            ' message.
            SR = System.IO.File.OpenText(archivo)
            ' Only the first line is read, matching the single line Guardar_Ini writes.
            linea_encriptada = SR.ReadLine
            SR.Close()

            ' ReadLine returns Nothing for an empty file, and Nothing compares equal to "" in
            ' Visual Basic, so an empty file is skipped too.
            If Not linea_encriptada = "" Then
                linea_plana = Crypto1(linea_encriptada, "Dec")
                ' On a failed decryption Crypto1 has already shown its message, so the saved key
                ' is just not applied.
                If Not linea_plana = "Error" Then
                    Key_Valid(linea_plana)
                End If
            End If

        Catch
        End Try
    End Sub
    '--------------------------------------------Key Validation-------------------------------------------
    Function Key_Valid(ByVal Key As String)
        'This function validates the keys and changes the Registered variable to true if the key matches one of the serials
        If Key.Length >= 20 Then
            ' Keys of 20 characters or more are compared by their first 20 characters only. For
            ' example, a 25-character entry whose first 20 match a serial passes, while shorter
            ' keys are compared whole.
            Key = Key.Substring(0, 20)
        End If
        ' Or evaluates all three comparisons, and a match with any of Serial1, Serial2 or Serial3
        ' registers the app.
        If (Key = Serial1) Or (Key = Serial2) Or (Key = Serial3) Then
            ' Registered is the flag PieChartGen checks, so the pie chart is built from the next
            ' chart generation on.
            Registered = True
            Register.Visible = False
            Remove_ads.Visible = False
            WebBrowser1.Visible = False
            NoPie.Visible = False
            ' With the register button, the ad link, the ad browser and the NoPie control hidden,
            ' the form is set to 740 by 550.
            Me.Height = 550
            Me.Width = 740

            Return True
        Else
            Return False
        End If
    End Function
    '-------------------------------------------Crear Ini------------------------------------------------
    Function Crear_Ini()
        'Creates the folder to save the ini file in the App data folder under the ValteDex name.
        Try
            ' Returns the path of the key file and makes sure its folder exists, but does not
            ' create the file itself. Guardar_Ini creates it and Leer_Ini only opens it.
            Dim carpeta As String
            Dim archivo As String

            ' The key file lives at <ApplicationData>\ValteDex\FC.ini for the current user.
            carpeta = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\ValteDex"
            archivo = carpeta + "\FC.ini"

            ' The folder is created only if it is missing, so repeated calls leave an existing
            ' folder and its file unchanged.
            If Not System.IO.Directory.Exists(carpeta) Then
                System.IO.Directory.CreateDirectory(carpeta)
            End If
            ' The path is returned whether or not FC.ini exists yet.
            Return archivo
        Catch
            ' Any failure returns the string "Error" instead of a path.
            Return "Error"
        End Try
    End Function

    ''' <summary>
    ''' Clicking the remove-ads control gives the same licence dialog as the Register button,
    ''' because it calls the same handler with the same event arguments.
    ''' </summary>
    Private Sub Remove_ads_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Remove_ads.Click
        'Calls the Licence key process when the remove ads label is clicked
        Register_Click(Me, e)
    End Sub

End Class

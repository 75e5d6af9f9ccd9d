' Handles the form's keypad, menu, export and file events for an expression box (Calculo), a
' result box, a history box and twelve tag/value text-box pairs (lblA1–lblA12 and memA1–memA12).
' Keypad buttons only append characters to the expression, and every change to a tag or value box
' calls GenAllCharts. Guarda writes an .FCS file and Leer reads it back, both using the same fixed
' line layout, so the two must change together. Unsaved changes are found by comparing two XML
' snapshots from dataset1. A False call sets the baseline after load, save or new, and a True call
' takes the current state before New or closing.
Imports Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.Data

Partial Public Class ValteDex
    Inherits System.Windows.Forms.Form

#Region "Memories & History actions"


    ''' <summary>
    ''' Commas are removed before the stored value is appended, so a value shown as "1,234.5" enters
    ''' the expression as "1234.5".
    ''' </summary>
    Private Sub rMem12_Click(sender As System.Object, e As System.EventArgs) Handles rMem12.Click
        Calculo.Text = Calculo.Text & memA12.Text.Replace(",", "")
    End Sub

#Region "Memory & Captions Change"
    ''' <summary>
    ''' Each tag box redraws every chart on change, so code that sets all twelve tags, such as Leer,
    ''' Months_Click or ClearAllFields, can call GenAllCharts up to twelve times in a row.
    ''' </summary>
    Private Sub lblA1_TextChanged(sender As System.Object, e As System.EventArgs) Handles lblA1.TextChanged
        GenAllCharts()
    End Sub
    Private Sub lblA2_TextChanged(sender As System.Object, e As System.EventArgs) Handles lblA2.TextChanged
        GenAllCharts()
    End Sub
    Private Sub lblA3_TextChanged(sender As System.Object, e As System.EventArgs) Handles lblA3.TextChanged
        GenAllCharts()
    End Sub
    Private Sub lblA4_TextChanged(sender As System.Object, e As System.EventArgs) Handles lblA4.TextChanged
        GenAllCharts()
    End Sub
    Private Sub lblA5_TextChanged(sender As System.Object, e As System.EventArgs) Handles lblA5.TextChanged
        GenAllCharts()
    End Sub
    Private Sub lblA6_TextChanged(sender As System.Object, e As System.EventArgs) Handles lblA6.TextChanged
        GenAllCharts()
    End Sub
    Private Sub lblA7_TextChanged(sender As System.Object, e As System.EventArgs) Handles lblA7.TextChanged
        GenAllCharts()
    End Sub
    Private Sub lblA8_TextChanged(sender As System.Object, e As System.EventArgs) Handles lblA8.TextChanged
        GenAllCharts()
    End Sub
    Private Sub lblA9_TextChanged(sender As System.Object, e As System.EventArgs) Handles lblA9.TextChanged
        GenAllCharts()
    End Sub
    Private Sub lblA10_TextChanged(sender As System.Object, e As System.EventArgs) Handles lblA10.TextChanged
        GenAllCharts()
    End Sub
    Private Sub lblA11_TextChanged(sender As System.Object, e As System.EventArgs) Handles lblA11.TextChanged
        GenAllCharts()
    End Sub
    Private Sub lblA12_TextChanged(sender As System.Object, e As System.EventArgs) Handles lblA12.TextChanged
        GenAllCharts()
    End Sub
    ''' <summary>
    ''' Value boxes follow the same rule as the tag boxes, so a file load or a full clear can
    ''' trigger up to twenty-four chart rebuilds in all.
    ''' </summary>
    Private Sub memA1_TextChanged(sender As System.Object, e As System.EventArgs) Handles memA1.TextChanged
        GenAllCharts()
    End Sub
    Private Sub memA2_TextChanged(sender As System.Object, e As System.EventArgs) Handles memA2.TextChanged
        GenAllCharts()
    End Sub
    Private Sub memA3_TextChanged(sender As System.Object, e As System.EventArgs) Handles memA3.TextChanged
        GenAllCharts()
    End Sub
    Private Sub memA4_TextChanged(sender As System.Object, e As System.EventArgs) Handles memA4.TextChanged
        GenAllCharts()
    End Sub
    Private Sub memA5_TextChanged(sender As System.Object, e As System.EventArgs) Handles memA5.TextChanged
        GenAllCharts()
    End Sub
    Private Sub memA6_TextChanged(sender As System.Object, e As System.EventArgs) Handles memA6.TextChanged
        GenAllCharts()
    End Sub
    Private Sub memA7_TextChanged(sender As System.Object, e As System.EventArgs) Handles memA7.TextChanged
        GenAllCharts()
    End Sub
    Private Sub memA8_TextChanged(sender As System.Object, e As System.EventArgs) Handles memA8.TextChanged
        GenAllCharts()
    End Sub
    Private Sub memA9_TextChanged(sender As System.Object, e As System.EventArgs) Handles memA9.TextChanged
        GenAllCharts()
    End Sub
    Private Sub memA10_TextChanged(sender As System.Object, e As System.EventArgs) Handles memA10.TextChanged
        GenAllCharts()
    End Sub
    Private Sub memA11_TextChanged(sender As System.Object, e As System.EventArgs) Handles memA11.TextChanged
        GenAllCharts()
    End Sub
    Private Sub memA12_TextChanged(sender As System.Object, e As System.EventArgs) Handles memA12.TextChanged
        GenAllCharts()
    End Sub
#End Region
#End Region

#Region "Controls"

    ''' <summary>
    ''' Passing 0 clears only the twelve tags and values and keeps the expression, result, history
    ''' and file name.
    ''' </summary>
    Private Sub ClearAll_Click(sender As System.Object, e As System.EventArgs) Handles ClearAll.Click
        ClearAllFields(0)
    End Sub
    ''' <summary>
    ''' Clears only the history box. The tags, values and expression stay as they are.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Historial.Clear()
    End Sub
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs)

    End Sub
#End Region

#Region "Number Buttons Clicking"

    ''' <summary>
    ''' Digit buttons append raw characters to the expression text, and no syntax check is done
    ''' here.
    ''' </summary>
    Private Sub b1_Click(sender As System.Object, e As System.EventArgs) Handles b1.Click
        Calculo.Text = Calculo.Text & "1"
    End Sub
    Private Sub b2_Click(sender As System.Object, e As System.EventArgs) Handles b2.Click
        Calculo.Text = Calculo.Text & "2"
    End Sub
    Private Sub b3_Click(sender As System.Object, e As System.EventArgs) Handles b3.Click
        Calculo.Text = Calculo.Text & "3"
    End Sub
    Private Sub b4_Click(sender As System.Object, e As System.EventArgs) Handles b4.Click
        Calculo.Text = Calculo.Text & "4"
    End Sub
    Private Sub b5_Click(sender As System.Object, e As System.EventArgs) Handles b5.Click
        Calculo.Text = Calculo.Text & "5"
    End Sub
    Private Sub b6_Click(sender As System.Object, e As System.EventArgs) Handles b6.Click
        Calculo.Text = Calculo.Text & "6"
    End Sub
    Private Sub b7_Click(sender As System.Object, e As System.EventArgs) Handles b7.Click
        Calculo.Text = Calculo.Text & "7"
    End Sub
    Private Sub b8_Click(sender As System.Object, e As System.EventArgs) Handles b8.Click
        Calculo.Text = Calculo.Text & "8"
    End Sub
    Private Sub b9_Click(sender As System.Object, e As System.EventArgs) Handles b9.Click
        Calculo.Text = Calculo.Text & "9"
    End Sub
    Private Sub b0_Click(sender As System.Object, e As System.EventArgs) Handles b0.Click
        Calculo.Text = Calculo.Text & "0"
    End Sub
    ''' <summary>
    ''' Operators are appended as plain characters, so sequences such as "5+*" are possible at this
    ''' point.
    ''' </summary>
    Private Sub bDiv_Click(sender As System.Object, e As System.EventArgs) Handles bDiv.Click
        Calculo.Text = Calculo.Text & "/"
    End Sub
    Private Sub bMult_Click(sender As System.Object, e As System.EventArgs) Handles bMult.Click
        Calculo.Text = Calculo.Text & "*"
    End Sub
    Private Sub bMin_Click(sender As System.Object, e As System.EventArgs) Handles bMin.Click
        Calculo.Text = Calculo.Text & "-"
    End Sub
    Private Sub bPlus_Click(sender As System.Object, e As System.EventArgs) Handles bPlus.Click
        Calculo.Text = Calculo.Text & "+"
    End Sub
    Private Sub bPoint_Click(sender As System.Object, e As System.EventArgs) Handles bPoint.Click
        ' When ultimo_num returns False, the point is given a leading zero ("0.") instead of a
        ' bare ".".
        If ultimo_num(Calculo.Text) Then
            Calculo.Text = Calculo.Text & "."
        Else
            Calculo.Text = Calculo.Text & "0."
        End If
    End Sub
    ''' <summary>
    ''' Parentheses are appended one at a time, and nothing here checks that they balance.
    ''' </summary>
    Private Sub LPar_Click(sender As System.Object, e As System.EventArgs) Handles LPar.Click
        Calculo.Text = Calculo.Text & "("
    End Sub
    Private Sub Rpar_Click(sender As System.Object, e As System.EventArgs) Handles Rpar.Click
        Calculo.Text = Calculo.Text & ")"
    End Sub

#End Region

#Region "Product Link, Exports and Help"
    ''' <summary>
    ''' Process.Start hands the string held in PrinovexURL to the shell, which opens it with its
    ''' default handler.
    ''' </summary>
    Private Sub Label10_Click(sender As System.Object, e As System.EventArgs) Handles Label10.Click
        Diagnostics.Process.Start(PrinovexURL)
    End Sub
    ''' <summary>
    ''' The relative file name resolves against the current working directory, and File.CreateText
    ''' overwrites any earlier export there.
    ''' </summary>
    Private Sub ExpHistory_Click(sender As System.Object, e As System.EventArgs) Handles ExpHistory.Click
        Dim w As StreamWriter
        Dim str As String = "ValteDex_History.txt"
        Try

            w = File.CreateText(str)
            ' Argument {1} (Now) is formatted twice, each padded to width 10: once as
            ' day/month/year and once as a 12-hour time with an AM/PM marker.
            w.WriteLine("{0} {1,10:dd/MM/yyyy} {1,10:hh:mm tt} ", "ValteDex - History", Now)
            w.WriteLine()

            w.WriteLine(Historial.Text)
            w.Close()
            MsgBox("History exported to 'ValteDex_History.txt' file")
            ' After the file is closed it is opened with whatever program is associated with .txt
            ' files.
            Process.Start(str)
        Catch ex As Exception
            MsgBox("An error ocurred while trying to export data to file 'ValteDex_History.txt'")
        End Try
    End Sub
    ''' <summary>
    ''' The value column has its commas stripped so that thousands separators do not split a number
    ''' across CSV columns, for example "1,234" is written as "1234". Tags are written exactly as
    ''' typed.
    ''' </summary>
    Private Sub Button2_Click_2(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Dim w As StreamWriter
        Dim str As String = "ValteDex_Memories.csv"
        Try

            w = File.CreateText(str)
            w.WriteLine("Num,Tag,Value")
            w.WriteLine("1," & lblA1.Text & "," & memA1.Text.Replace(",", ""))
            w.WriteLine("2," & lblA2.Text & "," & memA2.Text.Replace(",", ""))
            w.WriteLine("3," & lblA3.Text & "," & memA3.Text.Replace(",", ""))
            w.WriteLine("4," & lblA4.Text & "," & memA4.Text.Replace(",", ""))
            w.WriteLine("5," & lblA5.Text & "," & memA5.Text.Replace(",", ""))
            w.WriteLine("6," & lblA6.Text & "," & memA6.Text.Replace(",", ""))
            w.WriteLine("7," & lblA7.Text & "," & memA7.Text.Replace(",", ""))
            w.WriteLine("8," & lblA8.Text & "," & memA8.Text.Replace(",", ""))
            w.WriteLine("9," & lblA9.Text & "," & memA9.Text.Replace(",", ""))
            w.WriteLine("10," & lblA10.Text & "," & memA10.Text.Replace(",", ""))
            w.WriteLine("11," & lblA11.Text & "," & memA11.Text.Replace(",", ""))
            w.WriteLine("12," & lblA12.Text & "," & memA12.Text.Replace(",", ""))
            w.Close()

            MsgBox("Data exported to 'ValteDex_Memories.csv' file")
            Process.Start(str)

        Catch ex As Exception
            MsgBox("An error ocurred while trying to export data to file 'ValteDex_Memories.csv'")
        End Try
    End Sub

    ''' <summary>
    ''' The same twelve tag/value rows as the memories export are written, followed by a separator
    ''' and the history. Every comma in the history is removed so that no history line is split into
    ''' extra CSV columns.
    ''' </summary>
    Private Sub ExpAll_Click(sender As System.Object, e As System.EventArgs) Handles ExpAll.Click
        Dim w As StreamWriter
        Dim str As String = "ValteDex_Log.csv"
        Try

            w = File.CreateText(str)
            w.WriteLine("#,Tag,Value")
            w.WriteLine("1," & lblA1.Text & "," & memA1.Text.Replace(",", ""))
            w.WriteLine("2," & lblA2.Text & "," & memA2.Text.Replace(",", ""))
            w.WriteLine("3," & lblA3.Text & "," & memA3.Text.Replace(",", ""))
            w.WriteLine("4," & lblA4.Text & "," & memA4.Text.Replace(",", ""))
            w.WriteLine("5," & lblA5.Text & "," & memA5.Text.Replace(",", ""))
            w.WriteLine("6," & lblA6.Text & "," & memA6.Text.Replace(",", ""))
            w.WriteLine("7," & lblA7.Text & "," & memA7.Text.Replace(",", ""))
            w.WriteLine("8," & lblA8.Text & "," & memA8.Text.Replace(",", ""))
            w.WriteLine("9," & lblA9.Text & "," & memA9.Text.Replace(",", ""))
            w.WriteLine("10," & lblA10.Text & "," & memA10.Text.Replace(",", ""))
            w.WriteLine("11," & lblA11.Text & "," & memA11.Text.Replace(",", ""))
            w.WriteLine("12," & lblA12.Text & "," & memA12.Text.Replace(",", ""))
            w.WriteLine()
            w.WriteLine("-----History-----")
            w.WriteLine()
            w.WriteLine(Historial.Text.Replace(",", ""))
            w.Close()

            MsgBox("History exported to 'ValteDex_Log.csv' file")
            Process.Start(str)

        Catch ex As Exception
            MsgBox("An error ocurred while trying to export data to file 'ValteDex_Log.csv'")
        End Try
    End Sub
    ''' <summary>
    ''' Opens the string held in AyudaURL through the shell, in the same way as the product link.
    ''' </summary>
    Private Sub Help_Click(sender As System.Object, e As System.EventArgs) Handles Help.Click
        Diagnostics.Process.Start(AyudaURL)
    End Sub

#End Region

#Region "Menu Actions"

    ''' <summary>
    ''' A value of 1 also clears the expression, result, history and current file name. Any other
    ''' value clears only the twenty-four tag and value boxes.
    ''' </summary>
    Sub ClearAllFields(ByRef all As Single)
        memA1.Clear()
        memA2.Clear()
        memA3.Clear()
        memA4.Clear()
        memA5.Clear()
        memA6.Clear()
        memA7.Clear()
        memA8.Clear()
        memA9.Clear()
        memA10.Clear()
        memA11.Clear()
        memA12.Clear()

        lblA1.Clear()
        lblA2.Clear()
        lblA3.Clear()
        lblA4.Clear()
        lblA5.Clear()
        lblA6.Clear()
        lblA7.Clear()
        lblA8.Clear()
        lblA9.Clear()
        lblA10.Clear()
        lblA11.Clear()
        lblA12.Clear()
        If all = 1 Then
            Calculo.Clear()
            Resultado.Clear()
            Historial.Clear()
            FileName.Clear()

            ' Refresh forces an immediate repaint once everything has been emptied.
            Me.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' The current state is captured as the end snapshot, and a prompt appears only if it differs
    ''' from the baseline taken at the last load, save or new.
    ''' </summary>
    Private Sub Nuevo_Click(sender As System.Object, e As System.EventArgs) Handles Nuevo.Click
        dataset1(True)
        Dim result As DialogResult
        If setResultFIN <> setResultINI Then
            result = MessageBox.Show("Do you want to save your changes before closing this window?", "DTL", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3)
            If result = DialogResult.No Then
                ' After a full clear the baseline is taken again, so the empty form counts as
                ' unchanged. If the user picks Cancel, neither branch runs and nothing is cleared.
                ClearAllFields(1)
                dataset1(False)
            End If
            If result = DialogResult.Yes Then
                Guardar_Click(Me, e)
                ' Guarda moves the baseline to the saved state only when the save succeeds, so a
                ' cancelled or failed save keeps the session.
                If setResultFIN = setResultINI Then
                    ClearAllFields(1)
                    dataset1(False)
                End If
            End If

        Else
            ' With no changes the form is cleared without asking, and the empty state becomes the
            ' new baseline.
            ClearAllFields(1)
            dataset1(False)
        End If


    End Sub

    ''' <summary>
    ''' Sets the twelve tags to month names. This redraws the charts and counts as an unsaved change
    ''' against the baseline.
    ''' </summary>
    Private Sub Months_Click(sender As System.Object, e As System.EventArgs) Handles Months.Click
        lblA1.Text = "January"
        lblA2.Text = "February"
        lblA3.Text = "March"
        lblA4.Text = "April"
        lblA5.Text = "May"
        lblA6.Text = "June"
        lblA7.Text = "July"
        lblA8.Text = "August"
        lblA9.Text = "September"
        lblA10.Text = "October"
        lblA11.Text = "November"
        lblA12.Text = "December"


    End Sub

    ''' <summary>
    ''' With no current file name the user picks a path. Otherwise the current file is overwritten
    ''' without asking.
    ''' </summary>
    Private Sub Guardar_Click(sender As System.Object, e As System.EventArgs) Handles Guardar.Click
        Dim myStream As Stream
        Dim Arch As String
        Dim saveFileDialog1 As New SaveFileDialog()


        saveFileDialog1.Filter = "FCS files (*.FCS)|*.FCS|All files (*.*)|*.*"
        saveFileDialog1.FilterIndex = 1
        saveFileDialog1.RestoreDirectory = True

        If FileName.Text = "" Then
            If saveFileDialog1.ShowDialog() = DialogResult.OK Then
                ' OpenFile creates the chosen file so the path is confirmed writable. The stream
                ' is closed before Guarda so that File.CreateText can open the same path again.
                myStream = saveFileDialog1.OpenFile()
                If (myStream IsNot Nothing) Then
                    Arch = saveFileDialog1.FileName()
                    myStream.Close()
                    Guarda(Arch)
                    myStream.Close()
                End If
            End If
        Else
            ' FileName is set only by Leer or a successful Guarda, so a non-empty value names a
            ' file that was loaded or saved in this session.
            Arch = FileName.Text
            Guarda(Arch)
        End If


    End Sub

    ''' <summary>
    ''' Always asks for a path. Because Guarda then stores that path in FileName, later plain saves
    ''' go to the new file.
    ''' </summary>
    Private Sub SaveAs_Click(sender As System.Object, e As System.EventArgs) Handles SaveAs.Click
        Dim myStream As Stream

        Dim saveFileDialog1 As New SaveFileDialog()


        saveFileDialog1.Filter = "FCS files (*.FCS)|*.FCS|All files (*.*)|*.*"
        saveFileDialog1.FilterIndex = 1
        saveFileDialog1.RestoreDirectory = True

        If saveFileDialog1.ShowDialog() = DialogResult.OK Then
            myStream = saveFileDialog1.OpenFile()
            If (myStream IsNot Nothing) Then

                ' The path is read before the probe stream is closed, and Guarda reopens the file
                ' by name.
                Dim Arch As String = saveFileDialog1.FileName()
                myStream.Close()
                Guarda(Arch)
            End If
        End If


    End Sub

    Private Sub Abrir_Click(sender As System.Object, e As System.EventArgs) Handles Abrir.Click
        Dim myStream As Stream = New MemoryStream
        Dim openFileDialog1 As New OpenFileDialog()

        openFileDialog1.InitialDirectory = "c:\"
        openFileDialog1.Filter = "FCS files (*.FCS)|*.FCS|All files (*.*)|*.*"
        openFileDialog1.FilterIndex = 1
        openFileDialog1.RestoreDirectory = True

        If openFileDialog1.ShowDialog() = DialogResult.OK Then

            Try
                ' The dialog's stream only confirms that the file can be opened, and Leer opens
                ' its own reader by path. Exceptions thrown inside Leer are reported by the Catch
                ' below.
                myStream = openFileDialog1.OpenFile()

                If (myStream IsNot Nothing) Then
                    Dim Arch As String = openFileDialog1.FileName()
                    Leer(Arch)
                End If

            Catch Ex As Exception
                MessageBox.Show("Cannot read file from disk. Original error: " & Ex.Message)

            Finally
                ' Check this again, since we need to make sure we didn't throw an exception on open.
                If (myStream IsNot Nothing) Then
                    myStream.Close()
                End If
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Reads the layout Guarda writes: the expression, the result, a blank line, twelve tags, a
    ''' blank line, twelve values, a blank line, and then the history until the end of the file.
    ''' </summary>
    Private Sub Leer(Archivo As String)
        Dim r As StreamReader = File.OpenText(Archivo)

        Calculo.Text = r.ReadLine
        Resultado.Text = r.ReadLine()

        ' Skips the blank line Guarda writes between the result and the tags. Removing either side
        ' of this pair would shift every field by one line.
        r.ReadLine()

        lblA1.Text = r.ReadLine()
        lblA2.Text = r.ReadLine()
        lblA3.Text = r.ReadLine()
        lblA4.Text = r.ReadLine()
        lblA5.Text = r.ReadLine()
        lblA6.Text = r.ReadLine()
        lblA7.Text = r.ReadLine()
        lblA8.Text = r.ReadLine()
        lblA9.Text = r.ReadLine()
        lblA10.Text = r.ReadLine()
        lblA11.Text = r.ReadLine()
        lblA12.Text = r.ReadLine()

        r.ReadLine()

        memA1.Text = r.ReadLine()
        memA2.Text = r.ReadLine()
        memA3.Text = r.ReadLine()
        memA4.Text = r.ReadLine()
        memA5.Text = r.ReadLine()
        memA6.Text = r.ReadLine()
        memA7.Text = r.ReadLine()
        memA8.Text = r.ReadLine()
        memA9.Text = r.ReadLine()
        memA10.Text = r.ReadLine()
        memA11.Text = r.ReadLine()
        memA12.Text = r.ReadLine()

        r.ReadLine()

        ' ReadToEnd also keeps the line break that Guarda's final WriteLine added after the
        ' history, so the loaded history ends with that break.
        Historial.Text = r.ReadToEnd()


        r.Close()

        ' The file name and the baseline are set only after every box is filled. Taking the
        ' snapshot earlier would make the loaded values look like unsaved edits.
        FileName.Text = Archivo
        dataset1(False)
    End Sub

    ''' <summary>
    ''' If any write fails, a message is shown and neither FileName nor the baseline is updated.
    ''' This is how Nuevo and FormClosing learn that the save did not happen.
    ''' </summary>
    Private Sub Guarda(Archivo As String)

        Try
            Dim w As StreamWriter


            ' File.CreateText truncates an existing file, so a failure partway through can leave
            ' that file incomplete.
            w = File.CreateText(Archivo)
            w.WriteLine(Calculo.Text)
            w.WriteLine(Resultado.Text)

            w.WriteLine()

            w.WriteLine(lblA1.Text)
            w.WriteLine(lblA2.Text)
            w.WriteLine(lblA3.Text)
            w.WriteLine(lblA4.Text)
            w.WriteLine(lblA5.Text)
            w.WriteLine(lblA6.Text)
            w.WriteLine(lblA7.Text)
            w.WriteLine(lblA8.Text)
            w.WriteLine(lblA9.Text)
            w.WriteLine(lblA10.Text)
            w.WriteLine(lblA11.Text)
            w.WriteLine(lblA12.Text)
            w.WriteLine()
            w.WriteLine(memA1.Text)
            w.WriteLine(memA2.Text)
            w.WriteLine(memA3.Text)
            w.WriteLine(memA4.Text)
            w.WriteLine(memA5.Text)
            w.WriteLine(memA6.Text)
            w.WriteLine(memA7.Text)
            w.WriteLine(memA8.Text)
            w.WriteLine(memA9.Text)
            w.WriteLine(memA10.Text)
            w.WriteLine(memA11.Text)
            w.WriteLine(memA12.Text)

            w.WriteLine()
            w.WriteLine(Historial.Text)
            w.Close()

            ' The path is recorded and the baseline retaken only after the writer has closed
            ' without an exception.
            FileName.Text = Archivo

            dataset1(False)

        Catch ex As Exception
            MsgBox("An error ocurred while trying to export data to file '" & Archivo & "'")
        End Try
    End Sub

    ''' <summary>
    ''' Toggles whether the form stays above other windows.
    ''' </summary>
    Private Sub AlwaysOnTop_Click(sender As System.Object, e As System.EventArgs) Handles AlwaysOnTop.Click
        If Me.TopMost = False Then
            Me.TopMost = True
        Else
            Me.TopMost = False
        End If
    End Sub

    Private Sub ValteDex_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The baseline is taken before any file is loaded. If a file is then loaded, Leer takes it
        ' again.
        dataset1(False)
        Try
            ' Registers the .FCS extension under HKEY_CLASSES_ROOT on every start, mapping it to a
            ' "ValteDex" type. The command passes the file path in quotes after the executable
            ' path. Any failure here is ignored, and startup carries on.
            My.Computer.Registry.ClassesRoot.CreateSubKey(".FCS").SetValue("", "ValteDex", Microsoft.Win32.RegistryValueKind.String)
            My.Computer.Registry.ClassesRoot.CreateSubKey("ValteDex\shell\open\command").SetValue("", Application.ExecutablePath & " " & Chr(34) & "%l" & Chr(34) & " ", Microsoft.Win32.RegistryValueKind.String)
        Catch

        End Try


        Try
            ' With no command-line argument this index throws, and the Catch makes that the normal
            ' start without a file. A path is passed when the program is opened through the .FCS
            ' association registered above; a path that cannot be read is reported.
            Dim Archivo As String = My.Application.CommandLineArgs(0)
            Leer(Archivo)
        Catch ex As Exception
            ' The message appears only when an argument was actually given, so a normal start
            ' without a file stays silent.
            If My.Application.CommandLineArgs.Count > 0 Then MessageBox.Show("Cannot read file from disk. Original error: " & ex.Message)
        End Try

        'Desining
        Me.Height = 640
        Me.Width = 740
        ' Runs after any file load and the baseline snapshot, and the charts are built last.
        Leer_Ini()
        GenAllCharts()

    End Sub

    ''' <summary>
    ''' Yes saves before closing, Cancel or a save that does not happen keeps the form open through
    ''' e.Cancel, and No closes and drops the changes.
    ''' </summary>
    Private Sub ValteDex_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The current state is snapshotted and compared with the baseline. If they are equal, the
        ' form closes with no prompt.
        dataset1(True)
        Dim result As DialogResult
        If setResultFIN <> setResultINI Then
            result = MessageBox.Show("Do you want to save your changes before closing this window?", "Save Changes", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3)
            If result = DialogResult.Cancel Then
                e.Cancel = True
            End If
            If result = DialogResult.Yes Then
                Guardar_Click(Me, e)
                ' Guarda retakes the baseline from the same fields the end snapshot captured, so
                ' the two match only if the save went through. A cancelled dialog or a failed
                ' write keeps the form open.
                If setResultFIN <> setResultINI Then
                    e.Cancel = True
                End If
            End If

        End If

    End Sub

#End Region

#Region "Dataset Results"
    ''' <summary>
    ''' Builds the expression, result, tags, values and history into a DataSet and turns it into an
    ''' XML string. Comparing two such strings detects a change in any of those fields. The Fin
    ''' argument selects which snapshot field receives the string.
    ''' </summary>
    Public Sub dataset1(Fin As Boolean)
        Dim table As DataTable
        Dim CalcTable As DataTable = New DataTable("Operations")
        CalcTable.Columns.Add("Operation")
        CalcTable.Columns.Add("Result")
        ' Each Rows.Add call with one value fills only the first column, so the result sits in a
        ' second row under "Operation". This layout matters only for the snapshot comparison.
        CalcTable.Rows.Add(Calculo.Text)
        CalcTable.Rows.Add(Resultado.Text)


        table = New DataTable("Memories")
        table.Columns.Add("Tag")
        table.Columns.Add("Value")
        ' Every tag and value is stored as text, so "1,234" and "1234" count as different states
        ' even though they are the same number.
        table.Rows.Add(lblA1.Text, memA1.Text)
        table.Rows.Add(lblA2.Text, memA2.Text)
        table.Rows.Add(lblA3.Text, memA3.Text)
        table.Rows.Add(lblA4.Text, memA4.Text)
        table.Rows.Add(lblA5.Text, memA5.Text)
        table.Rows.Add(lblA6.Text, memA6.Text)
        table.Rows.Add(lblA7.Text, memA7.Text)
        table.Rows.Add(lblA8.Text, memA8.Text)
        table.Rows.Add(lblA9.Text, memA9.Text)
        table.Rows.Add(lblA10.Text, memA10.Text)
        table.Rows.Add(lblA11.Text, memA11.Text)
        table.Rows.Add(lblA12.Text, memA12.Text)

        Dim HistTable As DataTable = New DataTable("History")
        HistTable.Columns.Add("History")
        HistTable.Rows.Add(Historial.Text)

        Dim myDataSet As DataSet = New DataSet("ValteDex")
        ' Add the new DataTable objects to the DataSet.
        myDataSet.Tables.Add(CalcTable)
        myDataSet.Tables.Add(table)
        myDataSet.Tables.Add(HistTable)
        ' A True call only records the current state for comparison. A False call moves the
        ' baseline and marks the form as saved.
        If Fin Then
            setResultFIN = myDataSet.GetXml()
        Else
            setResultINI = myDataSet.GetXml()

        End If


    End Sub
#End Region

End Class

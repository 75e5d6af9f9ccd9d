''' <summary>
''' These tests cover window-level behaviour: the starting size and unregistered state, and saving a
''' session with Guardar and reopening it with the private Leer. They also check that New and
''' closing ask only when something changed and that a failed save keeps the session. The exports
''' must write their files into the current directory, and the history clear and always-on-top
''' buttons must work.
''' </summary>
Public Class WindowTests
    <Fact>
    Sub StartsUnregisteredWithTheAdsStrip()
        Using form = Started()
            Assert.Equal(740, form.Width)
            Assert.True(form.Height >= 640)
            AssertUnregistered(form)
        End Using
    End Sub

    ''' <summary>
    ''' FillSession gives every field a distinct value. Memory values run from 1.5 to 18 in
    ''' invariant culture, so the saved lines are predictable.
    ''' </summary>
    Private Shared Sub FillSession(form As ValteDex)
        ' Ending in an operator, the entry leaves the result as it was: opening must restore both.
        form.Calculo.Text = "2+3"
        ' Appending "+" leaves Resultado at 5, so the saved entry and result differ and both must
        ' round-trip.
        form.Calculo.Text &= "+"
        For i As Integer = 1 To 12
            Box(form, "lblA" & i).Text = "Tag" & i
            Box(form, "memA" & i).Text = (i * 1.5).ToString(Globalization.CultureInfo.InvariantCulture)
        Next
        form.Historial.Text = "1+1" & vbCrLf & "=2" & vbCrLf & vbCrLf & "older"
    End Sub

    <Fact>
    Sub SaveWritesTheSessionLayoutAndOpeningItRestoresEveryField()
        Dim file As String = Path.Combine(TempDir(), "session.FCS")
        Using form = Started()
            FillSession(form)
            form.FileName.Text = file
            form.Guardar.PerformClick()
        End Using
        Dim lines As String() = IO.File.ReadAllLines(file)
        Assert.Equal({"2+3+", "5", "", "Tag1"}, lines.Take(4))
        Assert.Equal({"Tag12", "", "1.5"}, lines.Skip(14).Take(3))
        Assert.Equal({"18", "", "1+1", "=2", "", "older"}, lines.Skip(27))

        Using form = Started()
            CallPrivate(form, "Leer", file)
            Assert.Equal("2+3+", form.Calculo.Text)
            Assert.Equal("5", form.Resultado.Text)
            For i As Integer = 1 To 12
                Assert.Equal("Tag" & i, Box(form, "lblA" & i).Text)
                Assert.Equal(lines(15 + i), Box(form, "memA" & i).Text)
            Next
            Assert.Equal({"1+1", "=2", "", "older"}, form.Historial.Lines.Take(4))
            ' Opening a file also puts its path in FileName.
            Assert.Equal(file, form.FileName.Text)
        End Using
    End Sub

    <Fact>
    Sub NewAsksOnlyWhenChangedAndClosingAChangedWindowCanBeCancelled()
        Using form = Started()
            FillSession(form)
            form.FileName.Text = Path.Combine(TempDir(), "session.FCS")
            form.Guardar.PerformClick()
            ' Right after a save nothing has changed, so New asks nothing and empties every field,
            ' FileName included.
            Assert.Equal(0, Answering(DialogResult.Cancel, AddressOf form.Nuevo.PerformClick))
            Assert.Equal("", form.Calculo.Text)
            Assert.Equal("", form.lblA1.Text)
            Assert.Equal("", form.Historial.Text)
            Assert.Equal("", form.FileName.Text)

            form.Calculo.Text = "9"
            form.memA12.Text = "4"
            ' A save that fails keeps the session, on New and on closing alike.
            Dim gone As String = Path.Combine(TempDir(), "gone", "session.FCS")
            form.FileName.Text = gone
            ' Answering Yes opens two boxes, the save fails, and the entry stays "9".
            Assert.Equal(2, Answering(DialogResult.Yes, AddressOf form.Nuevo.PerformClick))
            Assert.Equal("9", form.Calculo.Text)
            ' Answering No discards the session after one box and empties the fields.
            Assert.Equal(1, Answering(DialogResult.No, AddressOf form.Nuevo.PerformClick))
            Assert.Equal("", form.Calculo.Text)
            Assert.Equal("", form.memA12.Text)
            ' The fields are now empty and unchanged, so New opens no box at all.
            Assert.Equal(0, Answering(DialogResult.Cancel, AddressOf form.Nuevo.PerformClick))

            form.Calculo.Text = "7"
            form.FileName.Text = gone
            ' On closing, Yes with a failing save opens two boxes and the window stays. Cancel
            ' opens one and also keeps it. Only No lets it close.
            Assert.Equal(2, Answering(DialogResult.Yes, AddressOf form.Close))
            Assert.True(form.Visible)
            Assert.Equal(1, Answering(DialogResult.Cancel, AddressOf form.Close))
            Assert.True(form.Visible)
            Assert.Equal(1, Answering(DialogResult.No, AddressOf form.Close))
            Assert.False(form.Visible)
        End Using
    End Sub

    <Fact>
    Sub ExportsWriteHistoryMemoriesAndLogFiles()
        ' The exports write by relative name, so a fresh temporary folder is made current first.
        Environment.CurrentDirectory = TempDir()
        Using form = Started()
            form.lblA1.Text = "Rent"
            form.memA1.Text = "1,200"
            form.Historial.Text = "1,000+1" & vbCrLf & "=1001"
            form.Tab.SelectedTab = form.History
            Assert.True(Answering(DialogResult.OK, AddressOf form.ExpHistory.PerformClick) >= 1)
            form.Tab.SelectedTab = form.Memories
            ' These three exports between them write the history text file, the memories CSV and
            ' the log CSV that are read below.
            Assert.True(Answering(DialogResult.OK, AddressOf form.Button2.PerformClick) >= 1)
            Assert.True(Answering(DialogResult.OK, AddressOf form.ExpAll.PerformClick) >= 1)
        End Using

        Dim history As String() = File.ReadAllLines("ValteDex_History.txt")
        Assert.StartsWith("ValteDex - History ", history(0))
        ' After a header line the history export copies the history unchanged, commas included.
        Assert.Equal({"", "1,000+1", "=1001"}, history.Skip(1))
        Dim memories As String() = File.ReadAllLines("ValteDex_Memories.csv")
        ' There is one header plus twelve slot rows, and an empty slot gives "2,,". The comma in
        ' "1,200" is dropped so that it cannot split a CSV column.
        Assert.Equal({"Num,Tag,Value", "1,Rent,1200", "2,,"}, memories.Take(3))
        Assert.Equal(13, memories.Length)
        Dim log As String() = File.ReadAllLines("ValteDex_Log.csv")
        Assert.Equal({"#,Tag,Value", "1,Rent,1200"}, log.Take(2))
        ' The log lists slots 1 to 12 at indices 1 to 12 and then a history section. Unlike the
        ' history export, it strips commas there too, so "1,000+1" becomes "1000+1".
        Assert.Equal({"12,,", "", "-----History-----", "", "1000+1", "=1001"}, log.Skip(12))
    End Sub

    <Fact>
    Sub HistoryClearsAndAlwaysOnTopToggles()
        Using form = Started()
            form.Historial.Text = "1+1" & vbCrLf & "=2"
            form.Tab.SelectedTab = form.History
            ' Button1 on the History page empties the history.
            form.Button1.PerformClick()
            Assert.Equal("", form.Historial.Text)

            ' Each click on AlwaysOnTop flips TopMost.
            form.AlwaysOnTop.PerformClick()
            Assert.True(form.TopMost)
            form.AlwaysOnTop.PerformClick()
            Assert.False(form.TopMost)
        End Using
    End Sub
End Class

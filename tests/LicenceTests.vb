''' <summary>
''' These tests check the licence handling. Crypto1 turns text around with "Enc" and "Dec", and
''' Key_Valid refuses a wrong key. A key file made at the path Crear_Ini returns is read back by the
''' private Leer_Ini. Every failing case must leave the registration prompts, ads and pie-chart
''' notice in place.
''' </summary>
Public Class LicenceTests
    <Fact>
    Sub EncryptedKeysDecryptBack()
        Using form = Started()
            Dim secret As String = form.Crypto1("some text to keep", "Enc")
            Assert.NotEqual("some text to keep", secret)
            Assert.Equal("some text to keep", form.Crypto1(secret, "Dec"))
        End Using
    End Sub

    <Fact>
    Sub AWrongKeyIsRefused()
        Using form = Started()
            Assert.False(form.Key_Valid("WRONG-KEY-0000000000000"))
            AssertUnregistered(form)
        End Using
    End Sub

    <Fact>
    Sub AStoredWrongOrUnreadableKeyLeavesTheProgramUnregistered()
        Using form = Started()
            Dim ini As String = form.Crear_Ini()
            File.WriteAllText(ini, form.Crypto1("WRONG-KEY-0000000000000", "Enc"))
            ' An encrypted but wrong key is refused silently, opening no message box. Text that is
            ' not encrypted at all opens exactly one.
            Assert.Equal(0, Answering(DialogResult.OK, Sub() CallPrivate(form, "Leer_Ini")))
            AssertUnregistered(form)

            File.WriteAllText(ini, "this is no key file")
            Assert.Equal(1, Answering(DialogResult.OK, Sub() CallPrivate(form, "Leer_Ini")))
            AssertUnregistered(form)
        End Using
    End Sub

    <Fact>
    Sub UnregisteredThereIsNoPieChartAndTheWindowKeepsItsAdsHeight()
        Using form = Started()
            form.memA1.Text = "5"
            form.memA2.Text = "15"
            ' While unregistered, PieChartGen adds no chart to the PieChart page, yet the bar page
            ' still holds exactly one.
            CallPrivate(form, "PieChartGen")
            Assert.Single(form.BarChart.Controls.OfType(Of Windows.Forms.DataVisualization.Charting.Chart)())
            Assert.Empty(form.PieChart.Controls.OfType(Of Windows.Forms.DataVisualization.Charting.Chart)())

            form.Height = 500
            form.Calculo.Text = "1"
            ' Shrinking the window and then changing the entry brings the height back to at least
            ' 640, the height with the ads strip.
            Assert.True(form.Height >= 640)
        End Using
    End Sub
End Class

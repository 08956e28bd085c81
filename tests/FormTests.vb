Imports TransistorMeasurement.TransistorMeasurement

Public Class FormTests

    <Fact>
    Public Sub StartLoadsTheSavedRangesAndTheDaCodesFollowThem()
        ' The four range boxes show the stored full scales, and the Ib box at 1.00 mA already
        ' carries its D/A code 17, so the code boxes are filled at load.
        WithMainForm(Sub(form)
                         Assert.Equal("10.89", form.txtMaxIb.Text)
                         Assert.Equal("4.85", form.txtMaxVceOut.Text)
                         Assert.Equal("660", form.txtMaxIc.Text)
                         Assert.Equal("4.85", form.txtMaxVceIn.Text)
                         Assert.Equal("1.00", form.txtIb.Text)
                         Assert.Equal("17", form.txtIbHex.Text)
                     End Sub)
    End Sub

    <Fact>
    Public Sub ClosingSavesTheRangesAndANewFormLoadsThem()
        ' The stored values are kept first so that Finally can put them back, since every form
        ' close writes the range boxes into these settings.
        Dim settings = Global.TransistorMeasurement.Settings.Default
        Dim found() As String = {settings.MaxIb, settings.MaxVceOut, settings.MaxIc, settings.MaxVceIn}
        Try
            ' Closing this form at the end of WithMainForm stores the four new values.
            WithMainForm(Sub(form)
                             form.txtMaxIb.Text = "5.5"
                             form.txtMaxVceOut.Text = "2.5"
                             form.txtMaxIc.Text = "330"
                             form.txtMaxVceIn.Text = "3.3"
                         End Sub)
            ' Read back what was stored, not what is still in memory.
            settings.Reload()
            WithMainForm(Sub(form)
                             Assert.Equal({"5.5", "2.5", "330", "3.3"}, {form.txtMaxIb.Text, form.txtMaxVceOut.Text, form.txtMaxIc.Text, form.txtMaxVceIn.Text})
                         End Sub)
        Finally
            ' A last form is opened only to reset the boxes, because its close stores the kept
            ' values again and later tests start from them.
            WithMainForm(Sub(form)
                             form.txtMaxIb.Text = found(0)
                             form.txtMaxVceOut.Text = found(1)
                             form.txtMaxIc.Text = found(2)
                             form.txtMaxVceIn.Text = found(3)
                         End Sub)
        End Try
    End Sub

End Class

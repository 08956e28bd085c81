Imports TransistorMeasurement.TransistorMeasurement

''' <summary>
''' Each test changes boxes on a live frmMain and reads back what the form computed, starting from
''' the full scales loaded at start: 10.89 mA, 4.85 V and 660 mA.
''' </summary>
Public Class ConversionTests

    <Fact>
    Public Sub DaConversionGivesTheCodeAndTheQuantisationError()
        WithMainForm(Sub(form)
                         ' 1 mA × 255 / 10.89 = 23.4, so the code is 23, hex 17, which stands for
                         ' 23 × 10.89 / 255 ≈ 0.982 mA; the error is checked to two decimals.
                         form.txtIb.Text = "1"
                         Assert.Equal("17", form.txtIbHex.Text)
                         Assert.Equal(-1.81, CDbl(form.txtIbQuant.Text), 2)

                         form.txtVceOut.Text = "no number"
                         Assert.Equal("0", form.txtVceOutHex.Text)

                         ' A zero full scale leaves both boxes empty rather than dividing by zero,
                         ' and setting it back recomputes code 17.
                         form.txtMaxIb.Text = "0"
                         Assert.Equal("", form.txtIbHex.Text)
                         Assert.Equal("", form.txtIbQuant.Text)
                         form.txtMaxIb.Text = "10.89"
                         Assert.Equal("17", form.txtIbHex.Text)
                     End Sub)
    End Sub

    <Fact>
    Public Sub AdConversionGivesValuesAndPcAndFollowsTheFullScales()
        WithMainForm(Sub(form)
                         ' 1FF = 511 gives 511 × 660 / 1023 = 329.68 mA, and 0C8 = 200 gives the
                         ' Vce checked below.
                         form.txtIcHex.Text = "1FF"
                         form.txtVceInHex.Text = "0C8"
                         Assert.Equal(329.68, CDbl(form.txtIcValue.Text), 2)
                         Assert.Equal(200 * 4.85 / 1023, CDbl(form.txtVceInValue.Text), 6)
                         Assert.Equal(CDbl(form.txtIcValue.Text) * CDbl(form.txtVceInValue.Text), CDbl(form.txtPcValue.Text), 6)

                         ' Halving the Ic scale halves the value to 164.84 mA and resets the
                         ' graph's axis maxima; both scales are put back because closing the form
                         ' saves them.
                         form.txtMaxIc.Text = "330"
                         form.txtMaxVceOut.Text = "2.5"
                         Assert.Equal(164.84, CDbl(form.txtIcValue.Text), 2)
                         Assert.Equal(330.0, form.grpMain.GraphPane.YAxis.Scale.Max)
                         Assert.Equal(2.5, form.grpMain.GraphPane.XAxis.Scale.Max)
                         form.txtMaxIc.Text = "660"
                         form.txtMaxVceOut.Text = "4.85"
                     End Sub)
    End Sub

End Class

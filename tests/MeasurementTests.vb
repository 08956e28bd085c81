Imports System.Text.RegularExpressions
Imports TransistorMeasurement.TransistorMeasurement
Imports ZedGraph

Public Class MeasurementTests

    <Fact>
    Public Sub SingleMeasurementSendsTheFrameAndShowsTheReply()
        WithMainForm(Sub(form)
                         form.txtWaitTime.Text = "300"
                         ' With the box checked, the last field of the frame reads 01; the first
                         ' field, 17, is the Ib code of the loaded 1.00 mA.
                         form.chkCalib.Checked = True
                         form.cmdSendCommand.PerformClick()
                         ' Only the low byte of the wait (12C) is sent.
                         Assert.Equal("$17352C01%", form.txtBulkDataToSend.Text)
                         WaitUntil(Function() SendButtonsEnabled(form))

                         Assert.Matches("^[0-9A-F]{3}$", form.txtIcHex.Text)
                         Assert.Matches("^[0-9A-F]{3}$", form.txtVceInHex.Text)
                         ' Each A/D code is scaled by its full scale over 1023, and the power is
                         ' the product of the two values.
                         Dim ic As Double = Convert.ToInt32(form.txtIcHex.Text, 16) * 660 / 1023
                         Dim vce As Double = Convert.ToInt32(form.txtVceInHex.Text, 16) * 4.85 / 1023
                         Assert.Equal(ic, CDbl(form.txtIcValue.Text), 6)
                         Assert.Equal(vce, CDbl(form.txtVceInValue.Text), 6)
                         Assert.Equal(ic * vce, CDbl(form.txtPcValue.Text), 6)
                         ' The result box gets one line per measurement, Vce and Ic separated by a
                         ' tab.
                         Assert.Equal(form.txtVceInValue.Text & vbTab & form.txtIcValue.Text & vbCrLf, form.txtResultValue.Text)
                     End Sub)
    End Sub

    <Fact>
    Public Sub RawSendListsTheReplyOrTheFailedRead()
        WithMainForm(Sub(form)
                         SendRaw(form, "$E0F01800%")
                         Dim items = form.lstResults.Items
                         Dim at As Integer = items.IndexOf("Data received via bulk transfer:")
                         Assert.True(at >= 0)
                         Assert.Matches("^\$[0-9A-F]{6}%$", CStr(items(at + 1)))

                         SendRaw(form, "hello")
                         Assert.Equal("The attempt to read bulk data has failed.", LastResult(form))
                     End Sub)
    End Sub

    <Fact>
    Public Sub SweepDrawsOneCurvePerIbStepWithinTheLimits()
        WithMainForm(Sub(form)
                         form.TabControl1.SelectedTab = form.TabPage2
                         form.CmdTransistorMeasure.PerformClick()

                         Dim curves = form.grpMain.GraphPane.CurveList
                         ' The labels are sorted by their number before they are compared with
                         ' Ib=1 to Ib=10, so the order of the curve list does not matter.
                         Assert.Equal(Enumerable.Range(1, 10).Select(Function(i) "Ib=" & i), curves.Select(Function(c) c.Label.Text).OrderBy(Function(t) CInt(t.Substring(3))))
                         For Each curve As CurveItem In curves
                             Dim points = CType(curve.Points, PointPairList)
                             Assert.True(points.Count > 0)
                             Dim pc As Double = 0
                             For i As Integer = 0 To points.Count - 1
                                 Assert.True(points(i).X <= 4.852941)
                                 ' rise is the last increase in power, so pc + rise estimates the
                                 ' power of the next point; a curve stops when that estimate
                                 ' passes 600 or Ic reaches the top A/D step, 660 - 660 / 1023.
                                 Dim rise As Double = points(i).X * points(i).Y - pc
                                 pc = points(i).X * points(i).Y
                                 ' Only the last point of a curve passes a limit.
                                 Dim stops As Boolean = pc + rise > 600 Or points(i).Y >= 660 - 660 / 1023
                                 Assert.Equal(i = points.Count - 1, stops)
                             Next
                         Next
                         Assert.True(SendButtonsEnabled(form))

                         ' With an empty step box, a click draws nothing new: the ten curves stay
                         ' and the buttons remain enabled.
                         form.txtStepIb.Text = ""
                         form.CmdTransistorMeasure.PerformClick()
                         Assert.Equal(10, curves.Count)
                         Assert.True(SendButtonsEnabled(form))

                         ' A reply that can't be parsed fails the sweep. Should the sweep wait for it
                         ' instead, the timer mends the board and answers once, so the test ends.
                         form.txtStepIb.Text = "1"
                         Dim waited As Boolean = False
                         ' With "garbled", every reply lacks its closing "%", so the first reply
                         ' of the sweep cannot be parsed.
                         Environment.SetEnvironmentVariable("TRANSISTOR_BOARD", "garbled")
                         Using rescue As New Timer With {.Interval = 3000}
                             AddHandler rescue.Tick, Sub()
                                                         rescue.Stop()
                                                         waited = True
                                                         Environment.SetEnvironmentVariable("TRANSISTOR_BOARD", Nothing)
                                                         ' This feeds a well-formed reply straight into the
                                                         ' form's parser, as if the board had answered.
                                                         form.AnalyzeReceiveData("$000000%")
                                                     End Sub
                             rescue.Start()
                             Try
                                 form.CmdTransistorMeasure.PerformClick()
                             Finally
                                 Environment.SetEnvironmentVariable("TRANSISTOR_BOARD", Nothing)
                             End Try
                         End Using
                         ' waited staying False shows that the sweep gave up before the 3 s timer
                         ' ticked; Using disposes of the timer, so it cannot fire later.
                         Assert.False(waited)
                         Assert.Equal("The reply could not be parsed.", LastResult(form))
                         WaitUntil(Function() SendButtonsEnabled(form))
                     End Sub)
    End Sub

End Class

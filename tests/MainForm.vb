Imports System.Threading
Imports TransistorMeasurement.TransistorMeasurement
Imports TransistorMeasurement.WinUsbDemo

' The form pumps its own messages, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module MainForm

    ' Shows frmMain the way TransistorMeasureMain.Main does (without blocking in Application.Run),
    ' runs the test on it and closes it, which saves the range boxes to My.Settings.
    Friend Sub WithMainForm(ByVal test As Action(Of frmMain))
        TransistorMeasureMain.frmMy = New frmMain
        Dim form As frmMain = TransistorMeasureMain.frmMy
        Try
            form.Show()
            Application.DoEvents()
            test(form)
        Finally
            form.Close()
            form.Dispose()
        End Try
    End Sub

    ' Pumps the form's messages until the condition holds, for at most five seconds.
    Friend Sub WaitUntil(ByVal condition As Func(Of Boolean))
        Dim deadline As DateTime = DateTime.UtcNow.AddSeconds(5)
        Do Until condition()
            Assert.True(DateTime.UtcNow < deadline, "timed out waiting for the form")
            Application.DoEvents()
            Thread.Sleep(1)
        Loop
    End Sub

    Friend Function SendButtonsEnabled(ByVal form As frmMain) As Boolean
        Return form.cmdSendandReceiveViaBulkTransfers.Enabled And form.cmdSendCommand.Enabled And form.CmdTransistorMeasure.Enabled
    End Function

    Friend Function LastResult(ByVal form As frmMain) As String
        Return CStr(form.lstResults.Items(form.lstResults.Items.Count - 1))
    End Function

    ' Sends the raw frame with the Send button and waits until the buttons come back.
    Friend Sub SendRaw(ByVal form As frmMain, ByVal frame As String)
        form.txtBulkDataToSend.Text = frame
        form.cmdSendandReceiveViaBulkTransfers.PerformClick()
        WaitUntil(Function() SendButtonsEnabled(form))
    End Sub

End Module

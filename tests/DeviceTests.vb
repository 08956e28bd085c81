Imports System.Reflection
Imports System.Runtime.InteropServices
Imports TransistorMeasurement.TransistorMeasurement
Imports TransistorMeasurement.WinUsbDemo

Public Class DeviceTests

    <Fact>
    Public Sub NoBoardLogsDeviceNotFoundAndDisablesTheSendButtons()
        ' With the board reported absent, the send button finds no device, logs that and disables
        ' all three send buttons; Finally clears the variable so later tests see the board again.
        Environment.SetEnvironmentVariable("TRANSISTOR_BOARD", "absent")
        Try
            WithMainForm(Sub(form)
                             form.cmdSendandReceiveViaBulkTransfers.PerformClick()
                             Assert.Equal("Device not found.", LastResult(form))
                             Assert.False(form.cmdSendandReceiveViaBulkTransfers.Enabled Or form.cmdSendCommand.Enabled Or form.CmdTransistorMeasure.Enabled)
                         End Sub)
        Finally
            Environment.SetEnvironmentVariable("TRANSISTOR_BOARD", Nothing)
        End Try
    End Sub

    ' Passes WM_DEVICECHANGE with a DEV_BROADCAST_DEVICEINTERFACE for the named device to the form's WndProc.
    Private Shared Sub DeviceChange(ByVal form As frmMain, ByVal wParam As Integer, ByVal deviceName As String)
        ' The name carries its own terminating null, so that PtrToStringUni in DeviceNameMatch
        ' stops at its end.
        Dim name As Byte() = System.Text.Encoding.Unicode.GetBytes(deviceName & vbNullChar)
        Dim broadcast As IntPtr = Marshal.AllocHGlobal(28 + name.Length)
        Try
            ' The layout follows what DeviceNameMatch reads: the total size at offset 0, the
            ' device type at 4 and the name from offset 28.
            Marshal.WriteInt32(broadcast, 0, 28 + name.Length)
            Marshal.WriteInt32(broadcast, 4, 5) ' DBT_DEVTYP_DEVICEINTERFACE
            Marshal.Copy(name, 0, IntPtr.Add(broadcast, 28), name.Length)
            ' &H219 is WM_DEVICECHANGE; WndProc is protected, so it is reached through reflection,
            ' and it runs before the block is freed in Finally.
            Dim m As Message = Message.Create(form.Handle, &H219, New IntPtr(wParam), broadcast)
            GetType(Form).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, New Object() {m})
        Finally
            Marshal.FreeHGlobal(broadcast)
        End Try
    End Sub

    <Fact>
    Public Sub RemovalAndArrivalOfTheBoardSwitchTheSendButtons()
        WithMainForm(Sub(form)
                         ' A completed send with the board present is the starting state for the
                         ' change messages.
                         SendRaw(form, "$E0F01800%")
                         Dim count As Integer = form.lstResults.Items.Count

                         ' &H8004 is DBT_DEVICEREMOVECOMPLETE; the removal of another device adds
                         ' no line and leaves the buttons enabled, because its name does not match
                         ' the board's path.
                         DeviceChange(form, &H8004, "\\?\usb#another_device")
                         Assert.Equal(count, form.lstResults.Items.Count)
                         Assert.True(SendButtonsEnabled(form))

                         DeviceChange(form, &H8004, DeviceManagement.BoardDevicePathName)
                         Assert.Equal("My device removed.", LastResult(form))
                         Assert.False(form.cmdSendandReceiveViaBulkTransfers.Enabled Or form.cmdSendCommand.Enabled)

                         ' &H8000 is DBT_DEVICEARRIVAL, here for the board's own path.
                         DeviceChange(form, &H8000, DeviceManagement.BoardDevicePathName)
                         Assert.Equal("My device attached.", LastResult(form))
                         Assert.True(form.cmdSendandReceiveViaBulkTransfers.Enabled And form.cmdSendCommand.Enabled)
                     End Sub)
    End Sub

End Class

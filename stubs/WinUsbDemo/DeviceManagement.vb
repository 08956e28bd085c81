' Stand-in for the program's SetupAPI / RegisterDeviceNotification layer (setupapi.dll and
' user32.dll cannot be had here). It finds the stand-in measurement board of WinUsbDevice.vb,
' which counts as plugged in unless the environment variable TRANSISTOR_BOARD is "absent".
Imports System.Runtime.InteropServices

Namespace WinUsbDemo
Friend NotInheritable Class DeviceManagement

    ' The device path name under which the stand-in board is found.
    Friend Const BoardDevicePathName As String = "\\?\usb#vid_0000&pid_0000#transistor_board#{e4a51050-0033-4c8d-9ded-730abd2cdbb0}"
    Private Shared ReadOnly BoardGuid As Guid = New Guid("{E4A51050-0033-4c8d-9DED-730ABD2CDBB0}")

    ' Read at each search, so the board can be unplugged and plugged in again while the program runs.
    Friend Shared Function BoardPluggedIn() As Boolean
        Return Environment.GetEnvironmentVariable("TRANSISTOR_BOARD") <> "absent"
    End Function

    Friend Function FindDeviceFromGuid(ByVal myGuid As Guid, ByRef devicePathName As String) As Boolean
        If BoardPluggedIn() And myGuid = BoardGuid Then
            devicePathName = BoardDevicePathName
            Return True
        End If
        Return False
    End Function

    ' Nothing here sends WM_DEVICECHANGE; the handle only has to be non-zero.
    Friend Function RegisterForDeviceNotifications(ByVal devicePathName As String, ByVal formHandle As IntPtr, ByVal classGuid As Guid, ByRef deviceNotificationHandle As IntPtr) As Boolean
        deviceNotificationHandle = New IntPtr(1)
        Return True
    End Function

    ' Reads the DEV_BROADCAST_HDR at m.LParam; a DBT_DEVTYP_DEVICEINTERFACE (5) carries the
    ' device's UTF-16 name from offset 28.
    Friend Function DeviceNameMatch(ByVal m As Message, ByVal mydevicePathName As String) As Boolean
        If m.LParam = IntPtr.Zero OrElse Marshal.ReadInt32(m.LParam, 4) <> 5 Then
            Return False
        End If
        Dim deviceName As String = Marshal.PtrToStringUni(IntPtr.Add(m.LParam, 28))
        Return String.Compare(deviceName, mydevicePathName, True) = 0
    End Function

    Friend Sub StopReceivingDeviceNotifications(ByVal deviceNotificationHandle As IntPtr)
    End Sub

End Class
End Namespace

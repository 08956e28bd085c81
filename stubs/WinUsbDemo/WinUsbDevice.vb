' Stand-in for the program's winusb.dll layer and for the measurement board behind it (neither
' the DLL nor the board can be had here). The board takes a frame "$" Ib code, Vce code, settling
' wait in ms, flag (two hex digits each) "%", and after the wait replies "$" Ic A/D code,
' Vce A/D code (three hex digits each) "%", computed from a plain NPN transistor.
Imports System.Globalization
Imports System.Text
Imports System.Threading

Namespace WinUsbDemo
Friend NotInheritable Class WinUsbDevice

    ' Full scales of the board: the defaults of Settings.Designer.vb.
    Private Const FullScaleIb As Double = 10.89      ' mA at D/A code 255
    Private Const FullScaleVceOut As Double = 4.85   ' V at D/A code 255
    Private Const FullScaleIc As Double = 660        ' mA at A/D code 1023
    Private Const FullScaleVceIn As Double = 4.85    ' V at A/D code 1023
    ' The transistor on the board: Ic = hFE * Ib * (1 - exp(-Vce / Vknee)).
    Private Const Hfe As Double = 160
    Private Const Vknee As Double = 0.1
    Private Const BulkInPipeId As Byte = &H81
    Private Const ReadTimeoutMs As Integer = 1000

    ' The bulk IN pipe found by InitializeDevice.
    Friend bulkInPipe As Byte

    Private isOpen As Boolean
    ' Replies the board has queued, each with the time it is ready.
    Private ReadOnly replies As New Queue(Of KeyValuePair(Of DateTime, Byte()))

    Friend Function IsWindowsXpOrLater() As Boolean
        Return True
    End Function

    Friend Function GetDeviceHandle(ByVal devicePathName As String) As Boolean
        isOpen = DeviceManagement.BoardPluggedIn() And String.Compare(devicePathName, DeviceManagement.BoardDevicePathName, True) = 0
        Return isOpen
    End Function

    Friend Sub CloseDeviceHandle()
        SyncLock replies
            isOpen = False
            replies.Clear()
            Monitor.PulseAll(replies)
        End SyncLock
    End Sub

    Friend Function InitializeDevice() As Boolean
        If isOpen Then bulkInPipe = BulkInPipeId
        Return isOpen
    End Function

    Friend Function SendViaBulkTransfer(ByRef buffer() As Byte, ByRef bytesToWrite As UInt32) As Boolean
        If Not isOpen Then Return False
        Dim frame As String = Encoding.ASCII.GetString(buffer, 0, CInt(bytesToWrite))
        Dim codes(3) As Integer
        If frame.Length <> 10 OrElse Not frame.StartsWith("$") OrElse Not frame.EndsWith("%") Then Return True
        For i As Integer = 0 To 3
            If Not Integer.TryParse(frame.Substring(1 + 2 * i, 2), NumberStyles.AllowHexSpecifier, CultureInfo.InvariantCulture, codes(i)) Then Return True
        Next
        Dim ib As Double = codes(0) * FullScaleIb / 255
        Dim vce As Double = codes(1) * FullScaleVceOut / 255
        Dim ic As Double = Hfe * ib * (1 - Math.Exp(-vce / Vknee))
        Dim reply As String = "$" & AdCode(ic / FullScaleIc).ToString("X3") & AdCode(vce / FullScaleVceIn).ToString("X3") & "%"
        ' With TRANSISTOR_BOARD "garbled" the replies lose their closing "%" on the way.
        If Environment.GetEnvironmentVariable("TRANSISTOR_BOARD") = "garbled" Then reply = reply.TrimEnd("%"c)
        SyncLock replies
            replies.Enqueue(New KeyValuePair(Of DateTime, Byte())(DateTime.UtcNow.AddMilliseconds(codes(2)), Encoding.ASCII.GetBytes(reply)))
            Monitor.PulseAll(replies)
        End SyncLock
        Return True
    End Function

    Private Shared Function AdCode(ByVal fraction As Double) As Integer
        Return CInt(Math.Max(0, Math.Min(1023, Math.Round(fraction * 1023))))
    End Function

    Friend Sub ReadViaBulkTransfer(ByVal pipeID As Byte, ByVal bytesToRead As UInt32, ByRef buffer() As Byte, ByRef bytesRead As UInt32, ByRef success As Boolean)
        Dim deadline As DateTime = DateTime.UtcNow.AddMilliseconds(ReadTimeoutMs)
        success = False
        bytesRead = 0
        SyncLock replies
            Do While isOpen And pipeID = BulkInPipeId
                Dim now As DateTime = DateTime.UtcNow
                If replies.Count > 0 AndAlso replies.Peek().Key <= now Then
                    buffer = replies.Dequeue().Value
                    bytesRead = CUInt(buffer.Length)
                    success = True
                    Exit Do
                End If
                If now >= deadline Then Exit Do
                Dim waitUntil As DateTime = deadline
                If replies.Count > 0 AndAlso replies.Peek().Key < deadline Then waitUntil = replies.Peek().Key
                Monitor.Wait(replies, CInt(Math.Ceiling((waitUntil - now).TotalMilliseconds)))
            Loop
        End SyncLock
    End Sub

End Class
End Namespace

Imports System.Text
Imports TransistorMeasurement.WinUsbDemo
Imports ZedGraph

Namespace TransistorMeasurement
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ' ***********************************************************************************
    ' ******************DECLARE INTERFACE GUID FOR THE WINUSB DEVICE*********************
    Private Const TRANS_MEASURE_GUID_STRING As String = "{E4A51050-0033-4c8d-9DED-730ABD2CDBB0}"
    '========== Metodo auto generato per il processo di start di windows form =========
    '---------------------------------------------------------------------------------
#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
#End Region
    Private valIbValue As Double
    Public Property valIb() As Double
        Get
            Return valIbValue
        End Get
        Set(ByVal Value As Double)
            valIbValue = Value
            Try
                Dim data8 As Integer
                ' This gives an 8-bit D/A code where MaxIb maps to 255, and CInt rounds halves to
                ' even. With MaxIb 10.89 and Value 1, 23.42 becomes 23 (hex 17). The quantisation
                ' error is 100 - 1 / (10.89 / 255 * 23) * 100 ≈ -1.81 %. A zero MaxIb makes the
                ' code non-finite, CInt throws, and both boxes are cleared.
                data8 = CInt(Value / MaxIbValue * 255)
                txtIbHex.Text = Hex(data8)
                txtIbQuant.Text = CStr(100 - (Value / ((MaxIbValue / 255) * data8)) * 100)
            Catch ex As Exception
                txtIbHex.Text = ""
                txtIbQuant.Text = ""
            End Try
        End Set
    End Property
    Private valVceOutValue As Double
    Public Property valVceOut() As Double
        Get
            Return valVceOutValue
        End Get
        Set(ByVal Value As Double)
            valVceOutValue = Value
            Try
                Dim data8 As Integer
                ' This is the same 8-bit scaling against MaxVceOut. With MaxVceOut 5 and Value 1
                ' the code is exactly 51 (hex 33), and the error is 0.
                data8 = CInt(Value / MaxVceOutValue * 255)
                txtVceOutHex.Text = Hex(data8)
                txtVceOutQuant.Text = CStr(100 - (Value / ((MaxVceOutValue / 255) * data8)) * 100)
            Catch ex As Exception
                txtVceOutHex.Text = ""
                txtVceOutQuant.Text = ""
            End Try
        End Set
    End Property
    Private valIcValue As Double
    Public Property valIcHex() As String
        Get
            Return Hex(valIcValue)
        End Get
        Set(ByVal Value As String)
            Try
                valIcValue = Val("&h" & Value)
                Dim dval As Double
                ' The A/D is 10-bit, so code 1023 equals MaxIc. Code 512 with MaxIc 660 gives
                ' about 330.3 mA.
                dval = valIcValue * MaxIcValue / 1023
                txtIcValue.Text = CStr(dval)
                ' Pc is Ic times the Vce shown in txtVceInValue. In mA times V this is mW,
                ' matching LimitPc.
                txtPcValue.Text = CStr(dval * Val(txtVceInValue.Text))
            Catch ex As Exception
                txtIcValue.Text = ""
                txtPcValue.Text = ""
            End Try
        End Set
    End Property
    Private valVceInValue As Double
    Public Property valVceInHex() As String
        Get
            Return Hex(valVceInValue)
        End Get
        Set(ByVal Value As String)
            Try
                valVceInValue = Val("&h" & Value)
                Dim dval As Double
                dval = valVceInValue * MaxVceInValue / 1023
                txtVceInValue.Text = CStr(dval)
                txtPcValue.Text = CStr(dval * Val(txtIcValue.Text))
            Catch ex As Exception
                txtVceInValue.Text = ""
                txtPcValue.Text = ""
            End Try
        End Set
    End Property
    Private MaxIbValue As Double
    Public Property MaxIb() As Double
        Get
            Return MaxIbValue
        End Get
        Set(ByVal value As Double)
            MaxIbValue = value
            ' This re-runs the Ib handler so the hex code and error follow the new full scale.
            OnChangedIb(Me, Nothing)
        End Set
    End Property
    Private MaxVceOutValue As Double
    Public Property MaxVceOut() As Double
        Get
            Return MaxVceOutValue
        End Get
        Set(ByVal value As Double)
            MaxVceOutValue = value
            'グラフに反映
            grpMain.GraphPane.XAxis.Scale.Max = MaxVceOutValue
            ' This re-runs the Vce handler so the hex code and error follow the new full scale.
            OnChangedVceOut(Me, Nothing)
        End Set
    End Property
    Private MaxIcValue As Double
    Public Property MaxIc() As Double
        Get
            Return MaxIcValue
        End Get
        Set(ByVal Value As Double)
            MaxIcValue = Value
            'グラフに反映
            grpMain.GraphPane.YAxis.Scale.Max = MaxIcValue
            ' This re-runs the Ic handler so the current hex reading is rescaled and the graph Y
            ' axis follows.
            OnChangedIc(Me, Nothing)
        End Set
    End Property
    Private MaxVceInValue As Double
    Public Property MaxVceIn() As Double
        Get
            Return MaxVceInValue
        End Get
        Set(ByVal Value As Double)
            MaxVceInValue = Value
            ' This re-runs the Vce handler so the current A/D reading is rescaled.
            OnChangedVceIn(Me, Nothing)
        End Set
    End Property

    ' ***********************************************************************************
    ' *********************DECLARE VARIABLES AND OBJECTS*********************************
    Private Structure MeasureSequenceData
        ''' <summary>
        ''' WaitAnswer is set by measureOneSession. A parsed reply moves it to Ready, and a failed
        ''' read or a reply that cannot be parsed to Fail. Stanby is restored when a sweep ends.
        ''' </summary>
        Public Enum SequenceState As Short
            Stanby = 0 '待機
            Ready = 1 '準備完了
            WaitAnswer = 2 '回答待ち
            Fail = 3 'フェイル
        End Enum
        Public State As SequenceState
        Public Structure OutData
            Public Ib As Double
            Public Vce As Double
        End Structure
        Public Out As OutData
        Public Structure InData
            Public Ic As Double
            Public Vce As Double
        End Structure
        Public Inp As InData
        Public Pc As Double
    End Structure

    Private measureData As MeasureSequenceData
    Private myDeviceDetected As Boolean = False  ' True if your USB device is detected; False otherwise.
    Private myDeviceManagement As DeviceManagement = New DeviceManagement   ' Simplifies device management tasks.
    Private myDevicePathName As String = ""  ' Windows uses a path name to identify your usb device.
    Private myWinUsbDevice As WinUsbDevice = New WinUsbDevice
    Private deviceNotificationHandle As IntPtr ' Handle required for unregistering to get device notifications.

    Friend frmMy As frmMain


    ' ***********************************************************************************
    ' --------------------------------ACCESS FORM-------------------------------------
    ' Access form synchronization for incoming reply data
    ' ***********************************************************************************
    Public Delegate Sub AnalyzeReceiveDataDelegate(ByVal receiveText As String)
    Private Delegate Sub MarshalToForm(ByVal action As String, ByVal textToAdd As String)
    ' ************************************************************************************
    ' Performs the requested action on the form's controls.
    ' ************************************************************************************
    Private Sub AccessForm(ByVal action As String, ByVal formText As String)
        Try
            Select Case action
                Case "AddItemToListBox"
                    ' The ListBox can't be written directly from a thread
                    ' other than the UI thread.
                    lstResults.Items.Add(formText)
                Case "AddItemToTextBox"
                    ' The TextBox can't be written directly from a thread
                    ' other than the UI thread.
                    txtBulkDataToSend.SelectedText = formText & vbCrLf
                Case "EnableCmdSendandReceiveViaBulkTransfers"
                    cmdSendandReceiveViaBulkTransfers.Enabled = True
                    cmdSendCommand.Enabled = True
                    CmdTransistorMeasure.Enabled = True
                Case "ScrollToBottomOfListBox"
                    ' Scroll to show the added text.
                    lstResults.SelectedIndex = lstResults.Items.Count - 1
                Case Else
            End Select
        Catch ex As Exception
            Throw
        End Try
    End Sub
    '=================================================================================
    Private Function FindMyDevice() As Boolean
        ' ************************************************************************************
        ' * Sub Find My Device using WinUsb ---------------------------------------------------
        ' Registers for device notifications, populates the device path name needed to obtain
        ' a device handle, and initializes the winusb device.
        Try
            Dim deviceName As String
            deviceName = ""

            ' The search runs only while no device is known. A failed read or a removal clears
            ' myDeviceDetected, so the next send searches again.
            If Not (myDeviceDetected) Then
                ' The handle and the notification registration of a lost device are released
                ' before the search opens new ones.
                myWinUsbDevice.CloseDeviceHandle()
                myDeviceManagement.StopReceivingDeviceNotifications(deviceNotificationHandle)

                ' ***
                ' API call: FindDeviceFromGuid

                ' Finds a device from its GUID and returns its device path name.

                ' Requires:
                '   a valid device interace class GUID defined in the code.

                ' Returns:
                '   True if found; False if not found.

                ' The device path name is passed in a string, which is populated by the method.
                ' The path name is needed to obtain handles the WinUsb device.
                ' ***

                Dim myGuid As Guid = New Guid(TRANS_MEASURE_GUID_STRING)

                myDeviceDetected = myDeviceManagement.FindDeviceFromGuid(myGuid, deviceName)

                If (myDeviceDetected) Then
                    ' The device was detected.

                    ' Get a device handle and leave it open.
                    ' The device handle is stored in an object variable to be used for I/O.
                    ' Leaving the handle open impedes other applications and devices from accessing the device.

                    ' ***
                    ' API call:  GetDeviceHandle

                    ' Returns a device handle for a device path name

                    ' Requires a device path name string returned from FindDeviceFromGuid.

                    ' Returns true if successful; False if unsuccessful.
                    ' ***

                    myDeviceDetected = myWinUsbDevice.GetDeviceHandle(deviceName)

                    If (myDeviceDetected) Then
                        lstResults.Items.Add("Device detected:")
                        ScrollToBottomOfListBox()
                        myDeviceDetected = True
                        myDevicePathName = deviceName
                    Else
                        myDeviceDetected = False
                        ' If the handle fails, the device counts as not found and the handle is
                        ' closed.
                        myWinUsbDevice.CloseDeviceHandle()
                    End If

                End If
                If (myDeviceDetected) Then
                    'Register to receive notifications if the device is attached or removed

                    ' ***
                    ' API call: RegisterForDeviceNotifications

                    ' Requests to receive a notification when a device is attached or removed.

                    ' Requires:
                    '   - a valid myDevicePathName initially obtained with FindDeviceFromGuid() 
                    '     and subsequently updated for different devices if necessary by 
                    '     the WM_DEVICECHANGE event in myBase.WndProc().
                    ' Returns:
                    '   - True on success, False on failure.
                    '   - a device notification handle as an out parameter. 
                    '     This is required to unregister to receive device notifications.

                    ' For more information see the MSDN topic 
                    ' "Device Management Reference | Device Management Functions | RegisterDeviceNotification"
                    ' at http://msdn.microsoft.com/en-us/library/windows/hardware/ff565665(v=vs.85).aspx.

                    ' ***
                    If (myDeviceManagement.RegisterForDeviceNotifications(myDevicePathName, frmMy.Handle, myGuid, deviceNotificationHandle)) Then
                        ' Initialize the WinUsbDevice.
                        myWinUsbDevice.InitializeDevice()
                    End If

                Else
                    lstResults.Items.Add("Device not found.")
                    ' Disable the controls that need the device.
                    cmdSendandReceiveViaBulkTransfers.Enabled = False
                    cmdSendCommand.Enabled = False
                    CmdTransistorMeasure.Enabled = False
                End If
            Else
                lstResults.Items.Add("Device detected.")
            End If
            ScrollToBottomOfListBox()

            Return myDeviceDetected
            '----------------------------------------------------------------------------------
        Catch ex As Exception
            Throw
        End Try
        '----------------------------------------------------------------------------------
    End Function
    '----------------------------------------------------------------------------------
    Private Delegate Sub ReadFromDeviceDelegate(ByVal pipeID As Byte, ByVal bufferLength As UInt32, ByRef buffer() As Byte, ByRef lengthTransferred As UInt32, ByRef success As Boolean)
    'Get Bulk Data Callback Function
    Private Sub GetReceivedBulkData(ByVal ar As IAsyncResult)
        Try
            Dim lengthTransferred As UInteger
            Dim receivedData As Byte() = Nothing
            Dim EncodedText As ASCIIEncoding = New ASCIIEncoding
            Dim receivedText As String = ""
            Dim bSuccess As Boolean

            Dim asyncDelegate As ReadFromDeviceDelegate = CType(ar.AsyncState, ReadFromDeviceDelegate)
            asyncDelegate.EndInvoke(receivedData, lengthTransferred, bSuccess, ar)

            If ar.IsCompleted And bSuccess Then
                receivedText = EncodedText.GetString(receivedData)

                ' While a sweep waits for an answer, the raw reply is not written to the list box.
                If Not (measureData.State = MeasureSequenceData.SequenceState.WaitAnswer) Then
                    MyMarshalToForm("AddItemToListBox", "Data received via bulk transfer:")
                    MyMarshalToForm("AddItemToListBox", receivedText)
                End If
                AnalyzeReceiveData(receivedText)
            Else
                MyMarshalToForm("AddItemToListBox", "The attempt to read bulk data has failed.")
                myDeviceDetected = False
                ' Fail ends the sweep loops and the wait loop in measureOneSession.
                measureData.State = MeasureSequenceData.SequenceState.Fail
            End If

            ' After a sweep reply State is Ready here, so the buttons stay disabled; the sweep
            ' turns them back on when it ends. A single command, a failure or a reply that cannot
            ' be parsed re-enables them here.
            If Not (measureData.State = MeasureSequenceData.SequenceState.Ready) Then
                MyMarshalToForm("ScrollToBottomOfListBox", "")
                ' Enable some controls.
                MyMarshalToForm("EnableCmdSendandReceiveViaBulkTransfers", "")
            End If
            '----------------------------------------------------------------------------------
        Catch ex As Exception
            Throw
        End Try
        '----------------------------------------------------------------------------------
    End Sub
    '----------------------------------------------------------------------------------
    Public Sub AnalyzeReceiveData(ByVal receiveText As String)

        ' Me.Invoke runs this on the UI thread and blocks the read callback until it returns. The
        ' State check after the call in GetReceivedBulkData therefore already sees Ready for a
        ' sweep reply.
        If Me.InvokeRequired Then Me.Invoke(New AnalyzeReceiveDataDelegate(AddressOf AnalyzeReceiveData), New Object() {receiveText}) : Exit Sub

        Dim spos As Integer = InStr(receiveText, "$")
        Dim epos As Integer = InStr(receiveText, "%")
        If epos > 0 Then
            If spos > 0 Then
                ' A reply frame is "$", six hex digits and "%", and InStr is 1-based, so "%" sits
                ' 7 characters after "$". For "$1FF0C8%", spos is 1 and epos is 8, giving Ic code
                ' 1FF (511) and Vce code 0C8 (200). Only the first "$" and the first "%" are
                ' looked at, and any other reply is ignored.
                If (epos - spos) = 7 Then
                    If measureData.State = MeasureSequenceData.SequenceState.WaitAnswer Then
                        ' During a sweep the codes go straight into measureData, not into the text
                        ' boxes. Setting Ready releases the wait loop in measureOneSession. With
                        ' MaxIc 660, code 511 gives 511 * 660 / 1023 ≈ 329.68 mA.
                        valIcValue = Val("&h" & Mid(receiveText, spos + 1, 3))
                        measureData.Inp.Ic = valIcValue * MaxIcValue / 1023
                        valVceInValue = Val("&h" & Mid(receiveText, spos + 4, 3))
                        measureData.Inp.Vce = valVceInValue * MaxVceInValue / 1023
                        measureData.State = MeasureSequenceData.SequenceState.Ready
                    Else
                        ' Writing the hex boxes fires OnChangedIc and OnChangedVceIn, which fill
                        ' the value boxes. Ic goes first so the Vce setter computes Pc with the
                        ' new Ic. The line appended below is "Vce<Tab>Ic".
                        txtIcHex.Text = Mid(receiveText, spos + 1, 3)
                        txtVceInHex.Text = Mid(receiveText, spos + 4, 3)
                        txtResultValue.Text = txtResultValue.Text & txtVceInValue.Text & vbTab & txtIcValue.Text & vbCrLf
                    End If
                End If
            End If
        End If
        ' A reply that cannot be parsed leaves a sweep waiting; it fails the wait instead. This is
        ' decided here on the UI thread, before the sweep can go on to its next point.
        If measureData.State = MeasureSequenceData.SequenceState.WaitAnswer Then
            lstResults.Items.Add("The reply could not be parsed.")
            measureData.State = MeasureSequenceData.SequenceState.Fail
        End If
    End Sub

    ' ***********************************************************************************
    ' --------------------------------INITIALIZE DISPLAY------------------------------------
    ' Display information about the app in the main form
    ' ***********************************************************************************
    Private Sub InitializeDisplay()
        Try
            If (myWinUsbDevice.IsWindowsXpOrLater() = False) Then
                lstResults.Items.Add("The operating system is not Windows XP or later.")
                lstResults.Items.Add("The WinUsb driver requires Windows XP or later.")
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub
    Private Sub MyMarshalToForm(ByVal action As String, ByVal textToDisplay As String)
        Dim myInvoker As MarshalToForm
        Dim arg(1) As Object
        arg(0) = action
        arg(1) = textToDisplay
        Try
            myInvoker = AddressOf AccessForm
            ' Invoke runs the delegate on the UI thread.
            Me.Invoke(myInvoker, arg)
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ' ***********************************************************************************
    ' --------------------------------ON DEVICE CHANGE---------------------------------------
    ' SUB handles WM_DEVICECHANGE notifications.
    ' ***********************************************************************************
    Friend Sub OnDeviceChange(ByVal m As System.Windows.Forms.Message)
        Try
            'WndProc passes the WM_DEVICECHANGE messages here.
            'Info on the msg: http://msdn.microsoft.com/en-us/library/aa363215(vs.85).aspx
            'Essentially, if m.WParam contains DBT_DEVICEARRIVAL, a device has been attached,
            '   if m.WParam contains DBT_DEVICEREMOVECOMPLETE, a device has been removed.

            If (m.WParam.ToInt32 = &H8000) Then ' DBT_DEVICEARRIVAL
                ' ***
                ' API call: DeviceNameMatch
                ' Called from the DBT_DEVICE_ARRIVAL event in WndProc,
                ' which is signaled when a device is attached
                ' and from the DBT_DEVICE_REMOVAL_COMPLETE 
                ' event in WndProc, which is signaled when a device is removed.

                ' Compares two device path name strings to check if the attached or removed device
                ' is my USB device.
                ' Returns True if the names match, False otherwise
                ' ***

                If (myDeviceManagement.DeviceNameMatch(m, myDevicePathName)) Then
                    lstResults.Items.Add("My device attached.")
                    ' Enable the Send and Receive buttons.
                    cmdSendandReceiveViaBulkTransfers.Enabled = True
                    cmdSendCommand.Enabled = True
                    CmdTransistorMeasure.Enabled = True
                End If

            ElseIf (m.WParam.ToInt32 = &H8004) Then ' DBT_DEVICEREMOVECOMPLETE
                ' Compare the name of the removed device to the name of my device.
                If (myDeviceManagement.DeviceNameMatch(m, myDevicePathName)) Then
                    lstResults.Items.Add("My device removed.")
                    ' frmMy is this same form, so this clears the flag that FindMyDevice checks.
                    frmMy.myDeviceDetected = False
                    cmdSendandReceiveViaBulkTransfers.Enabled = False
                    cmdSendCommand.Enabled = False
                    CmdTransistorMeasure.Enabled = False
                End If
            End If
            ScrollToBottomOfListBox()

        Catch ex As Exception
            Throw
        End Try
    End Sub
    Private Sub ScrollToBottomOfListBox()
        Try
            ' Scroll to show the added text.
            lstResults.SelectedIndex = lstResults.Items.Count - 1

            ' Past 1000 entries, 800 are removed starting at index 1, so the first entry is always
            ' kept; 1001 items leave 201.
            If (lstResults.Items.Count > 1000) Then
                Dim i As Integer
                For i = 1 To 800
                    lstResults.Items.RemoveAt(1)
                Next i
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Sub SendAndReceiveViaBulkTransfers(ByVal dataToSend As String)
        ' ***
        ' API call: WriteToEndpoint 

        ' Writes a buffer to an endpoint.

        ' Requires:

        ' - an initialized Device
        ' - a valid device handle
        ' - a valid WinUsb handle

        ' Returns: 
        '  - True on success, False on failure. 

        ' ***
        Try

            Dim bytesWritten As UInt32
            Dim myEvent As String = ""
            Dim EncodedText As ASCIIEncoding = New ASCIIEncoding
            Dim bytesSent As Byte() = EncodedText.GetBytes(dataToSend)
            Dim successful As Boolean

            bytesWritten = Convert.ToUInt32(bytesSent.Length)

            ' The device is found again before every send, so a device lost after a failed read
            ' can be picked up here.
            myDeviceDetected = FindMyDevice()

            If myDeviceDetected Then
                ' Write DataToSend to the device.

                successful = myWinUsbDevice.SendViaBulkTransfer(bytesSent, bytesWritten)

                If successful = True Then
                    myEvent = "Data sent via bulk transfer."
                Else
                    myEvent = "Bulk OUT transfer failed."
                End If
                AccessForm("AddItemToListBox", myEvent)

                ReadDataViaBulkTransfer()
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub
    Private Sub ReadDataViaBulkTransfer()
        ' Starts an asynchronous read of the device's reply on the bulk IN pipe and returns at
        ' once. GetReceivedBulkData ends the read and passes the reply on.
        Try
            Dim bytesToRead As UInt32 = 64 ' one full-speed bulk packet
            Dim receivedData As Byte() = Nothing
            Dim bytesRead As UInt32
            Dim success As Boolean
            Dim myReadFromDeviceDelegate As New ReadFromDeviceDelegate(AddressOf myWinUsbDevice.ReadViaBulkTransfer)

            myReadFromDeviceDelegate.BeginInvoke(myWinUsbDevice.bulkInPipe, bytesToRead, receivedData, bytesRead, success, New AsyncCallback(AddressOf GetReceivedBulkData), myReadFromDeviceDelegate)
        Catch ex As Exception
            Throw
        End Try
    End Sub
    Private Sub Shutdown()

        Try
            ' ***
            ' API call:  CloseHandle
            ' 
            ' Close open handles to the device and interfaces.
            ' ***

            myWinUsbDevice.CloseDeviceHandle()

            ' ***
            ' Perform necessary cleanup when your application closes.
            ' Stop receiving device notifications.

            ' API call:

            ' UnregisterDeviceNotification

            ' Requires a valid device notification handle,
            ' returned previously from RegisterDeviceNotification().

            ' Returns True on success, False on failure.
            ' ***
            myDeviceManagement.StopReceivingDeviceNotifications(deviceNotificationHandle)

        Catch ex As Exception
            Throw
        End Try

    End Sub

    Private Sub Startup()
        Try
            ' ***
            ' Initialize this instance of the WinUsbDevice object.
            myWinUsbDevice = New WinUsbDevice()
            ' ***
            InitializeDisplay()

        Catch ex As Exception
            Throw
        End Try
    End Sub
    Private Sub frmMain_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
        Try
            '#################################################################################
            'Save control values
            My.Settings.MaxIb = txtMaxIb.Text
            My.Settings.MaxIc = txtMaxIc.Text
            My.Settings.MaxVceIn = txtMaxVceIn.Text
            My.Settings.MaxVceOut = txtMaxVceOut.Text
            My.Settings.Save()

            ' The program is closing. 
            Shutdown()
        Catch ex As Exception
            Throw
        End Try

        '------------------------- END OF USB RELATED COMMANDS-----------------------------
    End Sub
    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load

        Try

            ' frmMy must be set before FindMyDevice runs, because its Handle receives the device
            ' notifications.
            frmMy = Me

            ' Perform some initialization tasks.
            Startup()
            'Read control values
            txtMaxIb.Text = My.Settings.MaxIb
            txtMaxIc.Text = My.Settings.MaxIc
            txtMaxVceIn.Text = My.Settings.MaxVceIn
            txtMaxVceOut.Text = My.Settings.MaxVceOut

            measureData.State = MeasureSequenceData.SequenceState.Stanby

            ' The axis maxima follow the saved ranges loaded above.
            With grpMain.GraphPane
                ' Set the Titles
                .Title.Text = "トランジスタ特性計測"
                .XAxis.Title.Text = "Vce[V]"

                ' ---------------------------------
                ' Ｘ軸
                ' ---------------------------------
                ' 位置揃え
                .XAxis.Scale.Align = AlignP.Outside

                '最小値
                .XAxis.Scale.Min = 0
                '最大値
                .XAxis.Scale.Max = MaxVceOut


                ' 目盛内側
                .XAxis.MajorTic.IsInside = False
                ' マイナー目盛内側
                .XAxis.MinorTic.IsInside = False
                ' 格子
                .XAxis.MajorGrid.IsVisible = False
                ' 軸
                .XAxis.IsAxisSegmentVisible = True
                ' Zero Line
                .XAxis.MajorGrid.IsZeroLine = True
                ' ---------------------------------
                ' Ｙ軸
                ' ---------------------------------
                'タイトル
                .YAxis.Title.Text = "Ic[mA]"
                ' 位置揃え
                .YAxis.Scale.Align = AlignP.Outside
                '最小値
                .YAxis.Scale.Min = 0
                .YAxis.MajorTic.IsInside = False
                ' マイナー目盛内側
                .YAxis.MinorTic.IsInside = False
                '最大値
                .YAxis.Scale.Max = MaxIc
                ' 格子
                .YAxis.MajorGrid.Color = Color.White  ' 線色
                .YAxis.MajorGrid.IsVisible = False
                ' 軸
                .YAxis.IsAxisSegmentVisible = True
                .Chart.Fill = New Fill(Color.AliceBlue, Color.Navy, 45.0F)
                .Legend.IsVisible = False
            End With
            ' Make it so that the control auto-scrolls
            grpMain.IsShowHScrollBar = True
            grpMain.IsShowVScrollBar = True
            grpMain.IsAutoScrollRange = True

            ' Display Point values when the mouse hovers over a point
            grpMain.IsShowPointValues = True

            ' Force the control to layout the graph with the current settings
            grpMain.AxisChange()
            ' Refresh the graph when the form is opened
            grpMain.Invalidate()
        Catch ex As Exception
            Throw
        End Try
    End Sub
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        Try
            ' Only WM_DEVICECHANGE is looked at, and every message still reaches the base WndProc.
            If (m.Msg = &H219) Then ' WM_DEVICECHANGE
                OnDeviceChange(m)
            End If

            MyBase.WndProc(m)

        Catch ex As Exception
            Throw
        End Try
    End Sub
#Region "Form controll Event"
    Private Sub OnChangedIb(sender As Object, e As EventArgs) Handles txtIb.TextChanged
        Try
            ' Text that does not parse as a Double makes the value 0.
            valIb = CDbl(txtIb.Text)
        Catch ex As Exception
            valIb = 0
        End Try

    End Sub


    Private Sub OnChangedVceOut(sender As Object, e As EventArgs) Handles txtVceOut.TextChanged
        Try
            valVceOut = CDbl(txtVceOut.Text)
        Catch ex As Exception
            valVceOut = 0
        End Try

    End Sub

    Private Sub OnChangedIc(sender As Object, e As EventArgs) Handles txtIcHex.TextChanged
        Try
            valIcHex = txtIcHex.Text
        Catch ex As Exception
            valIcHex = ""
        End Try

    End Sub

    Private Sub OnChangedVceIn(sender As Object, e As EventArgs) Handles txtVceInHex.TextChanged
        Try
            valVceInHex = txtVceInHex.Text
        Catch ex As Exception
            valVceInHex = ""
        End Try

    End Sub

    Private Sub OnChangedMaxIb(sender As Object, e As EventArgs) Handles txtMaxIb.TextChanged
        Try
            MaxIb = CDbl(txtMaxIb.Text)
        Catch ex As Exception
            MaxIb = 0
        End Try

    End Sub

    Private Sub OnChangedMaxVceOut(sender As Object, e As EventArgs) Handles txtMaxVceOut.TextChanged
        Try
            MaxVceOut = CDbl(txtMaxVceOut.Text)
        Catch ex As Exception
            MaxVceOut = 0
        End Try

    End Sub

    Private Sub OnChangedMaxIc(sender As Object, e As EventArgs) Handles txtMaxIc.TextChanged
        Try
            MaxIc = CDbl(txtMaxIc.Text)
        Catch ex As Exception
            MaxIc = 0
        End Try

    End Sub

    Private Sub OnChangedMaxVceIn(sender As Object, e As EventArgs) Handles txtMaxVceIn.TextChanged, txtWaitTime.TextChanged
        Try
            MaxVceIn = CDbl(txtMaxVceIn.Text)
        Catch ex As Exception
            MaxVceIn = 0
        End Try

    End Sub


#End Region

    Private Sub cmdSendCommand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSendCommand.Click
        Try
            ' The frame is "$", Ib code, Vce code, wait time in ms, flag and "%", each field two
            ' hex digits. Right pads a one-digit code and keeps only the low byte of a longer one,
            ' so a wait of 300 (12C) is sent as 2C. Example: "$17330100%".
            txtBulkDataToSend.Text = "$" & Strings.Right("00" & txtIbHex.Text, 2) & Strings.Right("00" & txtVceOutHex.Text, 2) _
                                    & Strings.Right("00" & Hex(CInt(txtWaitTime.Text)), 2) _
                                    & CStr(IIf(chkCalib.Checked, "01", "00")) _
                                    & "%"

            cmdSendandReceiveViaBulkTransfers.Enabled = False
            cmdSendCommand.Enabled = False
            CmdTransistorMeasure.Enabled = False

            SendAndReceiveViaBulkTransfers(txtBulkDataToSend.Text)

        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Sub CmdTransistorMeasure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdTransistorMeasure.Click

        Dim stepVce As Double
        Dim stepIb As Double
        Dim LimitVce As Double
        Dim LimitIb As Double
        Dim LimitPc As Double
        Dim LimitIc As Double
        Dim values As MeasureSequenceData()
        Dim idxData As Integer

        Try
            LimitIb = CDbl(txtLimitIb.Text)
            LimitIc = CDbl(txtLimitPc.Text)
            LimitVce = CDbl(txtLimitVce.Text)
            LimitPc = CDbl(txtLimitPc.Text)

            stepIb = CDbl(txtStepIb.Text)
            stepVce = CDbl(txtStepVce.Text)

            ' The array holds CInt(LimitVce / stepVce) + 2 points. With 4.852941 / 0.02 = 242.6 it
            ' rounds to 243, giving 245 slots. An unparsable box or a zero stepVce makes the
            ' conversion throw, and the method returns with the buttons left as they were.
            ReDim values((CInt(LimitVce / stepVce) + 1))
        Catch ex As Exception
            Exit Sub
        End Try
        '******************************************************************

        cmdSendandReceiveViaBulkTransfers.Enabled = False
        cmdSendCommand.Enabled = False
        CmdTransistorMeasure.Enabled = False

        myDeviceDetected = FindMyDevice()
        If myDeviceDetected = True Then

            '動作計測
            measureData.State = MeasureSequenceData.SequenceState.Ready
            measureData.Out.Ib = stepIb
            'グラフをクリア
            grpMain.GraphPane.CurveList.Clear()
            grpMain.Invalidate()
            ' Ib starts at one step, not zero, and grows by repeated addition. With step 1 and
            ' LimitIb 10.89 there are ten curves, for Ib 1 to 10. Both loops are also capped by
            ' the D/A full-scale values MaxIb and MaxVceOut.
            While (measureData.Out.Ib <= LimitIb) And (measureData.Out.Ib <= MaxIb) And (Not measureData.State = MeasureSequenceData.SequenceState.Fail)
                '動作計測
                measureData.Out.Vce = stepVce
                measureData.Pc = 0
                Dim pc As Double = 0
                Dim pc1 As Double = 0
                idxData = 0
                While (measureData.Out.Vce <= LimitVce) And (measureData.Out.Vce <= MaxVceOut)

                    ' *****************************************************************************
                    measureOneSession()
                    If measureData.State = MeasureSequenceData.SequenceState.Fail Then
                        Exit While
                    End If
                    ' pc is the rise in Pc since the previous point. Pc + pc estimates the next
                    ' point linearly, and the curve stops before that estimate passes LimitPc.
                    ' Example: 500 then 540 mW gives 580, which goes on; then 575 gives 610, which
                    ' stops. Pc is reset to 0 for each curve, so the first estimate is twice the
                    ' first Pc.
                    pc1 = measureData.Pc
                    measureData.Pc = measureData.Inp.Ic * measureData.Out.Vce
                    pc = measureData.Pc - pc1

                    ' The point is stored before the limit checks, so the point that trips a limit
                    ' is still plotted. MeasureSequenceData is a Structure, so each slot holds its
                    ' own copy.
                    values.SetValue(measureData, idxData)
                    idxData = idxData + 1
                    If (measureData.Pc + pc > LimitPc) Then
                        Exit While
                    End If
                    ' This stops when Ic is within one A/D count of full scale (MaxIc * 1022 /
                    ' 1023). With MaxIc 660 the threshold is about 659.35 mA.
                    If measureData.Inp.Ic >= (MaxIc - (MaxIc / 1023)) Then
                        Exit While
                    End If
                    ' +++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                    measureData.Out.Vce = measureData.Out.Vce + stepVce
                End While

                Dim list = New PointPairList()
                For itmp As Integer = 0 To idxData - 1
                    list.Add(values(itmp).Out.Vce, values(itmp).Inp.Ic)
                Next

                ' Larger Ib gives a darker curve. With MaxIb 10.89 and Ib 5, 255 - 117 = 138.
                Dim grayscale As Integer = 255 - CInt((measureData.Out.Ib / MaxIb) * 255)
                If grayscale < 0 Then grayscale = 0

                Dim myCurve = grpMain.GraphPane.AddCurve("Ib=" & measureData.Out.Ib, list, Color.FromArgb(grayscale, grayscale, grayscale))

                ' The newest curve moves to the front of the list, so it is drawn on top.
                grpMain.GraphPane.CurveList.Move(grpMain.GraphPane.CurveList.Count - 1, -grpMain.GraphPane.CurveList.Count)

                myCurve.Line.Width = 3
                myCurve.Line.IsSmooth = True
                myCurve.Line.IsAntiAlias = True

                myCurve.Symbol.IsVisible = False
                grpMain.Invalidate()

                measureData.Out.Ib = measureData.Out.Ib + stepIb
            End While
            measureData.State = MeasureSequenceData.SequenceState.Stanby
            cmdSendandReceiveViaBulkTransfers.Enabled = True
            cmdSendCommand.Enabled = True
            CmdTransistorMeasure.Enabled = True
        End If

    End Sub
    Public Sub measureOneSession()
        'Send a buffer and try to read a reply via bulk transfers.
        'The read is asynchronous--a separate thread retrieves the reply
        ' and the results are marshalled to the main form.

        ' ***
        Dim bytesWritten As UInt32
        Dim EncodedText As ASCIIEncoding = New ASCIIEncoding
        Dim bytesSent As Byte()
        Dim status As Boolean

        ' Writing these boxes fires OnChangedIb and OnChangedVceOut, which refresh txtIbHex and
        ' txtVceOutHex. The frame below reads those hex boxes, so these two lines must come first.
        txtIb.Text = measureData.Out.Ib
        txtVceOut.Text = measureData.Out.Vce

        ' Sweep frames always send 00 in the flag field.
        txtBulkDataToSend.Text = "$" & Strings.Right("00" & txtIbHex.Text, 2) & Strings.Right("00" & txtVceOutHex.Text, 2) _
                                    & Strings.Right("00" & Hex(CInt(txtWaitTime.Text)), 2) _
                                    & "00" _
                                    & "%"
        bytesSent = EncodedText.GetBytes(txtBulkDataToSend.Text)
        bytesWritten = Convert.ToUInt32(bytesSent.Length)

        ' Write DataToSend to the device.
        status = myWinUsbDevice.SendViaBulkTransfer(bytesSent, bytesWritten)

        ' A failed write is only logged; the read is still started and the wait loop still runs.
        If Not status Then
            AccessForm("AddItemToListBox", "Bulk OUT transfer failed.")
        End If

        ' Setup Fetch Data 
        measureData.State = MeasureSequenceData.SequenceState.WaitAnswer
        ReadDataViaBulkTransfer()

        ' DoEvents keeps the UI thread pumping messages. The read callback reaches the form
        ' through Me.Invoke, which blocks until the UI thread runs it, so without this pump the
        ' reply could never change State and the loop would not end. The loop ends on Ready, Fail
        ' or any other state that is not WaitAnswer.
        While measureData.State = MeasureSequenceData.SequenceState.WaitAnswer
            ' WaitAnswerState!!!
            System.Windows.Forms.Application.DoEvents()
        End While


    End Sub

    Private Sub cmdSendandReceiveViaBulkTransfers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSendandReceiveViaBulkTransfers.Click
        cmdSendandReceiveViaBulkTransfers.Enabled = False
        cmdSendCommand.Enabled = False
        CmdTransistorMeasure.Enabled = False

        ' This sends the text box contents exactly as typed.
        SendAndReceiveViaBulkTransfers(txtBulkDataToSend.Text)
    End Sub

End Class
End Namespace

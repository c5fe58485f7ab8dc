''' <summary>
''' Wraps the FTD2XX driver calls for the first FTDI device (index 0) behind open, close, read,
''' write, purge and DTR routines. Every routine shares the module-level handle lngHandle, so
''' Open_USB_Port must succeed before the read, write and purge calls act on a device. Port setup
''' branches on the XPV7Input and XPV6PlusInput flags to pick the divisor or baud rate, flow
''' control, timeouts and read trimming. Each failed setup step closes the handle and returns a text
''' message. The module-wide USBPortOpen flag is set only by a successful open and cleared only by a
''' successful close.
''' </summary>
Module USBModule

    'FTDI Constants
    Private Const FT_OK As Short = 0
    ''' <summary>
    ''' The status codes 1 to 5, with FT_OK as 0, are the only driver results USB_error_messages
    ''' turns into specific text.
    ''' </summary>
    Private Const FT_INVALID_HANDLE As Short = 1
    Private Const FT_DEVICE_NOT_FOUND As Short = 2
    Private Const FT_DEVICE_NOT_OPENED As Short = 3
    Private Const FT_IO_ERROR As Short = 4
    Private Const FT_INSUFFICIENT_RESOURCES As Short = 5
    Private Const FT_BITS_8 As Short = 8
    Private Const FT_BITS_7 As Short = 7
    Private Const FT_STOP_BITS_1 As Short = 0
    Private Const FT_STOP_BITS_1_5 As Short = 1
    Private Const FT_STOP_BITS_2 As Short = 2
    Private Const FT_PARITY_NONE As Short = 0
    Private Const FT_PARITY_ODD As Short = 1
    Private Const FT_PARITY_EVEN As Short = 2
    Private Const FT_PARITY_MARK As Short = 3
    Private Const FT_PARITY_SPACE As Short = 4
    Private Const FT_FLOW_NONE As Integer = 0
    ''' <summary>
    ''' The flow-control modes are separate bits (0x100, 0x200, 0x400), passed as the mode argument
    ''' of FT_SetFlowControl.
    ''' </summary>
    Private Const FT_FLOW_RTS_CTS As Integer = &H100
    Private Const FT_FLOW_DTR_DSR As Integer = &H200
    Private Const FT_FLOW_XON_XOFF As Integer = &H400
    Private Const XON As Integer = 17
    Private Const XOFF As Integer = 19
    ''' <summary>
    ''' The purge masks are bit flags; Or-ing them gives 3, which purges the receive and transmit
    ''' queues in one FT_Purge call.
    ''' </summary>
    Private Const FT_PURGE_RX As Short = 1
    Private Const FT_PURGE_TX As Short = 2

    'FTDI API Declares

    Private Declare Function FT_Open Lib "FTD2XX.DLL" (ByVal intDeviceNumber As Short, ByRef lngHandle As Integer) As Integer
    Private Declare Function FT_Close Lib "FTD2XX.DLL" (ByVal lngHandle As Integer) As Integer
    ''' <summary>
    ''' USB_read fills this String with spaces up to the queued byte count before passing it here.
    ''' </summary>
    Private Declare Function FT_Read Lib "FTD2XX.DLL" (ByVal lngHandle As Integer, ByVal lpszBuffer As String, ByVal lngBufferSize As Integer, ByRef lngBytesReturned As Integer) As Integer
    ''' <summary>
    ''' USB_write turns its text into this Byte array with code page 1252.
    ''' </summary>
    Private Declare Function FT_Write Lib "FTD2XX.DLL" (ByVal lngHandle As Integer, ByVal lpszBuffer As Byte(), ByVal lngBufferSize As Integer, ByRef lngBytesWritten As Integer) As Integer

    ' Port configuration
    Private Declare Function FT_SetBaudRate Lib "FTD2XX.DLL" (ByVal lngHandle As Integer, ByVal lngBaudRate As Integer) As Integer
    Private Declare Function FT_SetDivisor Lib "FTD2XX.DLL" (ByVal lngHandle As Integer, ByVal intDivisor As Short) As Integer
    Private Declare Function FT_SetDataCharacteristics Lib "FTD2XX.DLL" (ByVal lngHandle As Integer, ByVal byWordLength As Byte, ByVal byStopBits As Byte, ByVal byParity As Byte) As Integer
    Private Declare Function FT_SetFlowControl Lib "FTD2XX.DLL" (ByVal lngHandle As Integer, ByVal intFlowControl As Short, ByVal byXonChar As Byte, ByVal byXoffChar As Byte) As Integer
    Private Declare Function FT_ResetDevice Lib "FTD2XX.DLL" (ByVal lngHandle As Integer) As Integer

    ' Port control
    Private Declare Function FT_SetDtr Lib "FTD2XX.DLL" (ByVal lngHandle As Integer) As Integer
    Private Declare Function FT_ClrDtr Lib "FTD2XX.DLL" (ByVal lngHandle As Integer) As Integer
    Private Declare Function FT_SetRts Lib "FTD2XX.DLL" (ByVal lngHandle As Integer) As Integer
    Private Declare Function FT_ClrRts Lib "FTD2XX.DLL" (ByVal lngHandle As Integer) As Integer
    Private Declare Function FT_GetModemStatus Lib "FTD2XX.DLL" (ByVal lngHandle As Integer, ByRef lngModemStatus As Integer) As Integer

    ' Setup functions
    Private Declare Function FT_Purge Lib "FTD2XX.DLL" (ByVal lngHandle As Integer, ByVal lngMask As Integer) As Integer

    ' Status functions
    Private Declare Function FT_GetStatus Lib "FTD2XX.DLL" (ByVal lngHandle As Integer, ByRef lngRxBytes As Integer, ByRef lngTxBytes As Integer, ByRef lngEventsDWord As Integer) As Integer
    Private Declare Function FT_GetQueueStatus Lib "FTD2XX.DLL" (ByVal lngHandle As Integer, ByRef lngRxBytes As Integer) As Integer
    Private Declare Function FT_GetEventStatus Lib "FTD2XX.DLL" (ByVal lngHandle As Integer, ByRef lngEventsDWord As Integer) As Integer

    ' Extended API functions
    Private Declare Function FT_SetChars Lib "FTD2XX.DLL" (ByVal lngHandle As Integer, ByVal byEventChar As Byte, ByVal byEventCharEnabled As Byte, ByVal byErrorChar As Byte, ByVal byErrorCharEnabled As Byte) As Integer
    Private Declare Function FT_SetTimeouts Lib "FTD2XX.DLL" (ByVal lngHandle As Integer, ByVal lngReadTimeout As Integer, ByVal lngWriteTimeout As Integer) As Integer
    Private Declare Function FT_SetBreakOn Lib "FTD2XX.DLL" (ByVal lngHandle As Integer) As Integer
    Private Declare Function FT_SetBreakOff Lib "FTD2XX.DLL" (ByVal lngHandle As Integer) As Integer
    Private Declare Function FT_SetLatencyTimer Lib "FTD2XX.DLL" (ByVal lngHandle As Integer, ByVal bytTimer As Byte) As Integer
    Private Declare Function FT_SetUSBParameters Lib "FTD2XX.DLL" (ByVal lngHandle As Integer, ByVal dwinTransferSize As Integer, ByVal dwOutTransferSize As Integer) As Integer

    'FTDI FT_xxxx variables
    Dim lngHandle As Integer
    Dim strWriteBuffer As String
    Dim lngBytesWritten As Integer
    Dim strReadBuffer As String
    Dim lngBytesRead As Integer
    Dim lngAmountInRxQueue As Integer
    Dim lngAmountInTxQueue As Integer
    Dim lngEventStatus As Integer
    Dim intDivisor As Short
    Dim strLoggerBuffer As String

    ' other variables
    Dim flFailed As Boolean
    Dim flTimedout As Boolean
    Dim ftStatus As Integer
    Dim ft_error_msg As String

    Public Function Open_USB_Port() As String

        Dim message As String
        message = "USB Port is open."

        ' If FT_GetStatus succeeds on the current handle, the port counts as already open and
        ' setup is skipped. The text returned is the same as for a fresh open.
        If FT_GetStatus(lngHandle, lngAmountInRxQueue, lngAmountInTxQueue, lngEventStatus) = FT_OK Then
            'Exit function if the port is already open
            Return message
        End If

        'Open USB port
        If FT_Open(0, lngHandle) <> FT_OK Then
            ' No handle was obtained when FT_Open fails, so nothing is closed before returning.
            message = "USB port failed to open."
            Return message
        End If

        ' setup USB port
        Dim intDivisor As Short = 6 '6 is for buad rate of 19200 for XPV7 buad rate of 115200 originally.
        ' XPV7 sets its rate through the clock divisor, while XPV6Plus below sets 115200 baud
        ' directly. If both flags are set, both calls run and the baud-rate call comes last.
        If XPV7Input Then
            If FT_SetDivisor(lngHandle, intDivisor) <> FT_OK Then
                message = "Setting USB port data rate failed."
                FT_Close(lngHandle)
                Return message
            End If
        End If


        If XPV6PlusInput = True Then

            If FT_SetBaudRate(lngHandle, 115200) <> FT_OK Then
                message = "Setting USB Baud Rate failed."
                FT_Close(lngHandle)
                Return message
            End If
        End If

        ' Both device types use 8 data bits, 1 stop bit and no parity.
        If FT_SetDataCharacteristics(lngHandle, FT_BITS_8, FT_STOP_BITS_1, FT_PARITY_NONE) <> FT_OK Then
            message = "Setting USB port data characteristics failed."
            FT_Close(lngHandle)
            Return message
        End If
        ' XPV7 uses RTS/CTS handshaking and XPV6Plus uses none. The XON/XOFF characters are passed
        ' as 0 because neither type uses XON/XOFF mode.
        If XPV7Input = True Then
            If FT_SetFlowControl(lngHandle, FT_FLOW_RTS_CTS, 0, 0) <> FT_OK Then
                message = "Setting USB port flow control failed."
                FT_Close(lngHandle)
                Return message
            End If
        End If

        If XPV6PlusInput = True Then
            If FT_SetFlowControl(lngHandle, FT_FLOW_NONE, 0, 0) <> FT_OK Then
                message = "Setting USB port flow control failed."
                FT_Close(lngHandle)
                Return message
            End If
        End If

        If XPV7Input = True Then
            ' Timeouts are in milliseconds: XPV7 gets a 1000 ms read timeout with 0 for write, and
            ' XPV6Plus gets 1000 ms for both.
            If FT_SetTimeouts(lngHandle, 1000, 0) <> FT_OK Then
                message = "Setting USB port timeout failed."
                FT_Close(lngHandle)
                Return message
            End If
        End If

        If XPV6PlusInput = True Then
            If FT_SetTimeouts(lngHandle, 1000, 1000) <> FT_OK Then
                message = "Setting USB port timeout failed."
                FT_Close(lngHandle)
                Return message
            End If
        End If

        ' Both device types get a 16 ms latency timer, a 4096-byte USB input transfer size and 0
        ' for the output transfer size.
        If FT_SetLatencyTimer(lngHandle, 16) <> FT_OK Then
            message = "Setting USB port latency timer failed."
            FT_Close(lngHandle)
            Return message
        End If

        If FT_SetUSBParameters(lngHandle, 4096, 0) <> FT_OK Then
            message = "Setting USB input buffer size failed."
            FT_Close(lngHandle)
            Return message
        End If

        ' Stale bytes in either queue are dropped before the port is first used.
        If FT_Purge(lngHandle, FT_PURGE_RX Or FT_PURGE_TX) <> FT_OK Then
            message = "USB buffer purge failed."
            FT_Close(lngHandle)
            Return message
        End If

        ' The module buffers are cleared, and USBPortOpen raised, only after every setup step has
        ' succeeded.
        strReadBuffer = ""
        strWriteBuffer = ""

        USBPortOpen = True
        Return message

    End Function

    Public Function Close_USB_Port() As String
        Dim message As String

        ' USBPortOpen is cleared only when the driver confirms the close. lngHandle is not reset
        ' here.
        If FT_Close(lngHandle) = FT_OK Then
            message = "USB Port is closed."
            USBPortOpen = False
        Else
            message = "USB Port failure."
        End If
        Return message

    End Function

    Private Sub PortCleanUp()
        ' On Error Resume Next lets the close be attempted without an error leaving this routine.
        On Error Resume Next

        FT_Close(lngHandle)

    End Sub

    Public Function USB_write(ByRef OutputData As String) As String

        Dim message As String
        strWriteBuffer = OutputData
        lngBytesWritten = 0
        ' The byte count passed is the trimmed length of the text. For "AB " the array holds 3
        ' bytes but only 2 are written, and for " AB" the bytes written are " A".
        ftStatus = FT_Write(lngHandle, System.Text.Encoding.GetEncoding(1252).GetBytes(strWriteBuffer), Len(Trim(strWriteBuffer)), lngBytesWritten)

        ' On failure the handle is closed and the driver code becomes text, so an empty result
        ' means the write succeeded.
        If ftStatus <> FT_OK Then
            message = USB_error_messages(ftStatus)
            FT_Close(lngHandle)
        Else
            message = ""

        End If

        Return message

    End Function
    Public Function USB_read() As String

        ' An empty receive queue returns "" at once, without calling FT_Read.
        If FT_GetQueueStatus(lngHandle, lngAmountInRxQueue) = FT_OK Then
            If lngAmountInRxQueue = 0 Then
                Return ""
            End If
            ' Read the data waiting in the input buffer
            strReadBuffer = Space(lngAmountInRxQueue)
            ' With 5 bytes queued and 3 read, XPV6Plus keeps the first 3 characters. XPV7 returns
            ' the whole 5-character buffer, unfilled spaces included.
            If FT_Read(lngHandle, strReadBuffer, lngAmountInRxQueue, lngBytesRead) = FT_OK Then
                If XPV6PlusInput = True Then
                    USB_read = Left(strReadBuffer, lngBytesRead)
                End If
                If XPV7Input = True Then
                    USB_read = strReadBuffer
                End If
                ' The module buffer is emptied so the next read starts fresh.
                strReadBuffer = ""
            Else
                ' A failed FT_Read gives "", the same as an empty queue.
                Return ""
            End If

        End If

        ' If the queue query fails, or neither device flag is set, this returns the function's own
        ' result variable, which nothing here has assigned.
        Return USB_read

    End Function

    Public Sub USB_Purge()

        ' The module buffers are cleared only when the driver purge succeeds.
        If FT_Purge(lngHandle, FT_PURGE_RX Or FT_PURGE_TX) = FT_OK Then
            strReadBuffer = ""
            strWriteBuffer = ""
        End If

    End Sub

    ''' <summary>
    ''' Each FT_ status constant above has its own text; any other code gets the generic text.
    ''' </summary>
    Public Function USB_error_messages(ByRef FT_error_code As Integer) As String

        Select Case FT_error_code

            Case FT_OK
                USB_error_messages = "No USB device errors."
            Case FT_INVALID_HANDLE
                USB_error_messages = "Function call to USB device with invalid handle."
            Case FT_DEVICE_NOT_FOUND
                USB_error_messages = "USB device not found."
            Case FT_DEVICE_NOT_OPENED
                USB_error_messages = "USB device not opened."
            Case FT_IO_ERROR
                USB_error_messages = "USB I/O error."
            Case FT_INSUFFICIENT_RESOURCES
                USB_error_messages = "Insufficient system resources."
            ' Any code outside 0 to 5 lands here.
            Case Else ' unknown USB error
                USB_error_messages = "Undefined USB error code."
        End Select

    End Function

    Public Sub USB_Reset_Line_High()

        'Open USB port
        Open_USB_Port()
        ' Opens the port, raises DTR, then closes the port. The DTR call's status is kept in
        ' ftStatus, and the open and close messages are discarded.
        ftStatus = FT_SetDtr(lngHandle)
        Close_USB_Port()
    End Sub

    Public Sub USB_Reset_Line_Low()

        'Open USB port
        Open_USB_Port()


        ' Follows the same open, change DTR, close sequence as USB_Reset_Line_High, but drops DTR
        ' instead of raising it.
        ftStatus = FT_ClrDtr(lngHandle)
        Close_USB_Port()
    End Sub
End Module

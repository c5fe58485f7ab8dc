''' <summary>
''' The Bluetooth mat link: a serial port (Bluetooth serial profile) named by comport, opened on
''' frmTimer.SerialPort. The host sends "z" to zero the mat's clock and counts; the mat sends one
''' line per switch change, "1,ms" when the switch closes (ON) and "0,ms" when it opens (OFF), ms
''' counted from the last "z", each line ending CR LF.
''' </summary>
Module BluetoothModule

    ''' <summary>
    ''' Opens the port as the serial link does. A failure clears BlueToothInput.
    ''' </summary>
    Public Sub OpenBluetoothPort()
        frmTimer.OpenSerialPort()
        If Not frmTimer.SerialPort.IsOpen Then BlueToothInput = False
    End Sub

    ''' <summary>
    ''' Sends message to the mat when Bluetooth is the input and its port is open; otherwise does
    ''' nothing.
    ''' </summary>
    Public Sub BluetoothSendMessage(ByVal message As String)
        If BlueToothInput AndAlso frmTimer.SerialPort.IsOpen Then
            frmTimer.SerialPort.Write(message)
        End If
    End Sub

    ''' <summary>
    ''' Takes the waiting text into BTMessage and turns each whole line into a switch time. An
    ''' unfinished line stays in BTMessage for the next call. Times go to tmON/tmOFF and, as the
    ''' on-screen switch sets them, to timeON/timeOFF.
    ''' </summary>
    Public Sub BlueToothReadSerial()
        Dim line As String
        Dim lineend As Integer

        If Not frmTimer.SerialPort.IsOpen Then Exit Sub
        ' Mono's ReadExisting waits out ReadTimeout when nothing has come, so read only what waits.
        If frmTimer.SerialPort.BytesToRead > 0 Then BTMessage = BTMessage & frmTimer.SerialPort.ReadExisting()

        lineend = InStr(BTMessage, vbLf)
        Do While lineend > 0
            line = Trim(Replace(Left(BTMessage, lineend - 1), vbCr, ""))
            BTMessage = Mid(BTMessage, lineend + 1)

            If InStr(line, ",") > 0 Then
                currentswitch = (Left(line, 1) = "1")
                If currentswitch Then
                    ctON = ctON + 1 : tmON(ctON) = CInt(Val(Mid(line, InStr(line, ",") + 1))) : timeON(ctON) = tmON(ctON)
                Else
                    ctOFF = ctOFF + 1 : tmOFF(ctOFF) = CInt(Val(Mid(line, InStr(line, ",") + 1))) : timeOFF(ctOFF) = tmOFF(ctOFF)
                End If
                countON = ctON
                countOFF = ctOFF
                ' Newest line at the top of the raw-input box.
                frmTimer.TextBoxSerialInput.Text = line & ControlChars.CrLf & frmTimer.TextBoxSerialInput.Text
            End If
            lineend = InStr(BTMessage, vbLf)
        Loop
    End Sub

    ''' <summary>
    ''' Shows the state of the link in the main window's status bar.
    ''' </summary>
    Public Sub CheckBluetooth()
        If frmTimer.SerialPort.IsOpen Then
            MainForm.ToolStripStatusLabelConnection.Text = "Bluetooth " & frmTimer.SerialPort.PortName
        Else
            MainForm.ToolStripStatusLabelConnection.Text = "No Connection"
        End If
    End Sub

End Module

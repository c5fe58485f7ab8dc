''' <summary>
''' Each command opens the port if needed and purges it before sending its one instruction byte.
''' </summary>
Module XPV6Plus_Support
    Public FT2XXStatus As String
    Public XPV6PlusString, XPV6PlusMessage As String

    Function GetXPV6PlusInfo() As String
        Dim InfoString, SerialByte3 As String
        Dim VersionByte, SerialByte1, SerialByte2 As String
        Dim Counter As Integer
        'Open USB Port
        USBModule.Open_USB_Port()
        'Clear USB Buffer
        USBModule.USB_Purge()


        'Get Versions Number, Serial Number and Ready status.
        Dim Inst_byte As String = Chr(XPRequestSystemInfo)
        'Send Instruction.
        FT2XXStatus = USBModule.USB_write(Inst_byte)
        'Wait for a second
        Counter = CInt(DateAndTime.Timer)
        ' CInt rounds the start time, so the wait is 0.5 to 1.5 s: Timer 100.4 gives Counter 100
        ' and a 0.6 s wait, while 100.6 gives Counter 101 and a 1.4 s wait. The wait also ends
        ' when Timer wraps to 0 at midnight.
        While (DateAndTime.Timer - Counter < 1) And DateAndTime.Timer >= Counter - 1
        End While

        'Receive,
        FT2XXStatus = USBModule.USB_read()
        InfoString = FT2XXStatus 'Error Status.
        'Get serial number.

        If InfoString = "" Then
            InfoString = "Interface unit has not been found"
        Else
            ' Byte 2 holds the version, bytes 3 and 4 and the last byte hold the serial; each byte
            ' yields two digits, one per nibble, so &H12 gives "12".
            VersionByte = Asc(Mid(InfoString, 2, 1))
            SerialByte1 = Asc(Mid(InfoString, 3, 1))
            SerialByte2 = Asc(Mid(InfoString, 4, 1))
            SerialByte3 = Asc(Right(InfoString, 1))
            XPSerialNum = (SerialByte1 \ 16) & (SerialByte1 And 15) & (SerialByte2 \ 16) & (SerialByte2 And 15) & (SerialByte3 \ 16) & (SerialByte3 And 15)
            'Get firmware version number. The decimal value in the second byte indicates the version No.
            XPVersion = "V" & VersionByte \ 16 & "." & (VersionByte And 15)

            'Add version and serial number to Info String.
            InfoString = "System Information" & vbLf
            ' Str puts a leading space before positive numbers, so a version byte of &H23 shows as
            ' "Version  2. 3".
            InfoString = InfoString & "Version " & Str(VersionByte \ 16) & "." & Str(VersionByte And 15) & vbLf
            InfoString = InfoString & "Serial No. " & XPSerialNum & vbLf
        End If

        GetXPV6PlusInfo = InfoString



    End Function

    Function CloseXPV6Plus() As String
        FT2XXStatus = USBModule.Close_USB_Port() 'Close USB Port.
        CloseXPV6Plus = FT2XXStatus

    End Function

    Function XPV6PlusSoundBuzzer() As String
        'Open USB Port
        USBModule.Open_USB_Port()
        'Clear USB Buffer
        USBModule.USB_Purge()


        'Sound Buzzer.
        Dim Inst_byte As String = Chr(XPBuzzer)
        'Send Instruction.
        FT2XXStatus = USBModule.USB_write(Inst_byte)
        'Receive,
        FT2XXStatus = USBModule.USB_read()

        XPV6PlusSoundBuzzer = FT2XXStatus 'Error Status.

    End Function

    Function XPV6PlusInitialise() As String
        'Open USB Port
        USBModule.Open_USB_Port()
        'Clear USB Buffer
        USBModule.USB_Purge()


        'Reset System.
        Dim Inst_byte As String = Chr(XPinitialise)

        'Send Instruction.
        FT2XXStatus = USBModule.USB_write(Inst_byte)
        'Receive,
        FT2XXStatus = USBModule.USB_read()
        XPV6PlusInitialise = FT2XXStatus 'Error Status.

    End Function
    Function XPV6PlusDAOut(ByRef brakeperc As Single) As String
        'Send Byte Value to USB Port
        Dim Inst_byte As String = Chr(XPdaout) & Chr(CInt(brakeperc * 255 / 100))
        FT2XXStatus = USBModule.USB_write(Inst_byte)
        FT2XXStatus = USBModule.USB_read()
        XPV6PlusDAOut = FT2XXStatus
    End Function

End Module

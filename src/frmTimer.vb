Friend Class frmTimer
    Inherits System.Windows.Forms.Form
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        Me.MdiParent = MainForm
        MainForm.Show()
    End Sub
    Private Sub cmdClearData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClearData.Click
        ClearTimingData()
    End Sub
    Public Sub ClearTimingData()
        TextBoxSerialInput.Text = ""
        InitialiseCounters()
        lastbufferlength = 0
        ' Emptying the buffer stops leftover partial records from joining new input.
        inputbuffer = ""
        BluetoothSendMessage("z")
        BTMessage = ""
    End Sub
    Private Sub cmdCopyData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCopyData.Click
        Dim tmpString As String
        tmpString = "Switch Timings" & ControlChars.CrLf
        tmpString = tmpString & "Date: " & Format(Today, "Long Date") & " Time: " & Format(TimeOfDay, "Medium Time") & ControlChars.CrLf
        tmpString = tmpString & "Subject: " & Athlete(CurrentAthlete).PlayerID & " " & Athlete(CurrentAthlete).Firstname & " " & Athlete(CurrentAthlete).Surname & ControlChars.CrLf
        tmpString = tmpString & ControlChars.CrLf
        For Each row As DataGridViewRow In TimingGrid.Rows
            If Not row.IsNewRow Then tmpString = tmpString & row.Cells(0).Value & vbTab & row.Cells(1).Value & vbTab & row.Cells(2).Value & ControlChars.CrLf
        Next
        tmpString = tmpString & ControlChars.CrLf & ControlChars.CrLf
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(tmpString)
    End Sub
    Private Sub cmdView_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdView.Click
        If cmdView.Text = "<< less" Then
            cmdView.Text = ">> more"
            ' 460 pixels ends just before the raw-input box at x=461, hiding it.
            Me.Width = 460
        Else
            cmdView.Text = "<< less"
            Me.Width = 730
        End If
    End Sub
    Private Sub frmTimer_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Width = 730
        Me.Height = 430
        Me.Left = (MainForm.Width - Me.Width) / 2
        Me.Top = (MainForm.Height - Me.Height) / 2

        SetupGrid()
        ' Bit 0 set, which BuffToTime treats as the OFF state.
        switchbyte = 1
        TimerCheckInput.Start()
    End Sub

    Private Sub UpdateGrid()

        Dim ct As Short
        Dim ctmax As Short

        'Determine how many rows to display
        If ctON < ctOFF Then
            ' ctmax holds the larger count, so every ON and OFF value gets a row.
            ctmax = ctOFF
        Else
            ctmax = ctON
        End If

        TimingGrid.RowCount = ctmax + 1

        'Display Count and first gate time
        For ct = 1 To ctmax
            TimingGrid.Rows(ct - 1).Cells(0).Value = Str(ct)
        Next ct

        For ct = 1 To ctON
            ' Both columns are measured from tmON(0). For example, tmON(0)=1000 and tmON(1)=1500
            ' give FormatToSecs(500).
            TimingGrid.Rows(ct - 1).Cells(1).Value = FormatToSecs(tmON(ct) - tmON(0))
        Next ct

        For ct = 1 To ctOFF
            TimingGrid.Rows(ct - 1).Cells(2).Value = FormatToSecs(tmOFF(ct) - tmON(0))
        Next ct

    End Sub
    Public Sub SetupGrid()
        TimingGrid.Columns(0).Width = TimingGrid.Width / 3
        TimingGrid.Columns(1).Width = TimingGrid.Width / 3
        TimingGrid.Columns(2).Width = TimingGrid.Width / 3
    End Sub
    Private Sub frmTimer_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'Set the option status off..we dont want the database if it isnt open
        MainForm.mnuTimer.Checked = False
        System.Windows.Forms.Application.DoEvents()
    End Sub
    Public Sub OpenSerialPort()
        'Try opening the port as long as it is not already open - but catch any errors
        On Error GoTo invalidport

        ' Closing first lets the new settings take effect on an already-open port.
        If SerialPort.IsOpen Then SerialPort.Close()

        SerialPort.BaudRate = baudrate
        SerialPort.DataBits = 8
        SerialPort.Parity = IO.Ports.Parity.None
        SerialPort.StopBits = IO.Ports.StopBits.One

        SerialPort.PortName = comport
        ' Code page 1252 carries bytes 0 to 255 one to one through Chr and Asc.
        SerialPort.Encoding = System.Text.Encoding.GetEncoding(1252)
        SerialPort.Open()

        Exit Sub

invalidport:
        On Error GoTo 0
        serialinput = False
        MsgBox("Invalid communications port setting")
        ' The port is left closed; the rest of the settings and the open are not tried.
        Exit Sub

    End Sub
    Public Sub OpenXPV6Plus()
        Open_USB_Port()
        Dim XPV6Plus_Info As String
        XPV6Plus_Info = GetXPV6PlusInfo()
        XPSystemInfo = XPV6Plus_Info
        MsgBox("XPV6+ USB Interface Unit" & vbCrLf & XPV6Plus_Info)
        If XPV6Plus_Info = "Interface unit has not been found" Then

            Call MainForm.mnuViewScreenSwitch_Click(Nothing, New System.EventArgs())
        End If

    End Sub
    ''' <summary>
    ''' PortName is not set here, so the name already held by SerialPort is used.
    ''' </summary>
    Public Sub OpenXBeePort()
        'Try opening the port as long as it is not already open - but catch any errors
        On Error GoTo invalidport

        If SerialPort.IsOpen Then SerialPort.Close()

        SerialPort.BaudRate = baudrate
        SerialPort.DataBits = 8
        SerialPort.Parity = IO.Ports.Parity.None
        SerialPort.StopBits = IO.Ports.StopBits.One

        SerialPort.Open()

        Exit Sub

invalidport:
        On Error GoTo 0
        MsgBox("Invalid communications port setting for XBee")
        XBeeInput = False
        Resume Next

    End Sub

    Public Sub TimerCheckInput_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerCheckInput.Tick
        Dim lengthoftimehex As Short
        'Check the length of the machine time
        lengthoftimehex = 5
        ' Record length must match what BuffToTime expects: 5 characters when XPVersion contains
        ' "6", otherwise 4.
        If InStr(1, XPVersion, "6") <> 0 Then
            lengthoftimehex = 5
        Else
            lengthoftimehex = 4
        End If

        'Check for new data
        If serialinput = True AndAlso SerialPort.BytesToRead > 0 Then
            ' ReadLine waits for a newline or until ReadTimeout (2000 ms) runs out. A line shorter
            ' than a record ended at a time byte of 10, which is data: read on to the record's end.
            Dim record As String = SerialPort.ReadLine
            Do While Len(record) < lengthoftimehex
                record = record & vbLf & SerialPort.ReadLine
            Loop
            inputbuffer = inputbuffer & record
        End If

        If XPV6PlusInput = True Then
            inputbuffer = inputbuffer & USB_read()
        End If

        If serialinput Or XPV6PlusInput Then
            'Shift data out of the input buffer in chunks of the right length
            If Len(inputbuffer) = 0 Then Exit Sub

            ' Only whole records are consumed. A shorter tail stays in inputbuffer and is joined
            ' with the next tick's data.
            Do
                If Not (Len(inputbuffer) < lengthoftimehex) Then
                    BuffToTime(Microsoft.VisualBasic.Left(inputbuffer, lengthoftimehex))
                    inputbuffer = Microsoft.VisualBasic.Right(inputbuffer, Len(inputbuffer) - lengthoftimehex)
                End If
            Loop While Not (Len(inputbuffer) < lengthoftimehex)
        End If
        If BlueToothInput Then
            BlueToothReadSerial()
        End If
        'Update the Grid
        UpdateGrid()

    End Sub
    ''' <summary>
    ''' Each record is one status character followed by a 24-bit big-endian time in three
    ''' characters. Version 6 records arrive as 5 characters, so only the last 4 are kept.
    ''' inputbuffer is unaffected, because the caller passes a Left() result.
    ''' </summary>
    Public Sub BuffToTime(ByRef inbuff As String)

        'New 28/05/2012
        If InStr(1, XPVersion, "6") > 0 Then
            inbuff = Microsoft.VisualBasic.Right(inbuff, 4)
        End If

        Dim nchar As String
        Dim val1 As String
        Dim val2 As String
        Dim val3 As String

        Dim intval As Integer
        nchar = Asc(Mid$(inbuff, 1, 1))
        val1 = Asc(Mid$(inbuff, 2, 1))
        val2 = Asc(Mid$(inbuff, 3, 1))
        val3 = Asc(Mid$(inbuff, 4, 1))

        ' For example, characters with codes 1, 2 and 3 give 3 + 2*256 + 1*65536 = 66051.
        intval = val3 + val2 * 256 + val1 * 256 * 256

        ' Newest record goes at the top of the raw-input box.
        TextBoxSerialInput.Text = Str(nchar) & "   " & Str(val1) & "   " & Str(val2) & "   " & Str(val3) & "   " & ControlChars.CrLf & TextBoxSerialInput.Text

        switchbyte = nchar
        XPTime = intval
        gotTime = True

        'Set Switch Timing Arrays
        If (nchar And &H1) = 1 Then ctOFF = ctOFF + 1 : tmOFF(ctOFF) = intval : KMSDeclares.timeOFF(ctOFF) = intval
        If (nchar And &H1) = 0 Then ctON = ctON + 1 : tmON(ctON) = intval : KMSDeclares.timeON(ctON) = intval

        'Main the count
        countON = ctON
        countOFF = ctOFF
    End Sub

End Class

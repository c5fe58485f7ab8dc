''' <summary>
''' Holds the program's shared state as module-level globals that any module can read or write
''' directly: timing switch flags and counters, input and port settings, test selections, file and
''' folder paths, the squad read from Excel, gate distances and the XPV7 command constants. Because
''' nothing hides these values, what a routine sees depends on which routines ran before it. For
''' example, the squad routines fill Athlete and NumAthletes before SquadListIndexChanged turns a
''' list selection into CurrentAthlete, a 1-based index into Athlete. Two Windows API entry points
''' and the structures they need are declared here as well.
''' </summary>
Module KMSDeclares

    ' ***********************************************************************************************************
    ' Declare variables required for the timing module
    ' ***********************************************************************************************************
    '
    Public currentswitch As Boolean
    Public previousswitch As Boolean
    ''' <summary>
    ''' These are Integer, the same type that timeGetTime below returns, so a reading from it can be
    ''' stored here without conversion.
    ''' </summary>
    Public starttime As Integer
    Public lasttime As Integer
    Public currenttime As Integer

    Public timerunning As Boolean
    Public currentlytiming As Boolean
    Public waitingforopen As Boolean
    '
    Public ScreenSwitchStatus As Boolean
    '
    Public baseaddress As Short 'Short
    Public targettime As Single
    Public targetnumber As Short 'SHORT
    ''' <summary>
    ''' Assigning a Boolean to this Short gives -1 for True and 0 for False under Visual Basic
    ''' conversion, which matches the note.
    ''' </summary>
    Public JumpTest As Short 'SHORT: 0 = FALSE, -1 = TRUE

    Public oversoundfile As String
    Public undersoundfile As String
    Public endoftestsoundfile As String
    Public gatesoundfile As String
    '
    Public licensee As String
    Public serialno As String
    '
    Public DocumentFileName As String = Nothing
    Public DataDirectory As String = Nothing
    Public ProgramDataDirectory As String = Nothing
    Public KMSStatusFileName As String = Nothing
    Public mediafolder As String = Nothing
    Public GateSetupFile As String = Nothing
    '
    Public countON, countOFF, ctON, ctOFF, lastON, lastoff As Short
    Public Update1 As Boolean
    Public countFalse As Short
    Public FSQDelay As Integer
    '
    Public DemoSwitch As Boolean
    Public GateSound As Short
    Public PlayTestEndSound As Short

    ' ***********************************************************************************************************
    ' Declare variables pertaining to unit of measurement
    ' ***********************************************************************************************************

    Public UNITS As Short ' SHORT
    ''' <summary>
    ''' IMPERIAL and METRIC equal the Short values of False and True, so UNITS can be set straight
    ''' from a Boolean and still compare equal to these constants.
    ''' </summary>
    Public Const IMPERIAL As Short = 0
    Public Const METRIC As Short = -1
    Public massunit As String

    ' ***********************************************************************************************************
    ' FSQ variables
    ' ***********************************************************************************************************
    '
    Public FalseSignalON, FSQforeward, FSQbackward, FSQright, FSQleft, FSQfore, FSQback As Boolean
    Public FalseSignalMode As Short
    Public FalseSignalDelay As Single
    Public boxheight As Single
    Public boxtestduration As Single
    ''' <summary>
    ''' The five constants have distinct values from 1 to 5, so a Short holding one of them names
    ''' exactly one of these choices.
    ''' </summary>
    Public Const AVGONOFF As Short = 1
    Public Const SECONDON As Short = 2
    Public Const LONGESTON As Short = 3
    Public Const FIRSTON As Short = 4
    Public Const SKIPFALSE As Short = 5

    ' ***********************************************************************************************************
    ' ID variables
    ' ***********************************************************************************************************
    '
    Public IDforeward, IDbackward, IDright, IDleft As Boolean
    Public IDDelay As Integer
    '
    ' ***********************************************************************************************************
    ' RAT/VAT variables
    ' ***********************************************************************************************************
    '
    Public RATDelay, VATDelay As Integer
    '
    ' ***********************************************************************************************************
    ' Timing System Variables
    ' ***********************************************************************************************************
    '
    Public timeON(1000), timeOFF(1000), tmON(1000), tmOFF(1000) As Integer
    '
    ' ***********************************************************************************************************
    ' Figure out which tests have been selected for this particular run
    ' ***********************************************************************************************************
    '
    Public FSQTest, DirectorTest, PlannedTest As Boolean
    '
    ' ***********************************************************************************************************
    ' Serial port variables
    ' ***********************************************************************************************************
    '
    Public comport As String
    Public baudrate As Integer
    Public serialinput As Boolean
    '
    ' ***********************************************************************************************************
    ' Input method variables
    ' ***********************************************************************************************************
    '
    Public XPV6PlusInput As Boolean
    Public XPV7Input As Boolean
    Public XBeeInput As Boolean
    Public BTMessage As String
    Public BlueToothInput As Boolean
    '
    ' ***********************************************************************************************************
    ' USB port variables
    ' ***********************************************************************************************************
    '
    Public USBPortOpen As Boolean
    '
    ' ***********************************************************************************************************
    ' Input buffer variables
    ' ***********************************************************************************************************
    '
    Public inputbuffer As String
    Public lastbufferlength As String
    '
    ' ***********************************************************************************************************
    ' XPV7 Timing System Switch Data
    ' ***********************************************************************************************************
    '
    Public gaitvelocity As Single
    Public treadlength As Single
    ''' <summary>
    ''' A Short can hold every byte value from 0 to 255, and negative values as well.
    ''' </summary>
    Public switchbyte As Short 'BYTE
    Public exiting As Boolean
    '
    ' ***********************************************************************************************************
    ' XPV6+ timing system variables
    ' ***********************************************************************************************************
    '
    Public XPTime As Integer
    Public XPVersion As String
    Public XPSystemInfo As String
    Public XPSerialNum As String
    Public XPresult As String
    '
    ' ***********************************************************************************************************
    ' KMS specific variables
    ' ***********************************************************************************************************
    '
    Public BTSketchVersion As String
    Public BTCopyright As String
    Public BTSerialNumber As String
    Public BTFirmwareDate As String
    Public BTArduinoModel As String
    '
    ' ***********************************************************************************************************
    ' Vista compatibility test - only execute once
    ' ***********************************************************************************************************
    '
    Public FirstTimeVistaCompatibleRun As Boolean
    Public ShowSystemStatus As Boolean
    '
    Public ConfigFile As String
    '
    '***************************************************
    ' Command set for the XPV7 device
    '***************************************************
    '
    Public Const XPBuzzerEnable As Integer = &HC2
    Public Const XPBuzzerDisable As Integer = &HC2
    Public Const XPBuzzerOFF As Integer = &HC5
    Public Const XPBuzzerON As Integer = &HC4
    Public Const XPBuzzerPulse As Integer = &HC6
    Public Const XPBuzzerDuration As Integer = &HC3
    Public Const XPReset As Integer = &HC7
    Public Const XPZeroStart As Integer = &HC8
    Public Const XPRequestTime As Integer = &HC1
    Public Const XPRequestSystemInfo As Integer = &HCF
    Public Const XPreqsysinfo As Integer = &HCF
    Public Const XPadfreq As Integer = &HCC
    Public Const XPdaout As Integer = &HCB
    Public Const XPadcontrol As Integer = &HCD
    Public Const XPinitialise As Integer = &HC9
    Public Const XPBuzzer As Integer = &HC6
    '
    '***************************************************
    ' GateSetup variables
    '***************************************************
    '
    Public numgates As Short 'Pretest
    '
    '***************************************************
    ' Excel Variables
    '***************************************************
    '
    Public gotTime As Boolean
    Public NTOS As Boolean

    ' ***********************************************************************************************************
    ' Variable required for the use of Excel (a program that is not signed!)
    ' ***********************************************************************************************************
    '
    Public exceloutput As Boolean
    ''' <summary>
    ''' Declared As Object, so every member call on it is late-bound and resolved at run time.
    ''' SetupExcelKMS creates it with CreateObject, and CleanUpExcel quits it and sets it back to
    ''' Nothing.
    ''' </summary>
    Public ExcelObjectOutput As Object
    Public excelrowoutput As Short
    Public ExcelObjectSubjects As Object
    Public excelversion As String
    Public excelrow As Integer
    '
    ' ***********************************************************************************************************
    ' Declaration and variables required to open the excel squad file
    ' ***********************************************************************************************************
    '
    Public xlSquad As Object
    Public xlSquadWbook As Object
    Public xlSquadSheet As Object
    ''' <summary>
    ''' LoadListBox sets this from CountAthletesInSquad, and the valid entries are then Athlete(1)
    ''' to Athlete(NumAthletes).
    ''' </summary>
    Public NumAthletes As Integer
    ''' <summary>
    ''' SquadListIndexChanged sets this to the list's SelectedIndex plus 1, so it is 0 when nothing
    ''' is selected.
    ''' </summary>
    Public CurrentAthlete As Integer
    ''' <summary>
    ''' Holds one squad row, with sheet columns 1 to 5 copied into these five fields in order by
    ''' ReadAthleteInfo. Inside a Structure, Dim declares a Public field.
    ''' </summary>
    Structure AthleteInfo
        Dim PlayerID As String
        Dim Firstname As String
        Dim Surname As String
        Dim Bodymass As Single
        Dim BodyHeight As Single
    End Structure
    '
    Public SquadFileName As String = Nothing
    '
    Public Athlete(3000) As AthleteInfo
    '
    Public Declare Function timeGetTime Lib "winmm.dll" () As Integer
    '
    ' Structure required to report error on XP
    '
    Structure OSVERSIONINFO
        ''' <summary>
        ''' Before GetVersionExA is called, the caller must set this field to the structure's
        ''' marshalled size, because the API uses it to tell which structure layout it was given.
        ''' </summary>
        Public dwOSVersionInfoSize As Integer
        Public dwMajorVersion As Integer
        Public dwMinorVersion As Integer
        Public dwBuildNumber As Integer
        Public dwPlatformId As Integer
        ''' <summary>
        ''' Marshalled inline as a fixed 128-character buffer that receives null-terminated text
        ''' from the API.
        ''' </summary>
        <VBFixedString(128), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, sizeconst:=128)> Public szCSDVersion() As Char
    End Structure
    ''' <summary>
    ''' The structure is passed ByRef so the API fills the caller's copy. A nonzero result means
    ''' success and zero means failure.
    ''' </summary>
    Public Declare Function GetVersionExA Lib "kernel32" (ByRef lpVersionInformation As OSVERSIONINFO) As Short
    '
    ' Declaration of variables for gate setup
    '
    Public TimeStamp As String
    Public SubjectID As String
    Public SubjectFirstName As String
    Public SubjectLastName As String
    Public SubjectBodyMass As Single
    Public SubjectBodyHeight As Single
    '
    Public Structure gatesetup
        ''' <summary>
        ''' Although declared with Dim, label is Public like distance, because fields of a Structure
        ''' default to Public.
        ''' </summary>
        Dim label As String
        Public distance As Single
    End Structure
    '
    Public gates(200) As gatesetup
    '
    Public weight As Single
    '
    Public firsttime As Boolean
    Public GateTest As Boolean
    Public processing As Boolean
End Module
''' <summary>
''' Directions drawn by RandomDirection in the First Step, Intelligent Director and Planned and
''' Unplanned tests, in the order it draws 1 to 4.
''' </summary>
Public Enum DirectionDiscrete
    ''' <summary>
    ''' The values start at 1 rather than 0, so a DirectionDiscrete left at its default of zero
    ''' matches none of the four members.
    ''' </summary>
    dirLeft = 1
    dirRight = 2
    dirFore = 3
    dirBack = 4
End Enum
''' <summary>
''' A switch setting stored as a number, such as PlayTestEndSound: 1 when on.
''' </summary>
Public Enum BooleanVariable
    ''' <summary>
    ''' The brackets are needed because True is a keyword. The value 1 differs from the -1 that
    ''' Visual Basic gives True when converted to a number, so a stored 1 does not equal
    ''' CShort(True).
    ''' </summary>
    [True] = 1
End Enum

' Holds the program-wide state and fixed data that every form shares. This includes the selected
' model's feature flags, serial-port and file settings, lookup tables for tones and frequencies,
' command strings and bootloader codes, and the byte addresses of the radio's 2048-byte memory
' image. LoadRadioList fills the model dropdown on frmMain and the RadioList array with one entry
' per supported model. It uses matching constants, so a dropdown position, a RadioList index and a
' model constant all name the same model. The three SearchBy functions then look a model up by
' dropdown position, by type and model number read from a radio, or by name from a file, and leave
' the chosen RadioList index in SearchResult. LoadRadioList must run before any search, because an
' unloaded RadioList holds only zeroed entries.
Imports System.Management
Imports System.Management.ManagementObject
Imports System.IO
Imports System.IO.File
Imports System.Runtime.InteropServices
Imports System.Text.Encoding
Imports System.Convert
Imports Microsoft.VisualBasic.FileIO.FileSystem
Module Globals

    Public MURS_Programmer As Boolean = False

    ''' <summary>
    ''' Evaluated once, when the module is first used, giving the roaming application-data folder
    ''' with \LANRADOR appended, the same folder MyPath names. It is declared as Object, so the + is
    ''' resolved at run time as string concatenation.
    ''' </summary>
    Public AppPath As Object = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\LANRADOR"
    ''' <summary>
    ''' Being Const, it cannot be switched while the program runs; changing it needs a rebuild.
    ''' </summary>
    Public Const MyDebug As Boolean = False

    Public Const TDMA_EN As Boolean = True

    Public ProgramAll As Boolean = False
    Public ProgramDefaults As Boolean = False
    Public strarg As String = ""

    Public TerminalWinVis As Boolean = False
    Public DigitalAudioEn As Boolean = True

    ''' <summary>
    ''' CurrComPort, CurrFingerCode, ComSpeed, iniCfg1 and iniCfg2 share names with IniDataType
    ''' fields. CurrComPort is Short here but Integer in the structure, so copying the structure's
    ''' value into it narrows it and overflows above 32767.
    ''' </summary>
    Public CurrComPort As Short = 0
    Public USBComPort As Short = 0

    Public CurrFingerCode As String
    Public ProgCfg As Byte
    Public ComSpeed As Integer
    Public iniCfg1 As Byte
    Public iniCfg2 As Byte

    Public Reading As Boolean = False
    Public Radio_Read As Boolean = False

    Public WavFileLocation As String = ""
    Public SNDFileLocation As String = ""

    Public Const MAX_SCANNED_SYSTEMS As Short = 20
    ''' <summary>
    ''' Matches the MaxChan of 20 that LoadRadioList gives every model.
    ''' </summary>
    Public Const MaxChanStruct As Short = 20
    Public Const Narrow As Short = 1
    Public Const Wide As Short = 0

    ''' <summary>
    ''' Allowed-character sets for input fields. DTMFstr2 extends DTMFstr with '*' and '#' at
    ''' zero-based positions 14 and 15, giving 16 characters in all. In HEXstr a character's
    ''' zero-based position equals its hex value, for example 'A' at 10 and 'F' at 15.
    ''' </summary>
    Public Const DTMFstr As String = "0123456789ABCD"
    Public Const DTMFstr2 As String = "0123456789ABCD*#"
    Public Const IDstr As String = "0123456789ABCD"
    Public Const IDstr2 As String = "0123456789."
    Public Const IDstr3 As String = "0123456789-"
    Public Const IDstr4 As String = "0123456789.-"
    ''' <summary>
    ''' Unlike the other sets, this one has no '0'.
    ''' </summary>
    Public Const Tonestr As String = "123456789"
    Public Const HEXstr As String = "0123456789ABCDEF"

    ''' <summary>
    ''' Holds 27 entries, the count LoadRadioList stores as NFreqTable for VHF models. The values
    ''' jump from 18 to 24, so from position 16 on a position and its value no longer differ by a
    ''' fixed 3.
    ''' </summary>
    Public VHF_Freq_Table() As Byte = {3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18 _
                                  , 24, 25, 26, 27, 28, 29, 30, 31, 32, 33, 34}

    ''' <summary>
    ''' Holds 113 entries, the count LoadRadioList stores as NFreqTable for UHF models. Position 0
    ''' holds 9, so position k holds 9 + k for k up to 111, and the last position, 112, holds 122
    ''' rather than 121.
    ''' </summary>
    Public UHF_Freq_Table() As Byte = {9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24, 25 _
                               , 26, 27, 28, 29, 30, 31, 32, 33, 34, 35, 36, 37, 38, 39, 40, 41, 42, 43 _
                               , 44, 45, 46, 47, 48, 49, 50, 51, 52, 53, 54, 55, 56, 57, 58, 59, 60, 61 _
                               , 62, 63, 64, 65, 66, 67, 68, 69, 70, 71, 72, 73, 74, 75, 76, 77, 78, 79 _
                              , 80, 81, 82, 83, 84, 85, 86, 87, 88, 89, 90, 91, 92, 93, 94, 95, 96 _
                              , 97, 98, 99, 100, 101, 102, 103, 104, 105, 106, 107, 108, 109, 110, 111 _
                              , 112, 113, 114, 115, 116, 117, 118, 119, 120, 122}
    Public MURS_Freq_Tbl() As Double = {154.6, 154.57, 151.82, 151.88, 151.94}

    ''' <summary>
    ''' A position's index equals the code shown in its text. Positions 0 to 51 are QC entries, each
    ''' labelled with its own two-digit number, with 'None' at both 0 and 44. Positions 52 to 155
    ''' are the 104 DQC entries, written as 13 rows of eight. So index 12 gives '12 QC 100.0' and
    ''' index 52 gives 'DQC 023'.
    ''' </summary>
    Public QC_DQC_Table() As String = {"00 None", "01 QC 67", "02 QC 71.9", "03 QC 74.4", "04 QC 77.0", "05 QC 79.7", "06 QC 82.5" _
                                       , "07 QC 85.4", "08 QC 88.5", "09 QC 91.5", "10 QC 94.8", "11 QC 97.4" _
                                       , "12 QC 100.0", "13 QC 103.5", "14 QC 107.2", "15 QC 110.9", "16 QC 114.8" _
                                       , "17 QC 118.8", "18 QC 123.0", "19 QC 127.3", "20 QC 131.8", "21 QC 136.5" _
                                       , "22 QC 141.3", "23 QC 146.2", "24 QC 151.4", "25 QC 156.7", "26 QC 162.2" _
                                       , "27 QC 167.9", "28 QC 173.8", "29 QC 179.9", "30 QC 186.2", "31 QC 192.8" _
                                       , "32 QC 203.5", "33 QC 210.7", "34 QC 218.1", "35 QC 225.7", "36 QC 233.6" _
                                       , "37 QC 241.8", "38 QC 250.3", "39 QC 69.4", "40 QC 159.8", "41 QC 165.5" _
                                       , "42 QC 171.3", "43 QC 177.3", "44 None", "45 QC 183.5", "46 QC 189.9" _
                                       , "47 QC 196.6", "48 QC 199.5", "49 QC 206.5", "50 QC 229.1", "51 QC 254.1" _
                                       , "DQC 023", "DQC 025", "DQC 026", "DQC 031", "DQC 032", "DQC 036", "DQC 043", "DQC 047" _
                                       , "DQC 051", "DQC 053", "DQC 054", "DQC 065", "DQC 071", "DQC 072", "DQC 073", "DQC 074" _
                                       , "DQC 114", "DQC 115", "DQC 116", "DQC 122", "DQC 125", "DQC 131", "DQC 132", "DQC 134" _
                                       , "DQC 143", "DQC 145", "DQC 152", "DQC 155", "DQC 156", "DQC 162", "DQC 165", "DQC 172" _
                                       , "DQC 174", "DQC 205", "DQC 212", "DQC 223", "DQC 225", "DQC 226", "DQC 243", "DQC 244" _
                                       , "DQC 245", "DQC 246", "DQC 251", "DQC 252", "DQC 255", "DQC 261", "DQC 263", "DQC 265" _
                                       , "DQC 266", "DQC 271", "DQC 274", "DQC 306", "DQC 311", "DQC 315", "DQC 325", "DQC 331" _
                                       , "DQC 332", "DQC 343", "DQC 346", "DQC 351", "DQC 356", "DQC 364", "DQC 365", "DQC 371" _
                                       , "DQC 411", "DQC 412", "DQC 413", "DQC 423", "DQC 431", "DQC 432", "DQC 445", "DQC 446" _
                                       , "DQC 452", "DQC 454", "DQC 455", "DQC 462", "DQC 464", "DQC 465", "DQC 466", "DQC 503" _
                                       , "DQC 506", "DQC 516", "DQC 523", "DQC 532", "DQC 546", "DQC 565", "DQC 606", "DQC 612" _
                                       , "DQC 624", "DQC 627", "DQC 631", "DQC 632", "DQC 645", "DQC 654", "DQC 662", "DQC 664" _
                                       , "DQC 703", "DQC 712", "DQC 723", "DQC 731", "DQC 732", "DQC 734", "DQC 743", "DQC 754"}

    ''' <summary>
    ''' Marks the boundary inside QC_DQC_Table: indexes 0 to 51 are QC entries and any index from 52
    ''' up is a DQC entry, so comparing against this value tells the two kinds apart.
    ''' </summary>
    Public Const LAST_CTCSS_QC_CODE As Short = 51

    ''' <summary>
    ''' Each of the eight Selcall tables holds exactly 16 Single values at positions 0 to 15, so
    ''' indexing by a digit from 0 to 15 stays in range. CCIR and EEA share positions 0 to 9, as do
    ''' ZVEI_1, ZVEI_2, ZVEI_3 and PZVEI, so those tables differ only from position 10 on.
    ''' </summary>
    Public Selcall_CCIR() As Single = {19810, 11240, 11970, 12750, 13580, 14460, 15400, 16400, 17470, 18600, 24000 _
            , 9300, 22470, 9910, 21100, 100}

    Public Selcall_EEA() As Single = {19810, 11240, 11970, 12750, 13580, 14460, 15400, 16400, 17470, 18600 _
            , 10550, 9300, 24000, 9910, 21100, 40}

    Public Selcall_EIA() As Single = {6000, 7410, 8820, 10230, 11640, 13050, 14460, 15870, 17280, 18690 _
            , 21510, 24330, 20100, 22920, 4590, 33}

    Public Selcall_ZVEI_1() As Single = {24000, 10600, 11600, 12700, 14000, 15300, 16700, 18300, 20000, 22000 _
            , 28000, 8100, 9700, 8850, 26000, 70}

    Public Selcall_ZVEI_2() As Single = {24000, 10600, 11600, 12700, 14000, 15300, 16700, 18300, 20000, 22000 _
            , 8850, 8250, 7400, 6800, 9700, 70}

    Public Selcall_ZVEI_3() As Single = {24000, 10600, 11600, 12700, 14000, 15300, 16700, 18300, 20000, 22000 _
            , 8850, 8100, 28000, 6800, 9700, 70}

    Public Selcall_DZVEI() As Single = {22000, 9700, 10600, 11600, 12700, 14000, 15300, 16700, 18300, 20000 _
            , 8250, 7400, 26000, 8850, 24000, 70}

    Public Selcall_PZVEI() As Single = {24000, 10600, 11600, 12700, 14000, 15300, 16700, 18300, 20000, 22000 _
            , 9700, 8100, 28000, 8850, 26000, 70}

    ''' <summary>
    ''' Position 0 is 'None' and positions 1 to 9 hold '91' to '99', so position k shows 90 + k.
    ''' </summary>
    Public TwoToneTable() As String = {"None", "91", "92", "93", "94", "95", "96", "97", "98", "99"}

    ''' <summary>
    ''' Two instances exist, IniData and TempIniData. Because this is a Structure, assigning one to
    ''' the other copies every field, and the String fields hold immutable strings, so the two
    ''' copies stay independent after assignment.
    ''' </summary>
    Public Structure IniDataType
        Dim CurrComPort As Integer
        Dim CurrFingerCode As String
        Dim ModelName As String
        Dim ComSpeed As Integer
        Dim iniCfg1 As Byte
        Dim iniCfg2 As Byte
    End Structure

    Public IniData As IniDataType
    Public TempIniData As IniDataType

    ''' <summary>
    ''' Laid out for VB record file I/O. VBFixedString and VBFixedArray give the widths FileGet and
    ''' FilePut use: FileID takes 10 characters, ModelName 25, Future 13 bytes (upper bound 12) and
    ''' Buf 2048 bytes. Declaring a variable of this type does not allocate the arrays; Future and
    ''' Buf stay Nothing until ReDim'd.
    ''' </summary>
    Public Structure Radio2DataType
        <VBFixedString(10), MarshalAs(UnmanagedType.ByValTStr, SizeConst:=10)> Dim FileID As String
        Dim RadioType As Byte
        <VBFixedString(25), MarshalAs(UnmanagedType.ByValTStr, SizeConst:=25)> Dim ModelName As String
        Dim fwrev As Single
        <VBFixedArray(12)> Dim Future() As Byte
        Dim BufLen As Short
        <VBFixedArray(END_OF_DATA)> Dim Buf() As Byte
    End Structure

    ''' <summary>
    ''' Same header as Radio2DataType, but ModelName is cut to 18 characters and Buf has an upper
    ''' bound of 65536, which is 65537 bytes. BufLen is an Integer, so it can count past the 32767
    ''' limit of Radio2DataType's Short. As there, the arrays are Nothing until ReDim'd.
    ''' </summary>
    Public Structure Radio3DataType
        <VBFixedString(10), MarshalAs(UnmanagedType.ByValArray, SizeConst:=10)> Dim FileID As String
        Dim RadioType As Byte
        <VBFixedString(18), MarshalAs(UnmanagedType.ByValArray, SizeConst:=18)> Dim ModelName As String
        Dim fwrev As Single
        <VBFixedArray(12)> Dim Future() As Byte
        Dim BufLen As Integer
        <VBFixedArray(65536)> Dim Buf() As Byte

    End Structure

    ''' <summary>
    ''' The five arrays have no size of their own; the single shared instance P_Data starts with all
    ''' of them Nothing.
    ''' </summary>
    Public Structure Print_Data
        Dim P_data() As String
        Dim P_font() As Drawing.Font
        Dim P_brush() As Drawing.Brush
        Dim P_x() As Integer
        Dim P_y() As Integer
    End Structure

    ''' <summary>
    ''' The values equal the Win32 process priority class flags of the same names, so they can be
    ''' passed wherever those flags are expected.
    ''' </summary>
    Public Enum PRIORITY_CLASS
        NORMAL_PRIORITY_CLASS = &H20
        IDLE_PRIORITY_CLASS = &H40
        HIGH_PRIORITY_CLASS = &H80
        REALTIME_PRIORITY_CLASS = &H100
    End Enum

    ''' <summary>
    ''' One row of the supported-model table. LoadRadioList fills it, and the SearchBy functions
    ''' match on DropDownPos, fwrev, RadioType, ModelInfo and Name. Fields LoadRadioList never sets,
    ''' such as DMR_fwrev, SelCall_Enc, ListenInEnab, NChanfixed, Messages, SevenSerEn, WidebandEn
    ''' and NetworkReady, keep their default of zero or False.
    ''' </summary>
    Public Structure RadioListItemType
        <VBFixedString(18), MarshalAs(UnmanagedType.ByValArray, sizeconst:=18)> Public DefNamePref() As Char
        <VBFixedString(18), MarshalAs(UnmanagedType.ByValArray, sizeconst:=18)> Public Name() As Char
        ''' <summary>
        ''' Receives the Double _FWREV constants, narrowed to Single on assignment; every fwrev
        ''' comparison in the SearchBy functions works on Singles.
        ''' </summary>
        Dim fwrev As Single
        Dim DMR_fwrev As Single
        Dim DropDownPos As Short
        Dim ID_Num As Short
        Dim RadioType As Byte
        Dim ModelInfo As Short
        Dim Band As Short
        Dim MaxChan As Short
        Dim NFreqTable As Short
        Dim EpromBytes As Integer
        Dim MemMapId As Short
        Dim FamilyType As Byte
        Dim PWR_adj As Byte
        Dim Compand As Byte
        Dim ProcType As Byte
        Dim Base As Boolean
        Dim DTMF_Enc As Boolean
        Dim SelCall_Enc As Boolean
        Dim TwoTone_Enc As Boolean
        Dim TwoTone_Dec As Boolean
        Dim ListenInEnab As Boolean
        Dim CallBox As Boolean
        Dim ScanChan As Boolean
        Dim Zfixed As Boolean
        Dim NChanfixed As Boolean
        Dim Messages As Boolean
        Dim NRB_Series As Boolean
        Dim R_Series As Boolean
        Dim MURS As Boolean
        Dim AutoOn As Boolean
        Dim SevenSerEn As Boolean
        Dim WidebandEn As Boolean
        Dim NetworkReady As Boolean
    End Structure

    Public Const BD_PW As String = "<password-placeholder>"
    Public LastPW As String = ""
    Public PWPPassed As Boolean = False

    ''' <summary>
    ''' DMR_fwrev is a String here but a Single in RadioListItemType, so moving a value between the
    ''' two converts it.
    ''' </summary>
    Public fwrev As Single
    Public DMR_fwrev As String
    Public RadioType As Byte

    Public Const SST454 As Short = 1           'these radio defines are duplicated in the bootloader - use caution if you change anything here and make sure to change the bootloader or an update request could bounce
    Public Const RTX454 As Short = 2
    Public Const JMX444 As Short = 3
    Public Const JMX141 As Short = 4
    Public Const SST444 As Short = 5
    Public Const SST444D As Short = 6
    Public Const JMX141D As Short = 7
    Public Const PBS446D As Short = 9
    Public Const JMX141X As Short = 14
    Public Const SST444X As Short = 15
    Public Const PBS446X As Short = 16
    Public Const RQX456 As Short = 18
    Public Const RQX457 As Short = 20
    Public Const JMX446X As Short = 19
    Public Const PBS446X2 As Short = 29
    Public Const PBS446X3 As Short = 31
    Public Const JBS_PBS_37 As Short = 37
    Public Const RQX411RDA As Short = 38
    Public Const RQX411RDA_NX As Short = 41

    ''' <summary>
    ''' Shares the value 50 with RBSDMRV5001 and with every model's _RTYPE. LoadRadioList also
    ''' stores it as MemMapId and FamilyType for all six models.
    ''' </summary>
    Public Const LANRERO_DMR_50 As Short = 50

    Public MemMapId As Short

    '   "-Version No. Starts at 2"
    Public Const SST444V600 As Short = 5
    Public Const JMX141V460 As Short = 30            ' JMX141X, JMX141D, JMX141
    Public Const JMX141V1401 As Short = 40
    Public Const RQX111V3801 As Short = 45 '   RQX-126CR_EX V1.2, "-Ver. No. Starts at 2"
    Public Const RQX111V4101 As Short = 46 '  "EEDLFW" as flag for these radio. 

    Public Const RBSDMRV5001 As Short = 50

    ''' <summary>
    ''' Last byte address of the LANRERO_DMR_50 image, not a length. Buffers bounded by it hold 2048
    ''' bytes, and every address in this map must stay at or below it.
    ''' </summary>
    Public Const END_OF_DATA As Integer = 2047


    ''' <summary>
    ''' Each command is a three-character string: '*' followed by a two-digit code.
    ''' </summary>
    Public Const cmd_Reset As String = "*00"
    Public Const cmd_Write As String = "*02"
    Public Const cmd_Read As String = "*03"

    Public Const cmd_RCD_Msg As String = "*60"
    Public Const cmd_Play_Msg As String = "*61"

    Public Const cmd_Write_Flash As String = "*96"
    Public Const cmd_Read_Flash As String = "*97"

    Public Const cmd_Read_NXDN_fwrev As String = "*67"

    Public Const cmd_Goto_BootLoader As String = "*64"

    Public Const Command_Nack As Integer = 0        'Must match defines in KLX_bootloader.c
    Public Const Command_Ack As Integer = 1
    Public Const Command_Read_PM As Integer = 2     'PM = memory following MSP code
    Public Const Command_Write_PM As Integer = 3
    Public Const Command_Write_CM As Integer = 7
    Public Const Command_Reset As Integer = 8
    Public Const Command_Read_ID As Integer = 9

    ''' <summary>
    ''' Declared by upper bounds, so 176129 rows of 4 bytes, 704516 bytes, are allocated when the
    ''' module initializes. DMR_Srec_image below takes 352256 rows, 1409024 bytes.
    ''' </summary>
    Public NXDN_Srec_image(176128, 3) As Byte
    Public DMR_Srec_image(352255, 3) As Byte
    Public Echo3 As String
    Public EndofSRecord As Integer

    ''' <summary>
    ''' Created once at module initialization and reused, so properties set on this dialog persist
    ''' from one use to the next.
    ''' </summary>
    Public open_HEXFileDialog As New System.Windows.Forms.OpenFileDialog

    ''' <summary>
    ''' Same folder as AppPath, typed as String. MyPath3 is the matching folder under Program Files
    ''' (x86).
    ''' </summary>
    Public MyPath As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\LANRADOR"
    Public MyPath3 As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ProgramFilesX86) + "\LANRADOR"

    Public ByteBuffer2() As Byte                        'ReadinBuffer

    '   ------------------------------------------------------------
    '   These are the "model" settings of a specific radio model
    Public ModelName As String
    Public ModelNumber As Byte = 0
    Public BaseStation As Boolean
    Public VHFmodel As Boolean
    Public CallBox As Boolean
    Public CAN As Boolean
    Public CAN_GMRS As Boolean
    Public MURS As Boolean
    Public R_Series As Boolean
    Public NRB_Series As Boolean
    Public AutoOn As Boolean            'used with Baofeng radio to default to on when transmit starts or turning off DTMF Autodial has gotten the phone off
    Public Active_Form As String = ""

    Public comavail As Boolean
    ''' <summary>
    ''' Upper bound 256 gives 257 slots, indexes 0 to 256.
    ''' </summary>
    Public AvComPorts(256) As String

    Public DigitalBoard As Boolean = True
    Public TwoToneEncode As Boolean
    Public TwoToneDecode As Boolean
    Public PQCDecodeEn As Boolean
    Public DTMFEncode As Boolean
    Public SelCallEncode As Boolean
    Public ScanChan As Boolean
    Public Zfixed As Boolean
    Public NChanfixed As Boolean

    Public Const SelCallConstant As Integer = 10   '  tone length constant

    Public Compand As Byte
    Public Companding As Boolean = False
    Public PWR_adj As Byte

    Public ProcType As Byte
    Public FamilyType As Byte
    Public N_Table_Freqs As Short
    Public SevenSerEn As Boolean
    Public WidebandEn As Boolean
    Public Index As Integer
    Public TblNumb As String
    Public chanselect As Short = 1
    Public ContactSelect As Short = 1
    Public ControlSelect As Short = 1
    Public ContactGroupOnly As Boolean
    Public EpromBytes As Integer
    Public MaxChans As Short            'changed from RadioMaxChan...
    Public ModelDescription As String
    Public PotSteps As Short = 255
    Public MyCancel As Boolean = False
    Public PassedString As String = ""

    Public NetworkReady As Boolean

    Public InBoot As Boolean = False


    Public CurrentOsVersion As String = ""
    Public OldValue As String
    Public AlignActiveFrame As String = ""
    Public NowTuning As Byte

    Public TXing As Boolean = False
    '   this variable is here so we can receive different strings from other locations and process them in the display string subroutine
    Public msgtext As String
    Public msgtitle As String
    Public UnitIDListLen As Byte
    Public GroupIDListLen As Byte
    Public StatusListLen As Byte

    '   -------------------------------------------------------------------------------
    Public MyLength As Integer
    Public freqset As Byte

    '   -------------------------------------------------------------------------------
    Public DMR_BCLO_En As Boolean = True
    Public MixedModeEn As Boolean = True

    '   -----------------------------------------------------------
    Public Const ToneConst As Integer = 3000000
    '   ------------------------------------------------------------------- 
    Public Const NTABS As Integer = 5
    Public Const NTABS2 As Integer = 32
    Public Const NTABS3 As Integer = 40 'contact list number
    Public Const NTABS4 As Integer = 50  'master phone number
    Public Const NTABS5 As Integer = 12  'phone number
    Public Const NTABS6 As Integer = 27  'contact phone number
    '   -------------------------------------------------------------------------------   
    Public NumofComs As Short
    Public Searching4Com As Boolean

    ''' <summary>
    ''' Byte addresses, counted from 0, into the radio image. The header fields occupy 0 to 25,
    ''' addresses 26 to 31 are unnamed, and channel records start at EE_ChanStart.
    ''' </summary>
    Public Const EE_EFlag0 As Integer = 0
    Public Const EE_EFlag2 As Integer = 1
    Public Const EE_EFlag3 As Integer = 2
    Public Const EE_MaxChans As Integer = 4 '                         ' BYTE   - EE location for Max # of
    Public Const EE_CurrentChan As Integer = 5 '                     ' BYTE - EE location for present channel
    Public Const EE_EETot As Integer = 7

    Public Const EE_RepeaterHangTime As Integer = 8
    Public Const EE_TurnOnVol As Integer = 9
    Public Const EE_ConstBeepVol As Integer = 10
    Public Const EE_CallToneDuration As Integer = 11
    Public Const EE_SidetoneVolume As Integer = 12
    Public Const EE_DMR_CallbackTime As Integer = 13
    Public Const EE_Doorcom_Flag As Integer = 16
    Public Const EE_Doorcom_InactivityTime As Integer = 17
    Public Const EE_Doorcom_TurnOffToneDel As Integer = 18
    Public Const EE_P2_Button As Integer = 19
    Public Const EE_P2_AnalogC1 As Integer = 21
    Public Const EE_P2_AnalogC2 As Integer = 22
    Public Const EE_P2_DMR_C1 As Integer = 23
    Public Const EE_P2_DMR_C2 As Integer = 24
    Public Const EE_FixedMicGain As Integer = 25

    '   Channel Defines -----------------------------------------------------------
    Public Const EE_ChanStart As Integer = 32 '               ' This is where the channels start in the EERPOM               

    ''' <summary>
    ''' Offsets within one channel record, added to that channel's start address. The name may use
    ''' offsets 0 to 7, since the type flag follows at 8.
    ''' </summary>
    Public Const EE_Off_ChanName As Integer = 0
    Public Const EE_Off_TypeFlag As Integer = 8    '      3 - Name, 1 - Type Flag, TypeFlag2, 1 channel guard
    Public Const EE_Off_RadioFlag As Integer = 9            ' Spare1 - Scan/Thermal Admit, Spare2
    Public Const EE_Off_RX_Freq As Integer = 10
    Public Const EE_Off_TX_Freq As Integer = 12
    Public Const EE_Off_AnaTXFlag As Integer = 14
    Public Const EE_Off_AnaTX_QC As Integer = 15
    Public Const EE_Off_AnaRXFlag As Integer = 16
    Public Const EE_Off_AnaRX_QC As Integer = 17
    Public Const EE_Off_Squelch As Integer = 18
    Public Const EE_Off_DMR_Flag0 As Integer = 19
    Public Const EE_Off_RepAddress As Integer = 20 '        ' Repeater Address - 3 bytes
    Public Const EE_Off_DMR_RX_Flag As Integer = 23
    Public Const EE_Off_DMR_TX_Color_Code As Integer = 24
    Public Const EE_Off_DMR_TX_ContactList As Integer = 25 ' 6 Bytes for the 12 channels      - PriContact/ Contact List Number
    Public Const EE_Off_DMR_RX_ContactList As Integer = 31 ' 6 Rx nibbles for the 12 channels 
    Public Const EE_Off_DMR_Prim_TX_Contact As Integer = 37

    ''' <summary>
    ''' These analog aliases reuse offsets 19 to 41 already named for DMR. For example, offset 20 is
    ''' EE_Off_RepAddress, EE_Off_2Tone_DecodeEn and EE_Off_DTMF_Selcall_DecNumb at once, so writing
    ''' through one name changes the byte the others read.
    ''' </summary>
    Public Const EE_Off_AnaInbandDecodeFlag As Integer = 19

    Public Const EE_Off_2Tone_DecodeEn As Integer = 20              'DTMF ID and 2Tonedecode enable bytes
    Public Const EE_Off_2Tone_DecodeNumb As Integer = 21 '   (Only one table in LANRERO)
    ''' <summary>
    ''' Each tone field spans two bytes, because its duration sits two offsets higher (22 to 24, 25
    ''' to 27, 28 to 30).
    ''' </summary>
    Public Const EE_Off_2Tone_Decode1stTone As Integer = 22
    Public Const EE_Off_2ToneDec1stToneDur As Integer = 24 ' 10msec ticks
    Public Const EE_Off_2Tone_Decode2ndTone As Integer = 25
    Public Const EE_Off_2ToneDec2ndToneDur As Integer = 27 ' 10msec 10ticks
    Public Const EE_Off_2Tone_DecAllcallTone As Integer = 28
    Public Const EE_Off_2Tone_DecAllcallDur As Integer = 30 ' 10msec ticks

    Public Const EE_Off_DTMF_Selcall_DecNumb As Integer = 20

    Public Const EE_Off_Ana_AllCall As Integer = 25
    Public Const EE_Off_Ana_GroupCall As Integer = 30

    Public Const EE_Off_AnaDecResetTime As Integer = 35
    Public Const EE_Off_Ana_DTMFSelcall As Integer = 36
    Public Const EE_Off_AnaTX_CntlList As Integer = 41

    ' Contact List Control Defines -----------------------------------------------------------
    Public Const EE_Contact_ListName As Integer = 912          '   Name 8 bytes per group 
    Public Const EE_Off_Contact_List_Type As Integer = 8
    Public Const EE_Off_Contact_ListCode As Integer = 9 '   contact list code

    ''' <summary>
    ''' Control records start 576 bytes above the contact-list names at 912. Within a record,
    ''' offsets 8 and 9 hold the enable type and start delay.
    ''' </summary>
    Public Const EE_ControlName As Integer = 1488

    Public Const EE_Off_ControlEnType As Integer = 8
    Public Const EE_Off_ControlEnStDelay As Integer = 9

    ''' <summary>
    ''' Offset 10 carries three names (2-tone table number, first encode tone, DTMF/selcall code),
    ''' so writing one of them rewrites what the other two read. The first encode tone spans 10 and
    ''' 11, with its duration at 12.
    ''' </summary>
    Public Const EE_Off_Cntl2ToneTableNum As Integer = 10
    Public Const EE_Off_Cntl2Tone_Enc1stTone As Integer = 10
    Public Const EE_Off_Cntl2ToneEnc1stToneDur As Integer = 12
    Public Const EE_Off_Cntl2Tone_Encode2ndTone As Integer = 13
    Public Const EE_Off_Cntl2ToneEnc2ndToneDur As Integer = 15

    Public Const EE_Off_CntlDTMFselcallCode As Integer = 10


    Public Const EE_Off_Z_ButtonName As Integer = 72
    Public Const EE_Off_Z_ButtonEnType As Integer = 80

    ' Scan Control Defines -----------------------------------------------------------
    Public Const EE_ScanListLen As Integer = 1702   '     '  BYTE
    Public Const EE_ScanList As Integer = 1703 '  '          ' 3 Bytes
    Public Const EE_Scan_PriorityChan As Integer = 1706 '         ' 1 Byte
    Public Const EE_Scan_ResDel As Integer = 1707
    Public Const EE_Scan_PrioScanLookTime As Integer = 1708
    Public Const EE_Scan_ResDelAftTx As Integer = 1709
    Public Const EE_Scan_Flag As Integer = 1710

    ''' <summary>
    ''' The identity fields run from 1648 up to 1743. The 10-byte FCC ID at 1713 ends at 1722, the
    ''' 10-byte serial number occupies 1724 to 1733, and the main-board serial starts at 1734, ten
    ''' bytes below EE_RADFRQL.
    ''' </summary>
    Public Const EE_EECust As Integer = 1648 '                  ' BYTE - EE location for Customer ID
    Public Const EE_Password As Integer = 1683
    Public Const EE_FINGER As Integer = 1691                        ' KLX finger print code
    Public Const EE_SUID As Integer = 1694
    Public Const EE_EEDLFW As Integer = 1697                ' EE Offset for Spare FW bytes
    Public Const EE_EERADMOD As Integer = 1712              '     ' EE loc. for model 'LANRERO-177SR'
    Public Const EE_FCC_ID As Integer = 1713                            ' 10 Bytes - EE loc. for FCC ID #
    Public Const EE_SerialNumb As Integer = 1724                        '10 Bytes - EE loc. for Serial NO '
    Public Const EE_MainBoardSerialNumb As Integer = 1734

    ''' <summary>
    ''' These four fields are two bytes each, every one starting two above the last.
    ''' </summary>
    Public Const EE_RADFRQL As Integer = 1744
    Public Const EE_RADFRQH As Integer = 1746
    Public Const EE_ALGNFREQ As Integer = 1748
    Public Const EE_EEDOMYRWK As Integer = 1750

    Public Const EE_DeadPwrSplyDetect As Integer = 1752 'V(1.6)
    Public Const EE_VSWSply As Integer = 1753

    ''' <summary>
    ''' Live alignment settings, one byte each from 1760 to 1790. The EE_Saved_ block mirrors them
    ''' in the same order exactly 32 bytes higher, so EE_NB_Sq_Open at 1765 pairs with
    ''' EE_Saved_NB_Sq_Open at 1797. Adding a field to one block needs the matching field at +32 in
    ''' the other.
    ''' </summary>
    Public Const EE_RefFreq1 As Integer = 1760
    Public Const EE_LowCallToneDev As Integer = 1761
    Public Const EE_TX_Analog_Pwr As Integer = 1762
    Public Const EE_PwrSlpHighAnalog As Integer = 1763
    Public Const EE_PwrSlpLowAnalog As Integer = 1764
    Public Const EE_NB_Sq_Open As Integer = 1765
    Public Const EE_NB_Sq_Close As Integer = 1766
    Public Const EE_Sq_Hyst As Integer = 1767
    Public Const EE_NB_RSSI_Open As Integer = 1768
    Public Const EE_NB_RSSI_Close As Integer = 1769
    Public Const EE_NB_DTMF_Dev As Integer = 1770
    Public Const EE_NB_QC_Dev As Integer = 1771
    Public Const EE_NB_Voice_dev As Integer = 1772
    Public Const EE_NB_Voice_QC_dev As Integer = 1773
    Public Const EE_RDA_RF_Out As Integer = 1774
    Public Const EE_MicDigGainTX_ACD As Integer = 1775
    Public Const EE_MicDigGain As Integer = 1776
    Public Const EE_MicAalogGain As Integer = 1777
    Public Const EE_DtmfDel As Integer = 1778
    Public Const EE_DtmfOn As Integer = 1779
    Public Const EE_DtmfOff As Integer = 1780
    Public Const EE_CS_Thresh As Integer = 1781
    Public Const EE_CODEC_RX_GAIN As Integer = 1782
    Public Const EE_CODEC_TX_GAIN As Integer = 1783
    Public Const EE_DMR_RefFreq As Integer = 1784
    Public Const EE_DMR_TX_Pwr As Integer = 1785
    Public Const EE_DMR_PwrSlpHighg As Integer = 1786
    Public Const EE_DMR_PwrSlpLow As Integer = 1787
    Public Const EE_DMR_Voice_dev As Integer = 1788
    Public Const EE_DMR_RSSI_Detect As Integer = 1789
    Public Const EE_DMR_HANGTIME As Integer = 1790


    Public Const EE_Saved_RefFreq1 As Integer = 1792
    Public Const EE_Saved_LowCallToneDev_ As Integer = 1793
    Public Const EE_Saved_TX_Analog_Pwr As Integer = 1794
    Public Const EE_Saved_PwrSlpHighAnalog As Integer = 1795
    Public Const EE_Saved_PwrSlpLowAnalog As Integer = 1796
    Public Const EE_Saved_NB_Sq_Open As Integer = 1797
    Public Const EE_Saved_NB_Sq_Close As Integer = 1798
    Public Const EE_Saved_Sq_Hyst As Integer = 1799
    Public Const EE_Saved_NB_RSSI_Open As Integer = 1800
    Public Const EE_Saved_NB_RSSI_Close As Integer = 1801
    Public Const EE_Saved_NB_DTMF_Dev As Integer = 1802
    Public Const EE_Saved_NB_QC_Dev As Integer = 1803
    Public Const EE_Saved_NB_Voice_dev As Integer = 1804
    Public Const EE_Saved_NB_Voice_QC_dev As Integer = 1805
    Public Const EE_Saved_RDA_RF_Out As Integer = 1806
    Public Const EE_Saved_MicDigGainTX_ACD As Integer = 1807
    Public Const EE_Saved_MicDigGain As Integer = 1808
    Public Const EE_Saved_MicAalogGain As Integer = 1809
    Public Const EE_Saved_DtmfDel As Integer = 1810
    Public Const EE_Saved_DtmfOn As Integer = 1811
    Public Const EE_Saved_DtmfOff As Integer = 1812
    Public Const EE_Saved_CS_Thresh As Integer = 1813
    Public Const EE_Saved_CODEC_RX_GAIN As Integer = 1814
    Public Const EE_Saved_CODEC_TX_GAIN As Integer = 1815
    Public Const EE_Saved_DMR_RefFreq As Integer = 1816
    Public Const EE_Saved_DMR_TX_Pwr As Integer = 1817
    Public Const EE_Saved_PwrSlpHighDMRg As Integer = 1818
    Public Const EE_Saved_PwrSlpLowDMR As Integer = 1819
    Public Const EE_Saved_DMR_Voice_dev As Integer = 1820
    Public Const EE_Saved_DMR_RSSI_Detect As Integer = 1821
    Public Const EE_Saved_DMR_HANGTIME As Integer = 1822

   
    ''' <summary>
    ''' These three Selcall bytes sit just above the saved block, which ends at 1822.
    ''' </summary>
    Public Const EE_Selcall_Start_Dly As Integer = 1824
    Public Const EE_Selcall_On_Time As Integer = 1825
    Public Const EE_Selcall_Freq As Integer = 1826


    ''' <summary>
    ''' Leaves addresses 2038 to 2047, ten bytes, at or below END_OF_DATA.
    ''' </summary>
    Public Const EE_DMR_BoardSerialNumb As Integer = 2038


    Public Const EE_Default_Selcall_Freq As Integer = 1314


    Public Const EE_ProgVol As Integer = 14
    '   --------------------------------------------------------------------------------
    Public Const EE_RX_QC1 As Integer = 36                 '  can be used for 2 bytes - restrain to 1 byte because to prevent going past phone delimeter which
    Public Const EE_TX_QC1 As Integer = 38    '  for narrowband codeplugs only is at 2113
    Public Const EE_NXDN_Flag0 As Integer = 318
    Public Const EE_SQ_CallType As Integer = 321
    Public Const EE_RXRAN As Integer = 322
    Public Const EE_TXRAN As Integer = 323
    Public Const EE_RXGroupVoice As Integer = 324
    Public Const EE_DigitalPrimary As Integer = 326
    Public Const EE_DigitalSecondary As Integer = 328
    Public Const EE_DestID As Integer = 330
    Public Const EE_TwoToneEnStartDel As Integer = 380
    Public Const EE_2ToneANI As Integer = 381
    Public Const EE_2ToneANI_Table As Integer = 451
    Public Const EE_InbandDecode As Integer = 461
    Public Const EE_InbandDecode_Flag0 As Integer = 469
    Public Const EE_ANI As Integer = 720
    Public Const EE_ANI_Extended As Integer = 360

    Public Const EE_TwoToneTable As Integer = 960

    ''' <summary>
    ''' Shared dialog instances, like open_HEXFileDialog; each is created once, so its settings
    ''' carry over between uses.
    ''' </summary>
    Public openFileDialog1 As New System.Windows.Forms.OpenFileDialog
    Public open_FW_FileDialog As New System.Windows.Forms.OpenFileDialog
    Public SaveFileDialog1 As New System.Windows.Forms.SaveFileDialog

    ''' <summary>
    ''' Assigning one Radio2DataType to another copies the strings and scalars, but the Future and
    ''' Buf array references are shared, so a change to Buf through one variable shows through the
    ''' other.
    ''' </summary>
    Public DestRadio As Radio2DataType
    Public SourceRadio2 As Radio2DataType
    Public P_Data As Print_Data

    ''' <summary>
    ''' Band codes stored in RadioList Band: UHF is 0 and VHF is 1.
    ''' </summary>
    Public Const UHF_BAND As Short = 0
    Public Const VHF_BAND As Short = 1

    Public Const NoPwrSet As Short = 0
    Public Const HiLoPerChan As Short = 1
    Public Const NoCompand As Short = 0
    Public Const RadioCompand As Short = 1

    ''' <summary>
    ''' Processor codes for RadioList ProcType; LoadRadioList gives every model KL27, which is 5.
    ''' </summary>
    Public Const ATMEGA8 As Short = 2
    Public Const MOTGR8 As Short = 1
    Public Const MOTAP16 As Short = 3
    Public Const KL25 As Short = 4
    Public Const KL27 As Short = 5
    ''' <summary>
    ''' Upper bound of RadioList, so the list holds 8 entries, indexes 0 to 7. The SearchBy loops
    ''' use the literal 7, so changing this value needs those loops changed in step.
    ''' </summary>
    Public Const RadioListSize As Short = 7

#Region "LANRERO-177DMR - VHF Base Radio"

    'LANRERO-177DMR - VHF Base Radio
    Public Const LANRERO177DMR_STR As String = "LANRERO-177DMR VHF Base Radio, Analog/DMR Series"

    ''' <summary>
    ''' For each model, _DDPOS, the bare model constant and _I carry the same value. That value is
    ''' at once its RadioList index, its dropdown position in LoadRadioList and its ID_Num.
    ''' Positions 2 and 5 hold separator rows, so no model uses them. _FWREV is a Double that
    ''' becomes Single when stored.
    ''' </summary>
    Public Const LANRERO177DMR_FWREV As Double = 50.01
    Public Const LANRERO177DMR_DDPOS As Short = 0
    Public Const LANRERO177DMR_FNAM As String = "LANRERO-177DMR"
    Public Const LANRERO177DMR_NAM As String = "LANRERO-177DMR"
    Public Const LANRERO177DMR As Short = 0
    Public Const LANRERO177DMR_I As Short = 0
    Public Const LANRERO177DMR_RTYPE As Short = 50
    ''' <summary>
    ''' ModelInfo numbers differ across the six models (4, 5, 2, 3, 8, 9). This is what lets
    ''' SearchBy_Radio_Info tell them apart, since all six share RadioType 50.
    ''' </summary>
    Public Const LANRERO177DMR_MODEL As Integer = 4

#End Region

#Region "LANRERO-477DMR - UHF Base Radio"

    'LANRERO-477DMR - UHF Base Radio
    Public Const LANRERO477DMR_STR As String = "LANRERO-477DMR UHF Base Radio, Analog/DMR Series"

    ''' <summary>
    ''' Same firmware revision and radio type as the VHF model; dropdown position 1 follows it
    ''' directly.
    ''' </summary>
    Public Const LANRERO477DMR_FWREV As Double = 50.01
    Public Const LANRERO477DMR_DDPOS As Short = 1
    Public Const LANRERO477DMR_FNAM As String = "LANRERO-477DMR"
    Public Const LANRERO477DMR_NAM As String = "LANRERO-477DMR"
    Public Const LANRERO477DMR As Short = 1
    Public Const LANRERO477DMR_I As Short = 1
    Public Const LANRERO477DMR_RTYPE As Short = 50
    Public Const LANRERO477DMR_MODEL As Integer = 5

#End Region

#Region "R-177DMR - VHF Base Radio, Wireless Intercom"

    'R-177DMR - VHF Base Radio, Wireless Intercom
    Public Const R177DMR_STR As String = "R-177DMR VHF Base Radio, Wireless Intercom"

    Public Const R177DMR_FWREV As Double = 50.01
    ''' <summary>
    ''' Position 3 is the first slot after the separator row at 2.
    ''' </summary>
    Public Const R177DMR_DDPOS As Short = 3
    Public Const R177DMR_FNAM As String = "R-177DMR"
    Public Const R177DMR_NAM As String = "R-177DMR"
    Public Const R177DMR As Short = 3
    Public Const R177DMR_I As Short = 3
    Public Const R177DMR_RTYPE As Short = 50
    Public Const R177DMR_MODEL As Integer = 2


#End Region

#Region "R-477DMR - UHF Base Radio, Wireless Intercom"

    'R-477DMR - UHF Base Radio, Wireless Intercom
    Public Const R477DMR_STR As String = "R-477DMR UHF Base Radio, Wireless Intercom"

    ''' <summary>
    ''' Position 4 completes the second group, before the separator row at 5.
    ''' </summary>
    Public Const R477DMR_FWREV As Double = 50.01
    Public Const R477DMR_DDPOS As Short = 4
    Public Const R477DMR_FNAM As String = "R-477DMR"
    Public Const R477DMR_NAM As String = "R-477DMR"
    Public Const R477DMR As Short = 4
    Public Const R477DMR_I As Short = 4
    Public Const R477DMR_RTYPE As Short = 50
    Public Const R477DMR_MODEL As Integer = 3


#End Region
#Region "NRB-177DMR - VHF Base Radio"

    'NRB-177DMR - VHF Base Radio
    Public Const NRB177DMR_STR As String = "NRB-177DMR VHF Network Ready Base Radio, Analog/DMR Series"

    Public Const NRB177DMR_FWREV As Double = 50.01
    ''' <summary>
    ''' Position 6 is the first slot after the separator row at 5.
    ''' </summary>
    Public Const NRB177DMR_DDPOS As Short = 6
    Public Const NRB177DMR_FNAM As String = "NRB-177DMR"
    Public Const NRB177DMR_NAM As String = "NRB-177DMR"
    Public Const NRB177DMR As Short = 6
    Public Const NRB177DMR_I As Short = 6
    Public Const NRB177DMR_RTYPE As Short = 50
    Public Const NRB177DMR_MODEL As Integer = 8

#End Region

#Region "NRB-477DMR - UHF Base Radio"

    'NRB-477DMR - UHF Base Radio
    Public Const NRB477DMR_STR As String = "NRB-477DMR VHF Network Ready Base Radio, Analog/DMR Series"

    ''' <summary>
    ''' Position 7 is the last slot RadioList has, matching RadioListSize.
    ''' </summary>
    Public Const NRB477DMR_FWREV As Double = 50.01
    Public Const NRB477DMR_DDPOS As Short = 7
    Public Const NRB477DMR_FNAM As String = "NRB-477DMR"
    Public Const NRB477DMR_NAM As String = "NRB-477DMR"
    Public Const NRB477DMR As Short = 7
    Public Const NRB477DMR_I As Short = 7
    Public Const NRB477DMR_RTYPE As Short = 50
    Public Const NRB477DMR_MODEL As Integer = 9

#End Region

    ''' <summary>
    ''' Output of the three SearchBy functions: the RadioList index they chose. SearchByDD_Index
    ''' resets it to 0 first, while the other two leave it unchanged when nothing matches, so read
    ''' it only after a True result.
    ''' </summary>
    Public SearchResult As Short

    ''' <summary>
    ''' Among RadioList entries whose DropDownPos equals Index, picks the one with the highest fwrev
    ''' above zero, stores its index in SearchResult and returns True; with no such entry it shows
    ''' an error box and returns False. Separator and unloaded entries have DropDownPos 0 and fwrev
    ''' 0, so they share position 0 with LANRERO177DMR but never win: choosing position 0 yields 0,
    ''' while choosing separator position 2 matches nothing and fails.
    ''' </summary>
    Public Function SearchByDD_Index(ByRef Index As Short) As Boolean

        Dim Maxfwrev As Single

        SearchResult = 0
        Maxfwrev = 0
        ' The strict comparison keeps the earliest index when two entries tie on fwrev.
        For i As Short = 0 To 7
            If RadioList(i).DropDownPos = Index Then
                If RadioList(i).fwrev > Maxfwrev Then
                    Maxfwrev = RadioList(i).fwrev
                    SearchResult = i
                End If
            End If
        Next
        ' Maxfwrev stays 0 unless some match had a positive fwrev, so this test detects a hit.
        If Maxfwrev <> 0 Then
            Return True
        Else
            ' Assigning the function name sets the return value; after the message box, control
            ' falls through to End Function.
            SearchByDD_Index = False
            MsgBox("Drop Down List selection not found in list of supported Radios", MsgBoxStyle.Critical, "System Error!")
        End If

    End Function

    ''' <summary>
    ''' Finds the RadioList entry with this RadioType and ModelInfo whose fwrev best fits the
    ''' radio's, stores its index in SearchResult and returns True; if nothing matches, it shows an
    ''' error box and returns False. With one match, that entry is taken regardless of fwrev. With
    ''' several, any entry below the radio's fwrev wins over one at or above it, the closest from
    ''' below being kept. For example, with the radio at 50.05 and list entries 50.10, 50.01 and
    ''' 50.03, the result is 50.03.
    ''' </summary>
    Public Function SearchBy_Radio_Info(ByRef fwrev As Single, ByRef RadioType As Byte, ByRef ModelInfo As Integer) As Boolean

        Dim Initial As Integer = 0, i As Integer
        Dim MinDiff As Single, Diff As Single

        ' Initial serves both as a match counter and as a flag that the first match has set
        ' MinDiff.
        For i = 0 To 7
            If Initial = 0 Then
                If (RadioList(i).RadioType = RadioType) And (RadioList(i).ModelInfo = ModelInfo) Then
                    MinDiff = RadioList(i).fwrev - fwrev
                    Initial = 1
                    SearchResult = i
                End If
            Else
                If (RadioList(i).RadioType = RadioType) And (RadioList(i).ModelInfo = ModelInfo) Then
                    Initial += 1
                    ' Rounded to two decimals so Single rounding error does not tip a comparison;
                    ' the first match's MinDiff is stored unrounded.
                    Diff = Math.Round((RadioList(i).fwrev - fwrev), 2)
                    ' While the held entry is at or above the radio's fwrev, a closer one at or
                    ' above replaces it, and any entry below replaces it outright.
                    If (MinDiff >= 0) Then
                        If Diff >= 0 Then
                            If Diff < MinDiff Then
                                SearchResult = i
                                MinDiff = Diff
                            End If
                        Else
                            SearchResult = i
                            MinDiff = Diff         ' get the newest
                        End If
                    Else    ' mindiff < 0
                        ' Once an entry below the radio's fwrev is held, an entry at or above it
                        ' never replaces that one; only a closer entry below does.
                        If Diff >= 0 Then
                        Else
                            If Math.Abs(Diff) < Math.Abs(MinDiff) Then
                                SearchResult = i
                                MinDiff = Diff
                            End If
                        End If
                    End If
                End If
            End If
        Next
        If Initial <> 0 Then
            Return True
        Else
            SearchBy_Radio_Info = False
            MsgBox("This radio's ID is not found in list of supported Radios", MsgBoxStyle.Critical, "Radio ID Not Found!")
        End If

    End Function

    ''' <summary>
    ''' Uses the same selection rules as SearchBy_Radio_Info, but matches on the model name and
    ''' RadioType, and Diff is not rounded. List names are right-trimmed before the comparison while
    ''' Name is compared as given, so a Name with trailing spaces matches nothing and the function
    ''' fails with its error box.
    ''' </summary>
    Public Function SearchBy_File_Info(ByRef fwrev As Single, ByRef RadioType As Byte, ByRef Name As String) As Boolean

        Dim Initial As Integer = 0, i As Integer
        Dim MinDiff As Single, Diff As Single

        For i = 0 To 7
            If Initial = 0 Then
                If (RTrim(RadioList(i).Name) = Name) And (RadioList(i).RadioType = RadioType) Then
                    MinDiff = RadioList(i).fwrev - fwrev
                    Initial = 1
                    SearchResult = i
                End If
            Else
                If (RTrim(RadioList(i).Name) = Name) And (RadioList(i).RadioType = RadioType) Then
                    Initial += 1
                    Diff = RadioList(i).fwrev - fwrev
                    If (MinDiff >= 0) Then
                        If Diff >= 0 Then
                            If Diff < MinDiff Then
                                SearchResult = i
                                MinDiff = Diff
                            End If
                        Else
                            SearchResult = i
                            MinDiff = Diff         ' get the newest
                        End If
                    Else    ' mindiff < 0
                        If Diff >= 0 Then
                        Else
                            If Math.Abs(Diff) < Math.Abs(MinDiff) Then
                                SearchResult = i
                                MinDiff = Diff
                            End If
                        End If
                    End If
                End If
            End If
        Next
        If Initial <> 0 Then
            Return True
        Else
            SearchBy_File_Info = False
            MsgBox("File Information not found in list of supported Radios", MsgBoxStyle.Critical, "Radio Not Supported!")
        End If

    End Function

    ''' <summary>
    ''' Eight entries, indexes 0 to RadioListSize. LoadRadioList fills six of them and leaves 2 and
    ''' 5, the separator positions, at their defaults.
    ''' </summary>
    Public RadioList(RadioListSize) As RadioListItemType

    ''' <summary>
    ''' Rebuilds the model dropdown on frmMain and fills RadioList. Both the Insert positions and
    ''' the RadioList indexes follow the _DDPOS values, and clearing first keeps a second call from
    ''' doubling the list. Every model shares RadioType 50, the KL27 processor, MemMapId and
    ''' FamilyType LANRERO_DMR_50, 20 channels and END_OF_DATA as EpromBytes. The models differ in
    ''' band, table size, ModelInfo and the R_Series and NRB_Series flags.
    ''' </summary>
    Public Sub LoadRadioList()

        ' frmMain is reached through its default instance, so the dropdown filled here belongs to
        ' that instance.
        frmMain.cmbType.Items.Clear()

        frmMain.cmbType.Items.Insert(0, LANRERO177DMR_STR)
        frmMain.cmbType.Items.Insert(1, LANRERO477DMR_STR)
        frmMain.cmbType.Items.Insert(2, "==================================================================")
        frmMain.cmbType.Items.Insert(3, R177DMR_STR)
        frmMain.cmbType.Items.Insert(4, R477DMR_STR)
        frmMain.cmbType.Items.Insert(5, "==================================================================")
        frmMain.cmbType.Items.Insert(6, NRB177DMR_STR)
        frmMain.cmbType.Items.Insert(7, NRB477DMR_STR)

        With RadioList(LANRERO177DMR)
            ' DefNamePref and Name are Char arrays, so each string is converted to its characters
            ' on assignment.
            .DefNamePref = LANRERO177DMR_NAM
            .Name = LANRERO177DMR_FNAM
            .fwrev = LANRERO177DMR_FWREV
            .DropDownPos = LANRERO177DMR_DDPOS
            .ID_Num = LANRERO177DMR_I
            .RadioType = LANRERO177DMR_RTYPE
            .ModelInfo = LANRERO177DMR_MODEL
            .Band = VHF_BAND
            .MaxChan = 20
            .ProcType = KL27
            .Compand = NoCompand
            .MemMapId = LANRERO_DMR_50
            .FamilyType = LANRERO_DMR_50
            .PWR_adj = NoPwrSet
            ' Matches the 27 entries of VHF_Freq_Table.
            .NFreqTable = 27      ' 27 tx, 27 rx
            .EpromBytes = END_OF_DATA
            .Base = True
            .DTMF_Enc = True
            .TwoTone_Enc = True
            .TwoTone_Dec = True
            .CallBox = False
            .ScanChan = True
            .Zfixed = False
            .NRB_Series = False
            .R_Series = False
            .MURS = False
            .AutoOn = False
        End With

        ' Differs from the VHF entry only in names, dropdown position, ModelInfo, UHF band and a
        ' table size of 113.
        With RadioList(LANRERO477DMR)
            .DefNamePref = LANRERO477DMR_NAM
            .Name = LANRERO477DMR_FNAM
            .fwrev = LANRERO477DMR_FWREV
            .DropDownPos = LANRERO477DMR_DDPOS
            .ID_Num = LANRERO477DMR_I
            .RadioType = LANRERO477DMR_RTYPE
            .ModelInfo = LANRERO477DMR_MODEL
            .Band = UHF_BAND
            .MaxChan = 20
            .ProcType = KL27
            .Compand = NoCompand
            .MemMapId = LANRERO_DMR_50
            .FamilyType = LANRERO_DMR_50
            .PWR_adj = NoPwrSet
            ' Matches the 113 entries of UHF_Freq_Table.
            .NFreqTable = 113      ' 113 tx, 113 rx
            .EpromBytes = END_OF_DATA
            .Base = True
            .DTMF_Enc = True
            .TwoTone_Enc = True
            .TwoTone_Dec = True
            .CallBox = False
            .ScanChan = True
            .Zfixed = False
            .NRB_Series = False
            .R_Series = False
            .MURS = False
            .AutoOn = False

        End With

        '   ----------------------------------------------------------------------------

        With RadioList(R177DMR)
            .DefNamePref = R177DMR_NAM
            .Name = R177DMR_FNAM
            .fwrev = R177DMR_FWREV
            .DropDownPos = R177DMR_DDPOS
            .ID_Num = R177DMR_I
            .RadioType = R177DMR_RTYPE
            .ModelInfo = R177DMR_MODEL
            .Band = VHF_BAND
            .MaxChan = 20
            .ProcType = KL27
            .Compand = NoCompand
            .MemMapId = LANRERO_DMR_50
            .FamilyType = LANRERO_DMR_50
            .PWR_adj = NoPwrSet
            .NFreqTable = 27      ' 27 tx, 27 rx
            .EpromBytes = END_OF_DATA
            .Base = True
            .DTMF_Enc = True
            .TwoTone_Enc = True
            .TwoTone_Dec = True
            .CallBox = False
            .ScanChan = True
            .Zfixed = False
            .NRB_Series = False
            ' Apart from names, dropdown position and ModelInfo, R_Series is the only field that
            ' differs from the matching LANRERO entry.
            .R_Series = True
            .MURS = False
            .AutoOn = False
        End With

        ' UHF counterpart of R177DMR, with the same differences as between the two LANRERO
        ' entries.
        With RadioList(R477DMR)
            .DefNamePref = R477DMR_NAM
            .Name = R477DMR_FNAM
            .fwrev = R477DMR_FWREV
            .DropDownPos = R477DMR_DDPOS
            .ID_Num = R477DMR_I
            .RadioType = R477DMR_RTYPE
            .ModelInfo = R477DMR_MODEL
            .Band = UHF_BAND
            .MaxChan = 20
            .ProcType = KL27
            .Compand = NoCompand
            .MemMapId = LANRERO_DMR_50
            .FamilyType = LANRERO_DMR_50
            .PWR_adj = NoPwrSet
            .NFreqTable = 113      ' 113 tx, 113 rx
            .EpromBytes = END_OF_DATA
            .Base = True
            .DTMF_Enc = True
            .TwoTone_Enc = True
            .TwoTone_Dec = True
            .CallBox = False
            .ScanChan = True
            .Zfixed = False
            .NRB_Series = False
            .R_Series = True
            .MURS = False
            .AutoOn = False

        End With

        '   ----------------------------------------------------------------------------

        With RadioList(NRB177DMR)
            .DefNamePref = NRB177DMR_NAM
            .Name = NRB177DMR_FNAM
            .fwrev = NRB177DMR_FWREV
            .DropDownPos = NRB177DMR_DDPOS
            .ID_Num = NRB177DMR_I
            .RadioType = NRB177DMR_RTYPE
            .ModelInfo = NRB177DMR_MODEL
            .Band = VHF_BAND
            .MaxChan = 20
            .ProcType = KL27
            .Compand = NoCompand
            .MemMapId = LANRERO_DMR_50
            .FamilyType = LANRERO_DMR_50
            .PWR_adj = NoPwrSet
            .NFreqTable = 27      ' 27 tx, 27 rx
            .EpromBytes = END_OF_DATA
            .Base = True
            .DTMF_Enc = True
            .TwoTone_Enc = True
            .TwoTone_Dec = True
            .CallBox = False
            .ScanChan = True
            .Zfixed = False
            ' Apart from names, dropdown position and ModelInfo, NRB_Series is the only field that
            ' differs from the matching LANRERO entry.
            .NRB_Series = True
            .R_Series = False
            .MURS = False
            .AutoOn = False
        End With

        ' UHF counterpart of NRB177DMR, with UHF band and the 113-entry table.
        With RadioList(NRB477DMR)
            .DefNamePref = NRB477DMR_NAM
            .Name = NRB477DMR_FNAM
            .fwrev = NRB477DMR_FWREV
            .DropDownPos = NRB477DMR_DDPOS
            .ID_Num = NRB477DMR_I
            .RadioType = NRB477DMR_RTYPE
            .ModelInfo = NRB477DMR_MODEL
            .Band = UHF_BAND
            .MaxChan = 20
            .ProcType = KL27
            .Compand = NoCompand
            .MemMapId = LANRERO_DMR_50
            .FamilyType = LANRERO_DMR_50
            .PWR_adj = NoPwrSet
            .NFreqTable = 113      ' 113 tx, 113 rx
            .EpromBytes = END_OF_DATA
            .Base = True
            .DTMF_Enc = True
            .TwoTone_Enc = True
            .TwoTone_Dec = True
            .CallBox = False
            .ScanChan = True
            .Zfixed = False
            .NRB_Series = True
            .R_Series = False
            .MURS = False
            .AutoOn = False
        End With

    End Sub

End Module

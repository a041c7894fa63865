Option Explicit On
'-------------------------------------------------------------------------------
' Types: the radio data model (LANRADOR.Types, imported by the project).
' Types.RadioData is a class whose Shared members are the one storage of the
' model; t_Radio inherits it, so the value RadioData (module RadioDataValue
' below) and Types.RadioData / UserPrefs (after Imports LANRADOR.Types.RadioData)
' reach the same fields.
'-------------------------------------------------------------------------------
Namespace Types

    ''' <summary>
    ''' Holds the record structures of the radio model and the helpers that convert between
    ''' frequency codes, frequency text, table positions, hex text and BCD. Because it is a Module,
    ''' its members are used unqualified elsewhere, for example freqToStr, FormatFreq and
    ''' TableFreqStr in NewPrint's channel printout.
    ''' </summary>
    Public Module TypeDefs

        '---------------------------------------------------------------------------
        ' Radio-wide settings and the per-channel, contact and control fields
        ' (channel arrays 0..MaxChanStruct, slot 20 = tuning channel; contacts
        ' 0..47; controls 0..9)
        '---------------------------------------------------------------------------
        Public Structure t_UserPrefs
            Dim WXSCAN As Boolean
            Dim WCHANENB As Boolean
            Dim WALERTB As Boolean
            Dim WXCHAN As Byte
            Dim AlwaysOn As Boolean
            Dim TurnOn2Chan1 As Boolean
            Dim FixSidetoneVol As Boolean
            Dim FixedMicrophoneGain As Boolean
            Dim CBVFB As Boolean
            Dim CALLTONELevel As Boolean
            Dim ChnlLim As Byte
            Dim EETot As Byte
            Dim TurnOnVol As Byte
            Dim BeepVol As Byte
            Dim CALLTONEDuration As Byte
            Dim SidetoneVolume As Byte
            Dim DMR_CallbackTime As Byte
            Dim Doorcom_CallToneTyp As Byte
            Dim Doorcom_ManagerLockOut As Boolean
            Dim Doorcom_TXResetToneEn As Boolean
            Dim Doorcom_ReceiveMode As Boolean
            Dim InactivityTime As Byte
            Dim TurnOffToneDel As Byte
            Dim P2_Button As Short
            Dim P2_Button2 As Byte
            Dim P2_AnalogC1 As Byte
            Dim P2_AnalogC2 As Byte
            Dim P2_DMR_Contact_1 As Byte
            Dim P2_DMR_Contact_2 As Byte
            Dim FixedMicGain As Byte
            Dim TwoToneEnStartDel As Byte
            Dim EECust As String
            Dim DMR_SUID As Integer

            ''' <summary>
            ''' Every array field below is Nothing until RadioData.Initialize allocates it, so
            ''' indexing one before Initialize runs throws NullReferenceException. Per-channel
            ''' arrays get bounds 0..MaxChanStruct.
            ''' </summary>
            Dim ChanName() As String
            Dim TypeFlag() As Byte
            Dim RadioFlag() As Byte
            Dim RF_TXBeepEn() As Boolean
            Dim RF_TxInhibitEn() As Boolean
            Dim RF_RxRogerBeep() As Boolean
            Dim RF_ScanResumeEn() As Boolean
            Dim RF_MonitorLO_En() As Boolean
            Dim RF_DisRemindRing() As Boolean
            ''' <summary>
            ''' Allocated as (channel, 0..1), giving two bytes per channel that together hold the
            ''' 16-bit frequency code decoded by freqToStr.
            ''' </summary>
            Dim RXFreq(,) As Byte
            Dim TXFreq(,) As Byte
            Dim AnaTXFlag() As Byte
            Dim AnaTX_QC() As Byte
            Dim AnaTX_DQC_En() As Boolean
            Dim AnaTX_DQC_Inv() As Boolean
            Dim AnaTX_DQC_MSD() As Byte
            Dim TXInbandANIMode() As Byte
            Dim AnaRXFlag() As Byte
            Dim AnaRX_QC() As Byte
            Dim AnaRX_DQC_En() As Boolean
            Dim AnaRX_DQC_Inv() As Boolean
            Dim AnaRX_DQC_MSD() As Byte
            Dim RXInbandANIMode() As Byte
            Dim AnaSquelch() As Byte
            Dim DMRSquelch() As Byte
            Dim DMR_Flag0() As Byte
            Dim RepAddress() As Integer
            Dim DMR_Flag2() As Byte
            Dim DMR_TX_Color_Code() As Byte
            ''' <summary>
            ''' Allocated as (channel, 0..5), giving six contact bytes per channel in each
            ''' direction.
            ''' </summary>
            Dim DMR_TX_Contacts(,) As Byte
            Dim DMR_RX_Contacts(,) As Byte
            Dim DMR_TX_Prim_Contact() As Byte
            Dim AnaInbandDecodeFlag() As Byte
            Dim AnaInBndDecRingTone() As Boolean
            Dim AnaInBndDecodewSubtone() As Boolean
            Dim AnaInBndDecTranspond() As Boolean
            Dim AnaInBndDecSqOnSelect() As Boolean
            Dim DecodeNoDeEmphsis() As Boolean
            Dim AnaInBndDecGroupCall() As Boolean
            Dim AnaInBndDecAutoReset() As Boolean
            Dim AnaInBndDecAllCall() As Boolean
            Dim Inband_2Tone_DecodeEn() As Byte
            Dim Inband_2Tone_DecodeNumb() As Byte
            Dim Inband_2Tone_Decode1stTone() As Integer
            Dim Inband_2Tone_Dec1stToneDur() As Byte
            Dim Inband_2Tone_Decode2ndTone() As Integer
            Dim Inband_2Tone_Dec2ndToneDur() As Byte
            Dim Inband_2Tone_DecAllcallTone() As Integer
            Dim Inband_2Tone_DecAllcallDur() As Byte
            Dim Inband_DTMF_Selcall_DecNumb() As String
            Dim Inband_DTMF_Selcall_AllCall() As String
            Dim Inband_DTMF_Selcall_GroupCall() As String
            Dim AnaDecResetTime() As Byte
            Dim ANI_DTMFSelcall_Code() As String
            ''' <summary>
            ''' Allocated as (channel, 0..1), giving two bytes per channel.
            ''' </summary>
            Dim Off_AnaTX_CntlList(,) As Byte
            Dim MixedChanTX_Mode() As Byte
            Dim MixedChanHangTime() As Byte

            ''' <summary>
            ''' The contact arrays hold 48 entries, 0..47, and are not tied to channels.
            ''' </summary>
            Dim Contact_ListName() As String
            Dim Contact_ListType() As Byte
            Dim Contact_ListCode() As Integer

            ''' <summary>
            ''' The control arrays hold 10 entries, 0..9.
            ''' </summary>
            Dim ControlName() As String
            Dim ControlEnType() As Byte
            Dim ControlEnStDelay() As Byte
            Dim Cntl2ToneTableNum() As Byte
            Dim Cntl2Tone_Enc1stTone() As Integer
            Dim Cntl2ToneEnc1stToneDur() As Byte
            Dim Cntl2Tone_Encode2ndTone() As Integer
            Dim Cntl2ToneEnc2ndToneDur() As Byte
            Dim CntlDTMFselcallCode() As String
        End Structure

        Public Structure t_ScanInfo
            Dim ListLen As Byte
            Dim List As Integer
            Dim PrioScanChan As Byte
            Dim ResDel As Byte
            Dim PrioScanLookTime As Byte
            Dim ResDelAftTx As Byte
            Dim PrioBeeps As Boolean
            Dim ChanLockout As Boolean
            Dim JumpToPrioPtt As Boolean
            Dim PrioScanEna As Boolean
            Dim LastActChnBep As Boolean
        End Structure

        ''' <summary>
        ''' RadioData.TwoToneTable holds nine of these, 0..8. The tones are Single, while the decode
        ''' and encode records store tones as Integer.
        ''' </summary>
        Public Structure t_TwoToneTable
            Dim Tone1 As Single
            Dim Tone2 As Single
            Dim Duration1 As Byte
            Dim Duration2 As Byte
            Dim RingTone As Boolean
            Dim MonTrip As Boolean
            Dim Xpond As Boolean
        End Structure

        ''' <summary>
        ''' Initialize gives each channel's three data arrays 16 bytes, 0..15. Clearing the
        ''' structure alone would leave them Nothing.
        ''' </summary>
        Public Structure t_DecodeInfo
            Dim DTMFSellDecode_NumDigits As Byte
            Dim DTMF_Group_NumDigits As Byte
            Dim DTMF_All_NumDigits As Byte
            Dim DTMFSellDecodeData() As Byte
            Dim DTMF_Group_Data() As Byte
            Dim DTMF_All_Data() As Byte
            Dim GroupCall As Boolean
            Dim AllCall As Boolean
            Dim RingTone As Boolean
            Dim Xpond As Boolean
            Dim Decod_w_Subtone As Boolean
            Dim MonTrip As Boolean
            Dim SQ_Chan_Sel As Boolean
            Dim AutoReset As Boolean
            Dim DecodeTableNumber As Byte
            Dim Tone1 As Integer
            Dim Tone2 As Integer
            Dim ToneAll As Integer
            Dim Duration1 As Byte
            Dim Duration2 As Byte
            Dim DurationAll As Byte
        End Structure

        ''' <summary>
        ''' DTMFSellData gets 16 bytes per channel in Initialize.
        ''' </summary>
        Public Structure t_EncodeInfo
            Dim DTMF_Sel_NumDigits As Byte
            Dim DTMFSellData() As Byte
            Dim TwoToneTable As Byte
            Dim Tone1 As Integer
            Dim Tone2 As Integer
            Dim Duration1 As Byte
            Dim Duration2 As Byte
        End Structure

        ''' <summary>
        ''' Initialize allocates IDCODE with 16 Singles, 0..15.
        ''' </summary>
        Public Structure t_IDCodeTable
            Dim IDCODE() As Single
            Dim IDDelay As Byte
            Dim IDDuration As Short
        End Structure

        ''' <summary>
        ''' RADFRQL, RADFRQH and ALGNFREQ use the frequency code described above freqToStr.
        ''' Initialize sets the four strings to "" so string operations on them do not meet Nothing.
        ''' </summary>
        Public Structure t_ReadOnlys
            Dim RADFRQL As Integer
            Dim RADFRQH As Integer
            Dim ALGNFREQ As Integer
            Dim EEDOMYR As Byte
            Dim EEDOMWK As Byte
            Dim FCC_ID As String
            Dim CaseSerialN As String
            Dim MainPCBSerialN As String
            Dim DMR_PCBSerialN As String
        End Structure

        Public Structure t_Hidden
            Dim Password As String
            Dim FINGER As String
            Dim EEDLFW As Integer
        End Structure

        '--- print record of one channel (NewPrint)
        Public Structure t_ConvChnl
            ''' <summary>
            ''' PrintAnalogFreq reads 9999 as a deleted channel. Any other nonzero value is a radio
            ''' table number, mapped through TableFreqStr into FreqTable. 0 means RxFreq and TxFreq
            ''' are printed instead.
            ''' </summary>
            Dim TableFreq As Integer
            Dim RxFreq As Integer
            ''' <summary>
            ''' When this is 0, the TX frequency and encode polarity lines are left out of the
            ''' printout.
            ''' </summary>
            Dim TxFreq As Integer
            Dim NarrowMode As String
            ''' <summary>
            ''' The printout shows this value minus 2.
            ''' </summary>
            Dim SqTight As Integer
            Dim QCEncodePol As Boolean
            Dim QCDecodePol As Boolean
            Dim RXBEEPENA As Boolean
            Dim MonitorLO As Boolean
            Dim TxEnableBeep As Boolean
            Dim BusyChanTXInhibit As Boolean
            Dim ScanResumeDelEN As Boolean
            Dim EncodeANIonPTT As Boolean
            Dim TXPwr As Boolean
            ''' <summary>
            ''' Used as an index into QC_DQC_Table. Values above 51 add a DQC polarity line taken
            ''' from QCDecodePol, and TxSCC pairs with QCEncodePol in the same way.
            ''' </summary>
            Dim RxSCC As Integer
            Dim TxSCC As Integer
            ''' <summary>
            ''' When this is empty, the printout shows "NONE" and skips the RingTone through
            ''' AutoReset flags below. The type printed depends on ChanStruct column 4, not on this
            ''' text.
            ''' </summary>
            Dim DecodeInfo As String
            Dim DecodeGroupCall As String
            Dim DecodeAllCall As String
            ''' <summary>
            ''' When this is not empty, the label comes from ChanStruct column 6. If none of its
            ''' &amp;H10/&amp;H20 bits is set, no encode line is printed at all.
            ''' </summary>
            Dim EncodeInfo As String
            Dim RingTone As Boolean
            Dim Xpond As Boolean
            Dim Decod_w_Subtone As Boolean
            Dim MonTrip As Boolean
            Dim SQ_Chan_Sel As Boolean
            Dim AutoReset As Boolean
        End Structure

        '--- tuning values of the radio (TuningComm)
        Public Structure t_Alignments
            Dim FREF1 As Byte
            Dim DMR_RefFreq As Byte
            Dim PWR_Analog As Byte
            Dim PWR_DMR As Byte
            Dim NVDEV As Byte
            Dim NVQCDEV As Byte
            Dim NQCDEV As Byte
            Dim WQCDEV As Byte
            Dim DigN_DEV As Byte
            Dim DigSN_DEV As Byte
            Dim NDTMFDEV As Byte
            Dim WDTMFDEV As Byte
            Dim DtmfDel As Byte
            Dim DtmfOn As Byte
            Dim DtmfOff As Byte
            Dim DMR_Voice_dev As Byte
            Dim DMR_RSSI_Detect As Byte
            Dim DMR_HANGTIME As Byte
            Dim MODBAL As Byte
            Dim EEBALSLP As Byte
        End Structure

        ''' <summary>
        ''' Shared by every user of TypeDefs, so there is one alignment record for the whole
        ''' program.
        ''' </summary>
        Public currAlignmentData As t_Alignments
        Public chkSel As Integer

        '---------------------------------------------------------------------------
        ' Frequency code of a channel's RX/TX bytes, RADFRQL/H and ALGNFREQ: 16 bits,
        ' high byte first. Codes below &H1000 are frequency-table references (BCD
        ' table number). A real frequency is &H1000 plus a step count from the
        ' bottom of the model's band (VHFmodel), so every code stays below &H8000
        ' (bit 15 is ALGNFREQ's flag):
        '   VHF: 8 codes per 12.5 kHz from 136.7 MHz, one for each point of the
        '        2.5 kHz and 3.125 kHz rasters in it (offsets 0, 2.5, 3.125, 5,
        '        6.25, 7.5, 9.375, 10 kHz); 174 MHz = &H6D40.
        '   UHF: one code per 3.125 kHz from 410 MHz; 480 MHz = &H6780.
        '---------------------------------------------------------------------------
        Private ReadOnly VHFSlotHz() As Integer = {0, 2500, 3125, 5000, 6250, 7500, 9375, 10000}

        ''' <summary>
        ''' Precondition: the code must be at least &amp;H1000, because table references are
        ''' resolved through TableFreqStr and FreqTable instead, as NewPrint does. VHF example:
        ''' &amp;H100B gives n = 11, n \ 8 = 1 block of 12500 Hz, and slot n And 7 = 3 adds 5000 Hz,
        ''' so 136717500 Hz prints as "136.717500". UHF example: &amp;H1010 gives n = 16, and 16 ×
        ''' 3125 = 50000 Hz, so the result is "410.050000". The invariant culture makes the
        ''' separator always ".".
        ''' </summary>
        Public Function freqToStr(ByVal FreqCode As Double) As String
            Dim n As Long = CLng(FreqCode) - &H1000
            Dim Hz As Long
            If VHFmodel Then
                Hz = 136700000 + (n \ 8) * 12500 + VHFSlotHz(CInt(n And 7))
            Else
                Hz = 410000000 + n * 3125
            End If
            Return (Hz / 1000000.0).ToString("0.000000", Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' Inverse of freqToStr. Val reads the leading number of the text in Hz, ignores what
        ''' follows and returns 0 for non-numeric text. VHF picks the nearest slot in the 12.5 kHz
        ''' block. A tie keeps the earlier slot because the tests use strict less-than. A remainder
        ''' nearer to 12500 than to any slot rolls over to slot 0 of the next block.
        ''' </summary>
        Public Function strToFreq(ByVal FreqHz As String) As Integer
            Dim Hz As Long = CLng(Val(FreqHz))
            Dim r As Long
            Dim i As Integer
            Dim best As Integer = 0
            If VHFmodel Then
                ' Expects a frequency at or above 136.7 MHz, which keeps the remainder in
                ' 0..12499. Example: 136717500 gives r = 17500 Mod 12500 = 5000, which matches
                ' slot 3 exactly, so the result is &H1000 + 1 × 8 + 3 = &H100B, round-tripping the
                ' freqToStr example.
                r = (Hz - 136700000) Mod 12500
                For i = 1 To 7
                    If Math.Abs(r - VHFSlotHz(i)) < Math.Abs(r - VHFSlotHz(best)) Then best = i
                Next i
                ' Example: 136712000 gives r = 12000. The nearest slot is 10000, 2000 Hz away, but
                ' 12500 is only 500 Hz away, so the result is &H1000 + (0 + 1) × 8 = &H1008, which
                ' freqToStr reads back as 136.712500.
                If Math.Abs(r - 12500) < Math.Abs(r - VHFSlotHz(best)) Then
                    Return CInt(&H1000 + ((Hz - 136700000) \ 12500 + 1) * 8)
                End If
                Return CInt(&H1000 + ((Hz - 136700000) \ 12500) * 8 + best)
            End If
            ' Hz is whole, so the quotient never lands exactly on .5 and Round just takes the
            ' nearest 3125 Hz step. For example, 410051000 gives 16.32, which rounds to 16, so the
            ' result is &H1010.
            Return CInt(&H1000 + Math.Round((Hz - 410000000) / 3125))
        End Function

        '---------------------------------------------------------------------------
        ' MHz number -> text of the frequency boxes (rounded to 50 Hz first: a Single
        ' table value lies within 16 Hz of its frequency, and 2.5 and 6.25 kHz steps
        ' are whole multiples of 50 Hz)
        '---------------------------------------------------------------------------
        Public Function FormatFreq(ByVal FreqMHz As Double) As String
            ' Example: a table value 155.0125 stored as about 155.01249695 becomes 3100249.94 ×
            ' 1/20000 steps, rounds to 3100250 and prints as "155.012500". Format takes its
            ' decimal separator from the current culture, whereas freqToStr always uses ".".
            Return Format(Math.Round(FreqMHz * 20000) / 20000, "###.000000")
        End Function

        '---------------------------------------------------------------------------
        ' radio table number -> its position in VHF_/UHF_Freq_Table (FreqTable index),
        ' 0 if not found
        '---------------------------------------------------------------------------
        Public Function TableFreqStr(ByVal TableNum As Integer) As Integer
            Dim i As Integer
            Dim tbl() As Byte
            ' VHFmodel picks the table. The search runs from position 0 up, so when a number
            ' appears twice the first position wins.
            If VHFmodel Then tbl = VHF_Freq_Table Else tbl = UHF_Freq_Table
            For i = 0 To UBound(tbl)
                If tbl(i) = TableNum Then Return i
            Next i
            ' A missing number returns the same 0 as a match at position 0, so callers cannot tell
            ' the two apart and FreqTable(0) is used in both cases.
            Return 0
        End Function

        '---------------------------------------------------------------------------
        ' hex text (either case) -> value; invalid -> 0
        '---------------------------------------------------------------------------
        Public Function hex2num(ByVal HexText As String) As Long
            Dim v As Long
            ' HexNumber accepts digits in either case and surrounding white space, but no "0x"
            ' prefix or sign. For example, "1a" gives 26, and "FFFFFFFFFFFFFFFF" gives -1 because
            ' the 16 digits are read as two's complement. More than 16 significant digits
            ' overflow, and overflowing or empty text returns 0.
            If Long.TryParse(HexText, Globalization.NumberStyles.HexNumber, Globalization.CultureInfo.InvariantCulture, v) Then Return v
            Return 0
        End Function

        '---------------------------------------------------------------------------
        ' two hex characters of a radio echo -> 0..255
        '---------------------------------------------------------------------------
        Public Function str2num(ByVal HexText As String) As Integer
            ' Only the low byte is kept. For example, "1FF" gives 511, and And &HFF makes it 255.
            Return CInt(hex2num(HexText) And &HFF)
        End Function

        Public Function BinToBcd(ByVal Value As Integer) As Byte
            ' Keeps the two lowest decimal digits. For example, 47 gives 4 × 16 + 7 = &H47, and
            ' 123 gives &H23 because the hundreds are dropped. A negative value leaves Value Mod
            ' 10 negative, so CByte throws OverflowException.
            Return CByte(((Value \ 10) Mod 10) * 16 + (Value Mod 10))
        End Function

        Public Function BcdToBin(ByVal Bcd As Integer) As Byte
            ' Reads only bits 0..7. For example, &H47 gives 4 × 10 + 7 = 47. Nibbles above 9 are
            ' not rejected: &H1F gives 10 + 15 = 25, and the maximum, &HFF, gives 165, which still
            ' fits a Byte.
            Return CByte(((Bcd >> 4) And &HF) * 10 + (Bcd And &HF))
        End Function

        '---------------------------------------------------------------------------
        ' 9-bit DQC code (may carry &H8000) -> QC_DQC_Table index of the entry whose
        ' digits, read as octal, equal it; 0 if none
        '---------------------------------------------------------------------------
        Public Function DQCIndexFromCode(ByVal Code As Integer) As Integer
            ' Linear search where the first match wins. Only entries after LAST_CTCSS_QC_CODE are
            ' tried, and each must have octal digits from its fifth character on, or
            ' Convert.ToInt32 throws FormatException. Example: &H8013 And &H1FF = 19, which is
            ' octal 23, so it matches an entry whose text from character 5 trims to "23".
            Dim i As Integer
            For i = LAST_CTCSS_QC_CODE + 1 To UBound(QC_DQC_Table)
                If Convert.ToInt32(Trim(Mid(QC_DQC_Table(i), 5)), 8) = (Code And &H1FF) Then Return i
            Next i
            Return 0
        End Function

    End Module

    '-------------------------------------------------------------------------------
    ' The data model: Shared fields = the one storage (see the header)
    '-------------------------------------------------------------------------------
    Public Class RadioData
        Public Shared UserPrefs As t_UserPrefs
        ''' <summary>
        ''' Allocated by Initialize as (channel, 0..9), giving ten raw bytes per channel. NewPrint
        ''' tests bits &amp;H10, &amp;H20 and &amp;H30 of column 4 for decode and of column 6 for
        ''' encode.
        ''' </summary>
        Public Shared ChanStruct(,) As Byte
        ''' <summary>
        ''' Holds 123 entries, 0..122, in MHz. It is indexed by TableFreqStr's result and printed
        ''' through FormatFreq.
        ''' </summary>
        Public Shared FreqTable() As Single
        ''' <summary>
        ''' Has the same bounds as FreqTable, 0..122, so one index serves both tables.
        ''' </summary>
        Public Shared BWTable() As Boolean
        Public Shared ScanInfo As t_ScanInfo
        Public Shared TwoToneTable() As t_TwoToneTable
        Public Shared DecodeInfo() As t_DecodeInfo
        Public Shared EncodeInfo() As t_EncodeInfo
        Public Shared IDCodeTable As t_IDCodeTable
        Public Shared ReadOnlys As t_ReadOnlys
        Public Shared Hidden As t_Hidden

        '---------------------------------------------------------------------------
        ' Name: Initialize
        ' Abstract: clears every record, allocates every array with its bounds,
        '           every string ""
        '---------------------------------------------------------------------------
        Public Shared Sub Initialize()
            ' The records are set to Nothing first, so every scalar field becomes 0 or False and
            ' every array Nothing; the arrays are then allocated. It must run before any array is
            ' read. A second call replaces all arrays and loses their contents.
            Dim i As Integer
            Dim n As Integer = MaxChanStruct
            UserPrefs = Nothing
            ScanInfo = Nothing
            IDCodeTable = Nothing
            ReadOnlys = Nothing
            Hidden = Nothing
            ' Because UserPrefs is a field and not a property, the With block writes straight into
            ' the stored structure.
            With UserPrefs
                .EECust = ""
                .ChanName = New String(n) {}
                .TypeFlag = New Byte(n) {}
                .RadioFlag = New Byte(n) {}
                .RF_TXBeepEn = New Boolean(n) {}
                .RF_TxInhibitEn = New Boolean(n) {}
                .RF_RxRogerBeep = New Boolean(n) {}
                .RF_ScanResumeEn = New Boolean(n) {}
                .RF_MonitorLO_En = New Boolean(n) {}
                .RF_DisRemindRing = New Boolean(n) {}
                .RXFreq = New Byte(n, 1) {}
                .TXFreq = New Byte(n, 1) {}
                .AnaTXFlag = New Byte(n) {}
                .AnaTX_QC = New Byte(n) {}
                .AnaTX_DQC_En = New Boolean(n) {}
                .AnaTX_DQC_Inv = New Boolean(n) {}
                .AnaTX_DQC_MSD = New Byte(n) {}
                .TXInbandANIMode = New Byte(n) {}
                .AnaRXFlag = New Byte(n) {}
                .AnaRX_QC = New Byte(n) {}
                .AnaRX_DQC_En = New Boolean(n) {}
                .AnaRX_DQC_Inv = New Boolean(n) {}
                .AnaRX_DQC_MSD = New Byte(n) {}
                .RXInbandANIMode = New Byte(n) {}
                .AnaSquelch = New Byte(n) {}
                .DMRSquelch = New Byte(n) {}
                .DMR_Flag0 = New Byte(n) {}
                .RepAddress = New Integer(n) {}
                .DMR_Flag2 = New Byte(n) {}
                .DMR_TX_Color_Code = New Byte(n) {}
                .DMR_TX_Contacts = New Byte(n, 5) {}
                .DMR_RX_Contacts = New Byte(n, 5) {}
                .DMR_TX_Prim_Contact = New Byte(n) {}
                .AnaInbandDecodeFlag = New Byte(n) {}
                .AnaInBndDecRingTone = New Boolean(n) {}
                .AnaInBndDecodewSubtone = New Boolean(n) {}
                .AnaInBndDecTranspond = New Boolean(n) {}
                .AnaInBndDecSqOnSelect = New Boolean(n) {}
                .DecodeNoDeEmphsis = New Boolean(n) {}
                .AnaInBndDecGroupCall = New Boolean(n) {}
                .AnaInBndDecAutoReset = New Boolean(n) {}
                .AnaInBndDecAllCall = New Boolean(n) {}
                .Inband_2Tone_DecodeEn = New Byte(n) {}
                .Inband_2Tone_DecodeNumb = New Byte(n) {}
                .Inband_2Tone_Decode1stTone = New Integer(n) {}
                .Inband_2Tone_Dec1stToneDur = New Byte(n) {}
                .Inband_2Tone_Decode2ndTone = New Integer(n) {}
                .Inband_2Tone_Dec2ndToneDur = New Byte(n) {}
                .Inband_2Tone_DecAllcallTone = New Integer(n) {}
                .Inband_2Tone_DecAllcallDur = New Byte(n) {}
                .Inband_DTMF_Selcall_DecNumb = New String(n) {}
                .Inband_DTMF_Selcall_AllCall = New String(n) {}
                .Inband_DTMF_Selcall_GroupCall = New String(n) {}
                .AnaDecResetTime = New Byte(n) {}
                .ANI_DTMFSelcall_Code = New String(n) {}
                .Off_AnaTX_CntlList = New Byte(n, 1) {}
                .MixedChanTX_Mode = New Byte(n) {}
                .MixedChanHangTime = New Byte(n) {}
                ' New String(n) leaves Nothing in every slot, so the string arrays are filled
                ' explicitly. Numeric and Boolean arrays already start at 0 and False.
                For i = 0 To n
                    .ChanName(i) = ""
                    .Inband_DTMF_Selcall_DecNumb(i) = ""
                    .Inband_DTMF_Selcall_AllCall(i) = ""
                    .Inband_DTMF_Selcall_GroupCall(i) = ""
                    .ANI_DTMFSelcall_Code(i) = ""
                Next i

                .Contact_ListName = New String(47) {}
                .Contact_ListType = New Byte(47) {}
                .Contact_ListCode = New Integer(47) {}
                For i = 0 To 47
                    .Contact_ListName(i) = ""
                Next i

                .ControlName = New String(9) {}
                .ControlEnType = New Byte(9) {}
                .ControlEnStDelay = New Byte(9) {}
                .Cntl2ToneTableNum = New Byte(9) {}
                .Cntl2Tone_Enc1stTone = New Integer(9) {}
                .Cntl2ToneEnc1stToneDur = New Byte(9) {}
                .Cntl2Tone_Encode2ndTone = New Integer(9) {}
                .Cntl2ToneEnc2ndToneDur = New Byte(9) {}
                .CntlDTMFselcallCode = New String(9) {}
                For i = 0 To 9
                    .ControlName(i) = ""
                    .CntlDTMFselcallCode(i) = ""
                Next i
            End With

            ' The channel bound comes from MaxChanStruct, like every per-channel array above, so
            ' all channel indexes share one range.
            ChanStruct = New Byte(n, 9) {}
            FreqTable = New Single(122) {}
            BWTable = New Boolean(122) {}
            TwoToneTable = New t_TwoToneTable(8) {}
            DecodeInfo = New t_DecodeInfo(n) {}
            EncodeInfo = New t_EncodeInfo(n) {}
            ' Setting the record arrays to New leaves each element's inner byte arrays Nothing, so
            ' each channel's arrays are allocated here.
            For i = 0 To n
                DecodeInfo(i).DTMFSellDecodeData = New Byte(15) {}
                DecodeInfo(i).DTMF_Group_Data = New Byte(15) {}
                DecodeInfo(i).DTMF_All_Data = New Byte(15) {}
                EncodeInfo(i).DTMFSellData = New Byte(15) {}
            Next i
            IDCodeTable.IDCODE = New Single(15) {}
            With ReadOnlys
                .FCC_ID = ""
                .CaseSerialN = ""
                .MainPCBSerialN = ""
                .DMR_PCBSerialN = ""
            End With
            Hidden.Password = ""
            Hidden.FINGER = ""
        End Sub
    End Class

    ''' <summary>
    ''' Holds no instance state. Members reached through any t_Radio instance are the Shared fields
    ''' of RadioData, so every instance sees the same data.
    ''' </summary>
    Public Class t_Radio
        Inherits RadioData
    End Class

    Public Module Enumerations
        '--- image addresses of the live alignment bytes (EE_* of Globals); the
        '--- two-tone start delay has no EE_ address: it takes the free byte 1791
        Public Enum ALIGNVAL
            ''' <summary>
            ''' The high byte sits at the lower address, matching the high-byte-first frequency
            ''' code.
            ''' </summary>
            ALNFRQH = EE_ALGNFREQ
            ALNFRQL = EE_ALGNFREQ + 1
            FREF1 = EE_RefFreq1
            PWR_Analog = EE_TX_Analog_Pwr
            NDTMFDEV = EE_NB_DTMF_Dev
            NQCDEV = EE_NB_QC_Dev
            NVDEV = EE_NB_Voice_dev
            NVQCDEV = EE_NB_Voice_QC_dev
            DtmfDel = EE_DtmfDel
            DtmfOn = EE_DtmfOn
            DtmfOff = EE_DtmfOff
            DMR_RefFreq = EE_DMR_RefFreq
            PWR_DMR = EE_DMR_TX_Pwr
            DMR_Voice_dev = EE_DMR_Voice_dev
            DMR_RSSI_Detect = EE_DMR_RSSI_Detect
            DMR_HANGTIME = EE_DMR_HANGTIME
            TWOTONEENSTRDEL = 1791
        End Enum

        '--- factory-saved copies = live address + 32
        Public Enum RESETALIGN
            ''' <summary>
            ''' RESETALIGN has no members for the frequency bytes or DMR_RSSI_Detect, so those
            ''' values have no factory-saved counterpart here.
            ''' </summary>
            FREF1 = EE_Saved_RefFreq1
            PWR_Analog = EE_Saved_TX_Analog_Pwr
            NDTMFDEV = EE_Saved_NB_DTMF_Dev
            NQCDEV = EE_Saved_NB_QC_Dev
            NVDEV = EE_Saved_NB_Voice_dev
            NVQCDEV = EE_Saved_NB_Voice_QC_dev
            DtmfDel = EE_Saved_DtmfDel
            DtmfOn = EE_Saved_DtmfOn
            DtmfOff = EE_Saved_DtmfOff
            DMR_RefFreq = EE_Saved_DMR_RefFreq
            PWR_DMR = EE_Saved_DMR_TX_Pwr
            DMR_Voice_dev = EE_Saved_DMR_Voice_dev
            DMR_HANGTIME = EE_Saved_DMR_HANGTIME
            TWOTONEENSTRDEL = 1791 + 32
        End Enum

        '--- values of Globals.NowTuning
        Public Enum TuningParameters
            ''' <summary>
            ''' The values are explicit and not contiguous. A value stored in NowTuning keeps its
            ''' meaning only while these numbers stay unchanged.
            ''' </summary>
            NQCDEV = 5
            NVDEV = 12
            NVQCDEV = 13
            DigN_DEV = 14
            AnalogTXPower = 20
            DigitalTXPower = 21
            SQUELCHHYS = 24
            DMR_RSSI_DETECT = 25
            CS_THRESH = 26
            CODEC_RX_GAIN = 27
            CODEC_TX_GAIN = 28
            DMR_HANGTIME = 29
            NDTMFDEV = 31
            TwoToneEnStartDel = 33
            DtmfDel = 34
            DtmfOn = 35
            DtmfOff = 36
        End Enum

        Public Enum ProcessorIDType
            ''' <summary>
            ''' Each member equals the Globals constant of the same name, so an enum value and a
            ''' Globals constant can be compared directly.
            ''' </summary>
            MOTGR8 = Globals.MOTGR8
            ATMEGA8 = Globals.ATMEGA8
            MOTAP16 = Globals.MOTAP16
            KL25 = Globals.KL25
            KL27 = Globals.KL27
        End Enum
    End Module

    Public Module Constants
        Public Const BIT0 As Byte = &H1
        Public Const BIT1 As Byte = &H2
        Public Const BIT2 As Byte = &H4
        Public Const BIT3 As Byte = &H8
        ''' <summary>
        ''' BIT4 Or BIT5 is the &amp;H30 value that NewPrint tests before &amp;H20 and &amp;H10.
        ''' </summary>
        Public Const BIT4 As Byte = &H10
        Public Const BIT5 As Byte = &H20
        Public Const BIT6 As Byte = &H40
        Public Const BIT7 As Byte = &H80
    End Module

End Namespace

''' <summary>
''' Declared outside the Types namespace. Unqualified ENTER_KEY and BIT0..BIT7 resolve through their
''' own module, with no clash over the shared module name.
''' </summary>
Public Module Constants
    ''' <summary>
    ''' 13 is the Enter key code and the carriage-return character code.
    ''' </summary>
    Public Const ENTER_KEY As Integer = 13
End Module

'-------------------------------------------------------------------------------
' The value RadioData (root namespace, found before the project import)
'-------------------------------------------------------------------------------
Public Module RadioDataValue
    ''' <summary>
    ''' Created when the module is first used. NewPrint's RadioData.ChanStruct and
    ''' RadioData.FreqTable reach the Shared arrays through this instance, and those arrays stay
    ''' Nothing until RadioData.Initialize runs.
    ''' </summary>
    Public RadioData As New Types.t_Radio
End Module

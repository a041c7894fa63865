' Builds the text shown for one radio channel, handles the form's shortcut keys, and fills the
' two-tone table with default entries. MakeConvString reads one row of RadioData.ChanStruct: bytes
' 0–1 hold the Rx frequency, 2–3 the Tx frequency, and 4–5 and 6–7 the Rx and Tx SCC values plus
' tone-type flag bits. It also reads that channel's DecodeInfo and EncodeInfo records, and returns
' everything as an ArrayList of display strings. A zero leading digit in bytes 0–1 means the
' channel points into the VHF or UHF frequency table. A value missing from that table makes the
' method rewrite the channel's bytes. The 2-tone text reads the RadioData.TwoToneTable entries
' that Init_TwoTone_Table fills.
Option Strict Off
Option Explicit On
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.Management

Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Each path adds eight items in this order: Rx frequency, Rx SCC, Tx frequency, Tx SCC, Rx
	''' tone type, Rx details, Tx tone type, Tx details.
	''' </summary>
	Public Function MakeConvString(ByRef Index As Short) As ArrayList
		
		Dim n As String = ""
		
		Dim SCC As String
		Dim Temp1 As String
		Dim PCTemp4 As String = ""
		Dim ParsedTemp As String
		Dim U As Short
		Dim B As Byte

		Temp1 = ""
		SCC = ""
		ParsedTemp = ""
		
		' If any step fails, such as an SCC value past the end of the combo box items, it is
		' skipped and the earlier value of Temp1 or n is shown instead.
		On Error Resume Next
		
		Dim convTextbox As New ArrayList
		
		' Only the table-frequency branch sets TblNumb again, so a direct-frequency channel leaves
		' it at "None".
		TblNumb = "None"

		' Joins the two-digit forms of bytes 0 and 1. With Option Strict Off, the next line
		' compares the first character numerically with 0.
		PCTemp4 = Format(BcdToBin(RadioData.ChanStruct(Index, 0)), "00") & Format(BcdToBin(RadioData.ChanStruct(Index, 1)), "00")
		If Not Strings.Left(PCTemp4, 1) = 0 Then
			' The raw bytes form a big-endian 16-bit value, e.g. &H45,&H12 gives 69*256+18 =
			' 17682.
			Dim TempFreq As Double = (RadioData.ChanStruct(Index, 0) * 256 + RadioData.ChanStruct(Index, 1))
			n = freqToStr(TempFreq) 'Rx Frequency
			' Masking byte 4 with 129 keeps only bits 7 and 0, so the tone-type flags in bits 4–5
			' stay out. Bit 7 set pushes SCCI above 32767 and selects DQC. Example: &H81,&H23
			' gives 33059, And 511 gives 291, and Oct gives "DQC 443". The "00" prefix pads short
			' codes, e.g. 5 becomes "005".
			Dim SCCI As Integer = (((RadioData.ChanStruct(Index, 4) And 129) * 256) + RadioData.ChanStruct(Index, 5))
			
			If SCCI > 32767 Then
				Temp1 = "DQC " & Strings.Right("00" & Oct(SCCI And 511), 3)
			Else
				' Without bit 7, the low byte is converted by BcdToBin and used as an index into
				' the Rx SCC list.
				B = SCCI And 255
				Temp1 = cmbRxScc.Items(BcdToBin(B)) 'Rx SCC
			End If

			convTextbox.Add(n) 'Radio Rx Frequency is 1st column
			convTextbox.Add(Temp1) 'Radio Rx SCC is 2nd column


			' If both Tx bytes are zero, the channel has no Tx frequency, and both Tx columns read
			' "None".
			If RadioData.ChanStruct(Index, 2) <> &H0S Or RadioData.ChanStruct(Index, 3) <> &H0S Then
				TempFreq = (RadioData.ChanStruct(Index, 2) * 256 + RadioData.ChanStruct(Index, 3))
				n = freqToStr(TempFreq) 'Tx Frequency

				SCCI = (((RadioData.ChanStruct(Index, 6) And 129) * 256) + RadioData.ChanStruct(Index, 7))
				If SCCI > 32767 Then
					Temp1 = "DQC " & Strings.Right("00" & Oct(SCCI And 511), 3)
				Else
					B = SCCI And 255
					Temp1 = cmbTxScc.Items(BcdToBin(B)) 'Tx SCC
				End If

				convTextbox.Add(n) 'Radio Tx Frequency is 3rd column
				convTextbox.Add(Temp1) 'Tx Scc is 4th column

			Else

				convTextbox.Add("None") 'Radio Tx Frequency is 3rd column
				convTextbox.Add("None") 'Tx Scc is 4th column
			End If

		Else 'Table Frequency
			' This is a linear search. When nothing matches, U ends one past the last index, which
			' the next test detects.
			If VHFmodel = True Then
				For U = 0 To VHF_Freq_Table.Count - 1
					If Val(PCTemp4) = VHF_Freq_Table(U) Then Exit For
				Next
				If U > VHF_Freq_Table.Count - 1 Then
					' The channel is reset to the first table entry, so RadioData itself changes,
					' not just the text. Example: an entry of 123 formats to "0123" and is stored
					' as BinToBcd(1) and BinToBcd(23).
					MsgBox("Programmed Table Frequency of channel " & (Index + 1).ToString & " is out of range. Table frequency is being changed.", , "Table Number Error!")

					U = 0

					RadioData.ChanStruct(Index, 0) = BinToBcd(CByte(Strings.Left(Format(VHF_Freq_Table(U), "0000"), 2)))
					RadioData.ChanStruct(Index, 1) = BinToBcd(CByte(Strings.Right(Format(VHF_Freq_Table(U), "0000"), 2)))
				End If

			Else
				For U = 0 To UHF_Freq_Table.Count - 1
					If Val(PCTemp4) = UHF_Freq_Table(U) Then Exit For
				Next
				If U > UHF_Freq_Table.Count - 1 Then

					MsgBox("Programmed Table Frequency of channel " & (Index + 1).ToString & " is out of range. Table frequency is being changed.", , "Table Number Error!")

					U = 0

					RadioData.ChanStruct(Index, 0) = BinToBcd(CByte(Strings.Left(Format(UHF_Freq_Table(U), "0000"), 2)))
					RadioData.ChanStruct(Index, 1) = BinToBcd(CByte(Strings.Right(Format(UHF_Freq_Table(U), "0000"), 2)))
				End If
			End If
			

			' U now indexes the matched table entry, or 0 after a reset.
			n = FormatFreq(RadioData.FreqTable(U))
			TblNumb = dot_star_tag(RadioData.FreqTable(U), CByte(RadioData.BWTable(U)), SCC, ParsedTemp)
			' TblNumb is replaced with the two strings passed into dot_star_tag, so that call's
			' return value is not kept.
			TblNumb = SCC & ParsedTemp
			
			Dim SCCI As Integer = (((RadioData.ChanStruct(Index, 4) And 129) * 256) + RadioData.ChanStruct(Index, 5))
			If SCCI > 32767 Then
				Temp1 = "DQC " & Strings.Right("00" & Oct(SCCI And 511), 3)
			Else
				B = SCCI And 255
				Temp1 = cmbRxScc.Items(BcdToBin(B)) 'Rx SCC
			End If

			convTextbox.Add(n) 'Radio Rx Frequency is 1st column
			convTextbox.Add(Temp1) 'Rx Scc is 2nd column

			' In table mode the Tx columns repeat the Rx frequency and Rx SCC.
			convTextbox.Add(n) 'Radio Tx Frequency is 3rd column
			convTextbox.Add(Temp1) 'Tx Scc is 4th column
			
		End If

		' Bits 4 and 5 of byte 4 choose the Rx signalling: both set means Selcall, bit 5 alone
		' DTMF, bit 4 alone 2-Tone, and neither None. The &H30 test must come first, because
		' Selcall would also pass the single-bit tests.
		n = ""
		'RX Decode

		If (RadioData.ChanStruct(Index, 4) And &H30) = &H30 Then
			convTextbox.Add("Selcall")
			n = "Unit "
			'*** SELECALL / DTMF TONE
			For U = 0 To RadioData.DecodeInfo(Index).DTMFSellDecode_NumDigits - 1
				' Each stored digit code is a zero-based index into the symbol string: 0 gives "0"
				' and 13 gives "D". A code past the string's end adds nothing, because Mid then
				' returns an empty string.
				n = n & Mid("0123456789ABCD", RadioData.DecodeInfo(Index).DTMFSellDecodeData(U) + 1, 1)
			Next

			If RadioData.DecodeInfo(Index).GroupCall = True Then
				n = n & vbNewLine & "Group "
				For U = 0 To RadioData.DecodeInfo(Index).DTMF_Group_NumDigits - 1
					n = n & Mid("0123456789ABCD", RadioData.DecodeInfo(Index).DTMF_Group_Data(U) + 1, 1)
				Next
			End If
			If RadioData.DecodeInfo(Index).AllCall = True Then
				n = n & vbNewLine & "All "
				For U = 0 To RadioData.DecodeInfo(Index).DTMF_All_NumDigits - 1
					n = n & Mid("0123456789ABCD", RadioData.DecodeInfo(Index).DTMF_All_Data(U) + 1, 1)
				Next
			End If

		Else
			If (RadioData.ChanStruct(Index, 4) And &H20) = &H20 Then
				convTextbox.Add("DTMF")
				n = "Unit "
				'*** SELECALL / DTMF TONE
				For U = 0 To RadioData.DecodeInfo(Index).DTMFSellDecode_NumDigits - 1
					' The DTMF symbol set extends Selcall's with "*" for code 14 and "#" for code
					' 15.
					n = n & Mid("0123456789ABCD*#", RadioData.DecodeInfo(Index).DTMFSellDecodeData(U) + 1, 1)
				Next
				If RadioData.DecodeInfo(Index).GroupCall = True Then
					n = n & vbNewLine & "Group "
					For U = 0 To RadioData.DecodeInfo(Index).DTMF_Group_NumDigits - 1
						n = n & Mid("0123456789ABCD*#", RadioData.DecodeInfo(Index).DTMF_Group_Data(U) + 1, 1)
					Next
				End If
				If RadioData.DecodeInfo(Index).AllCall = True Then
					n = n & vbNewLine & "All "
					For U = 0 To RadioData.DecodeInfo(Index).DTMF_All_NumDigits - 1
						n = n & Mid("0123456789ABCD*#", RadioData.DecodeInfo(Index).DTMF_All_Data(U) + 1, 1)
					Next
				End If
			ElseIf (RadioData.ChanStruct(Index, 4) And &H10) = &H10 Then
				convTextbox.Add("2-Tone")
				' A table number of 0 means custom tones. Any other value is a 1-based index into
				' TwoToneTable and is shown as U+90, so 1 reads "Table Number 91" and uses entry
				' 0.
				U = RadioData.DecodeInfo(Index).DecodeTableNumber
				If U = 0 Then
					n = "Custom" & vbNewLine
					' With Option Strict Off, a nonzero tone counts as True, so a zero tone omits
					' its frequency while the duration is still printed.
					If RadioData.DecodeInfo(Index).Tone1 Then
						n = n & Conv2ToneFreq(RadioData.DecodeInfo(Index).Tone1) & " Hz, "
					End If
					n = n & Conv2ToneDuration(RadioData.DecodeInfo(Index).Duration1) & " sec"
					If RadioData.DecodeInfo(Index).Tone2 Then
						n = n & vbNewLine & Conv2ToneFreq(RadioData.DecodeInfo(Index).Tone2) & " Hz, "
					End If
					n = n & Conv2ToneDuration(RadioData.DecodeInfo(Index).Duration2) & " sec"
				Else
					n = "Table Number " & (U + 90) & vbNewLine
					' Table durations are stored in 1/32-second units, so 32 shows as 1 second.
					n = n & Math.Round(RadioData.TwoToneTable(U - 1).Tone1, 1) & " Hz, " & Math.Round(RadioData.TwoToneTable(U - 1).Duration1 / 32, 2) & " sec" & vbNewLine
					n = n & Math.Round(CDbl(RadioData.TwoToneTable(U - 1).Tone2), 1) & " Hz, " & Math.Round(RadioData.TwoToneTable(U - 1).Duration2 / 32, 2) & " sec"
				End If
				If RadioData.DecodeInfo(Index).GroupCall = True Then
					n = n & vbNewLine & "Group " & vbNewLine
					If RadioData.DecodeInfo(Index).Tone1 Then
						n = n & Conv2ToneFreq(RadioData.DecodeInfo(Index).Tone1) & " Hz, "
					End If
					n = n & Conv2ToneDuration(RadioData.DecodeInfo(Index).DurationAll) & " sec"
				End If
				If RadioData.DecodeInfo(Index).AllCall = True Then
					n = n & vbNewLine & "All " & vbNewLine
					If RadioData.DecodeInfo(Index).ToneAll Then
						n = n & Conv2ToneFreq(RadioData.DecodeInfo(Index).ToneAll) & " Hz, "
					End If
					n = n & Conv2ToneDuration(RadioData.DecodeInfo(Index).DurationAll) & " sec"
				End If
			Else
				convTextbox.Add("None")
			End If
		End If

		convTextbox.Add(n) 'RX Tone type & Properties

		' TX Encode
		n = ""
		' Tx signalling uses the same bit layout in byte 6, but has no Group or All lines.
		If (RadioData.ChanStruct(Index, 6) And &H30) = &H30 Then
			convTextbox.Add("Selcall")
			n = "Unit "
			'*** SELECALL / DTMF TONE
			For U = 0 To RadioData.EncodeInfo(Index).DTMF_Sel_NumDigits - 1
				n = n & Mid("0123456789ABCD", RadioData.EncodeInfo(Index).DTMFSellData(U) + 1, 1)
			Next
		Else
			If (RadioData.ChanStruct(Index, 6) And &H20) = &H20 Then
				convTextbox.Add("DTMF")
				n = "Unit "
				'*** SELECALL / DTMF TONE
				For U = 0 To RadioData.EncodeInfo(Index).DTMF_Sel_NumDigits - 1
					n = n & Mid("0123456789ABCD*#", RadioData.EncodeInfo(Index).DTMFSellData(U) + 1, 1)
				Next
			ElseIf (RadioData.ChanStruct(Index, 6) And &H10) = &H10 Then
				convTextbox.Add("2-Tone")
				' As on the Rx side, 0 means custom tones and any other value picks entry U-1,
				' shown as U+90.
				U = RadioData.EncodeInfo(Index).TwoToneTable
				If U = 0 Then
					n = "Custom" & vbNewLine
					If RadioData.EncodeInfo(Index).Tone1 Then
						n = n & Conv2ToneFreq(RadioData.EncodeInfo(Index).Tone1) & " Hz, "
					End If
					n = n & Conv2ToneDuration(RadioData.EncodeInfo(Index).Duration1) & " sec"
					If RadioData.EncodeInfo(Index).Tone2 Then
						n = n & vbNewLine & Conv2ToneFreq(RadioData.EncodeInfo(Index).Tone2) & " Hz, "
					End If
					n = n & Conv2ToneDuration(RadioData.EncodeInfo(Index).Duration2) & " sec"
				Else
					n = "Table " & (U + 90) & vbNewLine
					n = n & Math.Round(RadioData.TwoToneTable(U - 1).Tone1, 1) & " Hz, " & Math.Round(RadioData.TwoToneTable(U - 1).Duration1 / 32, 2) & " sec" & vbNewLine
					n = n & Math.Round(CDbl(RadioData.TwoToneTable(U - 1).Tone2), 1) & " Hz, " & Math.Round(RadioData.TwoToneTable(U - 1).Duration2 / 32, 2) & " sec"
				End If
			Else
				convTextbox.Add("None")
			End If
		End If
		

		convTextbox.Add(n) 'TX Tone type & Properties
		MakeConvString = convTextbox
		
	End Function
	''' <summary>
	''' Always returns an empty string, because the trim needs a length of at least 2 and the string
	''' starts empty.
	''' </summary>
	Public Function MakeConvScanString() As String
		
		MakeConvScanString = ""
		If RadioData.ScanInfo.ListLen <> 0 AndAlso Len(MakeConvScanString) >= 2 Then MakeConvScanString = Strings.Left(MakeConvScanString, Len(MakeConvScanString) - 2)
		
	End Function
	
	
	''' <summary>
	''' Tests run in this order: F1 opens help, Alt+F4 closes the form, Ctrl+Shift+Tab switches the
	''' terminal view unless the tune panel is showing, and Esc leaves terminal view if it is
	''' checked. Ctrl+U and Ctrl+T work only while lblComStatus reads "Connected".
	''' </summary>
	Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		'Handle all Global Shortcut Key Events
		
		If e.KeyValue = Keys.F1 Then
			menuHelp.PerformClick()
			Exit Sub
		End If
		
		If e.Alt And e.KeyValue = Keys.F4 Then
			Me.Close()
			Exit Sub
		End If
		
		If e.Control And e.KeyValue = Keys.Control And e.KeyValue = Keys.Tab And Not _menuEdit_0.Enabled = True Then Exit Sub
		
		If e.Control And e.Shift And e.KeyCode = Keys.Tab Then
			If Not pnlTune.Visible Then
				' This passes the terminal menu item as the sender, so the shared click handler
				' acts as if that item was clicked.
				mRadio_Click(mradioTerminal, New EventArgs())
				e.Handled = True
			Else
				Exit Sub
			End If
		End If
		
		If e.KeyValue = Keys.Escape Then
			If mradioTerminal.Checked Then
				mRadio_Click(mradioTerminal, New EventArgs())
			End If
			Exit Sub
		End If
		
		' Refresh repaints the form before the firmware handler runs. e.Handled stops the key from
		' going further.
		If lblComStatus.Text = "Connected" And e.Control And e.KeyCode = Keys.U Then
			Refresh()
			tsmradioFirmware_Click(sender, New EventArgs())
			e.Handled = True
			Exit Sub
		End If
		
		If lblComStatus.Text = "Connected" And e.Control And e.KeyCode = Keys.T Then
			Refresh()
			mEdit_Click(tmsTuneRadio, New EventArgs())
			e.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Fills entries 0–8, which show as table numbers 91–99 in MakeConvString. Each entry has
	''' RingTone and Xpond on, MonTrip off, and durations of 32, which is one second in the
	''' 1/32-second units. Entry 8 pairs entry 0's first tone with entry 1's second tone.
	''' </summary>
	Public Sub Init_TwoTone_Table()
		'init the 2 tone table
		RadioData.TwoToneTable(0).RingTone = True
		RadioData.TwoToneTable(0).MonTrip = False
		RadioData.TwoToneTable(0).Xpond = True
		RadioData.TwoToneTable(0).Tone1 = 330.5
		RadioData.TwoToneTable(0).Duration1 = 32
		RadioData.TwoToneTable(0).Tone2 = 569.1
		RadioData.TwoToneTable(0).Duration2 = 32

		RadioData.TwoToneTable(1).RingTone = True
		RadioData.TwoToneTable(1).MonTrip = False
		RadioData.TwoToneTable(1).Xpond = True
		RadioData.TwoToneTable(1).Tone1 = 349
		RadioData.TwoToneTable(1).Duration1 = 32
		RadioData.TwoToneTable(1).Tone2 = 600.9
		RadioData.TwoToneTable(1).Duration2 = 32

		RadioData.TwoToneTable(2).RingTone = True
		RadioData.TwoToneTable(2).MonTrip = False
		RadioData.TwoToneTable(2).Xpond = True
		RadioData.TwoToneTable(2).Tone1 = 368.5
		RadioData.TwoToneTable(2).Duration1 = 32
		RadioData.TwoToneTable(2).Tone2 = 634.5
		RadioData.TwoToneTable(2).Duration2 = 32

		RadioData.TwoToneTable(3).RingTone = True
		RadioData.TwoToneTable(3).MonTrip = False
		RadioData.TwoToneTable(3).Xpond = True
		RadioData.TwoToneTable(3).Tone1 = 389
		RadioData.TwoToneTable(3).Duration1 = 32
		RadioData.TwoToneTable(3).Tone2 = 669.9
		RadioData.TwoToneTable(3).Duration2 = 32

		RadioData.TwoToneTable(4).RingTone = True
		RadioData.TwoToneTable(4).MonTrip = False
		RadioData.TwoToneTable(4).Xpond = True
		RadioData.TwoToneTable(4).Tone1 = 410.8
		RadioData.TwoToneTable(4).Duration1 = 32
		RadioData.TwoToneTable(4).Tone2 = 707.3
		RadioData.TwoToneTable(4).Duration2 = 32

		RadioData.TwoToneTable(5).RingTone = True
		RadioData.TwoToneTable(5).MonTrip = False
		RadioData.TwoToneTable(5).Xpond = True
		RadioData.TwoToneTable(5).Tone1 = 433.7
		RadioData.TwoToneTable(5).Duration1 = 32
		RadioData.TwoToneTable(5).Tone2 = 746.8
		RadioData.TwoToneTable(5).Duration2 = 32

		RadioData.TwoToneTable(6).RingTone = True
		RadioData.TwoToneTable(6).MonTrip = False
		RadioData.TwoToneTable(6).Xpond = True
		RadioData.TwoToneTable(6).Tone1 = 457.9
		RadioData.TwoToneTable(6).Duration1 = 32
		RadioData.TwoToneTable(6).Tone2 = 788.5
		RadioData.TwoToneTable(6).Duration2 = 32

		RadioData.TwoToneTable(7).RingTone = True
		RadioData.TwoToneTable(7).MonTrip = False
		RadioData.TwoToneTable(7).Xpond = True
		RadioData.TwoToneTable(7).Tone1 = 483.5
		RadioData.TwoToneTable(7).Duration1 = 32
		RadioData.TwoToneTable(7).Tone2 = 832.5
		RadioData.TwoToneTable(7).Duration2 = 32

		RadioData.TwoToneTable(8).RingTone = True
		RadioData.TwoToneTable(8).MonTrip = False
		RadioData.TwoToneTable(8).Xpond = True
		RadioData.TwoToneTable(8).Tone1 = 330.5
		RadioData.TwoToneTable(8).Duration1 = 32
		RadioData.TwoToneTable(8).Tone2 = 600.9
		RadioData.TwoToneTable(8).Duration2 = 32
	End Sub
	
End Class

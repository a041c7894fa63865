' Startup, port setup and menu handling for a radio programming form. Load prepares dialogs,
' tables, the title, print margins and a model combo box with a placeholder entry, turns radio
' menus off, then starts a background USB scan whose FoundUSB event enables the comm menus on the
' form's thread. FindPorts fills AvComPorts and a combo box, and OpenINI reads rcps.ini into
' shared fields, so it needs FindPorts to have set comavail first; FixRCPSfile writes defaults
' when the file is missing or its port is out of range. Picking a model looks it up in RadioList
' and loads its properties and channels, falling back to the placeholder on any failure, while the
' shared Reading flag makes the handler ignore selection changes the code makes itself. The File
' and Edit handlers open, save, print and quit, and switch the tuning panel on or off after
' checking the radio's model and password.
#Region " Imports "

Imports System.IO
Imports System.IO.Ports
Imports System.Threading
Imports System.Management
Imports System.Drawing.Printing




#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Declaration and inits"


#End Region

#Region "Load and Init"

    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim nCurChnl As Integer
        Dim myCommand As String = ""
        CheckOsVersion()
        If True Then
            ' The sixth tab page is taken out unconditionally, so later pages move down one index
            ' and code that reaches pages by index after load sees the shorter list.
            TabControl_Main.Controls.Remove(TabControl_Main.TabPages(5)) 'hides the tuning page for now
        End If
        If ProgramDefaults = False Then     'returns true if "/f" is placed on command line
            cmdFactory.Visible = False
        Else
            cmdFactory.Visible = True
        End If
        If True Then
            pnlTDMAMode.Visible = True    'makes the tdma push button visible
        Else
            pnlTDMAMode.Visible = False
        End If


        RadioData.Initialize()
        ' VB array bounds are upper indexes, so Buf gets 2048 bytes (0 to 2047) and Future gets 13
        ' (0 to 12).
        DestRadio.Buf = New Byte(2047) {}
        DestRadio.Future = New Byte(12) {}

        mradioTerminal.Visible = TerminalWinVis

        ' All three file dialogs first open in the folder the program was started from.
        open_FW_FileDialog.InitialDirectory = System.Windows.Forms.Application.StartupPath
        openFileDialog1.InitialDirectory = System.Windows.Forms.Application.StartupPath
        SaveFileDialog1.InitialDirectory = System.Windows.Forms.Application.StartupPath
        LoadRadioList()

        Init_Freq_Table_NB2()
        Init_TwoTone_Table()
        ' StartThread runs DetectUSB.FindPorts on a second thread. Its FoundUSB handler passes the
        ' menu changes to the form's thread, so they no longer rely on this check being off.
        CheckForIllegalCrossThreadCalls = False


        nCurChnl = 5
        pnlTX_RX_Freq.BringToFront()
        pnlMain2.Visible = False

        If My.Application.Info.Version.MinorRevision > 0 Then
            Me.Text = System.Windows.Forms.Application.ProductName & " ver: " & System.Windows.Forms.Application.ProductVersion & " Beta"
        Else
            Me.Text = System.Windows.Forms.Application.ProductName & " ver: " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build
        End If
        ' The Finally block is empty and there is no Catch, so an exception from CreateDirectory
        ' still leaves Load.
        Try
            If Not Directory.Exists(AppPath) Then
                Dim di As DirectoryInfo = Directory.CreateDirectory(AppPath)
            End If
        Finally
        End Try

        LoadToolTips()  'Set tooltips

        'printing page margins
        Dim setup As PageSettings = PrintDocument1.DefaultPageSettings
        setup.Margins.Left = 50
        setup.Margins.Right = 50
        setup.Margins.Top = 50
        setup.Margins.Bottom = 50
        setup = Nothing

        ' The placeholder is added last and selected, so Items.Count - 1 is its index; the model
        ' handler resets to Count - 1 to return here, and this first selection exits that handler
        ' on the placeholder text.
        cmbType.Items.Add("select model or read radio")
        cmbType.SelectedIndex = cmbType.Items.Count - 1
        cmbTypeLastIndex = cmbType.SelectedIndex

        mfilePageSetup.Enabled = False
        mfilePrintPreview.Enabled = False
        mfilePrint.Enabled = False
        mradioProgram.Enabled = False
        tsmradioFirmware.Enabled = False

        _menuEdit_0.Enabled = False

        ' Menus are disabled before StartThread so that an early FoundUSB from the new thread is
        ' not undone by this call.
        DisableMenusNoComm()
        StartThread()
        LastPW = ""

        cmbType.Focus()
        Me.Refresh()
        Me.Visible = True

    End Sub
    ''' <summary>
    ''' The handler is attached before the thread starts so a port found at once still raises into
    ''' this form; each call makes a new DetectUSB and replaces the form's Thread field.
    ''' </summary>
    Public Sub StartThread()
        Dim d As DetectUSB = New DetectUSB
        AddHandler d.FoundUSB, AddressOf FoundUSBEventHandler
        Thread = New Thread(AddressOf d.FindPorts)
        Thread.Start()
    End Sub

    Public Sub FoundUSBEventHandler()
        ' FoundUSB is raised on the detection thread; BeginInvoke queues EnableMenus_wComm on the
        ' form's thread without making the scan wait for it.
        If Me.InvokeRequired Then
            Me.BeginInvoke(New MethodInvoker(AddressOf EnableMenus_wComm))
        Else
            EnableMenus_wComm()
        End If
    End Sub

#End Region

#Region "Sets up Comm Ports in init file"

    ''' <summary>
    ''' sender is late bound and must expose Items and SelectedIndex; with On Error Resume Next any
    ''' failing step is skipped and the scan goes on.
    ''' </summary>
    Public Function FindPorts(ByVal sender As Object) As Boolean
        ' Routine to scan for available com ports on system.
        ' Placed usable com ports in array.
        ' Put Compports in combo box if combo box exists (sender=combo box)

        ' INPUT -  sender- combobox or computer screen

        ' OUTPUT - return - true if at least one comport is available

        Dim MyReturn As Boolean = False
        Dim ports() As String
        Dim comport As String
        Dim ThisPort As Short
        comavail = False

        On Error Resume Next

        ' Clearing sets all 256 slots to zero, which the listing loop below reads as no port.
        Array.Clear(AvComPorts, 0, 256)  'Clear all items in comport array
        sender.Items.Clear()

        ports = IO.Ports.SerialPort.GetPortNames()      ' load all current com ports in the system into the variable 'ports'
        For Each comport In ports                       ' load items from ports into the array

            ' The text after "COM" is the port number: "COM12" gives "12", stored at
            ' AvComPorts(12); names whose tail is not a number give Val 0 and are skipped.
            If Val(Mid(comport, 4)) > 0 Then
                AvComPorts(Mid(comport, 4)) = Mid(comport, 4)
                comavail = True
                MyReturn = True
            End If
        Next

        ' Listing by index sorts ports numerically, so COM12 and COM3 appear as "COM 3" then "COM
        ' 12" whatever order GetPortNames returned.
        If comavail Then
            ' Every stored port from 1 to the upper bound of AvComPorts is listed.
            For ThisPort = 1 To UBound(AvComPorts)
                If AvComPorts(ThisPort) Then
                    If AvComPorts(ThisPort) Then
                        sender.Items.Add("COM " & AvComPorts(ThisPort))
                    End If
                End If
            Next
        Else
            ' When the system lists no usable names, ports 1 to 50 are probed by opening each in
            ' turn.
            For ThisPort = 1 To 50
                If IsComPortAvailable(ThisPort) Then
                    AvComPorts(ThisPort) = ThisPort
                    sender.Items.Add("COM " & AvComPorts(ThisPort))
                    comavail = True
                    MyReturn = True
                End If
            Next
        End If

        ' With no port found, a single "No Comport Available" item is added and selected so the
        ' box is never empty.
        If Not MyReturn Then
            sender.Items.Add("No Comport Available")
            sender.SelectedIndex = 0

        End If
        Return MyReturn
    End Function
    '
    Public Function IsComPortAvailable(ByVal portNum As Integer) As Boolean
        ' If Open throws, IsOpen stays false and the function returns False; the form's
        ' SerialPort1 is reused with a new PortName and is closed again before returning.
        On Error Resume Next
        Dim fileno As Integer
        Dim myReturn As Boolean = False

        fileno = FreeFile()
        SerialPort1.PortName = "COM" & portNum
        SerialPort1.Open()
        If SerialPort1.IsOpen Then
            myReturn = True
        End If
        SerialPort1.Close()
        Return myReturn
    End Function

    Public Function OpenINI(ByVal sender As Object) As Boolean
        Dim fileno As Integer
        Dim MyReturn As Boolean = True

        ' comavail comes from FindPorts, so that must run first; without ports only the
        ' placeholder item is added.
        If comavail = True Then
            ' Dir$ returns the file name when rcps.ini exists, so a nonzero length means the file
            ' is present.
            If Len(Dir$(MyPath & "\rcps.ini", FileAttribute.Normal)) Then
                fileno = FreeFile()
                FileOpen(fileno, MyPath & "\rcps.ini", OpenMode.Binary, OpenAccess.Default, OpenShare.Default)
                ' Try/Finally closes the file number even if FileGet fails on a short or damaged
                ' file.
                Try
                    FileGet(fileno, IniData)
                Finally
                    FileClose(fileno)
                End Try
                CurrComPort = IniData.CurrComPort
                ' RTrim removes the trailing spaces the stored strings keep after FileGet.
                CurrFingerCode = RTrim(IniData.CurrFingerCode)
                ModelName = RTrim(IniData.ModelName)
                ComSpeed = RTrim(CStr(IniData.ComSpeed))
                iniCfg1 = IniData.iniCfg1
                iniCfg2 = IniData.iniCfg2

                ' A port of 0 or above 256 is treated as bad data and replaced by FixRCPSfile with
                ' the first listed port.
                If CurrComPort = 0 Or CurrComPort > 256 Then
                    FixRCPSfile(sender)
                End If

                ' A saved port still present in AvComPorts is shown as "COM n"; otherwise the
                ' first listed port is selected.
                If AvComPorts(CurrComPort) > 0 Then
                    sender.Text = "COM " & CurrComPort.ToString
                Else
                    sender.SelectedIndex = 0
                End If
            Else
                FixRCPSfile(sender)
            End If

            ' TempIniData receives IniData as it stands after reading or defaulting.
            TempIniData = IniData

            Me.Refresh()
        Else
            sender.Items.Add("No Comport Available")
            sender.SelectedIndex = 0
        End If

        Return MyReturn
    End Function
    Public Sub FixRCPSfile(ByVal sender As Object)
        Dim fileno As Integer

        ' This takes the text after "COM " in the first list item, so "COM 3" gives 3.
        CurrComPort = Mid(sender.Items.Item(0), 5)
        ' These defaults are written back below so the next OpenINI reads them from rcps.ini.
        CurrFingerCode = "ATE"
        ModelName = "DTXM-X60"
        ComSpeed = 38400
        iniCfg1 = 0
        iniCfg2 = 0

        fileno = FreeFile()
        ' Binary mode creates rcps.ini if absent and FilePut writes IniData from the start of the
        ' file.
        FileOpen(fileno, MyPath & "\rcps.ini", OpenMode.Binary, OpenAccess.Default, OpenShare.Default)
        IniData.CurrComPort = CurrComPort
        IniData.CurrFingerCode = CurrFingerCode
        IniData.ModelName = ModelName
        IniData.ComSpeed = ComSpeed
        IniData.iniCfg1 = iniCfg1
        IniData.iniCfg2 = iniCfg2
        FilePut(fileno, IniData)
        FileClose(fileno)
    End Sub
#End Region

#Region "Help Menu"

    Public Sub menuHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles menuHelp.Click


        Dim Msg As String
        Dim ResultError As Integer 'runs the pdf of the manual installed with the programmer
        Dim SMessage As String = Application.StartupPath & "\LANRERO-DMR-PCPS_Programmer.pdf"
        ResultError = StartDoc(SMessage)

        ' Results above 32 are taken as success; lower values pick a message, e.g. 2 reports the
        ' manual's full path as not found.
        If ResultError <= 32 Then ' Find Output
            Select Case ResultError

                Case 2 : Msg = Application.StartupPath & "\LANRERO-DMR-PCPS_Programmer.pdf not found"
                Case 3 : Msg = "Path not found"
                Case 5 : Msg = "Access denied"
                Case 8 : Msg = "Out of memory"
                Case 32 : Msg = "DLL not found"
                Case 26 : Msg = "A sharing violation occurred"
                Case 27 : Msg = "Incomplete or invalid file association"
                Case 28 : Msg = "DDE Time out"
                Case 29 : Msg = "DDE transaction failed"
                Case 30 : Msg = "DDE busy"
                Case 31 : Msg = "No association for file extension"
                Case 11 : Msg = "Invalid EXE file or error in EXE image"
                Case Else : Msg = "Unknown error"

            End Select

            MsgBox(Msg)

        End If
    End Sub
#End Region

#Region "Get radio Model and File names"

    Private Sub cmbType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbType.SelectedIndexChanged

        Dim qq As Short

        ' check to make sure model data files exist for named model
        ' This test is redundent, but left in for extra safety.
        If Reading = True Then Exit Sub
        ' The placeholder needs no model loading, which also stops the resets below from starting
        ' this handler again.
        If cmbType.SelectedItem = "select model or read radio" Then
            Exit Sub
        End If
        ' Entries containing "====" act as list separators and cannot be chosen, so the selection
        ' returns to the placeholder.
        If InStr(cmbType.SelectedItem, "====") <> 0 Then
            cmbType.SelectedIndex = cmbType.Items.Count - 1
            Exit Sub
        End If

        If InStr(cmbType.SelectedItem, "147") <> 0 Then
            MsgBox("That model is not available at this time.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Model not available.")
            cmbType.SelectedIndex = cmbType.Items.Count - 1
            Exit Sub
        End If

        ' ModelDescription is set before the Enabled check, so it changes even when the combo box
        ' is disabled.
        ModelDescription = cmbType.SelectedItem

        If Not cmbType.Enabled Then Exit Sub
        qq = cmbType.SelectedIndex
        ' On success SearchResult indexes the matching RadioList entry; otherwise the placeholder
        ' is restored.
        If SearchByDD_Index(qq) Then
            ModelName = RTrim(RadioList(SearchResult).DefNamePref)
        Else
            cmbType.SelectedIndex = cmbType.Items.Count - 1
            cmbTypeLastIndex = cmbType.SelectedIndex
            Exit Sub
        End If
        If ModelProperties() = False Then
            ' Reading is set around the reset so the reentrant SelectedIndexChanged exits at once,
            ' and cmbTypeLastIndex follows the placeholder.
            Reading = True
            cmbType.SelectedIndex = cmbType.Items.Count - 1
            cmbTypeLastIndex = cmbType.SelectedIndex
            Reading = False
            Exit Sub
        End If

        ' The channel limit is fixed at 20 before Init_Channels builds the channels.
        RadioData.UserPrefs.ChnlLim = 20
        If Init_Channels() = False Then
            Reading = True
            cmbType.SelectedIndex = cmbType.Items.Count - 1
            cmbTypeLastIndex = cmbType.SelectedIndex
            Reading = False
            Exit Sub
        End If

        EnableMenus("mfileOpen")

    End Sub
#End Region

#Region "Print and Print Preview"

    Private Sub PageSetup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mfilePageSetup.Click
        NewPrint.Page_Setup(sender, e)
    End Sub

    Private Sub PrintPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mfilePrintPreview.Click
        NewPrint.Print_Preview(sender, e)
    End Sub

#End Region

#Region "File Menu"

    Public Sub mFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mfileOpen.Click, mfileSave.Click, mfilePrint.Click, mfileQuit.Click
        ' All four File items share this handler and are told apart by their control Name.
        Dim Index As Object = eventSender.name
        Select Case Index
            Case "mfileOpen"
                MyCancel = False
                ' Reading stays True during the load so selection changes made meanwhile return
                ' early from the model handler.
                Reading = True
                If Not Comm.RecallRadioData() Then
                    ' No message is shown when MyCancel is set, and it is cleared again for the
                    ' next attempt.
                    If Not MyCancel Then MsgBox("This doesn't appear to be a valid Radio data file...Please try again.", MsgBoxStyle.Critical, "Invalid Data File")
                    Reading = False
                    MyCancel = False
                    Exit Sub
                End If
                If Not LoadMainFormData() Then 'puts data in form
                    MsgBox("Error loading form data...", MsgBoxStyle.Critical, "Form System Error")
                    Reading = False
                    Exit Sub
                End If

                EnableMenus(eventSender.name)
                Reading = False

            Case "mfileSave"

                ' The current channel is saved first only when no load is running; if SaveChannel
                ' fails nothing is written.
                If Reading = False Then
                    If Not SaveChannel() Then Exit Sub
                End If

                ' The disk write happens only when the output buffer was built; a False from
                ' RadioDataToOutbuf gives no message here.
                If Comm.RadioDataToOutbuf(RadioType, ModelName, fwrev, MemMapId) Then
                    If Not DiskLayer.saveRadioData Then
                        MsgBox("Error saving data file...", MsgBoxStyle.Critical, "File System Error")
                    End If
                End If

            Case "mfilePrint"
                Call NewPrint.mfile_Print(eventSender, eventArgs)

            Case "mfileQuit"
                Me.Close()

        End Select

    End Sub
#End Region

#Region "Edit Menu"

    Public Sub mEdit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmsTuneRadio.Click

        Dim r As String = ""
        Dim FreqStep As Single
        Dim SpegRadioType As Byte

        Dim Index As Object = eventSender.name

        Select Case Index

            Case "tmsTuneRadio"
                ' Checked means the tuning panel is open, so this click closes it and gives the
                ' main panel and menus back.
                If tmsTuneRadio.Checked Then
                    En_Dis_Menus(True, tmsTuneRadio)
                    tmsTuneRadio.Checked = False
                    pnlMain.Visible = True
                    pnlMain.Enabled = True
                    pnlTune.Visible = False
                    pnlTune.Enabled = False
                    pnlMain.BringToFront()
                    Cursor = System.Windows.Forms.Cursors.Default
                Else
                    ' ListenForModel supplies r and SpegRadioType, which are checked against the
                    ' loaded model below.
                    If Not Comm.ListenForModel(SpegRadioType, r, FreqStep, MemMapId) Then
                        Beep()
                        MsgBox("Radio is not detected or is busy! Please wait" & vbCrLf & "before trying again.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "No Radio!")
                        Me.Show()
                        Exit Sub
                    End If

                    If r = "Unrecognized" Then
                        Beep()
                        MsgBox("Radio Model is not recognized!  Update Programmer!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "New Model!")
                        Me.Show()
                        Exit Sub
                    End If

                    ' A different model name or radio type causes a fresh ReadRadio before tuning;
                    ' its result is not checked.
                    If ModelName <> r Or (SpegRadioType <> RadioType) Then
                        'Need to do this for safety.
                        If Not ReadRadio() Then
                        End If
                    End If
                    Comm.Sleep(255)
                    ' A failed password check restores the main view and menus and leaves tuning
                    ' off.
                    If Not Comm.CheckPassword() Then
                        EnableMenus("")
                        Comm.ResetStatusBar()
                        TabControl_Main.Visible = True
                        pnlMain.Visible = True
                        pnlMain.Enabled = True
                        pnlTune.Visible = False
                        pnlTune.Enabled = False
                        Me.Refresh()
                        Exit Sub
                    End If

                    pnlStatus.Visible = True
                    pnlStatus.Enabled = True
                    LabelStatus.Text = "Reading Tune Data"
                    If TuningComm.ReadAlignmentData() Then
                        ' OldValue is cleared before Align_Load fills the fields, then takes the
                        ' number in rtbFreqAdj, e.g. "12.5" gives 12.5.
                        OldValue = ""
                        Align_Load() 'get tune data
                        OldValue = Val(rtbFreqAdj.Text)

                        ' The menus are turned off and the item checked only after alignment data
                        ' was read, so a failed read leaves the main panel active.
                        En_Dis_Menus(False, tmsTuneRadio)
                        tmsTuneRadio.Checked = True
                        pnlMain.Enabled = False
                        pnlTune.Enabled = True
                        pnlTune.Visible = True
                        pnlTune.BringToFront()
                        cmdFreq.Focus()
                        Cursor = System.Windows.Forms.Cursors.Default
                    End If
                End If
        End Select
    End Sub

#End Region

#Region " Misc radio routines"

    Private Sub En_Dis_Menus(ByVal En_Dis As Boolean, ByVal tsmItem As System.Windows.Forms.ToolStripItem)
        'En_Dis = True if enabling
        'tsmItem - The menu item clicked to start this function

        Dim myName As String = tsmItem.Name

        ' Each case changes only the menus that conflict with the mode started by tsmItem.
        Select Case myName

            Case "tmsTuneRadio"
                mfileOpen.Enabled = En_Dis
                mfilePageSetup.Enabled = En_Dis
                mfilePrintPreview.Enabled = En_Dis
                mfilePrint.Enabled = En_Dis
                _menuRadio_0.Enabled = En_Dis

            Case "mradioTerminal"
                mfileOpen.Enabled = En_Dis
                mfilePageSetup.Enabled = En_Dis
                mfilePrintPreview.Enabled = En_Dis
                mfilePrint.Enabled = En_Dis
                If En_Dis Then
                    mradioTerminal.Checked = False
                Else
                    mradioTerminal.Checked = True

                End If
        End Select

        ' Comm menus are enabled only while connected and enabling; disabling turns them all off
        ' whatever the connection state.
        If lblComStatus.Text = "Connected" And En_Dis Then
            mradioRead.Enabled = En_Dis

            ' Without Radio_Read, mradioProgram and _menuEdit_0 keep their current state instead
            ' of being enabled.
            If Radio_Read Then mradioProgram.Enabled = En_Dis

            tsmradioFirmware.Enabled = En_Dis

            ' The DMR firmware item needs DigitalBoard and is otherwise forced off even when
            ' enabling.
            If DigitalBoard Then
                tsmDMR_Firmware.Enabled = En_Dis
            Else
                tsmDMR_Firmware.Enabled = False
            End If
            If Radio_Read Then _menuEdit_0.Enabled = En_Dis

        Else
            mradioRead.Enabled = False
            mradioProgram.Enabled = False
            tsmradioFirmware.Enabled = False
            _menuEdit_0.Enabled = False
            tsmradioFirmware.Enabled = False
            tsmDMR_Firmware.Enabled = False
        End If

    End Sub

#End Region

End Class

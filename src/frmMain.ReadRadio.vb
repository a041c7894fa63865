' Reads a radio's settings into the main form and handles form closing and detection of the
' Windows version. ReadRadio runs a fixed sequence: detect the model through Comm.ListenForModel,
' reject an unrecognized model, pass CheckPassword and ModelProperties, then read the data with
' Comm.readCurrRadioData and show it with LoadMainFormData. Each failed step shows a message or
' returns early, and restores the cursor, status bar and menus. The steps share form-level state,
' such as the Reading flag, ModelName, fwrev, MemMapId and Radio_Read. StartDoc hands a file to
' the shell, and CheckOsVersion turns the OS version string into a short name.
#Region "Options"

Option Explicit On
Imports System.IO.Ports
Imports System.IO
Imports System.Console
Imports System.Management  'included for serial port event handeling
#End Region
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Public WithEvents lblICID As System.Windows.Forms.Label
    Public WithEvents lblDMR_PCB_SerialN As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents lblEEDOM2 As System.Windows.Forms.Label
    Public WithEvents lblICID2 As System.Windows.Forms.Label
    Public WithEvents lblMainPCB_SerialN2 As System.Windows.Forms.Label
    Public WithEvents lblFCCID2 As System.Windows.Forms.Label
    Public WithEvents lblDMR_PCB_SerialN2 As System.Windows.Forms.Label
    Public WithEvents lblSERIALN2 As System.Windows.Forms.Label
    Public WithEvents lbl_DMR_FWRev2 As System.Windows.Forms.Label
    Public WithEvents lblFWRev2 As System.Windows.Forms.Label
    Public WithEvents lblMinFreq2 As System.Windows.Forms.Label
    Public WithEvents lblAlignFreq2 As System.Windows.Forms.Label
    Public WithEvents lblMaxFreq2 As System.Windows.Forms.Label
    Public WithEvents chkDisableRingToneEnable As System.Windows.Forms.CheckBox
    Public WithEvents chkDecode_wDe_Emphasis As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' The desktop window is passed as the owner, and the "Open" verb runs the file's default
    ''' action.
    ''' </summary>
    Function StartDoc(ByRef DocName As String) As Integer
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' Opens the specified document in its associated application.
        ' Returns the associated application's instance handle.
        ' Returns a value less than 32 if this function fails (Out Of Memory, or File Not Found).
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Return ShellExecute(GetDesktopWindow(), "Open", DocName, "", "", 1) 'SW_SHOW'
    End Function

    Public Function ReadRadio() As Boolean
        '---------------------------------------------
        ' Reads the complete memory map for the radio
        '---------------------------------------------
        Dim retcode As Boolean
        Dim model As String = ""
        Dim radioModelId As Byte
        Dim radioFwRev As Single
        ' Reading stays True while a read is in progress. It is cleared when the read completes,
        ' or when detection, the model check, the password check or the data read fails.
        ReadRadio = False
        Reading = True
        ' The message and title go into form-level fields before detection, so they are ready for
        ' the "no radio" box below.
        msgtext = "Radio is not detected or is busy! Please wait" + Chr(13) + Chr(10) _
            + "before trying again."
        msgtitle = "No Radio!"
        Call DisableMenus()

        ' Detection must come first, because model and radioFwRev are compared and stored after it
        ' returns.
        If Not (Comm.ListenForModel(radioModelId, model, radioFwRev, MemMapId)) Then
            Beep()
            MsgBox(msgtext, MsgBoxStyle.Critical, msgtitle)
            Me.Show()
            ResetStatusBar()
            EnableMenus("")
            Me.Cursor = Cursors.Default
            Reading = False
            Exit Function
        Else 'we got a radio model 
            ' A radio that is detected but whose model is reported as "Unrecognized" stops the
            ' read before any data is copied.
            If model = "Unrecognized" Then 'User needs to update programmer!
                Beep()
                MsgBox("Radio Model is not recognized!  Update Programmer!", MsgBoxStyle.Critical, "New Model!")
                Reading = False
                Me.Show()
                ResetStatusBar()
                Me.Cursor = Cursors.Default
                EnableMenus("")
                Exit Function
            End If
            'Now start copying data into the form fields

            'setup file menu item
            ModelName = model
            fwrev = radioFwRev
            ' When the password check fails, only the File and Radio menus are turned back on, and
            ' the read ends without loading data.
            If Not CheckPassword() Then
                _menuFile_0.Enabled = True
                _menuRadio_0.Enabled = True
                ResetStatusBar()
                Me.Cursor = Cursors.Default
                Me.Refresh()
                Reading = False
                Exit Function
            End If
            If Not (ModelProperties()) Then
                Me.Show()
                ResetStatusBar()
                Me.Cursor = Cursors.Default
                EnableMenus("")
                Exit Function
            Else
                'set up model dropdown and program buttons
                pnlType.Enabled = False
                ' The model drop-down moves to this model's entry in RadioList, and the index is
                ' saved in cmbTypeLastIndex. The type panel is disabled so the model can't be
                ' changed here.
                cmbType.SelectedIndex = RadioList(SearchResult).DropDownPos
                cmbTypeLastIndex = cmbType.SelectedIndex
                'set up start button
                pnlStatus.Visible = True
                pnlStatus.Enabled = True
                LabelStatus.Text = "Reading Radio"
                ' The form is filled only when the whole read succeeds. On failure, no form data
                ' is loaded.
                retcode = Comm.readCurrRadioData()
                If retcode Then
                    LoadMainFormData()
                    TabControl_Main.Focus()
                Else
                    MsgBox("Error reading radio.", , "Error Reading Radio.")
                    ResetStatusBar()
                    Me.Cursor = Cursors.Default
                    EnableMenus("")
                    Reading = False
                    Exit Function
                End If
                ' After a full read, the Program, File, Edit and Radio menus are enabled. Both the
                ' return value and Radio_Read become True.
                WaitForModel = False
                Call EnableMenus("mradioRead")
                mradioProgram.Enabled = True
                _menuFile_0.Enabled = True
                _menuEdit_0.Enabled = True
                _menuRadio_0.Enabled = True
                Reading = False
                pnlType.Enabled = False
                ReadRadio = True
                Radio_Read = True

            End If
        End If
    End Function

    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' When the status shows "Dis-Connected", both port indices are set to -1 and the form
        ' closes without touching SerialPort1.
        If lblComStatus.Text = "Dis-Connected" Then
            CurrComPort = -1
            USBComPort = -1
            Application.DoEvents()
            Exit Sub
        End If
        ' If tuning is active, the exit button's handler runs first.
        If tmsTuneRadio.Checked Then
            cmdExit.PerformClick()
        End If
        ' Any error from closing the port is ignored, so closing the form is never blocked.
        Try
            SerialPort1.Close()
        Catch ex As Exception
        Finally
            'do anything to close interface!
        End Try
    End Sub

    Private Sub CheckOsVersion()
        Dim strOperatingSystem As String
        Dim Is64BitOs As String
        Dim dblOsVersion As Double

        strOperatingSystem = Environment.OSVersion.ToString()
        Is64BitOs = Environment.Is64BitOperatingSystem.ToString()
        ' The four characters starting three places after "NT" are read as a number. For example,
        ' "Microsoft Windows NT 6.1.7601 Service Pack 1" gives "6.1.", which Val reads as 6.1, so
        ' the result is "7".
        dblOsVersion = Val(Mid(strOperatingSystem, InStr(strOperatingSystem, "NT") + 3, 4))
        If dblOsVersion >= 10 Then
            CurrentOsVersion = "10"
        ElseIf dblOsVersion >= 6.2 And dblOsVersion < 6.4 Then
            If dblOsVersion = 6.2 Then
                CurrentOsVersion = "8"
            Else
                CurrentOsVersion = "8"
            End If
        ElseIf dblOsVersion >= 6.1 And dblOsVersion < 6.2 Then
            CurrentOsVersion = "7"
        ElseIf dblOsVersion >= 6.0 And dblOsVersion < 6.1 Then
            CurrentOsVersion = "Vista"
        ElseIf dblOsVersion >= 5.1 And dblOsVersion < 6.0 Then
            CurrentOsVersion = "XP"
        End If
    End Sub

End Class

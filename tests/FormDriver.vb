'---------------------------------------------------------------------------------------
'--- Drives the program's form as a user would, for every test: the form, File > Open and
'--- File > Save past their dialogs, the model list, the user's events and the dialogs
'---------------------------------------------------------------------------------------
Public Module FormDriver

    '--- the default instance the program's modules use
    Public ReadOnly Property Frm As frmMain
        Get
            Return Global.LANRADOR.My.MyProject.Forms.frmMain
        End Get
    End Property

    Public Function ShowForm() As frmMain
        Frm.Show()
        Application.DoEvents()
        Return Frm
    End Function

    '--- a model's default file, shipped beside the program
    Public Function DefaultFile(ByVal Model As Short) As String
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, RTrim(CStr(RadioList(Model).DefNamePref)) & "_default.rdf")
    End Function

    '--- chooses a model in the model list, which loads its default file
    Public Sub ChooseModel(ByVal Model As Short)
        Frm.Show()
        Frm.pnlType.Enabled = True          ' the model list as at start (a radio read locks it)
        Frm.cmbType.SelectedIndex = RadioList(Model).DropDownPos
        Application.DoEvents()
        Assert.Equal(RTrim(CStr(RadioList(Model).DefNamePref)), ModelName)
    End Sub

    '--- File > Open as mfileOpen does it once its dialog gave the name
    Public Sub OpenFile(ByVal FileName As String)
        Reading = True
        Assert.True(DiskLayer.readData(RadioData, FileName))
        Assert.True(Comm.InBuftoRadioData(Comm.inbuf))
        Assert.True(Frm.LoadMainFormData())
        Frm.EnableMenus("mfileOpen")
        Reading = False
    End Sub

    '--- File > Save as mfileSave does it (into FileName, if given); returns the image saved
    Public Function SaveFile(Optional ByVal FileName As String = Nothing) As Byte()
        Assert.True(Comm.RadioDataToOutbuf(RadioType, ModelName, fwrev, MemMapId))
        If FileName IsNot Nothing Then Assert.True(DiskLayer.writeData(RadioData, FileName))
        Return CType(Comm.outBuf.Clone(), Byte())
    End Function

    '--- File > Save to a file, then File > Open of it; returns the image saved
    Public Function Reopen() As Byte()
        Dim FileName As String = Path.Combine(Path.GetTempPath(), "lanrador-test.rdf")
        Reopen = SaveFile(FileName)
        RadioData.Initialize()
        OpenFile(FileName)
        Application.DoEvents()
    End Function

    '--- calls one of the form's own handlers (most are Private)
    Public Sub Handler(ByVal Name As String, ByVal Sender As Object, Optional ByVal e As EventArgs = Nothing)
        Try
            GetType(frmMain).GetMethod(Name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).Invoke(Frm, {Sender, If(e, EventArgs.Empty)})
        Catch ex As Reflection.TargetInvocationException
            Throw ex.InnerException
        End Try
    End Sub

    '--- a user's click or key, raised through the control's own event
    Public Sub Raise(ByVal Ctl As Control, ByVal OnName As String, ByVal Args As EventArgs)
        Ctl.GetType().GetMethod(OnName, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, {Args.GetType()}, Nothing).Invoke(Ctl, {Args})
    End Sub

    '--- a click on a row of the channel grid
    Public Sub SelectChannel(ByVal Row As Integer)
        Frm.dgvChSelect.CurrentCell = Frm.dgvChSelect.Rows(Row).Cells(0)
        Handler("dgvChSelect_Click", Frm.dgvChSelect)
    End Sub

    '--- the user picks a channel type from the list
    Public Sub ChangeType(ByVal Index As Integer)
        Handler("cbChanType_MouseDown", Frm.cbChanType, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Frm.cbChanType.SelectedIndex = Index
    End Sub

    '--- the user types Text into a box and presses Enter
    Public Sub TypeEnter(ByVal Box As RichTextBox, ByVal Text As String)
        Raise(Box, "OnEnter", EventArgs.Empty)
        Box.Text = Text
        Raise(Box, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Raise(Box, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
    End Sub

    '--- lets the form work until Done, at most 10 s
    Public Function WaitFor(ByVal Done As Func(Of Boolean)) As Boolean
        Dim Start As Date = Now
        Do Until Done() Or (Now - Start).TotalSeconds > 10
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return Done()
    End Function

    '--- while the returned timer runs, each dialog that shows over the form goes to Answer
    Public Function Watch(ByVal Answer As Action(Of Form)) As Timer
        Dim T As New Timer With {.Interval = 100}
        AddHandler T.Tick, Sub()
                               Dim Dialog As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(F) F.Visible)
                               If Dialog IsNot Nothing AndAlso Dialog IsNot Frm Then Answer(Dialog)
                           End Sub
        T.Start()
        Return T
    End Function

    '--- answers the next dialog that shows: Change runs on it, then it closes with OK
    Public Sub Answer(ByVal Change As Action(Of Form))
        Dim T As Timer = Nothing
        T = Watch(Sub(Dialog)
                      T.Stop()
                      Change(Dialog)
                      Accept(Dialog)
                  End Sub)
    End Sub

    Public Sub Accept(ByVal Dialog As Form)
        If Dialog.AcceptButton Is Nothing Then Dialog.Close() Else Dialog.AcceptButton.PerformClick()
    End Sub

End Module

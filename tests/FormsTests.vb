'---------------------------------------------------------------------------------------
'--- The radio personality and radio ID dialogs, opened by their frmMain handlers on a
'--- file loaded from disk
'---------------------------------------------------------------------------------------

Public Class FormsTests

    '--- the program's form with a model's default file loaded as File > Open loads it
    Private Shared Function FormWithFile() As frmMain
        Dim Form As frmMain = LANRADOR.My.MyProject.Forms.frmMain
        Form.Show()
        Application.DoEvents()
        Assert.True(DiskLayer.readData(RadioData, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LANRERO-177DMR_default.rdf")))
        Assert.True(Comm.InBuftoRadioData(Comm.inbuf))
        Assert.True(Form.LoadMainFormData())
        Return Form
    End Function

    '--- runs a frmMain handler that shows a dialog; reads the dialog's texts while it shows and
    '--- closes it with its button
    Private Shared Function TextsOfDialog(ByVal Form As frmMain, ByVal Handler As String) As Dictionary(Of String, String)
        Dim Texts As New Dictionary(Of String, String)
        Dim T As New Timer With {.Interval = 300}
        AddHandler T.Tick, Sub()
                               Dim Dialog As Form = Application.OpenForms.Cast(Of Form).Last(Function(F) F.Visible)
                               If Dialog Is Form Then Exit Sub
                               T.Stop()
                               For Each C As Control In Dialog.Controls
                                   Texts(C.Name) = C.Text
                               Next
                               CType(Dialog.AcceptButton, Button).PerformClick()
                           End Sub
        T.Start()
        GetType(frmMain).GetMethod(Handler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Form, {Nothing, EventArgs.Empty})
        Return Texts
    End Function

    <Fact>
    Public Sub PersonalityShowsLoadedModel()
        Dim Texts = TextsOfDialog(FormWithFile(), "tsmRadioPersonality_Click")
        Assert.Equal("LANRERO-177DMR", Texts("lblModelName"))
        Assert.StartsWith("LANRERO-177DMR", Texts("lblModelDesc"))
        Assert.Equal(FormatNumber(fwrev, 2), Texts("lblFWRev"))
        Assert.Equal("VHF", Texts("lblBand"))
    End Sub

    <Fact>
    Public Sub RadioIDShowsLoadedReadOnlyValues()
        Dim Texts = TextsOfDialog(FormWithFile(), "tsmRadioID_Click")
        Assert.Equal("136.700000 MHz", Texts("lblMinFreq"))
        Assert.Equal("174.000000 MHz", Texts("lblMaxFreq"))
        Assert.Equal("155.000000 MHz", Texts("lblAlignFreq"))
        Assert.Equal("00 week 0", Texts("lblEEDOM"))
    End Sub

End Class

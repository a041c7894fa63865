'---------------------------------------------------------------------------------------
'--- The radio personality and radio ID dialogs, opened by their frmMain handlers on a
'--- file loaded from disk
'---------------------------------------------------------------------------------------

Public Class FormsTests

    '--- with a model's default file loaded as File > Open loads it, runs a frmMain handler that
    '--- shows a dialog; reads the dialog's texts while it shows and closes it with its button
    Private Shared Function TextsOfDialog(ByVal Name As String) As Dictionary(Of String, String)
        Dim Texts As New Dictionary(Of String, String)
        ShowForm()
        OpenFile(DefaultFile(LANRERO177DMR))
        Answer(Sub(Dialog)
                   For Each C As Control In Dialog.Controls
                       Texts(C.Name) = C.Text
                   Next
               End Sub)
        Handler(Name, Nothing)
        Return Texts
    End Function

    <Fact>
    Public Sub PersonalityShowsLoadedModel()
        Dim Texts = TextsOfDialog("tsmRadioPersonality_Click")
        Assert.Equal("LANRERO-177DMR", Texts("lblModelName"))
        Assert.StartsWith("LANRERO-177DMR", Texts("lblModelDesc"))
        Assert.Equal(FormatNumber(fwrev, 2), Texts("lblFWRev"))
        Assert.Equal("VHF", Texts("lblBand"))
    End Sub

    <Fact>
    Public Sub RadioIDShowsLoadedReadOnlyValues()
        Dim Texts = TextsOfDialog("tsmRadioID_Click")
        Assert.Equal("136.700000 MHz", Texts("lblMinFreq"))
        Assert.Equal("174.000000 MHz", Texts("lblMaxFreq"))
        Assert.Equal("155.000000 MHz", Texts("lblAlignFreq"))
        Assert.Equal("00 week 0", Texts("lblEEDOM"))
    End Sub

End Class

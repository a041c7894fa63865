'---------------------------------------------------------------------------------------
'--- The start: frmMain opens with its model list, the placeholder last, the factory
'--- button hidden without "/f"
'---------------------------------------------------------------------------------------
Public Class StartTests

    <Fact>
    Public Sub MainFormOpensWithModelList()
        Dim Form As frmMain = ShowForm()
        Assert.Equal(9, Form.cmbType.Items.Count)
        Assert.Equal("select model or read radio", Form.cmbType.Items(8))
        Assert.Equal(LANRERO177DMR_STR, Form.cmbType.Items(0))
        Assert.False(Form.cmdFactory.Visible)
    End Sub

End Class

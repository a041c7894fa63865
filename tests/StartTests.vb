'---------------------------------------------------------------------------------------
'--- The start: frmMain opens with its model list and no radio connected
'---------------------------------------------------------------------------------------
Public Class StartTests

    <Fact>
    Public Sub MainFormOpensWithModelListAndNoConnection()
        Dim Form As frmMain = Global.LANRADOR.My.MyProject.Forms.frmMain
        Form.Show()
        Application.DoEvents()
        Assert.Equal("Dis-Connected", Form.lblComStatus.Text)
        Assert.Equal("select model or read radio", Form.cmbType.Text)
        Assert.True(Form.cmbType.Items.Count > 1)
        Assert.False(Form.mradioProgram.Enabled)
    End Sub

End Class

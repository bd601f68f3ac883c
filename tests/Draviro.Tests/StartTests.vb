Public Class StartTests
    <Fact>
    Public Sub ProgramStartsWithConnectionTabAndAdapterPort()
        StartSensor()
        StartProgram()
        Assert.Equal({"TabCommSettings"}, App.MainTabControl.TabPages.Cast(Of TabPage).Select(Function(Page) Page.Name).ToArray())
        Assert.Equal("COM3", App.Com_Combo_Comport.SelectedItem)
        Assert.Equal(Text("message022"), App.Root_MeasureIndicator.Text)
        Assert.Empty(Messages)
    End Sub
End Class

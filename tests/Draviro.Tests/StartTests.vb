Imports Xunit.Abstractions

<Assembly: TestCollectionOrderer("Draviro.Tests.StartFirst", "Draviro.Tests")>

Public Class StartTests
    <Fact>
    Public Sub ProgramStartsWithConnectionTabAndAdapterPort()
        ' The sensor is started before the program.
        StartSensor()
        StartProgram()
        ' At startup the tab control holds exactly one page, the connection settings tab.
        Assert.Equal({"TabCommSettings"}, App.MainTabControl.TabPages.Cast(Of TabPage).Select(Function(Page) Page.Name).ToArray())
        Assert.Equal("COM3", App.Com_Combo_Comport.SelectedItem)
        Assert.Equal(Text("message022"), App.Root_MeasureIndicator.Text)
        ' Startup must not have produced any messages.
        Assert.Empty(Messages)
    End Sub
End Class

''' <summary>Runs the start test first: the program starts once in a test run.</summary>
Public Class StartFirst
    Implements ITestCollectionOrderer

    Public Function OrderTestCollections(TestCollections As IEnumerable(Of ITestCollection)) As IEnumerable(Of ITestCollection) Implements ITestCollectionOrderer.OrderTestCollections
        ' The key is False for names containing "StartTests", and False sorts before True, so
        ' those collections run first. OrderBy is stable, so the others keep their incoming order.
        Return TestCollections.OrderBy(Function(Collection) Not Collection.DisplayName.Contains("StartTests"))
    End Function
End Class

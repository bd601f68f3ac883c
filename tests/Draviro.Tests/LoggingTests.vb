Imports Draviro

Public Class LoggingTests
    Inherits ProgramTest
    ''' <summary>
    ''' Logs go to a folder named logs under the working folder.
    ''' </summary>
    Private ReadOnly Folder As String = IO.Path.Combine(Environment.CurrentDirectory, "logs")

    Public Sub New()
        If IO.Directory.Exists(Folder) Then IO.Directory.Delete(Folder, True)
        IO.Directory.CreateDirectory(Folder)
    End Sub

    Public Overrides Sub Dispose()
        ' Logging is unticked before the base Dispose disconnects, so the next test does not start
        ' with it on.
        App.DataExp_CheckBox_EnableLogging.Checked = False
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' The queued path fills the folder browser, which the harness tells apart from the open and
    ''' save dialogs.
    ''' </summary>
    Private Sub ChooseFolder(Prefix As String)
        App.DataExp_TextBox_Filename.Text = Prefix
        FileAnswers.Enqueue(Folder)
        Click(App.DataExp_Button_ChooseDir)
    End Sub

    <Fact>
    Public Sub LoggingWritesANumberedFileWithAHeaderAndOneLinePerSample()
        Connect()
        ChooseFolder("run")
        App.DataExp_CheckBox_EnableLogging.Checked = True
        App.Measure_UpDown_TimeBase.Value = 1
        Click(App.Button_RunStart)
        Assert.True(App.Measure_Label_DataLoggingActive.Visible)
        Pump(3500)
        Click(App.Button_RunStop)
        Dim Lines As String() = IO.File.ReadAllLines(IO.Path.Combine(Folder, "run0001.csv"))
        ' About 3.5 seconds of samples plus the header, with slack for timing.
        Assert.InRange(Lines.Length, 3, 6)
        Assert.Equal(Lines(0).Split(";"c).Length, Lines(2).Split(";"c).Length)
        Assert.Contains("""NTU""", Lines(0))
        ' Only the opening quote and first character of the temperature are checked, because the
        ' value may change between the sample and this read.
        Assert.Contains("""" & ConstructFieldValue(PT1000Temp, ModBusArray(PT1000Temp.Pointer).AsShort).Substring(0, 1), Lines(2))
    End Sub

    <Fact>
    Public Sub AnEmptyFolderOrNameUnticksLoggingWithAMessage()
        App.DataExp_TextBox_Directory.Text = ""
        App.DataExp_TextBox_Filename.Text = "run"
        App.DataExp_CheckBox_EnableLogging.Checked = True
        Assert.False(App.DataExp_CheckBox_EnableLogging.Checked)
        Assert.Equal({Text("message023", "", "run")}, Messages)
    End Sub

    <Fact>
    Public Sub TheNextFileNumberFollowsTheHighestAndTheColumnsFollowTheTickedBoxes()
        Connect()
        ChooseFolder("run")
        ' Files 7 and 3 exist, so the next file is 8: one above the highest number, not the count
        ' and not the first gap.
        IO.File.WriteAllText(IO.Path.Combine(Folder, "run0007.csv"), "")
        IO.File.WriteAllText(IO.Path.Combine(Folder, "run0003.csv"), "")
        App.DataExp_CheckBox_Temp.Checked = False
        App.DataExp_CheckBox_Switch.Checked = True
        ' Opening and writing are called directly, and the writer is closed before the file is
        ' read.
        LogFileWriter = OpenDataExportFile()
        WriteLogFile(True)
        LogFileWriter.Close()
        ' Restores the tick, so later tests see the temperature column again.
        App.DataExp_CheckBox_Temp.Checked = True
        Dim Header As String = IO.File.ReadAllText(IO.Path.Combine(Folder, "run0008.csv"))
        Assert.DoesNotContain(Text("message034"), Header)
        Assert.Contains(Text("message035"), Header)
    End Sub
End Class

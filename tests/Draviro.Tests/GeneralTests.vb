Imports System.Reflection
Imports Draviro

Public Class GeneralTests
    Inherits ProgramTest

    ''' <summary>
    ''' The language setting persists between tests, so it is set back to English before the base
    ''' cleanup runs.
    ''' </summary>
    Public Overrides Sub Dispose()
        Draviro.My.Settings.Language = "English"
        MyBase.Dispose()
    End Sub

    Private Function Pages() As String()
        Return App.MainTabControl.TabPages.Cast(Of TabPage).Select(Function(Page) Page.Name).ToArray()
    End Function

    Private Sub LogIn(Password As String)
        App.MainTabControl.SelectedTab = App.TabGeneralSettings
        App.GS_TextBox_PassWord.Text = Password
        Click(App.GS_Button_Login)
        ' The fixed pump lets the login reply arrive first. Without it the wait could pass at once
        ' on the level held before the login.
        Pump(2500)
        ' Register 7 is the one these tests compare with the access level.
        Assert.True(WaitFor(Function() ModbusQueue.Count = 0 And PreviousAccessLevel = ModBusArray(7).AsUShort))
    End Sub

    <Fact>
    Public Sub GeneralStatusShowsTheSensorsCountersAndFlags()
        Connect()
        App.MainTabControl.SelectedTab = App.TabGeneralSettings
        ' Selecting the tab starts the reads, so the counters are checked only once the flash
        ' count has arrived and the queue is empty.
        Assert.True(WaitFor(Function() App.GS_TextBox_NrOfFlashes.Text = "3" And ModbusQueue.Count = 0))
        Assert.Matches("^0Y3D \d\d:\d\d:\d\d$", App.GS_TextBox_UpTime.Text)
        Assert.Equal("57", App.GS_TextBox_Startups.Text)
        Assert.Equal("Free", App.GS_TextBox_AccessLevel.Text)
        Assert.Equal("1", App.GS_TextBox_PCBOverTemps.Text)
        Assert.False(App.GS_CheckBox_EEPROMErr.Checked)
        Assert.Equal(Text("message050"), App.Root_FaultIndicator.Text)
    End Sub

    <Fact>
    Public Sub TheFaultIndicatorTurnsRedOnAnyErrorBit()
        ' The register is set directly, without a sensor read, and cleared afterwards because the
        ' array is shared by every test.
        ModBusArray(21).AsUShort = 4
        SetFaultIndicator()
        Assert.Equal(Drawing.Color.Red, App.Root_FaultIndicator.BackColor)
        Assert.Equal(Text("message049"), App.Root_FaultIndicator.Text)
        ModBusArray(21).AsUShort = 0
    End Sub

    <Fact>
    Public Sub ChoosingALanguageSwitchesCaptionsAndMessagesAndBack()
        Connect()
        App.MainTabControl.SelectedTab = App.TabGeneralSettings
        ' English runs last, so the form's captions end in English.
        For Each Language As String In {"Nederlands", "English"}
            App.GS_Combo_Language.SelectedValue = Language
            ' Setting SelectedValue in code does not raise SelectionChangeCommitted, so the
            ' protected handler is invoked as a user's choice would invoke it.
            GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(App.GS_Combo_Language, {EventArgs.Empty})
            Assert.Equal(Language, Draviro.My.Settings.Language)
            Assert.Equal(If(Language = "English", "Measurement", "Meting"), App.TabMeasurement.Text)
            Assert.Equal(If(Language = "English", "Not measuring", "Geen meting"), Text("message022"))
        Next
    End Sub

    <Fact>
    Public Sub LogInSetsTheLevelTheSensorGrantsAndRebuildsTheTabs()
        Connect()
        ' The first password grants Service, which adds the parameters tab but not the factory
        ' one.
        LogIn("4812")
        Assert.Equal("Service", App.GS_TextBox_AccessLevel.Text)
        Assert.Contains("TabParameters", Pages())
        Assert.DoesNotContain("TabFactorySettings", Pages())
        LogIn("0916")
        Assert.Equal(3, ModBusArray(7).AsUShort)
        Assert.Contains("TabFactorySettings", Pages())
        App.MainTabControl.SelectedTab = App.TabFactorySettings
        SaveRegistervalue(416, 0, False)    ' the sensor falls back to level 0 while the last tab is open
        ' Waits until the drop to level 0 has been read back and handled.
        Assert.True(WaitFor(Function() ModbusQueue.Count = 0 And PreviousAccessLevel = 0))
        ' With the factory tab removed, the selection falls back to the connection tab.
        Assert.Same(App.TabCommSettings, App.MainTabControl.SelectedTab)
        LogIn("0916")
        ' A later login replaces the level even when the new level is lower. A wrong password
        ' leaves level 0 and the default five tabs.
        LogIn("PassWord1")
        Assert.Equal(1, ModBusArray(7).AsUShort)
        LogIn("wrong")
        Assert.Equal(0, ModBusArray(7).AsUShort)
        Assert.Equal({"TabMeasurement", "TabGeneralSettings", "TabDataExport", "TabSensorID", "TabCommSettings"}, Pages())
    End Sub

    <Fact>
    Public Sub RootSetsThe4096VoltCorrectionFromTheLiveReading()
        StartSensor("--level 7")
        Connect()
        App.MainTabControl.SelectedTab = App.TabGeneralSettings
        Assert.True(WaitFor(Function() ModbusQueue.Count = 0))
        ' The new correction is 40960 minus the raw reading plus the current correction. For
        ' example, raw 40900 with correction 10 gives 70. AsShort keeps the correction signed.
        Dim Expected As Integer = 40960 - ModBusArray(Vref4V1RAW.Pointer).AsUShort + ModBusArray(Correction4V1vsVdd.Pointer).AsShort
        Click(App.GS_Button_SetV4096Correction)
        Assert.True(WaitFor(Function() ModbusQueue.Count = 0 And ModBusArray(Correction4V1vsVdd.Pointer).AsShort = Expected))
        Assert.Equal({ConstructFieldValue(Correction4V1vsVdd, Expected) & " Has been set as Correctionvoltage For 4.096 Voltage"}, Messages)
    End Sub

    <Fact>
    Public Sub F1OpensTheHelpFileOfTheLanguageOrSaysItIsMissing()
        ' A temporary xdg-open script writes its first argument to a file, showing which path the
        ' program opened. It is put first on PATH and made executable.
        Dim Opener As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())
        IO.Directory.CreateDirectory(Opener)
        IO.File.WriteAllText(IO.Path.Combine(Opener, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > """ & Opener & "/opened""" & vbLf)
        ' This PATH change stays in place for the rest of the test process.
        Environment.SetEnvironmentVariable("PATH", Opener & ":" & Environment.GetEnvironmentVariable("PATH"))
        Process.Start(New ProcessStartInfo("chmod", "+x " & Opener & "/xdg-open") With {.UseShellExecute = False}).WaitForExit()
        ' Calls the form's protected OnKeyDown, as a key press would.
        Dim PressF1 = Sub() GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(App, {New KeyEventArgs(Keys.F1)})
        PressF1()
        Assert.True(WaitFor(Function() IO.File.Exists(Opener & "/opened"), 5000))
        Assert.Equal(ResourcesPath & "Help_English.html", IO.File.ReadAllText(Opener & "/opened").Trim())
        ' The help file is moved away for the second press and put back in Finally, so it is
        ' restored even if the press throws.
        IO.File.Move(ResourcesPath & "Help_English.html", ResourcesPath & "help")
        Try
            PressF1()
        Finally
            IO.File.Move(ResourcesPath & "help", ResourcesPath & "Help_English.html")
        End Try
        Assert.Equal({"HelpFile " & ResourcesPath & "Help_English.html is not available"}, Messages)
    End Sub

    <Fact>
    Public Sub ClosingTheWindowKeepsPortFolderPrefixAndLanguage()
        App.DataExp_TextBox_Directory.Text = "/tmp/kept"
        App.DataExp_TextBox_Filename.Text = "kept"
        Draviro.My.Settings.Language = "Nederlands"
        ' Cancelling FormClosing keeps the shared form open for later tests, while the close still
        ' runs the program's own closing handling.
        Dim KeepOpen As FormClosingEventHandler = Sub(Sender, e) e.Cancel = True
        AddHandler App.FormClosing, KeepOpen
        App.Close()
        RemoveHandler App.FormClosing, KeepOpen
        ' Reload drops the in-memory values, so the checks see what was stored when the form
        ' closed.
        Draviro.My.Settings.Reload()
        ' A new form instance reads the stored folder and prefix, as at the next start of the
        ' program.
        Using NextStart As New Draviro.Menu()
            Assert.Equal("/tmp/kept", NextStart.DataExp_TextBox_Directory.Text)
            Assert.Equal("kept", NextStart.DataExp_TextBox_Filename.Text)
        End Using
        Assert.Equal("COM3", Draviro.My.Settings.Comport)
        Assert.Equal("Nederlands", Draviro.My.Settings.Language)
    End Sub

    <Fact>
    Public Sub MessagesTakeTheirParametersAndLineBreaksAndAMissingOneIsReported()
        ' Visual Basic strings do not escape backslashes, so the literal holds two backslashes and
        ' n, which become Environment.NewLine. %1 to %6 take the six parameters in order.
        Assert.Equal("a1 b2 c3 d4 e5 f6" & Environment.NewLine & "x", ReplaceMessageVariables("a%1 b%2 c%3 d%4 e%5 f%6\\nx", "1", "2", "3", "4", "5", "6"))
        Draviro.My.Settings.Language = "Deutsch"
        ' A message missing from the language yields an empty string and a box that names it.
        ' Dispose resets the language afterwards.
        Assert.Equal("", TranslateMessage("message001"))
        Assert.Equal({"Message message001 does not exist in the translation XML"}, Messages)
    End Sub
End Class

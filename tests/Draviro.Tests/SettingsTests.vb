Imports System.ComponentModel
Imports System.Reflection
Imports Draviro

Public Class SettingsTests
    Inherits ProgramTest

    Public Sub New()
        MyBase.New("--level 3")
    End Sub

    ''' <summary>Types the text into the field and leaves it; False when the focus has to stay.</summary>
    Private Function Leave(Field As Control, Value As String) As Boolean
        Field.Text = Value
        Dim e As New CancelEventArgs()
        ' Runs the field's Validating handlers without a focus change. A handler that sets Cancel
        ' refuses the value.
        GetType(Control).GetMethod("OnValidating", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Field, {e})
        Return Not e.Cancel
    End Function

    ''' <summary>Waits until every queued request is sent and its reply handled.</summary>
    Private Sub Settle()
        ' An empty queue shows only that the last request was sent, so the extra pump lets its
        ' reply be handled.
        Assert.True(WaitFor(Function() ModbusQueue.Count = 0))
        Pump(500)
    End Sub

    ''' <summary>Chooses the unit in the active-unit combo as a user does.</summary>
    Private Sub ChooseUnit(Unit As Integer)
        App.PAR_Combo_ActiveUnit.SelectedValue = Unit
        ' SelectionChangeCommitted is not raised by setting SelectedValue in code, so the
        ' protected handler is invoked directly.
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(App.PAR_Combo_ActiveUnit, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub SensorIdIsWrittenAsStringsAndReadBack()
        Connect()
        Click(App.ID_Button_Refresh_SensorID)
        Settle()
        Assert.Equal("TANK-01", App.ID_TextBox_SensorTagNr_Current.Text)
        ' The edit is validated but not written, so the label turns to unsynchronised.
        Leave(App.ID_TextBox_SensorTagNr_Current, "TANK-02")
        Assert.Equal(Text("message013"), App.ID_Label_Synchronised.Text)
        ' Leaving and reopening the tab reads the sensor again, which discards the unsaved edit.
        App.MainTabControl.SelectedTab = App.TabMeasurement
        App.MainTabControl.SelectedTab = App.TabSensorID
        Settle()
        Assert.Equal("TANK-01", App.ID_TextBox_SensorTagNr_Current.Text)
        Assert.Equal(Text("message012"), App.ID_Label_Synchronised.Text)
        Leave(App.ID_TextBox_SensorTagNr_Current, "TANK-02")
        Click(App.ID_Button_SaveSensorId)
        Settle()
        ' The tag is read straight from the array, across 15 registers.
        Assert.Equal("TANK-02", RegToString(SensorTagNr.Pointer, 15))
        Assert.Equal("TANK-02", App.ID_TextBox_SensorTagNr_Current.Text)
        Assert.Equal(Text("message012"), App.ID_Label_Synchronised.Text)
    End Sub

    <Fact>
    Public Sub ParametersAreShownSavedAndReadBack()
        Connect()
        Click(App.PAR_Button_RefreshValues)
        Settle()
        Assert.Equal({"50.0", "40.0", "0.0", "100.0", "3.60"}, {App.PAR_TextBox_SwitchOnLevel.Text, App.PAR_TextBox_SwitchOffLevel.Text, App.PAR_TextBox_CurrentloopMin.Text, App.PAR_TextBox_CurrentloopMax.Text, App.PAR_TextBox_CurrentloopFail.Text})
        Assert.True(Leave(App.PAR_TextBox_SwitchOnLevel, "60.5"))
        Assert.Equal(Text("message013"), App.PAR_Label_Synchronised.Text)
        Click(App.PAR_Button_SaveValues)
        Settle()
        ' 60.5 is stored as 6050, a factor of 100 for this field.
        Assert.Equal(6050, ModBusArray(SwitchOnLevel.Pointer).AsShort)
        Assert.Equal("60.5", App.PAR_TextBox_SwitchOnLevel.Text)
        Assert.Equal(Text("message012"), App.PAR_Label_Synchronised.Text)
        ' Typed without validation, so the refresh overwrites it with the sensor's 40.0.
        App.PAR_TextBox_SwitchOffLevel.Text = "1"
        Click(App.PAR_Button_RefreshValues)
        Settle()
        Assert.Equal("40.0", App.PAR_TextBox_SwitchOffLevel.Text)
        App.PAR_CheckBox_ExtraDigit.Checked = True
        ' The extra digit changes only the display, adding one more decimal.
        Assert.Equal("60.50", App.PAR_TextBox_SwitchOnLevel.Text)
        Click(App.PAR_Button_SaveValues)
        Settle()
        ' Validating the checkbox with its own text checks that the save left the page
        ' synchronised.
        Assert.True(Leave(App.PAR_CheckBox_ExtraDigit, App.PAR_CheckBox_ExtraDigit.Text))
        Assert.Equal(Text("message012"), App.PAR_Label_Synchronised.Text)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub ActiveUnitChangesOnlyWhenConfirmed()
        Connect()
        Click(App.PAR_Button_RefreshValues)
        Settle()
        ' Adds a logged data node whose Measurement is 7. Only a confirmed unit change removes it.
        App.AddDataNode(XMLData, 7, 0, 0, Now)
        ' No leaves the unit at 0 and keeps the logged data.
        Answers.Enqueue(DialogResult.No)
        ChooseUnit(2)
        Assert.Equal(0, App.PAR_Combo_ActiveUnit.SelectedValue)
        Assert.Equal(1, XMLData.documentElement.selectNodes("//data[Measurement='7']").Cast(Of Object).Count())
        Answers.Enqueue(DialogResult.Yes)
        ChooseUnit(2)
        Settle()
        ' The question appears for both attempts, with the chosen unit as its parameter.
        Assert.Equal({Text("message067", "2"), Text("message067", "2")}, Messages)
        Assert.Equal(2, ModBusArray(ActiveUnit.Pointer).AsUShort)
        Assert.Empty(XMLData.documentElement.selectNodes("//data[Measurement='7']").Cast(Of Object))
        Assert.Equal("mg/L*", App.PAR_Label_SwitchOnLevelUnit.Text)
        Assert.Equal("500", App.PAR_TextBox_SwitchOnLevel.Text)
    End Sub

    <Fact>
    Public Sub FactoryValuesComeBackAndParametersBecomeFactoryValues()
        Connect()
        Click(App.PAR_Button_RefreshValues)
        Settle()
        Leave(App.PAR_TextBox_SwitchOnLevel, "60.5")
        Answers.Enqueue(DialogResult.Yes)
        Click(App.PAR_Button_SaveValuesAsFS)
        Settle()
        Assert.Equal(6050, ModBusArray(SwitchOnLevelF.Pointer).AsShort)
        Assert.Equal("60.5", App.FS_SET_TextBox_SwitchOnLevel.Text)
        ' Changed and saved after the factory save, so only the factory copy keeps 40.0.
        Leave(App.PAR_TextBox_SwitchOffLevel, "45")
        Click(App.PAR_Button_SaveValues)
        Settle()
        Answers.Enqueue(DialogResult.Yes)
        Click(App.PAR_Button_GetFactorySettings)
        Settle()
        Assert.Equal({Text("message069"), Text("message042")}, Messages)
        ' The factory values come back: 60.5 and 40.0, not the later 45.
        Assert.Equal({"60.5", "40.0"}, {App.PAR_TextBox_SwitchOnLevel.Text, App.PAR_TextBox_SwitchOffLevel.Text})
    End Sub

    <Fact>
    Public Sub SettingsFileIsSavedAndRestored()
        ' The file is deleted first, so the loaded file is the one just saved.
        Dim File As String = IO.Path.GetFullPath("settings.epe")
        IO.File.Delete(File)
        Connect()
        FileAnswers.Enqueue(File)
        Click(App.FS_Save_Button_Save)
        Dim Saved As New Xml.XmlDocument()
        Saved.Load(File)
        Assert.Equal("2.6.000", Saved.SelectSingleNode("//SensorFirmware").InnerText)
        ' The message carries the number of data nodes saved and the file path.
        Assert.Equal(Text("message039", Saved.SelectNodes("//data").Count, File), Messages.Single())
        Click(App.PAR_Button_RefreshValues)
        Settle()
        Leave(App.PAR_TextBox_SwitchOnLevel, "60.5")
        Click(App.PAR_Button_SaveValues)
        Settle()
        FileAnswers.Enqueue(File)
        Click(App.PAR_Button_RestoreSensorPars)
        Settle()
        Assert.Equal(5000, ModBusArray(SwitchOnLevel.Pointer).AsShort)
        Assert.Equal("50.0", App.PAR_TextBox_SwitchOnLevel.Text)
        Assert.Equal(3, ModBusArray(7).AsUShort)
        ' Nodes for registers 416 to 419 are not written back. The count excludes them, and the
        ' access level stays 3.
        Dim Written As Integer = Saved.SelectNodes("//data[Register < 416 or Register > 419]").Count
        ' The first message comes from the save, so it is skipped.
        Assert.Equal({Text("message058"), Text("message040", Written)}, Messages.Skip(1))
    End Sub

    <Fact>
    Public Sub RestoreAsksAgainForAnotherFirmwareAndNeedsAFile()
        Dim File As String = IO.Path.GetFullPath("other.epe")
        ' A file from firmware 2.5.000 holding three registers, one of them 416.
        IO.File.WriteAllText(File, "<root><SensorFirmware>2.5.000</SensorFirmware><data><Register>80</Register><Value>4500</Value></data>" &
            "<data><Register>119</Register><Value>1</Value></data><data><Register>416</Register><Value>2</Value></data></root>")
        Connect()
        FileAnswers.Enqueue(File)
        ' OK closes the first box and No answers the firmware question, so nothing is written and
        ' the switch-off level stays at 4000.
        Answers.Enqueue(DialogResult.OK) : Answers.Enqueue(DialogResult.No)
        Click(App.PAR_Button_RestoreSensorPars)
        Assert.Equal(4000, ModBusArray(SwitchOffLevel.Pointer).AsShort)
        FileAnswers.Enqueue(File)
        ' Yes this time. One register value is reported written, and the level stays 3 although
        ' the file holds 416.
        Answers.Enqueue(DialogResult.OK) : Answers.Enqueue(DialogResult.Yes)
        Click(App.PAR_Button_RestoreSensorPars)
        Settle()
        Assert.Equal(4500, ModBusArray(SwitchOffLevel.Pointer).AsShort)
        Assert.Equal(3, ModBusArray(7).AsUShort)
        ' Nothing cancels each dialog. A restore still shows its first box and then message014,
        ' while the save shows only message014.
        FileAnswers.Enqueue(Nothing)
        Click(App.PAR_Button_RestoreSensorPars)
        FileAnswers.Enqueue(Nothing)
        Click(App.PAR_Button_SaveSensorPars)
        Dim Other As String = Text("message038", "2.5.000", "2.6.000")
        Assert.Equal({Text("message058"), Other, Text("message058"), Other, Text("message040", "1"), Text("message058"), Text("message014"), Text("message014")}, Messages)
    End Sub

    <Fact>
    Public Sub FactorySettingsAreShownSavedAndTheLedVoltageSet()
        StartSensor("--level 4")
        Connect()
        Click(App.PAR_Button_RefreshValues)
        Settle()
        Answers.Enqueue(DialogResult.Yes)
        ' The active unit becomes 2, yet the factory fields still show NTU and 50.0.
        ChooseUnit(2)
        Click(App.FS_SET_Button_RefreshValues)
        Settle()
        Assert.Equal({"50.0", "NTU", "100.0", "3.200"}, {App.FS_SET_TextBox_SwitchOnLevel.Text, App.FS_SET_Label_SwitchOnLevelUnit.Text, App.FS_SET_TextBox_CurrentloopMax.Text, App.FS_SET_TextBox_NomLEDVolt.Text})
        Assert.True(Leave(App.FS_SET_TextBox_PathLength, "12.5"))
        Click(App.FS_SET_Button_SaveValues)
        Settle()
        Assert.Equal(12500, ModBusArray(PathLength.Pointer).AsUShort)
        ' 12.5 is stored as 12500 and shown with two decimals.
        Assert.Equal("12.50", App.FS_SET_TextBox_PathLength.Text)
        Click(App.FS_SET_Button_SetLedVoltage)
        Settle()
        Dim Nominal As Integer = ModBusArray(NominalLEDVoltage.Pointer).AsUShort
        ' The set voltage must land within 6 either side of 32020.
        Assert.InRange(Nominal, 32020 - 6, 32020 + 6)
        Assert.Equal(ConstructFieldValue(NominalLEDVoltage, Nominal), App.FS_SET_TextBox_NomLEDVolt.Text)
        ' The message formats the stored nominal value through the raw LED field.
        Assert.Equal(ConstructFieldValue(V_LEDRAW, Nominal) & " Has been set as Nominal Led Voltage", Messages.Last())
    End Sub

    <Fact>
    Public Sub FieldsRefuseValuesOutOfRangeBadNumbersAndALoopMinimumNotBelowItsMaximum()
        Connect()
        Click(App.PAR_Button_RefreshValues)
        Settle()
        ' 300.0 is an inclusive upper bound, so 300.1 is refused and 300 accepted.
        Assert.False(Leave(App.PAR_TextBox_SwitchOnLevel, "300.1"))
        Assert.True(Leave(App.PAR_TextBox_SwitchOnLevel, "300"))
        Assert.False(Leave(App.PAR_TextBox_SwitchOnLevel, "1-2"))
        ' A loop minimum equal to the maximum of 100 is refused, because the minimum must stay
        ' below the maximum.
        Assert.False(Leave(App.PAR_TextBox_CurrentloopMin, "100"))
        Assert.Equal({Text("message001", "0.0", "300.0"), Text("message002"), Text("message070", "100", "100.0")}, Messages)
    End Sub

    <Fact>
    Public Sub FieldValuesScaleByTheFactorAndRoundToThePrecision()
        Dim Fail As New RegisterValue With {.Factor = 1000, .Precision = 2}
        Dim Value As Integer
        ' With factor 1000, 3.6 becomes 3600.
        Assert.True(TryGetFieldValue(Fail, "3.6", Value))
        Assert.Equal(3600, Value)
        ' A failed parse leaves Value as it was.
        Assert.False(TryGetFieldValue(Fail, "3.6x", Value))
        Assert.Equal(3600, Value)
        ' 3456 / 1000 = 3.456, which rounds to 3.46 at two places.
        Assert.Equal("3.46", ConstructFieldValue(Fail, 3456))
        ' Precision -1 rounds to tens, so 1234 becomes 1230.
        Assert.Equal("1230", ConstructFieldValue(New RegisterValue With {.Factor = 1, .Precision = -1}, 1234))
    End Sub

    <Fact>
    Public Sub StringsGoIntoRegistersHighByteFirstAndComeBackUnchanged()
        ' Cleared so that only the string's writes end up in the queue.
        ModbusQueue.Clear()
        ' Level 7 lets the write through, and the level is reset right afterwards.
        ModBusArray(7).AsUShort = 7
        Assert.True(SaveStringRegister(ResellerID.Pointer, "RSL-9", 5))
        ModBusArray(7).AsUShort = 0
        ' Applies each queued write by hand, as the sensor would, putting the value into its start
        ' register.
        For Each Write As Request In ModbusQueue
            ModBusArray(Write.StartAddress).AsUShort = Write.Length_Value
        Next
        ModbusQueue.Clear()
        ' Two characters per register, the first in the high byte. The odd fifth character leaves
        ' a zero low byte, and the unused registers stay zero.
        Assert.Equal({&H5253, &H4C2D, &H3900, 0, 0}, Enumerable.Range(ResellerID.Pointer, 5).Select(Function(i) CInt(ModBusArray(i).AsUShort)))
        Assert.Equal("RSL-9", RegToString(ResellerID.Pointer, 5))
    End Sub

    <Fact>
    Public Sub AccessFollowsTheSensorsTableAndLevel()
        Connect()
        ' These are the results at level 3 for each register and flag pair.
        Assert.True(HasAccess(SwitchOnLevelF.Pointer, True))
        Assert.True(HasAccess(ADCFixTemp.Pointer, False))
        Assert.False(HasAccess(ADCFixTemp.Pointer, True))
        Assert.False(HasAccess(ManufacturerID.Pointer, True))
    End Sub
End Class

Imports Draviro

Public Class MeasureTests
    Inherits ProgramTest

    Public Sub New()
        Connect()
    End Sub

    Public Overrides Sub Dispose()
        ' A run that is still going is stopped before the base Dispose disconnects.
        If App.Button_RunStop.Visible Then Click(App.Button_RunStop)
        MyBase.Dispose()
    End Sub

    Private Function Measurements() As Double()
        Return App.Grafiek.Series.Item("Measurement").Points.Cast(Of Object).Select(Function(Point) CDbl(Point.YValues(0))).ToArray()
    End Function

    <Fact>
    Public Sub MeasuringChartsTheSensorValuesUntilStopAndResetClearsThem()
        App.Measure_UpDown_TimeBase.Value = 1
        Click(App.Button_RunStart)
        Assert.Equal(Text("message021"), App.Root_MeasureIndicator.Text)
        Assert.True(App.Button_RunStop.Visible)
        ' The series holds 601 points from the start, and a reset fills them with zero. Nonzero
        ' last three points show that new samples have come in.
        Assert.True(WaitFor(Function() Measurements().Length = 601 AndAlso Measurements().Reverse().Take(3).All(Function(Value) Value > 0)))
        Assert.EndsWith(" NTU", App.Measure_TextBox_Value.Text)
        Assert.EndsWith(" °C", App.Measure_TextBox_Temp.Text)
        Assert.Equal({40.0, 50.0}, App.Grafiek.ChartAreas.Item(0).AxisY.StripLines.Cast(Of Object).Select(Function(Line) CDbl(Line.IntervalOffset)).ToArray())
        Click(App.Button_RunStop)
        Assert.Equal(Text("message022"), App.Root_MeasureIndicator.Text)
        ' Yes answers the reset confirmation, which is the only box expected.
        Answers.Enqueue(DialogResult.Yes)
        Click(App.Measure_Button_ResetGraph)
        Assert.Equal({Text("message055")}, Messages)
        Assert.All(Measurements(), Sub(Value) Assert.Equal(0.0, Value))
    End Sub

    <Fact>
    Public Sub ZeroOffsetStoresEachUnitsValueAndTheCheckBoxSwitchesItOn()
        Click(App.Measure_Button_ZeroOffset)
        ' Waits until the offsets of units 0 and 2 have both been stored and read back.
        Assert.True(WaitFor(Function() ModbusQueue.Count = 0 And ModBusArray(SensorUnitsOffsetPointer(0)).AsShort <> 0 And ModBusArray(SensorUnitsOffsetPointer(2)).AsShort <> 0))
        Assert.Equal(ConstructFieldValue(CurrentUnit, ModBusArray(SensorUnitsOffsetPointer(0)).AsShort) & " NTU", App.Measure_TextBox_OffsetValue.Text)
        App.MainTabControl.SelectedTab = App.TabMeasurement
        CType(FindControlByName(App, "Measure_CheckBox_OffsetOnOff"), CheckBox).Checked = True
        Assert.True(WaitFor(Function() ModBusArray(OffsetStatus.Pointer).AsShort = 1 And ModbusQueue.Count = 0))
        Assert.True(App.Measure_Label_Offset.Visible)
        ' While the offset is on, the calibration tab is disabled.
        Assert.False(App.TabCalibration.Enabled)
    End Sub
End Class

Imports System.Reflection
Imports Draviro

''' <summary>Jobs 19-21: CDU, unit 0 and unit 1 calibration against the sensor stand-in.</summary>
Public Class CalibrationTests
    Inherits ProgramTest

    Public Sub New()
        MyBase.New("--level 4")
    End Sub

    ''' <summary>Shows the page, as a user does, and waits until its table has been read.</summary>
    Private Sub Open(Page As TabPage, View As DataGridView)
        Assert.True(WaitFor(Function() PreviousAccessLevel = ModBusArray(7).AsUShort))   ' the first poll of the level rebuilds the tabs
        ' Pages that sit under FactorySettingsTabControl are reached through the factory settings
        ' tab, so that outer tab is selected first; selecting the inner page alone does not bring
        ' it on screen.
        If Page.Parent Is App.FactorySettingsTabControl Then
            App.MainTabControl.SelectedTab = App.TabFactorySettings
            App.FactorySettingsTabControl.SelectedTab = Page
        Else
            App.MainTabControl.SelectedTab = Page
        End If
        ' Rows in the grid together with an empty ModbusQueue mark the table as read. Both sides
        ' of And are evaluated on each check.
        Assert.True(WaitFor(Function() View.RowCount > 0 And ModbusQueue.Count = 0))
        Pump(700)
    End Sub

    Private Function Table(View As DataGridView) As String
        ' Gives columns 1 and 2 of each row as "a,b", joined by "|", such as "0,0|100,50" for the
        ' first two CDU rows. Column 0 is left out, and an empty cell adds nothing.
        Return String.Join("|", View.Rows.Cast(Of DataGridViewRow).Select(Function(Row) Row.Cells(1).Value & "," & Row.Cells(2).Value))
    End Function

    ''' <summary>Clicks the GetVal cell of the row.</summary>
    Private Sub GetValue(View As DataGridView, Row As Integer)
        View.CurrentCell = View(3, Row)
        ' DataGridView has no public member that raises CellClick, so the protected OnCellClick is
        ' invoked through reflection, which runs the page's CellClick handlers. CurrentCell is set
        ' first so that a handler reading it sees the clicked cell.
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(View, {New DataGridViewCellEventArgs(3, Row)})
    End Sub

    Private Sub Edit(View As DataGridView, Row As Integer, Column As Integer, Value As String)
        View.CurrentCell = View(Column, Row)
        ' EditingControl exists only once an edit has begun on an editable cell. Setting its Text
        ' and then calling EndEdit commits the value through the grid's end-edit handling, as
        ' typing does.
        View.BeginEdit(True)
        View.EditingControl.Text = Value
        View.EndEdit()
    End Sub

    ''' <summary>Waits until the queued requests are sent and the last answer is in.</summary>
    Private Sub Settle()
        Assert.True(WaitFor(Function() ModbusQueue.Count = 0))
        Pump(300)
    End Sub

    Private Sub Save(Button As Button, Label As Label)
        Click(Button)
        ' The wait ends only when the queue has drained and the label shows message012, the text
        ' the CDU page shows right after loading, and shows again after a save.
        Assert.True(WaitFor(Function() ModbusQueue.Count = 0 And Label.Text = Text("message012")))
    End Sub

    <Fact>
    Public Sub CduTableTakesTheLiveValueAndIsSavedWithNameAndFactor()
        StartSensor("--level 2")
        Connect()
        Open(App.TabCalibration, App.CAL_DataGridView)
        ' Each row is given as column 1 then column 2. The label starts at message012 and changes
        ' to message013 once GetValue has changed a cell.
        Assert.Equal("0,0|100,50|250,150|400,300", Table(App.CAL_DataGridView))
        Assert.Equal(Text("message012"), App.CAL_Label_Synchronised.Text)
        GetValue(App.CAL_DataGridView, 1)
        Dim Live As String = App.CAL_DataGridView(2, 1).Value
        Assert.Equal(App.CAL_TextBox_CalUnit0_Value.Text, Live)
        Assert.Equal(Text("message013"), App.CAL_Label_Synchronised.Text)
        Edit(App.CAL_DataGridView, 3, 1, "4000")
        ' Entering 4000 leaves the unit factor at 1.0; in the rule tests, 35000 brings it down to
        ' 0.1.
        Assert.Equal(1.0F, SensorUnits(2).Factor)
        App.CAL_TextBox_CDUUnit.Text = "g/L"
        Save(App.CAL_Button_SaveValues, App.CAL_Label_Synchronised)
        ' The live value is stored in hundredths at 224, the CDU base 221 plus 3 (for example
        ' "50.5" gives 5050), and 4000 is stored at 231. The unit text comes back with "*"
        ' appended.
        Assert.Equal(CInt(Live * 100), ModBusArray(224).AsShort)
        Assert.Equal(4000, ModBusArray(231).AsShort)
        Assert.Equal(0, ModBusArray(253).AsShort)
        Assert.Equal("g/L*", SensorUnits(2).Unit)
        ' Afterwards row 1 holds the live value, formatted as CDbl gives it, and row 3 holds 4000.
        Assert.Equal("0,0|100," & CDbl(Live) & "|250,150|4000,300", Table(App.CAL_DataGridView))
    End Sub

    <Fact>
    Public Sub CduFileIsSavedAndLoadedChecksTypeAndFirmware()
        StartSensor("--level 2")
        Connect()
        Open(App.TabCalibration, App.CAL_DataGridView)
        Dim File As String = IO.Path.GetFullPath("test.cdu")
        ' FileAnswers is given the path for each file click, and Messages collects what the
        ' program shows. The saved text is kept so it can be altered below.
        FileAnswers.Enqueue(File)
        Click(App.CAL_Button_SaveToFile)
        Assert.Equal({Text("message071", File)}, Messages)
        Dim Saved As String = IO.File.ReadAllText(File)
        ' Changing row 3 before loading shows that the load replaces the whole table: it returns
        ' to the values first read and reports message073.
        Edit(App.CAL_DataGridView, 3, 1, "500")
        Messages.Clear()
        FileAnswers.Enqueue(File)
        Click(App.CAL_Button_GetFromFile)
        Assert.Equal({Text("message073")}, Messages)
        Assert.Equal("0,0|100,50|250,150|400,300", Table(App.CAL_DataGridView))
        ' With ">D2.6" changed to ">C2.6", the load shows only message072. With the version
        ' changed to ">D2.5.000", it shows message038 with the file's version and then the
        ' sensor's, and the queued Yes lets the load go on to message073.
        IO.File.WriteAllText(File, Saved.Replace(">D2.6", ">C2.6"))
        FileAnswers.Enqueue(File)
        Click(App.CAL_Button_GetFromFile)
        IO.File.WriteAllText(File, Saved.Replace(">D2.6.000", ">D2.5.000"))
        FileAnswers.Enqueue(File)
        Answers.Enqueue(DialogResult.Yes)
        Click(App.CAL_Button_GetFromFile)
        Assert.Equal({Text("message073"), Text("message072"), Text("message038", "D2.5.000", "D2.6.000"), Text("message073")}, Messages)
        IO.File.Delete(File)
    End Sub

    <Theory>
    <InlineData(67)>
    <InlineData(68)>
    <InlineData(66)>
    Public Sub ZeroAndFiftyPercentStoreTheReferencesOfTheSensorType(Type As Integer)
        ' Three sensor types, three paths. 67 stores the zero reading, then the high reading less
        ' it. 68 stores both references with their NTU values and derives the zero point from the
        ' line through them. 66 stores register 18 with 6000 and hides the 50% button.
        StartSensor("--level 4 --type " & Type)
        Connect()
        Open(App.TabFSCalibrationUnit0, App.FS_CalUnit0_DataGridView)
        ModBusArray(33).AsUShort = 1310 : ModBusArray(34).AsUShort = 310    ' the reading in the low reference
        ' Registers 33 and 34 differ by 1000 here and by 2000 for the high reference, the same
        ' values passed to CorrectDACValueforTemp for the expected readings.
        Dim Adc As Integer = CorrectDACValueforTemp(1000), Demi As Integer = ModBusArray(18).AsUShort
        App.FS_CalUnit0_Button_Zero.PerformClick()
        Settle()
        Select Case Type
            Case 67 : Assert.Equal(Adc, ModBusArray(129).AsShort)
            ' Type 68 stores the new low pair (1000 at 137, its reading at 136). It computes 129
            ' against the high pair 10000/1520 that the test expects the sensor to hold.
            Case 68 : Assert.Equal({1000, Adc, ZeroPoint(1000, Adc, 10000, 1520)}, {ModBusArray(137).AsShort, ModBusArray(136).AsShort, ModBusArray(129).AsShort})
            Case 66 : Assert.Equal({Demi, 6000}, {ModBusArray(129).AsShort, ModBusArray(130).AsShort})
        End Select
        ' The entered 50.0 NTU is stored in hundredths, so type 68 expects 5000 at 135.
        App.FS_CalUnit0_TextBox_HighNTUVal.Text = "50.0"
        Dim Zero As Integer = ModBusArray(129).AsShort, LowAdc As Integer = ModBusArray(136).AsShort
        ModBusArray(33).AsUShort = 2310 : ModBusArray(34).AsUShort = 310    ' and in the high one
        Adc = CorrectDACValueforTemp(2000)
        App.FS_CalUnit0_Button_50Percent.PerformClick()
        Settle()
        Select Case Type
            Case 67 : Assert.Equal(Adc - Zero, ModBusArray(130).AsShort)
            Case 68 : Assert.Equal({5000, Adc, ZeroPoint(1000, LowAdc, 5000, Adc)}, {ModBusArray(135).AsShort, ModBusArray(130).AsShort, ModBusArray(129).AsShort})
            ' Type 66 hides the button. PerformClick does nothing on a button that cannot be
            ' selected, so no register is checked for it.
            Case 66 : Assert.False(App.FS_CalUnit0_Button_50Percent.Visible)
        End Select
        ' Only type 68 reports a message for each of the two clicks, and every message shown must
        ' start with "saved ".
        Assert.Equal(If(Type = 68, 2, 0), Messages.Count)
        Assert.All(Messages, Sub(Shown) Assert.StartsWith("saved ", Shown))
    End Sub

    ''' <summary>The reading at 0 NTU on the line through the two references, in the code's precision.</summary>
    Private Function ZeroPoint(Low As Integer, LowAdc As Integer, High As Integer, HighAdc As Integer) As Integer
        ' For example, (1000, 600, 10000, 1500) gives a slope of 900/9000 = 0.1 and a result of
        ' 1500 − 10000 × 0.1 = 500. CInt rounds halves to even.
        Dim Slope As Single = (HighAdc - LowAdc) / (High - Low)
        Return CInt(HighAdc - High * Slope)
    End Function

    <Fact>
    Public Sub UnitZeroTableNameAndTemperatureSettingsAreSaved()
        StartSensor("--level 4")
        Connect()
        Open(App.TabFSCalibrationUnit0, App.FS_CalUnit0_DataGridView)
        ' The row-1 value later lands at 144, the unit 0 base 141 plus 3, matching 224 for the CDU
        ' table.
        Assert.Equal("0,0|102,100|248,250", Table(App.FS_CalUnit0_DataGridView))
        GetValue(App.FS_CalUnit0_DataGridView, 1)
        Dim Live As String = App.FS_CalUnit0_DataGridView(2, 1).Value
        Assert.Equal(App.FS_CalUnit0_TextBox_CurRawValue.Text, Live)
        App.FS_CalUnit0_TextBox_Unit0Unit.Text = "FTU"
        Save(App.FS_CalUnit0_Button_SaveValues, App.FS_CALUnit0_Label_Synchronised)
        Assert.Equal(CInt(Live * 100), ModBusArray(141 + 3).AsShort)
        Assert.Equal("FTU", SensorUnits(0).Unit)
        Messages.Clear()
        ' Register 2 less register 133 is the reading in tenths of a degree, so entering (Reading
        ' + 50)/10 asks for an offset of 5.0 °C, which is later read back as 50 in register 133.
        Dim Reading As Integer = ModBusArray(2).AsShort - ModBusArray(133).AsShort
        App.FS_CalUnit0_TextBox_Set_Temp.Text = ((Reading + 50) / 10).ToString("0.0")
        App.FS_CalUnit0_TextBox_Set_TempCorrFactor.Text = "0.05"
        App.FS_CalUnit0_TextBox_Set_F_SlopeAFactor.Text = "1.100"
        App.FS_CalUnit0_TextBox_Set_T_Fix.Text = "20.0"
        App.FS_CalUnit0_Button_SetTemp.PerformClick()
        App.FS_CalUnit0_Button_Set_TempCorrFactor.PerformClick()
        App.FS_CalUnit0_Button_Set_F_SlopeFactor.PerformClick()
        App.FS_CalUnit0_Button_Set_T_Fix.PerformClick()
        Settle()
        ' The slope button reports three factors: A as entered, and B and C as the code derives
        ' them. Four clicks therefore give six messages.
        Assert.Equal({"5.0 Has been set as TemperatureOffset", "0.05 Has been set as TemperatureCorrectionFactor", "1.100 Has been set as f-slope A-factor",
                      "-0.00150 Has been set as f-slope B-factor", "0.000 Has been set as f-slope C-factor", "20.0 Has been set as T-Fix"}, Messages)
        Click(App.FS_CalUnit0_Button_RefreshValues)
        Settle()
        ' After a refresh the registers hold the entered values scaled: 5.0 × 10 = 50, 0.05 ×
        ' 10000 = 500, 1.100 × 1000 = 1100 and 20.0 × 10 = 200.
        Assert.Equal({50, 500, 1100, 200}, {133, 134, 120, 119}.Select(Function(Register) CInt(ModBusArray(Register).AsShort)))
    End Sub

    <Fact>
    Public Sub UnitOneTableIsCheckedAgainstUnitZeroAndSaved()
        StartSensor("--level 4")
        Connect()
        Open(App.TabFSCalibrationUnit1, App.FS_CalUnit1_DataGridView)
        Assert.Equal("0,0|98,100|290,300", Table(App.FS_CalUnit1_DataGridView))
        ' Putting 400 in column 2 of row 1 places it above the 300 of row 2, so message060 names
        ' both values and saving is disabled. GetValue then replaces the 400 with the live
        ' reading.
        Edit(App.FS_CalUnit1_DataGridView, 1, 2, "400")
        Assert.Equal(Text("message060", "400", "300"), App.FS_CALUnit1_Label_ErrorMessage.Text)
        Assert.False(App.FS_CalUnit1_Button_SaveValues.Enabled)
        GetValue(App.FS_CalUnit1_DataGridView, 1)
        Dim Live As String = App.FS_CalUnit1_DataGridView(2, 1).Value
        Assert.Equal(App.FS_CalUnit1_TextBox_CalUnit0_Value.Text, Live)
        Save(App.FS_CalUnit1_Button_SaveValues, App.FS_CALUnit1_Label_Synchronised)
        ' The row-1 value is stored in hundredths at 184, the unit 1 base 181 plus 3.
        Assert.Equal(CInt(Live * 100), ModBusArray(181 + 3).AsShort)
    End Sub
End Class

''' <summary>The checks the calibration jobs rest on, each on its own failing input.</summary>
Public Class CalibrationRuleTests
    ''' <summary>
    ''' With AllowUserToAddRows False, the grid holds only the rows Check adds, with no trailing new
    ''' row.
    ''' </summary>
    Private ReadOnly View As New DataGridView With {.ColumnCount = 3, .AllowUserToAddRows = False}
    Private ReadOnly Label As New Label, Message As New Label, SaveButton As New Button

    Public Sub New()
        StartProgram()
        Messages.Clear()
        SensorUnits.Clear()
        ' This gives units with factors 100, 100 and 10, all "NTU". Check hands unit 1 to the
        ' table validator and unit 2 to the CDU validator.
        For Each Exponent As Integer In {2, 2, 1}
            SensorUnits.Add(New RegisterValue With {.Factor = 10 ^ Exponent, .Unit = "NTU"})
        Next
        SensorUnit0MaxValue = 60000
        CurrentBasedonUnitNumber = 0
    End Sub

    ''' <summary>Rows "to,from" separated by ";"; gives the message and the red cells.</summary>
    Private Function Check(Cdu As Boolean, Rows As String) As String
        View.Rows.Clear()
        For Each Row As String In Rows.Split(";"c)
            ' Each row is prefixed with "0,", so column 0 holds 0 and the pair fills columns 1 and
            ' 2, the layout Table reads on the real pages.
            View.Rows.Add(("0," & Row).Split(","c))
        Next
        Dim Ok As Boolean = If(Cdu, Validate_DataGrid_CDU(View, 221, Label, SensorUnits(2), Message, SaveButton), Validate_DataGrid(View, 181, Label, SensorUnits(1), Message, SaveButton))
        ' The validator's result must agree with whether it left the save button enabled.
        Assert.Equal(Ok, SaveButton.Enabled)
        ' The result is the message text, a space, then each red cell as column/row. An accepted
        ' table gives a single space.
        Return Message.Text & " " & String.Join(" ", View.Rows.Cast(Of DataGridViewRow).SelectMany(Function(Row) Row.Cells.Cast(Of DataGridViewCell)).Where(Function(Cell) Cell.Style.BackColor = Drawing.Color.Red).Select(Function(Cell) Cell.ColumnIndex & "/" & Cell.RowIndex))
    End Function

    ''' <summary>
    ''' Each case gives the rows, the cells expected red and the message with its parameters. For
    ''' message060, "0,0;10,50;5,100" has column 1 falling from 10 to 5, so cell 1/2 turns red and
    ''' the message names 10 and 5.
    ''' </summary>
    <Theory>
    <InlineData(False, "0,0;10,50;5,100", "1/2", "message060", "10", "5")>
    <InlineData(False, "0,0;10,50;20,40", "2/2", "message060", "50", "40")>
    <InlineData(False, "0,0;10,50;400,100", "1/2", "message061")>
    <InlineData(False, "0,0;10,50;20,400", "2/2", "message061")>
    <InlineData(False, "0,0;10,50;100,100", "1/2 2/2", "message061")>
    <InlineData(True, "0,0;100,50;90,150", "1/2", "message060", "100", "90")>
    <InlineData(True, "0,0;100,50;200,40", "2/2", "message060", "50", "40")>
    <InlineData(True, "0,0;100,50;400,700", "2/2", "message065", "NTU", "600")>
    <InlineData(True, "0,0;1,100;4000,600", "1/2", "message059", "NTU", "60", "0.6", "600", "4000")>
    <InlineData(True, "0,0;100,50;400,400", "2/2", "message061")>
    Public Sub TableChecksRefuseTheTableWithTheirMessage(Cdu As Boolean, Rows As String, Red As String, MessageID As String, ParamArray Pars() As String)
        Assert.Equal(Text(MessageID, Pars) & " " & Red, Check(Cdu, Rows))
    End Sub

    <Fact>
    Public Sub CduFactorIsTheLargestPowerOfTenThatKeepsFullScaleInARegister()
        ' 35000 does not fit a signed 16-bit register at factor 1, but at 0.1 it becomes 3500, so
        ' the factor drops to 0.1 and 228 holds 3500. 227 holds 25000 for the 250 of that row.
        Assert.Equal(" ", Check(True, "0,0;500,50;35000,250"))
        Assert.Equal(0.1F, SensorUnits(2).Factor)
        Assert.Equal({3500, 25000}, {ModBusArray(228).AsShort, ModBusArray(227).AsShort})
    End Sub

    <Theory>
    <InlineData(800, 700, "The calculated slope")>
    <InlineData(100, 1500, "The calculated value at the intersection")>
    Public Sub NtuZeroPointIsRefusedForANegativeSlopeOrIntercept(LowAdc As Short, HighAdc As Short, Refusal As String)
        ' The references 1000/LowAdc and 10000/HighAdc set the line. 800 to 700 falls, giving a
        ' negative slope. 100 to 1500 rises by 1400/9000 ≈ 0.156 per NTU and meets 0 NTU at 1500 −
        ' 10000 × 0.156 ≈ −56. Both are refused, and 129 keeps its 123.
        ModBusArray(137).AsShort = 1000 : ModBusArray(136).AsShort = LowAdc
        ModBusArray(135).AsShort = 10000 : ModBusArray(130).AsShort = HighAdc
        ModBusArray(129).AsShort = 123
        Assert.False(Calculate_NTU_ZeroValue())
        Assert.StartsWith(Refusal, Assert.Single(Messages))
        Assert.Equal(123, ModBusArray(129).AsShort)
    End Sub

    <Fact>
    Public Sub TemperatureOffsetBeyondTenDegreesIsRefused()
        ' Register 2 = 200 with no offset is 20.0 °C, so entering 30.1 asks for an offset of 10.1
        ' °C, beyond the ±10 °C allowed, and register 133 stays 0.
        ModBusArray(2).AsShort = 200 : ModBusArray(133).AsShort = 0
        App.FS_CalUnit0_TextBox_Set_Temp.Text = "30.1"
        SetTemperatureOffset()
        Assert.Equal({"The entered Temperature of: 30.1°C leads to an offset of: 10.1°C, where only a maximum offset of +/-10 °C is allowed"}, Messages)
        Assert.Equal(0, ModBusArray(133).AsShort)
    End Sub
End Class

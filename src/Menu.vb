' Drives the Modbus sensor window: loading wires the handlers, fills a rolling XML buffer with 601
' zero samples and opens on the comm settings tab. Timer1 polls the MODBusManager every 100 ms.
' Each tick takes in a finished result, then, while the link is idle, sends one request: a chart
' sample when GraphTimer is due, else a calibration refresh, else the head of ModbusQueue.
' MoveGrafiek drops the oldest XML data node, appends the newest and has loadGrafiek rebind the
' whole chart from that XML. Start_StopMeasurement runs or resets GraphTimer and opens or closes
' the log file around it.
Imports System.IO
Imports System.Text
Imports System.Threading
Imports System.Windows.Forms.DataVisualization.Charting


Partial Public Class Menu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only one request is ever outstanding: the tick handler sends a new one only after it has
    ''' seen RequestStatus go from Done back to Idle.
    ''' </summary>
    Public WithEvents Comm As New MODBusManager

    ''' <summary>
    ''' Runs only while measuring; the tick handler compares its elapsed time with
    ''' GraphTimerNextMeasurement to decide when a chart sample is due.
    ''' </summary>
    Public GraphTimer As New Stopwatch
    ''' <summary>
    ''' Runs only while a calibration page is selected and triggers a register refresh every 500 ms.
    ''' </summary>
    Public CalibrationTimer As New Stopwatch
    ''' <summary>
    ''' Compared against 2000 ms in the tick handler to pace the status reads and the General
    ''' settings refresh.
    ''' </summary>
    Public SecondTimer As New Stopwatch


    ''' <summary>
    ''' Reassigned each time any of the three grids shows an editor, so the events declared on this
    ''' WithEvents field follow whichever cell is being edited.
    ''' </summary>
    Private WithEvents GridviewCellEditingControl As New Windows.Forms.DataGridViewTextBoxEditingControl

    Private Sub DataGridView_EditingControlShowing(ByVal sender As Object, ByVal e As Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles FS_CalUnit0_DataGridView.EditingControlShowing, FS_CalUnit1_DataGridView.EditingControlShowing, CAL_DataGridView.EditingControlShowing
        GridviewCellEditingControl = e.Control
    End Sub

    ''' <summary>
    ''' Order matters: the register array and translations must be loaded before the language, field
    ''' tags and tabs that read them are set up.
    ''' </summary>
    Private Sub Menu_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Lets KeyDownHandler see keystrokes before the focused control does.
        Me.KeyPreview = True
        AddHandler Me.KeyDown, AddressOf KeyDownHandler
        Call InitializeModbusArray()

        AddHandler Me.MainTabControl.SelectedIndexChanged, AddressOf MainTabControl_SelectedIndexChanged
        AddHandler Me.FactorySettingsTabControl.SelectedIndexChanged, AddressOf FactorySettingsTabControl_SelectedIndexChanged

        Call AddCheckboxesToExport()

        ' Must come before ChangeLanguage and any TranslateMessage call.
        XMLTranslate.Load(XMLTranslateLocation)
        Call fillXMLData()


        ' Polling granularity: measurement intervals and the 500 ms calibration refresh can only
        ' fire on a 100 ms tick boundary.
        Timer1.Interval = 100
        GraphTimer.Stop()
        CalibrationTimer.Stop()
        Call SetMeasureButtonAppearance(False)
        Call SetStateDisconnect()


        Call Set_Field_Tags()
        Call IntializeEnumCombos()

        Call ChangeLanguage()
        Call SetSpecialRegisterAccess()

        Call EnableTabPages(False)
        ' The adapters' ports are listed at the start.
        Call EnterTabCommSettings()

    End Sub

    ''' <summary>
    ''' Restores the last used port and log file location from My.Settings; the baud rate always
    ''' starts at 19200.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        Com_Combo_Baudrate.SelectedItem = "19200"
        Com_Combo_Comport.SelectedItem = My.Settings.Comport

        DataExp_TextBox_Directory.Text = My.Settings.LogDirectory
        DataExp_TextBox_Filename.Text = My.Settings.LogFile

        Me.Text = My.Application.Info.AssemblyName
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Creates the 'root' element that AddDataNode and ClearXMLData reach through documentElement.
    ''' </summary>
    Public Function CreateDataXMLRootNode()
        XMLData.createProcessingInstruction("xml", "version='1.0' encoding='UTF-8'")
        Dim element As MSXML2.IXMLDOMElement
        element = XMLData.createNode("element", "root", "")
        XMLData.appendChild(element)
        Return Nothing
    End Function

    ''' <summary>
    ''' Appends one data node whose children are stamp, Measurement, Temperature and SwitchState, in
    ''' that order; loadGrafiek binds chart columns 0 to 3 by this order, so it must not change.
    ''' Returns the same document it was given.
    ''' </summary>
    Public Function AddDataNode(ByVal xmldoc As MSXML2.DOMDocument60, ByVal Measurement As Single, ByVal Temperature As Single, ByVal SwitchState As Integer, ByVal datum As Date) As MSXML2.DOMDocument60
        Dim elmData As MSXML2.IXMLDOMElement  ' Objects for the construction of the XML file
        Dim elmNew As MSXML2.IXMLDOMElement
        Dim datetext As String
        elmNew = xmldoc.createElement("data")
        elmData = xmldoc.documentElement.appendChild(elmNew)
        If IsDate(datum) Then
            datetext = datum
        Else : datum = Now

        End If
        Dim hourText As String
        Dim secondText As String
        Dim minuteText As String
        ' Each part is zero-padded by hand, so 7:04:09 becomes "07:04:09". Only the time of day is
        ' stored.
        minuteText = datum.Minute
        secondText = datum.Second
        hourText = datum.Hour
        If datum.Minute < 10 Then
            minuteText = "0" & minuteText
        End If

        If datum.Second < 10 Then
            secondText = "0" & secondText
        End If
        If datum.Hour < 10 Then
            hourText = "0" & hourText
        End If
        datetext = hourText & ":" & minuteText & ":" & secondText
        elmNew = xmldoc.createElement("stamp")
        elmNew.text = datetext
        elmData.appendChild(elmNew)

        elmNew = xmldoc.createElement("Measurement") ' Code used to write information into XML format
        ' The number is turned into text in the current culture, so a decimal comma such as 12,5
        ' is rewritten as 12.5 before the DataSet parses it.
        elmNew.text = Replace(Measurement, ",", ".")
        elmData.appendChild(elmNew)

        elmNew = xmldoc.createElement("Temperature")
        elmNew.text = Replace(Temperature, ",", ".")
        elmData.appendChild(elmNew)

        elmNew = xmldoc.createElement("SwitchState")
        elmNew.text = Replace(SwitchState, ",", ".")
        elmData.appendChild(elmNew)

        Return xmldoc
    End Function

    ''' <summary>
    ''' Builds the root and then the zero-filled sample window; it must run once before MoveGrafiek
    ''' or loadGrafiek touch XMLData.
    ''' </summary>
    Public Function fillXMLData()
        Call CreateDataXMLRootNode()
        Call ClearXMLData()
        Return Nothing
    End Function


    ''' <summary>
    ''' Removes every data node and appends 601 zero samples stamped Now (counter 0 to 600
    ''' inclusive). The chart window is therefore fixed at 601 points, about 10 minutes at a 1
    ''' second time base.
    ''' </summary>
    Public Function ClearXMLData()

        Dim ConcentrationNodes As MSXML2.IXMLDOMNodeList
        ConcentrationNodes = XMLData.documentElement.selectNodes("//data")
        For Each node In ConcentrationNodes
            node.parentNode.removeChild(node)
        Next
        Dim counter As Integer
        For counter = 0 To 600
            XMLData = AddDataNode(XMLData, 0, 0, 0, Now)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Scrolls the chart by one sample: the oldest node goes and a new one is appended, so the
    ''' count stays at 601. The new sample uses the CurrentUnit scaling of its raw register and the
    ''' PT1000 temperature. A log line is written only while the log file is open.
    ''' </summary>
    Private Function MoveGrafiek()
        Dim element As MSXML2.IXMLDOMElement
        element = XMLData.documentElement.firstChild
        ' The first child is always the oldest sample, because AddDataNode only appends at the
        ' end.
        element = element.parentNode.removeChild(element) 'firstChild) es muy lento Tal vez por la cantidad de nodos

        ' Switch state 0 shows message036 and any other value message037, matching the custom
        ' labels at 0 and 1 on chart area 1.
        If ModBusArray(RI_SwitchState).AsUShort = 0 Then
            Measure_TextBox_Switch.Text = TranslateMessage("message036", Nothing, Nothing, Nothing, Nothing, "", "")
        Else
            Measure_TextBox_Switch.Text = TranslateMessage("message037", Nothing, Nothing, Nothing, Nothing, "", "")
        End If

        loadGrafiek((AddDataNode(XMLData, CurrentUnit.ConstructFieldValue(ModBusArray(CurrentUnit.Pointer).AsShort), Constants.PT1000Temp.ConstructFieldValue(ModBusArray(Constants.PT1000Temp.Pointer).AsShort), ModBusArray(RI_SwitchState).AsUShort, Now)))
        If LogFileIsOpen = True Then
            WriteLogFile(False)
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Serializes the whole document, reads it into a DataSet and rebinds every series on each
    ''' call. Table 0 holds the columns stamp, Measurement, Temperature and SwitchState. The text
    ''' boxes show the latest raw registers scaled by the current unit.
    ''' </summary>
    Public Function loadGrafiek(xmldoc As MSXML2.DOMDocument60)
        Dim dsChartData As New DataSet()
        Dim datacontentsreader As New System.IO.StringReader(xmldoc.xml)

        Measure_TextBox_OffsetValue.Text = CurrentUnit.ConstructFieldValue(ModBusArray(SensorUnitsOffsetPointer(CurrentUnitNumber)).AsShort) & " " & CurrentUnit.Unit
        Measure_TextBox_Value.Text = CurrentUnit.ConstructFieldValue(ModBusArray(CurrentUnit.Pointer).AsShort) & " " & CurrentUnit.Unit
        Measure_TextBox_Temp.Text = Constants.PT1000Temp.ConstructFieldValue(ModBusArray(Constants.PT1000Temp.Pointer).AsShort) & " °C"

        dsChartData.ReadXml(datacontentsreader)
        Grafiek.DataSource = dsChartData
        Grafiek.Series.Item("Measurement").XValueMember = dsChartData.Tables(0).Columns(0).ColumnName
        Grafiek.Series.Item("Measurement").YValueMembers = dsChartData.Tables(0).Columns(1).ColumnName
        Grafiek.Series.Item("Temperature").XValueMember = dsChartData.Tables(0).Columns(0).ColumnName
        Grafiek.Series.Item("Temperature").YValueMembers = dsChartData.Tables(0).Columns(2).ColumnName
        Grafiek.Series.Item("Switch").XValueMember = dsChartData.Tables(0).Columns(0).ColumnName
        Grafiek.Series.Item("Switch").YValueMembers = dsChartData.Tables(0).Columns(3).ColumnName

        Grafiek.Series.Item("Measurement").Color = Color.Red
        Grafiek.Series.Item("Temperature").Color = Color.Green
        Grafiek.Series.Item("Switch").Color = Color.Orange

        Grafiek.Series.Item("Measurement").YAxisType = DataVisualization.Charting.AxisType.Primary
        Grafiek.Series.Item("Temperature").YAxisType = DataVisualization.Charting.AxisType.Secondary

        Grafiek.Titles.Item("SensorIdentification").Text = ID_TextBox_SensorTagNr_Current.Text & " / " & ID_TextBox_SensorTypeNr_Current.Text & " / " & ID_TextBox_Reseller_Current.Text

        ' A precision of zero or less gives integer labels; any positive precision gives two
        ' decimals.
        If CurrentUnit.Precision <= 0 Then
            Grafiek.ChartAreas.Item(0).AxisY.LabelStyle.Format = "N0"
        Else
            Grafiek.ChartAreas.Item(0).AxisY.LabelStyle.Format = "N2"
        End If
        Grafiek.ChartAreas.Item(0).AxisY.Title = CurrentUnit.Unit
        Grafiek.ChartAreas.Item(0).AxisY.StripLines.Clear()
        ' Threshold lines in display units: a raw level of 250 with a Factor of 10 draws the line
        ' at 25.
        Call AddStripline(ModBusArray(SwitchOffLevel.Pointer).AsShort / CurrentUnit.Factor, Color.Magenta, PAR_Label_SwitchOffLevel.Text)
        Call AddStripline(ModBusArray(SwitchOnLevel.Pointer).AsShort / CurrentUnit.Factor, Color.Cyan, PAR_Label_SwitchOnLevel.Text)
        Grafiek.ChartAreas.Item(0).AxisY2.Title = TranslateMessage("message034", PT1000Temp.Unit, Nothing, Nothing, Nothing, "", "")


        Grafiek.Series.Item("Measurement").LegendText = CurrentUnit.Unit
        Grafiek.Series.Item("Measurement").ToolTip = CurrentUnit.Unit
        Grafiek.Series.Item("Temperature").LegendText = TranslateMessage("message034", Nothing, Nothing, Nothing, Nothing, "", "")
        Grafiek.Series.Item("Temperature").ToolTip = TranslateMessage("message034", Nothing, Nothing, Nothing, Nothing, "", "")
        Grafiek.Series.Item("Switch").ToolTip = TranslateMessage("message035", Nothing, Nothing, Nothing, Nothing, "", "")
        Grafiek.Series.Item("Switch").LegendText = TranslateMessage("message035", Nothing, Nothing, Nothing, Nothing, "", "")

        ' Chart area 1 shows the switch state, with one label spanning each of the values 0 and 1
        ' (±0.5).
        Grafiek.ChartAreas.Item(1).AxisY.CustomLabels.Clear()
        Grafiek.ChartAreas.Item(1).AxisY.CustomLabels.Add(-0.5, 0.5, TranslateMessage("message036", Nothing, Nothing, Nothing, Nothing, "", ""))
        Grafiek.ChartAreas.Item(1).AxisY.CustomLabels.Add(0.5, 1.5, TranslateMessage("message037", Nothing, Nothing, Nothing, Nothing, "", ""))
        Grafiek.DataBind()
        ' A peak temperature of 23.4 rounds up to 24, below 50, so the secondary axis is fixed at
        ' 50; from 50 upwards the axis scales automatically (NaN).
        If CInt(Math.Ceiling(Grafiek.Series.Item("Temperature").Points.FindMaxByValue().YValues(0))) < 50 Then
            Grafiek.ChartAreas.Item(0).AxisY2.Maximum = 50
        Else
            Grafiek.ChartAreas.Item(0).AxisY2.Maximum = Double.NaN
        End If
        Dim Pmax As Integer
        Dim Pminimum As Single
        ' Pminimum is 100 / 10^Precision: 100 at precision 0, 10 at precision 1. With precision 1
        ' and a peak of 3.2, Pmax is 4 and the axis is capped at 10, so a flat or all-zero buffer
        ' does not get a tiny scale.
        Pmax = Math.Ceiling(Grafiek.Series.Item("Measurement").Points.FindMaxByValue().YValues(0))
        Pminimum = 100 / (10 ^ CurrentUnit.Precision)
        If Pmax <= Pminimum Then
            Grafiek.ChartAreas.Item(0).AxisY.Maximum = Pminimum
        Else
            Grafiek.ChartAreas.Item(0).AxisY.Maximum = Double.NaN
        End If

        Grafiek.Show()
        If DataExp_CheckBox_EnableLogging.Checked = True Then
            Measure_Label_DataLoggingActive.Visible = True
        Else
            Measure_Label_DataLoggingActive.Visible = False
        End If

        Return Nothing
    End Function

    Private Sub btnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_RunStop.Click, Button_RunStart.Click
        Call Start_StopMeasurement()

    End Sub
    ''' <summary>
    ''' Toggles measuring. Reset stops GraphTimer and zeroes it, so the tick handler sends no more
    ''' chart samples. Starting locks the export settings, opens the log and writes its header, then
    ''' starts the timer.
    ''' </summary>
    Private Sub Start_StopMeasurement()
        If GraphTimer.IsRunning Then
            GraphTimer.Reset()
            Call SetMeasureButtonAppearance(False)
            DataExp_CheckBox_EnableLogging.Enabled = True
            DataExp_GroupBox.Enabled = True
            ' The checkbox was disabled while running, so its state still matches whether a file
            ' was opened at start.
            If DataExp_CheckBox_EnableLogging.Checked = True Then
                LogFileIsOpen = False
                LogFileWriter.Close()
            End If
        Else
            DataExp_CheckBox_EnableLogging.Enabled = False
            DataExp_GroupBox.Enabled = False
            If DataExp_CheckBox_EnableLogging.Checked = True Then
                LogFileWriter = OpenDataExportFile()
                LogFileIsOpen = True
                WriteLogFile(True) 'Writes the settings to the file
            End If
            GraphTimer.Start()
            ' Starting from zero makes the first tick with any elapsed time send a sample at once.
            GraphTimerNextMeasurement = 0
            Call SetMeasureButtonAppearance(True)
        End If
    End Sub


    ''' <summary>
    ''' Runs every 100 ms with ModbusQueue locked. It first takes in any finished result, then sends
    ''' at most one new request, then queues the periodic status reads. Exit Sub inside SyncLock
    ''' still releases the lock.
    ''' </summary>
    Private Sub TimerEventProcessor(ByVal myObject As Object, ByVal myEventArgs As EventArgs) Handles Timer1.Tick
        Dim mRegister As New Draviro.ModBusRegister
        SyncLock ModbusQueue
            ' Start does nothing on a watch that is already running, so time keeps adding up while
            ' a calibration page stays selected.
            If MainTabControl.SelectedIndex = MainTabControl.TabPages.IndexOf(TabCalibration) Or (MainTabControl.SelectedIndex = MainTabControl.TabPages.IndexOf(TabFactorySettings) And (FactorySettingsTabControl.SelectedIndex = FactorySettingsTabControl.TabPages.IndexOf(TabFSCalibrationUnit0) Or FactorySettingsTabControl.SelectedIndex = FactorySettingsTabControl.TabPages.IndexOf(TabFSCalibrationUnit1))) Then
                CalibrationTimer.Start()
            Else
                CalibrationTimer.Reset()
                CalibrationTimer.Stop()

            End If
            ' Setting Idle here lets the block below send the next request in the same tick. Any
            ' success resets CommErrors, so only consecutive failures above MaxCommErrors close
            ' the connection.
            If Comm.RequestStatus = MODBusManager.RequestStatusValue.Done Then
                Comm.RequestStatus = MODBusManager.RequestStatusValue.Idle

                If Comm.RequestResult = MODBusManager.RequestResultValue.WriteOK Then
                    CommErrors = 0
                    Call Handle_Write_Response()
                ElseIf Comm.RequestResult = MODBusManager.RequestResultValue.ReadOK Then
                    CommErrors = 0
                    'SHOW RESULT: Data of Comm.Data
                    Call Handle_Read_Response()
                Else
                    Com_ErrorMessage.Text = "Error: " & Comm.RequestResult.ToString & ", Last Message: " & Comm.Message
                    CommErrors = CommErrors + 1
                    If CommErrors > MaxCommErrors Then
                        CloseDownConnection()
                        DialogMessage(MessageBoxButtons.OK, "message053", Nothing, Nothing, Nothing, Nothing, "", "") '("ERROR: CONNECTION LOST!")
                    End If
                End If
            End If


            If Comm.RequestStatus = MODBusManager.RequestStatusValue.Idle Then
                ' Priority: a due chart sample comes first, then a calibration refresh, and only
                ' then the queue.
                If GraphTimer.ElapsedMilliseconds > GraphTimerNextMeasurement Then
                    ' The schedule moves forward by one interval: with a 1 s base, next 5000 and
                    ' elapsed 5050, next becomes 6000. If the link fell behind (elapsed 7200),
                    ' next jumps to 8200 so missed samples are not sent back to back.
                    GraphTimerNextMeasurement += (Measure_UpDown_TimeBase.Value * 1000)
                    If GraphTimerNextMeasurement < GraphTimer.ElapsedMilliseconds Then
                        GraphTimerNextMeasurement = GraphTimer.ElapsedMilliseconds + (Measure_UpDown_TimeBase.Value * 1000)
                    End If
                    ' Reads 35 registers from the first sensor unit for the chart, then queues the
                    ' offset status and the current unit's offset to follow.
                    RequestStartAddress = SensorUnits(0).Pointer
                    RequestNrOfAddresses = 35
                    Comm.RequestData(RequestStartAddress, RequestNrOfAddresses)
                    RequestIsForChart = True

                    ModbusQueue.Enqueue(New Draviro.Request With {.RequestType = Enums.RequestTypeEnum.Read, .StartAddress = OffsetStatus.Pointer, .Length_Value = 1})
                    ModbusQueue.Enqueue(New Draviro.Request With {.RequestType = Enums.RequestTypeEnum.Read, .StartAddress = SensorUnitsOffsetPointer(CurrentUnitNumber), .Length_Value = 1})
                ElseIf CalibrationTimer.ElapsedMilliseconds > 500 Then
                    CalibrationTimer.Restart()
                    RequestStartAddress = SensorUnits(0).Pointer
                    ' The calibration refresh reads 22 registers, plus two raw amplifier registers
                    ' for Reflection or NTU sensors.
                    RequestNrOfAddresses = 22
                    Comm.RequestData(RequestStartAddress, RequestNrOfAddresses)
                    If SensorType = PossibleBootloaderTypes.Reflection Or SensorType = PossibleBootloaderTypes.NTU Then ' GS-L or GS-S
                        ModbusQueue.Enqueue(New Draviro.Request With {.RequestType = Enums.RequestTypeEnum.Read, .StartAddress = RI_AmpOnRAW, .Length_Value = 2})
                    End If
                Else
                    If ModbusQueue.Count > 0 Then
                        ' Peek sends the request, and the entry is dequeued only after it has been
                        ' sent.
                        If ModbusQueue.Peek.RequestType = RequestTypeEnum.Read Then 'Read
                            RequestStartAddress = ModbusQueue.Peek.StartAddress
                            RequestNrOfAddresses = ModbusQueue.Peek.Length_Value
                            Comm.RequestData(RequestStartAddress, RequestNrOfAddresses)
                        Else 'Write
                            RequestStartAddress = ModbusQueue.Peek.StartAddress
                            ' For writes, Length_Value carries the value: negative values are set
                            ' through AsShort and others through AsUShort, then sent as AsUShort.
                            If ModbusQueue.Peek.Length_Value < 0 Then
                                mRegister.AsShort = ModbusQueue.Peek.Length_Value
                            Else
                                mRegister.AsUShort = ModbusQueue.Peek.Length_Value
                            End If

                            Comm.WriteRegister(RequestStartAddress, mRegister.AsUShort)
                        End If
                        If ModbusQueue.Count > 0 Then
                            ModbusQueue.Dequeue()
                        End If
                        ' The periodic status reads leave the cursor alone; other queued requests
                        ' show the wait cursor until the queue is empty.
                        If RequestStartAddress <> RI_ErrorWord And RequestStartAddress <> RI_CurAccessLevel And RequestStartAddress <> SensorID.Pointer Then
                            Me.Cursor = Cursors.WaitCursor
                        End If
                    Else
                        Me.Cursor = Cursors.Default
                    End If
                End If
            End If
            ' On the General settings tab, every 2 s the tab is refreshed and the status reads
            ' below are skipped.
            If SecondTimer.ElapsedMilliseconds > 2000 Then
                If MainTabControl.SelectedIndex = MainTabControl.TabPages.IndexOf(TabGeneralSettings) Then
                    EnterTabGeneralSettings()
                    SecondTimer.Restart()
                    Exit Sub
                End If


                ' When the condition fails, SecondTimer is not restarted, so the status reads are
                ' queued on the first tick where it holds.
                If GraphTimer.IsRunning = False Or Measure_UpDown_TimeBase.Value >= 5 Then

                    ModbusQueue.Enqueue(New Draviro.Request With {.RequestType = Enums.RequestTypeEnum.Read, .StartAddress = RI_ErrorWord, .Length_Value = 1})
                    ModbusQueue.Enqueue(New Draviro.Request With {.RequestType = Enums.RequestTypeEnum.Read, .StartAddress = RI_CurAccessLevel, .Length_Value = 1})
                    ModbusQueue.Enqueue(New Draviro.Request With {.RequestType = Enums.RequestTypeEnum.Read, .StartAddress = SensorID.Pointer, .Length_Value = RI_SensorIDLength})
                    ModbusQueue.Enqueue(New Draviro.Request With {.RequestType = Enums.RequestTypeEnum.Read, .StartAddress = OffsetStatus.Pointer, .Length_Value = 1})
                    ModbusQueue.Enqueue(New Draviro.Request With {.RequestType = Enums.RequestTypeEnum.Read, .StartAddress = SensorUnitsOffsetPointer(CurrentUnitNumber), .Length_Value = 1})
                    SecondTimer.Restart()
                End If 'The only reason this code can't run when logging is that it will stop the measurement timer...........
            End If
        End SyncLock
    End Sub


End Class

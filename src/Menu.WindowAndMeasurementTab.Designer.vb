Partial Class Menu
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim StripLine1 As System.Windows.Forms.DataVisualization.Charting.StripLine = New System.Windows.Forms.DataVisualization.Charting.StripLine()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title1 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Root_FaultIndicator = New System.Windows.Forms.Label()
        Me.Root_MeasureIndicator = New System.Windows.Forms.Label()
        Me.MainTabControl = New System.Windows.Forms.TabControl()
        Me.TabMeasurement = New System.Windows.Forms.TabPage()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Measure_Label_DataLoggingActive = New System.Windows.Forms.Label()
        Me.Measure_Label_Offset = New System.Windows.Forms.Label()
        Me.Measure_GroupBox_Offset = New System.Windows.Forms.GroupBox()
        Me.Measure_CheckBox_OffsetOnOff = New System.Windows.Forms.CheckBox()
        Me.Measure_Button_ZeroOffset = New System.Windows.Forms.Button()
        Me.Measure_Label_OffsetValue = New System.Windows.Forms.Label()
        Me.Measure_TextBox_OffsetValue = New System.Windows.Forms.TextBox()
        Me.Grafiek = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Measure_Label_Switch = New System.Windows.Forms.Label()
        Me.Measure_TextBox_Switch = New System.Windows.Forms.TextBox()
        Me.Measure_Label_Temp = New System.Windows.Forms.Label()
        Me.Measure_TextBox_Value = New System.Windows.Forms.TextBox()
        Me.Measure_TextBox_Temp = New System.Windows.Forms.TextBox()
        Me.Measure_Label_CurrentValue = New System.Windows.Forms.Label()
        Me.Button_RunStart = New System.Windows.Forms.Button()
        Me.Measure_UpDown_TimeBase = New System.Windows.Forms.NumericUpDown()
        Me.Measure_Label_TimeBase = New System.Windows.Forms.Label()
        Me.Measure_Button_ResetGraph = New System.Windows.Forms.Button()
        Me.Button_RunStop = New System.Windows.Forms.Button()
        Me.TabGeneralSettings = New System.Windows.Forms.TabPage()
        Me.GS_TextBox_AccessLevel = New System.Windows.Forms.TextBox()
        Me.GS_GroupBox_Status = New System.Windows.Forms.GroupBox()
        Me.GS_GroupBox_Warning = New System.Windows.Forms.GroupBox()
        Me.GS_Label_LowSignalErr = New System.Windows.Forms.Label()
        Me.GS_CheckBox_LowSignalErr = New System.Windows.Forms.CheckBox()
        Me.GS_Button_SetV4096Correction = New System.Windows.Forms.Button()
        Me.GS_Label_IRefDarkUnit = New System.Windows.Forms.Label()
        Me.GS_Label_LEDVoltageUnit = New System.Windows.Forms.Label()
        Me.GS_Label_PCBTempUnit = New System.Windows.Forms.Label()
        Me.GS_Label_LEDCurrentUnit = New System.Windows.Forms.Label()
        Me.GS_Label_IRefDemiUnit = New System.Windows.Forms.Label()
        Me.GS_Label_CoreVoltageUnit = New System.Windows.Forms.Label()
        Me.GS_Label_Vref5V0Unit = New System.Windows.Forms.Label()
        Me.GS_Label_Vref4V1Unit = New System.Windows.Forms.Label()
        Me.GS_Label_Vref2V0Unit = New System.Windows.Forms.Label()
        Me.GS_Label_PCB_HighestTempUnit = New System.Windows.Forms.Label()
        Me.GS_Label_SensorHighestTempUnit = New System.Windows.Forms.Label()
        Me.GS_TextBox_LEDVoltage = New System.Windows.Forms.TextBox()
        Me.GS_Label_LEDVoltage = New System.Windows.Forms.Label()
        Me.GS_TextBox_LEDCurrent = New System.Windows.Forms.TextBox()
        Me.GS_Label_LEDCurrent = New System.Windows.Forms.Label()
        Me.GS_TextBox_Vref5V0 = New System.Windows.Forms.TextBox()
        Me.GS_Label_Vref5V0 = New System.Windows.Forms.Label()
        Me.GS_TextBox_PCBTemp = New System.Windows.Forms.TextBox()
        Me.GS_Label_PCBTemp = New System.Windows.Forms.Label()
        Me.GS_TextBox_Vref2V0 = New System.Windows.Forms.TextBox()
        Me.GS_Label_Vref2V0 = New System.Windows.Forms.Label()
        Me.GS_GroupBox_Error = New System.Windows.Forms.GroupBox()
        Me.GS_Label_Overexposure = New System.Windows.Forms.Label()
        Me.GS_CheckBox_Overexposure = New System.Windows.Forms.CheckBox()
        Me.GS_PanelBox_Error1 = New System.Windows.Forms.Panel()
        Me.GS_Label_VRef_2_0Err = New System.Windows.Forms.Label()
        Me.GS_Label_VRef_4_1Err = New System.Windows.Forms.Label()
        Me.GS_CheckBox_VRef_2_0Err = New System.Windows.Forms.CheckBox()
        Me.GS_CheckBox_VRef_4_1Err = New System.Windows.Forms.CheckBox()
        Me.GS_Label_OverFlowErr = New System.Windows.Forms.Label()
        Me.GS_CheckBox_OverFlowErr = New System.Windows.Forms.CheckBox()
        Me.GS_Label_GeneralErr = New System.Windows.Forms.Label()
        Me.GS_CheckBox_GeneralErr = New System.Windows.Forms.CheckBox()
        Me.GS_Label_PCBOvertempErr = New System.Windows.Forms.Label()
        Me.GS_CheckBox_PCBOvertempErr = New System.Windows.Forms.CheckBox()
        Me.GS_Label_VRef_5_0Err = New System.Windows.Forms.Label()
        Me.GS_Label_LEDVoltageErr = New System.Windows.Forms.Label()
        Me.GS_Label_LEDCurrentErr = New System.Windows.Forms.Label()
        Me.GS_Label_OverTempErr = New System.Windows.Forms.Label()
        Me.GS_Label_CDUCALErr = New System.Windows.Forms.Label()
        Me.GS_Label_Unit1CALErr = New System.Windows.Forms.Label()
        Me.GS_Label_Unit0CALErr = New System.Windows.Forms.Label()
        Me.GS_Label_EEPROMErr = New System.Windows.Forms.Label()
        Me.GS_CheckBox_EEPROMErr = New System.Windows.Forms.CheckBox()
        Me.GS_CheckBox_Unit0CALErr = New System.Windows.Forms.CheckBox()
        Me.GS_CheckBox_VRef_5_0Err = New System.Windows.Forms.CheckBox()
        Me.GS_CheckBox_Unit1CALErr = New System.Windows.Forms.CheckBox()
        Me.GS_CheckBox_CDUCALErr = New System.Windows.Forms.CheckBox()
        Me.GS_CheckBox_LEDVoltageErr = New System.Windows.Forms.CheckBox()
        Me.GS_CheckBox_OverTempErr = New System.Windows.Forms.CheckBox()
        Me.GS_CheckBox_LEDCurrentErr = New System.Windows.Forms.CheckBox()
        Me.GS_TextBox_IRefDark = New System.Windows.Forms.TextBox()
        Me.GS_TextBox_IRefDemi = New System.Windows.Forms.TextBox()
        Me.GS_Label_IRefDark = New System.Windows.Forms.Label()
        Me.GS_Label_IRefDemi = New System.Windows.Forms.Label()
        Me.GS_TextBox_CoreVoltage = New System.Windows.Forms.TextBox()
        Me.GS_TextBox_Vref4V1 = New System.Windows.Forms.TextBox()
        Me.GS_Label_CoreVoltage = New System.Windows.Forms.Label()
        Me.GS_Label_Vref4V1 = New System.Windows.Forms.Label()
        Me.GS_Label_UpTime = New System.Windows.Forms.Label()
        Me.GS_TextBox_NrOfFlashes = New System.Windows.Forms.TextBox()
        Me.GS_TextBox_PCBOverTemps = New System.Windows.Forms.TextBox()
        Me.GS_TextBox_WDTReset = New System.Windows.Forms.TextBox()
        Me.GS_Label_Startups = New System.Windows.Forms.Label()
        Me.GS_TextBox_LowVolt = New System.Windows.Forms.TextBox()
        Me.GS_Label_SensorHighestTemp = New System.Windows.Forms.Label()
        Me.GS_Label_PCB_HighestTemp = New System.Windows.Forms.Label()
        Me.GS_Label_NrOfFlashes = New System.Windows.Forms.Label()
        Me.GS_Label_PT1000OverTemps = New System.Windows.Forms.Label()
        Me.GS_Label_WDTReset = New System.Windows.Forms.Label()
        Me.GS_TextBox_PT1000OverTemps = New System.Windows.Forms.TextBox()
        Me.GS_Label_LowVolt = New System.Windows.Forms.Label()
        Me.GS_Label_PCBOverTemps = New System.Windows.Forms.Label()
        Me.GS_TextBox_PCB_HighestTemp = New System.Windows.Forms.TextBox()
        Me.GS_TextBox_UpTime = New System.Windows.Forms.TextBox()
        Me.GS_TextBox_SensorHighestTemp = New System.Windows.Forms.TextBox()
        Me.GS_TextBox_Startups = New System.Windows.Forms.TextBox()
        Me.GS_TextBox_PassWord = New System.Windows.Forms.TextBox()
        Me.GS_Button_Login = New System.Windows.Forms.Button()
        Me.GS_Label_PassWord = New System.Windows.Forms.Label()
        Me.GS_Label_AccessLevel = New System.Windows.Forms.Label()
        Me.GS_Label_Language = New System.Windows.Forms.Label()
        Me.GS_Combo_Language = New System.Windows.Forms.ComboBox()
        Me.TabDataExport = New System.Windows.Forms.TabPage()
        Me.DataExp_Label_CSV = New System.Windows.Forms.Label()
        Me.DataExp_TextBox_Filename = New System.Windows.Forms.TextBox()
        Me.DataExp_Button_ChooseDir = New System.Windows.Forms.Button()
        Me.DataExp_TextBox_Directory = New System.Windows.Forms.TextBox()
        Me.DataExp_CheckBox_EnableLogging = New System.Windows.Forms.CheckBox()
        Me.DataExp_GroupBox = New System.Windows.Forms.GroupBox()
        Me.DataExp_CheckBox_StandardDeviation = New System.Windows.Forms.CheckBox()
        Me.DataExp_CheckBox_WarningBits = New System.Windows.Forms.CheckBox()
        Me.DataExp_CheckBox_ErrorBits = New System.Windows.Forms.CheckBox()
        Me.DataExp_CheckBox_Switch = New System.Windows.Forms.CheckBox()
        Me.DataExp_CheckBox_Temp = New System.Windows.Forms.CheckBox()
        Me.DataExp_CheckBox_DateTime = New System.Windows.Forms.CheckBox()
        Me.DataExp_CheckBox_Date = New System.Windows.Forms.CheckBox()
        Me.DataExp_CheckBox_Time = New System.Windows.Forms.CheckBox()
        Me.TabSensorID = New System.Windows.Forms.TabPage()
        Me.ID_Button_Refresh_SensorID = New System.Windows.Forms.Button()
        Me.ID_Label_Synchronised = New System.Windows.Forms.Label()
        Me.ID_TextBox_BootLoaderID = New System.Windows.Forms.TextBox()
        Me.ID_TextBox_Label_BootLoaderID = New System.Windows.Forms.Label()
        Me.ID_TextBox_SensorTagNr_Current = New System.Windows.Forms.TextBox()
        Me.ID_TextBox_Label_SensorTagnr = New System.Windows.Forms.Label()
        Me.ID_TextBox_SensorTypeNr_Current = New System.Windows.Forms.TextBox()
        Me.ID_TextBox_Label_SensorTypenr = New System.Windows.Forms.Label()
        Me.ID_TextBox_SensorSerieNr_Current = New System.Windows.Forms.TextBox()
        Me.ID_TextBox_Label_SensorSerienr = New System.Windows.Forms.Label()
        Me.ID_TextBox_PCBVersion = New System.Windows.Forms.TextBox()
        Me.ID_TextBox_Label_PCBVersion = New System.Windows.Forms.Label()
        Me.ID_TextBox_FirmwareID = New System.Windows.Forms.TextBox()
        Me.ID_TextBox_Label_FirmwareID = New System.Windows.Forms.Label()
        Me.ID_TextBox_PCBId = New System.Windows.Forms.TextBox()
        Me.ID_TextBox_Label_PCBId = New System.Windows.Forms.Label()
        Me.ID_TextBox_Reseller_Current = New System.Windows.Forms.TextBox()
        Me.ID_TextBox_Label_ResellerID = New System.Windows.Forms.Label()
        Me.ID_TextBox_Manufacturer_Current = New System.Windows.Forms.TextBox()
        Me.ID_TextBox_Label_ManufacturerID = New System.Windows.Forms.Label()
        Me.ID_Button_SaveSensorId = New System.Windows.Forms.Button()
        Me.ID_TextBox_Techniveau_Current = New System.Windows.Forms.TextBox()
        Me.ID_TextBox_Label_TechniveauID = New System.Windows.Forms.Label()
        Me.TabCommSettings = New System.Windows.Forms.TabPage()
        Me.Com_Button_FlashLCD = New System.Windows.Forms.Button()
        Me.Com_InfoMessage = New System.Windows.Forms.Label()
        Me.Com_Button_FlashSensor = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Com_Service_Panel = New System.Windows.Forms.Panel()
        Me.Com_ErrorMessage = New System.Windows.Forms.TextBox()
        Me.Com_Label_FlashStatus = New System.Windows.Forms.Label()
        Me.Com_Button_Refresh = New System.Windows.Forms.Button()
        Me.Com_Label_ModBusAddress = New System.Windows.Forms.Label()
        Me.Com_Combo_ModBusAddress = New System.Windows.Forms.NumericUpDown()
        Me.Com_Button_Disconnect = New System.Windows.Forms.Button()
        Me.Com_Button_Connect = New System.Windows.Forms.Button()
        Me.Com_Label_Parity = New System.Windows.Forms.Label()
        Me.Com_Combo_Parity = New System.Windows.Forms.ComboBox()
        Me.Com_Label_Baudrate = New System.Windows.Forms.Label()
        Me.Com_Combo_Baudrate = New System.Windows.Forms.ComboBox()
        Me.Com_Label_Comport = New System.Windows.Forms.Label()
        Me.Com_Combo_Comport = New System.Windows.Forms.ComboBox()
        Me.TabCalibration = New System.Windows.Forms.TabPage()
        Me.CAL_Button_GetFromFile = New System.Windows.Forms.Button()
        Me.CAL_Button_SaveToFile = New System.Windows.Forms.Button()
        Me.CAL_Label_ErrorMessage = New System.Windows.Forms.Label()
        Me.CAL_TextBox_CDUUnit = New System.Windows.Forms.TextBox()
        Me.CAL_Label_CDUUnit = New System.Windows.Forms.Label()
        Me.CAL_TextBox_CDUUnitFactor = New System.Windows.Forms.TextBox()
        Me.CAL_Label_CDUUnitFactor = New System.Windows.Forms.Label()
        Me.CAL_Button_RefreshValues = New System.Windows.Forms.Button()
        Me.CAL_Button_SaveValues = New System.Windows.Forms.Button()
        Me.CAL_Label_Synchronised = New System.Windows.Forms.Label()
        Me.CAL_Label_CalAU_ValueUnit = New System.Windows.Forms.Label()
        Me.CAL_Label_CalUnit0_Value = New System.Windows.Forms.Label()
        Me.CAL_TextBox_CalUnit0_Value = New System.Windows.Forms.TextBox()
        Me.CAL_DataGridView = New System.Windows.Forms.DataGridView()
        Me.CDUCalPoint = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CDUCalVal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CDURawVal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CAL_Label_NrOfPoints = New System.Windows.Forms.Label()
        Me.CAL_NumericUpDown_NrOfPoints = New System.Windows.Forms.NumericUpDown()
        Me.TabParameters = New System.Windows.Forms.TabPage()
        Me.PAR_Label_Analog_Output = New System.Windows.Forms.Label()
        Me.PAR_Label_Sensor_Communication = New System.Windows.Forms.Label()
        Me.PAR_Label_Digital_Output = New System.Windows.Forms.Label()
        Me.PAR_Label_Measurement = New System.Windows.Forms.Label()
        Me.PAR_Label_NoiseFilter = New System.Windows.Forms.Label()
        Me.PAR_CheckBox_NoiseFilter = New System.Windows.Forms.CheckBox()
        Me.PAR_Label_ExtraDigit = New System.Windows.Forms.Label()
        Me.PAR_CheckBox_ExtraDigit = New System.Windows.Forms.CheckBox()
        Me.PAR_Combo_ModbusParity = New System.Windows.Forms.ComboBox()
        Me.PAR_Label_ModbusParity = New System.Windows.Forms.Label()
        Me.PAR_Button_SaveValuesAsFS = New System.Windows.Forms.Button()
        Me.PAR_TextBox_ServiceLevelAccessCode = New System.Windows.Forms.TextBox()
        Me.PAR_Label_ServiceLevelAccessCode = New System.Windows.Forms.Label()
        Me.PAR_Button_RestoreSensorPars = New System.Windows.Forms.Button()
        Me.PAR_Button_SaveSensorPars = New System.Windows.Forms.Button()
        Me.PAR_Label_SwitchDelayTimeUnit = New System.Windows.Forms.Label()
        Me.PAR_Label_SwitchOffLevelUnit = New System.Windows.Forms.Label()
        Me.PAR_Label_SwitchOnLevelUnit = New System.Windows.Forms.Label()
        Me.PAR_Label_CurrentloopFailUnit = New System.Windows.Forms.Label()
        Me.PAR_Label_CurrentloopMaxUnit = New System.Windows.Forms.Label()
        Me.PAR_Label_CurrentloopMinUnit = New System.Windows.Forms.Label()
        Me.PAR_Button_GetFactorySettings = New System.Windows.Forms.Button()
        Me.PAR_Label_Synchronised = New System.Windows.Forms.Label()
        Me.PAR_Combo_ModbusBaudrate = New System.Windows.Forms.ComboBox()
        Me.PAR_Label_ModbusBaudrate = New System.Windows.Forms.Label()
        Me.PAR_Textbox_ModbusAddress = New System.Windows.Forms.TextBox()
        Me.PAR_Label_ModbusAddress = New System.Windows.Forms.Label()
        Me.PAR_TextBox_SwitchDelayTime = New System.Windows.Forms.TextBox()
        Me.PAR_TextBox_TempAvgNr = New System.Windows.Forms.TextBox()
        Me.PAR_TextBox_SwitchOnLevel = New System.Windows.Forms.TextBox()
        Me.PAR_TextBox_SwitchOffLevel = New System.Windows.Forms.TextBox()
        Me.PAR_TextBox_CurrentloopMin = New System.Windows.Forms.TextBox()
        Me.PAR_TextBox_CurrentloopMax = New System.Windows.Forms.TextBox()
        Me.PAR_TextBox_CurrentloopFail = New System.Windows.Forms.TextBox()
        Me.PAR_TextBox_Unit0AvgNr = New System.Windows.Forms.TextBox()
        Me.PAR_Label_SwitchDelayTime = New System.Windows.Forms.Label()
        Me.PAR_Combo_SwitchFunction = New System.Windows.Forms.ComboBox()
        Me.PAR_Button_RefreshValues = New System.Windows.Forms.Button()
        Me.PAR_Combo_CurrentloopMode = New System.Windows.Forms.ComboBox()
        Me.PAR_Combo_ActiveUnit = New System.Windows.Forms.ComboBox()
        Me.PAR_Button_SaveValues = New System.Windows.Forms.Button()
        Me.PAR_Label_SwitchFunction = New System.Windows.Forms.Label()
        Me.PAR_Label_CurrentloopMode = New System.Windows.Forms.Label()
        Me.PAR_Label_CurrentloopMin = New System.Windows.Forms.Label()
        Me.PAR_Label_CurrentloopMax = New System.Windows.Forms.Label()
        Me.PAR_Label_CurrentloopFail = New System.Windows.Forms.Label()
        Me.PAR_Label_SwitchOffLevel = New System.Windows.Forms.Label()
        Me.PAR_Label_SwitchOnLevel = New System.Windows.Forms.Label()
        Me.PAR_Label_ActiveUnit = New System.Windows.Forms.Label()
        Me.PAR_Label_TempAvgNr = New System.Windows.Forms.Label()
        Me.PAR_Label_Unit0AvgNr = New System.Windows.Forms.Label()
        Me.TabFactorySettings = New System.Windows.Forms.TabPage()
        Me.FactorySettingsTabControl = New System.Windows.Forms.TabControl()
        Me.TabFSSettings = New System.Windows.Forms.TabPage()
        Me.FS_SET_TextBox_FilterWindow = New System.Windows.Forms.TextBox()
        Me.FS_SET_Label_FilterWindow = New System.Windows.Forms.Label()
        Me.FS_SET_Combo_ModbusParity = New System.Windows.Forms.ComboBox()
        Me.FS_SET_Label_ModbusParity = New System.Windows.Forms.Label()
        Me.FS_SET_Button_SetLedVoltage = New System.Windows.Forms.Button()
        Me.FS_SET_Label_Correction4V1vsVddUnit = New System.Windows.Forms.Label()
        Me.FS_SET_TextBox_Correction4V1vsVdd = New System.Windows.Forms.TextBox()
        Me.FS_SET_Label_Correction4V1vsVdd = New System.Windows.Forms.Label()
        Me.FS_SET_Label_SwitchOffLevelUnit = New System.Windows.Forms.Label()
        Me.FS_SET_Label_SwitchOnLevelUnit = New System.Windows.Forms.Label()
        Me.FS_SET_Label_CurrentloopFailUnit = New System.Windows.Forms.Label()
        Me.FS_SET_Label_CurrentloopMaxUnit = New System.Windows.Forms.Label()
        Me.FS_SET_Label_CurrentloopMinUnit = New System.Windows.Forms.Label()
        Me.FS_SET_Label_PCBMaxLimitUnit = New System.Windows.Forms.Label()
        Me.FS_SET_Label_PT1000MaxLimitUnit = New System.Windows.Forms.Label()
        Me.FS_SET_Label_PathLengthUnit = New System.Windows.Forms.Label()
        Me.FS_SET_Label_NomLEDVoltUnit = New System.Windows.Forms.Label()
        Me.FS_SET_Label_PCBTempHysteresisUnit = New System.Windows.Forms.Label()
        Me.FS_SET_Label_PT1000TempHysteresisUnit = New System.Windows.Forms.Label()
        Me.FS_SET_Label_SwitchDelayTimeUnit = New System.Windows.Forms.Label()
        Me.FS_SET_TextBox_PCBTempHysteresis = New System.Windows.Forms.TextBox()
        Me.FS_SET_Label_PCBTempHysteresis = New System.Windows.Forms.Label()
        Me.FS_SET_TextBox_PT1000TempHysteresis = New System.Windows.Forms.TextBox()
        Me.FS_SET_Label_PT1000TempHysteresis = New System.Windows.Forms.Label()
        Me.FS_SET_TextBox_NomLEDVolt = New System.Windows.Forms.TextBox()
        Me.FS_SET_Label_NomLEDVolt = New System.Windows.Forms.Label()
        Me.FS_SET_Label_Synchronised = New System.Windows.Forms.Label()
        Me.FS_SET_Combo_ModbusBaudrate = New System.Windows.Forms.ComboBox()
        Me.FS_SET_Label_ModbusBaudrate = New System.Windows.Forms.Label()
        Me.FS_SET_TextBox_ModbusAddress = New System.Windows.Forms.TextBox()
        Me.FS_SET_Label_ModbusAddress = New System.Windows.Forms.Label()
        Me.FS_SET_TextBox_SwitchDelayTime = New System.Windows.Forms.TextBox()
        Me.FS_SET_Label_SwitchDelayTime = New System.Windows.Forms.Label()
        Me.FS_SET_Combo_SwitchFunction = New System.Windows.Forms.ComboBox()
        Me.FS_SET_Button_RefreshValues = New System.Windows.Forms.Button()
        Me.FS_SET_Combo_CurrentloopMode = New System.Windows.Forms.ComboBox()
        Me.FS_SET_Combo_ActiveUnit = New System.Windows.Forms.ComboBox()
        Me.FS_SET_Button_SaveValues = New System.Windows.Forms.Button()
        Me.FS_SET_TextBox_TempAvgNr = New System.Windows.Forms.TextBox()
        Me.FS_SET_TextBox_PathLength = New System.Windows.Forms.TextBox()
        Me.FS_SET_TextBox_PT1000MaxLimit = New System.Windows.Forms.TextBox()
        Me.FS_SET_TextBox_PCBMaxLimit = New System.Windows.Forms.TextBox()
        Me.FS_SET_TextBox_SwitchOnLevel = New System.Windows.Forms.TextBox()
        Me.FS_SET_TextBox_SwitchOffLevel = New System.Windows.Forms.TextBox()
        Me.FS_SET_TextBox_CurrentloopMin = New System.Windows.Forms.TextBox()
        Me.FS_SET_TextBox_CurrentloopMax = New System.Windows.Forms.TextBox()
        Me.FS_SET_TextBox_CurrentloopFail = New System.Windows.Forms.TextBox()
        Me.FS_SET_TextBox_Unit0AvgNr = New System.Windows.Forms.TextBox()
        Me.FS_SET_Label_SwitchFunction = New System.Windows.Forms.Label()
        Me.FS_SET_Label_CurrentLoopMode = New System.Windows.Forms.Label()
        Me.FS_SET_Label_CurrentLoopMin = New System.Windows.Forms.Label()
        Me.FS_SET_Label_CurrentLoopMax = New System.Windows.Forms.Label()
        Me.FS_SET_Label_CurrentLoopFail = New System.Windows.Forms.Label()
        Me.FS_SET_Label_SwitchOffLevel = New System.Windows.Forms.Label()
        Me.FS_SET_Label_SwitchONLevel = New System.Windows.Forms.Label()
        Me.FS_SET_Label_PCBMaxLimit = New System.Windows.Forms.Label()
        Me.FS_SET_Label_PT1000MaxLimit = New System.Windows.Forms.Label()
        Me.FS_SET_Label_ActiveUnit = New System.Windows.Forms.Label()
        Me.FS_SET_Label_PathLength = New System.Windows.Forms.Label()
        Me.FS_SET_Label_TempAvgNr = New System.Windows.Forms.Label()
        Me.FS_SET_Label_Unit0AvgNr = New System.Windows.Forms.Label()
        Me.TabFSSave_Restore = New System.Windows.Forms.TabPage()
        Me.FS_Save_Button_Restore = New System.Windows.Forms.Button()
        Me.FS_Save_Button_Save = New System.Windows.Forms.Button()
        Me.TabFSCalibrationUnit0 = New System.Windows.Forms.TabPage()
        Me.FS_CalUnit0_Label_Set_F_SlopeCFactor = New System.Windows.Forms.Label()
        Me.FS_CalUnit0_Label_Set_F_SlopeBFactor = New System.Windows.Forms.Label()
        Me.FS_CalUnit0_Label_Set_F_SlopeAFactor = New System.Windows.Forms.Label()
        Me.FS_CalUnit0_TextBox_Set_F_SlopeCFactor = New System.Windows.Forms.TextBox()
        Me.FS_CalUnit0_TextBox_Set_F_SlopeBFactor = New System.Windows.Forms.TextBox()
        Me.FS_CalUnit0_TextBox_Set_F_SlopeAFactor = New System.Windows.Forms.TextBox()
        Me.FS_CalUnit0_Button_Set_F_SlopeFactor = New System.Windows.Forms.Button()
        Me.FS_CalUnit0_Label_Set_T_Fix_Unit = New System.Windows.Forms.Label()
        Me.FS_CalUnit0_TextBox_Set_T_Fix = New System.Windows.Forms.TextBox()
        Me.FS_CalUnit0_Button_Set_T_Fix = New System.Windows.Forms.Button()
        Me.FS_CalUnit0_TextBox_Unit0Unit = New System.Windows.Forms.TextBox()
        Me.FS_CalUnit0_Label_Unit0Unit = New System.Windows.Forms.Label()
        Me.FS_CalUnit0_Label_Cur_Analog_Unit = New System.Windows.Forms.Label()
        Me.FS_CalUnit0_Label_Cur_Analog = New System.Windows.Forms.Label()
        Me.FS_CalUnit0_TextBox_Cur_Analog = New System.Windows.Forms.TextBox()
        Me.FS_CalUnit0_TextBox_HighNTUVal_Unit = New System.Windows.Forms.Label()
        Me.FS_CalUnit0_TextBox_HighNTUVal = New System.Windows.Forms.TextBox()
        Me.FS_CalUnit0_TextBox_LowNTUVal_Unit = New System.Windows.Forms.Label()
        Me.FS_CalUnit0_TextBox_LowNTUVal = New System.Windows.Forms.TextBox()
        Me.FS_CalUnit0_Label_RefXCal = New System.Windows.Forms.Label()
        Me.FS_CalUnit0_Label_RefZeroCal = New System.Windows.Forms.Label()
        Me.FS_CalUnit0_TextBox_RefXCal = New System.Windows.Forms.TextBox()
        Me.FS_CalUnit0_TextBox_RefZeroCal = New System.Windows.Forms.TextBox()
        Me.FS_CalUnit0_Label_Set_TempCorrFactor_Unit = New System.Windows.Forms.Label()
        Me.FS_CalUnit0_TextBox_Set_TempCorrFactor = New System.Windows.Forms.TextBox()
        Me.FS_CalUnit0_Button_Set_TempCorrFactor = New System.Windows.Forms.Button()
        Me.FS_CalUnit0_Button_50Percent = New System.Windows.Forms.Button()
        Me.FS_CALUnit0_Label_ErrorMessage = New System.Windows.Forms.Label()
        Me.FS_CalUnit0_Label_Set_Temp_Unit = New System.Windows.Forms.Label()
        Me.FS_CalUnit0_TextBox_Set_Temp = New System.Windows.Forms.TextBox()
        Me.FS_CalUnit0_Label_Cur_Temp_Unit = New System.Windows.Forms.Label()
        Me.FS_CalUnit0_Label_Cur_Temp = New System.Windows.Forms.Label()
        Me.FS_CalUnit0_TextBox_Cur_Temp = New System.Windows.Forms.TextBox()
        Me.FS_CalUnit0_Button_SetTemp = New System.Windows.Forms.Button()
        Me.FS_CalUnit0_Button_RefreshValues = New System.Windows.Forms.Button()
        Me.FS_CalUnit0_Button_SaveValues = New System.Windows.Forms.Button()
        Me.FS_CALUnit0_Label_Synchronised = New System.Windows.Forms.Label()
        Me.FS_CalUnit0_Label_Cur_Off_Value_Unit = New System.Windows.Forms.Label()
        Me.FS_CalUnit0_Label_Cur_On_Value_Unit = New System.Windows.Forms.Label()
        Me.FS_CalUnit0_Label_Raw_Value_Unit = New System.Windows.Forms.Label()
        Me.FS_CalUnit0_Label_Cur_Off_Value = New System.Windows.Forms.Label()
        Me.FS_CalUnit0_TextBox_CurOffValue = New System.Windows.Forms.TextBox()
        Me.FS_CalUnit0_Label_Cur_On_Value = New System.Windows.Forms.Label()
        Me.FS_CalUnit0_TextBox_CurOnValue = New System.Windows.Forms.TextBox()
        Me.FS_CalUnit0_Button_Zero = New System.Windows.Forms.Button()
        Me.FS_CalUnit0_Label_Raw_Value = New System.Windows.Forms.Label()
        Me.FS_CalUnit0_TextBox_CurRawValue = New System.Windows.Forms.TextBox()
        Me.FS_CalUnit0_DataGridView = New System.Windows.Forms.DataGridView()
        Me.CalPoint = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unit0CalVal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unit0RawVal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FS_CalUnit0_Label_NrOfPoints = New System.Windows.Forms.Label()
        Me.FS_CalUnit0_NumericUpDown_NrOfPoints = New System.Windows.Forms.NumericUpDown()
        Me.TabFSCalibrationUnit1 = New System.Windows.Forms.TabPage()
        Me.FS_CALUnit1_Label_ErrorMessage = New System.Windows.Forms.Label()
        Me.FS_CalUnit1_Button_RefreshValues = New System.Windows.Forms.Button()
        Me.FS_CalUnit1_Button_SaveValues = New System.Windows.Forms.Button()
        Me.FS_CALUnit1_Label_Synchronised = New System.Windows.Forms.Label()
        Me.FS_CalUnit1_Label_Raw_Value_Unit = New System.Windows.Forms.Label()
        Me.FS_CalUnit1_Label_CalUnit0_Value = New System.Windows.Forms.Label()
        Me.FS_CalUnit1_TextBox_CalUnit0_Value = New System.Windows.Forms.TextBox()
        Me.FS_CalUnit1_DataGridView = New System.Windows.Forms.DataGridView()
        Me.Unit1CalPoint = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unit1CalVal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unit1RawVal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FS_CalUnit1_Label_NrOfPoints = New System.Windows.Forms.Label()
        Me.FS_CalUnit1_NumericUpDown_NrOfPoints = New System.Windows.Forms.NumericUpDown()
        Me.Main_Panel_Help = New System.Windows.Forms.Panel()
        Me.Main_Label_Help = New System.Windows.Forms.Label()
        Me.DataSet1 = New System.Data.DataSet()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainTabControl.SuspendLayout()
        Me.TabMeasurement.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Measure_GroupBox_Offset.SuspendLayout()
        CType(Me.Grafiek, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.Measure_UpDown_TimeBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabGeneralSettings.SuspendLayout()
        Me.GS_GroupBox_Status.SuspendLayout()
        Me.GS_GroupBox_Warning.SuspendLayout()
        Me.GS_GroupBox_Error.SuspendLayout()
        Me.GS_PanelBox_Error1.SuspendLayout()
        Me.TabDataExport.SuspendLayout()
        Me.DataExp_GroupBox.SuspendLayout()
        Me.TabSensorID.SuspendLayout()
        Me.TabCommSettings.SuspendLayout()
        Me.Com_Service_Panel.SuspendLayout()
        CType(Me.Com_Combo_ModBusAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCalibration.SuspendLayout()
        CType(Me.CAL_DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CAL_NumericUpDown_NrOfPoints, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabParameters.SuspendLayout()
        Me.TabFactorySettings.SuspendLayout()
        Me.FactorySettingsTabControl.SuspendLayout()
        Me.TabFSSettings.SuspendLayout()
        Me.TabFSSave_Restore.SuspendLayout()
        Me.TabFSCalibrationUnit0.SuspendLayout()
        CType(Me.FS_CalUnit0_DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FS_CalUnit0_NumericUpDown_NrOfPoints, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabFSCalibrationUnit1.SuspendLayout()
        CType(Me.FS_CalUnit1_DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FS_CalUnit1_NumericUpDown_NrOfPoints, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Main_Panel_Help.SuspendLayout()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.MainTabControl, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Main_Panel_Help, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.Padding = New System.Windows.Forms.Padding(2)
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(822, 573)
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 89.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.PictureBox2, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Root_FaultIndicator, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Root_MeasureIndicator, 2, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(816, 52)
        Me.TableLayoutPanel2.TabIndex = 5
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBox2.Image = My.Resources.Resources.Banner
        Me.PictureBox2.InitialImage = My.Resources.Resources.Banner
        Me.PictureBox2.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox2.MaximumSize = New System.Drawing.Size(5000, 50)
        Me.PictureBox2.MinimumSize = New System.Drawing.Size(162, 50)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(162, 50)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 2
        Me.PictureBox2.TabStop = False
        '
        'Root_FaultIndicator
        '
        Me.Root_FaultIndicator.AutoSize = True
        Me.Root_FaultIndicator.BackColor = System.Drawing.SystemColors.Control
        Me.Root_FaultIndicator.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Root_FaultIndicator.Location = New System.Drawing.Point(675, 1)
        Me.Root_FaultIndicator.Margin = New System.Windows.Forms.Padding(0)
        Me.Root_FaultIndicator.Name = "Root_FaultIndicator"
        Me.Root_FaultIndicator.Size = New System.Drawing.Size(50, 50)
        Me.Root_FaultIndicator.TabIndex = 4
        Me.Root_FaultIndicator.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Root_MeasureIndicator
        '
        Me.Root_MeasureIndicator.AutoSize = True
        Me.Root_MeasureIndicator.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Root_MeasureIndicator.Location = New System.Drawing.Point(726, 1)
        Me.Root_MeasureIndicator.Margin = New System.Windows.Forms.Padding(0)
        Me.Root_MeasureIndicator.Name = "Root_MeasureIndicator"
        Me.Root_MeasureIndicator.Size = New System.Drawing.Size(89, 50)
        Me.Root_MeasureIndicator.TabIndex = 3
        Me.Root_MeasureIndicator.Text = "Mea suring"
        Me.Root_MeasureIndicator.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MainTabControl
        '
        Me.MainTabControl.Controls.Add(Me.TabMeasurement)
        Me.MainTabControl.Controls.Add(Me.TabGeneralSettings)
        Me.MainTabControl.Controls.Add(Me.TabDataExport)
        Me.MainTabControl.Controls.Add(Me.TabSensorID)
        Me.MainTabControl.Controls.Add(Me.TabCommSettings)
        Me.MainTabControl.Controls.Add(Me.TabCalibration)
        Me.MainTabControl.Controls.Add(Me.TabParameters)
        Me.MainTabControl.Controls.Add(Me.TabFactorySettings)
        Me.MainTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainTabControl.Location = New System.Drawing.Point(3, 56)
        Me.MainTabControl.Margin = New System.Windows.Forms.Padding(0)
        Me.MainTabControl.Multiline = True
        Me.MainTabControl.Name = "MainTabControl"
        Me.MainTabControl.Padding = New System.Drawing.Point(0, 0)
        Me.MainTabControl.SelectedIndex = 0
        Me.MainTabControl.Size = New System.Drawing.Size(816, 493)
        Me.MainTabControl.TabIndex = 1
        '
        'TabMeasurement
        '
        Me.TabMeasurement.Controls.Add(Me.SplitContainer1)
        Me.TabMeasurement.Location = New System.Drawing.Point(4, 22)
        Me.TabMeasurement.Name = "TabMeasurement"
        Me.TabMeasurement.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.TabMeasurement.Size = New System.Drawing.Size(808, 467)
        Me.TabMeasurement.TabIndex = 0
        Me.TabMeasurement.Text = "Measurement"
        Me.TabMeasurement.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Measure_Label_DataLoggingActive)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Measure_Label_Offset)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Measure_GroupBox_Offset)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Grafiek)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button_RunStart)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Measure_UpDown_TimeBase)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Measure_Label_TimeBase)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Measure_Button_ResetGraph)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button_RunStop)
        Me.SplitContainer1.Size = New System.Drawing.Size(808, 461)
        Me.SplitContainer1.SplitterDistance = 384
        Me.SplitContainer1.TabIndex = 16
        '
        'Measure_Label_DataLoggingActive
        '
        Me.Measure_Label_DataLoggingActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Measure_Label_DataLoggingActive.BackColor = System.Drawing.Color.White
        Me.Measure_Label_DataLoggingActive.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Measure_Label_DataLoggingActive.ForeColor = System.Drawing.Color.ForestGreen
        Me.Measure_Label_DataLoggingActive.Location = New System.Drawing.Point(642, 29)
        Me.Measure_Label_DataLoggingActive.Name = "Measure_Label_DataLoggingActive"
        Me.Measure_Label_DataLoggingActive.Size = New System.Drawing.Size(161, 29)
        Me.Measure_Label_DataLoggingActive.TabIndex = 25
        Me.Measure_Label_DataLoggingActive.Text = "DataLogging Active"
        Me.Measure_Label_DataLoggingActive.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Measure_Label_Offset
        '
        Me.Measure_Label_Offset.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Measure_Label_Offset.BackColor = System.Drawing.Color.White
        Me.Measure_Label_Offset.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Measure_Label_Offset.ForeColor = System.Drawing.Color.Red
        Me.Measure_Label_Offset.Location = New System.Drawing.Point(669, 0)
        Me.Measure_Label_Offset.Name = "Measure_Label_Offset"
        Me.Measure_Label_Offset.Size = New System.Drawing.Size(139, 29)
        Me.Measure_Label_Offset.TabIndex = 24
        Me.Measure_Label_Offset.Text = "OFFSET"
        Me.Measure_Label_Offset.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Measure_GroupBox_Offset
        '
        Me.Measure_GroupBox_Offset.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Measure_GroupBox_Offset.BackColor = System.Drawing.Color.White
        Me.Measure_GroupBox_Offset.Controls.Add(Me.Measure_CheckBox_OffsetOnOff)
        Me.Measure_GroupBox_Offset.Controls.Add(Me.Measure_Button_ZeroOffset)
        Me.Measure_GroupBox_Offset.Controls.Add(Me.Measure_Label_OffsetValue)
        Me.Measure_GroupBox_Offset.Controls.Add(Me.Measure_TextBox_OffsetValue)
        Me.Measure_GroupBox_Offset.Location = New System.Drawing.Point(697, 224)
        Me.Measure_GroupBox_Offset.Name = "Measure_GroupBox_Offset"
        Me.Measure_GroupBox_Offset.Size = New System.Drawing.Size(106, 148)
        Me.Measure_GroupBox_Offset.TabIndex = 23
        Me.Measure_GroupBox_Offset.TabStop = False
        Me.Measure_GroupBox_Offset.Text = "Offset"
        '
        'Measure_CheckBox_OffsetOnOff
        '
        Me.Measure_CheckBox_OffsetOnOff.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Measure_CheckBox_OffsetOnOff.Location = New System.Drawing.Point(19, 61)
        Me.Measure_CheckBox_OffsetOnOff.Name = "Measure_CheckBox_OffsetOnOff"
        Me.Measure_CheckBox_OffsetOnOff.Size = New System.Drawing.Size(80, 38)
        Me.Measure_CheckBox_OffsetOnOff.TabIndex = 23
        Me.Measure_CheckBox_OffsetOnOff.Text = "Offset On"
        Me.Measure_CheckBox_OffsetOnOff.UseVisualStyleBackColor = True
        '
        'Measure_Button_ZeroOffset
        '
        Me.Measure_Button_ZeroOffset.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Measure_Button_ZeroOffset.Location = New System.Drawing.Point(19, 26)
        Me.Measure_Button_ZeroOffset.Name = "Measure_Button_ZeroOffset"
        Me.Measure_Button_ZeroOffset.Size = New System.Drawing.Size(71, 29)
        Me.Measure_Button_ZeroOffset.TabIndex = 19
        Me.Measure_Button_ZeroOffset.Text = "Zero"
        Me.Measure_Button_ZeroOffset.UseVisualStyleBackColor = True
        '
        'Measure_Label_OffsetValue
        '
        Me.Measure_Label_OffsetValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Measure_Label_OffsetValue.Location = New System.Drawing.Point(10, 103)
        Me.Measure_Label_OffsetValue.Name = "Measure_Label_OffsetValue"
        Me.Measure_Label_OffsetValue.Size = New System.Drawing.Size(90, 13)
        Me.Measure_Label_OffsetValue.TabIndex = 22
        Me.Measure_Label_OffsetValue.Text = "Offset Value"
        Me.Measure_Label_OffsetValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Measure_TextBox_OffsetValue
        '
        Me.Measure_TextBox_OffsetValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Measure_TextBox_OffsetValue.Location = New System.Drawing.Point(6, 119)
        Me.Measure_TextBox_OffsetValue.Name = "Measure_TextBox_OffsetValue"
        Me.Measure_TextBox_OffsetValue.ReadOnly = True
        Me.Measure_TextBox_OffsetValue.Size = New System.Drawing.Size(94, 20)
        Me.Measure_TextBox_OffsetValue.TabIndex = 21
        '
        'Grafiek
        '
        ChartArea1.AlignmentStyle = System.Windows.Forms.DataVisualization.Charting.AreaAlignmentStyles.None
        ChartArea1.AxisX.IntervalOffset = 5.0R
        ChartArea1.AxisX2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea1.AxisY.IntervalOffsetType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea1.AxisY.MajorGrid.Interval = 0R
        ChartArea1.AxisY.ScaleView.MinSize = 1.0R
        ChartArea1.AxisY.ScaleView.MinSizeType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        StripLine1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        StripLine1.IntervalOffset = 0.5R
        StripLine1.ToolTip = "Maximum"
        ChartArea1.AxisY.StripLines.Add(StripLine1)
        ChartArea1.AxisY.Title = "AU"
        ChartArea1.AxisY2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[True]
        ChartArea1.AxisY2.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea1.AxisY2.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dot
        ChartArea1.AxisY2.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Rotated270
        ChartArea1.AxisY2.Title = "Temperature"
        ChartArea1.Name = "Measurements"
        ChartArea1.Position.Auto = False
        ChartArea1.Position.Height = 85.0!
        ChartArea1.Position.Width = 82.0!
        ChartArea1.Position.Y = 3.0!
        ChartArea2.AlignWithChartArea = "Measurements"
        ChartArea2.AxisX.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea2.AxisX.MajorGrid.Enabled = False
        ChartArea2.AxisX2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea2.AxisY.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[True]
        ChartArea2.AxisY.Interval = 1.0R
        ChartArea2.AxisY.IntervalOffsetType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea2.AxisY.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea2.AxisY.LabelStyle.Interval = 1.0R
        ChartArea2.AxisY.MajorGrid.Enabled = False
        ChartArea2.AxisY.Maximum = 1.0R
        ChartArea2.AxisY.Minimum = 0.0R
        ChartArea2.AxisY2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea2.AxisY2.Interval = 1.0R
        ChartArea2.AxisY2.MajorGrid.Enabled = False
        ChartArea2.AxisY2.Maximum = 1.0R
        ChartArea2.AxisY2.Minimum = 0.0R
        ChartArea2.Name = "Switch"
        ChartArea2.Position.Auto = False
        ChartArea2.Position.Height = 7.0!
        ChartArea2.Position.Width = 82.0!
        ChartArea2.Position.Y = 90.0!
        Me.Grafiek.ChartAreas.Add(ChartArea1)
        Me.Grafiek.ChartAreas.Add(ChartArea2)
        Me.Grafiek.Dock = System.Windows.Forms.DockStyle.Fill
        Legend1.Alignment = System.Drawing.StringAlignment.Center
        Legend1.DockedToChartArea = "Measurements"
        Legend1.IsDockedInsideChartArea = False
        Legend1.Name = "Legend1"
        Me.Grafiek.Legends.Add(Legend1)
        Me.Grafiek.Location = New System.Drawing.Point(0, 0)
        Me.Grafiek.Margin = New System.Windows.Forms.Padding(0)
        Me.Grafiek.Name = "Grafiek"
        Series1.ChartArea = "Measurements"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series1.CustomProperties = "LineTension=0"
        Series1.IsXValueIndexed = True
        Series1.Legend = "Legend1"
        Series1.MarkerStep = 100
        Series1.Name = "Measurement"
        Series1.SmartLabelStyle.AllowOutsidePlotArea = System.Windows.Forms.DataVisualization.Charting.LabelOutsidePlotAreaStyle.Yes
        Series2.ChartArea = "Measurements"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series2.IsXValueIndexed = True
        Series2.Legend = "Legend1"
        Series2.Name = "Temperature"
        Series2.YAxisType = System.Windows.Forms.DataVisualization.Charting.AxisType.Secondary
        Series3.BorderWidth = 2
        Series3.ChartArea = "Switch"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series3.IsXValueIndexed = True
        Series3.Legend = "Legend1"
        Series3.Name = "Switch"
        Me.Grafiek.Series.Add(Series1)
        Me.Grafiek.Series.Add(Series2)
        Me.Grafiek.Series.Add(Series3)
        Me.Grafiek.Size = New System.Drawing.Size(808, 384)
        Me.Grafiek.TabIndex = 4
        Me.Grafiek.Text = "Chart1"
        Title1.Alignment = System.Drawing.ContentAlignment.TopCenter
        Title1.DockedToChartArea = "Measurements"
        Title1.DockingOffset = 1
        Title1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Title1.IsDockedInsideChartArea = False
        Title1.Name = "SensorIdentification"
        Title1.Text = "Sensor Identification"
        Title1.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Horizontal
        Me.Grafiek.Titles.Add(Title1)
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Measure_Label_Switch)
        Me.GroupBox2.Controls.Add(Me.Measure_TextBox_Switch)
        Me.GroupBox2.Controls.Add(Me.Measure_Label_Temp)
        Me.GroupBox2.Controls.Add(Me.Measure_TextBox_Value)
        Me.GroupBox2.Controls.Add(Me.Measure_TextBox_Temp)
        Me.GroupBox2.Controls.Add(Me.Measure_Label_CurrentValue)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 1)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(499, 69)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        '
        'Measure_Label_Switch
        '
        Me.Measure_Label_Switch.AutoSize = True
        Me.Measure_Label_Switch.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Measure_Label_Switch.Location = New System.Drawing.Point(338, 16)
        Me.Measure_Label_Switch.Name = "Measure_Label_Switch"
        Me.Measure_Label_Switch.Size = New System.Drawing.Size(67, 20)
        Me.Measure_Label_Switch.TabIndex = 17
        Me.Measure_Label_Switch.Text = "Switch:"
        '
        'Measure_TextBox_Switch
        '
        Me.Measure_TextBox_Switch.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Measure_TextBox_Switch.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Measure_TextBox_Switch.Location = New System.Drawing.Point(341, 40)
        Me.Measure_TextBox_Switch.Name = "Measure_TextBox_Switch"
        Me.Measure_TextBox_Switch.ReadOnly = True
        Me.Measure_TextBox_Switch.Size = New System.Drawing.Size(152, 19)
        Me.Measure_TextBox_Switch.TabIndex = 18
        '
        'Measure_Label_Temp
        '
        Me.Measure_Label_Temp.AutoSize = True
        Me.Measure_Label_Temp.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Measure_Label_Temp.Location = New System.Drawing.Point(219, 16)
        Me.Measure_Label_Temp.Name = "Measure_Label_Temp"
        Me.Measure_Label_Temp.Size = New System.Drawing.Size(58, 20)
        Me.Measure_Label_Temp.TabIndex = 13
        Me.Measure_Label_Temp.Text = "Temp:"
        '
        'Measure_TextBox_Value
        '
        Me.Measure_TextBox_Value.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Measure_TextBox_Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Measure_TextBox_Value.Location = New System.Drawing.Point(16, 40)
        Me.Measure_TextBox_Value.Multiline = True
        Me.Measure_TextBox_Value.Name = "Measure_TextBox_Value"
        Me.Measure_TextBox_Value.ReadOnly = True
        Me.Measure_TextBox_Value.Size = New System.Drawing.Size(175, 20)
        Me.Measure_TextBox_Value.TabIndex = 5
        '
        'Measure_TextBox_Temp
        '
        Me.Measure_TextBox_Temp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Measure_TextBox_Temp.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Measure_TextBox_Temp.Location = New System.Drawing.Point(223, 40)
        Me.Measure_TextBox_Temp.Name = "Measure_TextBox_Temp"
        Me.Measure_TextBox_Temp.ReadOnly = True
        Me.Measure_TextBox_Temp.Size = New System.Drawing.Size(112, 19)
        Me.Measure_TextBox_Temp.TabIndex = 16
        '
        'Measure_Label_CurrentValue
        '
        Me.Measure_Label_CurrentValue.AutoSize = True
        Me.Measure_Label_CurrentValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Measure_Label_CurrentValue.Location = New System.Drawing.Point(12, 16)
        Me.Measure_Label_CurrentValue.Name = "Measure_Label_CurrentValue"
        Me.Measure_Label_CurrentValue.Size = New System.Drawing.Size(125, 20)
        Me.Measure_Label_CurrentValue.TabIndex = 11
        Me.Measure_Label_CurrentValue.Text = "Current Value:"
        '
        'Button_RunStart
        '
        Me.Button_RunStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button_RunStart.BackColor = System.Drawing.Color.Lime
        Me.Button_RunStart.Location = New System.Drawing.Point(505, 11)
        Me.Button_RunStart.Name = "Button_RunStart"
        Me.Button_RunStart.Size = New System.Drawing.Size(103, 54)
        Me.Button_RunStart.TabIndex = 2
        Me.Button_RunStart.Text = "Start Measuring"
        Me.Button_RunStart.UseVisualStyleBackColor = False
        '
        'Measure_UpDown_TimeBase
        '
        Me.Measure_UpDown_TimeBase.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Measure_UpDown_TimeBase.DecimalPlaces = 1
        Me.Measure_UpDown_TimeBase.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.Measure_UpDown_TimeBase.Location = New System.Drawing.Point(686, 27)
        Me.Measure_UpDown_TimeBase.Minimum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.Measure_UpDown_TimeBase.Name = "Measure_UpDown_TimeBase"
        Me.Measure_UpDown_TimeBase.Size = New System.Drawing.Size(48, 20)
        Me.Measure_UpDown_TimeBase.TabIndex = 14
        Me.Measure_UpDown_TimeBase.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Measure_Label_TimeBase
        '
        Me.Measure_Label_TimeBase.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Measure_Label_TimeBase.AutoSize = True
        Me.Measure_Label_TimeBase.Location = New System.Drawing.Point(611, 30)
        Me.Measure_Label_TimeBase.Name = "Measure_Label_TimeBase"
        Me.Measure_Label_TimeBase.Size = New System.Drawing.Size(67, 13)
        Me.Measure_Label_TimeBase.TabIndex = 8
        Me.Measure_Label_TimeBase.Text = "Timebase (s)"
        Me.InitializeGeneralSettingsAndDataExportTabs()
        Me.InitializeSensorIDCommCalibrationAndParametersTabs()
        Me.InitializeFactorySettingsTab()
        Me.InitializeCalibrationUnitTabsAndForm()
    End Sub

End Class

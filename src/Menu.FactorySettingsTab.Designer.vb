Partial Class Menu
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeFactorySettingsTab()


    PAR_Label_CurrentloopFail.Name = "PAR_Label_CurrentloopFail"
    PAR_Label_CurrentloopFail.Size = New System.Drawing.Size(135, 28)
    PAR_Label_CurrentloopFail.TabIndex = 70
    PAR_Label_CurrentloopFail.Text = "CurrentLoop FailureValue"
    PAR_Label_CurrentloopFail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'PAR_Label_SwitchOffLevel
    '
    PAR_Label_SwitchOffLevel.Location = New System.Drawing.Point(314, 95)
    PAR_Label_SwitchOffLevel.Name = "PAR_Label_SwitchOffLevel"
    PAR_Label_SwitchOffLevel.Size = New System.Drawing.Size(112, 28)
    PAR_Label_SwitchOffLevel.TabIndex = 68
    PAR_Label_SwitchOffLevel.Text = "SwitchOFF Level"
    PAR_Label_SwitchOffLevel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'PAR_Label_SwitchOnLevel
    '
    PAR_Label_SwitchOnLevel.Location = New System.Drawing.Point(314, 70)
    PAR_Label_SwitchOnLevel.Name = "PAR_Label_SwitchOnLevel"
    PAR_Label_SwitchOnLevel.Size = New System.Drawing.Size(112, 28)
    PAR_Label_SwitchOnLevel.TabIndex = 67
    PAR_Label_SwitchOnLevel.Text = "SwitchON Level"
    PAR_Label_SwitchOnLevel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'PAR_Label_ActiveUnit
    '
    PAR_Label_ActiveUnit.Location = New System.Drawing.Point(14, 70)
    PAR_Label_ActiveUnit.Name = "PAR_Label_ActiveUnit"
    PAR_Label_ActiveUnit.Size = New System.Drawing.Size(135, 28)
    PAR_Label_ActiveUnit.TabIndex = 61
    PAR_Label_ActiveUnit.Text = "Active Unit"
    PAR_Label_ActiveUnit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'PAR_Label_TempAvgNr
    '
    PAR_Label_TempAvgNr.Location = New System.Drawing.Point(14, 145)
    PAR_Label_TempAvgNr.Name = "PAR_Label_TempAvgNr"
    PAR_Label_TempAvgNr.Size = New System.Drawing.Size(135, 28)
    PAR_Label_TempAvgNr.TabIndex = 56
    PAR_Label_TempAvgNr.Text = "Temp averaging nr"
    PAR_Label_TempAvgNr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'PAR_Label_Unit0AvgNr
    '
    PAR_Label_Unit0AvgNr.Location = New System.Drawing.Point(14, 120)
    PAR_Label_Unit0AvgNr.Name = "PAR_Label_Unit0AvgNr"
    PAR_Label_Unit0AvgNr.Size = New System.Drawing.Size(135, 28)
    PAR_Label_Unit0AvgNr.TabIndex = 54
    PAR_Label_Unit0AvgNr.Text = "Unit0 averaging nr"
    PAR_Label_Unit0AvgNr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'TabFactorySettings
    '
    TabFactorySettings.Controls.Add(FactorySettingsTabControl)
    TabFactorySettings.Location = New System.Drawing.Point(4, 22)
    TabFactorySettings.Margin = New System.Windows.Forms.Padding(5)
    TabFactorySettings.Name = "TabFactorySettings"
    TabFactorySettings.Padding = New System.Windows.Forms.Padding(3)
    TabFactorySettings.Size = New System.Drawing.Size(808, 467)
    TabFactorySettings.TabIndex = 4
    TabFactorySettings.Text = "Factory Settings"
    TabFactorySettings.UseVisualStyleBackColor = True
    '
    'FactorySettingsTabControl
    '
    FactorySettingsTabControl.Controls.Add(TabFSSettings)
    FactorySettingsTabControl.Controls.Add(TabFSSave_Restore)
    FactorySettingsTabControl.Controls.Add(TabFSCalibrationUnit0)
    FactorySettingsTabControl.Controls.Add(TabFSCalibrationUnit1)
    FactorySettingsTabControl.Location = New System.Drawing.Point(5, 13)
    FactorySettingsTabControl.Margin = New System.Windows.Forms.Padding(10)
    FactorySettingsTabControl.Name = "FactorySettingsTabControl"
    FactorySettingsTabControl.SelectedIndex = 0
    FactorySettingsTabControl.Size = New System.Drawing.Size(754, 455)
    FactorySettingsTabControl.TabIndex = 2
    '
    'TabFSSettings
    '
    TabFSSettings.Controls.Add(Me.FS_SET_TextBox_FilterWindow)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_FilterWindow)
    TabFSSettings.Controls.Add(Me.FS_SET_Combo_ModbusParity)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_ModbusParity)
    TabFSSettings.Controls.Add(Me.FS_SET_Button_SetLedVoltage)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_Correction4V1vsVddUnit)
    TabFSSettings.Controls.Add(Me.FS_SET_TextBox_Correction4V1vsVdd)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_Correction4V1vsVdd)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_SwitchOffLevelUnit)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_SwitchOnLevelUnit)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_CurrentloopFailUnit)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_CurrentloopMaxUnit)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_CurrentloopMinUnit)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_PCBMaxLimitUnit)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_PT1000MaxLimitUnit)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_PathLengthUnit)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_NomLEDVoltUnit)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_PCBTempHysteresisUnit)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_PT1000TempHysteresisUnit)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_SwitchDelayTimeUnit)
    TabFSSettings.Controls.Add(Me.FS_SET_TextBox_PCBTempHysteresis)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_PCBTempHysteresis)
    TabFSSettings.Controls.Add(Me.FS_SET_TextBox_PT1000TempHysteresis)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_PT1000TempHysteresis)
    TabFSSettings.Controls.Add(Me.FS_SET_TextBox_NomLEDVolt)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_NomLEDVolt)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_Synchronised)
    TabFSSettings.Controls.Add(Me.FS_SET_Combo_ModbusBaudrate)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_ModbusBaudrate)
    TabFSSettings.Controls.Add(Me.FS_SET_TextBox_ModbusAddress)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_ModbusAddress)
    TabFSSettings.Controls.Add(Me.FS_SET_TextBox_SwitchDelayTime)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_SwitchDelayTime)
    TabFSSettings.Controls.Add(Me.FS_SET_Combo_SwitchFunction)
    TabFSSettings.Controls.Add(Me.FS_SET_Button_RefreshValues)
    TabFSSettings.Controls.Add(Me.FS_SET_Combo_CurrentloopMode)
    TabFSSettings.Controls.Add(Me.FS_SET_Combo_ActiveUnit)
    TabFSSettings.Controls.Add(Me.FS_SET_Button_SaveValues)
    TabFSSettings.Controls.Add(Me.FS_SET_TextBox_TempAvgNr)
    TabFSSettings.Controls.Add(Me.FS_SET_TextBox_PathLength)
    TabFSSettings.Controls.Add(Me.FS_SET_TextBox_PT1000MaxLimit)
    TabFSSettings.Controls.Add(Me.FS_SET_TextBox_PCBMaxLimit)
    TabFSSettings.Controls.Add(Me.FS_SET_TextBox_SwitchOnLevel)
    TabFSSettings.Controls.Add(Me.FS_SET_TextBox_SwitchOffLevel)
    TabFSSettings.Controls.Add(Me.FS_SET_TextBox_CurrentloopMin)
    TabFSSettings.Controls.Add(Me.FS_SET_TextBox_CurrentloopMax)
    TabFSSettings.Controls.Add(Me.FS_SET_TextBox_CurrentloopFail)
    TabFSSettings.Controls.Add(Me.FS_SET_TextBox_Unit0AvgNr)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_SwitchFunction)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_CurrentLoopMode)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_CurrentLoopMin)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_CurrentLoopMax)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_CurrentLoopFail)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_SwitchOffLevel)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_SwitchONLevel)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_PCBMaxLimit)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_PT1000MaxLimit)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_ActiveUnit)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_PathLength)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_TempAvgNr)
    TabFSSettings.Controls.Add(Me.FS_SET_Label_Unit0AvgNr)
    TabFSSettings.Location = New System.Drawing.Point(4, 22)
    TabFSSettings.Name = "TabFSSettings"
    TabFSSettings.Padding = New System.Windows.Forms.Padding(3)
    TabFSSettings.Size = New System.Drawing.Size(746, 429)
    TabFSSettings.TabIndex = 0
    TabFSSettings.Text = "Settings"
    TabFSSettings.UseVisualStyleBackColor = True
    '
    'FS_SET_TextBox_FilterWindow
    '
    Me.FS_SET_TextBox_FilterWindow.Location = New System.Drawing.Point(164, 105)
    Me.FS_SET_TextBox_FilterWindow.Name = "FS_SET_TextBox_FilterWindow"
    Me.FS_SET_TextBox_FilterWindow.Size = New System.Drawing.Size(100, 20)
    Me.FS_SET_TextBox_FilterWindow.TabIndex = 4
    '
    'FS_SET_Label_FilterWindow
    '
    Me.FS_SET_Label_FilterWindow.Location = New System.Drawing.Point(27, 100)
    Me.FS_SET_Label_FilterWindow.Name = "FS_SET_Label_FilterWindow"
    Me.FS_SET_Label_FilterWindow.Size = New System.Drawing.Size(135, 28)
    Me.FS_SET_Label_FilterWindow.TabIndex = 121
    Me.FS_SET_Label_FilterWindow.Text = "FilterWindow"
    Me.FS_SET_Label_FilterWindow.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'FS_SET_Combo_ModbusParity
    '
    Me.FS_SET_Combo_ModbusParity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.FS_SET_Combo_ModbusParity.FormattingEnabled = True
    Me.FS_SET_Combo_ModbusParity.Location = New System.Drawing.Point(164, 310)
    Me.FS_SET_Combo_ModbusParity.Name = "FS_SET_Combo_ModbusParity"
    Me.FS_SET_Combo_ModbusParity.Size = New System.Drawing.Size(100, 21)
    Me.FS_SET_Combo_ModbusParity.TabIndex = 20
    '
    'FS_SET_Label_ModbusParity
    '
    Me.FS_SET_Label_ModbusParity.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.FS_SET_Label_ModbusParity.Location = New System.Drawing.Point(50, 305)
    Me.FS_SET_Label_ModbusParity.Name = "FS_SET_Label_ModbusParity"
    Me.FS_SET_Label_ModbusParity.Size = New System.Drawing.Size(108, 28)
    Me.FS_SET_Label_ModbusParity.TabIndex = 96
    Me.FS_SET_Label_ModbusParity.Text = "ModBus Parity"
    Me.FS_SET_Label_ModbusParity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'FS_SET_Button_SetLedVoltage
    '
    Me.FS_SET_Button_SetLedVoltage.CausesValidation = False
    Me.FS_SET_Button_SetLedVoltage.Location = New System.Drawing.Point(467, 363)
    Me.FS_SET_Button_SetLedVoltage.Name = "FS_SET_Button_SetLedVoltage"
    Me.FS_SET_Button_SetLedVoltage.Size = New System.Drawing.Size(100, 60)
    Me.FS_SET_Button_SetLedVoltage.TabIndex = 94
    Me.FS_SET_Button_SetLedVoltage.Text = "Set current LED Voltage to Nominal"
    Me.FS_SET_Button_SetLedVoltage.UseVisualStyleBackColor = True
    '
    'FS_SET_Label_Correction4V1vsVddUnit
    '
    Me.FS_SET_Label_Correction4V1vsVddUnit.AutoSize = True
    Me.FS_SET_Label_Correction4V1vsVddUnit.Location = New System.Drawing.Point(569, 339)
    Me.FS_SET_Label_Correction4V1vsVddUnit.Name = "FS_SET_Label_Correction4V1vsVddUnit"
    Me.FS_SET_Label_Correction4V1vsVddUnit.Size = New System.Drawing.Size(14, 13)
    Me.FS_SET_Label_Correction4V1vsVddUnit.TabIndex = 93
    Me.FS_SET_Label_Correction4V1vsVddUnit.Text = "V"
    '
    'FS_SET_TextBox_Correction4V1vsVdd
    '
    Me.FS_SET_TextBox_Correction4V1vsVdd.Location = New System.Drawing.Point(466, 335)
    Me.FS_SET_TextBox_Correction4V1vsVdd.Name = "FS_SET_TextBox_Correction4V1vsVdd"
    Me.FS_SET_TextBox_Correction4V1vsVdd.Size = New System.Drawing.Size(100, 20)
    Me.FS_SET_TextBox_Correction4V1vsVdd.TabIndex = 23
    '
    'FS_SET_Label_Correction4V1vsVdd
    '
    Me.FS_SET_Label_Correction4V1vsVdd.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.FS_SET_Label_Correction4V1vsVdd.Location = New System.Drawing.Point(305, 329)
    Me.FS_SET_Label_Correction4V1vsVdd.Name = "FS_SET_Label_Correction4V1vsVdd"
    Me.FS_SET_Label_Correction4V1vsVdd.Size = New System.Drawing.Size(155, 28)
    Me.FS_SET_Label_Correction4V1vsVdd.TabIndex = 92
    Me.FS_SET_Label_Correction4V1vsVdd.Text = "4.096 Ref Correction"
    Me.FS_SET_Label_Correction4V1vsVdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'FS_SET_Label_SwitchOffLevelUnit
    '
    Me.FS_SET_Label_SwitchOffLevelUnit.AutoSize = True
    Me.FS_SET_Label_SwitchOffLevelUnit.Location = New System.Drawing.Point(569, 59)
    Me.FS_SET_Label_SwitchOffLevelUnit.Name = "FS_SET_Label_SwitchOffLevelUnit"
    Me.FS_SET_Label_SwitchOffLevelUnit.Size = New System.Drawing.Size(15, 13)
    Me.FS_SET_Label_SwitchOffLevelUnit.TabIndex = 90
    Me.FS_SET_Label_SwitchOffLevelUnit.Text = "U"
    '
    'FS_SET_Label_SwitchOnLevelUnit
    '
    Me.FS_SET_Label_SwitchOnLevelUnit.AutoSize = True
    Me.FS_SET_Label_SwitchOnLevelUnit.Location = New System.Drawing.Point(569, 34)
    Me.FS_SET_Label_SwitchOnLevelUnit.Name = "FS_SET_Label_SwitchOnLevelUnit"
    Me.FS_SET_Label_SwitchOnLevelUnit.Size = New System.Drawing.Size(15, 13)
    Me.FS_SET_Label_SwitchOnLevelUnit.TabIndex = 89
    Me.FS_SET_Label_SwitchOnLevelUnit.Text = "U"
    '
    'FS_SET_Label_CurrentloopFailUnit
    '
    Me.FS_SET_Label_CurrentloopFailUnit.AutoSize = True
    Me.FS_SET_Label_CurrentloopFailUnit.Location = New System.Drawing.Point(568, 224)
    Me.FS_SET_Label_CurrentloopFailUnit.Name = "FS_SET_Label_CurrentloopFailUnit"
    Me.FS_SET_Label_CurrentloopFailUnit.Size = New System.Drawing.Size(22, 13)
    Me.FS_SET_Label_CurrentloopFailUnit.TabIndex = 88
    Me.FS_SET_Label_CurrentloopFailUnit.Text = "mA"
    '
    'FS_SET_Label_CurrentloopMaxUnit
    '
    Me.FS_SET_Label_CurrentloopMaxUnit.AutoSize = True
    Me.FS_SET_Label_CurrentloopMaxUnit.Location = New System.Drawing.Point(568, 198)
    Me.FS_SET_Label_CurrentloopMaxUnit.Name = "FS_SET_Label_CurrentloopMaxUnit"
    Me.FS_SET_Label_CurrentloopMaxUnit.Size = New System.Drawing.Size(15, 13)
    Me.FS_SET_Label_CurrentloopMaxUnit.TabIndex = 87
    Me.FS_SET_Label_CurrentloopMaxUnit.Text = "U"
    '
    'FS_SET_Label_CurrentloopMinUnit
    '
    Me.FS_SET_Label_CurrentloopMinUnit.AutoSize = True
    Me.FS_SET_Label_CurrentloopMinUnit.Location = New System.Drawing.Point(568, 173)
    Me.FS_SET_Label_CurrentloopMinUnit.Name = "FS_SET_Label_CurrentloopMinUnit"
    Me.FS_SET_Label_CurrentloopMinUnit.Size = New System.Drawing.Size(15, 13)
    Me.FS_SET_Label_CurrentloopMinUnit.TabIndex = 86
    Me.FS_SET_Label_CurrentloopMinUnit.Text = "U"
    '
    'FS_SET_Label_PCBMaxLimitUnit
    '
    Me.FS_SET_Label_PCBMaxLimitUnit.AutoSize = True
    Me.FS_SET_Label_PCBMaxLimitUnit.Location = New System.Drawing.Point(566, 284)
    Me.FS_SET_Label_PCBMaxLimitUnit.Name = "FS_SET_Label_PCBMaxLimitUnit"
    Me.FS_SET_Label_PCBMaxLimitUnit.Size = New System.Drawing.Size(0, 13)
    Me.FS_SET_Label_PCBMaxLimitUnit.TabIndex = 85
    '
    'FS_SET_Label_PT1000MaxLimitUnit
    '
    Me.FS_SET_Label_PT1000MaxLimitUnit.AutoSize = True
    Me.FS_SET_Label_PT1000MaxLimitUnit.Location = New System.Drawing.Point(566, 257)
    Me.FS_SET_Label_PT1000MaxLimitUnit.Name = "FS_SET_Label_PT1000MaxLimitUnit"
    Me.FS_SET_Label_PT1000MaxLimitUnit.Size = New System.Drawing.Size(0, 13)
    Me.FS_SET_Label_PT1000MaxLimitUnit.TabIndex = 84
    '
    'FS_SET_Label_PathLengthUnit
    '
    Me.FS_SET_Label_PathLengthUnit.AutoSize = True
    Me.FS_SET_Label_PathLengthUnit.Location = New System.Drawing.Point(266, 148)
    Me.FS_SET_Label_PathLengthUnit.Name = "FS_SET_Label_PathLengthUnit"
    Me.FS_SET_Label_PathLengthUnit.Size = New System.Drawing.Size(23, 13)
    Me.FS_SET_Label_PathLengthUnit.TabIndex = 83
    Me.FS_SET_Label_PathLengthUnit.Text = "mm"
    '
    'FS_SET_Label_NomLEDVoltUnit
    '
    Me.FS_SET_Label_NomLEDVoltUnit.AutoSize = True
    Me.FS_SET_Label_NomLEDVoltUnit.Location = New System.Drawing.Point(569, 314)
    Me.FS_SET_Label_NomLEDVoltUnit.Name = "FS_SET_Label_NomLEDVoltUnit"
    Me.FS_SET_Label_NomLEDVoltUnit.Size = New System.Drawing.Size(14, 13)
    Me.FS_SET_Label_NomLEDVoltUnit.TabIndex = 82
    Me.FS_SET_Label_NomLEDVoltUnit.Text = "V"
    '
    'FS_SET_Label_PCBTempHysteresisUnit
    '
    Me.FS_SET_Label_PCBTempHysteresisUnit.AutoSize = True
    Me.FS_SET_Label_PCBTempHysteresisUnit.Location = New System.Drawing.Point(266, 208)
    Me.FS_SET_Label_PCBTempHysteresisUnit.Name = "FS_SET_Label_PCBTempHysteresisUnit"
    Me.FS_SET_Label_PCBTempHysteresisUnit.Size = New System.Drawing.Size(0, 13)
    Me.FS_SET_Label_PCBTempHysteresisUnit.TabIndex = 81
    '
    'FS_SET_Label_PT1000TempHysteresisUnit
    '
    Me.FS_SET_Label_PT1000TempHysteresisUnit.AutoSize = True
    Me.FS_SET_Label_PT1000TempHysteresisUnit.Location = New System.Drawing.Point(266, 181)
    Me.FS_SET_Label_PT1000TempHysteresisUnit.Name = "FS_SET_Label_PT1000TempHysteresisUnit"
    Me.FS_SET_Label_PT1000TempHysteresisUnit.Size = New System.Drawing.Size(0, 13)
    Me.FS_SET_Label_PT1000TempHysteresisUnit.TabIndex = 80
    '
    'FS_SET_Label_SwitchDelayTimeUnit
    '
    Me.FS_SET_Label_SwitchDelayTimeUnit.AutoSize = True
    Me.FS_SET_Label_SwitchDelayTimeUnit.Location = New System.Drawing.Point(570, 109)
    Me.FS_SET_Label_SwitchDelayTimeUnit.Name = "FS_SET_Label_SwitchDelayTimeUnit"
    Me.FS_SET_Label_SwitchDelayTimeUnit.Size = New System.Drawing.Size(12, 13)
    Me.FS_SET_Label_SwitchDelayTimeUnit.TabIndex = 79
    Me.FS_SET_Label_SwitchDelayTimeUnit.Text = "s"
    '
    'FS_SET_TextBox_PCBTempHysteresis
    '
    Me.FS_SET_TextBox_PCBTempHysteresis.Location = New System.Drawing.Point(164, 195)
    Me.FS_SET_TextBox_PCBTempHysteresis.Name = "FS_SET_TextBox_PCBTempHysteresis"
    Me.FS_SET_TextBox_PCBTempHysteresis.Size = New System.Drawing.Size(100, 20)
    Me.FS_SET_TextBox_PCBTempHysteresis.TabIndex = 12
    '
    'FS_SET_Label_PCBTempHysteresis
    '
    Me.FS_SET_Label_PCBTempHysteresis.Location = New System.Drawing.Point(4, 189)
    Me.FS_SET_Label_PCBTempHysteresis.Name = "FS_SET_Label_PCBTempHysteresis"
    Me.FS_SET_Label_PCBTempHysteresis.Size = New System.Drawing.Size(158, 28)
    Me.FS_SET_Label_PCBTempHysteresis.TabIndex = 62
    Me.FS_SET_Label_PCBTempHysteresis.Text = "PCB Temp Hysteresis"
    Me.FS_SET_Label_PCBTempHysteresis.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'FS_SET_TextBox_PT1000TempHysteresis
    '
    Me.FS_SET_TextBox_PT1000TempHysteresis.Location = New System.Drawing.Point(164, 170)
    Me.FS_SET_TextBox_PT1000TempHysteresis.Name = "FS_SET_TextBox_PT1000TempHysteresis"
    Me.FS_SET_TextBox_PT1000TempHysteresis.Size = New System.Drawing.Size(100, 20)
    Me.FS_SET_TextBox_PT1000TempHysteresis.TabIndex = 11
    '
    'FS_SET_Label_PT1000TempHysteresis
    '
    Me.FS_SET_Label_PT1000TempHysteresis.Location = New System.Drawing.Point(4, 164)
    Me.FS_SET_Label_PT1000TempHysteresis.Name = "FS_SET_Label_PT1000TempHysteresis"
    Me.FS_SET_Label_PT1000TempHysteresis.Size = New System.Drawing.Size(158, 28)
    Me.FS_SET_Label_PT1000TempHysteresis.TabIndex = 60
    Me.FS_SET_Label_PT1000TempHysteresis.Text = "Sensor Temp Hysteresis"
    Me.FS_SET_Label_PT1000TempHysteresis.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'FS_SET_TextBox_NomLEDVolt
    '
    Me.FS_SET_TextBox_NomLEDVolt.Location = New System.Drawing.Point(466, 310)
    Me.FS_SET_TextBox_NomLEDVolt.Name = "FS_SET_TextBox_NomLEDVolt"
    Me.FS_SET_TextBox_NomLEDVolt.Size = New System.Drawing.Size(100, 20)
    Me.FS_SET_TextBox_NomLEDVolt.TabIndex = 24
    '
    'FS_SET_Label_NomLEDVolt
    '
    Me.FS_SET_Label_NomLEDVolt.Location = New System.Drawing.Point(302, 305)
    Me.FS_SET_Label_NomLEDVolt.Name = "FS_SET_Label_NomLEDVolt"
    Me.FS_SET_Label_NomLEDVolt.Size = New System.Drawing.Size(158, 28)
    Me.FS_SET_Label_NomLEDVolt.TabIndex = 58
    Me.FS_SET_Label_NomLEDVolt.Text = "Nominal LED Voltage"
    Me.FS_SET_Label_NomLEDVolt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'FS_SET_Label_Synchronised
    '
    Me.FS_SET_Label_Synchronised.AutoSize = True
    Me.FS_SET_Label_Synchronised.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FS_SET_Label_Synchronised.Location = New System.Drawing.Point(50, 391)
    Me.FS_SET_Label_Synchronised.Name = "FS_SET_Label_Synchronised"
    Me.FS_SET_Label_Synchronised.Size = New System.Drawing.Size(92, 29)
    Me.FS_SET_Label_Synchronised.TabIndex = 56
    Me.FS_SET_Label_Synchronised.Text = "Label1"
    '
    'FS_SET_Combo_ModbusBaudrate
    '
    Me.FS_SET_Combo_ModbusBaudrate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.FS_SET_Combo_ModbusBaudrate.FormattingEnabled = True
    Me.FS_SET_Combo_ModbusBaudrate.Location = New System.Drawing.Point(164, 285)
    Me.FS_SET_Combo_ModbusBaudrate.Name = "FS_SET_Combo_ModbusBaudrate"
    Me.FS_SET_Combo_ModbusBaudrate.Size = New System.Drawing.Size(100, 21)
    Me.FS_SET_Combo_ModbusBaudrate.TabIndex = 19
    '
    'FS_SET_Label_ModbusBaudrate
    '
    Me.FS_SET_Label_ModbusBaudrate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.FS_SET_Label_ModbusBaudrate.Location = New System.Drawing.Point(50, 280)
    Me.FS_SET_Label_ModbusBaudrate.Name = "FS_SET_Label_ModbusBaudrate"
    Me.FS_SET_Label_ModbusBaudrate.Size = New System.Drawing.Size(108, 28)
    Me.FS_SET_Label_ModbusBaudrate.TabIndex = 55
    Me.FS_SET_Label_ModbusBaudrate.Text = "ModBus Baudrate"
    Me.FS_SET_Label_ModbusBaudrate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'FS_SET_TextBox_ModbusAddress
    '
    Me.FS_SET_TextBox_ModbusAddress.Location = New System.Drawing.Point(164, 260)
    Me.FS_SET_TextBox_ModbusAddress.Name = "FS_SET_TextBox_ModbusAddress"
    Me.FS_SET_TextBox_ModbusAddress.Size = New System.Drawing.Size(100, 20)
    Me.FS_SET_TextBox_ModbusAddress.TabIndex = 18
    '
    'FS_SET_Label_ModbusAddress
    '
    Me.FS_SET_Label_ModbusAddress.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.FS_SET_Label_ModbusAddress.Location = New System.Drawing.Point(41, 255)
    Me.FS_SET_Label_ModbusAddress.Name = "FS_SET_Label_ModbusAddress"
    Me.FS_SET_Label_ModbusAddress.Size = New System.Drawing.Size(117, 28)
    Me.FS_SET_Label_ModbusAddress.TabIndex = 53
    Me.FS_SET_Label_ModbusAddress.Text = "Modbus Address"
    Me.FS_SET_Label_ModbusAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'FS_SET_TextBox_SwitchDelayTime
    '
    Me.FS_SET_TextBox_SwitchDelayTime.Location = New System.Drawing.Point(467, 105)
    Me.FS_SET_TextBox_SwitchDelayTime.Name = "FS_SET_TextBox_SwitchDelayTime"
    Me.FS_SET_TextBox_SwitchDelayTime.Size = New System.Drawing.Size(100, 20)
    Me.FS_SET_TextBox_SwitchDelayTime.TabIndex = 17
    '
    'FS_SET_Label_SwitchDelayTime
    '
    Me.FS_SET_Label_SwitchDelayTime.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.FS_SET_Label_SwitchDelayTime.Location = New System.Drawing.Point(312, 99)
    Me.FS_SET_Label_SwitchDelayTime.Name = "FS_SET_Label_SwitchDelayTime"
    Me.FS_SET_Label_SwitchDelayTime.Size = New System.Drawing.Size(149, 28)
    Me.FS_SET_Label_SwitchDelayTime.TabIndex = 51
    Me.FS_SET_Label_SwitchDelayTime.Text = "Switch Delay Time"
    Me.FS_SET_Label_SwitchDelayTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'FS_SET_Combo_SwitchFunction
    '
    Me.FS_SET_Combo_SwitchFunction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.FS_SET_Combo_SwitchFunction.FormattingEnabled = True
    Me.FS_SET_Combo_SwitchFunction.Location = New System.Drawing.Point(467, 80)
    Me.FS_SET_Combo_SwitchFunction.Name = "FS_SET_Combo_SwitchFunction"
    Me.FS_SET_Combo_SwitchFunction.Size = New System.Drawing.Size(100, 21)
    Me.FS_SET_Combo_SwitchFunction.TabIndex = 16
    '
    'FS_SET_Button_RefreshValues
    '
    Me.FS_SET_Button_RefreshValues.CausesValidation = False
    Me.FS_SET_Button_RefreshValues.Location = New System.Drawing.Point(627, 108)
    Me.FS_SET_Button_RefreshValues.Name = "FS_SET_Button_RefreshValues"
    Me.FS_SET_Button_RefreshValues.Size = New System.Drawing.Size(100, 60)
    Me.FS_SET_Button_RefreshValues.TabIndex = 48
    Me.FS_SET_Button_RefreshValues.Text = "Refresh values from sensor"
    Me.FS_SET_Button_RefreshValues.UseVisualStyleBackColor = True
    '
    'FS_SET_Combo_CurrentloopMode
    '
    Me.FS_SET_Combo_CurrentloopMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.FS_SET_Combo_CurrentloopMode.FormattingEnabled = True
    Me.FS_SET_Combo_CurrentloopMode.Location = New System.Drawing.Point(466, 145)
    Me.FS_SET_Combo_CurrentloopMode.Name = "FS_SET_Combo_CurrentloopMode"
    Me.FS_SET_Combo_CurrentloopMode.Size = New System.Drawing.Size(100, 21)
    Me.FS_SET_Combo_CurrentloopMode.TabIndex = 7
    '
    'FS_SET_Combo_ActiveUnit
    '
    Me.FS_SET_Combo_ActiveUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.FS_SET_Combo_ActiveUnit.FormattingEnabled = True
    Me.FS_SET_Combo_ActiveUnit.Location = New System.Drawing.Point(164, 30)
    Me.FS_SET_Combo_ActiveUnit.Name = "FS_SET_Combo_ActiveUnit"
    Me.FS_SET_Combo_ActiveUnit.Size = New System.Drawing.Size(100, 21)
    Me.FS_SET_Combo_ActiveUnit.TabIndex = 0
    '
    'FS_SET_Button_SaveValues
    '
    Me.FS_SET_Button_SaveValues.Location = New System.Drawing.Point(627, 185)
    Me.FS_SET_Button_SaveValues.Name = "FS_SET_Button_SaveValues"
    Me.FS_SET_Button_SaveValues.Size = New System.Drawing.Size(100, 60)
    Me.FS_SET_Button_SaveValues.TabIndex = 25
    Me.FS_SET_Button_SaveValues.Text = "Save Changed Values to Sensor"
    Me.FS_SET_Button_SaveValues.UseVisualStyleBackColor = True
    '
    'FS_SET_TextBox_TempAvgNr
    '
    Me.FS_SET_TextBox_TempAvgNr.Location = New System.Drawing.Point(164, 80)
    Me.FS_SET_TextBox_TempAvgNr.Name = "FS_SET_TextBox_TempAvgNr"
    Me.FS_SET_TextBox_TempAvgNr.Size = New System.Drawing.Size(100, 20)
    Me.FS_SET_TextBox_TempAvgNr.TabIndex = 5
    '
    'FS_SET_TextBox_PathLength
    '
    Me.FS_SET_TextBox_PathLength.Location = New System.Drawing.Point(164, 145)
    Me.FS_SET_TextBox_PathLength.Name = "FS_SET_TextBox_PathLength"
    Me.FS_SET_TextBox_PathLength.Size = New System.Drawing.Size(100, 20)
    Me.FS_SET_TextBox_PathLength.TabIndex = 6
    '
    'FS_SET_TextBox_PT1000MaxLimit
    '
    Me.FS_SET_TextBox_PT1000MaxLimit.Location = New System.Drawing.Point(466, 260)
    Me.FS_SET_TextBox_PT1000MaxLimit.Name = "FS_SET_TextBox_PT1000MaxLimit"
    Me.FS_SET_TextBox_PT1000MaxLimit.Size = New System.Drawing.Size(100, 20)
    Me.FS_SET_TextBox_PT1000MaxLimit.TabIndex = 21
    '
    'FS_SET_TextBox_PCBMaxLimit
    '
    Me.FS_SET_TextBox_PCBMaxLimit.Location = New System.Drawing.Point(466, 285)
    Me.FS_SET_TextBox_PCBMaxLimit.Name = "FS_SET_TextBox_PCBMaxLimit"
    Me.FS_SET_TextBox_PCBMaxLimit.Size = New System.Drawing.Size(100, 20)
    Me.FS_SET_TextBox_PCBMaxLimit.TabIndex = 22
    '
    'FS_SET_TextBox_SwitchOnLevel
    '
    Me.FS_SET_TextBox_SwitchOnLevel.Location = New System.Drawing.Point(467, 30)
    Me.FS_SET_TextBox_SwitchOnLevel.Name = "FS_SET_TextBox_SwitchOnLevel"
    Me.FS_SET_TextBox_SwitchOnLevel.Size = New System.Drawing.Size(100, 20)
    Me.FS_SET_TextBox_SwitchOnLevel.TabIndex = 14
    '
    'FS_SET_TextBox_SwitchOffLevel
    '
    Me.FS_SET_TextBox_SwitchOffLevel.Location = New System.Drawing.Point(467, 55)
    Me.FS_SET_TextBox_SwitchOffLevel.Name = "FS_SET_TextBox_SwitchOffLevel"
    Me.FS_SET_TextBox_SwitchOffLevel.Size = New System.Drawing.Size(100, 20)
    Me.FS_SET_TextBox_SwitchOffLevel.TabIndex = 15
    '
    'FS_SET_TextBox_CurrentloopMin
    '
    Me.FS_SET_TextBox_CurrentloopMin.Location = New System.Drawing.Point(466, 170)
    Me.FS_SET_TextBox_CurrentloopMin.Name = "FS_SET_TextBox_CurrentloopMin"
    Me.FS_SET_TextBox_CurrentloopMin.Size = New System.Drawing.Size(100, 20)
    Me.FS_SET_TextBox_CurrentloopMin.TabIndex = 8
    '
    'FS_SET_TextBox_CurrentloopMax
    '
    Me.FS_SET_TextBox_CurrentloopMax.Location = New System.Drawing.Point(466, 195)
    Me.FS_SET_TextBox_CurrentloopMax.Name = "FS_SET_TextBox_CurrentloopMax"
    Me.FS_SET_TextBox_CurrentloopMax.Size = New System.Drawing.Size(100, 20)
    Me.FS_SET_TextBox_CurrentloopMax.TabIndex = 9
    '
    'FS_SET_TextBox_CurrentloopFail
    '
    Me.FS_SET_TextBox_CurrentloopFail.Location = New System.Drawing.Point(466, 220)
    Me.FS_SET_TextBox_CurrentloopFail.Name = "FS_SET_TextBox_CurrentloopFail"
    Me.FS_SET_TextBox_CurrentloopFail.Size = New System.Drawing.Size(100, 20)
    Me.FS_SET_TextBox_CurrentloopFail.TabIndex = 10
    '
    'FS_SET_TextBox_Unit0AvgNr
    '
    Me.FS_SET_TextBox_Unit0AvgNr.Location = New System.Drawing.Point(164, 55)
    Me.FS_SET_TextBox_Unit0AvgNr.Name = "FS_SET_TextBox_Unit0AvgNr"
    Me.FS_SET_TextBox_Unit0AvgNr.Size = New System.Drawing.Size(100, 20)
    Me.FS_SET_TextBox_Unit0AvgNr.TabIndex = 2
    '
    'FS_SET_Label_SwitchFunction
    '
    Me.FS_SET_Label_SwitchFunction.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.FS_SET_Label_SwitchFunction.Location = New System.Drawing.Point(319, 74)
    Me.FS_SET_Label_SwitchFunction.Name = "FS_SET_Label_SwitchFunction"
    Me.FS_SET_Label_SwitchFunction.Size = New System.Drawing.Size(142, 28)
    Me.FS_SET_Label_SwitchFunction.TabIndex = 14
    Me.FS_SET_Label_SwitchFunction.Text = "SwitchFunction"
    Me.FS_SET_Label_SwitchFunction.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'FS_SET_Label_CurrentLoopMode
    '
    Me.FS_SET_Label_CurrentLoopMode.Location = New System.Drawing.Point(306, 139)
    Me.FS_SET_Label_CurrentLoopMode.Name = "FS_SET_Label_CurrentLoopMode"
    Me.FS_SET_Label_CurrentLoopMode.Size = New System.Drawing.Size(158, 28)
    Me.FS_SET_Label_CurrentLoopMode.TabIndex = 12
    Me.FS_SET_Label_CurrentLoopMode.Text = "CurrentLoopMode"
    Me.FS_SET_Label_CurrentLoopMode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'FS_SET_Label_CurrentLoopMin
    '
    Me.FS_SET_Label_CurrentLoopMin.Location = New System.Drawing.Point(306, 164)
    Me.FS_SET_Label_CurrentLoopMin.Name = "FS_SET_Label_CurrentLoopMin"
    Me.FS_SET_Label_CurrentLoopMin.Size = New System.Drawing.Size(158, 28)
    Me.FS_SET_Label_CurrentLoopMin.TabIndex = 11
    Me.FS_SET_Label_CurrentLoopMin.Text = "CurrentLoop MinValue"
    Me.FS_SET_Label_CurrentLoopMin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'FS_SET_Label_CurrentLoopMax
    '
    Me.FS_SET_Label_CurrentLoopMax.Location = New System.Drawing.Point(306, 189)
    Me.FS_SET_Label_CurrentLoopMax.Name = "FS_SET_Label_CurrentLoopMax"
    Me.FS_SET_Label_CurrentLoopMax.Size = New System.Drawing.Size(158, 28)
    Me.FS_SET_Label_CurrentLoopMax.TabIndex = 10
    Me.FS_SET_Label_CurrentLoopMax.Text = "CurrentLoop MaxValue"
    Me.FS_SET_Label_CurrentLoopMax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'FS_SET_Label_CurrentLoopFail
    '
    Me.FS_SET_Label_CurrentLoopFail.Location = New System.Drawing.Point(306, 214)
    Me.FS_SET_Label_CurrentLoopFail.Name = "FS_SET_Label_CurrentLoopFail"
    Me.FS_SET_Label_CurrentLoopFail.Size = New System.Drawing.Size(158, 28)
    Me.FS_SET_Label_CurrentLoopFail.TabIndex = 9
    Me.FS_SET_Label_CurrentLoopFail.Text = "CurrentLoop FailureValue"
    Me.FS_SET_Label_CurrentLoopFail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'FS_SET_Label_SwitchOffLevel
    '
    Me.FS_SET_Label_SwitchOffLevel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.FS_SET_Label_SwitchOffLevel.Location = New System.Drawing.Point(309, 49)
    Me.FS_SET_Label_SwitchOffLevel.Name = "FS_SET_Label_SwitchOffLevel"
    Me.FS_SET_Label_SwitchOffLevel.Size = New System.Drawing.Size(152, 28)
    Me.FS_SET_Label_SwitchOffLevel.TabIndex = 8
    Me.FS_SET_Label_SwitchOffLevel.Text = "SwitchOFF Level"
    Me.FS_SET_Label_SwitchOffLevel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'FS_SET_Label_SwitchONLevel
    '
    Me.FS_SET_Label_SwitchONLevel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.FS_SET_Label_SwitchONLevel.Location = New System.Drawing.Point(309, 24)
    Me.FS_SET_Label_SwitchONLevel.Name = "FS_SET_Label_SwitchONLevel"
    Me.FS_SET_Label_SwitchONLevel.Size = New System.Drawing.Size(152, 28)
    Me.FS_SET_Label_SwitchONLevel.TabIndex = 7
    Me.FS_SET_Label_SwitchONLevel.Text = "SwitchON Level"
    Me.FS_SET_Label_SwitchONLevel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'FS_SET_Label_PCBMaxLimit
    '
    Me.FS_SET_Label_PCBMaxLimit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.FS_SET_Label_PCBMaxLimit.Location = New System.Drawing.Point(305, 279)
    Me.FS_SET_Label_PCBMaxLimit.Name = "FS_SET_Label_PCBMaxLimit"
    Me.FS_SET_Label_PCBMaxLimit.Size = New System.Drawing.Size(155, 28)
    Me.FS_SET_Label_PCBMaxLimit.TabIndex = 6
    Me.FS_SET_Label_PCBMaxLimit.Text = "PCB Overtemp"
    Me.FS_SET_Label_PCBMaxLimit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'FS_SET_Label_PT1000MaxLimit
    '
    Me.FS_SET_Label_PT1000MaxLimit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.FS_SET_Label_PT1000MaxLimit.Location = New System.Drawing.Point(314, 255)
    Me.FS_SET_Label_PT1000MaxLimit.Name = "FS_SET_Label_PT1000MaxLimit"
    Me.FS_SET_Label_PT1000MaxLimit.Size = New System.Drawing.Size(146, 28)
    Me.FS_SET_Label_PT1000MaxLimit.TabIndex = 5
    Me.FS_SET_Label_PT1000MaxLimit.Text = "Led Switchoff Temp"
    Me.FS_SET_Label_PT1000MaxLimit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'FS_SET_Label_ActiveUnit
    '
    Me.FS_SET_Label_ActiveUnit.Location = New System.Drawing.Point(3, 24)
    Me.FS_SET_Label_ActiveUnit.Name = "FS_SET_Label_ActiveUnit"
    Me.FS_SET_Label_ActiveUnit.Size = New System.Drawing.Size(158, 28)
    Me.FS_SET_Label_ActiveUnit.TabIndex = 4
    Me.FS_SET_Label_ActiveUnit.Text = "Active Unit"
    Me.FS_SET_Label_ActiveUnit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'FS_SET_Label_PathLength
    '
    Me.FS_SET_Label_PathLength.Location = New System.Drawing.Point(4, 139)
    Me.FS_SET_Label_PathLength.Name = "FS_SET_Label_PathLength"
    Me.FS_SET_Label_PathLength.Size = New System.Drawing.Size(158, 28)
    Me.FS_SET_Label_PathLength.TabIndex = 3
    Me.FS_SET_Label_PathLength.Text = "Sensor Pathlength"
    Me.FS_SET_Label_PathLength.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'FS_SET_Label_TempAvgNr
    '
    Me.FS_SET_Label_TempAvgNr.Location = New System.Drawing.Point(4, 74)
    Me.FS_SET_Label_TempAvgNr.Name = "FS_SET_Label_TempAvgNr"
    Me.FS_SET_Label_TempAvgNr.Size = New System.Drawing.Size(158, 28)
    Me.FS_SET_Label_TempAvgNr.TabIndex = 2
    Me.FS_SET_Label_TempAvgNr.Text = "Temp averaging nr"
    Me.FS_SET_Label_TempAvgNr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'FS_SET_Label_Unit0AvgNr
    '
    Me.FS_SET_Label_Unit0AvgNr.Location = New System.Drawing.Point(4, 49)
    Me.FS_SET_Label_Unit0AvgNr.Name = "FS_SET_Label_Unit0AvgNr"
    Me.FS_SET_Label_Unit0AvgNr.Size = New System.Drawing.Size(158, 28)
    Me.FS_SET_Label_Unit0AvgNr.TabIndex = 1
    Me.FS_SET_Label_Unit0AvgNr.Text = "AU averaging nr"
    Me.FS_SET_Label_Unit0AvgNr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'TabFSSave_Restore
    '
    TabFSSave_Restore.Controls.Add(FS_Save_Button_Restore)
    TabFSSave_Restore.Controls.Add(FS_Save_Button_Save)
    TabFSSave_Restore.Location = New System.Drawing.Point(4, 22)
    TabFSSave_Restore.Name = "TabFSSave_Restore"
    TabFSSave_Restore.Padding = New System.Windows.Forms.Padding(3)
    TabFSSave_Restore.Size = New System.Drawing.Size(746, 429)
    TabFSSave_Restore.TabIndex = 4
    TabFSSave_Restore.Text = "Save/Restore"
    TabFSSave_Restore.UseVisualStyleBackColor = True
    '
    'FS_Save_Button_Restore
    '
    FS_Save_Button_Restore.Location = New System.Drawing.Point(46, 134)
    FS_Save_Button_Restore.Name = "FS_Save_Button_Restore"
    FS_Save_Button_Restore.Size = New System.Drawing.Size(100, 60)
    FS_Save_Button_Restore.TabIndex = 1
    FS_Save_Button_Restore.Text = "Restore sensor parameters from file"
    FS_Save_Button_Restore.UseVisualStyleBackColor = True
    '
    'FS_Save_Button_Save
    '
    FS_Save_Button_Save.Location = New System.Drawing.Point(46, 50)
    FS_Save_Button_Save.Name = "FS_Save_Button_Save"
    FS_Save_Button_Save.Size = New System.Drawing.Size(100, 60)
    FS_Save_Button_Save.TabIndex = 0
    FS_Save_Button_Save.Text = "Save sensor parameters to file"
    FS_Save_Button_Save.UseVisualStyleBackColor = True
    '
    'TabFSCalibrationUnit0
    '
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_Label_Set_F_SlopeCFactor)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_Label_Set_F_SlopeBFactor)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_Label_Set_F_SlopeAFactor)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_TextBox_Set_F_SlopeCFactor)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_TextBox_Set_F_SlopeBFactor)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_TextBox_Set_F_SlopeAFactor)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_Button_Set_F_SlopeFactor)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_Label_Set_T_Fix_Unit)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_TextBox_Set_T_Fix)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_Button_Set_T_Fix)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_TextBox_Unit0Unit)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_Label_Unit0Unit)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_Label_Cur_Analog_Unit)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_Label_Cur_Analog)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_TextBox_Cur_Analog)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_TextBox_HighNTUVal_Unit)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_TextBox_HighNTUVal)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_TextBox_LowNTUVal_Unit)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_TextBox_LowNTUVal)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_Label_RefXCal)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_Label_RefZeroCal)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_TextBox_RefXCal)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_TextBox_RefZeroCal)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_Label_Set_TempCorrFactor_Unit)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_TextBox_Set_TempCorrFactor)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_Button_Set_TempCorrFactor)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_Button_50Percent)
    TabFSCalibrationUnit0.Controls.Add(FS_CALUnit0_Label_ErrorMessage)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_Label_Set_Temp_Unit)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_TextBox_Set_Temp)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_Label_Cur_Temp_Unit)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_Label_Cur_Temp)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_TextBox_Cur_Temp)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_Button_SetTemp)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_Button_RefreshValues)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_Button_SaveValues)
    TabFSCalibrationUnit0.Controls.Add(FS_CALUnit0_Label_Synchronised)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_Label_Cur_Off_Value_Unit)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_Label_Cur_On_Value_Unit)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_Label_Raw_Value_Unit)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_Label_Cur_Off_Value)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_TextBox_CurOffValue)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_Label_Cur_On_Value)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_TextBox_CurOnValue)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_Button_Zero)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_Label_Raw_Value)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_TextBox_CurRawValue)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_DataGridView)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_Label_NrOfPoints)
    TabFSCalibrationUnit0.Controls.Add(FS_CalUnit0_NumericUpDown_NrOfPoints)
    TabFSCalibrationUnit0.Location = New System.Drawing.Point(4, 22)
    TabFSCalibrationUnit0.Name = "TabFSCalibrationUnit0"
    TabFSCalibrationUnit0.Padding = New System.Windows.Forms.Padding(3)
    TabFSCalibrationUnit0.Size = New System.Drawing.Size(746, 429)
    TabFSCalibrationUnit0.TabIndex = 1
    TabFSCalibrationUnit0.Text = "Calibration Unit0"
    TabFSCalibrationUnit0.UseVisualStyleBackColor = True
    '
    'FS_CalUnit0_Label_Set_F_SlopeCFactor
    '
    FS_CalUnit0_Label_Set_F_SlopeCFactor.AutoSize = True
    FS_CalUnit0_Label_Set_F_SlopeCFactor.Location = New System.Drawing.Point(687, 375)
    FS_CalUnit0_Label_Set_F_SlopeCFactor.Name = "FS_CalUnit0_Label_Set_F_SlopeCFactor"
    FS_CalUnit0_Label_Set_F_SlopeCFactor.Size = New System.Drawing.Size(12, 17)
    FS_CalUnit0_Label_Set_F_SlopeCFactor.TabIndex = 139
    FS_CalUnit0_Label_Set_F_SlopeCFactor.Text = "C"
    FS_CalUnit0_Label_Set_F_SlopeCFactor.UseCompatibleTextRendering = True
    '
    'FS_CalUnit0_Label_Set_F_SlopeBFactor
    '
    FS_CalUnit0_Label_Set_F_SlopeBFactor.AutoSize = True
    FS_CalUnit0_Label_Set_F_SlopeBFactor.Location = New System.Drawing.Point(687, 348)
    FS_CalUnit0_Label_Set_F_SlopeBFactor.Name = "FS_CalUnit0_Label_Set_F_SlopeBFactor"
    FS_CalUnit0_Label_Set_F_SlopeBFactor.Size = New System.Drawing.Size(12, 17)
    FS_CalUnit0_Label_Set_F_SlopeBFactor.TabIndex = 138
    FS_CalUnit0_Label_Set_F_SlopeBFactor.Text = "B"
    FS_CalUnit0_Label_Set_F_SlopeBFactor.UseCompatibleTextRendering = True
    '
    'FS_CalUnit0_Label_Set_F_SlopeAFactor
    '
    FS_CalUnit0_Label_Set_F_SlopeAFactor.AutoSize = True
    FS_CalUnit0_Label_Set_F_SlopeAFactor.Location = New System.Drawing.Point(687, 324)
    FS_CalUnit0_Label_Set_F_SlopeAFactor.Name = "FS_CalUnit0_Label_Set_F_SlopeAFactor"
    FS_CalUnit0_Label_Set_F_SlopeAFactor.Size = New System.Drawing.Size(51, 17)
    FS_CalUnit0_Label_Set_F_SlopeAFactor.TabIndex = 137
    FS_CalUnit0_Label_Set_F_SlopeAFactor.Text = "A (*10^7)"
    FS_CalUnit0_Label_Set_F_SlopeAFactor.UseCompatibleTextRendering = True
    '
    'FS_CalUnit0_TextBox_Set_F_SlopeCFactor
    '
    FS_CalUnit0_TextBox_Set_F_SlopeCFactor.Location = New System.Drawing.Point(616, 372)
    FS_CalUnit0_TextBox_Set_F_SlopeCFactor.Name = "FS_CalUnit0_TextBox_Set_F_SlopeCFactor"
    FS_CalUnit0_TextBox_Set_F_SlopeCFactor.Size = New System.Drawing.Size(68, 20)
    FS_CalUnit0_TextBox_Set_F_SlopeCFactor.TabIndex = 136
    '
    'FS_CalUnit0_TextBox_Set_F_SlopeBFactor
    '
    FS_CalUnit0_TextBox_Set_F_SlopeBFactor.Location = New System.Drawing.Point(616, 348)
    FS_CalUnit0_TextBox_Set_F_SlopeBFactor.Name = "FS_CalUnit0_TextBox_Set_F_SlopeBFactor"
    FS_CalUnit0_TextBox_Set_F_SlopeBFactor.Size = New System.Drawing.Size(68, 20)
    FS_CalUnit0_TextBox_Set_F_SlopeBFactor.TabIndex = 135
    '
    'FS_CalUnit0_TextBox_Set_F_SlopeAFactor
    '
    FS_CalUnit0_TextBox_Set_F_SlopeAFactor.Location = New System.Drawing.Point(616, 324)
    FS_CalUnit0_TextBox_Set_F_SlopeAFactor.Name = "FS_CalUnit0_TextBox_Set_F_SlopeAFactor"
    FS_CalUnit0_TextBox_Set_F_SlopeAFactor.Size = New System.Drawing.Size(68, 20)
    FS_CalUnit0_TextBox_Set_F_SlopeAFactor.TabIndex = 134
    '
    'FS_CalUnit0_Button_Set_F_SlopeFactor
    '
    FS_CalUnit0_Button_Set_F_SlopeFactor.Location = New System.Drawing.Point(538, 329)
    FS_CalUnit0_Button_Set_F_SlopeFactor.Name = "FS_CalUnit0_Button_Set_F_SlopeFactor"
    FS_CalUnit0_Button_Set_F_SlopeFactor.Size = New System.Drawing.Size(72, 56)
    FS_CalUnit0_Button_Set_F_SlopeFactor.TabIndex = 133
    FS_CalUnit0_Button_Set_F_SlopeFactor.Text = "Set F_slope"
    FS_CalUnit0_Button_Set_F_SlopeFactor.UseVisualStyleBackColor = True
    '
    'FS_CalUnit0_Label_Set_T_Fix_Unit
    '
    FS_CalUnit0_Label_Set_T_Fix_Unit.AutoSize = True
    FS_CalUnit0_Label_Set_T_Fix_Unit.Location = New System.Drawing.Point(687, 290)
    FS_CalUnit0_Label_Set_T_Fix_Unit.Name = "FS_CalUnit0_Label_Set_T_Fix_Unit"
    FS_CalUnit0_Label_Set_T_Fix_Unit.Size = New System.Drawing.Size(17, 17)
    FS_CalUnit0_Label_Set_T_Fix_Unit.TabIndex = 132
    FS_CalUnit0_Label_Set_T_Fix_Unit.Text = "°C"
    FS_CalUnit0_Label_Set_T_Fix_Unit.UseCompatibleTextRendering = True
    '
    'FS_CalUnit0_TextBox_Set_T_Fix
    '
    FS_CalUnit0_TextBox_Set_T_Fix.Location = New System.Drawing.Point(644, 288)
    FS_CalUnit0_TextBox_Set_T_Fix.Name = "FS_CalUnit0_TextBox_Set_T_Fix"
    FS_CalUnit0_TextBox_Set_T_Fix.Size = New System.Drawing.Size(40, 20)
    FS_CalUnit0_TextBox_Set_T_Fix.TabIndex = 131
    '
    'FS_CalUnit0_Button_Set_T_Fix
    '
    FS_CalUnit0_Button_Set_T_Fix.Location = New System.Drawing.Point(538, 285)
    FS_CalUnit0_Button_Set_T_Fix.Name = "FS_CalUnit0_Button_Set_T_Fix"
    FS_CalUnit0_Button_Set_T_Fix.Size = New System.Drawing.Size(100, 27)
    FS_CalUnit0_Button_Set_T_Fix.TabIndex = 130
    FS_CalUnit0_Button_Set_T_Fix.Text = "Set T_Fix"
    FS_CalUnit0_Button_Set_T_Fix.UseVisualStyleBackColor = True
    '
    'FS_CalUnit0_TextBox_Unit0Unit
    '
    FS_CalUnit0_TextBox_Unit0Unit.Location = New System.Drawing.Point(539, 71)
    FS_CalUnit0_TextBox_Unit0Unit.MaxLength = 10
    FS_CalUnit0_TextBox_Unit0Unit.Name = "FS_CalUnit0_TextBox_Unit0Unit"
    FS_CalUnit0_TextBox_Unit0Unit.Size = New System.Drawing.Size(100, 20)
    FS_CalUnit0_TextBox_Unit0Unit.TabIndex = 128
    '
    'FS_CalUnit0_Label_Unit0Unit
    '
    FS_CalUnit0_Label_Unit0Unit.Location = New System.Drawing.Point(421, 74)
    FS_CalUnit0_Label_Unit0Unit.Name = "FS_CalUnit0_Label_Unit0Unit"
    FS_CalUnit0_Label_Unit0Unit.Size = New System.Drawing.Size(112, 13)
    FS_CalUnit0_Label_Unit0Unit.TabIndex = 129
    FS_CalUnit0_Label_Unit0Unit.Text = "Unit0 Unit"
    FS_CalUnit0_Label_Unit0Unit.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'FS_CalUnit0_Label_Cur_Analog_Unit
    '
    FS_CalUnit0_Label_Cur_Analog_Unit.AutoSize = True
    FS_CalUnit0_Label_Cur_Analog_Unit.Location = New System.Drawing.Point(687, 176)
    FS_CalUnit0_Label_Cur_Analog_Unit.Name = "FS_CalUnit0_Label_Cur_Analog_Unit"
    FS_CalUnit0_Label_Cur_Analog_Unit.Size = New System.Drawing.Size(21, 17)
    FS_CalUnit0_Label_Cur_Analog_Unit.TabIndex = 127
    FS_CalUnit0_Label_Cur_Analog_Unit.Text = "mA"
    FS_CalUnit0_Label_Cur_Analog_Unit.UseCompatibleTextRendering = True
    '
    'FS_CalUnit0_Label_Cur_Analog
    '
    FS_CalUnit0_Label_Cur_Analog.Location = New System.Drawing.Point(538, 167)
    FS_CalUnit0_Label_Cur_Analog.Name = "FS_CalUnit0_Label_Cur_Analog"
    FS_CalUnit0_Label_Cur_Analog.Size = New System.Drawing.Size(100, 30)
    FS_CalUnit0_Label_Cur_Analog.TabIndex = 126
    FS_CalUnit0_Label_Cur_Analog.Text = "Output analog value:"
    FS_CalUnit0_Label_Cur_Analog.UseCompatibleTextRendering = True
    '
    'FS_CalUnit0_TextBox_Cur_Analog
    '
    FS_CalUnit0_TextBox_Cur_Analog.Location = New System.Drawing.Point(644, 173)
    FS_CalUnit0_TextBox_Cur_Analog.Name = "FS_CalUnit0_TextBox_Cur_Analog"
    FS_CalUnit0_TextBox_Cur_Analog.ReadOnly = True
    FS_CalUnit0_TextBox_Cur_Analog.Size = New System.Drawing.Size(40, 20)
    FS_CalUnit0_TextBox_Cur_Analog.TabIndex = 125
    '
    'FS_CalUnit0_TextBox_HighNTUVal_Unit
    '
    FS_CalUnit0_TextBox_HighNTUVal_Unit.AutoSize = True
    FS_CalUnit0_TextBox_HighNTUVal_Unit.Location = New System.Drawing.Point(687, 140)
    FS_CalUnit0_TextBox_HighNTUVal_Unit.Name = "FS_CalUnit0_TextBox_HighNTUVal_Unit"
    FS_CalUnit0_TextBox_HighNTUVal_Unit.Size = New System.Drawing.Size(32, 13)
    FS_CalUnit0_TextBox_HighNTUVal_Unit.TabIndex = 124
    FS_CalUnit0_TextBox_HighNTUVal_Unit.Text = "Unit0"
    '
    'FS_CalUnit0_TextBox_HighNTUVal
    '
    FS_CalUnit0_TextBox_HighNTUVal.Location = New System.Drawing.Point(644, 137)
    FS_CalUnit0_TextBox_HighNTUVal.Name = "FS_CalUnit0_TextBox_HighNTUVal"
    FS_CalUnit0_TextBox_HighNTUVal.Size = New System.Drawing.Size(40, 20)
    FS_CalUnit0_TextBox_HighNTUVal.TabIndex = 123
    '
    'FS_CalUnit0_TextBox_LowNTUVal_Unit
    '
    FS_CalUnit0_TextBox_LowNTUVal_Unit.AutoSize = True
    FS_CalUnit0_TextBox_LowNTUVal_Unit.Location = New System.Drawing.Point(687, 106)
    FS_CalUnit0_TextBox_LowNTUVal_Unit.Name = "FS_CalUnit0_TextBox_LowNTUVal_Unit"
    FS_CalUnit0_TextBox_LowNTUVal_Unit.Size = New System.Drawing.Size(32, 13)
    FS_CalUnit0_TextBox_LowNTUVal_Unit.TabIndex = 122
    FS_CalUnit0_TextBox_LowNTUVal_Unit.Text = "Unit0"
    '
    'FS_CalUnit0_TextBox_LowNTUVal
    '
    FS_CalUnit0_TextBox_LowNTUVal.Location = New System.Drawing.Point(644, 103)
    FS_CalUnit0_TextBox_LowNTUVal.Name = "FS_CalUnit0_TextBox_LowNTUVal"
    FS_CalUnit0_TextBox_LowNTUVal.Size = New System.Drawing.Size(40, 20)
    FS_CalUnit0_TextBox_LowNTUVal.TabIndex = 121
    '
    'FS_CalUnit0_Label_RefXCal
    '
    FS_CalUnit0_Label_RefXCal.Location = New System.Drawing.Point(394, 142)
    FS_CalUnit0_Label_RefXCal.Name = "FS_CalUnit0_Label_RefXCal"
    FS_CalUnit0_Label_RefXCal.Size = New System.Drawing.Size(70, 30)
    FS_CalUnit0_Label_RefXCal.TabIndex = 120
    FS_CalUnit0_Label_RefXCal.Text = "Δ ADC"
    FS_CalUnit0_Label_RefXCal.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'FS_CalUnit0_Label_RefZeroCal
    '
    FS_CalUnit0_Label_RefZeroCal.Location = New System.Drawing.Point(394, 106)
    FS_CalUnit0_Label_RefZeroCal.Name = "FS_CalUnit0_Label_RefZeroCal"
    FS_CalUnit0_Label_RefZeroCal.Size = New System.Drawing.Size(70, 30)
    FS_CalUnit0_Label_RefZeroCal.TabIndex = 119
    FS_CalUnit0_Label_RefZeroCal.Text = "Δ ADC"
    FS_CalUnit0_Label_RefZeroCal.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'FS_CalUnit0_TextBox_RefXCal
    '
    FS_CalUnit0_TextBox_RefXCal.Location = New System.Drawing.Point(469, 139)
    FS_CalUnit0_TextBox_RefXCal.Name = "FS_CalUnit0_TextBox_RefXCal"
    FS_CalUnit0_TextBox_RefXCal.ReadOnly = True
    FS_CalUnit0_TextBox_RefXCal.Size = New System.Drawing.Size(63, 20)
    FS_CalUnit0_TextBox_RefXCal.TabIndex = 118
    '
    'FS_CalUnit0_TextBox_RefZeroCal
    '
    FS_CalUnit0_TextBox_RefZeroCal.Location = New System.Drawing.Point(469, 103)
    FS_CalUnit0_TextBox_RefZeroCal.Name = "FS_CalUnit0_TextBox_RefZeroCal"
    FS_CalUnit0_TextBox_RefZeroCal.ReadOnly = True
    FS_CalUnit0_TextBox_RefZeroCal.Size = New System.Drawing.Size(63, 20)
    FS_CalUnit0_TextBox_RefZeroCal.TabIndex = 117
    '
    'FS_CalUnit0_Label_Set_TempCorrFactor_Unit
    '
    FS_CalUnit0_Label_Set_TempCorrFactor_Unit.AutoSize = True
    FS_CalUnit0_Label_Set_TempCorrFactor_Unit.Location = New System.Drawing.Point(687, 262)
    FS_CalUnit0_Label_Set_TempCorrFactor_Unit.Name = "FS_CalUnit0_Label_Set_TempCorrFactor_Unit"
    FS_CalUnit0_Label_Set_TempCorrFactor_Unit.Size = New System.Drawing.Size(30, 17)
    FS_CalUnit0_Label_Set_TempCorrFactor_Unit.TabIndex = 116
    FS_CalUnit0_Label_Set_TempCorrFactor_Unit.Text = "%/°C"
    FS_CalUnit0_Label_Set_TempCorrFactor_Unit.UseCompatibleTextRendering = True
    '
    'FS_CalUnit0_TextBox_Set_TempCorrFactor
    '
    FS_CalUnit0_TextBox_Set_TempCorrFactor.Location = New System.Drawing.Point(644, 259)
    FS_CalUnit0_TextBox_Set_TempCorrFactor.Name = "FS_CalUnit0_TextBox_Set_TempCorrFactor"
    FS_CalUnit0_TextBox_Set_TempCorrFactor.Size = New System.Drawing.Size(40, 20)
    FS_CalUnit0_TextBox_Set_TempCorrFactor.TabIndex = 115
    '
    'FS_CalUnit0_Button_Set_TempCorrFactor
    '
    FS_CalUnit0_Button_Set_TempCorrFactor.Location = New System.Drawing.Point(538, 256)
    FS_CalUnit0_Button_Set_TempCorrFactor.Name = "FS_CalUnit0_Button_Set_TempCorrFactor"
    FS_CalUnit0_Button_Set_TempCorrFactor.Size = New System.Drawing.Size(100, 27)
    FS_CalUnit0_Button_Set_TempCorrFactor.TabIndex = 114
    FS_CalUnit0_Button_Set_TempCorrFactor.Text = "Set Corr Factor"
    FS_CalUnit0_Button_Set_TempCorrFactor.UseVisualStyleBackColor = True
    '
    'FS_CalUnit0_Button_50Percent
    '
    FS_CalUnit0_Button_50Percent.Location = New System.Drawing.Point(538, 130)
    FS_CalUnit0_Button_50Percent.Name = "FS_CalUnit0_Button_50Percent"
    FS_CalUnit0_Button_50Percent.Size = New System.Drawing.Size(100, 34)
    FS_CalUnit0_Button_50Percent.TabIndex = 113
    FS_CalUnit0_Button_50Percent.Text = "50% calibration"
    FS_CalUnit0_Button_50Percent.UseVisualStyleBackColor = True
    '
    'FS_CALUnit0_Label_ErrorMessage
    '
    FS_CALUnit0_Label_ErrorMessage.Cursor = System.Windows.Forms.Cursors.Default
    FS_CALUnit0_Label_ErrorMessage.ForeColor = System.Drawing.Color.Red
    FS_CALUnit0_Label_ErrorMessage.Location = New System.Drawing.Point(31, 350)
    FS_CALUnit0_Label_ErrorMessage.Name = "FS_CALUnit0_Label_ErrorMessage"
    FS_CALUnit0_Label_ErrorMessage.Size = New System.Drawing.Size(332, 70)
    FS_CALUnit0_Label_ErrorMessage.TabIndex = 112
    '
    'FS_CalUnit0_Label_Set_Temp_Unit
    '
    FS_CalUnit0_Label_Set_Temp_Unit.AutoSize = True
    FS_CalUnit0_Label_Set_Temp_Unit.Location = New System.Drawing.Point(687, 233)
    FS_CalUnit0_Label_Set_Temp_Unit.Name = "FS_CalUnit0_Label_Set_Temp_Unit"
    FS_CalUnit0_Label_Set_Temp_Unit.Size = New System.Drawing.Size(17, 17)
    FS_CalUnit0_Label_Set_Temp_Unit.TabIndex = 105
    FS_CalUnit0_Label_Set_Temp_Unit.Text = "°C"
    FS_CalUnit0_Label_Set_Temp_Unit.UseCompatibleTextRendering = True
    '
    'FS_CalUnit0_TextBox_Set_Temp
    '
    FS_CalUnit0_TextBox_Set_Temp.Location = New System.Drawing.Point(644, 230)
    FS_CalUnit0_TextBox_Set_Temp.Name = "FS_CalUnit0_TextBox_Set_Temp"
    FS_CalUnit0_TextBox_Set_Temp.Size = New System.Drawing.Size(40, 20)
    FS_CalUnit0_TextBox_Set_Temp.TabIndex = 104
    '
    'FS_CalUnit0_Label_Cur_Temp_Unit
    '
    FS_CalUnit0_Label_Cur_Temp_Unit.AutoSize = True
    FS_CalUnit0_Label_Cur_Temp_Unit.Location = New System.Drawing.Point(687, 206)
    FS_CalUnit0_Label_Cur_Temp_Unit.Name = "FS_CalUnit0_Label_Cur_Temp_Unit"
    End Sub

End Class

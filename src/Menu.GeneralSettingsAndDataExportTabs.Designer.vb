Partial Class Menu
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeGeneralSettingsAndDataExportTabs()

        '
        'Labels
        '
        Measure_Label_TimeBase.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Buttons
        '

        Measure_Button_ResetGraph.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Left), AnchorStyles)
        Measure_Button_ResetGraph.Location = New System.Drawing.Point(739, 9)
        Measure_Button_ResetGraph.Name = "Measure_Button_ResetGraph"
        Measure_Button_ResetGraph.Size = New System.Drawing.Size(69, 54)
        Measure_Button_ResetGraph.TabIndex = 18
        Measure_Button_ResetGraph.Text = "Reset Graph"
        Measure_Button_ResetGraph.UseVisualStyleBackColor = True

        Button_RunStop.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Left), AnchorStyles)
        Button_RunStop.BackColor = System.Drawing.Color.Red
        Button_RunStop.Location = New System.Drawing.Point(505, 11)
        Button_RunStop.Name = "Button_RunStop"
        Button_RunStop.Size = New System.Drawing.Size(103, 54)
        Button_RunStop.TabIndex = 13
        Button_RunStop.Text = "Stop Measuring"
        Button_RunStop.UseVisualStyleBackColor = False

        '
        'GeneralSettings tab
        '
        TabGeneralSettings.Controls.Add(GS_TextBox_AccessLevel)
        TabGeneralSettings.Controls.Add(GS_GroupBox_Status)
        TabGeneralSettings.Controls.Add(GS_TextBox_PassWord)
        TabGeneralSettings.Controls.Add(GS_Button_Login)
        TabGeneralSettings.Controls.Add(GS_Label_PassWord)
        TabGeneralSettings.Controls.Add(GS_Label_AccessLevel)
        TabGeneralSettings.Controls.Add(GS_Label_Language)
        TabGeneralSettings.Controls.Add(GS_Combo_Language)
        TabGeneralSettings.Location = New System.Drawing.Point(4, 22)
        TabGeneralSettings.Name = "TabGeneralSettings"
        TabGeneralSettings.Padding = New System.Windows.Forms.Padding(3)
        TabGeneralSettings.Size = New System.Drawing.Size(808, 467)
        TabGeneralSettings.TabIndex = 6
        TabGeneralSettings.Text = "Login/Status"
        TabGeneralSettings.UseVisualStyleBackColor = True
        '
        'GS_TextBox_AccessLevel
        '
        GS_TextBox_AccessLevel.Location = New System.Drawing.Point(638, 22)
        GS_TextBox_AccessLevel.Name = "GS_TextBox_AccessLevel"
        GS_TextBox_AccessLevel.ReadOnly = True
        GS_TextBox_AccessLevel.Size = New System.Drawing.Size(100, 20)
        GS_TextBox_AccessLevel.TabIndex = 44
        '
        'GS_GroupBox_Status
        '
        GS_GroupBox_Status.Controls.Add(GS_GroupBox_Warning)
        GS_GroupBox_Status.Controls.Add(GS_Button_SetV4096Correction)
        GS_GroupBox_Status.Controls.Add(GS_Label_IRefDarkUnit)
        GS_GroupBox_Status.Controls.Add(GS_Label_LEDVoltageUnit)
        GS_GroupBox_Status.Controls.Add(GS_Label_PCBTempUnit)
        GS_GroupBox_Status.Controls.Add(GS_Label_LEDCurrentUnit)
        GS_GroupBox_Status.Controls.Add(GS_Label_IRefDemiUnit)
        GS_GroupBox_Status.Controls.Add(GS_Label_CoreVoltageUnit)
        GS_GroupBox_Status.Controls.Add(GS_Label_Vref5V0Unit)
        GS_GroupBox_Status.Controls.Add(GS_Label_Vref4V1Unit)
        GS_GroupBox_Status.Controls.Add(GS_Label_Vref2V0Unit)
        GS_GroupBox_Status.Controls.Add(GS_Label_PCB_HighestTempUnit)
        GS_GroupBox_Status.Controls.Add(GS_Label_SensorHighestTempUnit)
        GS_GroupBox_Status.Controls.Add(GS_TextBox_LEDVoltage)
        GS_GroupBox_Status.Controls.Add(GS_Label_LEDVoltage)
        GS_GroupBox_Status.Controls.Add(GS_TextBox_LEDCurrent)
        GS_GroupBox_Status.Controls.Add(GS_Label_LEDCurrent)
        GS_GroupBox_Status.Controls.Add(GS_TextBox_Vref5V0)
        GS_GroupBox_Status.Controls.Add(GS_Label_Vref5V0)
        GS_GroupBox_Status.Controls.Add(GS_TextBox_PCBTemp)
        GS_GroupBox_Status.Controls.Add(GS_Label_PCBTemp)
        GS_GroupBox_Status.Controls.Add(GS_TextBox_Vref2V0)
        GS_GroupBox_Status.Controls.Add(GS_Label_Vref2V0)
        GS_GroupBox_Status.Controls.Add(GS_GroupBox_Error)
        GS_GroupBox_Status.Controls.Add(GS_TextBox_IRefDark)
        GS_GroupBox_Status.Controls.Add(GS_TextBox_IRefDemi)
        GS_GroupBox_Status.Controls.Add(GS_Label_IRefDark)
        GS_GroupBox_Status.Controls.Add(GS_Label_IRefDemi)
        GS_GroupBox_Status.Controls.Add(GS_TextBox_CoreVoltage)
        GS_GroupBox_Status.Controls.Add(GS_TextBox_Vref4V1)
        GS_GroupBox_Status.Controls.Add(GS_Label_CoreVoltage)
        GS_GroupBox_Status.Controls.Add(GS_Label_Vref4V1)
        GS_GroupBox_Status.Controls.Add(GS_Label_UpTime)
        GS_GroupBox_Status.Controls.Add(GS_TextBox_NrOfFlashes)
        GS_GroupBox_Status.Controls.Add(GS_TextBox_PCBOverTemps)
        GS_GroupBox_Status.Controls.Add(GS_TextBox_WDTReset)
        GS_GroupBox_Status.Controls.Add(GS_Label_Startups)
        GS_GroupBox_Status.Controls.Add(GS_TextBox_LowVolt)
        GS_GroupBox_Status.Controls.Add(GS_Label_SensorHighestTemp)
        GS_GroupBox_Status.Controls.Add(GS_Label_PCB_HighestTemp)
        GS_GroupBox_Status.Controls.Add(GS_Label_NrOfFlashes)
        GS_GroupBox_Status.Controls.Add(GS_Label_PT1000OverTemps)
        GS_GroupBox_Status.Controls.Add(GS_Label_WDTReset)
        GS_GroupBox_Status.Controls.Add(GS_TextBox_PT1000OverTemps)
        GS_GroupBox_Status.Controls.Add(GS_Label_LowVolt)
        GS_GroupBox_Status.Controls.Add(GS_Label_PCBOverTemps)
        GS_GroupBox_Status.Controls.Add(GS_TextBox_PCB_HighestTemp)
        GS_GroupBox_Status.Controls.Add(GS_TextBox_UpTime)
        GS_GroupBox_Status.Controls.Add(GS_TextBox_SensorHighestTemp)
        GS_GroupBox_Status.Controls.Add(GS_TextBox_Startups)
        GS_GroupBox_Status.Location = New System.Drawing.Point(24, 66)
        GS_GroupBox_Status.Name = "GS_GroupBox_Status"
        GS_GroupBox_Status.Size = New System.Drawing.Size(714, 391)
        GS_GroupBox_Status.TabIndex = 42
        GS_GroupBox_Status.TabStop = False
        GS_GroupBox_Status.Text = "Sensor Status"
        '
        'Group_Warning
        '
        GS_GroupBox_Warning.Controls.Add(GS_Label_LowSignalErr)
        GS_GroupBox_Warning.Controls.Add(GS_CheckBox_LowSignalErr)
        GS_GroupBox_Warning.Location = New System.Drawing.Point(521, 327)
        GS_GroupBox_Warning.Name = "GS_GroupBox_Warning"
        GS_GroupBox_Warning.Size = New System.Drawing.Size(175, 42)
        GS_GroupBox_Warning.TabIndex = 95
        GS_GroupBox_Warning.TabStop = False
        GS_GroupBox_Warning.Text = "Warnings"
        '
        'Label LowSignalErr
        '
        GS_Label_LowSignalErr.Location = New System.Drawing.Point(5, 18)
        GS_Label_LowSignalErr.Name = "GS_Label_LowSignalErr"
        GS_Label_LowSignalErr.Size = New System.Drawing.Size(143, 13)
        GS_Label_LowSignalErr.TabIndex = 78
        GS_Label_LowSignalErr.Text = "Low Signal"
        GS_Label_LowSignalErr.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Checkbox_Lowsignal
        '
        GS_CheckBox_LowSignalErr.AutoSize = True
        GS_CheckBox_LowSignalErr.Enabled = False
        GS_CheckBox_LowSignalErr.Location = New System.Drawing.Point(155, 18)
        GS_CheckBox_LowSignalErr.Name = "GS_CheckBox_LowSignalErr"
        GS_CheckBox_LowSignalErr.Size = New System.Drawing.Size(15, 14)
        GS_CheckBox_LowSignalErr.TabIndex = 77
        GS_CheckBox_LowSignalErr.TabStop = False
        GS_CheckBox_LowSignalErr.UseVisualStyleBackColor = True
        '
        'GS_SetV4096Correction
        '
        GS_Button_SetV4096Correction.CausesValidation = False
        GS_Button_SetV4096Correction.Location = New System.Drawing.Point(136, 305)
        GS_Button_SetV4096Correction.Name = "GS_Button_SetV4096Correction"
        GS_Button_SetV4096Correction.Size = New System.Drawing.Size(100, 60)
        GS_Button_SetV4096Correction.TabIndex = 94
        GS_Button_SetV4096Correction.Text = "External 4.096 is correct"
        GS_Button_SetV4096Correction.UseVisualStyleBackColor = True
        '
        'GS_Label_IRefDarkUnit
        '
        GS_Label_IRefDarkUnit.AutoSize = True
        GS_Label_IRefDarkUnit.Location = New System.Drawing.Point(495, 54)
        GS_Label_IRefDarkUnit.Name = "GS_Label_IRefDarkUnit"
        GS_Label_IRefDarkUnit.Size = New System.Drawing.Size(14, 13)
        GS_Label_IRefDarkUnit.TabIndex = 89
        GS_Label_IRefDarkUnit.Text = "A"
        '
        'GS_Label_LEDVoltageUnit
        '
        GS_Label_LEDVoltageUnit.AutoSize = True
        GS_Label_LEDVoltageUnit.Location = New System.Drawing.Point(496, 221)
        GS_Label_LEDVoltageUnit.Name = "GS_Label_LEDVoltageUnit"
        GS_Label_LEDVoltageUnit.Size = New System.Drawing.Size(14, 13)
        GS_Label_LEDVoltageUnit.TabIndex = 88
        GS_Label_LEDVoltageUnit.Text = "V"
        '
        'GS_Label_PCBTempUnit
        '
        GS_Label_PCBTempUnit.AutoSize = True
        GS_Label_PCBTempUnit.Location = New System.Drawing.Point(495, 166)
        GS_Label_PCBTempUnit.Name = "GS_Label_PCBTempUnit"
        GS_Label_PCBTempUnit.Size = New System.Drawing.Size(18, 13)
        GS_Label_PCBTempUnit.TabIndex = 87
        GS_Label_PCBTempUnit.Text = "°C"
        '
        'GS_Label_LEDCurrentUnit
        '
        GS_Label_LEDCurrentUnit.AutoSize = True
        GS_Label_LEDCurrentUnit.Location = New System.Drawing.Point(495, 194)
        GS_Label_LEDCurrentUnit.Name = "GS_Label_LEDCurrentUnit"
        GS_Label_LEDCurrentUnit.Size = New System.Drawing.Size(22, 13)
        GS_Label_LEDCurrentUnit.TabIndex = 86
        GS_Label_LEDCurrentUnit.Text = "mA"
        '
        'GS_Label_IRefDemiUnit
        '
        GS_Label_IRefDemiUnit.AutoSize = True
        GS_Label_IRefDemiUnit.Location = New System.Drawing.Point(495, 26)
        GS_Label_IRefDemiUnit.Name = "GS_Label_IRefDemiUnit"
        GS_Label_IRefDemiUnit.Size = New System.Drawing.Size(14, 13)
        GS_Label_IRefDemiUnit.TabIndex = 85
        GS_Label_IRefDemiUnit.Text = "A"
        '
        'GS_Label_CoreVoltageUnit
        '
        GS_Label_CoreVoltageUnit.AutoSize = True
        GS_Label_CoreVoltageUnit.Location = New System.Drawing.Point(238, 277)
        GS_Label_CoreVoltageUnit.Name = "GS_Label_CoreVoltageUnit"
        GS_Label_CoreVoltageUnit.Size = New System.Drawing.Size(14, 13)
        GS_Label_CoreVoltageUnit.TabIndex = 82
        GS_Label_CoreVoltageUnit.Text = "V"
        '
        'GS_Label_Vref5V0Unit
        '
        GS_Label_Vref5V0Unit.AutoSize = True
        GS_Label_Vref5V0Unit.Location = New System.Drawing.Point(238, 249)
        GS_Label_Vref5V0Unit.Name = "GS_Label_Vref5V0Unit"
        GS_Label_Vref5V0Unit.Size = New System.Drawing.Size(14, 13)
        GS_Label_Vref5V0Unit.TabIndex = 81
        GS_Label_Vref5V0Unit.Text = "V"
        '
        'GS_Label_Vref4V1Unit
        '
        GS_Label_Vref4V1Unit.AutoSize = True
        GS_Label_Vref4V1Unit.Location = New System.Drawing.Point(238, 221)
        GS_Label_Vref4V1Unit.Name = "GS_Label_Vref4V1Unit"
        GS_Label_Vref4V1Unit.Size = New System.Drawing.Size(14, 13)
        GS_Label_Vref4V1Unit.TabIndex = 80
        GS_Label_Vref4V1Unit.Text = "V"
        '
        'GS_Label_Vref2V0Unit
        '
        GS_Label_Vref2V0Unit.AutoSize = True
        GS_Label_Vref2V0Unit.Location = New System.Drawing.Point(238, 194)
        GS_Label_Vref2V0Unit.Name = "GS_Label_Vref2V0Unit"
        GS_Label_Vref2V0Unit.Size = New System.Drawing.Size(14, 13)
        GS_Label_Vref2V0Unit.TabIndex = 79
        GS_Label_Vref2V0Unit.Text = "V"
        '
        'GS_Label_PCB_HighestTempUnit
        '
        GS_Label_PCB_HighestTempUnit.AutoSize = True
        GS_Label_PCB_HighestTempUnit.Location = New System.Drawing.Point(238, 110)
        GS_Label_PCB_HighestTempUnit.Name = "GS_Label_PCB_HighestTempUnit"
        GS_Label_PCB_HighestTempUnit.Size = New System.Drawing.Size(18, 13)
        GS_Label_PCB_HighestTempUnit.TabIndex = 78
        GS_Label_PCB_HighestTempUnit.Text = "°C"
        '
        'GS_Label_SensorHighestTempUnit
        '
        GS_Label_SensorHighestTempUnit.AutoSize = True
        GS_Label_SensorHighestTempUnit.Location = New System.Drawing.Point(238, 82)
        GS_Label_SensorHighestTempUnit.Name = "GS_Label_SensorHighestTempUnit"
        GS_Label_SensorHighestTempUnit.Size = New System.Drawing.Size(18, 13)
        GS_Label_SensorHighestTempUnit.TabIndex = 77
        GS_Label_SensorHighestTempUnit.Text = "°C"
        '
        'GS_TextBox_LEDVoltage
        '
        GS_TextBox_LEDVoltage.Location = New System.Drawing.Point(394, 218)
        GS_TextBox_LEDVoltage.Name = "GS_TextBox_LEDVoltage"
        GS_TextBox_LEDVoltage.ReadOnly = True
        GS_TextBox_LEDVoltage.Size = New System.Drawing.Size(100, 20)
        GS_TextBox_LEDVoltage.TabIndex = 75
        '
        'GS_Label_LEDVoltage
        '
        GS_Label_LEDVoltage.Location = New System.Drawing.Point(258, 213)
        GS_Label_LEDVoltage.Name = "GS_Label_LEDVoltage"
        GS_Label_LEDVoltage.Size = New System.Drawing.Size(130, 28)
        GS_Label_LEDVoltage.TabIndex = 74
        GS_Label_LEDVoltage.Text = "LED Voltage"
        GS_Label_LEDVoltage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GS_TextBox_LEDCurrent
        '
        GS_TextBox_LEDCurrent.Location = New System.Drawing.Point(394, 190)
        GS_TextBox_LEDCurrent.Name = "GS_TextBox_LEDCurrent"
        GS_TextBox_LEDCurrent.ReadOnly = True
        GS_TextBox_LEDCurrent.Size = New System.Drawing.Size(100, 20)
        GS_TextBox_LEDCurrent.TabIndex = 73
        '
        'GS_Label_LEDCurrent
        '
        GS_Label_LEDCurrent.Location = New System.Drawing.Point(258, 185)
        GS_Label_LEDCurrent.Name = "GS_Label_LEDCurrent"
        GS_Label_LEDCurrent.Size = New System.Drawing.Size(130, 28)
        GS_Label_LEDCurrent.TabIndex = 72
        GS_Label_LEDCurrent.Text = "LED Current"
        GS_Label_LEDCurrent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GS_TextBox_Vref5V0
        '
        GS_TextBox_Vref5V0.Location = New System.Drawing.Point(136, 246)
        GS_TextBox_Vref5V0.Name = "GS_TextBox_Vref5V0"
        GS_TextBox_Vref5V0.ReadOnly = True
        GS_TextBox_Vref5V0.Size = New System.Drawing.Size(100, 20)
        GS_TextBox_Vref5V0.TabIndex = 71
        '
        'GS_Label_Vref5V0
        '
        GS_Label_Vref5V0.Location = New System.Drawing.Point(6, 241)
        GS_Label_Vref5V0.Name = "GS_Label_Vref5V0"
        GS_Label_Vref5V0.Size = New System.Drawing.Size(124, 28)
        GS_Label_Vref5V0.TabIndex = 70
        GS_Label_Vref5V0.Text = "VRef5.0"
        GS_Label_Vref5V0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GS_TextBox_PCBTemp
        '
        GS_TextBox_PCBTemp.Location = New System.Drawing.Point(394, 163)
        GS_TextBox_PCBTemp.Name = "GS_TextBox_PCBTemp"
        GS_TextBox_PCBTemp.ReadOnly = True
        GS_TextBox_PCBTemp.Size = New System.Drawing.Size(100, 20)
        GS_TextBox_PCBTemp.TabIndex = 69
        '
        'GS_Label_PCBTemp
        '
        GS_Label_PCBTemp.Location = New System.Drawing.Point(258, 158)
        GS_Label_PCBTemp.Name = "GS_Label_PCBTemp"
        GS_Label_PCBTemp.Size = New System.Drawing.Size(130, 28)
        GS_Label_PCBTemp.TabIndex = 68
        GS_Label_PCBTemp.Text = "PCB Temp"
        GS_Label_PCBTemp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GS_TextBox_Vref2V0
        '
        GS_TextBox_Vref2V0.Location = New System.Drawing.Point(136, 191)
        GS_TextBox_Vref2V0.Name = "GS_TextBox_Vref2V0"
        GS_TextBox_Vref2V0.ReadOnly = True
        GS_TextBox_Vref2V0.Size = New System.Drawing.Size(100, 20)
        GS_TextBox_Vref2V0.TabIndex = 67
        '
        'GS_Label_Vref2V0
        '
        GS_Label_Vref2V0.Location = New System.Drawing.Point(6, 186)
        GS_Label_Vref2V0.Name = "GS_Label_Vref2V0"
        GS_Label_Vref2V0.Size = New System.Drawing.Size(124, 28)
        GS_Label_Vref2V0.TabIndex = 66
        GS_Label_Vref2V0.Text = "VRef2.0"
        GS_Label_Vref2V0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GS_GroupBox_Error
        '
        GS_GroupBox_Error.Controls.Add(GS_Label_Overexposure)
        GS_GroupBox_Error.Controls.Add(GS_CheckBox_Overexposure)
        GS_GroupBox_Error.Controls.Add(GS_PanelBox_Error1)
        GS_GroupBox_Error.Controls.Add(GS_Label_GeneralErr)
        GS_GroupBox_Error.Controls.Add(GS_CheckBox_GeneralErr)
        GS_GroupBox_Error.Controls.Add(GS_Label_PCBOvertempErr)
        GS_GroupBox_Error.Controls.Add(GS_CheckBox_PCBOvertempErr)
        GS_GroupBox_Error.Controls.Add(GS_Label_VRef_5_0Err)
        GS_GroupBox_Error.Controls.Add(GS_Label_LEDVoltageErr)
        GS_GroupBox_Error.Controls.Add(GS_Label_LEDCurrentErr)
        GS_GroupBox_Error.Controls.Add(GS_Label_OverTempErr)
        GS_GroupBox_Error.Controls.Add(GS_Label_CDUCALErr)
        GS_GroupBox_Error.Controls.Add(GS_Label_Unit1CALErr)
        GS_GroupBox_Error.Controls.Add(GS_Label_Unit0CALErr)
        GS_GroupBox_Error.Controls.Add(GS_Label_EEPROMErr)
        GS_GroupBox_Error.Controls.Add(GS_CheckBox_EEPROMErr)
        GS_GroupBox_Error.Controls.Add(GS_CheckBox_Unit0CALErr)
        GS_GroupBox_Error.Controls.Add(GS_CheckBox_VRef_5_0Err)
        GS_GroupBox_Error.Controls.Add(GS_CheckBox_Unit1CALErr)
        GS_GroupBox_Error.Controls.Add(GS_CheckBox_CDUCALErr)
        GS_GroupBox_Error.Controls.Add(GS_CheckBox_LEDVoltageErr)
        GS_GroupBox_Error.Controls.Add(GS_CheckBox_OverTempErr)
        GS_GroupBox_Error.Controls.Add(GS_CheckBox_LEDCurrentErr)
        GS_GroupBox_Error.Location = New System.Drawing.Point(521, 17)
        GS_GroupBox_Error.Name = "GS_GroupBox_Error"
        GS_GroupBox_Error.Size = New System.Drawing.Size(176, 312)
        GS_GroupBox_Error.TabIndex = 65
        GS_GroupBox_Error.TabStop = False
        GS_GroupBox_Error.Text = "Errors"
        '
        'Label_Overexposure
        '
        GS_Label_Overexposure.Location = New System.Drawing.Point(6, 224)
        GS_Label_Overexposure.Name = "GS_Label_Overexposure"
        GS_Label_Overexposure.Size = New System.Drawing.Size(143, 13)
        GS_Label_Overexposure.TabIndex = 93
        GS_Label_Overexposure.Text = "Overexposure"
        GS_Label_Overexposure.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Checkbox_Overexposure
        '
        GS_CheckBox_Overexposure.AutoSize = True
        GS_CheckBox_Overexposure.Enabled = False
        GS_CheckBox_Overexposure.Location = New System.Drawing.Point(155, 224)
        GS_CheckBox_Overexposure.Name = "GS_CheckBox_Overexposure"
        GS_CheckBox_Overexposure.Size = New System.Drawing.Size(15, 14)
        GS_CheckBox_Overexposure.TabIndex = 92
        GS_CheckBox_Overexposure.TabStop = False
        GS_CheckBox_Overexposure.UseVisualStyleBackColor = True
        '
        'GS_PanelBox_Error1
        '
        GS_PanelBox_Error1.Controls.Add(GS_Label_VRef_2_0Err)
        GS_PanelBox_Error1.Controls.Add(GS_Label_VRef_4_1Err)
        GS_PanelBox_Error1.Controls.Add(GS_CheckBox_VRef_2_0Err)
        GS_PanelBox_Error1.Controls.Add(GS_CheckBox_VRef_4_1Err)
        GS_PanelBox_Error1.Controls.Add(GS_Label_OverFlowErr)
        GS_PanelBox_Error1.Controls.Add(GS_CheckBox_OverFlowErr)
        GS_PanelBox_Error1.Location = New System.Drawing.Point(6, 245)
        GS_PanelBox_Error1.Name = "GS_PanelBox_Error1"
        GS_PanelBox_Error1.Size = New System.Drawing.Size(168, 58)
        GS_PanelBox_Error1.TabIndex = 91
        '
        'GS_Label_VRef_2_0Err
        '
        GS_Label_VRef_2_0Err.Location = New System.Drawing.Point(0, 0)
        GS_Label_VRef_2_0Err.Name = "GS_Label_VRef_2_0Err"
        GS_Label_VRef_2_0Err.Size = New System.Drawing.Size(143, 13)
        GS_Label_VRef_2_0Err.TabIndex = 72
        GS_Label_VRef_2_0Err.Text = "Hardware failure 2.0"
        GS_Label_VRef_2_0Err.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GS_Label_VRef_4_1Err
        '
        GS_Label_VRef_4_1Err.Location = New System.Drawing.Point(0, 20)
        GS_Label_VRef_4_1Err.Name = "GS_Label_VRef_4_1Err"
        GS_Label_VRef_4_1Err.Size = New System.Drawing.Size(143, 13)
        GS_Label_VRef_4_1Err.TabIndex = 73
        GS_Label_VRef_4_1Err.Text = "Hardware failure 4.1"
        GS_Label_VRef_4_1Err.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GS_CheckBox_VRef_2_0Err
        '
        GS_CheckBox_VRef_2_0Err.AutoSize = True
        GS_CheckBox_VRef_2_0Err.Enabled = False
        GS_CheckBox_VRef_2_0Err.Location = New System.Drawing.Point(149, 0)
        GS_CheckBox_VRef_2_0Err.Name = "GS_CheckBox_VRef_2_0Err"
        GS_CheckBox_VRef_2_0Err.Size = New System.Drawing.Size(15, 14)
        GS_CheckBox_VRef_2_0Err.TabIndex = 61
        GS_CheckBox_VRef_2_0Err.TabStop = False
        GS_CheckBox_VRef_2_0Err.UseVisualStyleBackColor = True
        '
        'GS_CheckBox_VRef_4_1Err
        '
        GS_CheckBox_VRef_4_1Err.AutoSize = True
        GS_CheckBox_VRef_4_1Err.Enabled = False
        GS_CheckBox_VRef_4_1Err.Location = New System.Drawing.Point(149, 20)
        GS_CheckBox_VRef_4_1Err.Name = "GS_CheckBox_VRef_4_1Err"
        GS_CheckBox_VRef_4_1Err.Size = New System.Drawing.Size(15, 14)
        GS_CheckBox_VRef_4_1Err.TabIndex = 64
        GS_CheckBox_VRef_4_1Err.TabStop = False
        GS_CheckBox_VRef_4_1Err.UseVisualStyleBackColor = True
        '
        'GS_Label_OverFlowErr
        '
        GS_Label_OverFlowErr.Location = New System.Drawing.Point(0, 40)
        GS_Label_OverFlowErr.Name = "GS_Label_OverFlowErr"
        GS_Label_OverFlowErr.Size = New System.Drawing.Size(143, 13)
        GS_Label_OverFlowErr.TabIndex = 80
        GS_Label_OverFlowErr.Text = "Overflow Error"
        GS_Label_OverFlowErr.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GS_CheckBox_OverFlowErr
        '
        GS_CheckBox_OverFlowErr.AutoSize = True
        GS_CheckBox_OverFlowErr.Enabled = False
        GS_CheckBox_OverFlowErr.Location = New System.Drawing.Point(149, 40)
        GS_CheckBox_OverFlowErr.Name = "GS_CheckBox_OverFlowErr"
        GS_CheckBox_OverFlowErr.Size = New System.Drawing.Size(15, 14)
        GS_CheckBox_OverFlowErr.TabIndex = 79
        GS_CheckBox_OverFlowErr.TabStop = False
        GS_CheckBox_OverFlowErr.UseVisualStyleBackColor = True
        '
        'GS_Label_GeneralErr
        '
        GS_Label_GeneralErr.Location = New System.Drawing.Point(6, 204)
        GS_Label_GeneralErr.Name = "GS_Label_GeneralErr"
        GS_Label_GeneralErr.Size = New System.Drawing.Size(143, 13)
        GS_Label_GeneralErr.TabIndex = 82
        GS_Label_GeneralErr.Text = "General Error"
        GS_Label_GeneralErr.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Checkbox_General_Err
        '
        GS_CheckBox_GeneralErr.AutoSize = True
        GS_CheckBox_GeneralErr.Enabled = False
        GS_CheckBox_GeneralErr.Location = New System.Drawing.Point(155, 204)
        GS_CheckBox_GeneralErr.Name = "GS_CheckBox_GeneralErr"
        GS_CheckBox_GeneralErr.Size = New System.Drawing.Size(15, 14)
        GS_CheckBox_GeneralErr.TabIndex = 81
        GS_CheckBox_GeneralErr.TabStop = False
        GS_CheckBox_GeneralErr.UseVisualStyleBackColor = True
        '
        'GS_Label_PCBOvertempErr
        '
        GS_Label_PCBOvertempErr.Location = New System.Drawing.Point(6, 184)
        GS_Label_PCBOvertempErr.Name = "GS_Label_PCBOvertempErr"
        GS_Label_PCBOvertempErr.Size = New System.Drawing.Size(143, 13)
        GS_Label_PCBOvertempErr.TabIndex = 76
        GS_Label_PCBOvertempErr.Text = "PCB Overtemp"
        GS_Label_PCBOvertempErr.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Checkbox_PCBOverTemp
        '
        GS_CheckBox_PCBOvertempErr.AutoSize = True
        GS_CheckBox_PCBOvertempErr.Enabled = False
        GS_CheckBox_PCBOvertempErr.Location = New System.Drawing.Point(155, 184)
        GS_CheckBox_PCBOvertempErr.Name = "GS_CheckBox_PCBOvertempErr"
        GS_CheckBox_PCBOvertempErr.Size = New System.Drawing.Size(15, 14)
        GS_CheckBox_PCBOvertempErr.TabIndex = 75
        GS_CheckBox_PCBOvertempErr.TabStop = False
        GS_CheckBox_PCBOvertempErr.UseVisualStyleBackColor = True
        '
        'GS_Label_VRef_5_0Err
        '
        GS_Label_VRef_5_0Err.Location = New System.Drawing.Point(6, 164)
        GS_Label_VRef_5_0Err.Name = "GS_Label_VRef_5_0Err"
        GS_Label_VRef_5_0Err.Size = New System.Drawing.Size(143, 13)
        GS_Label_VRef_5_0Err.TabIndex = 74
        GS_Label_VRef_5_0Err.Text = "Hardware failure 5.0"
        GS_Label_VRef_5_0Err.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GS_Label_LEDVoltageErr
        '
        GS_Label_LEDVoltageErr.Location = New System.Drawing.Point(6, 145)
        GS_Label_LEDVoltageErr.Name = "GS_Label_LEDVoltageErr"
        GS_Label_LEDVoltageErr.Size = New System.Drawing.Size(143, 13)
        GS_Label_LEDVoltageErr.TabIndex = 71
        GS_Label_LEDVoltageErr.Text = "LED Voltage"
        GS_Label_LEDVoltageErr.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GS_Label_LEDCurrentErr
        '
        GS_Label_LEDCurrentErr.Location = New System.Drawing.Point(6, 125)
        GS_Label_LEDCurrentErr.Name = "GS_Label_LEDCurrentErr"
        GS_Label_LEDCurrentErr.Size = New System.Drawing.Size(143, 13)
        GS_Label_LEDCurrentErr.TabIndex = 70
        GS_Label_LEDCurrentErr.Text = "LED Current"
        GS_Label_LEDCurrentErr.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GS_Label_OverTempErr
        '
        GS_Label_OverTempErr.Location = New System.Drawing.Point(6, 105)
        GS_Label_OverTempErr.Name = "GS_Label_OverTempErr"
        GS_Label_OverTempErr.Size = New System.Drawing.Size(143, 13)
        GS_Label_OverTempErr.TabIndex = 69
        GS_Label_OverTempErr.Text = "SensorTemp too high"
        GS_Label_OverTempErr.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GS_Label_CDUCALErr
        '
        GS_Label_CDUCALErr.Location = New System.Drawing.Point(6, 85)
        GS_Label_CDUCALErr.Name = "GS_Label_CDUCALErr"
        GS_Label_CDUCALErr.Size = New System.Drawing.Size(143, 13)
        GS_Label_CDUCALErr.TabIndex = 68
        GS_Label_CDUCALErr.Text = "CDU Calibration"
        GS_Label_CDUCALErr.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GS_Label_Unit1CALErr
        '
        GS_Label_Unit1CALErr.Location = New System.Drawing.Point(6, 65)
        GS_Label_Unit1CALErr.Name = "GS_Label_Unit1CALErr"
        GS_Label_Unit1CALErr.Size = New System.Drawing.Size(143, 13)
        GS_Label_Unit1CALErr.TabIndex = 67
        GS_Label_Unit1CALErr.Text = "Unit1 Calibration"
        GS_Label_Unit1CALErr.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GS_Label_Unit0CALErr
        '
        GS_Label_Unit0CALErr.Location = New System.Drawing.Point(6, 45)
        GS_Label_Unit0CALErr.Name = "GS_Label_Unit0CALErr"
        GS_Label_Unit0CALErr.Size = New System.Drawing.Size(143, 13)
        GS_Label_Unit0CALErr.TabIndex = 66
        GS_Label_Unit0CALErr.Text = "Unit0 Calibration"
        GS_Label_Unit0CALErr.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GS_Label_EEPROMErr
        '
        GS_Label_EEPROMErr.Location = New System.Drawing.Point(6, 25)
        GS_Label_EEPROMErr.Name = "GS_Label_EEPROMErr"
        GS_Label_EEPROMErr.Size = New System.Drawing.Size(143, 13)
        GS_Label_EEPROMErr.TabIndex = 65
        GS_Label_EEPROMErr.Text = "EEPROM Communication"
        GS_Label_EEPROMErr.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GS_CheckBox_EEPROMErr
        '
        GS_CheckBox_EEPROMErr.AutoSize = True
        GS_CheckBox_EEPROMErr.Enabled = False
        GS_CheckBox_EEPROMErr.Location = New System.Drawing.Point(155, 25)
        GS_CheckBox_EEPROMErr.Name = "GS_CheckBox_EEPROMErr"
        GS_CheckBox_EEPROMErr.Size = New System.Drawing.Size(15, 14)
        GS_CheckBox_EEPROMErr.TabIndex = 54
        GS_CheckBox_EEPROMErr.TabStop = False
        GS_CheckBox_EEPROMErr.UseVisualStyleBackColor = True
        '
        'GS_CheckBox_Unit0CALErr
        '
        GS_CheckBox_Unit0CALErr.AutoSize = True
        GS_CheckBox_Unit0CALErr.Enabled = False
        GS_CheckBox_Unit0CALErr.Location = New System.Drawing.Point(155, 45)
        GS_CheckBox_Unit0CALErr.Name = "GS_CheckBox_Unit0CALErr"
        GS_CheckBox_Unit0CALErr.Size = New System.Drawing.Size(15, 14)
        GS_CheckBox_Unit0CALErr.TabIndex = 55
        GS_CheckBox_Unit0CALErr.TabStop = False
        GS_CheckBox_Unit0CALErr.UseVisualStyleBackColor = True
        '
        'GS_CheckBox_VRef_5_0Err
        '
        GS_CheckBox_VRef_5_0Err.AutoSize = True
        GS_CheckBox_VRef_5_0Err.Enabled = False
        GS_CheckBox_VRef_5_0Err.Location = New System.Drawing.Point(155, 164)
        GS_CheckBox_VRef_5_0Err.Name = "GS_CheckBox_VRef_5_0Err"
        GS_CheckBox_VRef_5_0Err.Size = New System.Drawing.Size(15, 14)
        GS_CheckBox_VRef_5_0Err.TabIndex = 63
        GS_CheckBox_VRef_5_0Err.TabStop = False
        GS_CheckBox_VRef_5_0Err.UseVisualStyleBackColor = True
        '
        'GS_CheckBox_Unit1CALErr
        '
        GS_CheckBox_Unit1CALErr.AutoSize = True
        GS_CheckBox_Unit1CALErr.Enabled = False
        GS_CheckBox_Unit1CALErr.Location = New System.Drawing.Point(155, 65)
        GS_CheckBox_Unit1CALErr.Name = "GS_CheckBox_Unit1CALErr"
        GS_CheckBox_Unit1CALErr.Size = New System.Drawing.Size(15, 14)
        GS_CheckBox_Unit1CALErr.TabIndex = 56
        GS_CheckBox_Unit1CALErr.TabStop = False
        GS_CheckBox_Unit1CALErr.UseVisualStyleBackColor = True
        '
        'GS_CheckBox_CDUCALErr
        '
        GS_CheckBox_CDUCALErr.AutoSize = True
        GS_CheckBox_CDUCALErr.Enabled = False
        GS_CheckBox_CDUCALErr.Location = New System.Drawing.Point(155, 85)
        GS_CheckBox_CDUCALErr.Name = "GS_CheckBox_CDUCALErr"
        GS_CheckBox_CDUCALErr.Size = New System.Drawing.Size(15, 14)
        GS_CheckBox_CDUCALErr.TabIndex = 57
        GS_CheckBox_CDUCALErr.TabStop = False
        GS_CheckBox_CDUCALErr.UseVisualStyleBackColor = True
        '
        'GS_CheckBox_LEDVoltageErr
        '
        GS_CheckBox_LEDVoltageErr.AutoSize = True
        GS_CheckBox_LEDVoltageErr.Enabled = False
        GS_CheckBox_LEDVoltageErr.Location = New System.Drawing.Point(155, 145)
        GS_CheckBox_LEDVoltageErr.Name = "GS_CheckBox_LEDVoltageErr"
        GS_CheckBox_LEDVoltageErr.Size = New System.Drawing.Size(15, 14)
        GS_CheckBox_LEDVoltageErr.TabIndex = 60
        GS_CheckBox_LEDVoltageErr.TabStop = False
        GS_CheckBox_LEDVoltageErr.UseVisualStyleBackColor = True
        '
        'GS_CheckBox_OverTempErr
        '
        GS_CheckBox_OverTempErr.AutoSize = True
        GS_CheckBox_OverTempErr.Enabled = False
        GS_CheckBox_OverTempErr.Location = New System.Drawing.Point(155, 105)
        GS_CheckBox_OverTempErr.Name = "GS_CheckBox_OverTempErr"
        GS_CheckBox_OverTempErr.Size = New System.Drawing.Size(15, 14)
        GS_CheckBox_OverTempErr.TabIndex = 58
        GS_CheckBox_OverTempErr.TabStop = False
        GS_CheckBox_OverTempErr.UseVisualStyleBackColor = True
        '
        'GS_CheckBox_LEDCurrentErr
        '
        GS_CheckBox_LEDCurrentErr.AutoSize = True
        GS_CheckBox_LEDCurrentErr.Enabled = False
        GS_CheckBox_LEDCurrentErr.Location = New System.Drawing.Point(155, 125)
        GS_CheckBox_LEDCurrentErr.Name = "GS_CheckBox_LEDCurrentErr"
        GS_CheckBox_LEDCurrentErr.Size = New System.Drawing.Size(15, 14)
        GS_CheckBox_LEDCurrentErr.TabIndex = 59
        GS_CheckBox_LEDCurrentErr.TabStop = False
        GS_CheckBox_LEDCurrentErr.UseVisualStyleBackColor = True
        '
        'GS_TextBox_IRefDark
        '
        GS_TextBox_IRefDark.Location = New System.Drawing.Point(394, 51)
        GS_TextBox_IRefDark.Name = "GS_TextBox_IRefDark"
        GS_TextBox_IRefDark.ReadOnly = True
        GS_TextBox_IRefDark.Size = New System.Drawing.Size(100, 20)
        GS_TextBox_IRefDark.TabIndex = 53
        '
        'GS_TextBox_IRefDemi
        '
        GS_TextBox_IRefDemi.Location = New System.Drawing.Point(394, 23)
        GS_TextBox_IRefDemi.Name = "GS_TextBox_IRefDemi"
        GS_TextBox_IRefDemi.ReadOnly = True
        GS_TextBox_IRefDemi.Size = New System.Drawing.Size(100, 20)
        GS_TextBox_IRefDemi.TabIndex = 51
        '
        'GS_Label_IRefDark
        '
        GS_Label_IRefDark.Location = New System.Drawing.Point(258, 46)
        GS_Label_IRefDark.Name = "GS_Label_IRefDark"
        GS_Label_IRefDark.Size = New System.Drawing.Size(130, 28)
        GS_Label_IRefDark.TabIndex = 52
        GS_Label_IRefDark.Text = "IRef Dark"
        GS_Label_IRefDark.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GS_Label_IRefDemi
        '
        GS_Label_IRefDemi.Location = New System.Drawing.Point(258, 18)
        GS_Label_IRefDemi.Name = "GS_Label_IRefDemi"
        GS_Label_IRefDemi.Size = New System.Drawing.Size(130, 28)
        GS_Label_IRefDemi.TabIndex = 50
        GS_Label_IRefDemi.Text = "IRef Demi"
        GS_Label_IRefDemi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GS_TextBox_CoreVoltage
        '
        GS_TextBox_CoreVoltage.Location = New System.Drawing.Point(136, 274)
        GS_TextBox_CoreVoltage.Name = "GS_TextBox_CoreVoltage"
        GS_TextBox_CoreVoltage.ReadOnly = True
        GS_TextBox_CoreVoltage.Size = New System.Drawing.Size(100, 20)
        GS_TextBox_CoreVoltage.TabIndex = 45
        '
        'GS_TextBox_Vref4V1
        '
        GS_TextBox_Vref4V1.Location = New System.Drawing.Point(136, 218)
        GS_TextBox_Vref4V1.Name = "GS_TextBox_Vref4V1"
        GS_TextBox_Vref4V1.ReadOnly = True
        GS_TextBox_Vref4V1.Size = New System.Drawing.Size(100, 20)
        GS_TextBox_Vref4V1.TabIndex = 43
        '
        'GS_Label_CoreVoltage
        '
        GS_Label_CoreVoltage.Location = New System.Drawing.Point(6, 269)
        GS_Label_CoreVoltage.Name = "GS_Label_CoreVoltage"
        GS_Label_CoreVoltage.Size = New System.Drawing.Size(124, 28)
        GS_Label_CoreVoltage.TabIndex = 44
        GS_Label_CoreVoltage.Text = "CoreVoltage"
        GS_Label_CoreVoltage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GS_Label_Vref4V1
        '
        GS_Label_Vref4V1.Location = New System.Drawing.Point(6, 213)
        GS_Label_Vref4V1.Name = "GS_Label_Vref4V1"
        GS_Label_Vref4V1.Size = New System.Drawing.Size(124, 28)
        GS_Label_Vref4V1.TabIndex = 42
        GS_Label_Vref4V1.Text = "VRef4.1"
        GS_Label_Vref4V1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GS_Label_UpTime
        '
        GS_Label_UpTime.Location = New System.Drawing.Point(6, 18)
        GS_Label_UpTime.Name = "GS_Label_UpTime"
        GS_Label_UpTime.Size = New System.Drawing.Size(124, 28)
        GS_Label_UpTime.TabIndex = 24
        GS_Label_UpTime.Text = "UpTime"
        GS_Label_UpTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GS_TextBox_NrOfFlashes
        '
        GS_TextBox_NrOfFlashes.Location = New System.Drawing.Point(394, 135)
        GS_TextBox_NrOfFlashes.Name = "GS_TextBox_NrOfFlashes"
        GS_TextBox_NrOfFlashes.ReadOnly = True
        GS_TextBox_NrOfFlashes.Size = New System.Drawing.Size(100, 20)
        GS_TextBox_NrOfFlashes.TabIndex = 39
        '
        'GS_TextBox_PCBOverTemps
        '
        GS_TextBox_PCBOverTemps.Location = New System.Drawing.Point(136, 163)
        GS_TextBox_PCBOverTemps.Name = "GS_TextBox_PCBOverTemps"
        GS_TextBox_PCBOverTemps.ReadOnly = True
        GS_TextBox_PCBOverTemps.Size = New System.Drawing.Size(100, 20)
        GS_TextBox_PCBOverTemps.TabIndex = 41
        '
        'GS_TextBox_WDTReset
        '
        GS_TextBox_WDTReset.Location = New System.Drawing.Point(394, 107)
        GS_TextBox_WDTReset.Name = "GS_TextBox_WDTReset"
        GS_TextBox_WDTReset.ReadOnly = True
        GS_TextBox_WDTReset.Size = New System.Drawing.Size(100, 20)
        GS_TextBox_WDTReset.TabIndex = 37
        '
        'GS_Label_Startups
        '
        GS_Label_Startups.Location = New System.Drawing.Point(6, 47)
        GS_Label_Startups.Name = "GS_Label_Startups"
        GS_Label_Startups.Size = New System.Drawing.Size(124, 28)
        GS_Label_Startups.TabIndex = 26
        GS_Label_Startups.Text = "StartUps"
        GS_Label_Startups.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GS_TextBox_LowVolt
        '
        GS_TextBox_LowVolt.Location = New System.Drawing.Point(394, 79)
        GS_TextBox_LowVolt.Name = "GS_TextBox_LowVolt"
        GS_TextBox_LowVolt.ReadOnly = True
        GS_TextBox_LowVolt.Size = New System.Drawing.Size(100, 20)
        GS_TextBox_LowVolt.TabIndex = 35
        '
        'GS_Label_SensorHighestTemp
        '
        GS_Label_SensorHighestTemp.Location = New System.Drawing.Point(6, 75)
        GS_Label_SensorHighestTemp.Name = "GS_Label_SensorHighestTemp"
        GS_Label_SensorHighestTemp.Size = New System.Drawing.Size(124, 28)
        GS_Label_SensorHighestTemp.TabIndex = 28
        GS_Label_SensorHighestTemp.Text = "Highest SensorTemp"
        GS_Label_SensorHighestTemp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GS_Label_PCB_HighestTemp
        '
        GS_Label_PCB_HighestTemp.Location = New System.Drawing.Point(6, 103)
        GS_Label_PCB_HighestTemp.Name = "GS_Label_PCB_HighestTemp"
        GS_Label_PCB_HighestTemp.Size = New System.Drawing.Size(124, 28)
        GS_Label_PCB_HighestTemp.TabIndex = 30
        GS_Label_PCB_HighestTemp.Text = "Highest PCBTemp"
        GS_Label_PCB_HighestTemp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GS_Label_NrOfFlashes
        '
        GS_Label_NrOfFlashes.Location = New System.Drawing.Point(258, 130)
        GS_Label_NrOfFlashes.Name = "GS_Label_NrOfFlashes"
        GS_Label_NrOfFlashes.Size = New System.Drawing.Size(130, 28)
        GS_Label_NrOfFlashes.TabIndex = 38
        GS_Label_NrOfFlashes.Text = "Firmware Flashes"
        GS_Label_NrOfFlashes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GS_Label_PT1000OverTemps
        '
        GS_Label_PT1000OverTemps.Location = New System.Drawing.Point(6, 130)
        GS_Label_PT1000OverTemps.Name = "GS_Label_PT1000OverTemps"
        GS_Label_PT1000OverTemps.Size = New System.Drawing.Size(124, 28)
        GS_Label_PT1000OverTemps.TabIndex = 32
        GS_Label_PT1000OverTemps.Text = "Sensor overtemps"
        GS_Label_PT1000OverTemps.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GS_Label_WDTReset
        '
        GS_Label_WDTReset.Location = New System.Drawing.Point(258, 102)
        GS_Label_WDTReset.Name = "GS_Label_WDTReset"
        GS_Label_WDTReset.Size = New System.Drawing.Size(130, 28)
        GS_Label_WDTReset.TabIndex = 36
        GS_Label_WDTReset.Text = "WDT Reset"
        GS_Label_WDTReset.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GS_TextBox_PT1000OverTemps
        '
        GS_TextBox_PT1000OverTemps.Location = New System.Drawing.Point(136, 135)
        GS_TextBox_PT1000OverTemps.Name = "GS_TextBox_PT1000OverTemps"
        GS_TextBox_PT1000OverTemps.ReadOnly = True
        GS_TextBox_PT1000OverTemps.Size = New System.Drawing.Size(100, 20)
        GS_TextBox_PT1000OverTemps.TabIndex = 33
        '
        'GS_Label_LowVolt
        '
        GS_Label_LowVolt.Location = New System.Drawing.Point(258, 74)
        GS_Label_LowVolt.Name = "GS_Label_LowVolt"
        GS_Label_LowVolt.Size = New System.Drawing.Size(130, 28)
        GS_Label_LowVolt.TabIndex = 34
        GS_Label_LowVolt.Text = "Low Voltage detect"
        GS_Label_LowVolt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GS_Label_PCBOverTemps
        '
        GS_Label_PCBOverTemps.Location = New System.Drawing.Point(6, 158)
        GS_Label_PCBOverTemps.Name = "GS_Label_PCBOverTemps"
        GS_Label_PCBOverTemps.Size = New System.Drawing.Size(124, 28)
        GS_Label_PCBOverTemps.TabIndex = 40
        GS_Label_PCBOverTemps.Text = "PCB overtemps"
        GS_Label_PCBOverTemps.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GS_TextBox_PCB_HighestTemp
        '
        GS_TextBox_PCB_HighestTemp.Location = New System.Drawing.Point(136, 107)
        GS_TextBox_PCB_HighestTemp.Name = "GS_TextBox_PCB_HighestTemp"
        GS_TextBox_PCB_HighestTemp.ReadOnly = True
        GS_TextBox_PCB_HighestTemp.Size = New System.Drawing.Size(100, 20)
        GS_TextBox_PCB_HighestTemp.TabIndex = 31
        '
        'GS_TextBox_UpTime
        '
        GS_TextBox_UpTime.Location = New System.Drawing.Point(136, 23)
        GS_TextBox_UpTime.Name = "GS_TextBox_UpTime"
        GS_TextBox_UpTime.ReadOnly = True
        GS_TextBox_UpTime.Size = New System.Drawing.Size(100, 20)
        GS_TextBox_UpTime.TabIndex = 25
        '
        'GS_TextBox_SensorHighestTemp
        '
        GS_TextBox_SensorHighestTemp.Location = New System.Drawing.Point(136, 79)
        GS_TextBox_SensorHighestTemp.Name = "GS_TextBox_SensorHighestTemp"
        GS_TextBox_SensorHighestTemp.ReadOnly = True
        GS_TextBox_SensorHighestTemp.Size = New System.Drawing.Size(100, 20)
        GS_TextBox_SensorHighestTemp.TabIndex = 29
        GS_TextBox_SensorHighestTemp.TabStop = False
        '
        'GS_TextBox_Startups
        '
        GS_TextBox_Startups.Location = New System.Drawing.Point(136, 51)
        GS_TextBox_Startups.Name = "GS_TextBox_Startups"
        GS_TextBox_Startups.ReadOnly = True
        GS_TextBox_Startups.Size = New System.Drawing.Size(100, 20)
        GS_TextBox_Startups.TabIndex = 27
        '
        'GS_TextBox_PassWord
        '
        GS_TextBox_PassWord.Location = New System.Drawing.Point(291, 22)
        GS_TextBox_PassWord.Name = "GS_TextBox_PassWord"
        GS_TextBox_PassWord.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        GS_TextBox_PassWord.Size = New System.Drawing.Size(100, 20)
        GS_TextBox_PassWord.TabIndex = 1
        '
        'GS_Button_Login
        '
        GS_Button_Login.Location = New System.Drawing.Point(409, 8)
        GS_Button_Login.Name = "GS_Button_Login"
        GS_Button_Login.Size = New System.Drawing.Size(88, 46)
        GS_Button_Login.TabIndex = 2
        GS_Button_Login.Text = "Login"
        GS_Button_Login.UseVisualStyleBackColor = True
        '
        'GS_Label_PassWord
        '
        GS_Label_PassWord.Location = New System.Drawing.Point(209, 25)
        GS_Label_PassWord.Name = "GS_Label_PassWord"
        GS_Label_PassWord.Size = New System.Drawing.Size(76, 13)
        GS_Label_PassWord.TabIndex = 19
        GS_Label_PassWord.Text = "Password"
        GS_Label_PassWord.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GS_Label_AccessLevel
        '
        GS_Label_AccessLevel.Location = New System.Drawing.Point(491, 25)
        GS_Label_AccessLevel.Name = "GS_Label_AccessLevel"
        GS_Label_AccessLevel.Size = New System.Drawing.Size(142, 13)
        GS_Label_AccessLevel.TabIndex = 18
        GS_Label_AccessLevel.Text = "Current AccessLevel"
        GS_Label_AccessLevel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GS_Label_Language
        '
        GS_Label_Language.Location = New System.Drawing.Point(9, 21)
        GS_Label_Language.Name = "GS_Label_Language"
        GS_Label_Language.Size = New System.Drawing.Size(67, 21)
        GS_Label_Language.TabIndex = 3
        GS_Label_Language.Text = "Language"
        GS_Label_Language.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GS_Combo_Language
        '
        GS_Combo_Language.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        GS_Combo_Language.FormattingEnabled = True
        GS_Combo_Language.Location = New System.Drawing.Point(82, 21)
        GS_Combo_Language.Name = "GS_Combo_Language"
        GS_Combo_Language.Size = New System.Drawing.Size(121, 21)
        GS_Combo_Language.TabIndex = 0
        '
        'DataExport Settings tab
        '
        TabDataExport.Controls.Add(DataExp_Label_CSV)
        TabDataExport.Controls.Add(DataExp_TextBox_Filename)
        TabDataExport.Controls.Add(DataExp_Button_ChooseDir)
        TabDataExport.Controls.Add(DataExp_TextBox_Directory)
        TabDataExport.Controls.Add(DataExp_CheckBox_EnableLogging)
        TabDataExport.Controls.Add(DataExp_GroupBox)
        TabDataExport.Location = New System.Drawing.Point(4, 22)
        TabDataExport.Name = "TabDataExport"
        TabDataExport.Padding = New System.Windows.Forms.Padding(3)
        TabDataExport.Size = New System.Drawing.Size(808, 467)
        TabDataExport.TabIndex = 3
        TabDataExport.Text = "Data Export"
        TabDataExport.UseVisualStyleBackColor = True
        '
        'Label_CSV
        '
        DataExp_Label_CSV.AutoSize = True
        DataExp_Label_CSV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataExp_Label_CSV.Location = New System.Drawing.Point(295, 109)
        DataExp_Label_CSV.Name = "DataExp_Label_CSV"
        DataExp_Label_CSV.Size = New System.Drawing.Size(35, 13)
        DataExp_Label_CSV.TabIndex = 19
        DataExp_Label_CSV.Text = ".CSV"
        '
        'TextBox_Filename
        '
        DataExp_TextBox_Filename.Location = New System.Drawing.Point(89, 106)
        DataExp_TextBox_Filename.Name = "DataExp_TextBox_Filename"
        DataExp_TextBox_Filename.Size = New System.Drawing.Size(206, 20)
        DataExp_TextBox_Filename.TabIndex = 2
        '
        'Button_ChooseDir
        '
        DataExp_Button_ChooseDir.Location = New System.Drawing.Point(429, 48)
        DataExp_Button_ChooseDir.Name = "DataExp_Button_ChooseDir"
        DataExp_Button_ChooseDir.Size = New System.Drawing.Size(100, 60)
        DataExp_Button_ChooseDir.TabIndex = 1
        DataExp_Button_ChooseDir.Text = "Choose Directory"
        DataExp_Button_ChooseDir.UseVisualStyleBackColor = True
        '
        'TextBox_Directory
        '
        DataExp_TextBox_Directory.Location = New System.Drawing.Point(89, 69)
        DataExp_TextBox_Directory.Name = "DataExp_TextBox_Directory"
        DataExp_TextBox_Directory.ReadOnly = True
        DataExp_TextBox_Directory.Size = New System.Drawing.Size(312, 20)
        DataExp_TextBox_Directory.TabIndex = 16
        '
        'CheckBox_EnableLogging
        '
        DataExp_CheckBox_EnableLogging.AutoSize = True
        DataExp_CheckBox_EnableLogging.Location = New System.Drawing.Point(89, 36)
        DataExp_CheckBox_EnableLogging.Name = "DataExp_CheckBox_EnableLogging"
        DataExp_CheckBox_EnableLogging.Size = New System.Drawing.Size(100, 17)
        DataExp_CheckBox_EnableLogging.TabIndex = 0
        DataExp_CheckBox_EnableLogging.Text = "Enable Logging"
        DataExp_CheckBox_EnableLogging.UseVisualStyleBackColor = True
        '
        'GroupBox
        '
        DataExp_GroupBox.Controls.Add(DataExp_CheckBox_StandardDeviation)
        DataExp_GroupBox.Controls.Add(DataExp_CheckBox_WarningBits)
        DataExp_GroupBox.Controls.Add(DataExp_CheckBox_ErrorBits)
        DataExp_GroupBox.Controls.Add(DataExp_CheckBox_Switch)
        DataExp_GroupBox.Controls.Add(DataExp_CheckBox_Temp)
        DataExp_GroupBox.Controls.Add(DataExp_CheckBox_DateTime)
        DataExp_GroupBox.Controls.Add(DataExp_CheckBox_Date)
        DataExp_GroupBox.Controls.Add(DataExp_CheckBox_Time)
        DataExp_GroupBox.Location = New System.Drawing.Point(89, 140)
        DataExp_GroupBox.Name = "DataExp_GroupBox"
        DataExp_GroupBox.Size = New System.Drawing.Size(614, 304)
        DataExp_GroupBox.TabIndex = 14
        DataExp_GroupBox.TabStop = False
        DataExp_GroupBox.Text = "Include Fields:"
        '
        'CheckBox_StandardDeviation
        '
        DataExp_CheckBox_StandardDeviation.AutoSize = True
        DataExp_CheckBox_StandardDeviation.Checked = True
        DataExp_CheckBox_StandardDeviation.CheckState = System.Windows.Forms.CheckState.Checked
        DataExp_CheckBox_StandardDeviation.Location = New System.Drawing.Point(240, 85)
        DataExp_CheckBox_StandardDeviation.Name = "DataExp_CheckBox_StandardDeviation"
        DataExp_CheckBox_StandardDeviation.Size = New System.Drawing.Size(115, 17)
        DataExp_CheckBox_StandardDeviation.TabIndex = 16
        DataExp_CheckBox_StandardDeviation.Text = "Standard deviation"
        DataExp_CheckBox_StandardDeviation.UseVisualStyleBackColor = True
        '
        'DataExp_CheckBox_WarningBits
        '
        DataExp_CheckBox_WarningBits.AutoSize = True
        DataExp_CheckBox_WarningBits.Checked = True
        DataExp_CheckBox_WarningBits.CheckState = System.Windows.Forms.CheckState.Checked
        DataExp_CheckBox_WarningBits.Location = New System.Drawing.Point(440, 60)
        DataExp_CheckBox_WarningBits.Name = "DataExp_CheckBox_WarningBits"
        DataExp_CheckBox_WarningBits.Size = New System.Drawing.Size(86, 17)
        DataExp_CheckBox_WarningBits.TabIndex = 15
        DataExp_CheckBox_WarningBits.Text = "Warning Bits"
        DataExp_CheckBox_WarningBits.UseVisualStyleBackColor = True
        '
        'DataExp_CheckBox_ErrorBits
        '
        DataExp_CheckBox_ErrorBits.AutoSize = True
        DataExp_CheckBox_ErrorBits.Checked = True
        DataExp_CheckBox_ErrorBits.CheckState = System.Windows.Forms.CheckState.Checked
        DataExp_CheckBox_ErrorBits.Location = New System.Drawing.Point(440, 35)
        DataExp_CheckBox_ErrorBits.Name = "DataExp_CheckBox_ErrorBits"
        DataExp_CheckBox_ErrorBits.Size = New System.Drawing.Size(68, 17)
        DataExp_CheckBox_ErrorBits.TabIndex = 12
        DataExp_CheckBox_ErrorBits.Text = "Error Bits"
        DataExp_CheckBox_ErrorBits.UseVisualStyleBackColor = True
        '
        'DataExp_CheckBox_Switch
        '
        DataExp_CheckBox_Switch.AutoSize = True
        DataExp_CheckBox_Switch.Checked = True
        DataExp_CheckBox_Switch.CheckState = System.Windows.Forms.CheckState.Checked
        DataExp_CheckBox_Switch.Location = New System.Drawing.Point(240, 60)
        DataExp_CheckBox_Switch.Name = "DataExp_CheckBox_Switch"
        DataExp_CheckBox_Switch.Size = New System.Drawing.Size(91, 17)
        DataExp_CheckBox_Switch.TabIndex = 11
        DataExp_CheckBox_Switch.Text = "Switch Status"
        DataExp_CheckBox_Switch.UseVisualStyleBackColor = True
        '
        'DataExp_CheckBox_Temp
        '
        DataExp_CheckBox_Temp.AutoSize = True
        DataExp_CheckBox_Temp.Checked = True
        DataExp_CheckBox_Temp.CheckState = System.Windows.Forms.CheckState.Checked
        DataExp_CheckBox_Temp.Location = New System.Drawing.Point(240, 35)
        DataExp_CheckBox_Temp.Name = "DataExp_CheckBox_Temp"
        DataExp_CheckBox_Temp.Size = New System.Drawing.Size(86, 17)
        DataExp_CheckBox_Temp.TabIndex = 10
        DataExp_CheckBox_Temp.Text = "Temperature"
        DataExp_CheckBox_Temp.UseVisualStyleBackColor = True
        '
        'DataExp_CheckBox_DateTime
        '
        DataExp_CheckBox_DateTime.AutoSize = True
        DataExp_CheckBox_DateTime.Checked = True
        DataExp_CheckBox_DateTime.CheckState = System.Windows.Forms.CheckState.Checked
        DataExp_CheckBox_DateTime.Enabled = False
        DataExp_CheckBox_DateTime.Location = New System.Drawing.Point(40, 35)
        DataExp_CheckBox_DateTime.Name = "DataExp_CheckBox_DateTime"
        DataExp_CheckBox_DateTime.Size = New System.Drawing.Size(72, 17)
        DataExp_CheckBox_DateTime.TabIndex = 0
        DataExp_CheckBox_DateTime.Text = "DateTime"
        DataExp_CheckBox_DateTime.UseVisualStyleBackColor = True
        '
        'CheckBox_Date
        '
        DataExp_CheckBox_Date.AutoSize = True
        DataExp_CheckBox_Date.Checked = True
        DataExp_CheckBox_Date.CheckState = System.Windows.Forms.CheckState.Checked
        DataExp_CheckBox_Date.Location = New System.Drawing.Point(40, 60)
        DataExp_CheckBox_Date.Name = "DataExp_CheckBox_Date"
        DataExp_CheckBox_Date.Size = New System.Drawing.Size(49, 17)
        DataExp_CheckBox_Date.TabIndex = 1
        DataExp_CheckBox_Date.Text = "Date"
        DataExp_CheckBox_Date.UseVisualStyleBackColor = True
        '
        'CheckBox_Time
        '
        DataExp_CheckBox_Time.AutoSize = True
        DataExp_CheckBox_Time.Checked = True
        DataExp_CheckBox_Time.CheckState = System.Windows.Forms.CheckState.Checked
        DataExp_CheckBox_Time.Location = New System.Drawing.Point(40, 85)
        DataExp_CheckBox_Time.Name = "DataExp_CheckBox_Time"
        DataExp_CheckBox_Time.Size = New System.Drawing.Size(49, 17)
        DataExp_CheckBox_Time.TabIndex = 2
        DataExp_CheckBox_Time.Text = "Time"
        DataExp_CheckBox_Time.UseVisualStyleBackColor = True
        '
        'SensorID tab
        '
        TabSensorID.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        TabSensorID.Controls.Add(ID_Button_Refresh_SensorID)
        TabSensorID.Controls.Add(ID_Label_Synchronised)
        TabSensorID.Controls.Add(ID_TextBox_BootLoaderID)
        TabSensorID.Controls.Add(ID_TextBox_Label_BootLoaderID)
        TabSensorID.Controls.Add(ID_TextBox_SensorTagNr_Current)
        TabSensorID.Controls.Add(ID_TextBox_Label_SensorTagnr)
        TabSensorID.Controls.Add(ID_TextBox_SensorTypeNr_Current)
        TabSensorID.Controls.Add(ID_TextBox_Label_SensorTypenr)
        TabSensorID.Controls.Add(ID_TextBox_SensorSerieNr_Current)
        TabSensorID.Controls.Add(ID_TextBox_Label_SensorSerienr)
        TabSensorID.Controls.Add(ID_TextBox_PCBVersion)
        TabSensorID.Controls.Add(ID_TextBox_Label_PCBVersion)
        TabSensorID.Controls.Add(ID_TextBox_FirmwareID)
        TabSensorID.Controls.Add(ID_TextBox_Label_FirmwareID)
        TabSensorID.Controls.Add(ID_TextBox_PCBId)
        TabSensorID.Controls.Add(ID_TextBox_Label_PCBId)
        TabSensorID.Controls.Add(ID_TextBox_Reseller_Current)
        TabSensorID.Controls.Add(ID_TextBox_Label_ResellerID)
        TabSensorID.Controls.Add(ID_TextBox_Manufacturer_Current)
        TabSensorID.Controls.Add(ID_TextBox_Label_ManufacturerID)
        TabSensorID.Controls.Add(ID_Button_SaveSensorId)
        TabSensorID.Controls.Add(ID_TextBox_Techniveau_Current)
        TabSensorID.Controls.Add(ID_TextBox_Label_TechniveauID)
        TabSensorID.Location = New System.Drawing.Point(4, 22)
        TabSensorID.Name = "TabSensorID"
        TabSensorID.Padding = New System.Windows.Forms.Padding(3)
        TabSensorID.Size = New System.Drawing.Size(808, 467)
        TabSensorID.TabIndex = 7

    End Sub


End Class

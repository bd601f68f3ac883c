Partial Class Menu
    Inherits System.Windows.Forms.Form

    'Opmerking: de volgende procedure is vereist door de Windows Form Designer
    'Dit kan gewijzigd worden met de Windows Form Designer.  
    'Gebruik niet de code-editor om deze aan te passen.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeSensorIDCommCalibrationAndParametersTabs()
        Me.TabSensorID.Text = "Sensor ID"
        Me.TabSensorID.UseVisualStyleBackColor = True
        '
        'ID_Button_Refresh_SensorID
        '
        Me.ID_Button_Refresh_SensorID.CausesValidation = False
        Me.ID_Button_Refresh_SensorID.Location = New System.Drawing.Point(452, 83)
        Me.ID_Button_Refresh_SensorID.Name = "ID_Button_Refresh_SensorID"
        Me.ID_Button_Refresh_SensorID.Size = New System.Drawing.Size(100, 60)
        Me.ID_Button_Refresh_SensorID.TabIndex = 92
        Me.ID_Button_Refresh_SensorID.Text = "Refresh values from sensor"
        Me.ID_Button_Refresh_SensorID.UseVisualStyleBackColor = True
        '
        'ID_Label_Synchronised
        '
        Me.ID_Label_Synchronised.AutoSize = True
        Me.ID_Label_Synchronised.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ID_Label_Synchronised.Location = New System.Drawing.Point(201, 343)
        Me.ID_Label_Synchronised.Name = "ID_Label_Synchronised"
        Me.ID_Label_Synchronised.Size = New System.Drawing.Size(218, 29)
        Me.ID_Label_Synchronised.TabIndex = 91
        Me.ID_Label_Synchronised.Text = "Not Synchronized"
        '
        'ID_TextBox_BootLoaderID
        '
        Me.ID_TextBox_BootLoaderID.Location = New System.Drawing.Point(206, 291)
        Me.ID_TextBox_BootLoaderID.Name = "ID_TextBox_BootLoaderID"
        Me.ID_TextBox_BootLoaderID.ReadOnly = True
        Me.ID_TextBox_BootLoaderID.Size = New System.Drawing.Size(82, 20)
        Me.ID_TextBox_BootLoaderID.TabIndex = 28
        '
        'ID_TextBox_Label_BootLoaderID
        '
        Me.ID_TextBox_Label_BootLoaderID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ID_TextBox_Label_BootLoaderID.Location = New System.Drawing.Point(8, 294)
        Me.ID_TextBox_Label_BootLoaderID.Name = "ID_TextBox_Label_BootLoaderID"
        Me.ID_TextBox_Label_BootLoaderID.Size = New System.Drawing.Size(192, 13)
        Me.ID_TextBox_Label_BootLoaderID.TabIndex = 29
        Me.ID_TextBox_Label_BootLoaderID.Text = "BootLoader"
        Me.ID_TextBox_Label_BootLoaderID.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ID_TextBox_SensorTagNr_Current
        '
        Me.ID_TextBox_SensorTagNr_Current.Location = New System.Drawing.Point(206, 187)
        Me.ID_TextBox_SensorTagNr_Current.Name = "ID_TextBox_SensorTagNr_Current"
        Me.ID_TextBox_SensorTagNr_Current.ReadOnly = True
        Me.ID_TextBox_SensorTagNr_Current.Size = New System.Drawing.Size(148, 20)
        Me.ID_TextBox_SensorTagNr_Current.TabIndex = 26
        '
        'ID_TextBox_Label_SensorTagnr
        '
        Me.ID_TextBox_Label_SensorTagnr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ID_TextBox_Label_SensorTagnr.Location = New System.Drawing.Point(8, 190)
        Me.ID_TextBox_Label_SensorTagnr.Name = "ID_TextBox_Label_SensorTagnr"
        Me.ID_TextBox_Label_SensorTagnr.Size = New System.Drawing.Size(192, 13)
        Me.ID_TextBox_Label_SensorTagnr.TabIndex = 27
        Me.ID_TextBox_Label_SensorTagnr.Text = "Sensor Tagnr"
        Me.ID_TextBox_Label_SensorTagnr.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ID_TextBox_SensorTypeNr_Current
        '
        Me.ID_TextBox_SensorTypeNr_Current.Location = New System.Drawing.Point(206, 161)
        Me.ID_TextBox_SensorTypeNr_Current.Name = "ID_TextBox_SensorTypeNr_Current"
        Me.ID_TextBox_SensorTypeNr_Current.ReadOnly = True
        Me.ID_TextBox_SensorTypeNr_Current.Size = New System.Drawing.Size(148, 20)
        Me.ID_TextBox_SensorTypeNr_Current.TabIndex = 23
        '
        'ID_TextBox_Label_SensorTypenr
        '
        Me.ID_TextBox_Label_SensorTypenr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ID_TextBox_Label_SensorTypenr.Location = New System.Drawing.Point(8, 164)
        Me.ID_TextBox_Label_SensorTypenr.Name = "ID_TextBox_Label_SensorTypenr"
        Me.ID_TextBox_Label_SensorTypenr.Size = New System.Drawing.Size(192, 13)
        Me.ID_TextBox_Label_SensorTypenr.TabIndex = 24
        Me.ID_TextBox_Label_SensorTypenr.Text = "Sensor Typenr"
        Me.ID_TextBox_Label_SensorTypenr.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ID_TextBox_SensorSerieNr_Current
        '
        Me.ID_TextBox_SensorSerieNr_Current.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ID_TextBox_SensorSerieNr_Current.Location = New System.Drawing.Point(206, 135)
        Me.ID_TextBox_SensorSerieNr_Current.Name = "ID_TextBox_SensorSerieNr_Current"
        Me.ID_TextBox_SensorSerieNr_Current.ReadOnly = True
        Me.ID_TextBox_SensorSerieNr_Current.Size = New System.Drawing.Size(148, 20)
        Me.ID_TextBox_SensorSerieNr_Current.TabIndex = 20
        '
        'ID_TextBox_Label_SensorSerienr
        '
        Me.ID_TextBox_Label_SensorSerienr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ID_TextBox_Label_SensorSerienr.Location = New System.Drawing.Point(8, 138)
        Me.ID_TextBox_Label_SensorSerienr.Name = "ID_TextBox_Label_SensorSerienr"
        Me.ID_TextBox_Label_SensorSerienr.Size = New System.Drawing.Size(192, 13)
        Me.ID_TextBox_Label_SensorSerienr.TabIndex = 21
        Me.ID_TextBox_Label_SensorSerienr.Text = "Sensor Serienr"
        Me.ID_TextBox_Label_SensorSerienr.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ID_TextBox_PCBVersion
        '
        Me.ID_TextBox_PCBVersion.Location = New System.Drawing.Point(206, 57)
        Me.ID_TextBox_PCBVersion.Name = "ID_TextBox_PCBVersion"
        Me.ID_TextBox_PCBVersion.ReadOnly = True
        Me.ID_TextBox_PCBVersion.Size = New System.Drawing.Size(82, 20)
        Me.ID_TextBox_PCBVersion.TabIndex = 18
        '
        'ID_TextBox_Label_PCBVersion
        '
        Me.ID_TextBox_Label_PCBVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ID_TextBox_Label_PCBVersion.Location = New System.Drawing.Point(8, 60)
        Me.ID_TextBox_Label_PCBVersion.Name = "ID_TextBox_Label_PCBVersion"
        Me.ID_TextBox_Label_PCBVersion.Size = New System.Drawing.Size(192, 13)
        Me.ID_TextBox_Label_PCBVersion.TabIndex = 19
        Me.ID_TextBox_Label_PCBVersion.Text = "PCB-Version"
        Me.ID_TextBox_Label_PCBVersion.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ID_TextBox_FirmwareID
        '
        Me.ID_TextBox_FirmwareID.Location = New System.Drawing.Point(206, 83)
        Me.ID_TextBox_FirmwareID.Name = "ID_TextBox_FirmwareID"
        Me.ID_TextBox_FirmwareID.ReadOnly = True
        Me.ID_TextBox_FirmwareID.Size = New System.Drawing.Size(82, 20)
        Me.ID_TextBox_FirmwareID.TabIndex = 15
        '
        'ID_TextBox_Label_FirmwareID
        '
        Me.ID_TextBox_Label_FirmwareID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ID_TextBox_Label_FirmwareID.Location = New System.Drawing.Point(8, 86)
        Me.ID_TextBox_Label_FirmwareID.Name = "ID_TextBox_Label_FirmwareID"
        Me.ID_TextBox_Label_FirmwareID.Size = New System.Drawing.Size(192, 17)
        Me.ID_TextBox_Label_FirmwareID.TabIndex = 16
        Me.ID_TextBox_Label_FirmwareID.Text = "Firmware"
        Me.ID_TextBox_Label_FirmwareID.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ID_TextBox_PCBId
        '
        Me.ID_TextBox_PCBId.Location = New System.Drawing.Point(206, 109)
        Me.ID_TextBox_PCBId.Name = "ID_TextBox_PCBId"
        Me.ID_TextBox_PCBId.ReadOnly = True
        Me.ID_TextBox_PCBId.Size = New System.Drawing.Size(82, 20)
        Me.ID_TextBox_PCBId.TabIndex = 12
        '
        'ID_TextBox_Label_PCBId
        '
        Me.ID_TextBox_Label_PCBId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ID_TextBox_Label_PCBId.Location = New System.Drawing.Point(8, 112)
        Me.ID_TextBox_Label_PCBId.Name = "ID_TextBox_Label_PCBId"
        Me.ID_TextBox_Label_PCBId.Size = New System.Drawing.Size(192, 13)
        Me.ID_TextBox_Label_PCBId.TabIndex = 13
        Me.ID_TextBox_Label_PCBId.Text = "PCB-ID"
        Me.ID_TextBox_Label_PCBId.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ID_TextBox_Reseller_Current
        '
        Me.ID_TextBox_Reseller_Current.Location = New System.Drawing.Point(206, 213)
        Me.ID_TextBox_Reseller_Current.Name = "ID_TextBox_Reseller_Current"
        Me.ID_TextBox_Reseller_Current.ReadOnly = True
        Me.ID_TextBox_Reseller_Current.Size = New System.Drawing.Size(82, 20)
        Me.ID_TextBox_Reseller_Current.TabIndex = 9
        '
        'ID_TextBox_Label_ResellerID
        '
        Me.ID_TextBox_Label_ResellerID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ID_TextBox_Label_ResellerID.Location = New System.Drawing.Point(8, 216)
        Me.ID_TextBox_Label_ResellerID.Name = "ID_TextBox_Label_ResellerID"
        Me.ID_TextBox_Label_ResellerID.Size = New System.Drawing.Size(192, 13)
        Me.ID_TextBox_Label_ResellerID.TabIndex = 10
        Me.ID_TextBox_Label_ResellerID.Text = "Reseller"
        Me.ID_TextBox_Label_ResellerID.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ID_TextBox_Manufacturer_Current
        '
        Me.ID_TextBox_Manufacturer_Current.Location = New System.Drawing.Point(206, 239)
        Me.ID_TextBox_Manufacturer_Current.Name = "ID_TextBox_Manufacturer_Current"
        Me.ID_TextBox_Manufacturer_Current.ReadOnly = True
        Me.ID_TextBox_Manufacturer_Current.Size = New System.Drawing.Size(82, 20)
        Me.ID_TextBox_Manufacturer_Current.TabIndex = 6
        '
        'ID_TextBox_Label_ManufacturerID
        '
        Me.ID_TextBox_Label_ManufacturerID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ID_TextBox_Label_ManufacturerID.Location = New System.Drawing.Point(8, 242)
        Me.ID_TextBox_Label_ManufacturerID.Name = "ID_TextBox_Label_ManufacturerID"
        Me.ID_TextBox_Label_ManufacturerID.Size = New System.Drawing.Size(192, 13)
        Me.ID_TextBox_Label_ManufacturerID.TabIndex = 7
        Me.ID_TextBox_Label_ManufacturerID.Text = "Manufacturer"
        Me.ID_TextBox_Label_ManufacturerID.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ID_Button_SaveSensorId
        '
        Me.ID_Button_SaveSensorId.Location = New System.Drawing.Point(452, 151)
        Me.ID_Button_SaveSensorId.Name = "ID_Button_SaveSensorId"
        Me.ID_Button_SaveSensorId.Size = New System.Drawing.Size(100, 60)
        Me.ID_Button_SaveSensorId.TabIndex = 6
        Me.ID_Button_SaveSensorId.Text = "Save Sensor ID's"
        Me.ID_Button_SaveSensorId.UseVisualStyleBackColor = True
        '
        'ID_TextBox_Techniveau_Current
        '
        Me.ID_TextBox_Techniveau_Current.Location = New System.Drawing.Point(206, 265)
        Me.ID_TextBox_Techniveau_Current.Name = "ID_TextBox_Techniveau_Current"
        Me.ID_TextBox_Techniveau_Current.ReadOnly = True
        Me.ID_TextBox_Techniveau_Current.Size = New System.Drawing.Size(82, 20)
        Me.ID_TextBox_Techniveau_Current.TabIndex = 0
        '
        'ID_TextBox_Label_TechniveauID
        '
        Me.ID_TextBox_Label_TechniveauID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ID_TextBox_Label_TechniveauID.Location = New System.Drawing.Point(8, 268)
        Me.ID_TextBox_Label_TechniveauID.Name = "ID_TextBox_Label_TechniveauID"
        Me.ID_TextBox_Label_TechniveauID.Size = New System.Drawing.Size(192, 13)
        Me.ID_TextBox_Label_TechniveauID.TabIndex = 1
        Me.ID_TextBox_Label_TechniveauID.Text = "Techniveau"
        Me.ID_TextBox_Label_TechniveauID.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TabCommSettings
        '
        Me.TabCommSettings.Controls.Add(Me.Com_Button_FlashLCD)
        Me.TabCommSettings.Controls.Add(Me.Com_InfoMessage)
        Me.TabCommSettings.Controls.Add(Me.Com_Button_FlashSensor)
        Me.TabCommSettings.Controls.Add(Me.ProgressBar1)
        Me.TabCommSettings.Controls.Add(Me.Com_Service_Panel)
        Me.TabCommSettings.Controls.Add(Me.Com_Label_FlashStatus)
        Me.TabCommSettings.Controls.Add(Me.Com_Button_Refresh)
        Me.TabCommSettings.Controls.Add(Me.Com_Label_ModBusAddress)
        Me.TabCommSettings.Controls.Add(Me.Com_Combo_ModBusAddress)
        Me.TabCommSettings.Controls.Add(Me.Com_Button_Disconnect)
        Me.TabCommSettings.Controls.Add(Me.Com_Button_Connect)
        Me.TabCommSettings.Controls.Add(Me.Com_Label_Parity)
        Me.TabCommSettings.Controls.Add(Me.Com_Combo_Parity)
        Me.TabCommSettings.Controls.Add(Me.Com_Label_Baudrate)
        Me.TabCommSettings.Controls.Add(Me.Com_Combo_Baudrate)
        Me.TabCommSettings.Controls.Add(Me.Com_Label_Comport)
        Me.TabCommSettings.Controls.Add(Me.Com_Combo_Comport)
        Me.TabCommSettings.Location = New System.Drawing.Point(4, 22)
        Me.TabCommSettings.Name = "TabCommSettings"
        Me.TabCommSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCommSettings.Size = New System.Drawing.Size(808, 467)
        Me.TabCommSettings.TabIndex = 5
        Me.TabCommSettings.Text = "Comm Settings"
        Me.TabCommSettings.UseVisualStyleBackColor = True
        '
        'Com_Button_FlashLCD
        '
        Me.Com_Button_FlashLCD.CausesValidation = False
        Me.Com_Button_FlashLCD.Location = New System.Drawing.Point(261, 261)
        Me.Com_Button_FlashLCD.Name = "Com_Button_FlashLCD"
        Me.Com_Button_FlashLCD.Size = New System.Drawing.Size(121, 60)
        Me.Com_Button_FlashLCD.TabIndex = 18
        Me.Com_Button_FlashLCD.Text = "Flash LCD Firmware"
        Me.Com_Button_FlashLCD.UseVisualStyleBackColor = True
        '
        'Com_InfoMessage
        '
        Me.Com_InfoMessage.AutoSize = True
        Me.Com_InfoMessage.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Com_InfoMessage.Location = New System.Drawing.Point(131, 214)
        Me.Com_InfoMessage.Name = "Com_InfoMessage"
        Me.Com_InfoMessage.Size = New System.Drawing.Size(23, 18)
        Me.Com_InfoMessage.TabIndex = 17
        Me.Com_InfoMessage.Text = "   "
        '
        'Com_Button_FlashSensor
        '
        Me.Com_Button_FlashSensor.CausesValidation = False
        Me.Com_Button_FlashSensor.Location = New System.Drawing.Point(134, 261)
        Me.Com_Button_FlashSensor.Name = "Com_Button_FlashSensor"
        Me.Com_Button_FlashSensor.Size = New System.Drawing.Size(121, 60)
        Me.Com_Button_FlashSensor.TabIndex = 7
        Me.Com_Button_FlashSensor.Text = "Flash Sensor Firmware"
        Me.Com_Button_FlashSensor.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(134, 344)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(463, 23)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 14
        '
        'Com_Service_Panel
        '
        Me.Com_Service_Panel.Controls.Add(Me.Com_ErrorMessage)
        Me.Com_Service_Panel.Location = New System.Drawing.Point(25, 392)
        Me.Com_Service_Panel.Name = "Com_Service_Panel"
        Me.Com_Service_Panel.Size = New System.Drawing.Size(680, 58)
        Me.Com_Service_Panel.TabIndex = 16
        '
        'Com_ErrorMessage
        '
        Me.Com_ErrorMessage.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Com_ErrorMessage.Location = New System.Drawing.Point(0, 23)
        Me.Com_ErrorMessage.Name = "Com_ErrorMessage"
        Me.Com_ErrorMessage.ReadOnly = True
        Me.Com_ErrorMessage.Size = New System.Drawing.Size(672, 20)
        Me.Com_ErrorMessage.TabIndex = 10
        '
        'Com_Label_FlashStatus
        '
        Me.Com_Label_FlashStatus.AutoSize = True
        Me.Com_Label_FlashStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Com_Label_FlashStatus.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Com_Label_FlashStatus.Location = New System.Drawing.Point(398, 297)
        Me.Com_Label_FlashStatus.Name = "Com_Label_FlashStatus"
        Me.Com_Label_FlashStatus.Size = New System.Drawing.Size(0, 24)
        Me.Com_Label_FlashStatus.TabIndex = 15
        '
        'Com_Button_Refresh
        '
        Me.Com_Button_Refresh.CausesValidation = False
        Me.Com_Button_Refresh.Location = New System.Drawing.Point(261, 90)
        Me.Com_Button_Refresh.Name = "Com_Button_Refresh"
        Me.Com_Button_Refresh.Size = New System.Drawing.Size(121, 24)
        Me.Com_Button_Refresh.TabIndex = 4
        Me.Com_Button_Refresh.Text = "Refresh Ports"
        Me.Com_Button_Refresh.UseVisualStyleBackColor = True
        '
        'Com_Label_ModBusAddress
        '
        Me.Com_Label_ModBusAddress.Location = New System.Drawing.Point(415, 152)
        Me.Com_Label_ModBusAddress.Name = "Com_Label_ModBusAddress"
        Me.Com_Label_ModBusAddress.Size = New System.Drawing.Size(109, 20)
        Me.Com_Label_ModBusAddress.TabIndex = 9
        Me.Com_Label_ModBusAddress.Text = "ModbusAddress"
        Me.Com_Label_ModBusAddress.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Com_Label_ModBusAddress.Visible = False
        '
        'Com_Combo_ModBusAddress
        '
        Me.Com_Combo_ModBusAddress.Location = New System.Drawing.Point(527, 149)
        Me.Com_Combo_ModBusAddress.Maximum = New Decimal(New Integer() {247, 0, 0, 0})
        Me.Com_Combo_ModBusAddress.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Com_Combo_ModBusAddress.Name = "Com_Combo_ModBusAddress"
        Me.Com_Combo_ModBusAddress.Size = New System.Drawing.Size(121, 20)
        Me.Com_Combo_ModBusAddress.TabIndex = 3
        Me.Com_Combo_ModBusAddress.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Com_Combo_ModBusAddress.Visible = False
        '
        'Com_Button_Disconnect
        '
        Me.Com_Button_Disconnect.BackColor = System.Drawing.SystemColors.Control
        Me.Com_Button_Disconnect.CausesValidation = False
        Me.Com_Button_Disconnect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Com_Button_Disconnect.Location = New System.Drawing.Point(261, 131)
        Me.Com_Button_Disconnect.Name = "Com_Button_Disconnect"
        Me.Com_Button_Disconnect.Size = New System.Drawing.Size(121, 74)
        Me.Com_Button_Disconnect.TabIndex = 6
        Me.Com_Button_Disconnect.Text = "Disconnect"
        Me.Com_Button_Disconnect.UseVisualStyleBackColor = False
        '
        'Com_Button_Connect
        '
        Me.Com_Button_Connect.BackColor = System.Drawing.SystemColors.Control
        Me.Com_Button_Connect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Com_Button_Connect.Location = New System.Drawing.Point(134, 131)
        Me.Com_Button_Connect.Name = "Com_Button_Connect"
        Me.Com_Button_Connect.Size = New System.Drawing.Size(121, 74)
        Me.Com_Button_Connect.TabIndex = 5
        Me.Com_Button_Connect.Text = "Connect"
        Me.Com_Button_Connect.UseVisualStyleBackColor = False
        '
        'Com_Label_Parity
        '
        Me.Com_Label_Parity.Location = New System.Drawing.Point(415, 124)
        Me.Com_Label_Parity.Name = "Com_Label_Parity"
        Me.Com_Label_Parity.Size = New System.Drawing.Size(109, 20)
        Me.Com_Label_Parity.TabIndex = 5
        Me.Com_Label_Parity.Text = "Parity"
        Me.Com_Label_Parity.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Com_Label_Parity.Visible = False
        '
        'Com_Combo_Parity
        '
        Me.Com_Combo_Parity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Com_Combo_Parity.DropDownWidth = 121
        Me.Com_Combo_Parity.FormattingEnabled = True
        Me.Com_Combo_Parity.Items.AddRange(New Object() {"None", "Even", "Odd"})
        Me.Com_Combo_Parity.Location = New System.Drawing.Point(527, 121)
        Me.Com_Combo_Parity.Name = "Com_Combo_Parity"
        Me.Com_Combo_Parity.Size = New System.Drawing.Size(121, 21)
        Me.Com_Combo_Parity.TabIndex = 2
        Me.Com_Combo_Parity.Visible = False
        '
        'Com_Label_Baudrate
        '
        Me.Com_Label_Baudrate.Location = New System.Drawing.Point(415, 94)
        Me.Com_Label_Baudrate.Name = "Com_Label_Baudrate"
        Me.Com_Label_Baudrate.Size = New System.Drawing.Size(109, 20)
        Me.Com_Label_Baudrate.TabIndex = 3
        Me.Com_Label_Baudrate.Text = "Baudrate"
        Me.Com_Label_Baudrate.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Com_Label_Baudrate.Visible = False
        '
        'Com_Combo_Baudrate
        '
        Me.Com_Combo_Baudrate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Com_Combo_Baudrate.FormattingEnabled = True
        Me.Com_Combo_Baudrate.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200"})
        Me.Com_Combo_Baudrate.Location = New System.Drawing.Point(527, 94)
        Me.Com_Combo_Baudrate.Name = "Com_Combo_Baudrate"
        Me.Com_Combo_Baudrate.Size = New System.Drawing.Size(121, 21)
        Me.Com_Combo_Baudrate.TabIndex = 1
        Me.Com_Combo_Baudrate.Visible = False
        '
        'Com_Label_Comport
        '
        Me.Com_Label_Comport.Location = New System.Drawing.Point(131, 70)
        Me.Com_Label_Comport.Name = "Com_Label_Comport"
        Me.Com_Label_Comport.Size = New System.Drawing.Size(109, 20)
        Me.Com_Label_Comport.TabIndex = 1
        Me.Com_Label_Comport.Text = "Comport"
        Me.Com_Label_Comport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Com_Combo_Comport
        '
        Me.Com_Combo_Comport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Com_Combo_Comport.FormattingEnabled = True
        Me.Com_Combo_Comport.Location = New System.Drawing.Point(134, 93)
        Me.Com_Combo_Comport.Name = "Com_Combo_Comport"
        Me.Com_Combo_Comport.Size = New System.Drawing.Size(121, 21)
        Me.Com_Combo_Comport.TabIndex = 0
        '
        'TabCalibration
        '
        Me.TabCalibration.Controls.Add(Me.CAL_Button_GetFromFile)
        Me.TabCalibration.Controls.Add(Me.CAL_Button_SaveToFile)
        Me.TabCalibration.Controls.Add(Me.CAL_Label_ErrorMessage)
        Me.TabCalibration.Controls.Add(Me.CAL_TextBox_CDUUnit)
        Me.TabCalibration.Controls.Add(Me.CAL_Label_CDUUnit)
        Me.TabCalibration.Controls.Add(Me.CAL_TextBox_CDUUnitFactor)
        Me.TabCalibration.Controls.Add(Me.CAL_Label_CDUUnitFactor)
        Me.TabCalibration.Controls.Add(Me.CAL_Button_RefreshValues)
        Me.TabCalibration.Controls.Add(Me.CAL_Button_SaveValues)
        Me.TabCalibration.Controls.Add(Me.CAL_Label_Synchronised)
        Me.TabCalibration.Controls.Add(Me.CAL_Label_CalAU_ValueUnit)
        Me.TabCalibration.Controls.Add(Me.CAL_Label_CalUnit0_Value)
        Me.TabCalibration.Controls.Add(Me.CAL_TextBox_CalUnit0_Value)
        Me.TabCalibration.Controls.Add(Me.CAL_DataGridView)
        Me.TabCalibration.Controls.Add(Me.CAL_Label_NrOfPoints)
        Me.TabCalibration.Controls.Add(Me.CAL_NumericUpDown_NrOfPoints)
        Me.TabCalibration.Location = New System.Drawing.Point(4, 22)
        Me.TabCalibration.Name = "TabCalibration"
        Me.TabCalibration.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCalibration.Size = New System.Drawing.Size(808, 467)
        Me.TabCalibration.TabIndex = 2
        Me.TabCalibration.Text = "Calibration"
        Me.TabCalibration.UseVisualStyleBackColor = True
        '
        'CAL_Button_GetFromFile
        '
        Me.CAL_Button_GetFromFile.Location = New System.Drawing.Point(578, 395)
        Me.CAL_Button_GetFromFile.Name = "CAL_Button_GetFromFile"
        Me.CAL_Button_GetFromFile.Size = New System.Drawing.Size(130, 52)
        Me.CAL_Button_GetFromFile.TabIndex = 113
        Me.CAL_Button_GetFromFile.Text = "Get calibration parameters from File"
        Me.CAL_Button_GetFromFile.UseVisualStyleBackColor = True
        '
        'CAL_Button_SaveToFile
        '
        Me.CAL_Button_SaveToFile.Location = New System.Drawing.Point(416, 395)
        Me.CAL_Button_SaveToFile.Name = "CAL_Button_SaveToFile"
        Me.CAL_Button_SaveToFile.Size = New System.Drawing.Size(132, 52)
        Me.CAL_Button_SaveToFile.TabIndex = 112
        Me.CAL_Button_SaveToFile.Text = "Save calibration parameters to file"
        Me.CAL_Button_SaveToFile.UseVisualStyleBackColor = True
        '
        'CAL_Label_ErrorMessage
        '
        Me.CAL_Label_ErrorMessage.Cursor = System.Windows.Forms.Cursors.Default
        Me.CAL_Label_ErrorMessage.ForeColor = System.Drawing.Color.Red
        Me.CAL_Label_ErrorMessage.Location = New System.Drawing.Point(27, 404)
        Me.CAL_Label_ErrorMessage.Name = "CAL_Label_ErrorMessage"
        Me.CAL_Label_ErrorMessage.Size = New System.Drawing.Size(332, 70)
        Me.CAL_Label_ErrorMessage.TabIndex = 111
        '
        'CAL_TextBox_CDUUnit
        '
        Me.CAL_TextBox_CDUUnit.Location = New System.Drawing.Point(561, 87)
        Me.CAL_TextBox_CDUUnit.MaxLength = 10
        Me.CAL_TextBox_CDUUnit.Name = "CAL_TextBox_CDUUnit"
        Me.CAL_TextBox_CDUUnit.Size = New System.Drawing.Size(100, 20)
        Me.CAL_TextBox_CDUUnit.TabIndex = 109
        '
        'CAL_Label_CDUUnit
        '
        Me.CAL_Label_CDUUnit.Location = New System.Drawing.Point(449, 90)
        Me.CAL_Label_CDUUnit.Name = "CAL_Label_CDUUnit"
        Me.CAL_Label_CDUUnit.Size = New System.Drawing.Size(112, 13)
        Me.CAL_Label_CDUUnit.TabIndex = 110
        Me.CAL_Label_CDUUnit.Text = "CDU Unit"
        Me.CAL_Label_CDUUnit.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CAL_TextBox_CDUUnitFactor
        '
        Me.CAL_TextBox_CDUUnitFactor.Enabled = False
        Me.CAL_TextBox_CDUUnitFactor.Location = New System.Drawing.Point(561, 59)
        Me.CAL_TextBox_CDUUnitFactor.Name = "CAL_TextBox_CDUUnitFactor"
        Me.CAL_TextBox_CDUUnitFactor.Size = New System.Drawing.Size(100, 20)
        Me.CAL_TextBox_CDUUnitFactor.TabIndex = 107
        '
        'CAL_Label_CDUUnitFactor
        '
        Me.CAL_Label_CDUUnitFactor.Location = New System.Drawing.Point(449, 62)
        Me.CAL_Label_CDUUnitFactor.Name = "CAL_Label_CDUUnitFactor"
        Me.CAL_Label_CDUUnitFactor.Size = New System.Drawing.Size(112, 13)
        Me.CAL_Label_CDUUnitFactor.TabIndex = 108
        Me.CAL_Label_CDUUnitFactor.Text = "CDU Comma place"
        Me.CAL_Label_CDUUnitFactor.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CAL_Button_RefreshValues
        '
        Me.CAL_Button_RefreshValues.CausesValidation = False
        Me.CAL_Button_RefreshValues.Location = New System.Drawing.Point(416, 179)
        Me.CAL_Button_RefreshValues.Name = "CAL_Button_RefreshValues"
        Me.CAL_Button_RefreshValues.Size = New System.Drawing.Size(100, 60)
        Me.CAL_Button_RefreshValues.TabIndex = 2
        Me.CAL_Button_RefreshValues.Text = "Refresh values from sensor"
        Me.CAL_Button_RefreshValues.UseVisualStyleBackColor = True
        '
        'CAL_Button_SaveValues
        '
        Me.CAL_Button_SaveValues.Location = New System.Drawing.Point(416, 264)
        Me.CAL_Button_SaveValues.Name = "CAL_Button_SaveValues"
        Me.CAL_Button_SaveValues.Size = New System.Drawing.Size(100, 60)
        Me.CAL_Button_SaveValues.TabIndex = 3
        Me.CAL_Button_SaveValues.Text = "Save Values to Sensor"
        Me.CAL_Button_SaveValues.UseVisualStyleBackColor = True
        '
        'CAL_Label_Synchronised
        '
        Me.CAL_Label_Synchronised.AutoSize = True
        Me.CAL_Label_Synchronised.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CAL_Label_Synchronised.Location = New System.Drawing.Point(411, 347)
        Me.CAL_Label_Synchronised.Name = "CAL_Label_Synchronised"
        Me.CAL_Label_Synchronised.Size = New System.Drawing.Size(218, 29)
        Me.CAL_Label_Synchronised.TabIndex = 96
        Me.CAL_Label_Synchronised.Text = "Not Synchronized"
        '
        'CAL_Label_CalAU_ValueUnit
        '
        Me.CAL_Label_CalAU_ValueUnit.AutoSize = True
        Me.CAL_Label_CalAU_ValueUnit.Location = New System.Drawing.Point(365, 67)
        Me.CAL_Label_CalAU_ValueUnit.Name = "CAL_Label_CalAU_ValueUnit"
        Me.CAL_Label_CalAU_ValueUnit.Size = New System.Drawing.Size(32, 13)
        Me.CAL_Label_CalAU_ValueUnit.TabIndex = 95
        Me.CAL_Label_CalAU_ValueUnit.Text = "Unit0"
        '
        'CAL_Label_CalUnit0_Value
        '
        Me.CAL_Label_CalUnit0_Value.AutoSize = True
        Me.CAL_Label_CalUnit0_Value.Location = New System.Drawing.Point(257, 43)
        Me.CAL_Label_CalUnit0_Value.Name = "CAL_Label_CalUnit0_Value"
        Me.CAL_Label_CalUnit0_Value.Size = New System.Drawing.Size(118, 17)
        Me.CAL_Label_CalUnit0_Value.TabIndex = 94
        Me.CAL_Label_CalUnit0_Value.Text = "Calibrated Unit0 Value"
        Me.CAL_Label_CalUnit0_Value.UseCompatibleTextRendering = True
        '
        'CAL_TextBox_CalUnit0_Value
        '
        Me.CAL_TextBox_CalUnit0_Value.Location = New System.Drawing.Point(259, 64)
        Me.CAL_TextBox_CalUnit0_Value.Name = "CAL_TextBox_CalUnit0_Value"
        Me.CAL_TextBox_CalUnit0_Value.ReadOnly = True
        Me.CAL_TextBox_CalUnit0_Value.Size = New System.Drawing.Size(100, 20)
        Me.CAL_TextBox_CalUnit0_Value.TabIndex = 93
        '
        'CAL_DataGridView
        '
        Me.CAL_DataGridView.AllowUserToAddRows = False
        Me.CAL_DataGridView.AllowUserToDeleteRows = False
        Me.CAL_DataGridView.AllowUserToResizeColumns = False
        Me.CAL_DataGridView.AllowUserToResizeRows = False
        Me.CAL_DataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.CAL_DataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CDUCalPoint, Me.CDUCalVal, Me.CDURawVal})
        Me.CAL_DataGridView.Location = New System.Drawing.Point(29, 90)
        Me.CAL_DataGridView.Name = "CAL_DataGridView"
        Me.CAL_DataGridView.RowHeadersVisible = False
        Me.CAL_DataGridView.Size = New System.Drawing.Size(330, 300)
        Me.CAL_DataGridView.TabIndex = 1
        '
        'CDUCalPoint
        '
        Me.CDUCalPoint.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.CDUCalPoint.HeaderText = "Calibration Point"
        Me.CDUCalPoint.MinimumWidth = 60
        Me.CDUCalPoint.Name = "CDUCalPoint"
        Me.CDUCalPoint.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CDUCalPoint.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CDUCalPoint.Width = 60
        '
        'CDUCalVal
        '
        Me.CDUCalVal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.CDUCalVal.HeaderText = "Calibrated CDU Value"
        Me.CDUCalVal.MinimumWidth = 95
        Me.CDUCalVal.Name = "CDUCalVal"
        Me.CDUCalVal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CDUCalVal.Width = 95
        '
        'CDURawVal
        '
        Me.CDURawVal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.CDURawVal.HeaderText = "Calibrated Unit0 Value"
        Me.CDURawVal.MinimumWidth = 95
        Me.CDURawVal.Name = "CDURawVal"
        Me.CDURawVal.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CDURawVal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CDURawVal.Width = 95
        '
        'CAL_Label_NrOfPoints
        '
        Me.CAL_Label_NrOfPoints.AutoSize = True
        Me.CAL_Label_NrOfPoints.Location = New System.Drawing.Point(29, 44)
        Me.CAL_Label_NrOfPoints.Name = "CAL_Label_NrOfPoints"
        Me.CAL_Label_NrOfPoints.Size = New System.Drawing.Size(119, 17)
        Me.CAL_Label_NrOfPoints.TabIndex = 92
        Me.CAL_Label_NrOfPoints.Text = "Nr of Calibration points"
        Me.CAL_Label_NrOfPoints.UseCompatibleTextRendering = True
        '
        'CAL_NumericUpDown_NrOfPoints
        '
        Me.CAL_NumericUpDown_NrOfPoints.AccessibleDescription = ""
        Me.CAL_NumericUpDown_NrOfPoints.AccessibleName = ""
        Me.CAL_NumericUpDown_NrOfPoints.Location = New System.Drawing.Point(30, 62)
        Me.CAL_NumericUpDown_NrOfPoints.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.CAL_NumericUpDown_NrOfPoints.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.CAL_NumericUpDown_NrOfPoints.Name = "CAL_NumericUpDown_NrOfPoints"
        Me.CAL_NumericUpDown_NrOfPoints.Size = New System.Drawing.Size(44, 20)
        Me.CAL_NumericUpDown_NrOfPoints.TabIndex = 0
        Me.CAL_NumericUpDown_NrOfPoints.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'TabParameters
        '
        Me.TabParameters.Controls.Add(Me.PAR_Label_Analog_Output)
        Me.TabParameters.Controls.Add(Me.PAR_Label_Sensor_Communication)
        Me.TabParameters.Controls.Add(Me.PAR_Label_Digital_Output)
        Me.TabParameters.Controls.Add(Me.PAR_Label_Measurement)
        Me.TabParameters.Controls.Add(Me.PAR_Label_NoiseFilter)
        Me.TabParameters.Controls.Add(Me.PAR_CheckBox_NoiseFilter)
        Me.TabParameters.Controls.Add(Me.PAR_Label_ExtraDigit)
        Me.TabParameters.Controls.Add(Me.PAR_CheckBox_ExtraDigit)
        Me.TabParameters.Controls.Add(Me.PAR_Combo_ModbusParity)
        Me.TabParameters.Controls.Add(Me.PAR_Label_ModbusParity)
        Me.TabParameters.Controls.Add(Me.PAR_Button_SaveValuesAsFS)
        Me.TabParameters.Controls.Add(Me.PAR_TextBox_ServiceLevelAccessCode)
        Me.TabParameters.Controls.Add(Me.PAR_Label_ServiceLevelAccessCode)
        Me.TabParameters.Controls.Add(Me.PAR_Button_RestoreSensorPars)
        Me.TabParameters.Controls.Add(Me.PAR_Button_SaveSensorPars)
        Me.TabParameters.Controls.Add(Me.PAR_Label_SwitchDelayTimeUnit)
        Me.TabParameters.Controls.Add(Me.PAR_Label_SwitchOffLevelUnit)
        Me.TabParameters.Controls.Add(Me.PAR_Label_SwitchOnLevelUnit)
        Me.TabParameters.Controls.Add(Me.PAR_Label_CurrentloopFailUnit)
        Me.TabParameters.Controls.Add(Me.PAR_Label_CurrentloopMaxUnit)
        Me.TabParameters.Controls.Add(Me.PAR_Label_CurrentloopMinUnit)
        Me.TabParameters.Controls.Add(Me.PAR_Button_GetFactorySettings)
        Me.TabParameters.Controls.Add(Me.PAR_Label_Synchronised)
        Me.TabParameters.Controls.Add(Me.PAR_Combo_ModbusBaudrate)
        Me.TabParameters.Controls.Add(Me.PAR_Label_ModbusBaudrate)
        Me.TabParameters.Controls.Add(Me.PAR_Textbox_ModbusAddress)
        Me.TabParameters.Controls.Add(Me.PAR_Label_ModbusAddress)
        Me.TabParameters.Controls.Add(Me.PAR_TextBox_SwitchDelayTime)
        Me.TabParameters.Controls.Add(Me.PAR_TextBox_TempAvgNr)
        Me.TabParameters.Controls.Add(Me.PAR_TextBox_SwitchOnLevel)
        Me.TabParameters.Controls.Add(Me.PAR_TextBox_SwitchOffLevel)
        Me.TabParameters.Controls.Add(Me.PAR_TextBox_CurrentloopMin)
        Me.TabParameters.Controls.Add(Me.PAR_TextBox_CurrentloopMax)
        Me.TabParameters.Controls.Add(Me.PAR_TextBox_CurrentloopFail)
        Me.TabParameters.Controls.Add(Me.PAR_TextBox_Unit0AvgNr)
        Me.TabParameters.Controls.Add(Me.PAR_Label_SwitchDelayTime)
        Me.TabParameters.Controls.Add(Me.PAR_Combo_SwitchFunction)
        Me.TabParameters.Controls.Add(Me.PAR_Button_RefreshValues)
        Me.TabParameters.Controls.Add(Me.PAR_Combo_CurrentloopMode)
        Me.TabParameters.Controls.Add(Me.PAR_Combo_ActiveUnit)
        Me.TabParameters.Controls.Add(Me.PAR_Button_SaveValues)
        Me.TabParameters.Controls.Add(Me.PAR_Label_SwitchFunction)
        Me.TabParameters.Controls.Add(Me.PAR_Label_CurrentloopMode)
        Me.TabParameters.Controls.Add(Me.PAR_Label_CurrentloopMin)
        Me.TabParameters.Controls.Add(Me.PAR_Label_CurrentloopMax)
        Me.TabParameters.Controls.Add(Me.PAR_Label_CurrentloopFail)
        Me.TabParameters.Controls.Add(Me.PAR_Label_SwitchOffLevel)
        Me.TabParameters.Controls.Add(Me.PAR_Label_SwitchOnLevel)
        Me.TabParameters.Controls.Add(Me.PAR_Label_ActiveUnit)
        Me.TabParameters.Controls.Add(Me.PAR_Label_TempAvgNr)
        Me.TabParameters.Controls.Add(Me.PAR_Label_Unit0AvgNr)
        Me.TabParameters.Location = New System.Drawing.Point(4, 22)
        Me.TabParameters.Name = "TabParameters"
        Me.TabParameters.Padding = New System.Windows.Forms.Padding(3)
        Me.TabParameters.Size = New System.Drawing.Size(808, 467)
        Me.TabParameters.TabIndex = 1
        Me.TabParameters.Text = "Parameters"
        Me.TabParameters.UseVisualStyleBackColor = True
        '
        'PAR_Label_Analog_Output
        '
        Me.PAR_Label_Analog_Output.AutoSize = True
        Me.PAR_Label_Analog_Output.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PAR_Label_Analog_Output.Location = New System.Drawing.Point(354, 210)
        Me.PAR_Label_Analog_Output.Name = "PAR_Label_Analog_Output"
        Me.PAR_Label_Analog_Output.Size = New System.Drawing.Size(92, 16)
        Me.PAR_Label_Analog_Output.TabIndex = 123
        Me.PAR_Label_Analog_Output.Text = "Analog Output"
        '
        'PAR_Label_Sensor_Communication
        '
        Me.PAR_Label_Sensor_Communication.AutoSize = True
        Me.PAR_Label_Sensor_Communication.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PAR_Label_Sensor_Communication.Location = New System.Drawing.Point(76, 210)
        Me.PAR_Label_Sensor_Communication.Name = "PAR_Label_Sensor_Communication"
        Me.PAR_Label_Sensor_Communication.Size = New System.Drawing.Size(146, 16)
        Me.PAR_Label_Sensor_Communication.TabIndex = 122
        Me.PAR_Label_Sensor_Communication.Text = "Sensor Communication"
        '
        'PAR_Label_Digital_Output
        '
        Me.PAR_Label_Digital_Output.AutoSize = True
        Me.PAR_Label_Digital_Output.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PAR_Label_Digital_Output.Location = New System.Drawing.Point(359, 45)
        Me.PAR_Label_Digital_Output.Name = "PAR_Label_Digital_Output"
        Me.PAR_Label_Digital_Output.Size = New System.Drawing.Size(87, 16)
        Me.PAR_Label_Digital_Output.TabIndex = 121
        Me.PAR_Label_Digital_Output.Text = "Digital Output"
        '
        'PAR_Label_Measurement
        '
        Me.PAR_Label_Measurement.AutoSize = True
        Me.PAR_Label_Measurement.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PAR_Label_Measurement.Location = New System.Drawing.Point(76, 45)
        Me.PAR_Label_Measurement.Name = "PAR_Label_Measurement"
        Me.PAR_Label_Measurement.Size = New System.Drawing.Size(90, 16)
        Me.PAR_Label_Measurement.TabIndex = 120
        Me.PAR_Label_Measurement.Text = "Measurement"
        '
        'PAR_Label_NoiseFilter
        '
        Me.PAR_Label_NoiseFilter.Location = New System.Drawing.Point(14, 170)
        Me.PAR_Label_NoiseFilter.Name = "PAR_Label_NoiseFilter"
        Me.PAR_Label_NoiseFilter.Size = New System.Drawing.Size(135, 28)
        Me.PAR_Label_NoiseFilter.TabIndex = 119
        Me.PAR_Label_NoiseFilter.Text = "Noise Filtering"
        Me.PAR_Label_NoiseFilter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PAR_CheckBox_NoiseFilter
        '
        Me.PAR_CheckBox_NoiseFilter.AutoSize = True
        Me.PAR_CheckBox_NoiseFilter.Location = New System.Drawing.Point(151, 179)
        Me.PAR_CheckBox_NoiseFilter.Name = "PAR_CheckBox_NoiseFilter"
        Me.PAR_CheckBox_NoiseFilter.Size = New System.Drawing.Size(15, 14)
        Me.PAR_CheckBox_NoiseFilter.TabIndex = 3
        Me.PAR_CheckBox_NoiseFilter.UseVisualStyleBackColor = True
        '
        'PAR_Label_ExtraDigit
        '
        Me.PAR_Label_ExtraDigit.Location = New System.Drawing.Point(14, 95)
        Me.PAR_Label_ExtraDigit.Name = "PAR_Label_ExtraDigit"
        Me.PAR_Label_ExtraDigit.Size = New System.Drawing.Size(135, 28)
        Me.PAR_Label_ExtraDigit.TabIndex = 115
        Me.PAR_Label_ExtraDigit.Text = "Show extra digit"
        Me.PAR_Label_ExtraDigit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PAR_CheckBox_ExtraDigit
        '
        Me.PAR_CheckBox_ExtraDigit.AutoSize = True
        Me.PAR_CheckBox_ExtraDigit.Location = New System.Drawing.Point(151, 104)
        Me.PAR_CheckBox_ExtraDigit.Name = "PAR_CheckBox_ExtraDigit"
        Me.PAR_CheckBox_ExtraDigit.Size = New System.Drawing.Size(15, 14)
        Me.PAR_CheckBox_ExtraDigit.TabIndex = 1
        Me.PAR_CheckBox_ExtraDigit.UseVisualStyleBackColor = True
        '
        'PAR_Combo_ModbusParity
        '
        Me.PAR_Combo_ModbusParity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PAR_Combo_ModbusParity.FormattingEnabled = True
        Me.PAR_Combo_ModbusParity.Location = New System.Drawing.Point(151, 290)
        Me.PAR_Combo_ModbusParity.Name = "PAR_Combo_ModbusParity"
        Me.PAR_Combo_ModbusParity.Size = New System.Drawing.Size(100, 21)
        Me.PAR_Combo_ModbusParity.TabIndex = 16
        '
        'PAR_Label_ModbusParity
        '
        Me.PAR_Label_ModbusParity.Location = New System.Drawing.Point(39, 285)
        Me.PAR_Label_ModbusParity.Name = "PAR_Label_ModbusParity"
        Me.PAR_Label_ModbusParity.Size = New System.Drawing.Size(112, 28)
        Me.PAR_Label_ModbusParity.TabIndex = 113
        Me.PAR_Label_ModbusParity.Text = "ModBus Parity"
        Me.PAR_Label_ModbusParity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PAR_Button_SaveValuesAsFS
        '
        Me.PAR_Button_SaveValuesAsFS.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PAR_Button_SaveValuesAsFS.Location = New System.Drawing.Point(603, 276)
        Me.PAR_Button_SaveValuesAsFS.Name = "PAR_Button_SaveValuesAsFS"
        Me.PAR_Button_SaveValuesAsFS.Size = New System.Drawing.Size(100, 60)
        Me.PAR_Button_SaveValuesAsFS.TabIndex = 111
        Me.PAR_Button_SaveValuesAsFS.Text = "Save Values to Sensor as Factory settings"
        Me.PAR_Button_SaveValuesAsFS.UseVisualStyleBackColor = False
        '
        'PAR_TextBox_ServiceLevelAccessCode
        '
        Me.PAR_TextBox_ServiceLevelAccessCode.Location = New System.Drawing.Point(151, 315)
        Me.PAR_TextBox_ServiceLevelAccessCode.Name = "PAR_TextBox_ServiceLevelAccessCode"
        Me.PAR_TextBox_ServiceLevelAccessCode.Size = New System.Drawing.Size(100, 20)
        Me.PAR_TextBox_ServiceLevelAccessCode.TabIndex = 17
        '
        'PAR_Label_ServiceLevelAccessCode
        '
        Me.PAR_Label_ServiceLevelAccessCode.Location = New System.Drawing.Point(37, 310)
        Me.PAR_Label_ServiceLevelAccessCode.Name = "PAR_Label_ServiceLevelAccessCode"
        Me.PAR_Label_ServiceLevelAccessCode.Size = New System.Drawing.Size(114, 28)
        Me.PAR_Label_ServiceLevelAccessCode.TabIndex = 110
        Me.PAR_Label_ServiceLevelAccessCode.Text = "ServiceAccessCode"
        Me.PAR_Label_ServiceLevelAccessCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PAR_Button_RestoreSensorPars
        '
        Me.PAR_Button_RestoreSensorPars.Location = New System.Drawing.Point(603, 377)
        Me.PAR_Button_RestoreSensorPars.Name = "PAR_Button_RestoreSensorPars"
        Me.PAR_Button_RestoreSensorPars.Size = New System.Drawing.Size(100, 60)
        Me.PAR_Button_RestoreSensorPars.TabIndex = 108
        Me.PAR_Button_RestoreSensorPars.Text = "Restore sensor parameters from file"
        Me.PAR_Button_RestoreSensorPars.UseVisualStyleBackColor = True
        '
        'PAR_Button_SaveSensorPars
        '
        Me.PAR_Button_SaveSensorPars.Location = New System.Drawing.Point(497, 377)
        Me.PAR_Button_SaveSensorPars.Name = "PAR_Button_SaveSensorPars"
        Me.PAR_Button_SaveSensorPars.Size = New System.Drawing.Size(100, 60)
        Me.PAR_Button_SaveSensorPars.TabIndex = 107
        Me.PAR_Button_SaveSensorPars.Text = "Save sensor parameters to file"
        Me.PAR_Button_SaveSensorPars.UseVisualStyleBackColor = True
        '
        'PAR_Label_SwitchDelayTimeUnit
        '
        Me.PAR_Label_SwitchDelayTimeUnit.AutoSize = True
        Me.PAR_Label_SwitchDelayTimeUnit.Location = New System.Drawing.Point(533, 155)
        Me.PAR_Label_SwitchDelayTimeUnit.Name = "PAR_Label_SwitchDelayTimeUnit"
        Me.PAR_Label_SwitchDelayTimeUnit.Size = New System.Drawing.Size(12, 13)
        Me.PAR_Label_SwitchDelayTimeUnit.TabIndex = 97
        Me.PAR_Label_SwitchDelayTimeUnit.Text = "s"
        '
        'PAR_Label_SwitchOffLevelUnit
        '
        Me.PAR_Label_SwitchOffLevelUnit.AutoSize = True
        Me.PAR_Label_SwitchOffLevelUnit.Location = New System.Drawing.Point(532, 104)
        Me.PAR_Label_SwitchOffLevelUnit.Name = "PAR_Label_SwitchOffLevelUnit"
        Me.PAR_Label_SwitchOffLevelUnit.Size = New System.Drawing.Size(15, 13)
        Me.PAR_Label_SwitchOffLevelUnit.TabIndex = 96
        Me.PAR_Label_SwitchOffLevelUnit.Text = "U"
        '
        'PAR_Label_SwitchOnLevelUnit
        '
        Me.PAR_Label_SwitchOnLevelUnit.AutoSize = True
        Me.PAR_Label_SwitchOnLevelUnit.Location = New System.Drawing.Point(532, 80)
        Me.PAR_Label_SwitchOnLevelUnit.Name = "PAR_Label_SwitchOnLevelUnit"
        Me.PAR_Label_SwitchOnLevelUnit.Size = New System.Drawing.Size(15, 13)
        Me.PAR_Label_SwitchOnLevelUnit.TabIndex = 95
        Me.PAR_Label_SwitchOnLevelUnit.Text = "U"
        '
        'PAR_Label_CurrentloopFailUnit
        '
        Me.PAR_Label_CurrentloopFailUnit.AutoSize = True
        Me.PAR_Label_CurrentloopFailUnit.Location = New System.Drawing.Point(531, 318)
        Me.PAR_Label_CurrentloopFailUnit.Name = "PAR_Label_CurrentloopFailUnit"
        Me.PAR_Label_CurrentloopFailUnit.Size = New System.Drawing.Size(22, 13)
        Me.PAR_Label_CurrentloopFailUnit.TabIndex = 94
        Me.PAR_Label_CurrentloopFailUnit.Text = "mA"
        '
        'PAR_Label_CurrentloopMaxUnit
        '
        Me.PAR_Label_CurrentloopMaxUnit.AutoSize = True
        Me.PAR_Label_CurrentloopMaxUnit.Location = New System.Drawing.Point(531, 293)
        Me.PAR_Label_CurrentloopMaxUnit.Name = "PAR_Label_CurrentloopMaxUnit"
        Me.PAR_Label_CurrentloopMaxUnit.Size = New System.Drawing.Size(15, 13)
        Me.PAR_Label_CurrentloopMaxUnit.TabIndex = 93
        Me.PAR_Label_CurrentloopMaxUnit.Text = "U"
        '
        'PAR_Label_CurrentloopMinUnit
        '
        Me.PAR_Label_CurrentloopMinUnit.AutoSize = True
        Me.PAR_Label_CurrentloopMinUnit.Location = New System.Drawing.Point(531, 268)
        Me.PAR_Label_CurrentloopMinUnit.Name = "PAR_Label_CurrentloopMinUnit"
        Me.PAR_Label_CurrentloopMinUnit.Size = New System.Drawing.Size(15, 13)
        Me.PAR_Label_CurrentloopMinUnit.TabIndex = 92
        Me.PAR_Label_CurrentloopMinUnit.Text = "U"
        '
        'PAR_Button_GetFactorySettings
        '
        Me.PAR_Button_GetFactorySettings.CausesValidation = False
        Me.PAR_Button_GetFactorySettings.Location = New System.Drawing.Point(603, 142)
        Me.PAR_Button_GetFactorySettings.Name = "PAR_Button_GetFactorySettings"
        Me.PAR_Button_GetFactorySettings.Size = New System.Drawing.Size(100, 60)
        Me.PAR_Button_GetFactorySettings.TabIndex = 16
        Me.PAR_Button_GetFactorySettings.Text = "Copy values from factorysettings"
        Me.PAR_Button_GetFactorySettings.UseVisualStyleBackColor = True
        '
        'PAR_Label_Synchronised
        '
        Me.PAR_Label_Synchronised.AutoSize = True
        Me.PAR_Label_Synchronised.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PAR_Label_Synchronised.Location = New System.Drawing.Point(146, 381)
        Me.PAR_Label_Synchronised.Name = "PAR_Label_Synchronised"
        Me.PAR_Label_Synchronised.Size = New System.Drawing.Size(218, 29)
        Me.PAR_Label_Synchronised.TabIndex = 90
        Me.PAR_Label_Synchronised.Text = "Not Synchronized"
        '
        'PAR_Combo_ModbusBaudrate
        '
        Me.PAR_Combo_ModbusBaudrate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PAR_Combo_ModbusBaudrate.FormattingEnabled = True
        Me.PAR_Combo_ModbusBaudrate.Location = New System.Drawing.Point(151, 265)
        Me.PAR_Combo_ModbusBaudrate.Name = "PAR_Combo_ModbusBaudrate"
        Me.PAR_Combo_ModbusBaudrate.Size = New System.Drawing.Size(100, 21)
        Me.PAR_Combo_ModbusBaudrate.TabIndex = 15
        '
        'PAR_Label_ModbusBaudrate
        '
        Me.PAR_Label_ModbusBaudrate.Location = New System.Drawing.Point(39, 260)
        Me.PAR_Label_ModbusBaudrate.Name = "PAR_Label_ModbusBaudrate"
        Me.PAR_Label_ModbusBaudrate.Size = New System.Drawing.Size(112, 28)
        Me.PAR_Label_ModbusBaudrate.TabIndex = 89
        Me.PAR_Label_ModbusBaudrate.Text = "ModBus Baudrate"
        Me.PAR_Label_ModbusBaudrate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PAR_Textbox_ModbusAddress
        '
        Me.PAR_Textbox_ModbusAddress.Location = New System.Drawing.Point(151, 240)
        Me.PAR_Textbox_ModbusAddress.Name = "PAR_Textbox_ModbusAddress"
        Me.PAR_Textbox_ModbusAddress.Size = New System.Drawing.Size(100, 20)
        Me.PAR_Textbox_ModbusAddress.TabIndex = 14
        '
        'PAR_Label_ModbusAddress
        '
        Me.PAR_Label_ModbusAddress.Location = New System.Drawing.Point(39, 235)
        Me.PAR_Label_ModbusAddress.Name = "PAR_Label_ModbusAddress"
        Me.PAR_Label_ModbusAddress.Size = New System.Drawing.Size(112, 28)
        Me.PAR_Label_ModbusAddress.TabIndex = 87
        Me.PAR_Label_ModbusAddress.Text = "Modbus Address"
        Me.PAR_Label_ModbusAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PAR_TextBox_SwitchDelayTime
        '
        Me.PAR_TextBox_SwitchDelayTime.Location = New System.Drawing.Point(429, 151)
        Me.PAR_TextBox_SwitchDelayTime.Name = "PAR_TextBox_SwitchDelayTime"
        Me.PAR_TextBox_SwitchDelayTime.Size = New System.Drawing.Size(100, 20)
        Me.PAR_TextBox_SwitchDelayTime.TabIndex = 13
        '
        'PAR_TextBox_TempAvgNr
        '
        Me.PAR_TextBox_TempAvgNr.Location = New System.Drawing.Point(151, 150)
        Me.PAR_TextBox_TempAvgNr.Name = "PAR_TextBox_TempAvgNr"
        Me.PAR_TextBox_TempAvgNr.Size = New System.Drawing.Size(100, 20)
        Me.PAR_TextBox_TempAvgNr.TabIndex = 5
        '
        'PAR_TextBox_SwitchOnLevel
        '
        Me.PAR_TextBox_SwitchOnLevel.Location = New System.Drawing.Point(429, 76)
        Me.PAR_TextBox_SwitchOnLevel.Name = "PAR_TextBox_SwitchOnLevel"
        Me.PAR_TextBox_SwitchOnLevel.Size = New System.Drawing.Size(100, 20)
        Me.PAR_TextBox_SwitchOnLevel.TabIndex = 10
        '
        'PAR_TextBox_SwitchOffLevel
        '
        Me.PAR_TextBox_SwitchOffLevel.Location = New System.Drawing.Point(429, 100)
        Me.PAR_TextBox_SwitchOffLevel.Name = "PAR_TextBox_SwitchOffLevel"
        Me.PAR_TextBox_SwitchOffLevel.Size = New System.Drawing.Size(100, 20)
        Me.PAR_TextBox_SwitchOffLevel.TabIndex = 11
        '
        'PAR_TextBox_CurrentloopMin
        '
        Me.PAR_TextBox_CurrentloopMin.Location = New System.Drawing.Point(429, 265)
        Me.PAR_TextBox_CurrentloopMin.Name = "PAR_TextBox_CurrentloopMin"
        Me.PAR_TextBox_CurrentloopMin.Size = New System.Drawing.Size(100, 20)
        Me.PAR_TextBox_CurrentloopMin.TabIndex = 7
        '
        'PAR_TextBox_CurrentloopMax
        '
        Me.PAR_TextBox_CurrentloopMax.Location = New System.Drawing.Point(429, 290)
        Me.PAR_TextBox_CurrentloopMax.Name = "PAR_TextBox_CurrentloopMax"
        Me.PAR_TextBox_CurrentloopMax.Size = New System.Drawing.Size(100, 20)
        Me.PAR_TextBox_CurrentloopMax.TabIndex = 8
        '
        'PAR_TextBox_CurrentloopFail
        '
        Me.PAR_TextBox_CurrentloopFail.Location = New System.Drawing.Point(429, 315)
        Me.PAR_TextBox_CurrentloopFail.Name = "PAR_TextBox_CurrentloopFail"
        Me.PAR_TextBox_CurrentloopFail.Size = New System.Drawing.Size(100, 20)
        Me.PAR_TextBox_CurrentloopFail.TabIndex = 9
        '
        'PAR_TextBox_Unit0AvgNr
        '
        Me.PAR_TextBox_Unit0AvgNr.Location = New System.Drawing.Point(151, 125)
        Me.PAR_TextBox_Unit0AvgNr.Name = "PAR_TextBox_Unit0AvgNr"
        Me.PAR_TextBox_Unit0AvgNr.Size = New System.Drawing.Size(100, 20)
        Me.PAR_TextBox_Unit0AvgNr.TabIndex = 2
        '
        'PAR_Label_SwitchDelayTime
        '
        Me.PAR_Label_SwitchDelayTime.Location = New System.Drawing.Point(314, 145)
        Me.PAR_Label_SwitchDelayTime.Name = "PAR_Label_SwitchDelayTime"
        Me.PAR_Label_SwitchDelayTime.Size = New System.Drawing.Size(112, 28)
        Me.PAR_Label_SwitchDelayTime.TabIndex = 85
        Me.PAR_Label_SwitchDelayTime.Text = "Switch Delay Time"
        Me.PAR_Label_SwitchDelayTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PAR_Combo_SwitchFunction
        '
        Me.PAR_Combo_SwitchFunction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PAR_Combo_SwitchFunction.Location = New System.Drawing.Point(429, 124)
        Me.PAR_Combo_SwitchFunction.Name = "PAR_Combo_SwitchFunction"
        Me.PAR_Combo_SwitchFunction.Size = New System.Drawing.Size(100, 21)
        Me.PAR_Combo_SwitchFunction.TabIndex = 12
        '
        'PAR_Button_RefreshValues
        '
        Me.PAR_Button_RefreshValues.CausesValidation = False
        Me.PAR_Button_RefreshValues.Location = New System.Drawing.Point(603, 75)
        Me.PAR_Button_RefreshValues.Name = "PAR_Button_RefreshValues"
        Me.PAR_Button_RefreshValues.Size = New System.Drawing.Size(100, 60)
        Me.PAR_Button_RefreshValues.TabIndex = 15
        Me.PAR_Button_RefreshValues.Text = "Refresh values from sensor"
        Me.PAR_Button_RefreshValues.UseVisualStyleBackColor = True
        '
        'PAR_Combo_CurrentloopMode
        '
        Me.PAR_Combo_CurrentloopMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PAR_Combo_CurrentloopMode.FormattingEnabled = True
        Me.PAR_Combo_CurrentloopMode.Location = New System.Drawing.Point(429, 240)
        Me.PAR_Combo_CurrentloopMode.Name = "PAR_Combo_CurrentloopMode"
        Me.PAR_Combo_CurrentloopMode.Size = New System.Drawing.Size(100, 21)
        Me.PAR_Combo_CurrentloopMode.TabIndex = 6
        '
        'PAR_Combo_ActiveUnit
        '
        Me.PAR_Combo_ActiveUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PAR_Combo_ActiveUnit.FormattingEnabled = True
        Me.PAR_Combo_ActiveUnit.Location = New System.Drawing.Point(151, 75)
        Me.PAR_Combo_ActiveUnit.Name = "PAR_Combo_ActiveUnit"
        Me.PAR_Combo_ActiveUnit.Size = New System.Drawing.Size(100, 21)
        Me.PAR_Combo_ActiveUnit.TabIndex = 0
        '
        'PAR_Button_SaveValues
        '
        Me.PAR_Button_SaveValues.Location = New System.Drawing.Point(603, 209)
        Me.PAR_Button_SaveValues.Name = "PAR_Button_SaveValues"
        Me.PAR_Button_SaveValues.Size = New System.Drawing.Size(100, 60)
        Me.PAR_Button_SaveValues.TabIndex = 18
        Me.PAR_Button_SaveValues.Text = "Save Values to Sensor"
        Me.PAR_Button_SaveValues.UseVisualStyleBackColor = True
        '
        'PAR_Label_SwitchFunction
        '
        Me.PAR_Label_SwitchFunction.Location = New System.Drawing.Point(314, 120)
        Me.PAR_Label_SwitchFunction.Name = "PAR_Label_SwitchFunction"
        Me.PAR_Label_SwitchFunction.Size = New System.Drawing.Size(112, 28)
        Me.PAR_Label_SwitchFunction.TabIndex = 79
        Me.PAR_Label_SwitchFunction.Text = "SwitchFunction"
        Me.PAR_Label_SwitchFunction.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PAR_Label_CurrentloopMode
        '
        Me.PAR_Label_CurrentloopMode.Location = New System.Drawing.Point(292, 235)
        Me.PAR_Label_CurrentloopMode.Name = "PAR_Label_CurrentloopMode"
        Me.PAR_Label_CurrentloopMode.Size = New System.Drawing.Size(135, 28)
        Me.PAR_Label_CurrentloopMode.TabIndex = 76
        Me.PAR_Label_CurrentloopMode.Text = "CurrentLoopMode"
        Me.PAR_Label_CurrentloopMode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PAR_Label_CurrentloopMin
        '
        Me.PAR_Label_CurrentloopMin.Location = New System.Drawing.Point(292, 260)
        Me.PAR_Label_CurrentloopMin.Name = "PAR_Label_CurrentloopMin"
        Me.PAR_Label_CurrentloopMin.Size = New System.Drawing.Size(135, 28)
        Me.PAR_Label_CurrentloopMin.TabIndex = 74
        Me.PAR_Label_CurrentloopMin.Text = "CurrentLoop MinValue"
        Me.PAR_Label_CurrentloopMin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PAR_Label_CurrentloopMax
        '
        Me.PAR_Label_CurrentloopMax.Location = New System.Drawing.Point(292, 285)
        Me.PAR_Label_CurrentloopMax.Name = "PAR_Label_CurrentloopMax"
        Me.PAR_Label_CurrentloopMax.Size = New System.Drawing.Size(135, 28)
        Me.PAR_Label_CurrentloopMax.TabIndex = 71
        Me.PAR_Label_CurrentloopMax.Text = "CurrentLoop MaxValue"
        Me.PAR_Label_CurrentloopMax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PAR_Label_CurrentloopFail
        '
        Me.PAR_Label_CurrentloopFail.Location = New System.Drawing.Point(292, 310)

    End Sub

End Class

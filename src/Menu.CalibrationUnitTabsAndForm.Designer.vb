Partial Class Menu
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeCalibrationUnitTabsAndForm()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Menu))
        Me.FS_CalUnit0_Label_Cur_Temp_Unit.Size = New System.Drawing.Size(17, 17)
        Me.FS_CalUnit0_Label_Cur_Temp_Unit.TabIndex = 103
        Me.FS_CalUnit0_Label_Cur_Temp_Unit.Text = "°C"
        Me.FS_CalUnit0_Label_Cur_Temp_Unit.UseCompatibleTextRendering = True
        '
        'FS_CalUnit0_Label_Cur_Temp
        '
        Me.FS_CalUnit0_Label_Cur_Temp.Location = New System.Drawing.Point(538, 197)
        Me.FS_CalUnit0_Label_Cur_Temp.Name = "FS_CalUnit0_Label_Cur_Temp"
        Me.FS_CalUnit0_Label_Cur_Temp.Size = New System.Drawing.Size(100, 30)
        Me.FS_CalUnit0_Label_Cur_Temp.TabIndex = 102
        Me.FS_CalUnit0_Label_Cur_Temp.Text = "Current Temperature:"
        Me.FS_CalUnit0_Label_Cur_Temp.UseCompatibleTextRendering = True
        '
        'FS_CalUnit0_TextBox_Cur_Temp
        '
        Me.FS_CalUnit0_TextBox_Cur_Temp.Location = New System.Drawing.Point(644, 203)
        Me.FS_CalUnit0_TextBox_Cur_Temp.Name = "FS_CalUnit0_TextBox_Cur_Temp"
        Me.FS_CalUnit0_TextBox_Cur_Temp.ReadOnly = True
        Me.FS_CalUnit0_TextBox_Cur_Temp.Size = New System.Drawing.Size(40, 20)
        Me.FS_CalUnit0_TextBox_Cur_Temp.TabIndex = 101
        '
        'FS_CalUnit0_Button_SetTemp
        '
        Me.FS_CalUnit0_Button_SetTemp.Location = New System.Drawing.Point(538, 227)
        Me.FS_CalUnit0_Button_SetTemp.Name = "FS_CalUnit0_Button_SetTemp"
        Me.FS_CalUnit0_Button_SetTemp.Size = New System.Drawing.Size(100, 27)
        Me.FS_CalUnit0_Button_SetTemp.TabIndex = 100
        Me.FS_CalUnit0_Button_SetTemp.Text = "Set Temperature"
        Me.FS_CalUnit0_Button_SetTemp.UseVisualStyleBackColor = True
        '
        'FS_CalUnit0_Button_RefreshValues
        '
        Me.FS_CalUnit0_Button_RefreshValues.CausesValidation = False
        Me.FS_CalUnit0_Button_RefreshValues.Location = New System.Drawing.Point(397, 220)
        Me.FS_CalUnit0_Button_RefreshValues.Name = "FS_CalUnit0_Button_RefreshValues"
        Me.FS_CalUnit0_Button_RefreshValues.Size = New System.Drawing.Size(100, 60)
        Me.FS_CalUnit0_Button_RefreshValues.TabIndex = 2
        Me.FS_CalUnit0_Button_RefreshValues.Text = "Refresh values from sensor"
        Me.FS_CalUnit0_Button_RefreshValues.UseVisualStyleBackColor = True
        '
        'FS_CalUnit0_Button_SaveValues
        '
        Me.FS_CalUnit0_Button_SaveValues.Location = New System.Drawing.Point(397, 289)
        Me.FS_CalUnit0_Button_SaveValues.Name = "FS_CalUnit0_Button_SaveValues"
        Me.FS_CalUnit0_Button_SaveValues.Size = New System.Drawing.Size(100, 60)
        Me.FS_CalUnit0_Button_SaveValues.TabIndex = 3
        Me.FS_CalUnit0_Button_SaveValues.Text = "Save Values to Sensor"
        Me.FS_CalUnit0_Button_SaveValues.UseVisualStyleBackColor = True
        '
        'FS_CALUnit0_Label_Synchronised
        '
        Me.FS_CALUnit0_Label_Synchronised.AutoSize = True
        Me.FS_CALUnit0_Label_Synchronised.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FS_CALUnit0_Label_Synchronised.Location = New System.Drawing.Point(392, 388)
        Me.FS_CALUnit0_Label_Synchronised.Name = "FS_CALUnit0_Label_Synchronised"
        Me.FS_CALUnit0_Label_Synchronised.Size = New System.Drawing.Size(218, 29)
        Me.FS_CALUnit0_Label_Synchronised.TabIndex = 99
        Me.FS_CALUnit0_Label_Synchronised.Text = "Not Synchronized"
        '
        'FS_CalUnit0_Label_Cur_Off_Value_Unit
        '
        Me.FS_CalUnit0_Label_Cur_Off_Value_Unit.AutoSize = True
        Me.FS_CalUnit0_Label_Cur_Off_Value_Unit.Location = New System.Drawing.Point(645, 48)
        Me.FS_CalUnit0_Label_Cur_Off_Value_Unit.Name = "FS_CalUnit0_Label_Cur_Off_Value_Unit"
        Me.FS_CalUnit0_Label_Cur_Off_Value_Unit.Size = New System.Drawing.Size(0, 13)
        Me.FS_CalUnit0_Label_Cur_Off_Value_Unit.TabIndex = 91
        '
        'FS_CalUnit0_Label_Cur_On_Value_Unit
        '
        Me.FS_CalUnit0_Label_Cur_On_Value_Unit.AutoSize = True
        Me.FS_CalUnit0_Label_Cur_On_Value_Unit.Location = New System.Drawing.Point(645, 23)
        Me.FS_CalUnit0_Label_Cur_On_Value_Unit.Name = "FS_CalUnit0_Label_Cur_On_Value_Unit"
        Me.FS_CalUnit0_Label_Cur_On_Value_Unit.Size = New System.Drawing.Size(0, 13)
        Me.FS_CalUnit0_Label_Cur_On_Value_Unit.TabIndex = 90
        '
        'FS_CalUnit0_Label_Raw_Value_Unit
        '
        Me.FS_CalUnit0_Label_Raw_Value_Unit.AutoSize = True
        Me.FS_CalUnit0_Label_Raw_Value_Unit.Location = New System.Drawing.Point(367, 38)
        Me.FS_CalUnit0_Label_Raw_Value_Unit.Name = "FS_CalUnit0_Label_Raw_Value_Unit"
        Me.FS_CalUnit0_Label_Raw_Value_Unit.Size = New System.Drawing.Size(32, 13)
        Me.FS_CalUnit0_Label_Raw_Value_Unit.TabIndex = 89
        Me.FS_CalUnit0_Label_Raw_Value_Unit.Text = "Unit0"
        '
        'FS_CalUnit0_Label_Cur_Off_Value
        '
        Me.FS_CalUnit0_Label_Cur_Off_Value.Location = New System.Drawing.Point(412, 48)
        Me.FS_CalUnit0_Label_Cur_Off_Value.Name = "FS_CalUnit0_Label_Cur_Off_Value"
        Me.FS_CalUnit0_Label_Cur_Off_Value.Size = New System.Drawing.Size(121, 17)
        Me.FS_CalUnit0_Label_Cur_Off_Value.TabIndex = 88
        Me.FS_CalUnit0_Label_Cur_Off_Value.Text = "Current Off Value"
        Me.FS_CalUnit0_Label_Cur_Off_Value.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FS_CalUnit0_TextBox_CurOffValue
        '
        Me.FS_CalUnit0_TextBox_CurOffValue.Location = New System.Drawing.Point(539, 46)
        Me.FS_CalUnit0_TextBox_CurOffValue.Name = "FS_CalUnit0_TextBox_CurOffValue"
        Me.FS_CalUnit0_TextBox_CurOffValue.ReadOnly = True
        Me.FS_CalUnit0_TextBox_CurOffValue.Size = New System.Drawing.Size(100, 20)
        Me.FS_CalUnit0_TextBox_CurOffValue.TabIndex = 87
        '
        'FS_CalUnit0_Label_Cur_On_Value
        '
        Me.FS_CalUnit0_Label_Cur_On_Value.Location = New System.Drawing.Point(409, 23)
        Me.FS_CalUnit0_Label_Cur_On_Value.Name = "FS_CalUnit0_Label_Cur_On_Value"
        Me.FS_CalUnit0_Label_Cur_On_Value.Size = New System.Drawing.Size(124, 17)
        Me.FS_CalUnit0_Label_Cur_On_Value.TabIndex = 86
        Me.FS_CalUnit0_Label_Cur_On_Value.Text = "Current On Value"
        Me.FS_CalUnit0_Label_Cur_On_Value.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FS_CalUnit0_TextBox_CurOnValue
        '
        Me.FS_CalUnit0_TextBox_CurOnValue.Location = New System.Drawing.Point(539, 20)
        Me.FS_CalUnit0_TextBox_CurOnValue.Name = "FS_CalUnit0_TextBox_CurOnValue"
        Me.FS_CalUnit0_TextBox_CurOnValue.ReadOnly = True
        Me.FS_CalUnit0_TextBox_CurOnValue.Size = New System.Drawing.Size(100, 20)
        Me.FS_CalUnit0_TextBox_CurOnValue.TabIndex = 85
        '
        'FS_CalUnit0_Button_Zero
        '
        Me.FS_CalUnit0_Button_Zero.Location = New System.Drawing.Point(538, 94)
        Me.FS_CalUnit0_Button_Zero.Name = "FS_CalUnit0_Button_Zero"
        Me.FS_CalUnit0_Button_Zero.Size = New System.Drawing.Size(100, 34)
        Me.FS_CalUnit0_Button_Zero.TabIndex = 84
        Me.FS_CalUnit0_Button_Zero.Text = "Zero calibration (Demiwater)"
        Me.FS_CalUnit0_Button_Zero.UseVisualStyleBackColor = True
        '
        'FS_CalUnit0_Label_Raw_Value
        '
        Me.FS_CalUnit0_Label_Raw_Value.AutoSize = True
        Me.FS_CalUnit0_Label_Raw_Value.Location = New System.Drawing.Point(263, 14)
        Me.FS_CalUnit0_Label_Raw_Value.Name = "FS_CalUnit0_Label_Raw_Value"
        Me.FS_CalUnit0_Label_Raw_Value.Size = New System.Drawing.Size(100, 17)
        Me.FS_CalUnit0_Label_Raw_Value.TabIndex = 83
        Me.FS_CalUnit0_Label_Raw_Value.Text = "Current Raw Value"
        Me.FS_CalUnit0_Label_Raw_Value.UseCompatibleTextRendering = True
        '
        'FS_CalUnit0_TextBox_CurRawValue
        '
        Me.FS_CalUnit0_TextBox_CurRawValue.Location = New System.Drawing.Point(263, 35)
        Me.FS_CalUnit0_TextBox_CurRawValue.Name = "FS_CalUnit0_TextBox_CurRawValue"
        Me.FS_CalUnit0_TextBox_CurRawValue.ReadOnly = True
        Me.FS_CalUnit0_TextBox_CurRawValue.Size = New System.Drawing.Size(100, 20)
        Me.FS_CalUnit0_TextBox_CurRawValue.TabIndex = 82
        '
        'FS_CalUnit0_DataGridView
        '
        Me.FS_CalUnit0_DataGridView.AllowUserToAddRows = False
        Me.FS_CalUnit0_DataGridView.AllowUserToDeleteRows = False
        Me.FS_CalUnit0_DataGridView.AllowUserToResizeColumns = False
        Me.FS_CalUnit0_DataGridView.AllowUserToResizeRows = False
        Me.FS_CalUnit0_DataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.FS_CalUnit0_DataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CalPoint, Me.Unit0CalVal, Me.Unit0RawVal})
        Me.FS_CalUnit0_DataGridView.Location = New System.Drawing.Point(33, 96)
        Me.FS_CalUnit0_DataGridView.Name = "FS_CalUnit0_DataGridView"
        Me.FS_CalUnit0_DataGridView.RowHeadersVisible = False
        Me.FS_CalUnit0_DataGridView.Size = New System.Drawing.Size(330, 271)
        Me.FS_CalUnit0_DataGridView.TabIndex = 1
        '
        'CalPoint
        '
        Me.CalPoint.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.CalPoint.HeaderText = "Calibration Point"
        Me.CalPoint.MinimumWidth = 60
        Me.CalPoint.Name = "CalPoint"
        Me.CalPoint.ReadOnly = True
        Me.CalPoint.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CalPoint.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CalPoint.Width = 60
        '
        'Unit0CalVal
        '
        Me.Unit0CalVal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.Unit0CalVal.HeaderText = "Calibrated Unit0 Value"
        Me.Unit0CalVal.MinimumWidth = 95
        Me.Unit0CalVal.Name = "Unit0CalVal"
        Me.Unit0CalVal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Unit0CalVal.Width = 95
        '
        'Unit0RawVal
        '
        Me.Unit0RawVal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.Unit0RawVal.HeaderText = "Raw Unit0 Value"
        Me.Unit0RawVal.MinimumWidth = 95
        Me.Unit0RawVal.Name = "Unit0RawVal"
        Me.Unit0RawVal.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Unit0RawVal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Unit0RawVal.Width = 95
        '
        'FS_CalUnit0_Label_NrOfPoints
        '
        Me.FS_CalUnit0_Label_NrOfPoints.Location = New System.Drawing.Point(33, 15)
        Me.FS_CalUnit0_Label_NrOfPoints.Name = "FS_CalUnit0_Label_NrOfPoints"
        Me.FS_CalUnit0_Label_NrOfPoints.Size = New System.Drawing.Size(171, 21)
        Me.FS_CalUnit0_Label_NrOfPoints.TabIndex = 34
        Me.FS_CalUnit0_Label_NrOfPoints.Text = "Nr of Calibration points"
        Me.FS_CalUnit0_Label_NrOfPoints.UseCompatibleTextRendering = True
        '
        'FS_CalUnit0_NumericUpDown_NrOfPoints
        '
        Me.FS_CalUnit0_NumericUpDown_NrOfPoints.AccessibleDescription = ""
        Me.FS_CalUnit0_NumericUpDown_NrOfPoints.AccessibleName = ""
        Me.FS_CalUnit0_NumericUpDown_NrOfPoints.Location = New System.Drawing.Point(33, 36)
        Me.FS_CalUnit0_NumericUpDown_NrOfPoints.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.FS_CalUnit0_NumericUpDown_NrOfPoints.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.FS_CalUnit0_NumericUpDown_NrOfPoints.Name = "FS_CalUnit0_NumericUpDown_NrOfPoints"
        Me.FS_CalUnit0_NumericUpDown_NrOfPoints.Size = New System.Drawing.Size(44, 20)
        Me.FS_CalUnit0_NumericUpDown_NrOfPoints.TabIndex = 0
        Me.FS_CalUnit0_NumericUpDown_NrOfPoints.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'TabFSCalibrationUnit1
        '
        Me.TabFSCalibrationUnit1.Controls.Add(Me.FS_CALUnit1_Label_ErrorMessage)
        Me.TabFSCalibrationUnit1.Controls.Add(Me.FS_CalUnit1_Button_RefreshValues)
        Me.TabFSCalibrationUnit1.Controls.Add(Me.FS_CalUnit1_Button_SaveValues)
        Me.TabFSCalibrationUnit1.Controls.Add(Me.FS_CALUnit1_Label_Synchronised)
        Me.TabFSCalibrationUnit1.Controls.Add(Me.FS_CalUnit1_Label_Raw_Value_Unit)
        Me.TabFSCalibrationUnit1.Controls.Add(Me.FS_CalUnit1_Label_CalUnit0_Value)
        Me.TabFSCalibrationUnit1.Controls.Add(Me.FS_CalUnit1_TextBox_CalUnit0_Value)
        Me.TabFSCalibrationUnit1.Controls.Add(Me.FS_CalUnit1_DataGridView)
        Me.TabFSCalibrationUnit1.Controls.Add(Me.FS_CalUnit1_Label_NrOfPoints)
        Me.TabFSCalibrationUnit1.Controls.Add(Me.FS_CalUnit1_NumericUpDown_NrOfPoints)
        Me.TabFSCalibrationUnit1.Location = New System.Drawing.Point(4, 22)
        Me.TabFSCalibrationUnit1.Name = "TabFSCalibrationUnit1"
        Me.TabFSCalibrationUnit1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabFSCalibrationUnit1.Size = New System.Drawing.Size(746, 429)
        Me.TabFSCalibrationUnit1.TabIndex = 2
        Me.TabFSCalibrationUnit1.Text = "Adjustment Unit1"
        Me.TabFSCalibrationUnit1.UseVisualStyleBackColor = True
        '
        'FS_CALUnit1_Label_ErrorMessage
        '
        Me.FS_CALUnit1_Label_ErrorMessage.Cursor = System.Windows.Forms.Cursors.Default
        Me.FS_CALUnit1_Label_ErrorMessage.ForeColor = System.Drawing.Color.Red
        Me.FS_CALUnit1_Label_ErrorMessage.Location = New System.Drawing.Point(31, 356)
        Me.FS_CALUnit1_Label_ErrorMessage.Name = "FS_CALUnit1_Label_ErrorMessage"
        Me.FS_CALUnit1_Label_ErrorMessage.Size = New System.Drawing.Size(332, 70)
        Me.FS_CALUnit1_Label_ErrorMessage.TabIndex = 113
        '
        'FS_CalUnit1_Button_RefreshValues
        '
        Me.FS_CalUnit1_Button_RefreshValues.CausesValidation = False
        Me.FS_CalUnit1_Button_RefreshValues.Location = New System.Drawing.Point(416, 179)
        Me.FS_CalUnit1_Button_RefreshValues.Name = "FS_CalUnit1_Button_RefreshValues"
        Me.FS_CalUnit1_Button_RefreshValues.Size = New System.Drawing.Size(100, 60)
        Me.FS_CalUnit1_Button_RefreshValues.TabIndex = 2
        Me.FS_CalUnit1_Button_RefreshValues.Text = "Refresh values from sensor"
        Me.FS_CalUnit1_Button_RefreshValues.UseVisualStyleBackColor = True
        '
        'FS_CalUnit1_Button_SaveValues
        '
        Me.FS_CalUnit1_Button_SaveValues.Location = New System.Drawing.Point(416, 264)
        Me.FS_CalUnit1_Button_SaveValues.Name = "FS_CalUnit1_Button_SaveValues"
        Me.FS_CalUnit1_Button_SaveValues.Size = New System.Drawing.Size(100, 60)
        Me.FS_CalUnit1_Button_SaveValues.TabIndex = 3
        Me.FS_CalUnit1_Button_SaveValues.Text = "Save Values to Sensor"
        Me.FS_CalUnit1_Button_SaveValues.UseVisualStyleBackColor = True
        '
        'FS_CALUnit1_Label_Synchronised
        '
        Me.FS_CALUnit1_Label_Synchronised.AutoSize = True
        Me.FS_CALUnit1_Label_Synchronised.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FS_CALUnit1_Label_Synchronised.Location = New System.Drawing.Point(411, 347)
        Me.FS_CALUnit1_Label_Synchronised.Name = "FS_CALUnit1_Label_Synchronised"
        Me.FS_CALUnit1_Label_Synchronised.Size = New System.Drawing.Size(218, 29)
        Me.FS_CALUnit1_Label_Synchronised.TabIndex = 99
        Me.FS_CALUnit1_Label_Synchronised.Text = "Not Synchronized"
        '
        'FS_CalUnit1_Label_Raw_Value_Unit
        '
        Me.FS_CalUnit1_Label_Raw_Value_Unit.AutoSize = True
        Me.FS_CalUnit1_Label_Raw_Value_Unit.Location = New System.Drawing.Point(367, 38)
        Me.FS_CalUnit1_Label_Raw_Value_Unit.Name = "FS_CalUnit1_Label_Raw_Value_Unit"
        Me.FS_CalUnit1_Label_Raw_Value_Unit.Size = New System.Drawing.Size(32, 13)
        Me.FS_CalUnit1_Label_Raw_Value_Unit.TabIndex = 95
        Me.FS_CalUnit1_Label_Raw_Value_Unit.Text = "Unit0"
        '
        'FS_CalUnit1_Label_CalUnit0_Value
        '
        Me.FS_CalUnit1_Label_CalUnit0_Value.AutoSize = True
        Me.FS_CalUnit1_Label_CalUnit0_Value.Location = New System.Drawing.Point(263, 14)
        Me.FS_CalUnit1_Label_CalUnit0_Value.Name = "FS_CalUnit1_Label_CalUnit0_Value"
        Me.FS_CalUnit1_Label_CalUnit0_Value.Size = New System.Drawing.Size(118, 17)
        Me.FS_CalUnit1_Label_CalUnit0_Value.TabIndex = 94
        Me.FS_CalUnit1_Label_CalUnit0_Value.Text = "Calibrated Unit0 Value"
        Me.FS_CalUnit1_Label_CalUnit0_Value.UseCompatibleTextRendering = True
        '
        'FS_CalUnit1_TextBox_CalUnit0_Value
        '
        Me.FS_CalUnit1_TextBox_CalUnit0_Value.Location = New System.Drawing.Point(263, 35)
        Me.FS_CalUnit1_TextBox_CalUnit0_Value.Name = "FS_CalUnit1_TextBox_CalUnit0_Value"
        Me.FS_CalUnit1_TextBox_CalUnit0_Value.ReadOnly = True
        Me.FS_CalUnit1_TextBox_CalUnit0_Value.Size = New System.Drawing.Size(100, 20)
        Me.FS_CalUnit1_TextBox_CalUnit0_Value.TabIndex = 93
        '
        'FS_CalUnit1_DataGridView
        '
        Me.FS_CalUnit1_DataGridView.AllowUserToAddRows = False
        Me.FS_CalUnit1_DataGridView.AllowUserToDeleteRows = False
        Me.FS_CalUnit1_DataGridView.AllowUserToResizeColumns = False
        Me.FS_CalUnit1_DataGridView.AllowUserToResizeRows = False
        Me.FS_CalUnit1_DataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.FS_CalUnit1_DataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Unit1CalPoint, Me.Unit1CalVal, Me.Unit1RawVal})
        Me.FS_CalUnit1_DataGridView.Location = New System.Drawing.Point(33, 76)
        Me.FS_CalUnit1_DataGridView.Name = "FS_CalUnit1_DataGridView"
        Me.FS_CalUnit1_DataGridView.RowHeadersVisible = False
        Me.FS_CalUnit1_DataGridView.Size = New System.Drawing.Size(330, 277)
        Me.FS_CalUnit1_DataGridView.TabIndex = 1
        '
        'Unit1CalPoint
        '
        Me.Unit1CalPoint.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.Unit1CalPoint.HeaderText = "Calibration Point"
        Me.Unit1CalPoint.MinimumWidth = 60
        Me.Unit1CalPoint.Name = "Unit1CalPoint"
        Me.Unit1CalPoint.ReadOnly = True
        Me.Unit1CalPoint.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Unit1CalPoint.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Unit1CalPoint.Width = 60
        '
        'Unit1CalVal
        '
        Me.Unit1CalVal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.Unit1CalVal.HeaderText = "Calibrated Unit1 Value"
        Me.Unit1CalVal.MinimumWidth = 95
        Me.Unit1CalVal.Name = "Unit1CalVal"
        Me.Unit1CalVal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Unit1CalVal.Width = 95
        '
        'Unit1RawVal
        '
        Me.Unit1RawVal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.Unit1RawVal.HeaderText = "Calibrated Unit0 Value"
        Me.Unit1RawVal.MinimumWidth = 95
        Me.Unit1RawVal.Name = "Unit1RawVal"
        Me.Unit1RawVal.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Unit1RawVal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Unit1RawVal.Width = 95
        '
        'FS_CalUnit1_Label_NrOfPoints
        '
        Me.FS_CalUnit1_Label_NrOfPoints.AutoSize = True
        Me.FS_CalUnit1_Label_NrOfPoints.Location = New System.Drawing.Point(33, 15)
        Me.FS_CalUnit1_Label_NrOfPoints.Name = "FS_CalUnit1_Label_NrOfPoints"
        Me.FS_CalUnit1_Label_NrOfPoints.Size = New System.Drawing.Size(119, 17)
        Me.FS_CalUnit1_Label_NrOfPoints.TabIndex = 92
        Me.FS_CalUnit1_Label_NrOfPoints.Text = "Nr of Calibration points"
        Me.FS_CalUnit1_Label_NrOfPoints.UseCompatibleTextRendering = True
        '
        'FS_CalUnit1_NumericUpDown_NrOfPoints
        '
        Me.FS_CalUnit1_NumericUpDown_NrOfPoints.AccessibleDescription = ""
        Me.FS_CalUnit1_NumericUpDown_NrOfPoints.AccessibleName = ""
        Me.FS_CalUnit1_NumericUpDown_NrOfPoints.Location = New System.Drawing.Point(33, 36)
        Me.FS_CalUnit1_NumericUpDown_NrOfPoints.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.FS_CalUnit1_NumericUpDown_NrOfPoints.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.FS_CalUnit1_NumericUpDown_NrOfPoints.Name = "FS_CalUnit1_NumericUpDown_NrOfPoints"
        Me.FS_CalUnit1_NumericUpDown_NrOfPoints.Size = New System.Drawing.Size(44, 20)
        Me.FS_CalUnit1_NumericUpDown_NrOfPoints.TabIndex = 0
        Me.FS_CalUnit1_NumericUpDown_NrOfPoints.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Main_Panel_Help
        '
        Me.Main_Panel_Help.BackColor = System.Drawing.SystemColors.Control
        Me.Main_Panel_Help.Controls.Add(Me.Main_Label_Help)
        Me.Main_Panel_Help.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Main_Panel_Help.Location = New System.Drawing.Point(3, 550)
        Me.Main_Panel_Help.Margin = New System.Windows.Forms.Padding(0)
        Me.Main_Panel_Help.Name = "Main_Panel_Help"
        Me.Main_Panel_Help.Size = New System.Drawing.Size(816, 20)
        Me.Main_Panel_Help.TabIndex = 6
        '
        'Main_Label_Help
        '
        Me.Main_Label_Help.Location = New System.Drawing.Point(9, 3)
        Me.Main_Label_Help.Margin = New System.Windows.Forms.Padding(3)
        Me.Main_Label_Help.Name = "Main_Label_Help"
        Me.Main_Label_Help.Size = New System.Drawing.Size(76, 14)
        Me.Main_Label_Help.TabIndex = 5
        Me.Main_Label_Help.Text = "F1 = Help"
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Menu
        '
        Me.AcceptButton = Me.GS_Button_Login
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.Background
        Me.ClientSize = New System.Drawing.Size(822, 573)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(830, 600)
        Me.Name = "Menu"
        Me.Text = "EXpert"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainTabControl.ResumeLayout(False)
        Me.TabMeasurement.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Measure_GroupBox_Offset.ResumeLayout(False)
        Me.Measure_GroupBox_Offset.PerformLayout()
        CType(Me.Grafiek, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.Measure_UpDown_TimeBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabGeneralSettings.ResumeLayout(False)
        Me.TabGeneralSettings.PerformLayout()
        Me.GS_GroupBox_Status.ResumeLayout(False)
        Me.GS_GroupBox_Status.PerformLayout()
        Me.GS_GroupBox_Warning.ResumeLayout(False)
        Me.GS_GroupBox_Warning.PerformLayout()
        Me.GS_GroupBox_Error.ResumeLayout(False)
        Me.GS_GroupBox_Error.PerformLayout()
        Me.GS_PanelBox_Error1.ResumeLayout(False)
        Me.GS_PanelBox_Error1.PerformLayout()
        Me.TabDataExport.ResumeLayout(False)
        Me.TabDataExport.PerformLayout()
        Me.DataExp_GroupBox.ResumeLayout(False)
        Me.DataExp_GroupBox.PerformLayout()
        Me.TabSensorID.ResumeLayout(False)
        Me.TabSensorID.PerformLayout()
        Me.TabCommSettings.ResumeLayout(False)
        Me.TabCommSettings.PerformLayout()
        Me.Com_Service_Panel.ResumeLayout(False)
        Me.Com_Service_Panel.PerformLayout()
        CType(Me.Com_Combo_ModBusAddress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCalibration.ResumeLayout(False)
        Me.TabCalibration.PerformLayout()
        CType(Me.CAL_DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CAL_NumericUpDown_NrOfPoints, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabParameters.ResumeLayout(False)
        Me.TabParameters.PerformLayout()
        Me.TabFactorySettings.ResumeLayout(False)
        Me.FactorySettingsTabControl.ResumeLayout(False)
        Me.TabFSSettings.ResumeLayout(False)
        Me.TabFSSettings.PerformLayout()
        Me.TabFSSave_Restore.ResumeLayout(False)
        Me.TabFSCalibrationUnit0.ResumeLayout(False)
        Me.TabFSCalibrationUnit0.PerformLayout()
        CType(Me.FS_CalUnit0_DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FS_CalUnit0_NumericUpDown_NrOfPoints, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabFSCalibrationUnit1.ResumeLayout(False)
        Me.TabFSCalibrationUnit1.PerformLayout()
        CType(Me.FS_CalUnit1_DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FS_CalUnit1_NumericUpDown_NrOfPoints, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Main_Panel_Help.ResumeLayout(False)
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

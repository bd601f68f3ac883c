' Handles the Modbus side of the main form: it opens and closes the serial connection, turns each
' finished read or write reply into updates of the register image and the tab pages, and reacts to
' login, calibration-grid and keyboard events. On connect it queues a full read and pumps messages
' until the queue that the timer empties is drained, checks the firmware version, and then enables
' the tabs. Read replies are stored in ModBusArray first. The request's start address then picks
' which controls to refresh, so a field only updates when a read begins at its exact start
' address. Disconnecting stops both timers before clearing the queue, and then resets the register
' image.
Imports System.IO.Ports
Imports System.ComponentModel
Imports System.Threading

Partial Public Class Menu
    Inherits System.Windows.Forms.Form

#Region "Menu General Functions"
    ''' <summary>
    ''' Any running measurement is stopped before the port closes. The selected port, log directory
    ''' and log file name are saved to user settings for the next start.
    ''' </summary>
    Private Sub Menu_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If GraphTimer.IsRunning Then
            Start_StopMeasurement()
        End If
        Comm.ClosePort()
        My.Settings.Comport = Com_Combo_Comport.SelectedItem
        My.Settings.LogDirectory = DataExp_TextBox_Directory.Text
        My.Settings.LogFile = DataExp_TextBox_Filename.Text
        My.Settings.Save()
    End Sub
#End Region


    ''' <summary>
    ''' Runs once for each finished read request. It copies Comm.RegisterArray into ModBusArray, or
    ''' unpacks it into access flags, then refreshes only the controls tied to RequestStartAddress.
    ''' </summary>
    Private Sub Handle_Read_Response()
        ' The reply is first marked as answered for the requested address range.
        KnownRequestAnswered(RequestStartAddress, RequestNrOfAddresses)

        For i As UInt32 = 0 To RequestNrOfAddresses - 1
            ' The choice is made once, from the start address, and holds for every register in the
            ' reply. A start below RI_ModbusAccess, or at or above the limit held in
            ' ModBusArray(UnitModbusOffset), stores every register as a plain value.
            If RequestStartAddress < RI_ModbusAccess Or RequestStartAddress >= ModBusArray(UnitModbusOffset).AsUShort Then
                ModBusArray(RequestStartAddress + i).AsUShort = Comm.RegisterArray(i)
            Else
                ' Each access register describes two addresses: its high byte covers address k*2
                ' and its low byte covers k*2+1, where k is the offset from RI_ModbusAccess. In
                ' each byte the low nibble gives read access, the high nibble gives write access
                ' (both masked to 0-7), and bit 7 is the writeable flag. Example: &H9A53 gives
                ' even read 2, write 1, writeable True, and odd read 3, write 5, writeable False.
                ModBusArray((RequestStartAddress - RI_ModbusAccess + i) * 2).ReadAccess = (Comm.RegisterArray(i) \ 256) Mod 16 And 7
                ModBusArray((RequestStartAddress - RI_ModbusAccess + i) * 2).WriteAccess = ((Comm.RegisterArray(i) \ 256) \ 16) And 7
                ModBusArray((RequestStartAddress - RI_ModbusAccess + i) * 2 + 1).ReadAccess = ((Comm.RegisterArray(i) Mod 256) Mod 16) And 7
                ModBusArray((RequestStartAddress - RI_ModbusAccess + i) * 2 + 1).WriteAccess = ((Comm.RegisterArray(i) Mod 256) \ 16) And 7
                ModBusArray((RequestStartAddress - RI_ModbusAccess + i) * 2).Writeable = (((Comm.RegisterArray(i) \ 256) And 128) = 128)
                ModBusArray((RequestStartAddress - RI_ModbusAccess + i) * 2 + 1).Writeable = (((Comm.RegisterArray(i) Mod 256) And 128) = 128)
                ' Called for every unpacked register, after both of its addresses have been set.
                SetSpecialRegisterAccess()
            End If
        Next

        ' A chart read moves the graph once and then clears the flag, so the next reply does not
        ' move it again.
        If RequestIsForChart Then
            MoveGrafiek()
            RequestIsForChart = False
        End If

        ' While the startup sequence runs, only the register image is updated and no control is
        ' touched. Select Case uses the first matching case, so the runtime offset-pointer case at
        ' the end only fires when no earlier address matches.
        If StartupSequence = False Then
            Select Case RequestStartAddress
                Case SensorUnits(0).Pointer
                    ' Only update CurrentValue in TabFSCalibrationUnit0 here, so not in each loop in Timer1_Elapsed
                    FS_CalUnit0_TextBox_CurRawValue.Text = Format(ModBusArray(Unit0ValueRaw.Pointer).AsShort / SensorUnits(0).Factor, "#0.000")
                    Select Case SensorType
                        Case PossibleBootloaderTypes.Reflection, PossibleBootloaderTypes.NTU
                            FS_CalUnit0_TextBox_CurOnValue.Text = Format(ModBusArray(RI_AmpOnRAW).AsShort, "#0")
                            FS_CalUnit0_TextBox_CurOffValue.Text = Format(ModBusArray(RI_AmpOffRAW).AsShort, "#0")
                        Case PossibleBootloaderTypes.Transmission
                            ' Transmission readings are stored as -1000 times a base-10 exponent.
                            ' A raw value of 2000 shows 10^-2 = 0.01.
                            FS_CalUnit0_TextBox_CurOnValue.Text = Format(10 ^ (ModBusArray(RI_ILight).AsUShort / -1000), "#0.0e0")
                            FS_CalUnit0_TextBox_CurOffValue.Text = Format(10 ^ (ModBusArray(RI_IDark).AsUShort / -1000), "#0.0e0")
                    End Select

                    ' When unit 1 has no base unit (-1), the raw unit 0 value is shown. Otherwise
                    ' the shown value is that base unit's register scaled by its own factor.
                    If SensorUnitsIsBasedOnUnitNr(1) = -1 Then
                        FS_CalUnit1_TextBox_CalUnit0_Value.Text = Format(ModBusArray(Unit0ValueRaw.Pointer).AsShort / SensorUnits(0).Factor, "#0.000")
                    Else
                        FS_CalUnit1_TextBox_CalUnit0_Value.Text = Format(ModBusArray(SensorUnits(CurrentBasedonUnitNumber).Pointer).AsShort / SensorUnits(CurrentBasedonUnitNumber).Factor, "#0.000")
                    End If

                    CAL_TextBox_CalUnit0_Value.Text = Format(ModBusArray(SensorUnits(0).Pointer).AsShort / SensorUnits(0).Factor, "#0.000")
                    FS_CalUnit0_TextBox_Cur_Temp.Text = ConstructFieldValue(PT1000Temp, ModBusArray(PT1000Temp.Pointer).AsShort)
                    FS_CalUnit0_TextBox_Cur_Analog.Text = ConstructFieldValue(CurrentLoopValue, ModBusArray(CurrentLoopValue.Pointer).AsUShort)
                    SetFaultIndicator()


                Case RI_ErrorWord
                    SetFaultIndicator()

                Case SensorID.Pointer
                    CheckSensorID()

                Case TechniveauID.Pointer
                    UpdateSensorIDFields()
                    TabSensorID.Refresh()
                    Me.Refresh()
                    Me.Text = My.Application.Info.AssemblyName & "    " & TranslateMessage("message043", ID_TextBox_SensorTypeNr_Current.Text, ID_TextBox_SensorSerieNr_Current.Text, ID_TextBox_SensorTagNr_Current.Text, Nothing, "", "")

                Case RI_CurAccessLevel
                    ' Shows the enum name for the register value. Tab pages are re-enabled only
                    ' when the level differs from the last one seen.
                    GS_TextBox_AccessLevel.Text = System.Enum.GetName(GetType(AccessLevelValue), ModBusArray(RI_CurAccessLevel).AsUShort)
                    If PreviousAccessLevel <> ModBusArray(RI_CurAccessLevel).AsUShort Then
                        PreviousAccessLevel = ModBusArray(RI_CurAccessLevel).AsUShort
                        EnableTabPages(True)
                    End If
                Case MODBUSAddressF.Pointer
                    UpdateSensorFSSettingsFields()
                    TabFSSettings.Refresh()
                Case MODBUSAddress.Pointer
                    UpdateSensorSettingsFields()
                    TabParameters.Refresh()
                Case CDUUnitFactor.Pointer
                    ' The register holds a power of ten. For 3 the factor is 1000 and the
                    ' precision is 2, or 3 when the extra-digit view bit is set.
                    SensorUnits(2).Factor = 10 ^ ModBusArray(CDUUnitFactor.Pointer).AsShort
                    SensorUnits(2).Precision = ModBusArray(CDUUnitFactor.Pointer).AsShort - 1
                    If viewsettingsBits(Enums.Viewsettingsbits.Extra_Digit) = True Then
                        SensorUnits(2).Precision += 1
                    End If

                    ' Trailing spaces are trimmed and "*" is appended to the unit name read from
                    ' the registers.
                    SensorUnits(2).unit = RegToString(CDUUnitName.Pointer, RI_CDUUnitName_Length).TrimEnd & "*"
                Case RI_AmpOnRAW
                    UpdateGeneralSettingsFields()
                    TabGeneralSettings.Update()
                    SetFaultIndicator()
                Case RI_Unit0CALPointsUsed
                    ' Point counts of 2 or less are shown as 2, so the grid always has at least
                    ' two rows. Setting Value can raise ValueChanged, which loads the grid with
                    ' False while this tab is selected, before the explicit load below.
                    If ModBusArray(RI_Unit0CALPointsUsed).AsUShort > 2 Then
                        FS_CalUnit0_NumericUpDown_NrOfPoints.Value = ModBusArray(RI_Unit0CALPointsUsed).AsUShort
                    Else
                        FS_CalUnit0_NumericUpDown_NrOfPoints.Value = 2
                    End If
                    Load_DataGrid(FS_CalUnit0_DataGridView, FS_CalUnit0_NumericUpDown_NrOfPoints.Value, RI_Unit0CALFrom1, FS_CALUnit0_Label_Synchronised, SensorUnits(0), FS_CALUnit0_Label_ErrorMessage, FS_CalUnit0_Button_SaveValues, True)
                Case RI_Unit1CALPointsUsed
                    If ModBusArray(RI_Unit1CALPointsUsed).AsUShort > 2 Then
                        FS_CalUnit1_NumericUpDown_NrOfPoints.Value = ModBusArray(RI_Unit1CALPointsUsed).AsUShort
                    Else
                        FS_CalUnit1_NumericUpDown_NrOfPoints.Value = 2
                    End If
                    Load_DataGrid(FS_CalUnit1_DataGridView, FS_CalUnit1_NumericUpDown_NrOfPoints.Value, RI_Unit1CALFrom1, FS_CALUnit1_Label_Synchronised, SensorUnits(1), FS_CALUnit1_Label_ErrorMessage, FS_CalUnit1_Button_SaveValues, True)
                Case RI_CDUCALPointsUsed
                    If ModBusArray(RI_CDUCALPointsUsed).AsUShort > 2 Then
                        CAL_NumericUpDown_NrOfPoints.Value = ModBusArray(RI_CDUCALPointsUsed).AsUShort
                    Else
                        CAL_NumericUpDown_NrOfPoints.Value = 2
                    End If
                    ' Load Calibration Pointer abbreviations into Calibration tabpage
                    CAL_TextBox_CDUUnit.Text = RegToString(CDUUnitName.Pointer, RI_CDUUnitName_Length)
                    CAL_TextBox_CDUUnitFactor.Text = ConstructFieldValue(CDUUnitFactor, ModBusArray(CDUUnitFactor.Pointer).AsShort)
                    Load_DataGrid(CAL_DataGridView, CAL_NumericUpDown_NrOfPoints.Value, RI_CDUCALFrom1, CAL_Label_Synchronised, SensorUnits(2), CAL_Label_ErrorMessage, CAL_Button_SaveValues, True)

                Case OffsetStatus.Pointer
                    ' The flag stays True only while the checkbox and tabs are set from the
                    ' register value. A nonzero offset disables all three calibration tabs.
                    MeasureTabHoldEvents = True
                    If ModBusArray(OffsetStatus.Pointer).AsShort = 0 Then
                        Measure_Label_Offset.Visible = False
                        Measure_CheckBox_OffsetOnOff.Checked = False
                        TabCalibration.Enabled = True
                        TabFSCalibrationUnit0.Enabled = True
                        TabFSCalibrationUnit1.Enabled = True
                    Else
                        Measure_Label_Offset.Visible = True
                        Measure_CheckBox_OffsetOnOff.Checked = True
                        TabCalibration.Enabled = False
                        TabFSCalibrationUnit0.Enabled = False
                        TabFSCalibrationUnit1.Enabled = False
                    End If
                    MeasureTabHoldEvents = False

                ' This case is evaluated at run time, from the unit that is currently selected.
                Case SensorUnitsOffsetPointer(CurrentUnitNumber)
                    Measure_TextBox_OffsetValue.Text = ConstructFieldValue(CurrentUnit, ModBusArray(SensorUnitsOffsetPointer(CurrentUnitNumber)).AsShort) & " " & CurrentUnit.unit

            End Select

        End If

    End Sub


    ''' <summary>
    ''' Reacts to confirmed writes whose start address needs a follow-up step. Other writes need no
    ''' action here.
    ''' </summary>
    Private Sub Handle_Write_Response()
        Select Case RequestStartAddress

            Case RI_Unit0CALPointsUsed
                ' The point-count box is made editable again once the device has confirmed the
                ' write.
                FS_CalUnit0_NumericUpDown_NrOfPoints.ReadOnly = False

            Case RI_RequestAccessLevel
                ' After an access-level request, the current level, the 100-register ID block and
                ' the request registers are read back in this order. Their replies refresh the
                ' access-level text, the ID fields and the title.
                ModbusQueue.Enqueue(New Request With {.RequestType = RequestTypeEnum.Read, .StartAddress = RI_CurAccessLevel, .Length_Value = 1})
                ModbusQueue.Enqueue(New Request With {.RequestType = RequestTypeEnum.Read, .StartAddress = TechniveauID.Pointer, .Length_Value = 100})
                ModbusQueue.Enqueue(New Request With {.RequestType = RequestTypeEnum.Read, .StartAddress = RI_RequestAccessLevel, .Length_Value = RI_RequestAccess_Length})
                ' Started after this timer tick: Mono's timer does not tick again while a tick runs,
                ' and the full read waits for the timer to empty the queue.
                BeginInvoke(New MethodInvoker(AddressOf GetAllSensorValues))

        End Select
    End Sub

    Private Sub Combo_Language_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GS_Combo_Language.SelectionChangeCommitted
        ' The choice is stored in settings before ChangeLanguage runs.
        My.Settings.Language = GS_Combo_Language.SelectedValue
        ChangeLanguage()
    End Sub

    Private Sub ConnectButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Com_Button_Connect.Click
        ' The UI switches to the connected state first. It goes back to disconnected if the LCD
        ' sensor init fails.
        SetStateConnect()

        If InitLCD_Sensor() = False Then
            DialogMessage(MessageBoxButtons.OK, "message062", Nothing, Nothing, Nothing, Nothing, "", "")
            SetStateDisconnect()
            Exit Sub
        End If

        ' The port is always opened with 8 data bits and 1 stop bit.
        Comm.PortName = Com_Combo_Comport.SelectedItem
        Comm.DataBits = 8
        Comm.StopBits = 1

        If Comm.OpenPort Then

            ' Timer1 must run before GetAllSensorValues, because the loop below waits until the
            ' timer has emptied the queue.
            CommErrors = 0
            CommConnected = True

            Timer1.Start()

            ' Read Techniveau, version, etc. ID fields to determine sensor type and tab and fields to be shown
            GetAllSensorValues()

            ' Pumps UI messages so timer ticks and replies are handled. When the loop ends, the ID
            ' and firmware registers are filled for the version check.
            While ModbusQueue.Count > 0
                Application.DoEvents()
            End While

            'Check current Sensorversion and give message if it is not the same as
            ' the one given when the specifc instance of the sensorclass was defined
            '  ---> ActiveSensorDevice.DesiredFirmwareVersion 

            Sensorversion = RegToString(FirmwareID.Pointer, RI_FirmwareIDLength)
            ' The first two dot-separated parts must match exactly. Later parts only raise the
            ' message when the desired part is greater, compared as numbers, so "10" counts as
            ' greater than "9". A sensor version with fewer parts than the desired one raises it too.
            Dim SensorVersionArray() As String = Sensorversion.Split(CType(".", Char))
            ' Example with desired "1.2.5": sensor "1.2.10" passes because 5 is not greater than
            ' 10; "1.2.4" and "1.3.9" both show the message. Exit For makes sure the message
            ' appears at most once.
            Dim DesiredVersionArray() As String = ActiveSensorDevice.DesiredFirmwareVersion.Split(CType(".", Char))
            Dim i As Integer = 0
            For Each str As String In DesiredVersionArray
                If i <= 1 Then
                    If i >= SensorVersionArray.Length OrElse str <> SensorVersionArray(i) Then
                        DialogMessage(MessageBoxButtons.OK, "message052", ActiveSensorDevice.DesiredFirmwareVersion, Sensorversion, Nothing, Nothing, "", "")
                        Exit For
                    End If
                Else
                    If i >= SensorVersionArray.Length OrElse Val(str) > Val(SensorVersionArray(i)) Then
                        DialogMessage(MessageBoxButtons.OK, "message052", ActiveSensorDevice.DesiredFirmwareVersion, Sensorversion, Nothing, Nothing, "", "")
                        Exit For
                    End If
                End If
                i += 1
            Next

            ' Addressrange will only have to be determined once after power-on-reset during specific instance of sensorclass
            ' Read probable type of sensor etc to determine what addressranges are valid and set whatever is needed to use them
            Set_Field_Tags_Exceptions()

            ' Translate labels corresponding to pointer strings of registers
            ChangeLanguage()

            EnableTabPages(True)

            ' SecondTimer starts last, after the tabs are enabled.
            SecondTimer.Start()

        End If
    End Sub

    Private Sub DisconnectButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Com_Button_Disconnect.Click
        ' The connection is closed before the one-second wait and the FT232 power toggle. Sleep
        ' blocks the UI thread during that wait.
        CloseDownConnection()
        Thread.Sleep(1000)
        FT232_Toggle_Power(1000)
    End Sub
    ''' <summary>
    ''' Tears down the connection in a set order. Measurement and both timers stop before the queue
    ''' is cleared, so no tick can send a request that is still queued. Then the port closes and any
    ''' open log file is closed.
    ''' </summary>
    Public Sub CloseDownConnection()
        If GraphTimer.IsRunning Then
            Start_StopMeasurement()
        End If
        SecondTimer.Stop()
        Timer1.Stop()
        ModbusQueue.Clear()
        Comm.ClosePort()
        CommConnected = False
        If LogFileIsOpen Then
            LogFileIsOpen = False
            LogFileWriter.Close()
        End If
        Me.Text = My.Application.Info.AssemblyName
        Com_ErrorMessage.Text = ""
        ' The register image is reset, so values from this sensor are not kept for the next
        ' connection.
        InitializeModbusArray()
        SetStateDisconnect()
        Cursor = Cursors.Default
        EnterTabCommSettings()
    End Sub

    Private Sub Combo_Comport_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Com_Combo_Comport.SelectionChangeCommitted
        Comm.PortName = Com_Combo_Comport.SelectedItem

        My.Settings.Comport = Com_Combo_Comport.SelectedItem

        ' Selects the FTDI device whose COM name matches. If several match, the last one wins; if
        ' none match, the previous selection is kept.
        For Each FTport As FT_device In D2XX_Unit_NET.FT_Available_Ports
            If FTport.ComportName = Com_Combo_Comport.SelectedItem Then
                D2XX_Unit_NET.FT_Selected_Port = FTport
            End If
        Next

    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Com_Combo_ModBusAddress.ValueChanged
        ' Sets the Modbus slave address that Comm uses for the following requests.
        Comm.ModbusAddress = Com_Combo_ModBusAddress.Value
    End Sub

#Region "Sensor ID Functions"

    ''' <summary>
    ''' Each ID string is written with its own register length. The tab is then re-entered so its
    ''' fields are refreshed.
    ''' </summary>
    Private Sub Button_SaveSensorId_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ID_Button_SaveSensorId.Click
        SaveStringRegister(TechniveauID.Pointer, ID_TextBox_Techniveau_Current.Text, RI_TechniveauIDLength)
        SaveStringRegister(ManufacturerID.Pointer, ID_TextBox_Manufacturer_Current.Text, RI_ManufacturerIDLength)
        SaveStringRegister(ResellerID.Pointer, ID_TextBox_Reseller_Current.Text, RI_ResellerIDLength)
        SaveStringRegister(SensorSerieNr.Pointer, ID_TextBox_SensorSerieNr_Current.Text, RI_SensorSerieNrLength)
        SaveStringRegister(SensorTagNr.Pointer, ID_TextBox_SensorTagNr_Current.Text, RI_SensorTagNrLength)
        SaveStringRegister(SensorTypeNr.Pointer, ID_TextBox_SensorTypeNr_Current.Text, RI_SensorTypeNrLength)

        EnterTabSensorID()
    End Sub

#End Region

#Region "General Info Functions"

    ''' <summary>
    ''' Writes the access level to register 416, according to which password matches. Service and
    ''' reseller logins first write a byte-swapped CRC to register 419, then the level. An unknown
    ''' password writes 0. The password box is cleared in every case.
    ''' </summary>
    Private Sub Button_Login_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GS_Button_Login.Click
        Dim CRC_Byte As UInt16 = &HFFFF

        Select Case GS_TextBox_PassWord.Text
            ' This case writes level 1 directly, with no CRC.
            Case "PassWord1"
                SaveRegistervalue(416, 1, False)
            Case My.Settings.ServicePassword
                ' The new level is put into the local image first, so the CRC over registers
                ' 416-417 includes it.
                ModBusArray(416).AsUShort = AccessLevelValue.Service
                AddRegistersToCRC(CRC_Byte, 416, 2)
                ' Swaps the two bytes: &H1234 becomes &H12 + 256*&H34 = &H3412.
                CRC_Byte = CRC_Byte \ 256 + 256 * (CRC_Byte Mod 256) ' Swap hi/low-byte
                SaveRegistervalue(419, CRC_Byte, False)
                SaveRegistervalue(416, CInt(AccessLevelValue.Service), False)
            Case My.Settings.ResellerPassword
                ' For a reseller login the CRC starts over the four SensorID registers, and then
                ' adds 416-417.
                AddRegistersToCRC(CRC_Byte, SensorID.Pointer, 4)
                ModBusArray(416).AsUShort = AccessLevelValue.Reseller
                AddRegistersToCRC(CRC_Byte, 416, 2)
                CRC_Byte = CRC_Byte \ 256 + 256 * (CRC_Byte Mod 256) ' Swap hi/low-byte
                SaveRegistervalue(419, CRC_Byte, False)
                SaveRegistervalue(416, CInt(AccessLevelValue.Reseller), False)
            Case Else
                SaveRegistervalue(416, 0, False)
        End Select
        GS_TextBox_PassWord.Text = ""

    End Sub

#End Region

    Private Sub FS_CalUnit0_NumericUpDown_NrOfPoints_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FS_CalUnit0_NumericUpDown_NrOfPoints.ValueChanged
        ' The grid is reloaded only while its tab is selected. Value changes made on other tabs
        ' only change the number.
        If FactorySettingsTabControl.SelectedIndex = FactorySettingsTabControl.TabPages.IndexOf(TabFSCalibrationUnit0) Then
            Load_DataGrid(FS_CalUnit0_DataGridView, FS_CalUnit0_NumericUpDown_NrOfPoints.Value, RI_Unit0CALFrom1, FS_CALUnit0_Label_Synchronised, SensorUnits(0), FS_CALUnit0_Label_ErrorMessage, FS_CalUnit0_Button_SaveValues, False)
        End If
    End Sub

    Private Sub FS_CalUnit1_NumericUpDown_NrOfPoints_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FS_CalUnit1_NumericUpDown_NrOfPoints.ValueChanged
        If FactorySettingsTabControl.SelectedIndex = FactorySettingsTabControl.TabPages.IndexOf(TabFSCalibrationUnit1) Then
            Load_DataGrid(FS_CalUnit1_DataGridView, FS_CalUnit1_NumericUpDown_NrOfPoints.Value, RI_Unit1CALFrom1, FS_CALUnit1_Label_Synchronised, SensorUnits(1), FS_CALUnit1_Label_ErrorMessage, FS_CalUnit1_Button_SaveValues, False)
        End If
    End Sub

    Private Sub CAL_NumericUpDown_NrOfPoints_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CAL_NumericUpDown_NrOfPoints.ValueChanged
        If MainTabControl.SelectedIndex = MainTabControl.TabPages.IndexOf(TabCalibration) Then
            Load_DataGrid(CAL_DataGridView, CAL_NumericUpDown_NrOfPoints.Value, RI_CDUCALFrom1, CAL_Label_Synchronised, SensorUnits(2), CAL_Label_ErrorMessage, CAL_Button_SaveValues, False)
        End If
    End Sub

    Private Sub DataGridView_Unit0CAL_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles FS_CalUnit0_DataGridView.CellClick

        ' Only a click in the GetVal column has an effect. It copies the current reading's
        ' formatted text into that row's raw-value cell, then revalidates the grid.
        Dim CurrentCol As Integer = FS_CalUnit0_DataGridView.CurrentCell.ColumnIndex
        Dim CurrentRow As Integer = FS_CalUnit0_DataGridView.CurrentCell.RowIndex
        If CurrentCol = FS_CalUnit0_DataGridView.Columns("GetVal").Index Then
            FS_CalUnit0_DataGridView(FS_CalUnit0_DataGridView.Columns("Unit0RawVal").Index, CurrentRow).Value = FS_CalUnit0_TextBox_CurRawValue.Text
            Validate_DataGrid(FS_CalUnit0_DataGridView, RI_Unit0CALFrom1, FS_CALUnit0_Label_Synchronised, SensorUnits(0), FS_CALUnit0_Label_ErrorMessage, FS_CalUnit0_Button_SaveValues)
        End If
    End Sub

    Private Sub DataGridView_Unit1CAL_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles FS_CalUnit1_DataGridView.CellClick

        Dim CurrentCol As Integer = FS_CalUnit1_DataGridView.CurrentCell.ColumnIndex
        Dim CurrentRow As Integer = FS_CalUnit1_DataGridView.CurrentCell.RowIndex
        If CurrentCol = FS_CalUnit1_DataGridView.Columns("GetVal").Index Then
            ' Unit 1 takes its raw value from the unit-0-based text that Handle_Read_Response
            ' fills.
            FS_CalUnit1_DataGridView(FS_CalUnit1_DataGridView.Columns("Unit1RawVal").Index, CurrentRow).Value = FS_CalUnit1_TextBox_CalUnit0_Value.Text
            Validate_DataGrid(FS_CalUnit1_DataGridView, RI_Unit1CALFrom1, FS_CALUnit1_Label_Synchronised, SensorUnits(1), FS_CALUnit1_Label_ErrorMessage, FS_CalUnit1_Button_SaveValues)
        End If
    End Sub
  
    Private Sub CAL_DataGridView_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles CAL_DataGridView.CellClick

        Dim CurrentCol As Integer = CAL_DataGridView.CurrentCell.ColumnIndex
        Dim CurrentRow As Integer = CAL_DataGridView.CurrentCell.RowIndex
        If CurrentCol = CAL_DataGridView.Columns("GetVal").Index Then
            CAL_DataGridView(CAL_DataGridView.Columns("CDURawVal").Index, CurrentRow).Value = CAL_TextBox_CalUnit0_Value.Text
            ' The CDU grid uses its own validation routine.
            Validate_DataGrid_CDU(CAL_DataGridView, RI_CDUCALFrom1, CAL_Label_Synchronised, SensorUnits(2), CAL_Label_ErrorMessage, CAL_Button_SaveValues)
        End If
    End Sub


    Private Sub Button_FS_SET_RefreshValues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FS_SET_Button_RefreshValues.Click
        EnterTabFSSettings()
    End Sub

    Private Sub Button_PAR_RefreshValues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PAR_Button_RefreshValues.Click
        ' The full register read is queued before the tab is entered.
        GetAllSensorValues()
        EnterTabParameters()
    End Sub

#Region "Factory Settings Root"

    Private Sub Button_PAR_SaveValues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PAR_Button_SaveValues.Click

        PAR_SaveValues()
    End Sub

    Private Sub PAR_Button_SaveValuesAsFS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PAR_Button_SaveValuesAsFS.Click
        ' Factory-settings values are saved only after the user confirms with Yes.
        If DialogMessage(MessageBoxButtons.YesNo, "message069", Nothing, Nothing, Nothing, Nothing, "", "") = DialogResult.Yes Then
            PAR_SaveValuesAsFS()
        End If
    End Sub

    Private Sub Button_FS_SET_SaveValues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FS_SET_Button_SaveValues.Click
        FS_SET_SaveValues()

    End Sub


#End Region

#Region "Keyboard Handling"
    Private Sub TextBox_NumbersOnly(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PAR_TextBox_Unit0AvgNr.KeyPress, PAR_TextBox_TempAvgNr.KeyPress, PAR_TextBox_SwitchOnLevel.KeyPress, PAR_TextBox_SwitchOffLevel.KeyPress, PAR_TextBox_SwitchDelayTime.KeyPress, PAR_TextBox_ServiceLevelAccessCode.KeyPress, PAR_Textbox_ModbusAddress.KeyPress, PAR_TextBox_CurrentloopMin.KeyPress, PAR_TextBox_CurrentloopMax.KeyPress, PAR_TextBox_CurrentloopFail.KeyPress, GridviewCellEditingControl.KeyPress, FS_SET_TextBox_ModbusAddress.KeyPress, FS_SET_TextBox_Correction4V1vsVdd.KeyPress, FS_SET_TextBox_TempAvgNr.KeyPress, FS_SET_TextBox_SwitchOnLevel.KeyPress, FS_SET_TextBox_SwitchOffLevel.KeyPress, FS_SET_TextBox_SwitchDelayTime.KeyPress, FS_SET_TextBox_PT1000TempHysteresis.KeyPress, FS_SET_TextBox_PT1000MaxLimit.KeyPress, FS_SET_TextBox_PathLength.KeyPress, FS_SET_TextBox_PCBTempHysteresis.KeyPress, FS_SET_TextBox_PCBMaxLimit.KeyPress, FS_SET_TextBox_NomLEDVolt.KeyPress, FS_SET_TextBox_FilterWindow.KeyPress, FS_SET_TextBox_CurrentloopMin.KeyPress, FS_SET_TextBox_CurrentloopMax.KeyPress, FS_SET_TextBox_CurrentloopFail.KeyPress, FS_SET_TextBox_Unit0AvgNr.KeyPress, FS_CalUnit1_NumericUpDown_NrOfPoints.KeyPress, FS_CalUnit1_DataGridView.KeyPress, FS_CalUnit0_TextBox_LowNTUVal.KeyPress, FS_CalUnit0_TextBox_HighNTUVal.KeyPress, FS_CalUnit0_TextBox_Set_TempCorrFactor.KeyPress, FS_CalUnit0_TextBox_Set_T_Fix.KeyPress, FS_CalUnit0_TextBox_Set_F_SlopeCFactor.KeyPress, FS_CalUnit0_TextBox_Set_F_SlopeBFactor.KeyPress, FS_CalUnit0_TextBox_Set_F_SlopeAFactor.KeyPress, FS_CalUnit0_TextBox_Set_Temp.KeyPress, FS_CalUnit0_DataGridView.KeyPress, CAL_TextBox_CDUUnitFactor.KeyPress, Com_Combo_ModBusAddress.KeyPress, CAL_DataGridView.KeyPress, CAL_NumericUpDown_NrOfPoints.KeyPress
        ' Backspace (8), comma (44), minus (45), period (46) and the digits 48-57 pass through.
        ' Any other key is swallowed with a beep. Only single keystrokes are filtered here; the
        ' text as a whole is not checked.
        If Asc(e.KeyChar) <> 8 And Asc(e.KeyChar) <> 44 And Asc(e.KeyChar) <> 45 And Asc(e.KeyChar) <> 46 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
                Beep()
            End If
        End If
    End Sub
#End Region

End Class

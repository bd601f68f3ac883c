' Ties a Windows Forms tool to the register image of a Modbus sensor. Reads fill the shared
' ModBusArray, and the Update...Fields routines turn registers into text through
' ConstructFieldValue and each RegisterValue's factor and precision. Edits go back through
' TryGetFieldValue and SaveRegistervalue, which only enqueue requests on ModbusQueue. HasAccess
' compares the current access-level register with per-register levels, and that decides which tab
' pages appear and, through the RegisterValue in each control's Tag, which controls show.
' GetAllSensorValues must read the fixed blocks before the extended unit blocks, then rebuild the
' units and repaint every tab.
Imports System.IO
Imports System.IO.Ports
Module Functions
    ''' <summary>
    ''' Sixteen export checkboxes, one per possible unit number, so index c always belongs to unit
    ''' c; HarvestUnits and WriteLogFile index it directly, which needs AddCheckboxesToExport to
    ''' have run first.
    ''' </summary>
    Private ExportUnitCheckbox As New List(Of CheckBox)
    ''' <summary>
    ''' Creates the sixteen checkboxes, all checked, inside the export group box with placeholder
    ''' text; HarvestUnits later renames each one after its unit or hides it.
    ''' </summary>
    Public Sub AddCheckboxesToExport()
        Dim i As Integer
        For i = 0 To 15
            ExportUnitCheckbox.Add(New CheckBox)
            ExportUnitCheckbox(i).Text = "kweenie"
            ' Column is i \ 6 and row is i Mod 6, 200 and 25 pixels apart, so three columns of
            ' six; for i = 7 that is column 1, row 1, placing the box at (240, 155).
            ExportUnitCheckbox(i).Location = New Point(40 + ((i \ 6) * 200), 130 + ((i Mod 6) * 25))
            ExportUnitCheckbox(i).Checked = True
            Menu.DataExp_GroupBox.Controls.Add(ExportUnitCheckbox(i))
        Next
    End Sub
    ''' <summary>
    ''' The current access level comes from register RI_CurAccessLevel and must be at least the
    ''' register's WriteAccess when write_NOTRead is True, otherwise at least its ReadAccess; level
    ''' 3 against a WriteAccess of 4 gives False. Only the local register image is consulted, so the
    ''' levels must already have been filled in by InitializeModbusArray, SetSpecialRegisterAccess
    ''' or other code.
    ''' </summary>
    Public Function HasAccess(RefRegister As Integer, write_NOTRead As Boolean) As Boolean
        Dim Result As Boolean
        If write_NOTRead = True Then    'writing
            If ModBusArray(RI_CurAccessLevel).AsUShort >= ModBusArray(RefRegister).WriteAccess Then
                Result = True
            Else
                Result = False
            End If
        Else            'reading
            If ModBusArray(RI_CurAccessLevel).AsUShort >= ModBusArray(RefRegister).ReadAccess Then
                Result = True
            Else
                Result = False
            End If
        End If
        Return Result
    End Function

    ''' <summary>
    ''' Each of the Length registers yields two 8-bit characters, high byte first, so register
    ''' &amp;H4142 gives "AB" and a length of 5 gives up to ten characters. NUL characters are then
    ''' removed wherever they occur and trailing white space is trimmed, which undoes the padding
    ''' written by SaveStringRegister.
    ''' </summary>
    Public Function RegToString(RefRegister As Integer, Length As Integer) As String
        Dim EnkeleChar As Char
        Dim TotaleString As String
        TotaleString = ""

        For i As Integer = RefRegister To RefRegister + Length - 1
            EnkeleChar = Convert.ToChar(ModBusArray(i).AsUShort \ &H100)
            TotaleString = TotaleString + EnkeleChar
            EnkeleChar = Convert.ToChar(ModBusArray(i).AsUShort Mod &H100)
            TotaleString = TotaleString + EnkeleChar
        Next
        Return TotaleString.Replace(Convert.ToChar(0), "").TrimEnd
    End Function

    ''' <summary>
    ''' Packs the text into StringLength registers: character 2i becomes the high byte and character
    ''' 2i+1 the low byte of register RefRegister+i, the mirror image of RegToString. False comes
    ''' back only when the first register is not writable; each per-register write repeats the
    ''' access check and its result is not examined.
    ''' </summary>
    Public Function SaveStringRegister(RefRegister As Integer, StringToSave As String, StringLength As Integer) As Boolean
        SaveStringRegister = True
        If HasAccess(RefRegister, True) Then

            ' Padding with 40 NULs and then spaces keeps Substring in range when the text is
            ' shorter than twice StringLength; a short string ends NUL-filled, which RegToString
            ' strips again. Example: "AB" with StringLength 2 writes &H4142 and then 0.
            For i As Integer = 1 To 40
                StringToSave = StringToSave + Chr(0)
            Next

            StringToSave = StringToSave + "                               "

            For i As Integer = 0 To StringLength - 1
                SaveRegistervalue(RefRegister + i, Asc(StringToSave.Substring(i * 2 + 1, 1)) + 256 * Asc(StringToSave.Substring(i * 2, 1)))
            Next
        Else
            SaveStringRegister = False
            Exit Function
        End If
    End Function
    ''' <summary>
    ''' Spins on Application.DoEvents until ModbusQueue is empty. There is no timeout, so it returns
    ''' only once other code has taken every request off the queue, and the result is always True.
    ''' </summary>
    Public Function WaitForEmptyQueue() As Boolean
        While (ModbusQueue.Count > 0)
            Application.DoEvents()
        End While
        Return True
    End Function
    ''' <summary>
    ''' Queues a write and, with Request_Immediately, a one-register read of the same address
    ''' directly behind it so the local image is refreshed from the device. True means queued, not
    ''' delivered; False means the WriteAccess check failed and nothing was queued.
    ''' </summary>
    Public Function SaveRegistervalue(RegisterAddress As Integer, Value As Integer, Optional Request_Immediately As Boolean = False) As Boolean

        If HasAccess(RegisterAddress, True) Then

            ModbusQueue.Enqueue(New Request With {.RequestType = RequestTypeEnum.Write, .StartAddress = RegisterAddress, .Length_Value = Value})
            If Request_Immediately Then
                ModbusQueue.Enqueue(New Request With {.RequestType = RequestTypeEnum.Read, .StartAddress = RegisterAddress, .Length_Value = 1})
            End If
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Registers 0 to 512 inclusive get value 0, are marked not writable and get read and write
    ''' levels of 7, so HasAccess refuses any level below 7 until other code lowers these levels. A
    ''' later call resets entries that SetSpecialRegisterAccess set, when their pointers lie in this
    ''' range.
    ''' </summary>
    Public Function InitializeModbusArray()
        For i As Integer = 0 To 512
            ModBusArray(i).ReadAccess = 7
            ModBusArray(i).WriteAccess = 7
            ModBusArray(i).AsUShort = 0
            ModBusArray(i).Writeable = False
        Next
        Return True
    End Function

    ''' <summary>
    ''' Each register enters the running CRC as two bytes, high byte before low byte, through
    ''' AddByteToCRC; the caller seeds CRCValue and reads the result back through the ByRef
    ''' argument.
    ''' </summary>
    Public Function AddRegistersToCRC(ByRef CRCValue As UInt16, RegisterStart As UInt16, RegisterLength As Byte)
        Dim CRCByteValue As Byte
        For i = RegisterStart To RegisterStart + RegisterLength
            'Forget the added extra register for now. because we don't know what to do with it

            CRCByteValue = ModBusArray(i).AsUShort \ &H100

            AddByteToCRC(CRCValue, CRCByteValue)
            CRCByteValue = ModBusArray(i).AsUShort Mod &H100
            AddByteToCRC(CRCValue, CRCByteValue)
        Next
        Return True

    End Function
    ''' <summary>
    ''' Bitwise CRC step for one byte: the byte is XORed into the low eight bits, then for eight
    ''' rounds the value shifts right by one and is XORed with CRCPolynomial whenever the bit
    ''' shifted out was 1. The result depends on the value passed in, so a run of calls must keep
    ''' passing the same variable.
    ''' </summary>
    Public Function AddByteToCRC(ByRef CRCValue As UInt16, ByteToAdd As Byte)
        Dim LSBIsHigh As Boolean
        CRCValue = CRCValue Xor ByteToAdd
        For j = 1 To 8
            LSBIsHigh = ((CRCValue And 1) <> 0)
            CRCValue = CRCValue >> 1
            If LSBIsHigh Then
                CRCValue = CRCValue Xor CRCPolynomial
            End If
        Next
        Return True

    End Function

    ''' <summary>
    ''' Compares the PCB ID text on the Sensor ID tab, written by UpdateSensorIDFields, with the ID
    ''' now in the register image; on a mismatch the connection is closed before the user is told.
    ''' This depends on UpdateSensorIDFields having run for the device that is connected.
    ''' </summary>
    Public Function CheckSensorID()
        If Menu.ID_TextBox_PCBId.Text <> RegToString(SensorID.Pointer, 5) Then
            Menu.CloseDownConnection()

            MsgBox("Disconnected because Sensor ID has changed")
        End If
        Return (True)
    End Function

    ''' <summary>
    ''' Copies the identity strings from their register blocks to the Sensor ID tab: five registers
    ''' (ten characters) for most fields and fifteen for the serial, tag and type numbers.
    ''' </summary>
    Public Function UpdateSensorIDFields()
        Menu.ID_TextBox_FirmwareID.Text = RegToString(FirmwareID.Pointer, 5)
        Menu.ID_TextBox_PCBVersion.Text = RegToString(HardwareID.Pointer, 5)
        Menu.ID_TextBox_PCBId.Text = RegToString(SensorID.Pointer, 5)
        Menu.ID_TextBox_Manufacturer_Current.Text = RegToString(ManufacturerID.Pointer, 5)
        Menu.ID_TextBox_Reseller_Current.Text = RegToString(ResellerID.Pointer, 5)
        Menu.ID_TextBox_SensorSerieNr_Current.Text = RegToString(SensorSerieNr.Pointer, 15)
        Menu.ID_TextBox_SensorTagNr_Current.Text = RegToString(SensorTagNr.Pointer, 15)
        Menu.ID_TextBox_SensorTypeNr_Current.Text = RegToString(SensorTypeNr.Pointer, 15)
        Menu.ID_TextBox_Techniveau_Current.Text = RegToString(TechniveauID.Pointer, 5)
        Menu.ID_TextBox_BootLoaderID.Text = RegToString(BootLoaderID.Pointer, 5)
        ' The tab is marked synchronised because every field was just refilled from the register
        ' image.
        Menu.ID_Label_Synchronised.Text = TranslateMessage("message012")
        Menu.ID_Label_Synchronised.ForeColor = SynchronisedColor
        Return True
    End Function
    ''' <summary>
    ''' Fills the factory-settings tab from the F registers. The unit scaling has to be copied into
    ''' the switch and current-loop registers first, because the ConstructFieldValue calls below
    ''' format with whatever factor and precision those registers hold at that moment.
    ''' </summary>
    Public Sub UpdateSensorFSSettingsFields()
        Dim UnitBuffer As RegisterValue

        ' The reference value is scaled like unit 0 whatever the active unit is.
        InheritUnitSpecs(REFNTUValue, SensorUnits(0))
        For Each item In Menu.FS_SET_Combo_ActiveUnit.Items
            ' The items are NameValuePair entries bound by IntializeEnumCombos, so Value is a unit
            ' number; HarvestUnits adds an entry to SensorUnits for every number from 0 to 15, so
            ' the list can be indexed by it. With no matching item the four registers keep their
            ' previous scaling and the selection stays as it was.
            If item.Value = ModBusArray(ActiveUnitF.Pointer).AsUShort Then
                UnitBuffer = SensorUnits(item.value) 'because based on these are used
                InheritUnitSpecs(SwitchOnLevelF, UnitBuffer)
                InheritUnitSpecs(SwitchOffLevelF, UnitBuffer)
                InheritUnitSpecs(CurrentLoopMinValueF, UnitBuffer)
                InheritUnitSpecs(CurrentLoopMaxValueF, UnitBuffer)
                Menu.FS_SET_Combo_ActiveUnit.SelectedItem = item
            End If
        Next

        ' Averaging counts are shown as raw register numbers, without factor scaling.
        Menu.FS_SET_TextBox_Unit0AvgNr.Text = CStr(ModBusArray(SensorAVGnrF.Pointer).AsUShort)
        Menu.FS_SET_TextBox_TempAvgNr.Text = CStr(ModBusArray(PT1000AVGnrF.Pointer).AsUShort)
        Menu.FS_SET_TextBox_PathLength.Text = ConstructFieldValue(PathLength, ModBusArray(PathLength.Pointer).AsUShort)
        Menu.FS_SET_TextBox_FilterWindow.Text = ConstructFieldValue(SensorFilterAVGnrF, ModBusArray(SensorFilterAVGnrF.Pointer).AsUShort)

        ' Each combo loop selects the item whose bound Value equals the register; with no match
        ' the previous selection remains.
        For Each item In Menu.FS_SET_Combo_CurrentloopMode.Items
            If item.Value = ModBusArray(CurrentLoopModeF.Pointer).AsUShort Then
                Menu.FS_SET_Combo_CurrentloopMode.SelectedItem = item
            End If
        Next
        ' Current-loop and switch levels are read as signed (AsShort) so that negative settings
        ' keep their sign, unlike the unsigned counts.
        Menu.FS_SET_TextBox_CurrentloopMin.Text = ConstructFieldValue(CurrentLoopMinValueF, ModBusArray(CurrentLoopMinValueF.Pointer).AsShort)
        Menu.FS_SET_Label_CurrentloopMinUnit.Text = CurrentLoopMinValueF.Unit
        Menu.FS_SET_TextBox_CurrentloopMax.Text = ConstructFieldValue(CurrentLoopMaxValueF, ModBusArray(CurrentLoopMaxValueF.Pointer).AsShort)
        Menu.FS_SET_Label_CurrentloopMaxUnit.Text = CurrentLoopMaxValueF.Unit
        Menu.FS_SET_TextBox_CurrentloopFail.Text = ConstructFieldValue(CurrentLoopFailureValueF, ModBusArray(CurrentLoopFailureValueF.Pointer).AsShort)
        Menu.FS_SET_TextBox_NomLEDVolt.Text = ConstructFieldValue(NominalLEDVoltage, ModBusArray(NominalLEDVoltage.Pointer).AsUShort)

        Menu.FS_SET_TextBox_PCBTempHysteresis.Text = ConstructFieldValue(PCBTempHysteresis, ModBusArray(PCBTempHysteresis.Pointer).AsUShort)
        Menu.FS_SET_TextBox_PT1000TempHysteresis.Text = ConstructFieldValue(PT1000TempHysteresis, ModBusArray(PT1000TempHysteresis.Pointer).AsUShort)
        Menu.FS_SET_TextBox_SwitchOnLevel.Text = ConstructFieldValue(SwitchOnLevelF, ModBusArray(SwitchOnLevelF.Pointer).AsShort)
        Menu.FS_SET_Label_SwitchOnLevelUnit.Text = SwitchOnLevelF.Unit

        Menu.FS_SET_TextBox_SwitchOffLevel.Text = ConstructFieldValue(SwitchOffLevelF, ModBusArray(SwitchOffLevelF.Pointer).AsShort)
        Menu.FS_SET_Label_SwitchOffLevelUnit.Text = SwitchOffLevelF.Unit

        For Each item In Menu.FS_SET_Combo_SwitchFunction.Items
            If item.Value = ModBusArray(SwitchFunctionF.Pointer).AsUShort Then
                Menu.FS_SET_Combo_SwitchFunction.SelectedItem = item
            End If
        Next
        Menu.FS_SET_TextBox_SwitchDelayTime.Text = CStr(ModBusArray(SwitchDelayF.Pointer).AsUShort)

        Menu.FS_SET_TextBox_ModbusAddress.Text = CStr(ModBusArray(MODBUSAddressF.Pointer).AsUShort)

        For Each item In Menu.FS_SET_Combo_ModbusBaudrate.Items
            If item.Value = ModBusArray(MODBUSBaudRateF.Pointer).AsUShort Then
                Menu.FS_SET_Combo_ModbusBaudrate.SelectedItem = item
            End If
        Next

        For Each item In Menu.FS_SET_Combo_ModbusParity.Items
            If item.Value = ModBusArray(MODBUSParityF.Pointer).AsUShort Then
                Menu.FS_SET_Combo_ModbusParity.SelectedItem = item
            End If
        Next

        Menu.FS_SET_TextBox_PT1000MaxLimit.Text = ConstructFieldValue(PT1000MaxLimit, ModBusArray(PT1000MaxLimit.Pointer).AsUShort)
        Menu.FS_SET_TextBox_PCBMaxLimit.Text = ConstructFieldValue(PCBMaxLimit, ModBusArray(PCBMaxLimit.Pointer).AsUShort)


        Menu.FS_SET_TextBox_Correction4V1vsVdd.Text = ConstructFieldValue(Constants.Correction4V1vsVdd, ModBusArray(Constants.Correction4V1vsVdd.Pointer).AsShort)
        Menu.FS_SET_Label_Synchronised.Text = TranslateMessage("message012")
        Menu.FS_SET_Label_Synchronised.ForeColor = SynchronisedColor
    End Sub

    ''' <summary>
    ''' Fills the general-settings tab: access level name, 32-bit counters built from word pairs,
    ''' temperatures, reference currents, error and warning flags and raw supply readings.
    ''' </summary>
    Public Sub UpdateGeneralSettingsFields()
        ' GetName returns the enum member name; a level with no member in AccessLevelValue leaves
        ' the box empty.
        Menu.GS_TextBox_AccessLevel.Text = [Enum].GetName(GetType(AccessLevelValue), ModBusArray(RI_CurAccessLevel).AsUShort)
        ' High word times 65536 plus low word: high 1 and low 5 give 65541.
        Dim SecondsUp = &H10000 * ModBusArray(SecondsUp_HighWord.Pointer).AsUShort + ModBusArray(SecondsUp_LowWord.Pointer).AsUShort
        ' Uses 365-day years; 90061 seconds become 0Y1D 01:01:01, with no space between the year
        ' and day parts.
        Menu.GS_TextBox_UpTime.Text = SecondsUp \ (60 * 60 * 24 * 365) & "Y" & (SecondsUp Mod (60 * 60 * 24 * 365)) \ (60 * 60 * 24) & "D " & Format((SecondsUp Mod (60 * 60 * 24)) \ (60 * 60), "00") & ":" & Format((SecondsUp Mod (60 * 60)) \ (60), "00") & ":" & Format((SecondsUp Mod (60)), "00")
        ' Startups, brownouts and watchdog resets are paired from high and low words the same way.
        Menu.GS_TextBox_Startups.Text = CStr(&H10000 * ModBusArray(Startups_HighWord.Pointer).AsUShort + ModBusArray(Startups_LowWord.Pointer).AsUShort)
        Menu.GS_TextBox_LowVolt.Text = CStr(&H10000 * ModBusArray(Brownouts_HighWord.Pointer).AsUShort + ModBusArray(Brownouts_LowWord.Pointer).AsUShort)
        Menu.GS_TextBox_WDTReset.Text = CStr(&H10000 * ModBusArray(WDTTimeouts_HighWord.Pointer).AsUShort + ModBusArray(WDTTimeouts_LowWord.Pointer).AsUShort)

        Menu.GS_TextBox_SensorHighestTemp.Text = ConstructFieldValue(MaxPT1000Temp, ModBusArray(MaxPT1000Temp.Pointer).AsUShort)
        Menu.GS_TextBox_PCB_HighestTemp.Text = ConstructFieldValue(MaxPCBTemp, ModBusArray(MaxPCBTemp.Pointer).AsUShort)
        Menu.GS_TextBox_PT1000OverTemps.Text = CStr(ModBusArray(PT1000Overtemps.Pointer).AsUShort)
        Menu.GS_TextBox_PCBOverTemps.Text = CStr(ModBusArray(PCBOvertemps.Pointer).AsUShort)
        Menu.GS_TextBox_NrOfFlashes.Text = CStr(ModBusArray(NrOfFlashes.Pointer).AsUShort)
        ' The register holds minus one thousand times the base-10 logarithm: a raw 3000 gives
        ' 10^-3, shown as 1.0e-3.
        Menu.GS_TextBox_IRefDemi.Text = Format(Math.Pow(10, ModBusArray(IRefDemi.Pointer).AsUShort / -1000), "#0.0e0") 'in nA / 1000
        Menu.GS_TextBox_IRefDark.Text = Format(Math.Pow(10, ModBusArray(IRefDark.Pointer).AsUShort / -1000), "#0.0e0") 'in nA / 1000
        Menu.GS_TextBox_PCBTemp.Text = ConstructFieldValue(TC74Temp, ModBusArray(TC74Temp.Pointer).AsShort)
        ' BitConverter yields the two bytes of the word and BitArray numbers bits from the low bit
        ' of the first byte, so on a little-endian machine index n is bit n of the register.
        Dim ErrorBits = New BitArray(BitConverter.GetBytes(ModBusArray(RI_ErrorWord).AsUShort))
        Dim WarningBits = New BitArray(BitConverter.GetBytes(ModBusArray(RI_WarningWord).AsUShort))
        Menu.GS_CheckBox_EEPROMErr.Checked = ErrorBits.Get(0)
        Menu.GS_CheckBox_Unit0CALErr.Checked = ErrorBits.Get(1)
        Menu.GS_CheckBox_Unit1CALErr.Checked = ErrorBits.Get(2)
        Menu.GS_CheckBox_CDUCALErr.Checked = ErrorBits.Get(3)
        Menu.GS_CheckBox_OverTempErr.Checked = ErrorBits.Get(4)
        Menu.GS_CheckBox_LEDCurrentErr.Checked = ErrorBits.Get(5)
        Menu.GS_CheckBox_LEDVoltageErr.Checked = ErrorBits.Get(6)
        Menu.GS_CheckBox_Overexposure.Checked = ErrorBits.Get(7)
        Menu.GS_CheckBox_VRef_2_0Err.Checked = ErrorBits.Get(8)
        Menu.GS_CheckBox_VRef_4_1Err.Checked = ErrorBits.Get(9)
        Menu.GS_CheckBox_VRef_5_0Err.Checked = ErrorBits.Get(10)
        Menu.GS_CheckBox_PCBOvertempErr.Checked = ErrorBits.Get(11)
        Menu.GS_CheckBox_OverFlowErr.Checked = ErrorBits.Get(12)
        ' The general error box also lights for any of the three reference-voltage faults or the
        ' overflow fault, not only for bit 13.
        Menu.GS_CheckBox_GeneralErr.Checked = ErrorBits.Get(13) Or ErrorBits.Get(8) Or ErrorBits.Get(9) Or ErrorBits.Get(10) Or ErrorBits.Get(12)
        Menu.GS_CheckBox_LowSignalErr.Checked = WarningBits.Get(0)

        Menu.GS_TextBox_Vref2V0.Text = ConstructFieldValue(Vref2V0RAW, ModBusArray(Vref2V0RAW.Pointer).AsUShort)
        Menu.GS_TextBox_Vref4V1.Text = ConstructFieldValue(Vref4V1RAW, ModBusArray(Vref4V1RAW.Pointer).AsUShort)
        Menu.GS_TextBox_Vref5V0.Text = ConstructFieldValue(VddRAW, ModBusArray(VddRAW.Pointer).AsUShort)
        Menu.GS_TextBox_CoreVoltage.Text = ConstructFieldValue(CoreVoltageRAW, ModBusArray(CoreVoltageRAW.Pointer).AsUShort)
        Menu.GS_TextBox_LEDCurrent.Text = ConstructFieldValue(I_LEDRAW, ModBusArray(I_LEDRAW.Pointer).AsUShort)

        ' LED voltage is the supply reading minus the LED reading, formatted with V_LEDRAW's
        ' scaling; readings of 5000 and 1800 give a raw 3200. SetNominalLedVoltage stores this
        ' same difference.
        Menu.GS_TextBox_LEDVoltage.Text = ConstructFieldValue(V_LEDRAW, ModBusArray(VddRAW.Pointer).AsUShort - ModBusArray(V_LEDRAW.Pointer).AsUShort)


    End Sub
    ''' <summary>
    ''' Fills the Parameters tab from the live registers, using CurrentUnit's scaling for the switch
    ''' and current-loop values. ParametersTabHoldEvents is True only while the fields are being
    ''' filled, so code that reads it can tell these changes apart from user edits.
    ''' </summary>
    Public Sub UpdateSensorSettingsFields()
        ParametersTabHoldEvents = True

        ' These copies must come before the ConstructFieldValue calls below, which format with the
        ' copied factor and precision.
        InheritUnitSpecs(SwitchOnLevel, CurrentUnit)
        InheritUnitSpecs(SwitchOffLevel, CurrentUnit)
        InheritUnitSpecs(CurrentLoopMinValue, CurrentUnit)
        InheritUnitSpecs(CurrentLoopMaxValue, CurrentUnit)

        For Each item In Menu.PAR_Combo_ActiveUnit.Items
            ' Chosen by CurrentUnitNumber, the value GetAllSensorValues read from ActiveUnit,
            ' rather than by reading the register again.
            If item.Value = CurrentUnitNumber Then
                Menu.PAR_Combo_ActiveUnit.SelectedItem = item
            End If

        Next

        Menu.PAR_TextBox_Unit0AvgNr.Text = CStr(ModBusArray(SensorAVGnr.Pointer).AsUShort)
        Menu.PAR_TextBox_TempAvgNr.Text = CStr(ModBusArray(PT1000AVGnr.Pointer).AsUShort)

        Menu.PAR_TextBox_SwitchOnLevel.Text = ConstructFieldValue(SwitchOnLevel, ModBusArray(SwitchOnLevel.Pointer).AsShort)
        Menu.PAR_Label_SwitchOnLevelUnit.Text = SwitchOnLevel.Unit

        Menu.PAR_TextBox_SwitchOffLevel.Text = ConstructFieldValue(SwitchOffLevel, ModBusArray(SwitchOffLevel.Pointer).AsShort)
        Menu.PAR_Label_SwitchOffLevelUnit.Text = SwitchOffLevel.Unit


        For Each item In Menu.PAR_Combo_SwitchFunction.Items
            If item.Value = ModBusArray(SwitchFunction.Pointer).AsUShort Then
                Menu.PAR_Combo_SwitchFunction.SelectedItem = item
            End If
        Next
        Menu.PAR_TextBox_SwitchDelayTime.Text = CStr(ModBusArray(SwitchDelay.Pointer).AsUShort)

        For Each item In Menu.PAR_Combo_CurrentloopMode.Items
            If item.Value = ModBusArray(CurrentLoopMode.Pointer).AsUShort Then
                Menu.PAR_Combo_CurrentloopMode.SelectedItem = item
            End If
        Next
        Menu.PAR_TextBox_CurrentloopMin.Text = ConstructFieldValue(CurrentLoopMinValue, ModBusArray(CurrentLoopMinValue.Pointer).AsShort)
        Menu.PAR_Label_CurrentloopMinUnit.Text = CurrentLoopMinValue.Unit
        Menu.PAR_TextBox_CurrentloopMax.Text = ConstructFieldValue(CurrentLoopMaxValue, ModBusArray(CurrentLoopMaxValue.Pointer).AsShort)
        Menu.PAR_Label_CurrentloopMaxUnit.Text = CurrentLoopMaxValue.Unit
        Menu.PAR_TextBox_CurrentloopFail.Text = ConstructFieldValue(CurrentLoopFailureValue, ModBusArray(CurrentLoopFailureValue.Pointer).AsShort)


        For Each item In Menu.PAR_Combo_ModbusBaudrate.Items
            If item.Value = ModBusArray(MODBUSBaudRate.Pointer).AsUShort Then
                Menu.PAR_Combo_ModbusBaudrate.SelectedItem = item
            End If
        Next

        For Each item In Menu.PAR_Combo_ModbusParity.Items
            If item.Value = ModBusArray(MODBUSParity.Pointer).AsUShort Then
                Menu.PAR_Combo_ModbusParity.SelectedItem = item
            End If
        Next

        Menu.PAR_Textbox_ModbusAddress.Text = CStr(ModBusArray(MODBUSAddress.Pointer).AsUShort)
        Menu.PAR_TextBox_ServiceLevelAccessCode.Text = CStr(ModBusArray(ServiceLevelAccessCode.Pointer).AsUShort)
        ' The checkboxes follow the decoded ViewsettingsBits, not the raw register, so they show
        ' the state from the last GetAllSensorValues or PAR_SaveValues.
        Menu.PAR_CheckBox_ExtraDigit.Checked = ViewsettingsBits(Enums.Viewsettingsbits.Extra_Digit)
        Menu.PAR_CheckBox_NoiseFilter.Checked = ViewsettingsBits(Enums.Viewsettingsbits.Noise_Filtering)
        Menu.PAR_Label_Synchronised.Text = TranslateMessage("message012")
        Menu.PAR_Label_Synchronised.ForeColor = SynchronisedColor
        ParametersTabHoldEvents = False
    End Sub
    ''' <summary>
    ''' Rebuilds both tab strips. With Enable True the pages added depend on the current access
    ''' level; with False only the connection page is left.
    ''' </summary>
    Public Sub EnableTabPages(Enable As Boolean)
        ' The handlers are detached while pages are removed and added, so these changes do not run
        ' them; they are attached again at the end.
        RemoveHandler Menu.FactorySettingsTabControl.SelectedIndexChanged, AddressOf FactorySettingsTabControl_SelectedIndexChanged
        RemoveHandler Menu.MainTabControl.SelectedIndexChanged, AddressOf MainTabControl_SelectedIndexChanged
        Dim Selctedtabindex As Integer
        ' Kept so that the same position can be selected again after the rebuild.
        Selctedtabindex = Menu.MainTabControl.SelectedIndex
        ' No page is selected while pages are removed and added: Mono keeps a selected index past
        ' the remaining pages and fails when the focus leaves a removed page.
        Menu.MainTabControl.SelectedIndex = -1
        Menu.MainTabControl.TabPages.Remove(Menu.TabCalibration)
        Menu.MainTabControl.TabPages.Remove(Menu.TabDataExport)
        Menu.MainTabControl.TabPages.Remove(Menu.TabFactorySettings)
        Menu.MainTabControl.TabPages.Remove(Menu.TabGeneralSettings)
        Menu.MainTabControl.TabPages.Remove(Menu.TabParameters)
        Menu.MainTabControl.TabPages.Remove(Menu.TabMeasurement)
        Menu.MainTabControl.TabPages.Remove(Menu.TabSensorID)

        Menu.FactorySettingsTabControl.TabPages.Remove(Menu.TabFSSettings)
        Menu.FactorySettingsTabControl.TabPages.Remove(Menu.TabFSSave_Restore)
        Menu.FactorySettingsTabControl.TabPages.Remove(Menu.TabFSCalibrationUnit0)
        Menu.FactorySettingsTabControl.TabPages.Remove(Menu.TabFSCalibrationUnit1)

        If Enable = True Then
            ' The connection page is taken out and added again so that it comes after Sensor ID in
            ' the tab order.
            Menu.MainTabControl.TabPages.Remove(Menu.TabCommSettings)
            Menu.MainTabControl.TabPages.Add(Menu.TabMeasurement)
            Menu.MainTabControl.TabPages.Add(Menu.TabGeneralSettings)
            Menu.MainTabControl.TabPages.Add(Menu.TabDataExport)
            Menu.MainTabControl.TabPages.Add(Menu.TabSensorID)
            Menu.MainTabControl.TabPages.Add(Menu.TabCommSettings)
            ' The tests use >=, so levels add up: level 2 adds Parameters, plus Calibration when
            ' unit 2 exists; level 3 also adds Factory Settings with its settings and save/restore
            ' pages; level 4 also adds the unit 0 and unit 1 calibration pages for the units that
            ' are present.
            If ModBusArray(RI_CurAccessLevel).AsUShort >= 2 Then
                If SensorUnitNrIsAvailable(2) Then Menu.MainTabControl.TabPages.Add(Menu.TabCalibration)
                Menu.MainTabControl.TabPages.Add(Menu.TabParameters)
            End If
            If ModBusArray(RI_CurAccessLevel).AsUShort >= 3 Then
                Menu.MainTabControl.TabPages.Add(Menu.TabFactorySettings)
                Menu.FactorySettingsTabControl.TabPages.Add(Menu.TabFSSettings)
                Menu.FactorySettingsTabControl.TabPages.Add(Menu.TabFSSave_Restore)
            End If
            If ModBusArray(RI_CurAccessLevel).AsUShort >= 4 Then
                If SensorUnitNrIsAvailable(0) Then Menu.FactorySettingsTabControl.TabPages.Add(Menu.TabFSCalibrationUnit0)
                If SensorUnitNrIsAvailable(1) Then Menu.FactorySettingsTabControl.TabPages.Add(Menu.TabFSCalibrationUnit1)
            End If

            ' The old index is applied to the rebuilt list, so the same position stays selected,
            ' which may now hold another page. Past the end of the shorter list the connection
            ' page is selected.
            If Selctedtabindex < Menu.MainTabControl.TabPages.Count Then
                Menu.MainTabControl.SelectedIndex = Menu.MainTabControl.TabPages.IndexOf(Menu.MainTabControl.TabPages(Selctedtabindex))
            Else
                Menu.MainTabControl.SelectedIndex = Menu.MainTabControl.TabPages.IndexOf(Menu.TabCommSettings)
            End If

        Else
            ' Only the connection page is left here, so visibility only needs to be applied to its
            ' controls.
            SetTabControlsVisibility(Menu.TabCommSettings)  'reset all tags
            Menu.MainTabControl.SelectedTab = Menu.TabCommSettings
        End If
        ' Page texts are translated again while the handlers are still detached.
        ChangeLanguage()
        AddHandler Menu.FactorySettingsTabControl.SelectedIndexChanged, AddressOf FactorySettingsTabControl_SelectedIndexChanged
        AddHandler Menu.MainTabControl.SelectedIndexChanged, AddressOf MainTabControl_SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Shows NrOfPoints calibration points from the register image and then validates the grid.
    ''' Each point takes three registers from RegisterPointer: the first holds the input value in
    ''' the based-on unit and the second the output value in CalibrationUnit, so for pointer 100
    ''' point 2 reads 103 and 104. With UpdateMirror the 1-based CalMirrorTable gets the same text,
    ''' and the validators compare the grid with it to decide whether the table is synchronised.
    ''' </summary>
    Public Sub Load_DataGrid(ByRef Datagrid As DataGridView, NrOfPoints As Integer, RegisterPointer As Integer, ByRef SynchroField As Label, CalibrationUnit As RegisterValue,
                             ByRef MessageLabel As Label, ByRef SaveButton As Button, UpdateMirror As Boolean)
        Datagrid.Rows.Clear()
        ' Every mirror entry up to MaxNumberOfCalibrationPoints is visited, so points past
        ' NrOfPoints are mirrored as 0 while only the first NrOfPoints become rows.
        For i = 1 To MaxNumberOfCalibrationPoints
            If i <= NrOfPoints Then
                ' Column 0 is the point number, column 1 the output value divided by
                ' CalibrationUnit.Factor, column 2 the input value divided by the based-on unit's
                ' factor.
                Datagrid.Rows.Add(New String() {CStr(i), CStr(ModBusArray(RegisterPointer + 1 + 3 * (i - 1)).AsShort / CalibrationUnit.Factor), CStr(ModBusArray(RegisterPointer + 3 * (i - 1)).AsShort / SensorUnits(CurrentBasedonUnitNumber).Factor)})
                If UpdateMirror = True Then
                    CalMirrorTable(i).FromValue = CStr(ModBusArray(RegisterPointer + 3 * (i - 1)).AsShort / SensorUnits(CurrentBasedonUnitNumber).Factor)
                    CalMirrorTable(i).ToValue = CStr(ModBusArray(RegisterPointer + 1 + 3 * (i - 1)).AsShort / CalibrationUnit.Factor)
                End If
            Else
                If UpdateMirror = True Then
                    CalMirrorTable(i).FromValue = CStr(0)
                    CalMirrorTable(i).ToValue = CStr(0)

                End If
            End If
        Next
        ' The CAL grid gets the CDU validator, which also derives that unit's factor; every other
        ' grid uses the generic one.
        If Datagrid Is Menu.CAL_DataGridView Then
            Validate_DataGrid_CDU(Datagrid, RegisterPointer, SynchroField, CalibrationUnit, MessageLabel, SaveButton)
        Else
            Validate_DataGrid(Datagrid, RegisterPointer, SynchroField, CalibrationUnit, MessageLabel, SaveButton)
        End If
    End Sub
    ''' <summary>
    ''' Validates a calibration grid. Only when every check passes does it write the grid into the
    ''' register image (not to the device) and enable SaveButton. Both value columns must rise
    ''' strictly from row to row. The last row must fit a signed 16-bit register after scaling, and
    ''' so must the line through the last two points extended to the sensor's unit-0 maximum. On a
    ''' failure the offending cell turns red, MessageLabel explains and False is returned with
    ''' SaveButton still disabled.
    ''' </summary>
    Public Function Validate_DataGrid(ByRef Datagrid As DataGridView, RegisterPointer As Integer, ByRef SynchroField As Label, CalibrationUnit As RegisterValue, ByRef MessageLabel As Label, ByRef SaveButton As Button) As Boolean
        Datagrid.Refresh()
        Dim MaxSensor0Value As Single
        Dim Slope As Single
        Dim MaxToValue As Single
        Dim i As Integer

        Dim ReturnValue As Boolean = True
        Dim TableIsSynchronised As Boolean = True
        ' Save stays disabled and the label reads not synchronised until the whole grid has
        ' passed.
        SaveButton.Enabled = False
        SynchroField.Text = TranslateMessage("message013")
        SynchroField.ForeColor = NotSynchronisedColor

        ' Converts the raw unit-0 maximum into display units, the units of column 2.
        MaxSensor0Value = SensorUnit0MaxValue / SensorUnits(0).Factor

        For i = 0 To Datagrid.RowCount - 1
            If i > 0 Then 'second time around

                ' Equal neighbours fail as well. The first failing cell ends the check, so later
                ' rows keep their previous colouring.
                If CDec(Datagrid(1, i).Value) <= CDec(Datagrid(1, i - 1).Value) Then
                    Datagrid(1, i).Style.BackColor = Color.Red
                    MessageLabel.Text = TranslateMessage("message060", CStr(CDec(Datagrid(1, i - 1).Value)), CStr(CDec(Datagrid(1, i).Value)))
                    Return False

                Else
                    Datagrid(1, i).Style.BackColor = Color.Empty
                End If
                If CDec(Datagrid(2, i).Value) <= CDec(Datagrid(2, i - 1).Value) Then
                    Datagrid(2, i).Style.BackColor = Color.Red
                    MessageLabel.Text = TranslateMessage("message060", CStr(CDec(Datagrid(2, i - 1).Value)), CStr(CDec(Datagrid(2, i).Value)))
                    Return False

                Else
                    Datagrid(2, i).Style.BackColor = Color.Empty
                End If

            End If

            ' Any difference from the mirror text clears the synchronised state but does not fail
            ' validation.
            If Datagrid(1, i).Value <> CalMirrorTable(i + 1).ToValue Or Datagrid(2, i).Value <> CalMirrorTable(i + 1).FromValue Then
                TableIsSynchronised = False
            End If
        Next

        i = Datagrid.RowCount - 1
        ' The allowed range after multiplying by the unit factor is -32766 to 32767; with factor
        ' 100 an entry of 400 becomes 40000 and fails.
        If Datagrid(1, i).Value * CalibrationUnit.Factor > 32767 Or Datagrid(1, i).Value * CalibrationUnit.Factor < -32766 Then   'test big slope....
            Datagrid(1, i).Style.BackColor = Color.Red
            MessageLabel.Text = TranslateMessage("message061")
            Return False
        ElseIf Datagrid(2, i).Value * SensorUnits(CurrentBasedonUnitNumber).Factor > 32767 Or Datagrid(2, i).Value * SensorUnits(CurrentBasedonUnitNumber).Factor < -32766 Then   'test big slope....
            Datagrid(2, i).Style.BackColor = Color.Red
            MessageLabel.Text = TranslateMessage("message061")
            Return False
        Else    ''expolate to max value in sensor for Unit 0
            ' Extends the last segment to the unit-0 maximum. Example: rows (from 10, to 20) and
            ' (from 20, to 40) with a maximum of 100 give slope 2 and 200; with factor 100 that is
            ' 20000 and passes, with factor 1000 it fails.
            Slope = (Datagrid(1, i).Value - CDec(Datagrid(1, i - 1).Value)) / (Datagrid(2, i).Value - CDec(Datagrid(2, i - 1).Value))
            MaxToValue = (MaxSensor0Value - CSng(CDec(Datagrid(2, i - 1).Value))) * Slope + CSng(CDec(Datagrid(1, i - 1).Value))
            If MaxToValue * CalibrationUnit.Factor > 32767 Or MaxToValue * CalibrationUnit.Factor < -32766 Then   ' test if high extrapolation is too high 
                Datagrid(2, i).Style.BackColor = Color.Red
                Datagrid(1, i).Style.BackColor = Color.Red
                MessageLabel.Text = TranslateMessage("message061")
                Return False
            End If

        End If

        ' Synchronisation only changes the label; a valid but edited table still enables
        ' SaveButton.
        If TableIsSynchronised = True Then
            SynchroField.Text = TranslateMessage("message012")
            SynchroField.ForeColor = SynchronisedColor
        Else
            SynchroField.Text = TranslateMessage("message013")
            SynchroField.ForeColor = NotSynchronisedColor

        End If
        SaveButton.Enabled = True


        MessageLabel.Text = ""

        ' Ten points are always written, zeros for missing rows, so points left over from a longer
        ' table do not remain; CInt rounds the scaled value.
        For i = 0 To 9
            If i < Datagrid.RowCount Then
                ModBusArray(RegisterPointer + 1 + 3 * (i)).AsShort = CInt(CSng(CDec(Datagrid(1, i).Value)) * CalibrationUnit.Factor)
                ModBusArray(RegisterPointer + 3 * (i)).AsShort = CInt(CSng(CDec(Datagrid(2, i).Value)) * SensorUnits(CurrentBasedonUnitNumber).Factor)
            Else
                ModBusArray(RegisterPointer + 1 + 3 * (i)).AsShort = 0
                ModBusArray(RegisterPointer + 3 * (i)).AsShort = 0
            End If
        Next
        Return ReturnValue
    End Function
    ''' <summary>
    ''' Version of Validate_DataGrid for the CDU table. It also keeps every input value at or below
    ''' the unit-0 maximum and interpolates the output at ten percent of that maximum. It then
    ''' chooses CalibrationUnit.Factor itself as a power of ten from the extrapolated maximum, and
    ''' the ByRef parameter passes the new factor back to the caller.
    ''' </summary>
    Public Function Validate_DataGrid_CDU(ByRef Datagrid As DataGridView, RegisterPointer As Integer, ByRef SynchroField As Label, ByRef CalibrationUnit As RegisterValue, ByRef MessageLabel As Label, ByRef SaveButton As Button) As Boolean

        Datagrid.Refresh()
        Dim ReturnValue As Boolean = True
        Dim TableIsSynchronised As Boolean = True
        SynchroField.Text = TranslateMessage("message013")
        SynchroField.ForeColor = NotSynchronisedColor
        SaveButton.Enabled = False
        ' The save-to-file button follows the same rule as SaveButton and is enabled only after a
        ' full pass.
        Menu.CAL_Button_SaveToFile.Enabled = False
        Dim MaxSensor0Value As Single
        Dim Slope As Single
        Dim MaxToValue As Single
        Dim i As Integer

        Dim TenPercSlope As Single
        Dim TenPercToValue As Single

        ' The same unit-0 limit as in Validate_DataGrid, here also the upper bound for every input
        ' value.
        MaxSensor0Value = SensorUnit0MaxValue / SensorUnits(0).Factor

        For i = 0 To Datagrid.RowCount - 1
            If i > 0 Then 'second time around

                If CDec(Datagrid(1, i).Value) <= CDec(Datagrid(1, i - 1).Value) Then
                    Datagrid(1, i).Style.BackColor = Color.Red
                    MessageLabel.Text = TranslateMessage("message060", CStr(CDec(Datagrid(1, i - 1).Value)), CStr(CDec(Datagrid(1, i).Value)))
                    Return False
                Else
                    Datagrid(1, i).Style.BackColor = Color.Empty
                End If
                If CDec(Datagrid(2, i).Value) <= CDec(Datagrid(2, i - 1).Value) Then
                    Datagrid(2, i).Style.BackColor = Color.Red
                    MessageLabel.Text = TranslateMessage("message060", CStr(CDec(Datagrid(2, i - 1).Value)), CStr(CDec(Datagrid(2, i).Value)))
                    Return False
                Else
                    Datagrid(2, i).Style.BackColor = Color.Empty
                End If

                ' Uses the segment that straddles ten percent of the maximum, or the last segment
                ' when every input lies below it, and interpolates the output there into
                ' TenPercToValue. If an input equals exactly ten percent, the later of the two
                ' qualifying segments wins.
                If (CSng(CDec(Datagrid(2, i).Value)) >= MaxSensor0Value / 10 And CSng(CDec(Datagrid(2, i - 1).Value)) <= MaxSensor0Value / 10) Or (i = Datagrid.RowCount - 1 And CSng(CDec(Datagrid(2, i).Value)) < MaxSensor0Value / 10) Then
                    TenPercSlope = (Datagrid(1, i).Value - CDec(Datagrid(1, i - 1).Value)) / (Datagrid(2, i).Value - CDec(Datagrid(2, i - 1).Value))
                    TenPercToValue = (MaxSensor0Value / 10 - CSng(CDec(Datagrid(2, i - 1).Value))) * TenPercSlope + CSng(CDec(Datagrid(1, i - 1).Value))
                End If
            End If

            If Datagrid(1, i).Value <> CalMirrorTable(i + 1).ToValue Or Datagrid(2, i).Value <> CalMirrorTable(i + 1).FromValue Then
                TableIsSynchronised = False
            End If
            ' Inputs above the sensor's unit-0 maximum are rejected with message065, which names
            ' the unit and the limit.
            If CSng(CDec(Datagrid(2, i).Value)) > MaxSensor0Value Then
                MessageLabel.Text = TranslateMessage("message065", SensorUnits(0).Unit, MaxSensor0Value)
                Datagrid(2, i).Style.BackColor = Color.Red
                Return False
            End If
        Next

        i = Datagrid.RowCount - 1
        If (Datagrid(2, i).Value - CDec(Datagrid(2, i - 1).Value)) <> 0 Then
            ' Extends the last segment to the unit-0 maximum, as the generic validator does.
            Slope = (Datagrid(1, i).Value - CDec(Datagrid(1, i - 1).Value)) / (Datagrid(2, i).Value - CDec(Datagrid(2, i - 1).Value))
            MaxToValue = (MaxSensor0Value - CSng(CDec(Datagrid(2, i - 1).Value))) * Slope + CSng(CDec(Datagrid(1, i - 1).Value))

            ''expolate to max value in sensor for Unit 0
            Dim FactorExponent As Single
            ' Picks the largest power of ten that keeps MaxToValue within 32767. For 500,
            ' 500/32767 is about 0.0153, minus its log10 is about 1.82, floored to 1, so the
            ' factor is 10 and 500 maps to 5000. For 5 the same steps give a factor of 1000.
            FactorExponent = CSng(-Math.Log10(MaxToValue / 32767))
            FactorExponent = CSng(Math.Floor(FactorExponent))
            CalibrationUnit.Factor = CSng(10 ^ FactorExponent)


        Else
            MessageLabel.Text = TranslateMessage("message060", CStr(CDec(Datagrid(1, i - 1).Value)), CStr(CDec(Datagrid(1, i).Value)))
            Return False
        End If

        i = Datagrid.RowCount - 1
        ' Rejects a curve whose extrapolated maximum is more than 100 times the output at ten
        ' percent: 500 against 2 gives 250 and fails with message059.
        If MaxToValue / TenPercToValue > 100 Then
            Datagrid(1, i).Style.BackColor = Color.Red
            MessageLabel.Text = TranslateMessage("message059", SensorUnits(0).Unit, MaxSensor0Value / 10, TenPercToValue, MaxSensor0Value, MaxToValue)
            Return False
        ElseIf Datagrid(1, i).Value * CalibrationUnit.Factor > 32767 Or Datagrid(1, i).Value * CalibrationUnit.Factor < -32766 Then   'test big slope....
            Datagrid(1, i).Style.BackColor = Color.Red
            MessageLabel.Text = TranslateMessage("message061")
            Return False
        ElseIf Datagrid(2, i).Value * SensorUnits(0).Factor > 32767 Or Datagrid(2, i).Value * SensorUnits(0).Factor < -32766 Then   'test big slope....
            Datagrid(2, i).Style.BackColor = Color.Red
            MessageLabel.Text = TranslateMessage("message061")
            Return False
        ElseIf MaxToValue * CalibrationUnit.Factor > 32767 Or MaxToValue * CalibrationUnit.Factor < -32766 Then   ' test if high extrapolation is too high 
            Datagrid(2, i).Style.BackColor = Color.Red
            Datagrid(1, i).Style.BackColor = Color.Red
            Return False
        End If

        If TableIsSynchronised = True Then
            SynchroField.Text = TranslateMessage("message012")
            SynchroField.ForeColor = SynchronisedColor
        Else
            SynchroField.Text = TranslateMessage("message013")
            SynchroField.ForeColor = NotSynchronisedColor

        End If
        SaveButton.Enabled = True
        Menu.CAL_Button_SaveToFile.Enabled = True

        MessageLabel.Text = ""

        ' Writes back like Validate_DataGrid, but the input values use unit 0's factor instead of
        ' the based-on unit's.
        For i = 0 To 9
            If i < Datagrid.RowCount Then
                ModBusArray(RegisterPointer + 1 + 3 * (i)).AsShort = CInt(CSng(CDec(Datagrid(1, i).Value)) * CalibrationUnit.Factor)
                ModBusArray(RegisterPointer + 3 * (i)).AsShort = CInt(CSng(CDec(Datagrid(2, i).Value)) * SensorUnits(0).Factor)
            Else
                ModBusArray(RegisterPointer + 1 + 3 * (i)).AsShort = 0
                ModBusArray(RegisterPointer + 3 * (i)).AsShort = 0
            End If
        Next
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Use a random tag on the text Box to set its visibility Initially (low priveliged user)
    ''' The programe will only turn this one on NEVER Off 
    ''' if When a high privileged user is entering the tabpage the other physically placed items will be hidden by the program,
    ''' but not by the tag based visibilty
    ''' </summary>
    ''' <remarks></remarks>
    '''
    Public Sub Set_Field_Tags()
        ' Each Tag is a RegisterValue whose Pointer SetControlVisibility passes to HasAccess. A
        ' control tagged with a real register follows that register's levels. The ACCESS entries
        ' are pseudo registers with fixed levels from SetSpecialRegisterAccess; ACCESSRESELLER,
        ' for example, shows a control from level 3 up, and a text box tagged with it becomes
        ' editable only at level 7.
        Menu.FS_SET_TextBox_Unit0AvgNr.Tag = ACCESSRESELLER
        Menu.FS_SET_Label_Unit0AvgNr.Tag = ACCESSRESELLER
        Menu.FS_SET_Combo_ActiveUnit.Tag = ACCESSRESELLER
        Menu.FS_SET_Label_ActiveUnit.Tag = ACCESSRESELLER
        Menu.FS_SET_TextBox_FilterWindow.Tag = SensorFilterAVGnrF
        Menu.FS_SET_Label_FilterWindow.Tag = SensorFilterAVGnrF
        Menu.FS_SET_TextBox_TempAvgNr.Tag = ACCESSRESELLER
        Menu.FS_SET_Label_TempAvgNr.Tag = ACCESSRESELLER
        Menu.FS_SET_TextBox_PathLength.Tag = PathLength
        Menu.FS_SET_Label_PathLength.Tag = PathLength

        Menu.FS_SET_Label_PathLengthUnit.Tag = PathLength

        Menu.FS_SET_Combo_CurrentloopMode.Tag = ACCESSRESELLER
        Menu.FS_SET_Label_CurrentLoopMode.Tag = ACCESSRESELLER
        Menu.FS_SET_TextBox_CurrentloopMin.Tag = ACCESSRESELLER
        Menu.FS_SET_Label_CurrentLoopMin.Tag = ACCESSRESELLER
        Menu.FS_SET_Label_CurrentloopMinUnit.Tag = ACCESSRESELLER
        Menu.FS_SET_TextBox_CurrentloopMax.Tag = ACCESSRESELLER
        Menu.FS_SET_Label_CurrentLoopMax.Tag = ACCESSRESELLER
        Menu.FS_SET_Label_CurrentloopMaxUnit.Tag = ACCESSRESELLER

        Menu.FS_SET_TextBox_CurrentloopFail.Tag = ACCESSRESELLER
        Menu.FS_SET_Label_CurrentLoopFail.Tag = ACCESSRESELLER

        Menu.FS_SET_TextBox_NomLEDVolt.Tag = NominalLEDVoltage
        Menu.FS_SET_Label_NomLEDVolt.Tag = NominalLEDVoltage
        Menu.FS_SET_Label_NomLEDVoltUnit.Tag = NominalLEDVoltage

        Menu.FS_SET_TextBox_PCBTempHysteresis.Tag = PCBTempHysteresis
        Menu.FS_SET_Label_PCBTempHysteresis.Tag = PCBTempHysteresis
        Menu.FS_SET_Label_PCBTempHysteresisUnit.Tag = PCBTempHysteresis

        Menu.FS_SET_TextBox_PT1000TempHysteresis.Tag = PT1000TempHysteresis
        Menu.FS_SET_Label_PT1000TempHysteresis.Tag = PT1000TempHysteresis
        Menu.FS_SET_Label_PT1000TempHysteresisUnit.Tag = PT1000TempHysteresis
        Menu.FS_SET_TextBox_PCBMaxLimit.Tag = MaxPCBTemp
        Menu.FS_SET_Label_PCBMaxLimit.Tag = MaxPCBTemp
        Menu.FS_SET_Label_PCBMaxLimitUnit.Tag = MaxPCBTemp

        Menu.FS_SET_TextBox_SwitchOnLevel.Tag = ACCESSRESELLER
        Menu.FS_SET_Label_SwitchONLevel.Tag = ACCESSRESELLER
        Menu.FS_SET_Label_SwitchOnLevelUnit.Tag = ACCESSRESELLER
        Menu.FS_SET_TextBox_SwitchOffLevel.Tag = ACCESSRESELLER
        Menu.FS_SET_Label_SwitchOffLevel.Tag = ACCESSRESELLER
        Menu.FS_SET_Label_SwitchOffLevelUnit.Tag = ACCESSRESELLER

        Menu.FS_SET_Combo_SwitchFunction.Tag = ACCESSRESELLER
        Menu.FS_SET_Label_SwitchFunction.Tag = ACCESSRESELLER
        Menu.FS_SET_TextBox_SwitchDelayTime.Tag = ACCESSRESELLER
        Menu.FS_SET_Label_SwitchDelayTime.Tag = ACCESSRESELLER
        Menu.FS_SET_Label_SwitchDelayTimeUnit.Tag = ACCESSRESELLER

        Menu.FS_SET_TextBox_ModbusAddress.Tag = ACCESSRESELLER
        Menu.FS_SET_Label_ModbusAddress.Tag = ACCESSRESELLER
        Menu.FS_SET_Combo_ModbusBaudrate.Tag = ACCESSRESELLER
        Menu.FS_SET_Label_ModbusBaudrate.Tag = ACCESSRESELLER
        Menu.FS_SET_Combo_ModbusParity.Tag = ACCESSRESELLER
        Menu.FS_SET_Label_ModbusParity.Tag = ACCESSRESELLER

        Menu.FS_SET_TextBox_PT1000MaxLimit.Tag = PT1000MaxLimit
        Menu.FS_SET_Label_PT1000MaxLimit.Tag = PT1000MaxLimit
        Menu.FS_SET_Label_PT1000MaxLimitUnit.Tag = PT1000MaxLimit

        Menu.FS_SET_TextBox_PCBMaxLimit.Tag = PCBMaxLimit
        Menu.FS_SET_Label_PCBMaxLimit.Tag = PCBMaxLimit
        Menu.FS_SET_Label_PCBMaxLimitUnit.Tag = PCBMaxLimit

        Menu.FS_SET_TextBox_Correction4V1vsVdd.Tag = Correction4V1vsVdd
        Menu.FS_SET_Label_Correction4V1vsVdd.Tag = Correction4V1vsVdd
        Menu.FS_SET_Label_Correction4V1vsVddUnit.Tag = Correction4V1vsVdd


        Menu.FS_SET_Button_SaveValues.Tag = ACCESSRESELLER

        'FS_Cal sensor0
        Menu.FS_CalUnit0_TextBox_Set_Temp.Tag = PT1000TempOffset
        Menu.FS_CalUnit0_Label_Set_Temp_Unit.Tag = PT1000TempOffset
        Menu.FS_CalUnit0_TextBox_Set_TempCorrFactor.Tag = TempCorrectionFactor
        Menu.FS_CalUnit0_Label_Set_TempCorrFactor_Unit.Tag = TempCorrectionFactor

        ' Buttons are only shown or hidden, so only the read level of ACCESSMANUFACTURER, 4,
        ' matters for them.
        Menu.FS_CalUnit0_Button_Zero.Tag = ACCESSMANUFACTURER
        Menu.FS_CalUnit0_Button_SetTemp.Tag = ACCESSMANUFACTURER

        Menu.FS_CalUnit0_TextBox_Set_F_SlopeAFactor.Tag = ADCTempAFactor
        Menu.FS_CalUnit0_TextBox_Set_F_SlopeBFactor.Tag = ADCTempBFactor
        Menu.FS_CalUnit0_TextBox_Set_F_SlopeCFactor.Tag = ADCTempCFactor
        Menu.FS_CalUnit0_TextBox_Set_T_Fix.Tag = ADCFixTemp
        Menu.FS_CalUnit0_Label_Set_T_Fix_Unit.Tag = ADCFixTemp

        Menu.FS_CalUnit0_Button_Set_T_Fix.Tag = ACCESSMANUFACTURER
        Menu.FS_CalUnit0_Button_Set_F_SlopeFactor.Tag = ACCESSMANUFACTURER

        Menu.CAL_TextBox_CDUUnit.Tag = CDUUnitName
        Menu.CAL_Label_CDUUnit.Tag = CDUUnitName
        Menu.CAL_Label_CDUUnitFactor.Tag = ACCESSMANUFACTURER
        Menu.CAL_TextBox_CDUUnitFactor.Tag = ACCESSMANUFACTURER

        Menu.ID_TextBox_PCBVersion.Tag = HardwareID
        Menu.ID_TextBox_Label_PCBVersion.Tag = HardwareID
        Menu.ID_TextBox_FirmwareID.Tag = FirmwareID
        Menu.ID_TextBox_Label_FirmwareID.Tag = FirmwareID
        Menu.ID_TextBox_PCBId.Tag = SensorID
        Menu.ID_TextBox_Label_PCBId.Tag = SensorID
        Menu.ID_TextBox_SensorSerieNr_Current.Tag = SensorSerieNr
        Menu.ID_TextBox_Label_SensorSerienr.Tag = SensorSerieNr
        Menu.ID_TextBox_SensorTypeNr_Current.Tag = SensorTypeNr
        Menu.ID_TextBox_Label_SensorTypenr.Tag = SensorTypeNr
        Menu.ID_TextBox_SensorTagNr_Current.Tag = SensorTagNr
        Menu.ID_TextBox_Label_SensorTagnr.Tag = SensorTagNr
        Menu.ID_TextBox_Reseller_Current.Tag = ResellerID
        Menu.ID_TextBox_Label_ResellerID.Tag = ResellerID
        ' This pseudo register is readable from level 2 and writable from level 4, so the text box
        ' shows for service users but stays read-only until level 4.
        Menu.ID_TextBox_Manufacturer_Current.Tag = ACCESSR_Service_W_Manufacturer
        Menu.ID_TextBox_Label_ManufacturerID.Tag = ACCESSR_Service_W_Manufacturer
        Menu.ID_TextBox_Techniveau_Current.Tag = TechniveauID
        Menu.ID_TextBox_Label_TechniveauID.Tag = TechniveauID
        Menu.ID_TextBox_Label_BootLoaderID.Tag = BootLoaderID
        Menu.ID_TextBox_BootLoaderID.Tag = BootLoaderID
        Menu.ID_Button_SaveSensorId.Tag = ACCESSSERVICE

        Menu.PAR_Label_Synchronised.Tag = ACCESSR_Service_W_Manufacturer
        Menu.PAR_TextBox_Unit0AvgNr.Tag = SensorAVGnr
        Menu.PAR_Label_Unit0AvgNr.Tag = SensorAVGnr
        Menu.PAR_CheckBox_ExtraDigit.Tag = Viewsettings
        Menu.PAR_Label_ExtraDigit.Tag = Viewsettings
        Menu.PAR_CheckBox_NoiseFilter.Tag = Viewsettings
        Menu.PAR_Label_NoiseFilter.Tag = Viewsettings
        Menu.PAR_TextBox_TempAvgNr.Tag = PT1000AVGnr
        Menu.PAR_Label_TempAvgNr.Tag = PT1000AVGnr
        Menu.PAR_Combo_ActiveUnit.Tag = ActiveUnit
        Menu.PAR_Label_ActiveUnit.Tag = ActiveUnit

        Menu.PAR_Combo_CurrentloopMode.Tag = CurrentLoopMode
        Menu.PAR_Label_CurrentloopMode.Tag = CurrentLoopMode
        Menu.PAR_TextBox_CurrentloopMin.Tag = CurrentLoopMinValue
        Menu.PAR_Label_CurrentloopMin.Tag = CurrentLoopMinValue
        Menu.PAR_Label_CurrentloopMinUnit.Tag = CurrentLoopMinValue
        Menu.PAR_TextBox_CurrentloopMax.Tag = CurrentLoopMaxValue
        Menu.PAR_Label_CurrentloopMax.Tag = CurrentLoopMaxValue
        Menu.PAR_Label_CurrentloopMaxUnit.Tag = CurrentLoopMaxValue
        Menu.PAR_TextBox_CurrentloopFail.Tag = CurrentLoopFailureValue
        Menu.PAR_Label_CurrentloopFail.Tag = CurrentLoopFailureValue

        Menu.PAR_TextBox_SwitchOnLevel.Tag = SwitchOnLevel
        Menu.PAR_Label_SwitchOnLevel.Tag = SwitchOnLevel
        Menu.PAR_Label_SwitchOnLevelUnit.Tag = SwitchOnLevel

        Menu.PAR_TextBox_SwitchOffLevel.Tag = SwitchOffLevel
        Menu.PAR_Label_SwitchOffLevel.Tag = SwitchOffLevel
        Menu.PAR_Label_SwitchOffLevelUnit.Tag = SwitchOffLevel
        Menu.PAR_Combo_SwitchFunction.Tag = SwitchFunction
        Menu.PAR_Label_SwitchFunction.Tag = SwitchFunction
        Menu.PAR_TextBox_SwitchDelayTime.Tag = SwitchDelay
        Menu.PAR_Label_SwitchDelayTime.Tag = SwitchDelay
        Menu.PAR_Label_SwitchDelayTimeUnit.Tag = SwitchDelay
        Menu.PAR_Textbox_ModbusAddress.Tag = MODBUSAddress
        Menu.PAR_Label_ModbusAddress.Tag = MODBUSAddress

        Menu.PAR_Combo_ModbusBaudrate.Tag = MODBUSBaudRate
        Menu.PAR_Label_ModbusBaudrate.Tag = MODBUSBaudRate
        Menu.PAR_Combo_ModbusParity.Tag = MODBUSParity
        Menu.PAR_Label_ModbusParity.Tag = MODBUSParity
        Menu.PAR_Button_SaveSensorPars.Tag = ACCESSSERVICE
        Menu.PAR_Button_RestoreSensorPars.Tag = ACCESSSERVICE

        Menu.PAR_TextBox_ServiceLevelAccessCode.Tag = ServiceLevelAccessCode
        Menu.PAR_Label_ServiceLevelAccessCode.Tag = ServiceLevelAccessCode
        Menu.PAR_Button_SaveValuesAsFS.Tag = ACCESSRESELLER


        ' Counters shown from a word pair are tagged with one word of the pair, and that word's
        ' levels decide visibility for the whole value.
        Menu.GS_Label_UpTime.Tag = SecondsUp_HighWord
        Menu.GS_TextBox_UpTime.Tag = SecondsUp_HighWord
        Menu.GS_Label_Startups.Tag = Startups_HighWord
        Menu.GS_TextBox_Startups.Tag = Startups_HighWord
        Menu.GS_Label_SensorHighestTemp.Tag = ACCESSFREE
        Menu.GS_TextBox_SensorHighestTemp.Tag = ACCESSFREE
        Menu.GS_Label_SensorHighestTempUnit.Tag = ACCESSFREE
        Menu.GS_Label_PCB_HighestTemp.Tag = MaxPCBTemp
        Menu.GS_TextBox_PCB_HighestTemp.Tag = MaxPCBTemp
        Menu.GS_Label_PCB_HighestTempUnit.Tag = MaxPCBTemp
        Menu.GS_Label_PT1000OverTemps.Tag = ACCESSFREE
        Menu.GS_TextBox_PT1000OverTemps.Tag = ACCESSFREE
        Menu.GS_Label_PCBOverTemps.Tag = PCBOvertemps
        Menu.GS_TextBox_PCBOverTemps.Tag = PCBOvertemps
        Menu.GS_Label_Vref2V0.Tag = Vref2V0RAW
        Menu.GS_TextBox_Vref2V0.Tag = Vref2V0RAW
        Menu.GS_Label_Vref2V0Unit.Tag = Vref2V0RAW
        Menu.GS_Label_Vref4V1.Tag = Vref4V1RAW
        Menu.GS_TextBox_Vref4V1.Tag = Vref4V1RAW
        Menu.GS_Label_Vref4V1Unit.Tag = Vref4V1RAW
        Menu.GS_Label_Vref5V0.Tag = VddRAW
        Menu.GS_TextBox_Vref5V0.Tag = VddRAW
        Menu.GS_Label_Vref5V0Unit.Tag = VddRAW
        Menu.GS_Label_CoreVoltage.Tag = CoreVoltageRAW
        Menu.GS_TextBox_CoreVoltage.Tag = CoreVoltageRAW
        Menu.GS_Label_CoreVoltageUnit.Tag = CoreVoltageRAW
        Menu.GS_Label_IRefDemi.Tag = ACCESSMANUFACTURER
        Menu.GS_TextBox_IRefDemi.Tag = ACCESSMANUFACTURER
        Menu.GS_Label_IRefDemiUnit.Tag = ACCESSMANUFACTURER
        Menu.GS_Label_IRefDark.Tag = ACCESSMANUFACTURER
        Menu.GS_TextBox_IRefDark.Tag = ACCESSMANUFACTURER
        Menu.GS_Label_IRefDarkUnit.Tag = ACCESSMANUFACTURER
        Menu.GS_Label_LowVolt.Tag = Brownouts_LowWord
        Menu.GS_TextBox_LowVolt.Tag = Brownouts_LowWord
        Menu.GS_Label_WDTReset.Tag = WDTTimeouts_LowWord
        Menu.GS_TextBox_WDTReset.Tag = WDTTimeouts_LowWord
        Menu.GS_Label_NrOfFlashes.Tag = NrOfFlashes
        Menu.GS_TextBox_NrOfFlashes.Tag = NrOfFlashes
        Menu.GS_Label_PCBTemp.Tag = TC74Temp
        Menu.GS_TextBox_PCBTemp.Tag = TC74Temp
        Menu.GS_Label_PCBTempUnit.Tag = TC74Temp

        Menu.GS_Label_LEDCurrent.Tag = I_LEDRAW
        Menu.GS_TextBox_LEDCurrent.Tag = I_LEDRAW
        Menu.GS_Label_LEDCurrentUnit.Tag = I_LEDRAW

        Menu.GS_Label_LEDVoltage.Tag = V_LEDRAW
        Menu.GS_TextBox_LEDVoltage.Tag = V_LEDRAW
        Menu.GS_Label_LEDVoltageUnit.Tag = V_LEDRAW

        ' A tagged panel is hidden as a whole, and SetTabControlsVisibility still visits its
        ' children.
        Menu.GS_PanelBox_Error1.Tag = ACCESSSERVICE
        Menu.FS_SET_Button_SetLedVoltage.Tag = ACCESSMANUFACTURER
        Menu.GS_Button_SetV4096Correction.Tag = ACCESSROOT
        Menu.Com_ErrorMessage.Tag = ACCESSMANUFACTURER
    End Sub
    ''' <summary>
    ''' Runs after Set_Field_Tags and overrides some of its tags. When
    ''' MinimumFirmwareVersionForFiltering compares greater than or equal to Sensorversion, the
    ''' filter controls are tagged ACCESSROOT, readable only at level 7, which hides them for every
    ''' lower level.
    ''' </summary>
    Public Sub Set_Field_Tags_Exceptions()
        If MinimumFirmwareVersionForFiltering.CompareTo(Sensorversion) >= 0 Then
            Menu.FS_SET_TextBox_FilterWindow.Tag = ACCESSROOT
            Menu.FS_SET_Label_FilterWindow.Tag = ACCESSROOT
        End If
        ' The reference NTU boxes take their levels from the reference registers themselves.
        Menu.FS_CalUnit0_TextBox_LowNTUVal.Tag = REFLowNTUValue
        Menu.FS_CalUnit0_TextBox_HighNTUVal.Tag = REFNTUValue
        If MinimumFirmwareVersionForFiltering.CompareTo(Sensorversion) >= 0 Then
            Menu.PAR_CheckBox_NoiseFilter.Tag = ACCESSROOT
            Menu.PAR_Label_NoiseFilter.Tag = ACCESSROOT
        End If
    End Sub
    ''' <summary>
    ''' Shows a translated message with the assembly name as title and returns the button chosen;
    ''' Par1 to Par6 fill the placeholders %1 to %6.
    ''' </summary>
    Public Function DialogMessage(MessageBoxButtons As MessageBoxButtons, MessageID As String, Optional Par1 As String = "", Optional Par2 As String = "", Optional Par3 As String = "", Optional Par4 As String = "", Optional Par5 As String = "", Optional Par6 As String = "") As DialogResult
        Dim MessageBoxIcon As MessageBoxIcon = MessageBoxIcon.Information
        Dim Message As String
        Message = TranslateMessage(MessageID, Par1, Par2, Par3, Par4, Par5, Par6)

        ' Only plain OK boxes get the information icon; every other button set shows the question
        ' icon.
        If MessageBoxButtons = MessageBoxButtons.OK Then
            MessageBoxIcon = MessageBoxIcon.Information
        Else
            MessageBoxIcon = MessageBoxIcon.Question
        End If

        Return MessageBox.Show(Message, My.Application.Info.AssemblyName, MessageBoxButtons, MessageBoxIcon)

    End Function
    ''' <summary>
    ''' Looks up the message element with this MessageID in XMLTranslate and returns the text of its
    ''' child element named after the current language, with placeholders filled. A missing message
    ''' or language shows a box and returns an empty string, so callers get blank text rather than
    ''' an exception.
    ''' </summary>
    Public Function TranslateMessage(MessageID As String, Optional Par1 As String = "", Optional Par2 As String = "", Optional Par3 As String = "", Optional Par4 As String = "", Optional Par5 As String = "", Optional Par6 As String = "") As String
        Dim XMLNode As Xml.XmlNode
        Dim Message As String = ""
        Dim Language As String
        ' An unset language is replaced by English in My.Settings as well, so later lookups use it
        ' too.
        If My.Settings.Language = "" Or My.Settings.Language = Nothing Then My.Settings.Language = "English" 'leftover precaution
        Language = My.Settings.Language

        ' The ID and language are put into the XPath text unchanged, so neither may contain quotes
        ' or other characters that change the expression.
        XMLNode = XMLTranslate.DocumentElement.SelectSingleNode("//message[@MessageID='" & MessageID & "']/" & Language)
        If XMLNode Is Nothing Then
            MsgBox("Message " & MessageID & " does not exist in the translation XML")
            Return Message
        End If
        Message = XMLNode.InnerText
        Message = ReplaceMessageVariables(Message, Par1, Par2, Par3, Par4, Par5, Par6)
        Return Message
    End Function
    ''' <summary>
    ''' Replacements run in order from %1 to %6, so a parameter that itself contains %2 or a higher
    ''' marker is expanded again by the later steps. The three-character sequence of two backslashes
    ''' followed by n becomes a line break; Visual Basic strings do not treat the backslash as an
    ''' escape.
    ''' </summary>
    Public Function ReplaceMessageVariables(Message As String, Par1 As String, Par2 As String, Par3 As String, Par4 As String, Par5 As String, Par6 As String) As String

        Message = Message.Replace("%1", Par1)
        Message = Message.Replace("%2", Par2)
        Message = Message.Replace("%3", Par3)
        Message = Message.Replace("%4", Par4)
        Message = Message.Replace("%5", Par5)
        Message = Message.Replace("%6", Par6)
        Message = Message.Replace("\\n", Environment.NewLine)
        Return Message
    End Function

    ''' <summary>
    ''' Binds each enum-backed combo to a dictionary from member name to value, displayed by Key and
    ''' selected by Value. The FS and PAR combos share one dictionary but each gets its own
    ''' BindingSource, so their selections stay independent. The active-unit combos bind to
    ''' SensorUnitsAvailable and show Name with the unit number as Value.
    ''' </summary>
    Public Function IntializeEnumCombos()
        Dim Values As New Dictionary(Of String, Integer)
        Dim Value As Integer

        ' Dictionary keys are member names, which are unique, so an enum with two names for one
        ' value still loads.
        For Each Value In [Enum].GetValues(GetType(BaudRateValue))
            Values.Add([Enum].GetName(GetType(BaudRateValue), Value), Value)
        Next

        Menu.FS_SET_Combo_ModbusBaudrate.DataSource = New BindingSource(Values, Nothing)
        Menu.FS_SET_Combo_ModbusBaudrate.DisplayMember = "Key"
        Menu.FS_SET_Combo_ModbusBaudrate.ValueMember = "Value"


        Menu.PAR_Combo_ModbusBaudrate.DataSource = New BindingSource(Values, Nothing)
        Menu.PAR_Combo_ModbusBaudrate.DisplayMember = "Key"
        Menu.PAR_Combo_ModbusBaudrate.ValueMember = "Value"


        'paritycombo
        Dim ValuesPar As New Dictionary(Of String, Integer)
        Dim vparity As Integer

        For Each vparity In [Enum].GetValues(GetType(ParityValue))
            ValuesPar.Add([Enum].GetName(GetType(ParityValue), vparity), vparity)
        Next

        Menu.FS_SET_Combo_ModbusParity.DataSource = New BindingSource(ValuesPar, Nothing)
        Menu.FS_SET_Combo_ModbusParity.DisplayMember = "Key"
        Menu.FS_SET_Combo_ModbusParity.ValueMember = "Value"

        Menu.PAR_Combo_ModbusParity.DataSource = New BindingSource(ValuesPar, Nothing)
        Menu.PAR_Combo_ModbusParity.DisplayMember = "Key"
        Menu.PAR_Combo_ModbusParity.ValueMember = "Value"

        'Switchfunctioncombo
        Dim ValuesSwitch As New Dictionary(Of String, Integer)
        Dim vswitch As Integer

        For Each vswitch In [Enum].GetValues(GetType(SwitchFunctionValue))
            ValuesSwitch.Add([Enum].GetName(GetType(SwitchFunctionValue), vswitch), vswitch)
        Next

        Menu.FS_SET_Combo_SwitchFunction.DataSource = New BindingSource(ValuesSwitch, Nothing)
        Menu.FS_SET_Combo_SwitchFunction.DisplayMember = "Key"
        Menu.FS_SET_Combo_SwitchFunction.ValueMember = "Value"

        Menu.PAR_Combo_SwitchFunction.DataSource = New BindingSource(ValuesSwitch, Nothing)
        Menu.PAR_Combo_SwitchFunction.DisplayMember = "Key"
        Menu.PAR_Combo_SwitchFunction.ValueMember = "Value"

        'CurrentLoopMode 

        Dim ValuesCurrentLoop As New Dictionary(Of String, Integer)
        Dim VCurrentLoop As Integer

        For Each VCurrentLoop In [Enum].GetValues(GetType(CurrentLoopModeValue))
            ValuesCurrentLoop.Add([Enum].GetName(GetType(CurrentLoopModeValue), VCurrentLoop), VCurrentLoop)
        Next

        Menu.FS_SET_Combo_CurrentloopMode.DataSource = New BindingSource(ValuesCurrentLoop, Nothing)
        Menu.FS_SET_Combo_CurrentloopMode.DisplayMember = "Key"
        Menu.FS_SET_Combo_CurrentloopMode.ValueMember = "Value"

        Menu.PAR_Combo_CurrentloopMode.DataSource = New BindingSource(ValuesCurrentLoop, Nothing)
        Menu.PAR_Combo_CurrentloopMode.DisplayMember = "Key"
        Menu.PAR_Combo_CurrentloopMode.ValueMember = "Value"

        Menu.FS_SET_Combo_ActiveUnit.DataSource = New BindingSource(SensorUnitsAvailable, Nothing)
        Menu.FS_SET_Combo_ActiveUnit.DisplayMember = "Name"
        Menu.FS_SET_Combo_ActiveUnit.ValueMember = "Value"

        Menu.PAR_Combo_ActiveUnit.DataSource = New BindingSource(SensorUnitsAvailable, Nothing)
        Menu.PAR_Combo_ActiveUnit.DisplayMember = "Name"
        Menu.PAR_Combo_ActiveUnit.ValueMember = "Value"


    End Function
    ''' <summary>
    ''' Flashes firmware into the sensor or the LCD unit. The steps are: check the device, pick a
    ''' firmware file, prepare the USB serial bridge, reopen it as a COM port and send the password.
    ''' It then answers each block request from the device until the device reports completion or
    ''' the exchange fails.
    ''' </summary>
    Public Sub Flash_Sensor(Device As Devicetype)
        ''' Function opens a file Dialog Poits to the Firmware folder for selecting the Firmware
        ''' After Opening the file and loading into workspace, the function executes the following steps:
        ''' 1) Check if usb connection is present (via FT232 driver)
        ''' 1a) resets device and purges Rx and Tx buffers
        ''' 1b) Set Baudrate etc
        ''' 2) Pulls down Uart Rx ?????? 
        ''' 3) Sends decimal 13 to device in Boot Entry Mode
        ''' 4) Sends Password to Device in Boot Entry Mode
        ''' 5) Reads incoming message from device to check whether it is in flash mode or not

        Dim DeviceCount As Integer
        Dim DeviceDescription As String
        Dim ComPortNumber As Integer
        Dim BlockNumber, Entry As String
        Dim OffsetBegin As Integer
        Dim FirmwareContents As String
        DeviceCount = 0


        Dim IsCRCok As Boolean
        Dim LCDAnswered As Boolean
        Dim FirmwareFilePath As String
        ' Connection buttons and extra tab pages are locked before anything else, so no other
        ' action can start while flashing runs.
        SetStateFlash()


        Dim i As Integer

        ' Probe frames for PerformModbusRequest; the sensor and LCD probes differ only in their
        ' first byte.
        Dim ModBusSensorQuestion() As Byte = {2, &H64, 2}
        Dim ModBusLCDQuestion() As Byte = {1, &H64, 2}

        ' Firmware is looked for in a Firmware folder beside the current working directory, not
        ' beside the executable.
        FirmwareFilePath = IO.Path.Combine(IO.Directory.GetCurrentDirectory(), "..\Firmware")


        If Device = Devicetype.sensor Then


            ' For the sensor, InitLCD_Sensor must report success; on failure the power toggle
            ' routine runs before the routine gives up.
            If Not (FT232_functions.InitLCD_Sensor()) Then
                DialogMessage(MessageBoxButtons.OK, "message062")
                FT232_functions.FT232_Toggle_Power(1000)
                Exit Sub
            Else

                ' Filter and default file name are built from the active device's firmware prefix;
                ' the default name adds the desired version and .bin.
                Menu.OpenFileDialog1.Filter = ActiveSensorDevice.Devicename & "|" & ActiveSensorDevice.FirmwareNameFilter & "*.bin"
                Menu.OpenFileDialog1.FileName = ActiveSensorDevice.FirmwareNameFilter & ActiveSensorDevice.DesiredFirmwareVersion & ".bin"
            End If
        Else    'if lcd device is specified as parameter...
            ' For the LCD the return value is ignored and the global FoundLCD decides instead.
            Call FT232_functions.InitLCD_Sensor()

            If Not (FoundLCD) Then
                DialogMessage(MessageBoxButtons.OK, "message076")

                FT232_functions.FT232_Toggle_Power(1000)
                Exit Sub
            End If
            Menu.Com_InfoMessage.Text = ""
            Menu.OpenFileDialog1.Filter = ActiveLCDDevice.Devicename & "|" & ActiveLCDDevice.FirmwareNameFilter & "*.bin"
            Menu.OpenFileDialog1.FileName = ActiveLCDDevice.FirmwareNameFilter & ActiveLCDDevice.DesiredFirmwareVersion & ".bin"
        End If


        Menu.OpenFileDialog1.DefaultExt = "bin"
        ' GetFullPath resolves the .. segment so the dialog opens directly in the firmware folder.
        Menu.OpenFileDialog1.InitialDirectory = IO.Path.GetFullPath(FirmwareFilePath)
        Menu.Com_Label_FlashStatus.Text = ""
        Menu.Com_Label_FlashStatus.Refresh()


        Dim indexDeviceName As Integer

        If Menu.OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' Position just after the last directory separator, so the prefix check below sees
            ' only the bare file name.
            indexDeviceName = Menu.OpenFileDialog1.FileName.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1
            If Device = Devicetype.sensor Then
                ' The chosen file name must start with the device's firmware name filter.
                If Not Menu.OpenFileDialog1.FileName.Substring(indexDeviceName).StartsWith(ActiveSensorDevice.FirmwareNameFilter) Then
                    DialogMessage(MessageBoxButtons.OK, "message075")
                    Exit Sub
                End If
            Else
                If Not Menu.OpenFileDialog1.FileName.Substring(indexDeviceName).StartsWith(ActiveLCDDevice.FirmwareNameFilter) Then
                    DialogMessage(MessageBoxButtons.OK, "message077")
                    Exit Sub
                End If
            End If

            ' Opening and closing a reader first makes an unreadable file fail here, before the
            ' whole text is read.
            My.Computer.FileSystem.OpenTextFileReader(Menu.OpenFileDialog1.FileName).Close()
            FirmwareContents = System.IO.File.ReadAllText(Menu.OpenFileDialog1.FileName)
        Else
            DialogMessage(MessageBoxButtons.OK, "message014")
            Exit Sub
        End If

        'Watch aboveCheck if USB connection is present and active      
        DeviceDescription = vbNullChar

        ' Only the device count is requested; a failing call ends the routine without a message,
        ' and more than one bridge is refused with message003.
        FT_Status = FT_GetNumberOfDevices(DeviceCount, DeviceDescription, FT_LIST_NUMBER_ONLY)

        If FT_Status <> FT_OK Then
            Exit Sub
        End If
        If DeviceCount > 1 Then
            DialogMessage(MessageBoxButtons.OK, "message003")
            Exit Sub
        End If
        'USB connection is present.
        'Attempt to Open the USB COM connection
        DeviceDescription = Space(16)

        ' The buffer is filled with spaces first to give the call room to write, and the text is
        ' cut at the first NUL afterwards. The serial number and the description are fetched this
        ' way, and the description is then used to open the device.
        FT_Status = FT_GetDeviceString(0, DeviceDescription, &H40000001)
        If FT_Status <> FT_OK Then
            'Command failed. Show error message
            DialogMessage(MessageBoxButtons.OK, "message015")
            Exit Sub
        End If
        FT_Serial_Number = Left$(DeviceDescription, InStr(1, DeviceDescription, vbNullChar) - 1)

        DeviceDescription = Space(64)
        FT_Status = FT_GetDeviceString(0, DeviceDescription, &H40000002)
        If FT_Status <> FT_OK Then
            DialogMessage(MessageBoxButtons.OK, "message015")
            Exit Sub
        End If

        FT_Description = Left$(DeviceDescription, InStr(1, DeviceDescription, vbNullChar) - 1)
        ''''Open USB--Com connection
        FT_Status = FT_OpenByDescription(FT_Description, FT_OPEN_BY_DESCRIPTION, FT_Handle)
        If FT_Status <> FT_OK Then
            DialogMessage(MessageBoxButtons.OK, "message004")
            Exit Sub
        End If
        ' From here on every failure closes the handle before returning.
        FT_Status = FT_ResetDevice(FT_Handle)
        If FT_Status <> FT_OK Then
            DialogMessage(MessageBoxButtons.OK, "message015")
            FT_Close(FT_Handle)
            Exit Sub
        End If

        ' Both receive and transmit buffers are emptied so that bytes from earlier traffic do not
        ' reach the exchange below.
        FT_Status = FT_Purge(FT_Handle, FT_PURGE_RX Or FT_PURGE_TX)
        If FT_Status <> FT_OK Then
            DialogMessage(MessageBoxButtons.OK, "message015")
            FT_Close(FT_Handle)
            Exit Sub
        End If

        'Set Baudrate io VCP port
        FT_Status = FT_SetBaudRate(FT_Handle, 57600)
        If FT_Status <> FT_OK Then
            DialogMessage(MessageBoxButtons.OK, "message015")
            FT_Close(FT_Handle)
            Exit Sub
        End If

        'Set line characteristic
        FT_Status = FT_SetDataCharacteristics(FT_Handle, FT_DATA_BITS_8, FT_STOP_BITS_1, FT_PARITY_NONE)
        If FT_Status <> FT_OK Then
            DialogMessage(MessageBoxButtons.OK, "message015")
            FT_Close(FT_Handle)
            Exit Sub
        End If

        'Set Flow control
        FT_Status = FT_SetFlowControl(FT_Handle, FT_FLOW_NONE, 0, 0)
        If FT_Status <> FT_OK Then
            DialogMessage(MessageBoxButtons.OK, "message015")
            FT_Close(FT_Handle)
            Exit Sub
        End If

        'Get Com port number
        FT_Status = FT_GetComPortNumber(FT_Handle, ComPortNumber)
        ' The COM port number is needed because the bridge handle is closed below and the same
        ' link is reopened through System.IO.Ports.
        If FT_Status <> FT_OK Then
            DialogMessage(MessageBoxButtons.OK, "message015")
            FT_Close(FT_Handle)
            Exit Sub
        End If

        'force RX Low by changing RX pin to output mode

        FT_Status = FT_SetBitMode(FT_Handle, &HF8, &H20) 'pull "RX" to ground

        If FT_Status <> FT_OK Then
            DialogMessage(MessageBoxButtons.OK, "message016")
            FT_Close(FT_Handle)
            Exit Sub
        End If
        ' The pause between the two bit-mode calls holds the line in the first state before normal
        ' operation is restored.
        Sleep(1000)

        FT_Status = FT_SetBitMode(FT_Handle, &HF0, &H20)    'switch to normal operations (RX is input mode)

        If FT_Status <> FT_OK Then
            DialogMessage(MessageBoxButtons.OK, "message017")
            FT_Close(FT_Handle)
            Exit Sub
        End If
        ' The bridge handle is closed before the same device is opened as a COM port.
        FT_Status = FT_Close(FT_Handle)

        If FT_Status <> FT_OK Then
            DialogMessage(MessageBoxButtons.OK, "message018")
            Exit Sub
        End If
        ''''''Set Up com port


        Com_Port = My.Computer.Ports.OpenSerialPort("COM" & ComPortNumber.ToString)
        ' Settings are applied after the port is open; the 100 ms read timeout keeps each probe
        ' short.
        Com_Port.BaudRate = 57600

        Com_Port.Parity = Parity.None
        Com_Port.StopBits = StopBits.One
        Com_Port.DataBits = 8
        Com_Port.Handshake = Handshake.None
        Com_Port.ReadTimeout = 100
        Sleep(500)

        If Device = Devicetype.sensor Then
            ' Probing happens only when an LCD was found earlier; otherwise the sensor flash goes
            ' straight to the password.
            If FoundLCD = True Then
                FoundLCD = False
                i = 1
                While i <= 5 And Not FoundLCD
                    ' Up to five probes; a reply longer than four bytes with IsCRCok set
                    ' counts as an answer. Without one after five tries the flash stops with
                    ' message074.
                    If FT232_functions.PerformModbusRequest(ModBusSensorQuestion, IsCRCok).Length > 4 And IsCRCok Then
                        FoundLCD = True
                    End If
                    i += 1
                End While
                If FoundLCD = False Then 'LCD Must first be powerdowned before flashing sensor
                    DialogMessage(MessageBoxButtons.OK, "message074")
                    Com_Port.Close()
                    Exit Sub
                End If
            End If
        Else
            LCDAnswered = False
            i = 1
            While i <= 5 And Not LCDAnswered
                If FT232_functions.PerformModbusRequest(ModBusLCDQuestion, IsCRCok).Length > 4 And IsCRCok Then
                    LCDAnswered = True
                End If
                i += 1
            End While
        End If

        If Device = Devicetype.sensor Then
            ' After the password the loop only reacts to lines that the device sends.
            Com_Port.WriteLine(ActiveSensorDevice.Password)
        Else
            Com_Port.WriteLine(ActiveLCDDevice.Password)
        End If

        ' From here each ReadLine waits up to 3 s, and a silent device makes it throw
        ' TimeoutException, which closes the port and ends the loop. Otherwise the loop ends only
        ' on MSG004 or a missing record.
        Com_Port.ReadTimeout = 3000
        Do
            Try
                Entry = Com_Port.ReadLine()
            Catch ex As TimeoutException
                Com_Port.Close()
                Throw
            End Try
            'if 'MSG00x or 'ERR002 check if there is error of warningmessage
            If Entry.Substring(0, 3) = "MSG" Or Entry.Substring(0, 3) = "ERR" Then
                DeviceDescription = Entry.Substring(0, 6)

                Select Case DeviceDescription
                    Case "MSG000"
                        Menu.Com_Label_FlashStatus.Text = TranslateMessage("message019")
                    Case "MSG001"
                        Menu.Com_Label_FlashStatus.Text = TranslateMessage("message007")
                    Case "MSG002"
                        Menu.Com_Label_FlashStatus.Text = TranslateMessage("message007")
                    Case "MSG003"
                        Menu.Com_Label_FlashStatus.Text = TranslateMessage("message009")
                    Case "MSG004"
                        Menu.Com_Label_FlashStatus.Text = TranslateMessage("message011")
                        Com_Port.Close()
                        Exit Sub
                    Case "ERR100"
                        Menu.Com_Label_FlashStatus.Text = TranslateMessage("message008")
                    Case "ERR002"
                        Menu.Com_Label_FlashStatus.Text = TranslateMessage("message010")
                    Case Else
                        Menu.Com_Label_FlashStatus.Text = "Unhandled message: " & Entry
                End Select
                Menu.Com_Label_FlashStatus.Refresh()
            End If


            ' A block request is "Block:@" followed by three hexadecimal digits. Progress is the
            ' block number over 4096 in percent: block 800 hex, which is 2048, gives 50.
            i = Entry.IndexOf("Block:@")
            If i >= 0 Then
                BlockNumber = Entry.Substring(i + 7, 3)
                Menu.ProgressBar1.Value() = Convert.ToInt32(BlockNumber, 16) / (4096 / 100)
                ' IndexOf finds the first place in the firmware text where :10 is followed by the
                ' same three digits, and the record is sent from there.
                OffsetBegin = FirmwareContents.IndexOf(":10" & BlockNumber)
                If OffsetBegin >= 0 Then
                    Sleep(1)

                    ' Exactly 43 characters from the match are sent, followed by WriteLine's line
                    ' ending; DoEvents keeps the window responsive between blocks.
                    Com_Port.WriteLine(FirmwareContents.Substring(OffsetBegin, 43))
                    Application.DoEvents()
                Else
                    ' A missing record ends the flash; the device would wait for it in vain.
                    DialogMessage(MessageBoxButtons.OK, "message006")
                    Com_Port.Close()
                    Exit Sub
                End If
            End If
            Menu.Com_Label_FlashStatus.Refresh()
        Loop

    End Sub
    ''' <summary>
    ''' Sends every Parameters field to the live registers. Numeric fields are converted with their
    ''' register's factor by TryGetFieldValue and skipped without a message when not numeric. Combos
    ''' send their bound Value. All writes are only queued, and EnterTabParameters runs once they
    ''' are all in the queue.
    ''' </summary>
    Public Sub PAR_SaveValues()
        Dim Fieldvalue As Integer
        If TryGetFieldValue(SensorAVGnr, Menu.PAR_TextBox_Unit0AvgNr.Text, Fieldvalue) Then
            SaveRegistervalue(SensorAVGnr.Pointer, Fieldvalue)
        End If
        If TryGetFieldValue(PT1000AVGnr, Menu.PAR_TextBox_TempAvgNr.Text, Fieldvalue) Then
            SaveRegistervalue(PT1000AVGnr.Pointer, Fieldvalue)
        End If
        'Do this to prevent change of unit Before current loop gets saved
        ModbusQueue.Enqueue(New Request With {.RequestType = RequestTypeEnum.Read, .StartAddress = SensorUnitsOffsetPointer(CurrentUnitNumber), .Length_Value = 1})

        ' The mode is queued before the minimum, maximum and failure values.
        SaveRegistervalue(Constants.CurrentLoopMode.Pointer, Menu.PAR_Combo_CurrentloopMode.SelectedItem.Value)
        If TryGetFieldValue(CurrentLoopMinValue, Menu.PAR_TextBox_CurrentloopMin.Text, Fieldvalue) Then
            SaveRegistervalue(CurrentLoopMinValue.Pointer, Fieldvalue)
        End If
        If TryGetFieldValue(CurrentLoopMaxValue, Menu.PAR_TextBox_CurrentloopMax.Text, Fieldvalue) Then
            SaveRegistervalue(CurrentLoopMaxValue.Pointer, Fieldvalue)
        End If
        If TryGetFieldValue(CurrentLoopFailureValue, Menu.PAR_TextBox_CurrentloopFail.Text, Fieldvalue) Then
            SaveRegistervalue(CurrentLoopFailureValue.Pointer, Fieldvalue)
        End If

        If TryGetFieldValue(SwitchOnLevel, Menu.PAR_TextBox_SwitchOnLevel.Text, Fieldvalue) Then
            SaveRegistervalue(SwitchOnLevel.Pointer, Fieldvalue)
        End If
        If TryGetFieldValue(SwitchOffLevel, Menu.PAR_TextBox_SwitchOffLevel.Text, Fieldvalue) Then
            SaveRegistervalue(SwitchOffLevel.Pointer, Fieldvalue)
        End If

        SaveRegistervalue(SwitchFunction.Pointer, Menu.PAR_Combo_SwitchFunction.SelectedItem.Value)
        ' CInt on raw text throws for non-numeric entries, unlike the TryGetFieldValue fields
        ' above.
        SaveRegistervalue(SwitchDelay.Pointer, CInt(Menu.PAR_TextBox_SwitchDelayTime.Text))
        SaveRegistervalue(MODBUSBaudRate.Pointer, Menu.PAR_Combo_ModbusBaudrate.SelectedItem.Value)
        SaveRegistervalue(MODBUSParity.Pointer, Menu.PAR_Combo_ModbusParity.SelectedItem.Value)
        SaveRegistervalue(MODBUSAddress.Pointer, CInt(Menu.PAR_Textbox_ModbusAddress.Text))
        SaveRegistervalue(ServiceLevelAccessCode.Pointer, CInt(Menu.PAR_TextBox_ServiceLevelAccessCode.Text))

        Dim ViewsBits As BitArray
        ViewsBits = New BitArray(BitConverter.GetBytes(ModBusArray(Viewsettings.Pointer).AsUShort))
        ' The register is rewritten only when bit 0 or bit 1 of the stored view settings differs
        ' from the checkboxes. BitArray.CopyTo packs the 16 bits into one Integer with bit 0
        ' lowest, so bits 0 and 1 set give 3. The full reload then reads everything again,
        ' including unit precision, which depends on the extra-digit flag.
        If ViewsBits(0) <> Menu.PAR_CheckBox_ExtraDigit.Checked Or ViewsBits(1) <> Menu.PAR_CheckBox_NoiseFilter.Checked Then
            ViewsettingsBits(Enums.Viewsettingsbits.Extra_Digit) = Menu.PAR_CheckBox_ExtraDigit.Checked
            ViewsettingsBits(Enums.Viewsettingsbits.Noise_Filtering) = Menu.PAR_CheckBox_NoiseFilter.Checked
            Dim IntArray() As Integer = New Integer() {0}
            ViewsettingsBits.CopyTo(IntArray, 0)
            SaveRegistervalue(Constants.Viewsettings.Pointer, IntArray(0))
            GetAllSensorValues()
        End If

        EnterTabParameters()
    End Sub
    ''' <summary>
    ''' Stores the Parameters tab as factory defaults in the F registers. Values are parsed with the
    ''' live registers' scaling but written to the F pointers, so both sets must share the same
    ''' factor. The active unit comes from the combo's SelectedValue. The temperature averaging
    ''' count goes through CInt and throws on non-numeric text.
    ''' </summary>
    Public Sub PAR_SaveValuesAsFS()
        Dim Fieldvalue As Integer
        SaveRegistervalue(ActiveUnitF.Pointer, CInt(Menu.PAR_Combo_ActiveUnit.SelectedValue))

        If TryGetFieldValue(SensorAVGnr, Menu.PAR_TextBox_Unit0AvgNr.Text, Fieldvalue) Then
            SaveRegistervalue(SensorAVGnrF.Pointer, Fieldvalue)
        End If
        SaveRegistervalue(PT1000AVGnrF.Pointer, CInt(Menu.PAR_TextBox_TempAvgNr.Text))

        SaveRegistervalue(CurrentLoopModeF.Pointer, Menu.PAR_Combo_CurrentloopMode.SelectedItem.Value)
        If TryGetFieldValue(CurrentLoopMinValue, Menu.PAR_TextBox_CurrentloopMin.Text, Fieldvalue) Then
            SaveRegistervalue(CurrentLoopMinValueF.Pointer, Fieldvalue)
        End If
        If TryGetFieldValue(CurrentLoopMaxValue, Menu.PAR_TextBox_CurrentloopMax.Text, Fieldvalue) Then
            SaveRegistervalue(CurrentLoopMaxValueF.Pointer, Fieldvalue)
        End If
        If TryGetFieldValue(CurrentLoopFailureValue, Menu.PAR_TextBox_CurrentloopFail.Text, Fieldvalue) Then
            SaveRegistervalue(CurrentLoopFailureValueF.Pointer, Fieldvalue)
        End If

        If TryGetFieldValue(SwitchOnLevel, Menu.PAR_TextBox_SwitchOnLevel.Text, Fieldvalue) Then
            SaveRegistervalue(SwitchOnLevelF.Pointer, Fieldvalue)
        End If
        If TryGetFieldValue(SwitchOffLevel, Menu.PAR_TextBox_SwitchOffLevel.Text, Fieldvalue) Then
            SaveRegistervalue(SwitchOffLevelF.Pointer, Fieldvalue)
        End If

        SaveRegistervalue(SwitchFunctionF.Pointer, Menu.PAR_Combo_SwitchFunction.SelectedItem.Value)
        SaveRegistervalue(SwitchDelayF.Pointer, CInt(Menu.PAR_TextBox_SwitchDelayTime.Text))
        SaveRegistervalue(MODBUSBaudRateF.Pointer, Menu.PAR_Combo_ModbusBaudrate.SelectedItem.Value)
        SaveRegistervalue(MODBUSParityF.Pointer, Menu.PAR_Combo_ModbusParity.SelectedItem.Value)
        SaveRegistervalue(MODBUSAddressF.Pointer, CInt(Menu.PAR_Textbox_ModbusAddress.Text))
        'Save Only The manipulatie viewsettings as factory values
        ViewsettingsBitsF.SetAll(False)
        ViewsettingsBitsF(Enums.Viewsettingsbits.Extra_Digit) = Menu.PAR_CheckBox_ExtraDigit.Checked
        ViewsettingsBitsF(Enums.Viewsettingsbits.Noise_Filtering) = Menu.PAR_CheckBox_NoiseFilter.Checked
        Dim IntArray() As Integer = New Integer() {0}
        ViewsettingsBitsF.CopyTo(IntArray, 0)
        SaveRegistervalue(ViewsettingsF.Pointer, IntArray(0))
        GetAllSensorValues()

    End Sub
    ''' <summary>
    ''' Copies the factory F registers, as held in the local image, over the live registers. Signed
    ''' settings go through AsShort and counts through AsUShort, so negative levels keep their sign.
    ''' GetAllSensorValues then enqueues its reads after these writes.
    ''' </summary>
    Public Sub PAR_SaveFactoryValues()
        SaveRegistervalue(ActiveUnit.Pointer, ModBusArray(ActiveUnitF.Pointer).AsUShort)
        SaveRegistervalue(Viewsettings.Pointer, ModBusArray(ViewsettingsF.Pointer).AsUShort)
        SaveRegistervalue(SensorAVGnr.Pointer, ModBusArray(SensorAVGnrF.Pointer).AsUShort)
        SaveRegistervalue(SensorFilterAVGnr.Pointer, ModBusArray(SensorFilterAVGnrF.Pointer).AsUShort)
        SaveRegistervalue(PT1000AVGnr.Pointer, ModBusArray(PT1000AVGnrF.Pointer).AsUShort)
        SaveRegistervalue(ActiveUnit.Pointer, ModBusArray(ActiveUnitF.Pointer).AsUShort)

        SaveRegistervalue(SwitchOnLevel.Pointer, ModBusArray(SwitchOnLevelF.Pointer).AsShort)
        SaveRegistervalue(SwitchOffLevel.Pointer, ModBusArray(SwitchOffLevelF.Pointer).AsShort)
        SaveRegistervalue(SwitchFunction.Pointer, ModBusArray(SwitchFunctionF.Pointer).AsShort)
        SaveRegistervalue(SwitchDelay.Pointer, ModBusArray(SwitchDelayF.Pointer).AsUShort)

        SaveRegistervalue(CurrentLoopMode.Pointer, ModBusArray(CurrentLoopModeF.Pointer).AsUShort)
        SaveRegistervalue(CurrentLoopMinValue.Pointer, ModBusArray(CurrentLoopMinValueF.Pointer).AsShort)
        SaveRegistervalue(CurrentLoopMaxValue.Pointer, ModBusArray(CurrentLoopMaxValueF.Pointer).AsShort)
        SaveRegistervalue(CurrentLoopFailureValue.Pointer, ModBusArray(CurrentLoopFailureValueF.Pointer).AsShort)

        SaveRegistervalue(MODBUSBaudRate.Pointer, ModBusArray(MODBUSBaudRateF.Pointer).AsUShort)
        SaveRegistervalue(MODBUSParity.Pointer, ModBusArray(MODBUSParityF.Pointer).AsUShort)
        SaveRegistervalue(MODBUSAddress.Pointer, ModBusArray(MODBUSAddressF.Pointer).AsUShort)


        GetAllSensorValues()

        EnterTabParameters()
    End Sub

    ''' <summary>
    ''' 
    ''' UNit Factor PathLength
    ''' 
    ''' </summary>
    ''' 
    Public Sub FS_SET_SaveValues()
        ' The filter window goes to both the live and the factory register; every other field has
        ' a single register. Non-numeric entries are skipped without a message, and the tab is
        ' refreshed at the end.
        Dim Fieldvalue As Integer
        If TryGetFieldValue(SensorFilterAVGnr, Menu.FS_SET_TextBox_FilterWindow.Text, Fieldvalue) Then
            SaveRegistervalue(SensorFilterAVGnr.Pointer, Fieldvalue)
            SaveRegistervalue(SensorFilterAVGnrF.Pointer, Fieldvalue)
        End If

        If TryGetFieldValue(PathLength, Menu.FS_SET_TextBox_PathLength.Text, Fieldvalue) Then
            SaveRegistervalue(PathLength.Pointer, Fieldvalue)
        End If

        If TryGetFieldValue(NominalLEDVoltage, Menu.FS_SET_TextBox_NomLEDVolt.Text, Fieldvalue) Then
            SaveRegistervalue(NominalLEDVoltage.Pointer, Fieldvalue)
        End If
        If TryGetFieldValue(PCBTempHysteresis, Menu.FS_SET_TextBox_PCBTempHysteresis.Text, Fieldvalue) Then
            SaveRegistervalue(PCBTempHysteresis.Pointer, Fieldvalue)
        End If
        If TryGetFieldValue(PT1000TempHysteresis, Menu.FS_SET_TextBox_PT1000TempHysteresis.Text, Fieldvalue) Then
            SaveRegistervalue(PT1000TempHysteresis.Pointer, Fieldvalue)
        End If
        If TryGetFieldValue(PT1000MaxLimit, Menu.FS_SET_TextBox_PT1000MaxLimit.Text, Fieldvalue) Then
            SaveRegistervalue(PT1000MaxLimit.Pointer, Fieldvalue)
        End If
        If TryGetFieldValue(PCBMaxLimit, Menu.FS_SET_TextBox_PCBMaxLimit.Text, Fieldvalue) Then
            SaveRegistervalue(PCBMaxLimit.Pointer, Fieldvalue)
        End If

        EnterTabFSSettings()
    End Sub
    ''' <summary>
    ''' Applies one control's access from the RegisterValue in its Tag. Text boxes are read-only
    ''' without write access and hidden without read access; combo boxes are disabled without write
    ''' access. Checkboxes, buttons, panels, group boxes and labels only follow read access.
    ''' Controls with no Tag, and other control types, are left as they are. The parameter is
    ''' untyped, so members are resolved at run time.
    ''' </summary>
    Public Function SetControlVisibility(cntrl)
        If Not (IsNothing(cntrl.tag)) Then
            If TypeOf cntrl Is TextBox Then
                ' Write access sets the read-only state and read access decides visibility, so a
                ' control can be visible yet read-only.
                cntrl.ReadOnly = Not HasAccess(cntrl.tag.Pointer, True)
                cntrl.Visible = HasAccess(cntrl.tag.Pointer, False)
            ElseIf TypeOf cntrl Is CheckBox Or TypeOf cntrl Is Button Or TypeOf cntrl Is Panel Or TypeOf cntrl Is GroupBox Then
                cntrl.Visible = HasAccess(cntrl.tag.Pointer, False)
            ElseIf TypeOf cntrl Is Label Then
                cntrl.Visible = HasAccess(cntrl.tag.Pointer, False)
            ElseIf TypeOf cntrl Is ComboBox Then
                cntrl.Enabled = HasAccess(cntrl.tag.Pointer, True)
                cntrl.Visible = HasAccess(cntrl.tag.Pointer, False)
            End If

        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Walks the whole control tree depth-first, applying SetControlVisibility to each child before
    ''' descending into it.
    ''' </summary>
    Public Sub SetTabControlsVisibility(TabControl)
        For Each Item In TabControl.controls
            SetControlVisibility(Item)
            SetTabControlsVisibility(Item)
        Next
    End Sub

    ''' <summary>
    ''' Exactly one of the start and stop buttons is visible; the indicator has a lime background
    ''' while measuring and a red one otherwise.
    ''' </summary>
    Public Function SetMeasureButtonAppearance(Measuring As Boolean)
        If Measuring = True Then
            Menu.Button_RunStart.Visible = False
            Menu.Button_RunStop.Visible = True
            Menu.Root_MeasureIndicator.BackColor = Color.Lime
            Menu.Root_MeasureIndicator.Text = TranslateMessage("message021")
        Else
            Menu.Button_RunStart.Visible = True
            Menu.Button_RunStop.Visible = False
            Menu.Root_MeasureIndicator.BackColor = Color.Red
            Menu.Root_MeasureIndicator.Text = TranslateMessage("message022")
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Any set bit in the error word turns the indicator red; the warning word is not considered.
    ''' </summary>
    Public Function SetFaultIndicator()
        If ModBusArray(RI_ErrorWord).AsUShort <> 0 Then
            Menu.Root_FaultIndicator.BackColor = Color.Red
            Menu.Root_FaultIndicator.Text = TranslateMessage("message049")

        Else
            Menu.Root_FaultIndicator.BackColor = Color.Lime
            Menu.Root_FaultIndicator.Text = TranslateMessage("message050")

        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Opens a new CSV in append mode, numbered one above the highest four-digit suffix already in
    ''' the export folder. A match counts only when its full path is exactly the folder plus the
    ''' name plus 9 characters long: a separator, four digits and .csv. With name run, a file ending
    ''' in run0007.csv qualifies, and the next file is run0008.csv. With no match numbering starts
    ''' at 0001.
    ''' </summary>
    Public Function OpenDataExportFile() As System.IO.StreamWriter
        Dim NewFileName As String
        Dim HighestIncrement As Integer = 0
        For Each fileName As String In Directory.GetFiles(Menu.DataExp_TextBox_Directory.Text, Menu.DataExp_TextBox_Filename.Text & "*.csv", SearchOption.TopDirectoryOnly)
            ' The path is upper-cased, and the name is upper-cased too for IndexOf, so the name
            ' search ignores case.
            fileName = fileName.ToUpper  'Make sure extension is uppers'
            If fileName.Length = Menu.DataExp_TextBox_Directory.Text.Length + Menu.DataExp_TextBox_Filename.Text.Length + 9 Then
                Dim IncrementPosition As Integer
                IncrementPosition = fileName.IndexOf(Menu.DataExp_TextBox_Filename.Text.ToUpper)

                ' The four characters right after the name must be digits, otherwise
                ' Convert.ToInt32 throws.
                If HighestIncrement < Convert.ToInt32(fileName.Substring(IncrementPosition + Menu.DataExp_TextBox_Filename.Text.Length, 4)) Then
                    HighestIncrement = Convert.ToInt32(fileName.Substring(IncrementPosition + Menu.DataExp_TextBox_Filename.Text.Length, 4))
                End If

            End If

        Next
        ' PadLeft never shortens, so a count past 9999 simply gets five digits.
        NewFileName = Menu.DataExp_TextBox_Directory.Text & "\" & Menu.DataExp_TextBox_Filename.Text & (HighestIncrement + 1).ToString().PadLeft(4, "0") & ".csv"
        Return My.Computer.FileSystem.OpenTextFileWriter(NewFileName, True)
    End Function
    ''' <summary>
    ''' Writes one CSV line to LogFileWriter, the header when HeaderNotData is True and a data row
    ''' otherwise. Both branches test the same checkboxes in the same order, so columns stay aligned
    ''' only while those checkboxes do not change between header and rows. LogFileWriter must
    ''' already be open.
    ''' </summary>
    Public Function WriteLogFile(HeaderNotData As Boolean)
        Dim OffsetStatusValue As Integer
        Dim Linebuffer As String = ""
        Dim FirstField As Boolean = True

        ' The offset status is read once and reused for every unit's offset column.
        OffsetStatusValue = ModBusArray(OffsetStatus.Pointer).AsShort

        If HeaderNotData Then
            If Menu.DataExp_CheckBox_DateTime.Checked Then AddCSVField(Linebuffer, FirstField, TranslateMessage("message024"))
            If Menu.DataExp_CheckBox_Date.Checked Then AddCSVField(Linebuffer, FirstField, TranslateMessage("message025"))
            If Menu.DataExp_CheckBox_Time.Checked Then AddCSVField(Linebuffer, FirstField, TranslateMessage("message026"))
            AddCSVField(Linebuffer, FirstField, TranslateMessage("message056"))
            ' Two columns for each available unit whose export box is checked: its value and its
            ' offset.
            For Each key In SensorUnitsAvailable
                If ExportUnitCheckbox(key.Value).Checked Then
                    AddCSVField(Linebuffer, FirstField, SensorUnits(key.Value).Unit)
                    AddCSVField(Linebuffer, FirstField, SensorUnits(key.Value).Unit + "_Offset")

                End If
            Next

            ' The standard deviation header names the current unit, which is also the unit used to
            ' format its value.
            If Menu.DataExp_CheckBox_StandardDeviation.Checked Then AddCSVField(Linebuffer, FirstField, TranslateMessage("message081", CurrentUnit.Unit))
            If Menu.DataExp_CheckBox_Temp.Checked Then AddCSVField(Linebuffer, FirstField, TranslateMessage("message034"))
            If Menu.DataExp_CheckBox_Switch.Checked Then AddCSVField(Linebuffer, FirstField, TranslateMessage("message035"))
            If Menu.DataExp_CheckBox_ErrorBits.Checked Then AddCSVField(Linebuffer, FirstField, TranslateMessage("message030"))
            If Menu.DataExp_CheckBox_WarningBits.Checked Then AddCSVField(Linebuffer, FirstField, TranslateMessage("message054"))
        Else
            Dim Dt As DateTime
            If Menu.DataExp_CheckBox_DateTime.Checked Then
                ' Each timestamp column reads the clock separately, so date and time columns can
                ' differ by the moment between calls.
                Dt = DateTime.Now
                AddCSVField(Linebuffer, FirstField, Dt.ToString("yyyy-MM-dd HH:mm:ss_fff"))
            End If
            If Menu.DataExp_CheckBox_Date.Checked Then
                Dt = DateTime.Now
                AddCSVField(Linebuffer, FirstField, Dt.Date)
            End If
            If Menu.DataExp_CheckBox_Time.Checked Then
                Dt = DateTime.Now
                AddCSVField(Linebuffer, FirstField, Dt.ToLongTimeString())
            End If
            AddCSVField(Linebuffer, FirstField, ConstructFieldValue(OffsetStatus, ModBusArray(OffsetStatus.Pointer).AsShort))
            For Each key In SensorUnitsAvailable
                If ExportUnitCheckbox(key.Value).Checked Then

                    AddCSVField(Linebuffer, FirstField, ConstructFieldValue(SensorUnits(key.Value), ModBusArray(SensorUnits(key.Value).Pointer).AsShort))
                    ' The offset column is the offset status times the unit's offset register,
                    ' formatted with the unit's scaling: status 1 and offset 25 give a raw 25, and
                    ' status 0 gives 0.
                    AddCSVField(Linebuffer, FirstField, ConstructFieldValue(SensorUnits(key.Value), OffsetStatusValue * (ModBusArray(SensorUnitsOffsetPointer(key.Value)).AsShort)))

                End If
            Next

            If Menu.DataExp_CheckBox_StandardDeviation.Checked Then AddCSVField(Linebuffer, FirstField, ConstructFieldValue(CurrentUnit, ModBusArray(SensorStdev.Pointer).AsShort))
            If Menu.DataExp_CheckBox_Temp.Checked Then AddCSVField(Linebuffer, FirstField, ConstructFieldValue(PT1000Temp, ModBusArray(PT1000Temp.Pointer).AsShort))
            If Menu.DataExp_CheckBox_Switch.Checked Then
                ' Switch state 0 writes message036; any other value writes message037.
                If ModBusArray(RI_SwitchState).AsUShort = 0 Then
                    AddCSVField(Linebuffer, FirstField, TranslateMessage("message036"))
                Else
                    AddCSVField(Linebuffer, FirstField, TranslateMessage("message037"))
                End If
            End If
            If Menu.DataExp_CheckBox_ErrorBits.Checked Then
                Dim ErrorBits = New BitArray(BitConverter.GetBytes(ModBusArray(RI_ErrorWord).AsUShort))
                Dim Errorbtstring As String

                ' Flags are written bit 0 first after a leading asterisk; an error word of 5
                ' becomes *1010000000000000.
                Errorbtstring = "*"
                For i As Integer = 0 To ErrorBits.Length - 1
                    Errorbtstring &= System.Convert.ToInt32(ErrorBits.Get(i))
                Next

                AddCSVField(Linebuffer, FirstField, Errorbtstring)
            End If
            If Menu.DataExp_CheckBox_WarningBits.Checked Then
                Dim WarningBits = New BitArray(BitConverter.GetBytes(ModBusArray(RI_WarningWord).AsUShort))
                Dim Warningbtstring As String
                Warningbtstring = "*"

                For i As Integer = 0 To WarningBits.Length - 1
                    Warningbtstring &= System.Convert.ToInt32(WarningBits.Get(i))
                Next
                AddCSVField(Linebuffer, FirstField, Warningbtstring)
            End If
        End If

        ' One WriteLine per call, so each call produces exactly one CSV line.
        LogFileWriter.WriteLine(Linebuffer)
        Return Nothing
    End Function
    ''' <summary>
    ''' Appends one field in double quotes, preceded by a semicolon unless it is the first, and the
    ''' first call clears FirstField. Content is put between the quotes as given.
    ''' </summary>
    Public Function AddCSVField(ByRef Line2Write As String, ByRef FirstField As Boolean, Content As String)
        If FirstField Then
            Line2Write = """" & Content & """"
            FirstField = False
        Else
            Line2Write = Line2Write & ";""" & Content & """"
        End If
    End Function
    ''' <summary>
    ''' Appends the message with a timestamp to a log named after today's date, creating it with a
    ''' start line when it does not exist yet. Only IOException is caught and reported; other
    ''' exceptions reach the caller.
    ''' </summary>
    Public Function LogMessage(Message As String) 'Usefull for logging Complete communication when problems arise.
        Dim MessageLogFilePath = "D:\Bewaren\_CloudStation\Draviro\Messagelog_" & DateTime.Today.ToString("dd-MMM-yyyy") & ".txt"
        Dim LogFileStream As System.IO.StreamWriter
        Try
            If Not (IO.File.Exists(MessageLogFilePath)) Then
                LogFileStream = IO.File.CreateText(MessageLogFilePath)
                LogFileStream.WriteLine("Start Error Log for today")
            Else
                LogFileStream = IO.File.AppendText(MessageLogFilePath)
            End If
            LogFileStream.WriteLine(Message & " at-- " & DateTime.Now)

            LogFileStream.Close()
        Catch Exception As System.IO.IOException
            MsgBox("Error writing to log file.")
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' This function construct a String out of the given short, using the given register data item (Precision, Exponent, Unitname)
    ''' </summary>
    ''' <param name="Register"></param>
    ''' <param name="Value"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Runtime.CompilerServices.Extension>
    Public Function ConstructFieldValue(Register As RegisterValue, Value As Integer) As String
        ' The value is divided by Factor and shown with Precision decimals, without digit grouping
        ' and with the current culture's decimal separator: factor 100, precision 2 and 1234 give
        ' 12.34. A negative precision rounds to tens, hundreds and so on: precision -1, factor 1
        ' and 1234 give 1230. Math.Round rounds halves to even.
        Dim NewValue As String
        If Register.Precision < 0 Then
            Dim Multiplyer As Integer
            ' 10 to the power of the absolute precision is the rounding step, so precision -2
            ' rounds to hundreds.
            Multiplyer = 10 ^ (Math.Abs(Register.Precision))
            NewValue = FormatNumber(CInt(Multiplyer * Math.Round(Value / (Register.Factor * Multiplyer), 0)), 0, , , TriState.False)
        Else
            NewValue = FormatNumber(Math.Round(Value / Register.Factor, Register.Precision), Register.Precision, , , TriState.False)
        End If
        Return NewValue
    End Function

    ''' <summary>
    ''' Accepts text that both IsNumeric and Double.TryParse accept in the current culture and
    ''' returns it multiplied by the register's factor; the assignment to Integer rounds, so 12.34
    ''' with factor 100 gives 1234. On False, FieldValue is left untouched and keeps whatever the
    ''' caller had in it.
    ''' </summary>
    Public Function TryGetFieldValue(Register As RegisterValue, FieldText As String, ByRef FieldValue As Integer) As Boolean
        ' checks if the value in the text field is recognised as Single value,  if yes, it returns value = SensorValue * Onits factor
        Dim DoubleIn As Double

        ' Blank or non-numeric text returns False before any parsing.
        If String.IsNullOrWhiteSpace(FieldText) Or Not (IsNumeric(FieldText)) Then
            Return False
        End If


        If Double.TryParse(FieldText, DoubleIn) Then
            FieldValue = DoubleIn * Register.Factor
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Copies factor, precision and unit name, and the limits only when the donor's MaxValue is not
    ''' Nothing; for a numeric field that also means a donor maximum of 0 leaves the old limits in
    ''' place.
    ''' </summary>
    Public Function InheritUnitSpecs(ByRef ChangeRegister As RegisterValue, DonorRegister As RegisterValue)
        ChangeRegister.Factor = DonorRegister.Factor
        ChangeRegister.Precision = DonorRegister.Precision
        ChangeRegister.Unit = DonorRegister.Unit
        If Not (DonorRegister.MaxValue = Nothing) Then
            ChangeRegister.MaxValue = DonorRegister.MaxValue
            ChangeRegister.MinValue = DonorRegister.MinValue
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Queues a whole calibration table. The point count goes to the register just before the
    ''' table, then ten three-register points with the output value at +1 and the input value at +0,
    ''' and zeros past NumberOfRows. A write of 1 to RI_Recalculate follows, then a 40-register read
    ''' from the count register, which covers the count and all thirty point registers, and finally
    ''' a full reload.
    ''' </summary>
    Public Function SaveCalibrationTable(Table As DataGridView, NumberOfRows As Integer, TableRegisterIndex As Integer, CalibrationUnit As RegisterValue)
        ' First saving number of records in tabel
        ' then the values    (e.g., save number of calvalues in the table to the sensor, next save the three values for each point, according to the PDF file from 2014-11-27
        SaveRegistervalue(TableRegisterIndex - 1, NumberOfRows)

        For i = 0 To 9
            If i < NumberOfRows Then
                ' Grid values are used as displayed and multiplied by the factors; the implicit
                ' conversion to Integer rounds.
                SaveRegistervalue(TableRegisterIndex + 1 + 3 * i, Table.Item(1, i).Value * CalibrationUnit.Factor)
                SaveRegistervalue(TableRegisterIndex + 3 * i, Table.Item(2, i).Value * SensorUnits(CurrentBasedonUnitNumber).Factor)
            Else
                SaveRegistervalue(TableRegisterIndex + 1 + 3 * i, 0)
                SaveRegistervalue(TableRegisterIndex + 3 * i, 0)
            End If
        Next
        ' Recalculation is requested only after all point writes have been queued.
        SaveRegistervalue(RI_Recalculate, 1)
        ModbusQueue.Enqueue(New Request With {.RequestType = RequestTypeEnum.Read, .StartAddress = TableRegisterIndex - 1, .Length_Value = 40})
        GetAllSensorValues()
        Return Nothing
    End Function

    ''' <summary>
    ''' Opens the help document on F1. Its file name comes from message051, so each translation can
    ''' name its own document.
    ''' </summary>
    Public Sub KeyDownHandler(sender As Object, e As KeyEventArgs)
        Dim FileName As String
        FileName = ResourcesPath & TranslateMessage("message051")
        If e.KeyCode = Keys.F1 Then
            If My.Computer.FileSystem.FileExists(FileName) Then
                ' Mono's shell execute does not hand a document to the desktop's opener.
                If Environment.OSVersion.Platform = PlatformID.Unix Then Process.Start("xdg-open", FileName) Else Process.Start(FileName)
            Else
                MsgBox("HelpFile " & FileName & " is not available")
            End If

        End If
    End Sub
    ''' <summary>
    ''' Sets the levels of the pseudo registers that serve only as control tags; none of them is
    ''' writable. Read levels are 0 for free, 2 for service, 3 for reseller, 4 for manufacturer and
    ''' 7 for root. Write levels are 7 except 4 for the service-read, manufacturer-write entry.
    ''' </summary>
    Public Sub SetSpecialRegisterAccess()
        ModBusArray(ACCESSR_Service_W_Manufacturer.Pointer).ReadAccess = 2
        ModBusArray(ACCESSR_Service_W_Manufacturer.Pointer).WriteAccess = 4
        ModBusArray(ACCESSR_Service_W_Manufacturer.Pointer).Writeable = False
        ModBusArray(ACCESSSERVICE.Pointer).ReadAccess = 2
        ModBusArray(ACCESSSERVICE.Pointer).WriteAccess = 7
        ModBusArray(ACCESSSERVICE.Pointer).Writeable = False
        ModBusArray(ACCESSMANUFACTURER.Pointer).ReadAccess = 4
        ModBusArray(ACCESSMANUFACTURER.Pointer).WriteAccess = 7
        ModBusArray(ACCESSMANUFACTURER.Pointer).Writeable = False
        ModBusArray(ACCESSRESELLER.Pointer).ReadAccess = 3
        ModBusArray(ACCESSRESELLER.Pointer).WriteAccess = 7
        ModBusArray(ACCESSRESELLER.Pointer).Writeable = False
        ModBusArray(ACCESSFREE.Pointer).ReadAccess = 0
        ModBusArray(ACCESSFREE.Pointer).WriteAccess = 7
        ModBusArray(ACCESSFREE.Pointer).Writeable = False
        ModBusArray(ACCESSROOT.Pointer).ReadAccess = 7
        ModBusArray(ACCESSROOT.Pointer).WriteAccess = 7
        ModBusArray(ACCESSROOT.Pointer).Writeable = False

    End Sub
    ''' <summary>
    ''' Adds a horizontal line on the chart's Y axis at YPosition; an Interval of 0 makes it a
    ''' single line instead of a repeating band.
    ''' </summary>
    Public Sub AddStripline(YPosition As Single, Color As Color, Tooltip As String)
        Dim NewStripLine As New DataVisualization.Charting.StripLine
        NewStripLine.BorderColor = Color
        NewStripLine.IntervalOffset = YPosition
        NewStripLine.Interval = 0
        NewStripLine.ToolTip = Tooltip
        Menu.Grafiek.ChartAreas(0).AxisY.StripLines.Add(NewStripLine)
    End Sub


    ''' <summary>
    ''' Stores the present supply-minus-LED reading as the nominal LED voltage; the message works
    ''' out the same difference again from the local image.
    ''' </summary>
    Public Sub SetNominalLedVoltage()
        SaveRegistervalue(NominalLEDVoltage.Pointer, ModBusArray(VddRAW.Pointer).AsUShort - ModBusArray(V_LEDRAW.Pointer).AsUShort)
        EnterTabFSSettings()
        MsgBox(ConstructFieldValue(V_LEDRAW, ModBusArray(VddRAW.Pointer).AsUShort - ModBusArray(V_LEDRAW.Pointer).AsUShort) & " Has been set as Nominal Led Voltage")
    End Sub
    ''' <summary>
    ''' The new correction adds the present shortfall to the existing one: a raw reading of 40900
    ''' with a correction of 20 gives 40960 - 40900 + 20 = 80.
    ''' </summary>
    Public Sub SetV4096Correction()
        SaveRegistervalue(Correction4V1vsVdd.Pointer, 40960 - ModBusArray(Vref4V1RAW.Pointer).AsUShort + ModBusArray(Correction4V1vsVdd.Pointer).AsShort)
        EnterTabGeneralSettings()
        MsgBox(ConstructFieldValue(Correction4V1vsVdd, 40960 - ModBusArray(Vref4V1RAW.Pointer).AsUShort + ModBusArray(Correction4V1vsVdd.Pointer).AsShort) & " Has been set as Correctionvoltage For 4.096 Voltage")
    End Sub
    ''' <summary>
    ''' The entered temperature is scaled like PT1000Temp, and the offset is measured against the
    ''' reading with the current offset taken out. Example: reading 253 with offset 3 and entry 260
    ''' give 260 - 250 = 10. Offsets beyond 100 raw units either way are refused.
    ''' </summary>
    Public Sub SetTemperatureOffset()
        Dim FieldValue As Integer = Nothing
        If TryGetFieldValue(PT1000Temp, Menu.FS_CalUnit0_TextBox_Set_Temp.Text, FieldValue) Then

            Dim offset As Integer
            offset = FieldValue - (ModBusArray(PT1000Temp.Pointer).AsShort - ModBusArray(PT1000TempOffset.Pointer).AsShort)
            If Math.Abs(offset) > 100 Then
                MsgBox("The entered Temperature of: " & ConstructFieldValue(PT1000TempOffset, FieldValue) & "°C leads to an offset of: " & ConstructFieldValue(PT1000TempOffset, offset) & "°C, where only a maximum offset of +/-10 °C is allowed")
            ElseIf SaveRegistervalue(PT1000TempOffset.Pointer, offset) Then
                ' The local image takes the new offset at once so that displays show it before the
                ' device is read again.
                ModBusArray(PT1000TempOffset.Pointer).AsShort = offset
                MsgBox(ConstructFieldValue(PT1000TempOffset, offset) & " Has been set as TemperatureOffset")
            Else
                MsgBox("Changing TemperatureOffset has failed")
            End If
        Else
            MsgBox("The Temperature entered is not valid")
        End If

    End Sub

    ''' <summary>
    ''' Parses, queues the write and mirrors it locally; text that does not parse is ignored without
    ''' a message, and CShort throws for values outside the 16-bit range.
    ''' </summary>
    Public Sub SetTemperatureCorrectionFactor()
        Dim FieldValue As Integer
        If TryGetFieldValue(TempCorrectionFactor, Menu.FS_CalUnit0_TextBox_Set_TempCorrFactor.Text, FieldValue) Then
            If SaveRegistervalue(TempCorrectionFactor.Pointer, FieldValue) Then
                ModBusArray(TempCorrectionFactor.Pointer).AsShort = CShort(FieldValue)
                MsgBox(ConstructFieldValue(TempCorrectionFactor, FieldValue) & " Has been set as TemperatureCorrectionFactor")
            Else
                MsgBox("Changing TemperatureOffset has failed")
            End If
        End If
    End Sub
    ''' <summary>
    ''' The three factors are handled separately, so a bad entry in one box does not stop the
    ''' others, and each success shows its own message.
    ''' </summary>
    Public Sub SetADCTempFactor()
        Dim FieldValue As Integer
        If TryGetFieldValue(ADCTempAFactor, Menu.FS_CalUnit0_TextBox_Set_F_SlopeAFactor.Text, FieldValue) Then
            If SaveRegistervalue(ADCTempAFactor.Pointer, FieldValue) Then
                ModBusArray(ADCTempAFactor.Pointer).AsShort = CShort(FieldValue)
                MsgBox(ConstructFieldValue(ADCTempAFactor, FieldValue) & " Has been set as f-slope A-factor")
            Else
                MsgBox("Changing f-slope A-Factor has failed")
            End If
        End If
        If TryGetFieldValue(ADCTempBFactor, Menu.FS_CalUnit0_TextBox_Set_F_SlopeBFactor.Text, FieldValue) Then
            If SaveRegistervalue(ADCTempBFactor.Pointer, FieldValue) Then
                ModBusArray(ADCTempBFactor.Pointer).AsShort = CShort(FieldValue)
                MsgBox(ConstructFieldValue(ADCTempBFactor, FieldValue) & " Has been set as f-slope B-factor")
            Else
                MsgBox("Changing f-slope B-factor has failed")
            End If
        End If
        If TryGetFieldValue(ADCTempCFactor, Menu.FS_CalUnit0_TextBox_Set_F_SlopeCFactor.Text, FieldValue) Then
            If SaveRegistervalue(ADCTempCFactor.Pointer, FieldValue) Then
                ModBusArray(ADCTempCFactor.Pointer).AsShort = CShort(FieldValue)
                MsgBox(ConstructFieldValue(ADCTempCFactor, FieldValue) & " Has been set as f-slope C-factor")
            Else
                MsgBox("Changing f-slope C-factor has failed")
            End If
        End If
    End Sub
    ''' <summary>
    ''' The fixed temperature follows the same parse, queue and mirror pattern as the slope factors.
    ''' </summary>
    Public Sub SetADCFixTemp()
        Dim FieldValue As Integer
        If TryGetFieldValue(ADCFixTemp, Menu.FS_CalUnit0_TextBox_Set_T_Fix.Text, FieldValue) Then
            If SaveRegistervalue(ADCFixTemp.Pointer, FieldValue) Then
                ModBusArray(ADCFixTemp.Pointer).AsShort = CShort(FieldValue)
                MsgBox(ConstructFieldValue(ADCFixTemp, FieldValue) & " Has been set as T-Fix")
            Else
                MsgBox("Changing T-fix has failed")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Marks every known request with the same start address and length as answered;
    ''' SubmitRequestsAndWaitForAnswers stops retrying once all entries are marked.
    ''' </summary>
    Public Sub KnownRequestAnswered(Startaddress As UInt16, Length As Integer)
        For Each existingrequest As KnownRequest In KnownRequestList
            If existingrequest.StartAddress = Startaddress And existingrequest.Length_Value = Length Then
                existingrequest.Answered = True
            End If
        Next
    End Sub
    ''' <summary>
    ''' Full refresh. The regular blocks are read first because the extended pass takes its range
    ''' from UnitModbusOffset and UnitModbusLength. The view bits are decoded before HarvestUnits,
    ''' which uses the extra-digit bit, and the tabs are filled only after the units exist.
    ''' </summary>
    Public Sub GetAllSensorValues()
        WaitForIt.Show()
        WaitForIt.CenterForm(WaitForIt, Menu)
        WaitForIt.SetMessageText(TranslateMessage("message066"))
        Menu.SecondTimer.Stop()

        ' StartupSequence stays True and the second timer stays stopped until the last field has
        ' been filled.
        StartupSequence = True
        InitialiseKnownRequests(False)  'for regular modbus device
        SubmitRequestsAndWaitForAnswers()
        InitialiseKnownRequests(True)   'for extended modbus device
        SubmitRequestsAndWaitForAnswers()

        ' Both the live and the factory view settings are decoded here; the PAR checkboxes and the
        ' save routines read these bit arrays.
        Globals.ViewsettingsBits = New BitArray(BitConverter.GetBytes(Globals.ModBusArray(Constants.Viewsettings.Pointer).AsUShort))
        Globals.ViewsettingsBitsF = New BitArray(BitConverter.GetBytes(Globals.ModBusArray(Constants.ViewsettingsF.Pointer).AsUShort))
        HarvestUnits() 'Reads active units from request (excluded directly possible due to variable number of registers, depending on Ext modbus availability)

        ' The active unit number indexes SensorUnits directly, which works because HarvestUnits
        ' adds an entry for every unit number.
        CurrentUnitNumber = ModBusArray(Constants.ActiveUnit.Pointer).AsUShort
        CurrentUnit = SensorUnits(Globals.CurrentUnitNumber)
        'Because different currentunits (only the CDU key has a datagrid) There is a specific checkfield for this unit, so:
        CurrentUnit.MaxValue = ModBusArray(MaxUnit0ActiveUnitValue).AsShort
        CurrentUnit.MinValue = ModBusArray(MinUnit0ActiveUnitValue).AsShort

        UpdateSensorIDFields()
        SetFaultIndicator()
        UpdateSensorIDFields()
        UpdateSensorFSSettingsFields()
        UpdateSensorSettingsFields()

        ' Unit 2 takes its scaling from its own factor register: exponent 2 gives factor 100 and
        ' precision 1, or 2 with the extra digit. The unit name gets a trailing asterisk.
        Globals.SensorUnits(2).Factor = CSng(10 ^ (ModBusArray(Constants.CDUUnitFactor.Pointer).AsShort))
        Globals.SensorUnits(2).Precision = ModBusArray(Constants.CDUUnitFactor.Pointer).AsShort - 1

        If Globals.ViewsettingsBits.Get(Enums.Viewsettingsbits.Extra_Digit) Then Globals.SensorUnits(2).Precision += 1
        Globals.SensorUnits(2).Unit = RegToString(Constants.CDUUnitName.Pointer, 5).TrimEnd + "*"

        UpdateGeneralSettingsFields()

        ' The CDU name and factor are shown on the calibration tab after unit 2 has been set up.
        Menu.CAL_TextBox_CDUUnit.Text = RegToString(CDUUnitName.Pointer, 5)
        Menu.CAL_TextBox_CDUUnitFactor.Text = ConstructFieldValue(CDUUnitFactor, ModBusArray(CDUUnitFactor.Pointer).AsShort)

        StartupSequence = False
        Menu.SecondTimer.Start()
        WaitForIt.Close()
    End Sub
    ''' <summary>
    ''' Each round enqueues every unanswered request, waits until the queue is empty and checks
    ''' again. There is no retry limit, so it returns only when every entry has been marked
    ''' answered, while DoEvents keeps the window responsive.
    ''' </summary>
    Public Sub SubmitRequestsAndWaitForAnswers()
        Dim AllAnswered As Boolean = False
        While Not AllAnswered
            AllAnswered = True
            For Each existingrequest As KnownRequest In KnownRequestList
                If Not existingrequest.Answered Then
                    ' A fresh Request is built from each known entry, so the list itself changes
                    ' only through the Answered flag.
                    ModbusQueue.Enqueue(New Request With {.RequestType = existingrequest.RequestType, .StartAddress = existingrequest.StartAddress, .Length_Value = existingrequest.Length_Value})
                    AllAnswered = False
                End If
            Next

            While (ModbusQueue.Count > 0)
                Application.DoEvents()
            End While
        End While
    End Sub
    ''' <summary>
    ''' Plain reads cover registers 0 to 767 in twelve 64-register blocks. The extended pass covers
    ''' sixteen unit blocks of UnitModbusLength registers from UnitModbusOffset: offset 1000 and
    ''' length 32 give starts 1000, 1064 and so on up to 1448, eight blocks ending at 1511. A span
    ''' under 64 registers produces no request.
    ''' </summary>
    Public Sub InitialiseKnownRequests(ForExtendedModbus As Boolean)
        Dim Startaddress As Integer
        Dim LengthPerBlock As Integer

        ' Clearing the list means only the requests of the current pass are tracked.
        KnownRequestList.Clear()

        LengthPerBlock = 64

        Dim ExtBaseAdress = ModBusArray(UnitModbusOffset).AsUShort
        Dim ExtSensorMax = ModBusArray(UnitModbusLength).AsUShort

        If Not ForExtendedModbus Then
            For Startaddress = 0 To 768 - LengthPerBlock Step LengthPerBlock
                KnownRequestList.Add(New KnownRequest With {.RequestType = RequestTypeEnum.Read, .StartAddress = Startaddress, .Length_Value = LengthPerBlock, .Answered = False})
            Next
        Else
            'For extendedModbus:
            For Startaddress = ExtBaseAdress To ExtBaseAdress + ExtSensorMax * 16 - LengthPerBlock Step LengthPerBlock
                KnownRequestList.Add(New KnownRequest With {.RequestType = RequestTypeEnum.Read, .StartAddress = Startaddress, .Length_Value = LengthPerBlock, .Answered = False})
            Next
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds SensorUnits and SensorUnitsAvailable from sixteen unit blocks, each
    ''' UnitModbusLength registers long, starting at UnitModbusOffset. In a block, +0 holds the
    ''' address of the unit's value register, +1 the base-10 exponent of its factor, +2 is the
    ''' offset register, +3 holds the based-on unit number, and +11 onward a five-register name.
    ''' </summary>
    Public Sub HarvestUnits()
        Dim ExtBaseAdress As UInt16
        Dim SensorMax As UInt16
        Dim c As Byte
        Dim UnitsAvailableBits As BitArray
        SensorUnits.Clear()
        SensorUnitsAvailable.Clear()


        ExtBaseAdress = ModBusArray(UnitModbusOffset).AsUShort
        SensorMax = ModBusArray(UnitModbusLength).AsUShort


        UnitsAvailableBits = New BitArray({SensorUnitsBits})
        For c = 0 To 15
            ' The offset pointer is the address of the block's third register, not its content.
            SensorUnitsOffsetPointer(c) = ExtBaseAdress + SensorMax * c + 2
            ' The based-on number is recorded for every unit, available or not.
            SensorUnitsIsBasedOnUnitNr(c) = ModBusArray(ExtBaseAdress + SensorMax * c + 3).AsShort
            ' Bit c of SensorUnitsBits marks unit c available, so a value of 5 means units 0 and
            ' 2. Unavailable units are still added, which keeps the list index equal to the unit
            ' number, but they stay out of SensorUnitsAvailable and their export box is hidden.
            If Math.Pow(2, c) And (SensorUnitsBits) Then
                ' Exponent 2 gives factor 100 and precision 1; the extra-digit view bit adds one
                ' more decimal.
                SensorUnits.Add(New RegisterValue With {
                   .Factor = (10 ^ (ModBusArray(ExtBaseAdress + SensorMax * c + 1).AsShort)),
                   .IsNumeric = True,
                   .MaxValue = Nothing,
                   .MinValue = Nothing,
                   .Pointer = ModBusArray(ExtBaseAdress + SensorMax * c).AsUShort,
                   .Precision = ModBusArray(ExtBaseAdress + SensorMax * c + 1).AsShort - 1,
                   .Unit = RegToString(ExtBaseAdress + SensorMax * c + 11, 5)})
                ' The unit combos and the export header list only these available units, in
                ' unit-number order.
                SensorUnitsAvailable.Add(New NameValuePair With {.Name = RegToString(ExtBaseAdress + SensorMax * c + 11, 5), .Value = c})
                If Globals.ViewsettingsBits.Get(Enums.Viewsettingsbits.Extra_Digit) Then SensorUnits(c).Precision += 1
                ExportUnitCheckbox(c).Visible = True
                ExportUnitCheckbox(c).Text = SensorUnits(c).Unit

                Globals.SensorUnitNrIsAvailable(c) = True
                ' Only units 0 to 2 get calibration unit names.
                If c <= 2 Then
                    SensorCalibrationUnits(c) = Globals.SensorUnits(c).Unit
                End If
            Else
                ExportUnitCheckbox(c).Visible = False
                ExportUnitCheckbox(c).Text = "Unavailable"
                Globals.SensorUnitNrIsAvailable(c) = False

                SensorUnits.Add(New RegisterValue With {
                  .Factor = (10 ^ (ModBusArray(ExtBaseAdress + SensorMax * c + 1).AsShort)),
                  .IsNumeric = True,
                  .MaxValue = Nothing,
                  .MinValue = Nothing,
                  .Pointer = ModBusArray(ExtBaseAdress + SensorMax * c).AsUShort,
                  .Precision = ModBusArray(ExtBaseAdress + SensorMax * c + 1).AsShort - 1,
                  .Unit = RegToString(ExtBaseAdress + SensorMax * c + 11, 5)})
            End If
        Next
    End Sub
    ''' <summary>
    ''' Extra check for the current-loop pair. Whichever of the two boxes raised it, both are parsed
    ''' with their tags' scaling and the maximum must be greater than the minimum. A box that does
    ''' not parse counts as 0, so two empty boxes also fail. Any other sender passes.
    ''' </summary>
    Public Function DedicatedFieldValidationOK(Sender As Object) As Boolean
        Dim currentloopmin As Integer
        Dim currentloopmax As Integer
        If Sender Is Menu.PAR_TextBox_CurrentloopMin Or Sender Is Menu.PAR_TextBox_CurrentloopMax Then
            TryGetFieldValue(Menu.PAR_TextBox_CurrentloopMin.Tag, Menu.PAR_TextBox_CurrentloopMin.Text, currentloopmin)
            TryGetFieldValue(Menu.PAR_TextBox_CurrentloopMax.Tag, Menu.PAR_TextBox_CurrentloopMax.Text, currentloopmax)
            If currentloopmax <= currentloopmin Then
                Beep()
                DialogMessage(MessageBoxButtons.OK, "message070", Menu.PAR_TextBox_CurrentloopMin.Text, Menu.PAR_TextBox_CurrentloopMax.Text)
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Connected: among the connection buttons only Disconnect stays enabled.
    ''' </summary>
    Public Sub SetStateConnect()
        Menu.Com_Button_Connect.Enabled = False
        Menu.Com_Button_Disconnect.Enabled = True
        Menu.Com_Button_FlashLCD.Enabled = False
        Menu.Com_Button_FlashSensor.Enabled = False
        Menu.Com_Button_Refresh.Enabled = False
    End Sub
    ''' <summary>
    ''' Disconnected: the connection buttons are enabled and the tab pages shrink to the connection
    ''' page.
    ''' </summary>
    Public Sub SetStateDisconnect()
        Menu.Com_Button_Connect.Enabled = True
        Menu.Com_Button_Disconnect.Enabled = False
        Menu.Com_Button_FlashLCD.Enabled = True
        Menu.Com_Button_FlashSensor.Enabled = True
        Menu.Com_Button_Refresh.Enabled = True
        EnableTabPages(False)
    End Sub
    ''' <summary>
    ''' Flashing: every connection button is disabled and the tab pages shrink, so no other action
    ''' can start in the meantime.
    ''' </summary>
    Public Sub SetStateFlash()
        Menu.Com_Button_Connect.Enabled = False
        Menu.Com_Button_Disconnect.Enabled = False
        Menu.Com_Button_FlashLCD.Enabled = False
        Menu.Com_Button_FlashSensor.Enabled = False
        Menu.Com_Button_Refresh.Enabled = False
        EnableTabPages(False)
    End Sub

    ''' <summary>
    ''' Scales a DAC value by (100 + k(T - 25)) / 100, using the displayed PT1000 temperature and
    ''' correction factor, both formatted as text and converted back to Single. Example: 1000 at 35
    ''' degrees with k 0.5 gives 1000 × 105 / 100 = 1050; at 25 degrees the value is unchanged.
    ''' </summary>
    Public Function CorrectDACValueforTemp(DacValue As Integer) As Integer
        Dim ActTemp As Single
        Dim TempCorrectionFactor As Single
        ActTemp = ConstructFieldValue(PT1000Temp, ModBusArray(PT1000Temp.Pointer).AsShort)
        TempCorrectionFactor = ConstructFieldValue(Constants.TempCorrectionFactor, ModBusArray(Constants.TempCorrectionFactor.Pointer).AsShort)
        CorrectDACValueforTemp = CInt(DacValue * (100 + TempCorrectionFactor * (ActTemp - 25)) / 100)
    End Function
    ''' <summary>
    ''' Fits a line through the low and high reference points, reading against NTU, and stores its
    ''' value at 0 NTU as the zero reference. Example: low 10 reading 120 and high 100 reading 300
    ''' give slope 2 and intercept 300 - 200 = 100. A slope that is not positive or a negative
    ''' intercept is refused with a message and nothing is written.
    ''' </summary>
    Public Function Calculate_NTU_ZeroValue() As Boolean
        'Correction formula (y = ax + b) B is the interception wirth the x-axis, 
        Dim LowNTU_Val As Integer
        Dim DLowNTUVal As Integer
        Dim HighNTU_Val As Integer
        Dim DHighNTU_Val As Integer
        Dim CorrectieFactorAB As Single  'Factor a
        Dim CorrectieFactorBB As Single  'Factor b

        LowNTU_Val = ModBusArray(Constants.REFLowNTUValue.Pointer).AsShort
        DLowNTUVal = ModBusArray(Constants.d_RefLowNTU.Pointer).AsShort
        HighNTU_Val = ModBusArray(Constants.REFNTUValue.Pointer).AsShort
        DHighNTU_Val = ModBusArray(Constants.d_RefXNTU.Pointer).AsShort

        ' The operands are integers, but / divides in floating point, so the slope keeps its
        ' fraction.
        CorrectieFactorAB = (DHighNTU_Val - DLowNTUVal) / (HighNTU_Val - LowNTU_Val)


        CorrectieFactorBB = DHighNTU_Val - HighNTU_Val * CorrectieFactorAB
        If CorrectieFactorAB <= 0 Then
            MsgBox("The calculated slope from the High and Low calibration point is Negative: " & CStr(CorrectieFactorAB) & " This value cannot be negative! The calibration point at 0 NTU has NOT been saved. Recalibrate until the slope is positive")
            Return (False)
        ElseIf CorrectieFactorBB < 0 Then
            MsgBox("The calculated value at the intersection with the X-axis (at NTU = 0) Calculated from the low- and highval calibration is: " & CStr(CorrectieFactorBB) & " This value cannot be negative! The calibration point at 0 NTU has NOT been saved. Recalibrate until this point is above zero")
            Return (False)
        End If
        ' The third argument queues a read-back of the zero reference right after the write.
        SaveRegistervalue(Constants.d_Ref0NTU.Pointer, CInt(CorrectieFactorBB), True)
        ' The local image takes the intercept at once; the conversion from Single to Short rounds.
        ModBusArray(Constants.d_Ref0NTU.Pointer).AsShort = CorrectieFactorBB
        MsgBox("saved " & CorrectieFactorBB & " as zeroref as " & CInt(CorrectieFactorBB))
        Return (True)
    End Function
End Module

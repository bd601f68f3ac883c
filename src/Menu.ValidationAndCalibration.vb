' Handles the form events that keep the sensor settings on screen in step with ModBusArray, the
' form's local copy of the sensor registers, which is indexed by register number or by a field
' descriptor's Pointer. Validating handlers range-check an edit and compare it with the cached
' register. When they differ, the tab's Synchronised label is set to its not-synchronised state.
' Calibration buttons turn the live on/off ADC readings into reference registers, choosing the
' registers by SensorType, and then reload the tab. Other handlers export the accessible writable
' registers to an XML file and restore them from one, check the logging target, and paint the
' status boxes.
#Region "Imports"

Imports System.Xml
Imports System.IO
Imports System.ComponentModel

#End Region

Partial Public Class Menu
    Inherits Form

#Region "Validation event subs"

    ''' <summary>
    ''' Each of the five ID boxes is compared with its register string over that field's length.
    ''' Trim is applied to both sides, so padding on either side does not count as a difference. The
    ''' Techniveau box also raises this handler, but its text is not compared. e.Cancel is never
    ''' set, so focus always moves on.
    ''' </summary>
    Private Sub Validating_ID_Register(Sender As Object, e As CancelEventArgs) Handles ID_TextBox_SensorTagNr_Current.Validating, ID_TextBox_SensorTypeNr_Current.Validating, ID_TextBox_SensorSerieNr_Current.Validating, ID_TextBox_Reseller_Current.Validating, ID_TextBox_Manufacturer_Current.Validating, ID_TextBox_Techniveau_Current.Validating
        Dim allok As Boolean = True
        If Trim(ID_TextBox_Manufacturer_Current.Text) <> Trim(RegToString(Constants.ManufacturerID.Pointer, RI_ManufacturerIDLength)) Then allok = False
        If Trim(ID_TextBox_Reseller_Current.Text) <> Trim(RegToString(Constants.ResellerID.Pointer, RI_ResellerIDLength)) Then allok = False
        If Trim(ID_TextBox_SensorSerieNr_Current.Text) <> Trim(RegToString(Constants.SensorSerieNr.Pointer, RI_SensorSerieNrLength)) Then allok = False
        If Trim(ID_TextBox_SensorTagNr_Current.Text) <> Trim(RegToString(Constants.SensorTagNr.Pointer, RI_SensorTagNrLength)) Then allok = False
        If Trim(ID_TextBox_SensorTypeNr_Current.Text) <> Trim(RegToString(Constants.SensorTypeNr.Pointer, RI_SensorTypeNrLength)) Then allok = False
        ' Only a mismatch changes the label. A full match leaves it as it was; it is not set back
        ' to synchronised here.
        If allok = False Then
            ID_Label_Synchronised.Text = TranslateMessage("message013", Nothing, Nothing, Nothing, Nothing, "", "")  'not synchronised with sensor
            ID_Label_Synchronised.ForeColor = NotSynchronisedColor
        End If
    End Sub

    ''' <summary>
    ''' This is a shared Validating handler for combos, text boxes and check boxes on several tabs.
    ''' Each control's Tag is a field descriptor with Pointer, IsNumeric, MinValue and MaxValue.
    ''' Sender is typed as Object, so these members are reached through late binding. An
    ''' out-of-range or unparseable entry cancels validation and keeps focus in the control. An
    ''' accepted entry that differs from the cached register marks the owning tab as not
    ''' synchronised.
    ''' </summary>
    Private Sub Validating_Register(Sender As Object, e As CancelEventArgs) Handles _
    PAR_TextBox_SwitchDelayTime.Validating, PAR_TextBox_TempAvgNr.Validating, PAR_TextBox_SwitchOnLevel.Validating,
    PAR_TextBox_SwitchOffLevel.Validating, PAR_TextBox_CurrentloopMin.Validating, PAR_TextBox_CurrentloopMax.Validating,
    PAR_TextBox_CurrentloopFail.Validating, PAR_TextBox_Unit0AvgNr.Validating, PAR_Combo_SwitchFunction.Validating,
    PAR_Combo_CurrentloopMode.Validating, PAR_Combo_ActiveUnit.Validating, FS_SET_Combo_ModbusBaudrate.Validating,
    FS_SET_TextBox_ModbusAddress.Validating, FS_SET_TextBox_SwitchDelayTime.Validating, FS_SET_Combo_SwitchFunction.Validating,
    FS_SET_Combo_CurrentloopMode.Validating, FS_SET_Combo_ActiveUnit.Validating, FS_SET_TextBox_TempAvgNr.Validating,
    FS_SET_TextBox_PathLength.Validating, FS_SET_TextBox_PT1000MaxLimit.Validating, FS_SET_TextBox_PCBMaxLimit.Validating,
    FS_SET_TextBox_SwitchOnLevel.Validating, FS_SET_TextBox_SwitchOffLevel.Validating, FS_SET_TextBox_CurrentloopMin.Validating,
    FS_SET_TextBox_CurrentloopMax.Validating, FS_SET_TextBox_CurrentloopFail.Validating, FS_SET_TextBox_Unit0AvgNr.Validating,
    Com_Combo_ModBusAddress.Validating, PAR_Combo_ModbusBaudrate.Validating, PAR_Textbox_ModbusAddress.Validating,
    FS_SET_TextBox_PCBTempHysteresis.Validating, FS_SET_TextBox_PT1000TempHysteresis.Validating, FS_SET_TextBox_NomLEDVolt.Validating,
    FS_CalUnit0_TextBox_Set_Temp.Validating, CAL_TextBox_CDUUnit.Validating, CAL_TextBox_CDUUnitFactor.Validating,
    PAR_TextBox_ServiceLevelAccessCode.Validating, PAR_CheckBox_ExtraDigit.Validating, FS_CalUnit0_TextBox_Set_TempCorrFactor.Validating,
    PAR_CheckBox_NoiseFilter.Validating, FS_SET_TextBox_FilterWindow.Validating, FS_CalUnit0_TextBox_LowNTUVal.Validating,
    FS_CalUnit0_TextBox_HighNTUVal.Validating, FS_CalUnit0_TextBox_Set_F_SlopeAFactor.Validating, FS_CalUnit0_TextBox_Set_T_Fix.Validating,
    FS_CalUnit0_TextBox_Set_F_SlopeCFactor.Validating, FS_CalUnit0_TextBox_Set_F_SlopeBFactor.Validating
        ' The name is read up front because its prefix chooses which tab's label is changed at the
        ' end.
        Dim SenderName As String = DirectCast(Sender, Control).Name
        ' Both flags start True. A False flag means the control's content differs from the cached
        ' register.
        Dim ComboValidate As Boolean = True
        Dim TextValidate As Boolean = True
        Dim Number As Integer
        Dim validate As Boolean = True
        ' Disabled combos and read-only text boxes skip every check and leave the label alone.
        ' Check boxes have no such exemption and are always compared.
        If TypeOf Sender Is ComboBox Then 'when disabled it is not validated
            If Sender.enabled = False Then validate = False
        ElseIf TypeOf Sender Is TextBox Then
            If Sender.ReadOnly = True Then validate = False
        End If

        If validate Then
            If TypeOf Sender Is ComboBox Then
                ' SelectedValue is compared directly with the register's unsigned value, so the
                ' combo's item values must be register values, not display text.
                If Sender.selectedvalue <> ModBusArray(Sender.tag.Pointer).AsUShort Then
                    ComboValidate = False
                End If
            ElseIf TypeOf Sender Is TextBox Then
                ' TryGetFieldValue parses the text into the integer Number. MinValue and MaxValue
                ' are compared with that integer. ConstructFieldValue turns the limits back into
                ' display text for the message.
                If Sender.tag.IsNumeric Then
                    If TryGetFieldValue(Sender.tag, Sender.text, Number) Then
                        If Number > Sender.tag.MaxValue Or Number < Sender.tag.MinValue Then
                            e.Cancel = True
                            Beep()
                            DialogMessage(MessageBoxButtons.OK, "message001", ConstructFieldValue(Sender.tag, Sender.tag.MinValue), ConstructFieldValue(Sender.tag, Sender.tag.MaxValue), Nothing, Nothing, "", "")  'Number outside range
                            Exit Sub
                        Else
                            ' No message is shown here when DedicatedFieldValidationOK fails. Only
                            ' e.Cancel is set.
                            If DedicatedFieldValidationOK(Sender) = False Then
                                e.Cancel = True
                                Exit Sub
                            End If
                        End If
                    Else
                        e.Cancel = True
                        Beep()
                        DialogMessage(MessageBoxButtons.OK, "message002", Nothing, Nothing, Nothing, Nothing, "", "")    'Invalid number entered.
                        Exit Sub
                    End If
                    ' This line is reached only after the parse and range checks pass. The
                    ' accepted number is then compared with the cached register.
                    If Number <> ModBusArray(Sender.tag.Pointer).AsUShort Then TextValidate = False
                Else
                    '//LOAD SENSOR UNIT IN CDU
                    If Sender Is CAL_TextBox_CDUUnit Then
                        ' Blank or all-space text becomes empty after RTrim, so it is rejected
                        ' before any comparison.
                        If RTrim(CAL_TextBox_CDUUnit.Text) = "" Then
                            e.Cancel = True
                            Beep()
                            DialogMessage(MessageBoxButtons.OK, "message068", Nothing, Nothing, Nothing, Nothing, "", "")  ' Invalid Unit
                            Exit Sub
                        End If
                        ' Trailing spaces are ignored on both sides, so "mg  " matches a register
                        ' string "mg".
                        If RTrim(RegToString(Constants.CDUUnitName.Pointer, 4)) <> RTrim(CAL_TextBox_CDUUnit.Text) Then TextValidate = False
                    End If
                End If
            ElseIf TypeOf Sender Is CheckBox Then
                ' CBool makes any nonzero register value count as checked. For example, a register
                ' holding 2 matches a ticked box.
                If Sender.checked <> CBool(ModBusArray(Sender.tag.Pointer).AsUShort) Then TextValidate = False
            End If

            ' Select Case True runs only the first case whose prefix matches. For example,
            ' FS_SET_TextBox_PathLength updates the FS_SET label and CAL_TextBox_CDUUnit updates
            ' the CAL label. FS_CalUnit0_ and Com_ controls match no case, so a difference in them
            ' changes no label.
            If ComboValidate = False Or TextValidate = False Then
                Select Case True
                    Case SenderName.StartsWith("FS_SET")
                        FS_SET_Label_Synchronised.Text = TranslateMessage("message013", Nothing, Nothing, Nothing, Nothing, "", "")  'not synchronised with sensor
                        FS_SET_Label_Synchronised.ForeColor = NotSynchronisedColor
                    Case SenderName.StartsWith("PAR_")
                        PAR_Label_Synchronised.Text = TranslateMessage("message013", Nothing, Nothing, Nothing, Nothing, "", "")  'not synchronised with sensor
                        PAR_Label_Synchronised.ForeColor = NotSynchronisedColor
                    Case SenderName.StartsWith("CAL_")
                        CAL_Label_Synchronised.Text = TranslateMessage("message013", Nothing, Nothing, Nothing, Nothing, "", "")  'not synchronised with sensor
                        CAL_Label_Synchronised.ForeColor = NotSynchronisedColor
                End Select
            End If
        End If
    End Sub


#End Region

#Region "Button_Clicks"

    ''' <summary>
    ''' The state is set to disconnected after Flash_Sensor returns, whatever its result.
    ''' </summary>
    Private Sub Com_Button_FlashSensor_Click(sender As Object, e As EventArgs) Handles Com_Button_FlashSensor.Click
        Flash_Sensor(DeviceType.Sensor)
        SetStateDisconnect()
    End Sub

    Private Sub Com_Button_FlashLCD_Click(sender As Object, e As EventArgs) Handles Com_Button_FlashLCD.Click
        Flash_Sensor(DeviceType.LCD)
        SetStateDisconnect()
    End Sub

    ''' <summary>
    ''' Stores the zero or low reference from the current live readings. The register written
    ''' depends on SensorType: Reflection, NTU or Transmission. A negative ΔADC stops everything,
    ''' including the tab reload.
    ''' </summary>
    Private Sub Button_FS_Cal_Zero_Click(sender As Object, e As EventArgs) Handles FS_CalUnit0_Button_Zero.Click
        '//Set the Zero button for the sensor/ or the NTU low setting
        Dim delatADC As Integer = ModBusArray(RI_AmpOnRAW).AsUShort - CInt(ModBusArray(RI_AmpOffRAW).AsUShort)
        If delatADC < 0 Then
            MsgBox("The measured ΔADC is negative: " & delatADC & " This is not valid. There may be too much environmental interference. The values have not been saved")
        Else
            Dim refLowValue As Integer
            If SensorType = PossibleBootloaderTypes.Reflection Then
                '//Test if we are close to saturation
                If ModBusArray(RI_AmpOnRAW).AsUShort > NTUMaxCalibrationADCValue Or ModBusArray(RI_AmpOffRAW).AsUShort > NTUMaxCalibrationADCValue Then
                    DialogMessage(MessageBoxButtons.OK, "message079", Nothing, Nothing, Nothing, Nothing, "", "")
                Else
                    ' The UShort subtraction cannot wrap here because ΔADC was checked to be non-negative
                    ' above.
                    SaveRegistervalue(Constants.d_VRef0Pct.Pointer, CorrectDACValueforTemp(ModBusArray(RI_AmpOnRAW).AsUShort - ModBusArray(RI_AmpOffRAW).AsUShort), False)
                End If
            ElseIf SensorType = PossibleBootloaderTypes.NTU Then
                ' The low value text is parsed with the REFLowNTUValue descriptor. Text that
                ' cannot be parsed saves nothing.
                If TryGetFieldValue(REFLowNTUValue, FS_CalUnit0_TextBox_LowNTUVal.Text, refLowValue) Then
                    Dim refLowDadc As Integer = CorrectDACValueforTemp(ModBusArray(RI_AmpOnRAW).AsUShort - ModBusArray(RI_AmpOffRAW).AsUShort)
                    ' The low value must be strictly below the cached high value. For example,
                    ' with a high of 40, an entered 40 or 50 is rejected.
                    If refLowValue >= ModBusArray(Constants.REFNTUValue.Pointer).AsShort Then
                        MsgBox("The entered REFLowNTUValue of: " & ConstructFieldValue(SensorUnits(0), refLowValue) & " Is larger than the REFHighNTUValue of: " & ConstructFieldValue(SensorUnits(0), ModBusArray(REFNTUValue.Pointer).AsShort) & " The values will not being saved")
                    Else
                        SaveRegistervalue(Constants.REFLowNTUValue.Pointer, refLowValue, True)
                        ' The new value is also written into ModBusArray so that
                        ' Calculate_NTU_ZeroValue works from it without a reload. The same holds
                        ' for d_RefLowNTU below.
                        ModBusArray(Constants.REFLowNTUValue.Pointer).AsShort = CType(refLowValue, Short)
                        'The d_RefLowNtu register is needed to determine the outcome of the sensor in the 4ma point. To prevent that the live measurement is used we store this information in the sensor at this point
                        SaveRegistervalue(Constants.d_RefLowNTU.Pointer, refLowDadc, True)
                        ModBusArray(Constants.d_RefLowNTU.Pointer).AsShort = CType(refLowDadc, Short)
                        Calculate_NTU_ZeroValue()
                    End If
                Else
                    MsgBox("The Given Low NTU Value is not valid")
                End If
            ElseIf SensorType = PossibleBootloaderTypes.Transmission Then
                ' Transmission sensors store the current ILight and IDark readings as their
                ' references. They are still gated by the ΔADC check above.
                SaveRegistervalue(Constants.IRefDemi.Pointer, ModBusArray(RI_ILight).AsUShort, False)
                SaveRegistervalue(Constants.IRefDark.Pointer, ModBusArray(RI_IDark).AsUShort, False)
            End If
            ' This runs after every sensor-type branch, including branches that rejected the
            ' input. The tab is reloaded only after WaitForEmptyQueue returns.
            WaitForEmptyQueue()
            EnterTabFSCalibrationUnit0()
        End If
    End Sub

    ''' <summary>
    ''' Stores the 50 percent or high reference. Sensor types other than Reflection and NTU save
    ''' nothing but still reload the tab.
    ''' </summary>
    Private Sub FS_CalUnit0_Button_50Percent_Click(sender As Object, e As EventArgs) Handles FS_CalUnit0_Button_50Percent.Click
        Dim delatADC As Integer = ModBusArray(RI_AmpOnRAW).AsUShort - CInt(ModBusArray(RI_AmpOffRAW).AsUShort)
        If delatADC < 0 Then
            MsgBox("The measured ΔADC is negative: " & delatADC & " This is not valid. There may be too much environmental interference. The values have not been saved")
        Else
            If SensorType = PossibleBootloaderTypes.Reflection Then
                ' The cached d_VRef0Pct is subtracted, so the zero step must be stored first. For
                ' example, a corrected ΔADC of 3000 minus a zero of 800 saves 2200.
                SaveRegistervalue(Constants.d_VRef50Pct.Pointer, CorrectDACValueforTemp(ModBusArray(RI_AmpOnRAW).AsUShort - ModBusArray(RI_AmpOffRAW).AsUShort) - ModBusArray(Constants.d_VRef0Pct.Pointer).AsUShort, False)
            ElseIf SensorType = PossibleBootloaderTypes.NTU Then
                Dim refHighValue As Integer
                ' refHighDadc is taken from the live readings before the text is parsed. It is
                ' used only if the parse and every check pass.
                Dim refHighDadc As Integer = CorrectDACValueforTemp(ModBusArray(RI_AmpOnRAW).AsUShort - ModBusArray(RI_AmpOffRAW).AsUShort)
                If TryGetFieldValue(REFNTUValue, FS_CalUnit0_TextBox_HighNTUVal.Text, refHighValue) Then
                    'Test if we are close to saturation
                    If ModBusArray(RI_AmpOnRAW).AsUShort > NTUMaxCalibrationADCValue Or ModBusArray(RI_AmpOffRAW).AsUShort > NTUMaxCalibrationADCValue Then
                        DialogMessage(MessageBoxButtons.OK, "message079", Nothing, Nothing, Nothing, Nothing, "", "")
                    Else
                        ' The high value must be strictly above the cached low value. For example,
                        ' a low of 10 rejects a high of 10.
                        If refHighValue <= ModBusArray(Constants.REFLowNTUValue.Pointer).AsShort Then
                            MsgBox("The entered REFHighNTUValue of: " & ConstructFieldValue(SensorUnits(0), refHighValue) & " Is smaller than the REFLowNTUValue of: " & ConstructFieldValue(SensorUnits(0), ModBusArray(REFLowNTUValue.Pointer).AsShort) & " The values will not being saved")
                        Else
                            SaveRegistervalue(Constants.REFNTUValue.Pointer, refHighValue, True)
                            ModBusArray(Constants.REFNTUValue.Pointer).AsShort = CType(refHighValue, Short)
                            'The d_refXNtu register is needed to determine the outcome of the sensor in the 20ma point. To prevent that the live measurement is used we store this information in the sensor at this point
                            SaveRegistervalue(Constants.d_RefXNTU.Pointer, refHighDadc, True)
                            ModBusArray(Constants.d_RefXNTU.Pointer).AsShort = CType(refHighDadc, Short)
                            ' This runs only after both new registers are in ModBusArray, as in
                            ' the zero handler.
                            Calculate_NTU_ZeroValue()
                        End If
                    End If
                Else
                    MsgBox("The Given High NTU Value is not valid")
                End If
            End If
            WaitForEmptyQueue()
            EnterTabFSCalibrationUnit0()
        End If
    End Sub
#End Region

#Region "Data export tab"

    Private Sub DataExp_Button_ChooseDir_Click(sender As Object, e As EventArgs) Handles DataExp_Button_ChooseDir.Click
        ' Cancelling the dialog leaves the directory text unchanged.
        If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
            DataExp_TextBox_Directory.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Only ticking the box is checked; unticking is always accepted. The check requires a
    ''' non-empty file name and directory with no characters .NET lists as invalid for each. Setting
    ''' Checked back to False raises this event again, but then it does nothing.
    ''' </summary>
    Private Sub DataExport_CheckBox_EnableLogging_CheckedChanged(sender As Object, e As EventArgs) Handles DataExp_CheckBox_EnableLogging.CheckedChanged
        If DataExp_CheckBox_EnableLogging.Checked Then
            Dim allok As Boolean = True
            If DataExp_TextBox_Filename.Text = "" Or DataExp_TextBox_Directory.Text = "" Then
                allok = False
            Else
                For Each invalidchar As Char In Path.GetInvalidFileNameChars
                    If DataExp_TextBox_Filename.Text.Contains(invalidchar) Then allok = False
                Next
                For Each invalidchar As Char In Path.GetInvalidPathChars
                    If DataExp_TextBox_Directory.Text.Contains(invalidchar) Then allok = False
                Next
            End If
            If allok = False Then
                DataExp_CheckBox_EnableLogging.Checked = False
                DialogMessage(MessageBoxButtons.OK, "message023", DataExp_TextBox_Directory.Text, DataExp_TextBox_Filename.Text, Nothing, Nothing, "", "")
            End If
        End If
    End Sub

    Private Sub GS_CheckBox_Paint(sender As Object, e As PaintEventArgs) Handles _
        GS_CheckBox_EEPROMErr.Paint, GS_CheckBox_VRef_4_1Err.Paint, GS_CheckBox_Unit0CALErr.Paint, GS_CheckBox_VRef_5_0Err.Paint, GS_CheckBox_Unit1CALErr.Paint, GS_CheckBox_VRef_2_0Err.Paint,
        GS_CheckBox_CDUCALErr.Paint, GS_CheckBox_LEDVoltageErr.Paint, GS_CheckBox_OverTempErr.Paint, GS_CheckBox_LEDCurrentErr.Paint, GS_CheckBox_PCBOvertempErr.Paint, GS_CheckBox_LowSignalErr.Paint, GS_CheckBox_OverFlowErr.Paint, GS_CheckBox_GeneralErr.Paint, GS_CheckBox_Overexposure.Paint

        ' The 10 by 10 square is placed one pixel in from the clip rectangle's top-left corner. It
        ' is painted after the control's own drawing.
        Dim rect As New Rectangle(e.ClipRectangle.X + 1, e.ClipRectangle.Y + 1, 10, 10)
        ' Red is used when the box is ticked and green when it is not.
        If sender.Checked = True Then
            e.Graphics.FillRectangle(Brushes.Red, rect.X, rect.Y, rect.Width, rect.Height)
        Else
            e.Graphics.FillRectangle(Brushes.Green, rect.X, rect.Y, rect.Width, rect.Height)
        End If

    End Sub

    Private Sub PAR_Button_GetFactorySettings_Click(sender As Object, e As EventArgs) Handles PAR_Button_GetFactorySettings.Click
        ' PAR_SaveFactoryValues runs only on Yes.
        If DialogMessage(MessageBoxButtons.YesNo, "message042", Nothing, Nothing, Nothing, Nothing, "", "") = Windows.Forms.DialogResult.Yes Then PAR_SaveFactoryValues()
    End Sub

    ''' <summary>
    ''' Both the FS and PAR save buttons use this handler. It writes an XML file with the firmware
    ''' string and one data element per register. Each data element holds the Register number and
    ''' its unsigned Value. For example, register 5 holding 1200 becomes
    ''' &lt;data&gt;&lt;Register&gt;5&lt;/Register&gt;&lt;Value&gt;1200&lt;/Value&gt;&lt;/data&gt;.
    ''' </summary>
    Private Sub FS_Save_Button_Save_Click(sender As Object, e As EventArgs) Handles FS_Save_Button_Save.Click, PAR_Button_SaveSensorPars.Click
        Dim counter As Integer = 0
        Dim xmlDoc = New XmlDocument
        xmlDoc.LoadXml("<?xml version=""1.0"" encoding=""utf-8""?>" & "<!--SensorSettings-->" & "<root></root>")
        SaveFileDialog1.DefaultExt = "EPE"
        SaveFileDialog1.Filter = "EPE files (*.epe)|*.epe"    'Stands for ExPertExp file
        SaveFileDialog1.FileName = ""
        If SaveFileDialog1.ShowDialog = DialogResult.OK Then
            Dim finfo As FileInfo = New FileInfo(SaveFileDialog1.FileName)
            Dim xmlElem As XmlElement = xmlDoc.CreateElement("SensorFirmware")
            xmlElem.InnerText = RegToString(Constants.FirmwareID.Pointer, 4)
            xmlDoc.DocumentElement.AppendChild(xmlElem)
            ' Only registers 1 to 512 are considered. A register is exported only if it is
            ' writable and HasAccess(i, True) allows it.
            For i As Integer = 1 To 512
                If (HasAccess(i, True)) And ModBusArray(i).Writeable Then
                    xmlElem = xmlDoc.CreateElement("data")
                    Dim DataElement As XmlElement = xmlDoc.DocumentElement.AppendChild(xmlElem)
                    xmlElem = xmlDoc.CreateElement("Register")
                    xmlElem.InnerText = i
                    DataElement.AppendChild(xmlElem)
                    xmlElem = xmlDoc.CreateElement("Value")
                    ' The value is written unsigned, so a register holding -1 as Short is exported
                    ' as 65535.
                    xmlElem.InnerText = ModBusArray(i).AsUShort
                    DataElement.AppendChild(xmlElem)
                    ' The counter counts exported registers and is reported to the user with the
                    ' file name.
                    counter += 1
                End If
            Next
            xmlDoc.Save(finfo.FullName)
            DialogMessage(MessageBoxButtons.OK, "message039", counter, SaveFileDialog1.FileName, Nothing, Nothing, "", "")
        Else
            DialogMessage(MessageBoxButtons.OK, "message014", Nothing, Nothing, Nothing, Nothing, "", "")    'No file selected
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Both restore buttons use this handler. If the file's firmware string differs from the
    ''' sensor's, the user is asked first. Any answer but Yes stops the restore before anything is
    ''' written.
    ''' </summary>
    Private Sub FS_Save_Button_Restore_Click(sender As Object, e As EventArgs) Handles FS_Save_Button_Restore.Click, PAR_Button_RestoreSensorPars.Click
        Dim Nrwrites As Integer
        If DialogMessage(MessageBoxButtons.OKCancel, "message058", Nothing, Nothing, Nothing, Nothing, "", "") = Windows.Forms.DialogResult.OK Then
            Nrwrites = 0
            Dim xmlDoc = New XmlDocument
            ' With no resolver, no external DTDs or entities are fetched while the file loads.
            xmlDoc.XmlResolver = Nothing
            OpenFileDialog1.DefaultExt = "EPE"
            OpenFileDialog1.Filter = "EPE files (*.epe)|*.epe"   'Stands for ExPertExp file
            OpenFileDialog1.FileName = ""
            If OpenFileDialog1.ShowDialog = DialogResult.OK Then
                xmlDoc.Load(OpenFileDialog1.FileName)
                Dim SensorFirmwareNode = xmlDoc.DocumentElement.SelectSingleNode("SensorFirmware")
                If RegToString(Constants.FirmwareID.Pointer, 4) <> SensorFirmwareNode.InnerText Then
                    If DialogMessage(MessageBoxButtons.YesNo, "message038", SensorFirmwareNode.InnerText, RegToString(Constants.FirmwareID.Pointer, 4), Nothing, Nothing, "", "") <> Windows.Forms.DialogResult.Yes Then Exit Sub
                End If
                ' The //data path finds data elements at any depth, not only directly under root.
                Dim nodes As XmlNodeList = xmlDoc.DocumentElement.SelectNodes("//data")
                Dim RegisterNR, RegisterValue As Integer
                For Each xmlnode As XmlElement In nodes
                    ' CInt throws on text that is not a number. There is no handler here, so one
                    ' bad entry ends the restore partway through.
                    RegisterNR = CInt(xmlnode.SelectSingleNode("Register").InnerText)
                    RegisterValue = CInt(xmlnode.SelectSingleNode("Value").InnerText)
                    ' Writeability and level are checked against the current table. Entries that
                    ' fail the check are skipped and not counted in Nrwrites. So is the access
                    ' request 416-419: its key is out of date, and writing it drops the level.
                    If ModBusArray(RegisterNR).Writeable AndAlso (RegisterNR < 416 Or RegisterNR > 419) AndAlso SaveRegistervalue(RegisterNR, RegisterValue, False) Then
                        Nrwrites += 1
                    End If
                Next
                ' The recalculate register is written even when nothing was restored.
                ' GetAllSensorValues then reloads ModBusArray so the screen matches the sensor.
                SaveRegistervalue(RI_Recalculate, 1, False)
                GetAllSensorValues()
                DialogMessage(MessageBoxButtons.OK, "message040", Nrwrites, Nothing, Nothing, Nothing, "", "")
            Else
                DialogMessage(MessageBoxButtons.OK, "message014", Nothing, Nothing, Nothing, Nothing, "", "")    'No file selected
                Exit Sub
            End If
        End If
    End Sub

#End Region

#Region "Datalogging"

    Private Sub Measure_UpDown_TimeBase_ValueChanged(sender As Object, e As EventArgs) Handles Measure_UpDown_TimeBase.ValueChanged
        ' The next graph measurement is moved to the current elapsed time plus the new interval.
        ' For example, 12000 ms elapsed with a value of 5 gives 17000.
        GraphTimerNextMeasurement = GraphTimer.ElapsedMilliseconds + Measure_UpDown_TimeBase.Value * 1000
    End Sub

#End Region

#Region "Calibration"

    Private Sub CAL_Button_RefreshValues_Click(sender As Object, e As EventArgs) Handles CAL_Button_RefreshValues.Click
        EnterTabCalibrationCDU()
    End Sub
    Private Sub FS_CalAU_Button_RefreshValues_Click(sender As Object, e As EventArgs) Handles FS_CalUnit0_Button_RefreshValues.Click
        EnterTabFSCalibrationUnit0()
    End Sub
    Private Sub FS_CalUnit1_Button_RefreshValues_Click(sender As Object, e As EventArgs) Handles FS_CalUnit1_Button_RefreshValues.Click
        EnterTabFSCalibrationUnit1()
    End Sub

    Private Sub CAL_Button_SaveValues_Click(sender As Object, e As EventArgs) Handles CAL_Button_SaveValues.Click
        '//First save CDUUnit string
        SaveStringRegister(Constants.CDUUnitName.Pointer, CAL_TextBox_CDUUnit.Text, RI_CDUUnitName_Length)
        ' The factor is stored as its base-10 logarithm. For example, a factor of 1000 is stored
        ' as 3 and a factor of 1 as 0.
        SaveRegistervalue(Constants.CDUUnitFactor.Pointer, Math.Log10(SensorUnits(2).Factor), False)
        ' The start register RI_CDUCALFrom1 must match the one passed to Validate_DataGrid_CDU in
        ' CAL_DataGridView_CellEndEdit. The same pairing holds for RI_Unit0CALFrom1 and RI_Unit1CALFrom1 with their grids.
        SaveCalibrationTable(CAL_DataGridView, CAL_NumericUpDown_NrOfPoints.Value, RI_CDUCALFrom1, SensorUnits(2))
        EnterTabCalibrationCDU()  'To refresh and reformat the data
    End Sub

    ''' <summary>
    ''' The unit name is saved only for NTU sensors. The tab reload runs after that save and the
    ''' full reload.
    ''' </summary>
    Private Sub FS_CalAU_Button_SaveValues_Click(sender As Object, e As EventArgs) Handles FS_CalUnit0_Button_SaveValues.Click
        SaveCalibrationTable(FS_CalUnit0_DataGridView, FS_CalUnit0_NumericUpDown_NrOfPoints.Value, RI_Unit0CALFrom1, SensorUnits(0))
        If SensorType = PossibleBootloaderTypes.NTU Then
            SaveStringRegister(Constants.Unit0UnitName.Pointer, FS_CalUnit0_TextBox_Unit0Unit.Text, RI_Unit0UnitName_Length)
            GetAllSensorValues() 'reload values in order to keep synchronisation in ModbusArray
        End If
        EnterTabFSCalibrationUnit0()  'To refresh and reformat the data
    End Sub

    Private Sub FS_CalUnit1_Button_SaveValues_Click(sender As Object, e As EventArgs) Handles FS_CalUnit1_Button_SaveValues.Click
        SaveCalibrationTable(FS_CalUnit1_DataGridView, FS_CalUnit1_NumericUpDown_NrOfPoints.Value, RI_Unit1CALFrom1, SensorUnits(1))
        EnterTabFSCalibrationUnit1()  'To refresh and reformat the data
    End Sub

    ''' <summary>
    ''' The CDU grid uses Validate_DataGrid_CDU, while the Unit0 and Unit1 grids use
    ''' Validate_DataGrid. Each call gets its own start register, sync label, unit, error label and
    ''' save button.
    ''' </summary>
    Private Sub CAL_DataGridView_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles CAL_DataGridView.CellEndEdit
        Validate_DataGrid_CDU(Me.CAL_DataGridView, RI_CDUCALFrom1, CAL_Label_Synchronised, SensorUnits(2), CAL_Label_ErrorMessage, CAL_Button_SaveValues)
    End Sub

    Private Sub FS_CalUnit0_DataGridView_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles FS_CalUnit0_DataGridView.CellEndEdit
        Validate_DataGrid(Me.FS_CalUnit0_DataGridView, RI_Unit0CALFrom1, FS_CALUnit0_Label_Synchronised, SensorUnits(0), FS_CALUnit0_Label_ErrorMessage, FS_CalUnit0_Button_SaveValues)
    End Sub

    Private Sub FS_CalUnit1_DataGridView_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles FS_CalUnit1_DataGridView.CellEndEdit
        Validate_DataGrid(Me.FS_CalUnit1_DataGridView, RI_Unit1CALFrom1, FS_CALUnit1_Label_Synchronised, SensorUnits(1), FS_CALUnit1_Label_ErrorMessage, FS_CalUnit1_Button_SaveValues)
    End Sub

#End Region

#Region "other"

    Private Sub Com_Button_Refresh_Click(sender As Object, e As EventArgs) Handles Com_Button_Refresh.Click
        EnterTabCommSettings()
    End Sub

    Private Sub ID_Button_Refresh_SensorID_Click(sender As Object, e As EventArgs) Handles ID_Button_Refresh_SensorID.Click
        EnterTabSensorID()
    End Sub

    ''' <summary>
    ''' The name has the FS_SET prefix, but the handler is wired to the GS_ tab's V4096 button.
    ''' </summary>
    Private Sub FS_SET_Button_SetV4096Correction_Click(sender As Object, e As EventArgs) Handles GS_Button_SetV4096Correction.Click
        SetV4096Correction()
    End Sub


    Private Sub FS_CalUnit0_Button_Set_Temp_Click(sender As Object, e As EventArgs) Handles FS_CalUnit0_Button_SetTemp.Click
        SetTemperatureOffset()
    End Sub

#End Region

End Class

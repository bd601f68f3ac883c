' Event handlers of the Menu form for the measurement, parameter and calibration tabs. Simple
' buttons hand off to setter routines, while the offset controls pass a value to SaveRegistervalue
' and then queue a Modbus read of the same address so the local register image in ModBusArray is
' refreshed. Zeroing the offset pauses GraphTimer while the queued reads drain. Calibration
' registers 220 to 258 are written to and read back from XML .cdu files, and a file's firmware
' identifier is checked against the connected sensor before its values are accepted.
Imports System.Threading
Imports System.IO.Ports
Imports Microsoft.Win32
Imports System.Text
Imports System.Xml
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class Menu
    Inherits System.Windows.Forms.Form

    Private Sub FS_CalUnit0_Button_Set_TempCorrFactor_Click(sender As Object, e As EventArgs) Handles FS_CalUnit0_Button_Set_TempCorrFactor.Click
        SetTemperatureCorrectionFactor()
    End Sub

    Private Sub FS_CalUnit0_Button_Set_F_slope_Click(sender As Object, e As EventArgs) Handles FS_CalUnit0_Button_Set_F_SlopeFactor.Click
        SetADCTempFactor()
    End Sub

    Private Sub FS_CalUnit0_Button_SetT_Fix_Click(sender As Object, e As EventArgs) Handles FS_CalUnit0_Button_Set_T_Fix.Click
        SetADCFixTemp()
    End Sub

    Private Sub Measure_Button_ResetGraph_Click(sender As Object, e As EventArgs) Handles Measure_Button_ResetGraph.Click

        ' Only on a Yes answer is the collected XML data cleared and the chart redrawn from the
        ' now empty data.
        If DialogMessage(MessageBoxButtons.YesNo, "message055", "", "", "", "", "", "") = DialogResult.Yes Then
            ClearXMLData()
            loadGrafiek(XMLData)
        End If
    End Sub

    Private Sub Measure_CheckBox_OffsetOnOff_CheckedChanged(sender As Object, e As EventArgs) Handles Measure_CheckBox_OffsetOnOff.CheckedChanged

        ' MeasureTabHoldEvents suppresses the register change when the checkbox is set from code;
        ' checked sends 1, unchecked sends 0.
        If Not MeasureTabHoldEvents Then
            If Measure_CheckBox_OffsetOnOff.Checked Then
                SaveRegistervalue(OffsetStatus.Pointer, 1, False)
                ModbusQueue.Enqueue(New Request With {.RequestType = RequestTypeEnum.Read, .StartAddress = OffsetStatus.Pointer, .Length_Value = 1})
            Else
                SaveRegistervalue(OffsetStatus.Pointer, 0, False)
                ModbusQueue.Enqueue(New Request With {.RequestType = RequestTypeEnum.Read, .StartAddress = OffsetStatus.Pointer, .Length_Value = 1})
            End If
        End If
        ' Queued unconditionally, so a user toggle queues two reads of OffsetStatus and a change
        ' made from code queues only this one.
        ModbusQueue.Enqueue(New Request With {.RequestType = RequestTypeEnum.Read, .StartAddress = OffsetStatus.Pointer, .Length_Value = 1})
    End Sub

    Private Sub Measure_Button_ZeroOffset_Click(sender As Object, e As EventArgs) Handles Measure_Button_ZeroOffset.Click
        'change to current offset unit for all units

        '98 = 1
        Dim CurrentTimerState As Boolean

        ' The timer state is remembered so the timer is restarted only if it was running before
        ' zeroing.
        CurrentTimerState = GraphTimer.IsRunning
        If CurrentTimerState Then GraphTimer.Stop()

        SaveRegistervalue(RI_OffsetZero, 1, False)
        ' One read is queued per available unit so that every unit's offset register is read back
        ' after the zero command.
        For Each sunit As NameValuePair In SensorUnitsAvailable
            ModbusQueue.Enqueue(New Request With {.RequestType = RequestTypeEnum.Read, .StartAddress = SensorUnitsOffsetPointer(sunit.Value), .Length_Value = 1})
        Next
        If CurrentTimerState Then
            Dim watchdog As Integer
            ' Waits at most 300 × 10 ms, about 3 seconds, for the queue to empty, pumping UI
            ' messages meanwhile; the timer restarts even if the queue is still non-empty at the
            ' limit.
            For watchdog = 0 To 299 'Not yet ready
                If ModbusQueue.Count <= 0 Then Exit For
                Thread.Sleep(10)
                Application.DoEvents()
            Next
            GraphTimer.Start()
            GraphTimerNextMeasurement = 0
        End If

    End Sub

    Private Sub FS_SET_Button_SetLedVoltage_Click(sender As Object, e As EventArgs) Handles FS_SET_Button_SetLedVoltage.Click
        SetNominalLedVoltage()
    End Sub

    Private Sub ActiveUnitChanged(sender As Object, e As EventArgs) Handles PAR_Combo_ActiveUnit.SelectionChangeCommitted
        Dim Unit

        ' Nothing happens when the selection equals the unit already in the ActiveUnit register.
        If ModBusArray(ActiveUnit.Pointer).AsUShort <> PAR_Combo_ActiveUnit.SelectedItem.Value Then

            If DialogMessage(MessageBoxButtons.YesNo, "message067", PAR_Combo_ActiveUnit.SelectedItem.value, "", "", "", "", "") = DialogResult.Yes Then

                ' Graph data is cleared before the new unit is set, then all sensor values are
                ' fetched and the parameter tab rebuilt.
                ClearXMLData()

                SaveRegistervalue(ActiveUnit.Pointer, PAR_Combo_ActiveUnit.SelectedItem.Value, False)
                GetAllSensorValues()
                EnterTabParameters()
            Else
                ' On No, the combo is put back to the item whose Value matches CurrentUnitNumber.
                For Each Unit In PAR_Combo_ActiveUnit.Items
                    If Unit.Value = CurrentUnitNumber Then
                        PAR_Combo_ActiveUnit.SelectedItem = Unit
                    End If
                Next
            End If
        End If
    End Sub

    Private Sub CAL_Button_SaveToFile_Click(sender As Object, e As EventArgs) Handles CAL_Button_SaveToFile.Click
        Dim Sample As XmlDocument = New XmlDocument()
        Dim XMLMainElement As XmlElement
        Dim XMLSubElement As XmlElement
        Dim XMLNewElement As XmlElement

        Sample.LoadXml("<?xml version=""1.0"" encoding=""utf-8""?><!--SensorSettings--><root></root>")
        SaveFileDialog1.DefaultExt = "CDU"
        SaveFileDialog1.Filter = "CDU files (*.cdu)|*.cdu"
        SaveFileDialog1.FileName = ""
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim objFileInfo As New IO.FileInfo(SaveFileDialog1.FileName)

            'write firmware id
            XMLNewElement = Sample.CreateElement("SensorFirmware")
            ' Sensor type character followed by the firmware string from four registers; the load
            ' handler compares its first character and then the whole string.
            XMLNewElement.InnerText = Chr(SensorType) & RegToString(FirmwareID.Pointer, 4)
            Sample.DocumentElement.AppendChild(XMLNewElement)

            ' Only registers in 220..258 inclusive that pass HasAccess and are writeable are
            ' saved, each as a data element holding Register and Value.
            For pointer = 220 To 258
                If HasAccess(pointer, True) And Modbusarray(pointer).writeable Then
                    'storing ModBusArray(pointer) in a file
                    XMLNewElement = Sample.CreateElement("data")
                    XMLMainElement = Sample.DocumentElement.AppendChild(XMLNewElement)
                    XMLSubElement = Sample.CreateElement("Register")
                    XMLSubElement.InnerText = pointer
                    XMLMainElement.AppendChild(XMLSubElement)
                    XMLSubElement = Sample.CreateElement("Value")

                    XMLSubElement.InnerText = ModBusArray(pointer).AsUShort
                    XMLMainElement.AppendChild(XMLSubElement)

                End If
            Next

            Sample.Save(objFileInfo.FullName)
            DialogMessage(MessageBoxButtons.OK, "message071", SaveFileDialog1.FileName, Nothing, Nothing, Nothing, "", "")
        Else
            ' Shown when the save dialog is cancelled.
            DialogMessage(MessageBoxButtons.OK, "message014", Nothing, Nothing, Nothing, Nothing, "", "")
        End If

    End Sub

    Private Sub TableLayoutPanel1_Paint(sender As Object, e As PaintEventArgs) Handles TableLayoutPanel1.Paint

    End Sub

    Private Sub PAR_CheckBox_ExtraDigit_CheckedChanged(sender As Object, e As EventArgs) Handles PAR_CheckBox_ExtraDigit.CheckedChanged
        ' The checked state is captured here because UpdateSensorSettingsFields may change the
        ' checkbox, and it is restored afterwards.
        Dim tmpExtraDigit As Boolean = PAR_CheckBox_ExtraDigit.Checked
        Dim CustomUnitPointer As UShort = ModBusArray(UnitModbusOffset).AsUShort
        Dim CustomUnitOffsetPointer As UShort = ModBusArray(UnitModbusLength).AsUShort

        If Not ParametersTabHoldEvents Then
            If Not PAR_CheckBox_ExtraDigit.Checked Then
                ' Without the extra digit, precision is one less than the unit table entry.
                CurrentUnit.Precision = SensorUnits(CurrentUnitNumber).Precision - 1
                ViewsettingsBits(Enums.Viewsettingsbits.Extra_Digit) = False
            Else
                ' Per-unit records start at the UnitModbusOffset value and are UnitModbusLength
                ' registers long; the precision sits at position 1 of the record, e.g. offset 300,
                ' length 10, unit 2 gives register 321.
                CurrentUnit.Precision = ModBusArray(CustomUnitPointer + (CustomUnitOffsetPointer * CurrentUnitNumber) + 1).AsShort
                ViewsettingsBits(Enums.Viewsettingsbits.Extra_Digit) = True
            End If
            'this deals with the change to custom unit, and back and forth
            UpdateSensorSettingsFields()
            PAR_CheckBox_ExtraDigit.Checked = tmpExtraDigit
            ' Any change marks the parameters as not synchronised with the sensor.
            PAR_Label_Synchronised.Text = TranslateMessage("message013", Nothing, Nothing, Nothing, Nothing, "", "")
            PAR_Label_Synchronised.ForeColor = NotSynchronisedColor
        End If
    End Sub

    Private Sub CAL_Button_GetFromFile_Click(sender As Object, e As EventArgs) Handles CAL_Button_GetFromFile.Click
        Dim Sample As XmlDocument = New XmlDocument()
        Dim XmlID As Integer
        Dim XmlValue As Integer
        OpenFileDialog1.DefaultExt = "CDU"
        OpenFileDialog1.Filter = "CDU files (*.cdu)|*.cdu"
        OpenFileDialog1.FileName = ""

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Prevents resolving external resources referenced by the loaded file.
            Sample.XmlResolver = Nothing
            Sample.Load(OpenFileDialog1.FileName)

            'read firmware id
            Dim SeFirmwareID As XmlNode
            SeFirmwareID = Sample.DocumentElement.SelectSingleNode("SensorFirmware")

            ' A different sensor type aborts the load without asking.
            If Chr(SensorType) <> SeFirmwareID.InnerText.Substring(0, 1) Then
                DialogMessage(MessageBoxButtons.OK, "message072", Nothing, Nothing, Nothing, Nothing, "", "")
                Exit Sub
            End If

            ' OrElse shows the confirmation only when the stored identifier differs from the
            ' sensor's, passing both strings to the message.
            If Chr(SensorType) & RegToString(FirmwareID.Pointer, 4) = SeFirmwareID.InnerText OrElse DialogMessage(MessageBoxButtons.YesNo, "message038", SeFirmwareID.InnerText, Chr(SensorType) & RegToString(FirmwareID.Pointer, 4), Nothing, Nothing, "", "") = DialogResult.Yes Then
                Dim nodes As XmlNodeList = Sample.DocumentElement.SelectNodes("//data")
                For Each node As XmlElement In nodes
                    XmlID = node.SelectSingleNode("Register").InnerText
                    XmlValue = node.SelectSingleNode("Value").InnerText

                    ' Entries outside 220..258 or for non-writeable registers are ignored;
                    ' accepted values go only into the local register image.
                    If ModBusArray(XmlID).Writeable And XmlID >= 220 And XmlID <= 258 Then
                        ModBusArray(XmlID).AsUShort = XmlValue
                    End If
                Next node

                'update field in cal_tab
                SensorUnits(2).Factor = 10 ^ ModBusArray(CDUUnitFactor.Pointer).AsShort
                SensorUnits(2).Precision = ModBusArray(CDUUnitFactor.Pointer).AsShort - 1
                ' TrimEnd with an empty array removes trailing whitespace; the asterisk is
                ' appended to the displayed unit name.
                SensorUnits(2).Unit = Functions.RegToString(CDUUnitName.Pointer, RI_CDUUnitName_Length).TrimEnd({}) & "*"
                CAL_NumericUpDown_NrOfPoints.Value = ModBusArray(RI_CDUCALPointsUsed).AsUShort
                CAL_TextBox_CDUUnit.Text = Functions.RegToString(CDUUnitName.Pointer, RI_CDUUnitName_Length)
                ' Rebuilds the calibration grid from the loaded points, starting at
                ' RI_CDUCALFrom1.
                Load_DataGrid(CAL_DataGridView, CAL_NumericUpDown_NrOfPoints.Value, RI_CDUCALFrom1, CAL_Label_Synchronised, SensorUnits(2), CAL_Label_ErrorMessage, CAL_Button_SaveValues, False)

                DialogMessage(MessageBoxButtons.OK, "message073", Nothing, Nothing, Nothing, Nothing, "", "")
            Else
                Exit Sub
            End If
        Else
            DialogMessage(MessageBoxButtons.OK, "message014", Nothing, Nothing, Nothing, Nothing, "", "")
        End If

    End Sub

    Private Sub TabCalibration_Leave(sender As Object, e As EventArgs) Handles TabCalibration.Leave
        ' Leaving the tab queues a read of six registers starting at the CDU unit factor so the
        ' local copies are refreshed from the sensor.
        ModbusQueue.Enqueue(New Request With {.RequestType = RequestTypeEnum.Read, .StartAddress = CDUUnitFactor.Pointer, .Length_Value = 6})
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The designer container is disposed only during explicit disposal, and the Finally
            ' block makes sure base disposal always runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

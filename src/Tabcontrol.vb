' Reacts to tab changes on the main window and its factory-settings sub-tabs. Each handler passes
' the selected page to SetTabControlsVisibility and then runs that page's Enter routine. The Enter
' routines set visibility and captions by sensor type and units, set up the calibration grids, and
' queue Modbus read requests for the register blocks each page shows. Text boxes are filled right
' away from values already in ModBusArray. The comm tab instead rebuilds its port list from the
' detected devices, and the language routines read the translation XML to fill the language combo
' and apply captions to controls found by name.
Imports System.ComponentModel
Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Xml


Module Tabcontrol
    ''' <summary>
    ''' Runs the Enter routine whose page index equals the selected index. Cases are compared
    ''' through IndexOf when the event fires, so reordering tab pages needs no change here, and the
    ''' first matching case wins.
    ''' </summary>
    Public Sub MainTabControl_SelectedIndexChanged(sender As Object, e As EventArgs)

        Dim selectedTabIndex As Integer = Menu.MainTabControl.SelectedIndex

        ' SelectedIndex is -1 when the control has no selected page, and GetControl would then
        ' have no page to return.
        If selectedTabIndex >= 0 Then
            SetTabControlsVisibility(Menu.MainTabControl.GetControl(selectedTabIndex))
        End If

        ' check which tabs are shown
        Select Case selectedTabIndex
            Case Menu.MainTabControl.TabPages.IndexOf(Menu.TabMeasurement)
                EnterTabMeasurement()
            Case Menu.MainTabControl.TabPages.IndexOf(Menu.TabCommSettings)
                EnterTabCommSettings()
            Case Menu.MainTabControl.TabPages.IndexOf(Menu.TabGeneralSettings)
                EnterTabGeneralSettings()
            ' The factory tab has its own sub-tabs, so entering it replays the sub-tab handler
            ' with Nothing arguments. That handler reads only the sub-tab control's SelectedIndex
            ' and never uses sender or e.
            Case Menu.MainTabControl.TabPages.IndexOf(Menu.TabFactorySettings)
                ' sub tab...
                FactorySettingsTabControl_SelectedIndexChanged(Nothing, Nothing)
            Case Menu.MainTabControl.TabPages.IndexOf(Menu.TabParameters)
                EnterTabParameters()
            Case Menu.MainTabControl.TabPages.IndexOf(Menu.TabCalibration)
                EnterTabCalibrationCDU()
            Case Menu.MainTabControl.TabPages.IndexOf(Menu.TabSensorID)
                EnterTabSensorID()
        End Select

    End Sub

    ''' <summary>
    ''' Rebuilds the port combo from the devices that GetFTPorts leaves in
    ''' D2XX_Unit_NET.FT_Available_Ports, and preselects one of them.
    ''' </summary>
    Public Sub EnterTabCommSettings()

        ' While connected, the list is left alone, so the port in use stays selected and is not
        ' cleared from under the connection.
        If (CommConnected = True) Then
            Return
        End If

        ' list all the available ports in the combo box of the comm tab
        ' clearing combo box with different ports (button clicked)
        Menu.Com_Combo_Comport.SelectedIndex = -1
        ' The items are emptied before GetFTPorts runs, so repeated visits do not append duplicate
        ' port names.
        Menu.Com_Combo_Comport.Items.Clear()

        GetFTPorts()

        ' check if ports available?
        If (D2XX_Unit_NET.FT_Available_Ports.Count = 0) Then
            ' With no detected device, the connect button and both flash buttons are disabled and
            ' message015 is shown. The combo stays empty.
            Menu.Com_Button_Connect.Enabled = False
            Menu.Com_Button_FlashLCD.Enabled = False
            Menu.Com_Button_FlashSensor.Enabled = False

            DialogMessage(MessageBoxButtons.OK, "message015")
            Return
        End If


        ' refill combo box with names of the ports
        For Each Port As FT_device In D2XX_Unit_NET.FT_Available_Ports
            ' Show name of the port
            Menu.Com_Combo_Comport.Items.Add(Port.ComportName)

            ' if connected before select current port
            If (Port.ComportName = My.Settings.Comport) Or (Port.FT_Index = 0) Then

                ' A port is selected when its name equals the saved Comport setting or it has
                ' device index 0. Several ports can qualify, and each match overwrites the
                ' selection and FT_Selected_Port, so the last match in list order wins. With COM5
                ' saved and the list COM3 (index 0), COM5, COM5 ends up selected; with the list
                ' COM5, COM3 (index 0), COM3 does. SetStateDisconnect runs once per match.
                Menu.Com_Combo_Comport.SelectedItem = Port.ComportName
                D2XX_Unit_NET.FT_Selected_Port = Port
                SetStateDisconnect()

            End If

        Next Port

    End Sub

    ''' <summary>
    ''' Queues a one-register read at OffsetStatus and then draws the graph from XMLData through
    ''' Menu.loadGrafiek. The request is only queued here.
    ''' </summary>
    Public Sub EnterTabMeasurement()

        ' read meetwaarden
        ModbusQueue.Enqueue(New Request With {
                      .RequestType = RequestTypeEnum.Read,
                      .StartAddress = OffsetStatus.Pointer,
                      .Length_Value = 1
            })

        '   start standard -> show first graph
        Menu.loadGrafiek(XMLData)

    End Sub
    ''' <summary>
    ''' Same pattern as the main handler, for the factory sub-tabs. It is also called directly with
    ''' Nothing arguments when the factory tab is entered.
    ''' </summary>
    Public Sub FactorySettingsTabControl_SelectedIndexChanged(sender As Object, e As EventArgs)

        Dim selectedTabIndex As Integer = Menu.FactorySettingsTabControl.SelectedIndex

        If selectedTabIndex >= 0 Then
            SetTabControlsVisibility(Menu.FactorySettingsTabControl.GetControl(selectedTabIndex))

        End If

        ' check which tabs are shown
        Select Case selectedTabIndex
            Case Menu.FactorySettingsTabControl.TabPages.IndexOf(Menu.TabFSSettings)
                EnterTabFSSettings()

            Case Menu.FactorySettingsTabControl.TabPages.IndexOf(Menu.TabFSCalibrationUnit0)
                EnterTabFSCalibrationUnit0()


            Case Menu.FactorySettingsTabControl.TabPages.IndexOf(Menu.TabFSCalibrationUnit1)
                EnterTabFSCalibrationUnit1()

            Case Menu.FactorySettingsTabControl.TabPages.IndexOf(Menu.TabFSSave_Restore)
                EnterTabFSSave_Restore()
        End Select

    End Sub

    ''' <summary>
    ''' Sets up unit 0 calibration. It queues 40 registers from MODBUSAddressF, fixes the base unit
    ''' to 0, picks which reference and NTU controls show by SensorType, prepares the calibration
    ''' grid, and fills the correction-factor boxes.
    ''' </summary>
    Public Sub EnterTabFSCalibrationUnit0()


        ModbusQueue.Enqueue(New Request With {
             .RequestType = RequestTypeEnum.Read,
             .StartAddress = MODBUSAddressF.Pointer,
             .Length_Value = 40
             })
        ' Unit 0 calibration is based on unit 0 itself; unit 1 instead takes its base from
        ' SensorUnitsIsBasedOnUnitNr.
        CurrentBasedonUnitNumber = 0

        ' IPF shows the 50% button and the temperature correction controls but hides the reference
        ' and NTU fields. SC shows all of them with unit-specific captions. Every other type also
        ' hides the 50% button.
        If (SensorType = EXPERT_SensorEnum.EXPERT_IPF) Then


            Menu.FS_CalUnit0_Button_50Percent.Visible = True
            Menu.FS_CalUnit0_TextBox_Set_TempCorrFactor.Visible = True
            Menu.FS_CalUnit0_Label_Set_TempCorrFactor_Unit.Visible = True
            Menu.FS_CalUnit0_Button_Set_TempCorrFactor.Visible = True
            Menu.FS_CalUnit0_TextBox_RefZeroCal.Visible = False
            Menu.FS_CalUnit0_TextBox_RefXCal.Visible = False
            Menu.FS_CalUnit0_Label_RefZeroCal.Visible = False
            Menu.FS_CalUnit0_Label_RefXCal.Visible = False
            Menu.FS_CalUnit0_TextBox_LowNTUVal_Unit.Visible = False
            Menu.FS_CalUnit0_TextBox_LowNTUVal.Visible = False
            Menu.FS_CalUnit0_TextBox_HighNTUVal_Unit.Visible = False
            Menu.FS_CalUnit0_TextBox_HighNTUVal.Visible = False
            Menu.FS_CalUnit0_Label_Unit0Unit.Visible = False
            Menu.FS_CalUnit0_TextBox_Unit0Unit.Visible = False

        ElseIf (SensorType = EXPERT_SensorEnum.EXPERT_SC) Then

            Menu.FS_CalUnit0_Button_50Percent.Visible = True
            ' The captions of the 50% and zero buttons carry SensorUnits(0).Unit through the
            ' translation templates message080 and message082.
            Menu.FS_CalUnit0_Button_50Percent.Text = TranslateMessage("message080", SensorUnits(0).Unit)
            Menu.FS_CalUnit0_Button_Zero.Text = TranslateMessage("message082", SensorUnits(0).Unit)

            Menu.FS_CalUnit0_TextBox_Set_TempCorrFactor.Visible = True
            Menu.FS_CalUnit0_Label_Set_TempCorrFactor_Unit.Visible = True
            Menu.FS_CalUnit0_Button_Set_TempCorrFactor.Visible = True
            Menu.FS_CalUnit0_TextBox_RefZeroCal.Visible = True
            Menu.FS_CalUnit0_TextBox_RefXCal.Visible = True
            Menu.FS_CalUnit0_Label_RefZeroCal.Visible = True
            ' The reference labels read "ΔADC @" followed by a value and the unit. RefZeroCal uses
            ' a fixed 0.0, and RefXCal uses REFNTUValue formatted by ConstructFieldValue.
            Menu.FS_CalUnit0_Label_RefZeroCal.Text = TranslateMessage("message999", "ΔADC @", "0.0" & SensorUnits(0).Unit)

            Menu.FS_CalUnit0_Label_RefXCal.Visible = True
            Menu.FS_CalUnit0_Label_RefXCal.Text = TranslateMessage("message999", "ΔADC @", ConstructFieldValue(REFNTUValue, ModBusArray(REFNTUValue.Pointer).AsShort) & SensorUnits(0).Unit)

            ' The ΔADC reference values are shown as plain integers taken from ModBusArray as it
            ' stands at this point, without ConstructFieldValue formatting.
            Menu.FS_CalUnit0_TextBox_RefZeroCal.Text = CInt(ModBusArray(d_Ref0NTU.Pointer).AsShort)
            Menu.FS_CalUnit0_TextBox_RefXCal.Text = CInt(ModBusArray(d_RefXNTU.Pointer).AsShort)

            Menu.FS_CalUnit0_TextBox_LowNTUVal_Unit.Visible = True
            Menu.FS_CalUnit0_TextBox_LowNTUVal_Unit.Text = SensorUnits(0).Unit
            Menu.FS_CalUnit0_TextBox_LowNTUVal.Text = ConstructFieldValue(REFLowNTUValue, ModBusArray(REFLowNTUValue.Pointer).AsShort)
            Menu.FS_CalUnit0_TextBox_LowNTUVal.Visible = True

            Menu.FS_CalUnit0_TextBox_HighNTUVal_Unit.Visible = True
            Menu.FS_CalUnit0_TextBox_HighNTUVal_Unit.Text = SensorUnits(0).Unit
            ' The high NTU box shows the same REFNTUValue as the RefXCal label, while the low box
            ' shows REFLowNTUValue.
            Menu.FS_CalUnit0_TextBox_HighNTUVal.Text = ConstructFieldValue(REFNTUValue, ModBusArray(REFNTUValue.Pointer).AsShort)

            Menu.FS_CalUnit0_TextBox_HighNTUVal.Visible = True
            Menu.FS_CalUnit0_Label_Unit0Unit.Visible = True
            Menu.FS_CalUnit0_TextBox_Unit0Unit.Visible = True

        Else

            Menu.FS_CalUnit0_Button_50Percent.Visible = False
            Menu.FS_CalUnit0_TextBox_Set_TempCorrFactor.Visible = True
            Menu.FS_CalUnit0_Label_Set_TempCorrFactor_Unit.Visible = True
            Menu.FS_CalUnit0_Button_Set_TempCorrFactor.Visible = True
            Menu.FS_CalUnit0_TextBox_RefZeroCal.Visible = False
            Menu.FS_CalUnit0_TextBox_RefXCal.Visible = False
            Menu.FS_CalUnit0_Label_RefZeroCal.Visible = False
            Menu.FS_CalUnit0_Label_RefXCal.Visible = False
            Menu.FS_CalUnit0_TextBox_LowNTUVal_Unit.Visible = False
            Menu.FS_CalUnit0_TextBox_LowNTUVal.Visible = False
            Menu.FS_CalUnit0_TextBox_HighNTUVal_Unit.Visible = False
            Menu.FS_CalUnit0_TextBox_HighNTUVal.Visible = False
            Menu.FS_CalUnit0_Label_Unit0Unit.Visible = False
            Menu.FS_CalUnit0_TextBox_Unit0Unit.Visible = False
        End If
        Menu.FS_CalUnit0_Label_Raw_Value_Unit.Text = SensorUnits(0).Unit

        ' init the datagridview with params/values (visible on start measurement
        If Menu.FS_CalUnit0_DataGridView.Columns.Count < 4 Then
            ' add a button column to put the value back in the textbox

            Dim SetValueImage As New DataGridViewImageColumn
            ' The Columns.Count < 4 guard adds the GetVal image column only once, however often
            ' the tab is entered. The three columns configured below must already exist; the image
            ' column becomes the fourth, so later entries skip this block.
            SetValueImage.Image = My.Resources.LeftGreenArrow

            ' The header, name and width are set after Add. The column object is the same one now
            ' held by the grid, so these settings still take effect.
            Menu.FS_CalUnit0_DataGridView.Columns.Add(SetValueImage)
            SetValueImage.HeaderText = TranslateMessage("message047")
            SetValueImage.Name = "GetVal"
            SetValueImage.Width = 70

        End If

        ' Headers and styles are reapplied on every entry, so the captions follow the current
        ' language and units. Column 0 is read-only with a grey background, and column 2 is
        ' editable.
        Menu.FS_CalUnit0_DataGridView.Columns(0).HeaderText = TranslateMessage("message044")
        Menu.FS_CalUnit0_DataGridView.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Menu.FS_CalUnit0_DataGridView.Columns(0).ReadOnly = True
        Menu.FS_CalUnit0_DataGridView.Columns(0).DefaultCellStyle.BackColor = Color.LightGray

        Menu.FS_CalUnit0_DataGridView.Columns(1).HeaderText = TranslateMessage("message045", SensorUnits(0).Unit)
        Menu.FS_CalUnit0_DataGridView.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Menu.FS_CalUnit0_DataGridView.Columns(2).HeaderText = TranslateMessage("message048", SensorUnits(0).Unit)
        Menu.FS_CalUnit0_DataGridView.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Menu.FS_CalUnit0_DataGridView.Columns(2).ReadOnly = False

        ' Reads 30 registers starting at RI_Unit0CALPointsUsed, which is used as the address
        ' directly rather than through a .Pointer field.
        ModbusQueue.Enqueue(New Request With {
            .RequestType = RequestTypeEnum.Read,
            .StartAddress = RI_Unit0CALPointsUsed,
             .Length_Value = 30
         })

        ' message057 is shown whenever the OffsetStatus register in ModBusArray is nonzero at this
        ' moment.
        If (ModBusArray(OffsetStatus.Pointer).AsShort <> 0) Then
            DialogMessage(MessageBoxButtons.OK, "message057", "", "", "", "", "", "")
        End If

        ' The set temperature starts as a copy of the current temperature box's text. The factor,
        ' slope and fix-temperature boxes are formatted from ModBusArray by ConstructFieldValue.
        Menu.FS_CalUnit0_TextBox_Set_Temp.Text = Menu.FS_CalUnit0_TextBox_Cur_Temp.Text
        Menu.FS_CalUnit0_TextBox_Set_TempCorrFactor.Text = ConstructFieldValue(TempCorrectionFactor, ModBusArray(TempCorrectionFactor.Pointer).AsShort)
        Menu.FS_CalUnit0_TextBox_Unit0Unit.Text = SensorUnits(0).Unit
        Menu.FS_CalUnit0_TextBox_Set_F_SlopeAFactor.Text = ConstructFieldValue(ADCTempAFactor, ModBusArray(ADCTempAFactor.Pointer).AsShort)
        Menu.FS_CalUnit0_TextBox_Set_F_SlopeBFactor.Text = ConstructFieldValue(ADCTempBFactor, ModBusArray(ADCTempBFactor.Pointer).AsShort)
        Menu.FS_CalUnit0_TextBox_Set_F_SlopeCFactor.Text = ConstructFieldValue(ADCTempCFactor, ModBusArray(ADCTempCFactor.Pointer).AsShort)
        Menu.FS_CalUnit0_TextBox_Set_T_Fix.Text = ConstructFieldValue(ADCFixTemp, ModBusArray(ADCFixTemp.Pointer).AsShort)
    End Sub

    ''' <summary>
    ''' Same grid setup for unit 1, but the base unit comes from SensorUnitsIsBasedOnUnitNr(1), and
    ''' -1 falls back to unit 0. Unlike unit 0, this routine does not queue the MODBUSAddressF
    ''' block.
    ''' </summary>
    Public Sub EnterTabFSCalibrationUnit1()

        CurrentBasedonUnitNumber = SensorUnitsIsBasedOnUnitNr(1)

        If CurrentBasedonUnitNumber = -1 Then
            CurrentBasedonUnitNumber = 0
        End If

        Menu.FS_CalUnit1_Label_Raw_Value_Unit.Text = SensorUnits(CurrentBasedonUnitNumber).Unit

        ' init the datagridview with params/values (visible on start measurement
        If Menu.FS_CalUnit1_DataGridView.Columns.Count < 4 Then
            ' add a button column to put the value back in the textbox

            Dim SetValueImage As New DataGridViewImageColumn
            SetValueImage.Image = My.Resources.LeftGreenArrow

            Menu.FS_CalUnit1_DataGridView.Columns.Add(SetValueImage)
            SetValueImage.HeaderText = TranslateMessage("message047")
            SetValueImage.Name = "GetVal"
            SetValueImage.Width = 70

        End If

        Menu.FS_CalUnit1_DataGridView.Columns(0).HeaderText = TranslateMessage("message044")
        Menu.FS_CalUnit1_DataGridView.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Menu.FS_CalUnit1_DataGridView.Columns(0).ReadOnly = True
        Menu.FS_CalUnit1_DataGridView.Columns(0).DefaultCellStyle.BackColor = Color.LightGray

        ' Column 1 shows unit 1 and column 2 shows the base unit, each with its Factor passed to
        ' message045. For example, if unit 1 is based on unit 0, column 2 uses SensorUnits(0).
        Menu.FS_CalUnit1_DataGridView.Columns(1).HeaderText = TranslateMessage("message045", SensorUnits(1).Unit, SensorUnits(1).Factor)
        Menu.FS_CalUnit1_DataGridView.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Menu.FS_CalUnit1_DataGridView.Columns(2).HeaderText = TranslateMessage("message045", SensorUnits(CurrentBasedonUnitNumber).Unit, SensorUnits(CurrentBasedonUnitNumber).Factor)
        Menu.FS_CalUnit1_DataGridView.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Menu.FS_CalUnit1_DataGridView.Columns(2).ReadOnly = False

        ModbusQueue.Enqueue(New Request With {
            .RequestType = RequestTypeEnum.Read,
            .StartAddress = RI_Unit1CALPointsUsed,
            .Length_Value = 30
            })


        If (ModBusArray(OffsetStatus.Pointer).AsShort <> 0) Then
            DialogMessage(MessageBoxButtons.OK, "message057", "", "", "", "", "", "")
        End If


    End Sub

    ''' <summary>
    ''' CDU calibration is based on unit 0. Column 1 is captioned with unit 2 and column 2 with unit
    ''' 0. It queues 6 registers from CDUUnitFactor and 30 from RI_CDUCALPointsUsed.
    ''' </summary>
    Public Sub EnterTabCalibrationCDU()

        CurrentBasedonUnitNumber = 0
        Menu.CAL_Label_CalAU_ValueUnit.Text = SensorUnits(0).Unit


        ' init the datagridview with params/values (visible on start measurement
        If Menu.CAL_DataGridView.Columns.Count < 4 Then
            ' add a button column to put the value back in the textbox

            Dim SetValueImage As New DataGridViewImageColumn
            SetValueImage.Image = My.Resources.LeftGreenArrow

            Menu.CAL_DataGridView.Columns.Add(SetValueImage)
            SetValueImage.HeaderText = TranslateMessage("message047")
            SetValueImage.Name = "GetVal"
            SetValueImage.Width = 70

        End If

        Menu.CAL_DataGridView.Columns(0).HeaderText = TranslateMessage("message044")
        Menu.CAL_DataGridView.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Menu.CAL_DataGridView.Columns(0).ReadOnly = True
        Menu.CAL_DataGridView.Columns(0).DefaultCellStyle.BackColor = Color.LightGray

        Menu.CAL_DataGridView.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Menu.CAL_DataGridView.Columns(2).HeaderText = TranslateMessage("message045", SensorUnits(0).Unit)
        Menu.CAL_DataGridView.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Menu.CAL_DataGridView.Columns(2).ReadOnly = False

        Menu.CAL_DataGridView.Columns(1).HeaderText = TranslateMessage("message045", SensorUnits(2).Unit)

        ModbusQueue.Enqueue(New Request With {
              .RequestType = RequestTypeEnum.Read,
              .StartAddress = CDUUnitFactor.Pointer,
              .Length_Value = 6
         })


        ModbusQueue.Enqueue(New Request With {
            .RequestType = RequestTypeEnum.Read,
            .StartAddress = RI_CDUCALPointsUsed,
            .Length_Value = 30
            })


        If (ModBusArray(OffsetStatus.Pointer).AsShort <> 0) Then
            DialogMessage(MessageBoxButtons.OK, "message057", "", "", "", "", "", "")
        End If


    End Sub

    ''' <summary>
    ''' Queues reads in blocks of at most 100 registers, starting at address 50. i takes the values
    ''' 50, 150, 250, 350 and 450, and the length 512 - i - 1 is capped at 100. The blocks are
    ''' therefore 50–149, 150–249, 250–349, 350–449 and 450–510 (61 registers), and the next i, 550,
    ''' ends the loop.
    ''' </summary>
    Private Sub EnterTabFSSave_Restore()

        For i As Integer = 50 To 511 Step 100

            Dim tempNumRegisters As Integer = 512 - i - 1

            If tempNumRegisters > 100 Then
                tempNumRegisters = 100
            End If

            ModbusQueue.Enqueue(New Request With {
            .RequestType = RequestTypeEnum.Read,
            .StartAddress = i,
            .Length_Value = tempNumRegisters
        })

        Next i
    End Sub


    ''' <summary>
    ''' Reads 100 registers starting at TechniveauID.Pointer.
    ''' </summary>
    Public Sub EnterTabSensorID()

        ModbusQueue.Enqueue(New Request With {
            .RequestType = RequestTypeEnum.Read,
            .StartAddress = TechniveauID.Pointer,
            .Length_Value = 100
        })

    End Sub
    ''' <summary>
    ''' The overexposure option is shown only for SC sensors. The language combo is refilled, and
    ''' then seven register blocks of 1 to 12 registers each are queued in a fixed order.
    ''' </summary>
    Public Sub EnterTabGeneralSettings()

        If SensorType = EXPERT_SensorEnum.EXPERT_SC Then

            Menu.GS_CheckBox_Overexposure.Visible = True
            Menu.GS_Label_Overexposure.Visible = True

        Else

            Menu.GS_CheckBox_Overexposure.Visible = False
            Menu.GS_Label_Overexposure.Visible = False

        End If

        LoadLanguageSelectionItems()


        '' read meetwaarden
        ModbusQueue.Enqueue(New Request With {
                      .RequestType = RequestTypeEnum.Read,
                      .StartAddress = SecondsUp_LowWord.Pointer,
                      .Length_Value = 8
            })

        '' read meetwaarden
        ModbusQueue.Enqueue(New Request With {
                      .RequestType = RequestTypeEnum.Read,
                      .StartAddress = MaxPT1000Temp.Pointer,
                      .Length_Value = 5
            })

        '' read meetwaarden
        ModbusQueue.Enqueue(New Request With {
                      .RequestType = RequestTypeEnum.Read,
                      .StartAddress = IRefDemi.Pointer,
                      .Length_Value = 2
            })

        ModbusQueue.Enqueue(New Request With {
                                    .RequestType = RequestTypeEnum.Read,
                                    .StartAddress = TC74Temp.Pointer,
                                    .Length_Value = 6
                          })

        ModbusQueue.Enqueue(New Request With {
                                    .RequestType = RequestTypeEnum.Read,
                                    .StartAddress = RI_AmpOnRAW,
                                    .Length_Value = 12
                      })

        ModbusQueue.Enqueue(New Request With {
                                    .RequestType = RequestTypeEnum.Read,
                                    .StartAddress = RI_CurAccessLevel,
                                    .Length_Value = 1
                  })

        ModbusQueue.Enqueue(New Request With {
                                    .RequestType = RequestTypeEnum.Read,
                                    .StartAddress = Correction4V1vsVdd.Pointer,
                                    .Length_Value = 1
                  })

    End Sub

    ''' <summary>
    ''' Refreshes the enum combos before queuing four reads: 6 registers from CDUUnitFactor, 1 from
    ''' ServiceLevelAccessCode, 30 from MODBUSAddress and 37 from MODBUSAddressF.
    ''' </summary>
    Public Sub EnterTabParameters()

        Functions.IntializeEnumCombos()

        ModbusQueue.Enqueue(New Request With {
             .RequestType = RequestTypeEnum.Read,
             .StartAddress = CDUUnitFactor.Pointer,
             .Length_Value = 6
         })

        ModbusQueue.Enqueue(New Request With {
            .RequestType = RequestTypeEnum.Read,
            .StartAddress = ServiceLevelAccessCode.Pointer,
            .Length_Value = 1
            })

        ModbusQueue.Enqueue(New Request With {
            .RequestType = RequestTypeEnum.Read,
            .StartAddress = MODBUSAddress.Pointer,
            .Length_Value = 30
            })

        ModbusQueue.Enqueue(New Request With {
            .RequestType = RequestTypeEnum.Read,
            .StartAddress = MODBUSAddressF.Pointer,
            .Length_Value = 37
            })

    End Sub


    ''' <summary>
    ''' Refreshes the enum combos, then queues 12 registers from RI_AmpOnRAW and 40 from
    ''' MODBUSAddressF, the same 40-register block that unit 0 calibration reads.
    ''' </summary>
    Public Sub EnterTabFSSettings()

        Functions.IntializeEnumCombos()

        ModbusQueue.Enqueue(New Request With {
                                   .RequestType = RequestTypeEnum.Read,
                                   .StartAddress = RI_AmpOnRAW,
                                   .Length_Value = 12
                     })

        ModbusQueue.Enqueue(New Request With {
                      .RequestType = RequestTypeEnum.Read,
                      .StartAddress = MODBUSAddressF.Pointer,
                      .Length_Value = 40
                        })

    End Sub

    ''' <summary>
    ''' Sets each control's caption from the translation file's entry for the chosen language. A control
    ''' without an entry, or not on the form at the moment, keeps its caption.
    ''' </summary>
    Public Sub ChangeLanguage()
        ' Each "control" element names a form control in its Name attribute and holds one child
        ' element per language. The child named by My.Settings.Language gives the caption, which
        ' matches the element names that LoadLanguageSelectionItems offers as values.
        For Each Entry As XmlElement In XMLTranslate.DocumentElement.SelectNodes("control")
            Dim Caption As XmlNode = Entry.SelectSingleNode(My.Settings.Language)
            ' Each entry triggers a fresh walk of Menu's whole control tree, and Found starts as
            ' False on every call.
            Dim Target As Control = FindControlByName(Menu, Entry.GetAttribute("Name"))
            ' And evaluates both tests, which does no harm here because both are plain null
            ' checks.
            If Caption IsNot Nothing And Target IsNot Nothing Then Target.Text = Caption.InnerText
        Next
        ' This runs after the loop, so whatever it sets on the measure button for the current
        ' GraphTimer state is not overwritten by a translated caption.
        SetMeasureButtonAppearance(Menu.GraphTimer.IsRunning)
    End Sub

    ''' <summary>
    ''' Builds combo items from each child element of the "language" element, using the element name
    ''' as Value and its text as the shown Text. The saved language is then preselected by value.
    ''' </summary>
    Public Sub LoadLanguageSelectionItems()

        Dim languageItems As New List(Of ObjectTextPair)

        Dim languages As XmlNodeList = XMLTranslate.DocumentElement.SelectNodes("language/*")

        ' language is typed Object because XmlNodeList enumerates as Object, so .name and
        ' .InnerText are late-bound. VB resolves name to XmlNode.Name regardless of case.
        For Each language In languages
            languageItems.Add(New ObjectTextPair With {
                                .Value = language.name,
                                .Text = language.InnerText
                                })

        Next

        Menu.GS_Combo_Language.DataSource = languageItems

        With Menu.GS_Combo_Language
            .DataSource = languageItems
            .DisplayMember = "Text"
            .ValueMember = "Value"
        End With

        ' A match requires the saved setting to equal one of the language element names.
        Menu.GS_Combo_Language.SelectedValue = My.Settings.Language

    End Sub
    ''' <summary>
    ''' Depth-first search that returns the first control in pre-order whose Name equals ctrlName,
    ''' or Nothing if none matches. Found is passed ByRef through the recursion, so a hit deep in
    ''' one child stops the loop in every ancestor. For example, with Menu → TabPage → TextBox named
    ''' X, Menu and TabPage fail the name test, TextBox sets Found, and each level exits its loop
    ''' and returns it.
    ''' </summary>
    Public Function FindControlByName(ByVal parent As Control, ByVal ctrlName As String, Optional ByRef Found As Boolean = False) As Control
        If parent.Name = ctrlName Then
            Found = True
            Return parent
        End If
        ' result stays Nothing when parent has no children. A child search that fails also leaves
        ' it Nothing.
        Dim result As Control
        For Each ctl As Control In parent.Controls
            result = FindControlByName(ctl, ctrlName, Found)
            If Found = True Then Exit For
        Next ctl
        ' Equivalent to returning result.
        If result Is Nothing Then Return Nothing Else Return result
    End Function

End Module

''' <summary>
''' Holds the program's shared settings: the supported devices with their firmware and bootloader
''' settings, fixed limits for calibration, CRC and communication error counts, UI colours, and a
''' Modbus register map. Registers that need formatting or checking are RegisterValue objects giving
''' a Pointer index plus optional Factor, Precision, Unit and MinValue/MaxValue. Other registers
''' appear only as plain RI_ integer indexes, and RI_ names ending in Length hold counts rather than
''' indexes. Module fields are initialised in textual order when the module is first used, and
''' KnownDevices depends on that order.
''' </summary>
Module Constants

    ''' <summary>
    ''' Declared as Byte, so any value placed here must stay within 0 to 255.
    ''' </summary>
    Public Const ProgramOEM As Byte = 0

    ''' <summary>
    ''' Const strings are compiled into each place that uses them, so a change to any of these three
    ''' takes effect only after every caller is rebuilt.
    ''' </summary>
    Public Const PasswordLevel1 As String = "PassWord1" 'For the program access
    Public Const PasswordLevel2 As String = "4812" 'This is used with the accessrequest demand
    Public Const PasswordLevel3 As String = "0916" 'This is used with the accessrequest demand

    ''' <summary>
    ''' Sets six properties through an object initializer: name, device type, bootloader kind,
    ''' target firmware version, firmware file-name prefix and bootloader password. This is the only
    ''' LCD entry, and the only device whose DesiredFirmwareVersion is not 2.6.000.
    ''' </summary>
    Public ReadOnly device_ECI03 As New Device With {
        .Devicename = "LCD_ECI03",
        .DeviceType = Enums.Devicetype.LCD,
        .BootloaderType = Enums.PossibleBootloaderTypes.LCD,
        .DesiredFirmwareVersion = "2.1.201",
        .FirmwareNameFilter = "Firmware_sensor_interface_eci03_v",
        .Password = "@In1TB0oT1oOd3r"
    }
    ''' <summary>
    ''' The three sensor entries differ in Devicename, BootloaderType, FirmwareNameFilter and
    ''' Password but share DesiredFirmwareVersion, so raising the sensor firmware target means
    ''' editing all three. Every FirmwareNameFilter ends in "_v".
    ''' </summary>
    Public ReadOnly device_Transmission231 As New Device With {
        .Devicename = "Transmission_231",
        .DeviceType = Enums.Devicetype.Sensor,
        .BootloaderType = Enums.PossibleBootloaderTypes.Transmission,
        .DesiredFirmwareVersion = "2.6.000",
        .FirmwareNameFilter = "Firmware_sensor_transmission231_v",
        .Password = "@1n1TbO0T1OaD3R"
    }

    ''' <summary>
    ''' Its BootloaderType is Reflection rather than a value named after the device, so the device
    ''' name and the bootloader kind are separate keys and neither can be derived from the other.
    ''' </summary>
    Public ReadOnly device_Backscatter271 As New Device With {
        .Devicename = "Backscatter_271",
        .DeviceType = Enums.Devicetype.Sensor,
        .BootloaderType = Enums.PossibleBootloaderTypes.Reflection,
        .DesiredFirmwareVersion = "2.6.000",
        .FirmwareNameFilter = "Firmware_sensor_backscatter271_v",
        .Password = "@Initb0OtLOaD3R"
    }

    ''' <summary>
    ''' The other three filters contain eci03, transmission231 and backscatter271, but this filter
    ''' does not contain NTU, so a firmware file for this device cannot be found from its
    ''' Devicename.
    ''' </summary>
    Public ReadOnly device_NTU As New Device With {
        .Devicename = "NTU",
        .DeviceType = Enums.Devicetype.Sensor,
        .BootloaderType = Enums.PossibleBootloaderTypes.NTU,
        .DesiredFirmwareVersion = "2.6.000",
        .FirmwareNameFilter = "Firmware_sensor_Scatter_HighRes_v",
        .Password = "@INITBo0TloAder"
    }


    ''' <summary>
    ''' Only DeviceType is set, so Devicename, BootloaderType, DesiredFirmwareVersion,
    ''' FirmwareNameFilter and Password here keep whatever defaults Device gives them rather than
    ''' real settings.
    ''' </summary>
    Public ReadOnly device_None As New Device With {.DeviceType = Enums.Devicetype.None}

    ''' <summary>
    ''' Module fields are initialised in the order they are written, so this array must stay below
    ''' the five device fields; moved above them, it would capture Nothing for each entry.
    ''' device_None is the last of the five, so a search that walks the array in order meets every
    ''' real device before it.
    ''' </summary>
    Public ReadOnly KnownDevices() As Device = {device_ECI03, device_Transmission231, device_Backscatter271, device_NTU, device_None}


    ''' <summary>
    ''' Uses the same major.minor.build form as the DesiredFirmwareVersion strings. Compared part by
    ''' part, the ECI03 target 2.1.201 is below it and the 2.6.000 sensor targets are above it.
    ''' </summary>
    Public Const MinimumFirmwareVersionForFiltering As String = "2.2.000"

    ''' <summary>
    ''' Matches RI_Unit0CALLength, RI_Unit1CALLength and RI_CDUCALLength. Each of those calibration
    ''' blocks holds ten From/To pairs but only nine Slope registers.
    ''' </summary>
    Public Const MaxNumberOfCalibrationPoints As Integer = 10
    ''' <summary>
    ''' 0xA001 is the bit-reversed form of the CRC-16 polynomial 0x8005 that Modbus RTU uses, which
    ''' is the form a right-shifting, least-significant-bit-first CRC loop needs. As UInt16 it can
    ''' be XORed with a 16-bit running CRC without sign extension.
    ''' </summary>
    Public Const CRCPolynomial As UInt16 = &HA001
    Public Const NTUMaxCalibrationADCValue As Integer = 4000

    ''' <summary>
    ''' System.Drawing colours cannot be VB Const, hence ReadOnly fields. TextNormalColor follows
    ''' the Windows WindowText system colour, so it tracks the user's theme, while TextChangedColor
    ''' stays magenta regardless of theme.
    ''' </summary>
    Public ReadOnly TextChangedColor As Color = Color.Magenta
    Public ReadOnly TextNormalColor As Color = SystemColors.WindowText

    Public Const MaxCommErrors As Integer = 3
    ''' <summary>
    ''' Unlike TextNormalColor, both synchronisation colours are fixed and do not follow the system
    ''' theme.
    ''' </summary>
    Public ReadOnly NotSynchronisedColor As Color = Color.Red
    Public ReadOnly SynchronisedColor As Color = Color.Green

    ''' <summary>
    ''' Indexes 0 to 511. Every RegisterValue pointer here (the highest is 505) and every RI_ index
    ''' up to RI_509 fall inside that range, as do UnitModbusOffset and UnitModbusLength at 510 and
    ''' 511. RI_ModbusAccess, which equals 512, is the one index constant outside it.
    ''' </summary>
    Public Const ModbusArrayLength As Integer = 512


    ''' <summary>
    ''' The measurement entries at pointers 0 to 44 give Factor, Precision and Unit but no MinValue
    ''' or MaxValue. Most settings from pointer 70 onward carry limits instead.
    ''' </summary>
    Public ReadOnly UnitValue0 As New RegisterValue With {
        .Pointer = 0,
        .IsNumeric = True,
        .Factor = 1000,
        .Precision = 2,
        .Unit = "Unit0"
    }
    ''' <summary>
    ''' Precision is not computed from Factor in this module. Entries with Factor 10 use Precision 1
    ''' or 0, and entries with Factor 10000 use 2, 3 or 4, so each pair is set by hand.
    ''' </summary>
    Public ReadOnly UnitValue1 As New RegisterValue With {
        .Pointer = 1,
        .IsNumeric = True,
        .Factor = 1000,
        .Precision = 2,
        .Unit = "Unit1"
    }
    Public ReadOnly PT1000Temp As New RegisterValue With {
        .Pointer = 2,
        .IsNumeric = True,
        .Factor = 10,
        .Precision = 1,
        .Unit = "°C"
    }
    ''' <summary>
    ''' Pointer 4 has no RegisterValue; it is reached only through RI_SwitchState, and UnitValue2
    ''' resumes the numeric entries at 5.
    ''' </summary>
    Public ReadOnly CurrentLoopValue As New RegisterValue With {
        .Pointer = 3,
        .IsNumeric = True,
        .Factor = 1000,
        .Precision = 2,
        .Unit = "mA"
    }
    ''' <summary>
    ''' UnitValue2 to UnitValue5 are the only entries with negative Precision: -1 here and -2 for
    ''' the next three. Those three also carry Factor 0.1, the only fractional factor in the module.
    ''' </summary>
    Public ReadOnly UnitValue2 As New RegisterValue With {
        .Pointer = 5,
        .IsNumeric = True,
        .Factor = 1,
        .Precision = -1,
        .Unit = "Unit2"
    }
    ''' <summary>
    ''' Without ReadOnly, other code may replace this whole object. Its Unit is CDU, matching
    ''' CDUUnitFactor, CDUUnitName and the CDU calibration block further down, although the field
    ''' name says Unit2. Pointer 7 after it is reached only as RI_CurAccessLevel.
    ''' </summary>
    Public Unit2Value As New RegisterValue With {
        .Pointer = 6,
        .IsNumeric = True,
        .Factor = 1,
        .Precision = 0,
        .Unit = "CDU"
    }
    ''' <summary>
    ''' UnitValue3 to UnitValue5 take consecutive pointers 8, 9 and 10 and share Factor 0.1 and
    ''' Precision -2, so a change to one of them usually needs the same change in the other two.
    ''' </summary>
    Public ReadOnly UnitValue3 As New RegisterValue With {
        .Pointer = 8,
        .IsNumeric = True,
        .Factor = 0.1,
        .Precision = -2,
        .Unit = "Unit3"
    }
    Public ReadOnly UnitValue4 As New RegisterValue With {
        .Pointer = 9,
        .IsNumeric = True,
        .Factor = 0.1,
        .Precision = -2,
        .Unit = "Unit4"
    }
    ''' <summary>
    ''' After this entry, pointers 11 and 12 exist only as RI_11 and RI_IMeasurement, and pointer 14
    ''' only as RI_ADCOffsetAVG, which sits between SensorStdev at 13 and Unit0ValueRaw at 15.
    ''' </summary>
    Public ReadOnly UnitValue5 As New RegisterValue With {
        .Pointer = 10,
        .IsNumeric = True,
        .Factor = 0.1,
        .Precision = -2,
        .Unit = "Unit5"
    }

    ''' <summary>
    ''' Uses the same Unit label and the same Factor 1000 / Precision 2 as UnitValue0, so two
    ''' pointers share one label.
    ''' </summary>
    Public ReadOnly SensorStdev As New RegisterValue With {
        .Pointer = 13,
        .IsNumeric = True,
        .Factor = 1000,
        .Precision = 2,
        .Unit = "Unit0"
    }

    Public ReadOnly Unit0ValueRaw As New RegisterValue With {
        .Pointer = 15,
        .IsNumeric = True,
        .Factor = 1000,
        .Precision = 2,
        .Unit = "Unit0Raw"
    }


    ''' <summary>
    ''' Uses the same Factor 10 and Precision 1 as PT1000Temp at pointer 2, but is labelled mV where
    ''' PT1000Temp is labelled °C.
    ''' </summary>
    Public ReadOnly PT1000AVG As New RegisterValue With {
        .Pointer = 16,
        .IsNumeric = True,
        .Factor = 10,
        .Precision = 1,
        .Unit = "mV"
    }
    ''' <summary>
    ''' Uses Factor 10 like the PT1000 entries but Precision 0. Pointers 18 to 23 after it exist
    ''' only as RI_ILight, RI_IDark, RI_IMeasurementAVG, RI_ErrorWord, RI_WarningWord and RI_23.
    ''' </summary>
    Public ReadOnly TC74Temp As New RegisterValue With {
        .Pointer = 17,
        .IsNumeric = True,
        .Factor = 10,
        .Precision = 0,
        .Unit = "°C"
    }


    ''' <summary>
    ''' The three offset entries at 24 to 26 are the only numeric entries with Factor 0. Pointers 27
    ''' to 31 after them are named only by RI_27 to RI_31.
    ''' </summary>
    Public ReadOnly Unit0Offset As New RegisterValue With {
        .Pointer = 24,
        .IsNumeric = True,
        .Factor = 0,
        .Precision = 0,
        .Unit = "unit0"
    }
    Public ReadOnly Unit1Offset As New RegisterValue With {
        .Pointer = 25,
        .IsNumeric = True,
        .Factor = 0,
        .Precision = 0,
        .Unit = "Unit1"
    }
    ''' <summary>
    ''' Together with Unit2Value, this is one of the only two RegisterValue fields in the module
    ''' that can be reassigned; all the others are ReadOnly.
    ''' </summary>
    Public Unit2Offset As New RegisterValue With {
        .Pointer = 26,
        .IsNumeric = True,
        .Factor = 0,
        .Precision = 0,
        .Unit = "Unit2"
    } 'is dim multiple times so cant be readonly


    ''' <summary>
    ''' Pointers 32 to 44 hold raw readings, mostly with Factor 1. Registers 33 and 34 are also
    ''' named by RI_AmpOnRAW and RI_AmpOffRAW, so two names reach each of them. Registers 35 and 36
    ''' have only RI_ADCOffsetRAW and RI_PT1000RAW.
    ''' </summary>
    Public ReadOnly d_ADC As New RegisterValue With {
        .Pointer = 32,
        .IsNumeric = True,
        .Factor = 1,
        .Precision = 0,
        .Unit = "None"
    }
    Public ReadOnly AmpOnRAW As New RegisterValue With {
        .Pointer = 33,
        .IsNumeric = True,
        .Factor = 1,
        .Precision = 0,
        .Unit = "None"
    }
    Public ReadOnly AmpOffRAW As New RegisterValue With {
        .Pointer = 34,
        .IsNumeric = True,
        .Factor = 1,
        .Precision = 0,
        .Unit = "None"
    }
    Public ReadOnly I_LEDRAW As New RegisterValue With {
        .Pointer = 37,
        .IsNumeric = True,
        .Factor = 1000,
        .Precision = 2,
        .Unit = "mA"
    }
    ''' <summary>
    ''' V_LEDRAW through CoreTempRAW take seven consecutive pointers, 38 to 44, all with Factor
    ''' 10000, Precision 3 and unit V, CoreTempRAW included.
    ''' </summary>
    Public ReadOnly V_LEDRAW As New RegisterValue With {
        .Pointer = 38,
        .IsNumeric = True,
        .Factor = 10000,
        .Precision = 3,
        .Unit = "V"
    }
    Public ReadOnly VddRAW As New RegisterValue With {
        .Pointer = 39,
        .IsNumeric = True,
        .Factor = 10000,
        .Precision = 3,
        .Unit = "V"
    }
    Public ReadOnly Vref2V0RAW As New RegisterValue With {
        .Pointer = 40,
        .IsNumeric = True,
        .Factor = 10000,
        .Precision = 3,
        .Unit = "V"
    }
    Public ReadOnly Vref4V1RAW As New RegisterValue With {
        .Pointer = 41,
        .IsNumeric = True,
        .Factor = 10000,
        .Precision = 3,
        .Unit = "V"
    }
    Public ReadOnly CoreVoltageRAW As New RegisterValue With {
        .Pointer = 42,
        .IsNumeric = True,
        .Factor = 10000,
        .Precision = 3,
        .Unit = "V"
    }
    Public ReadOnly BandGapRAW As New RegisterValue With {
        .Pointer = 43,
        .IsNumeric = True,
        .Factor = 10000,
        .Precision = 3,
        .Unit = "V"
    }
    ''' <summary>
    ''' The last measurement entry. Pointers 45 to 69 have no RegisterValue and are named only by
    ''' RI_45 to RI_69.
    ''' </summary>
    Public ReadOnly CoreTempRAW As New RegisterValue With {
        .Pointer = 44,
        .IsNumeric = True,
        .Factor = 10000,
        .Precision = 3,
        .Unit = "V"
    }



    '70
    Public ReadOnly MODBUSAddress As New RegisterValue With {
        .Pointer = 70,
        .IsNumeric = True,
        .MinValue = 1,
        .MaxValue = 247,
        .Factor = 1,
        .Precision = 0
    }
    ''' <summary>
    ''' The settings block runs from 70 to 91. MODBUSAddress above allows 1 to 247, the Modbus
    ''' slave-address range, which leaves out 0 (broadcast) and 248 to 255 (reserved). BaudRate and
    ''' Parity accept the full unsigned 16-bit range.
    ''' </summary>
    Public ReadOnly MODBUSBaudRate As New RegisterValue With {
        .Pointer = 71,
        .IsNumeric = True,
        .MinValue = 0,
        .MaxValue = 65535,
        .Factor = 1,
        .Precision = 0
    }

    Public ReadOnly MODBUSParity As New RegisterValue With {
        .Pointer = 72,
        .IsNumeric = True,
        .MinValue = 0,
        .MaxValue = 65535,
        .Factor = 1,
        .Precision = 0
    }

    ''' <summary>
    ''' Stop bits are limited to 0, 1 or 2, the narrowest limit among the communication settings.
    ''' </summary>
    Public ReadOnly MODBUSStopBits As New RegisterValue With {
        .Pointer = 73,
        .IsNumeric = True,
        .MinValue = 0,
        .MaxValue = 2,
        .Factor = 1,
        .Precision = 0
    }

    ''' <summary>
    ''' Accepts any non-zero 16-bit value. The CRCPolynomial constant 0xA001, which is 40961, lies
    ''' inside that range.
    ''' </summary>
    Public ReadOnly MODBUSPolynomial As New RegisterValue With {
        .Pointer = 74,
        .IsNumeric = True,
        .MinValue = 1,
        .MaxValue = 65535,
        .Factor = 1,
        .Precision = 0
    }

    '* ADCTempFactors

    ' *30 pt1000 limit.   1%/°C

    Public ReadOnly SensorAVGnr As New RegisterValue With {
        .Pointer = 75,
        .IsNumeric = True,
        .MinValue = 0,
        .MaxValue = 2000,
        .Factor = 1,
        .Precision = 0
    }
    ''' <summary>
    ''' SensorAVGnr above allows up to 2000, while its twin SensorAVGnrF at 105 stops at 100. This
    ''' filter count starts at 5, so 0 to 4 fall outside its limits, the same as for
    ''' SensorFilterAVGnrF.
    ''' </summary>
    Public ReadOnly SensorFilterAVGnr As New RegisterValue With {
        .Pointer = 76,
        .IsNumeric = True,
        .MinValue = 5,
        .MaxValue = 100,
        .Factor = 1,
        .Precision = 0
    }
    Public ReadOnly PT1000AVGnr As New RegisterValue With {
        .Pointer = 77,
        .IsNumeric = True,
        .MinValue = 0,
        .MaxValue = 100,
        .Factor = 1,
        .Precision = 0
    }

    ''' <summary>
    ''' Spans the full unsigned range. Its twin ActiveUnitF sets no Factor or Precision, whereas
    ''' this entry sets 1 and 0.
    ''' </summary>
    Public ReadOnly ActiveUnit As New RegisterValue With {
        .Pointer = 78,
        .IsNumeric = True,
        .MinValue = 0,
        .MaxValue = 65535,
        .Factor = 1,
        .Precision = 0
    }

    ''' <summary>
    ''' SwitchOnLevel and SwitchOffLevel span the full signed 16-bit range, -32768 to 32767, so the
    ''' limits assume a signed reading. Nothing here requires the on level to differ from the off
    ''' level.
    ''' </summary>
    Public ReadOnly SwitchOnLevel As New RegisterValue With {
        .Pointer = 79,
        .IsNumeric = True,
        .MinValue = -32768,
        .MaxValue = 32767,
        .Factor = 1,
        .Precision = 0
    }
    Public ReadOnly SwitchOffLevel As New RegisterValue With {
        .Pointer = 80,
        .IsNumeric = True,
        .MinValue = -32768,
        .MaxValue = 32767,
        .Factor = 1,
        .Precision = 0
    }
    Public ReadOnly SwitchFunction As New RegisterValue With {
        .Pointer = 81,
        .IsNumeric = True,
        .MinValue = 0,
        .MaxValue = 65535,
        .Factor = 1,
        .Precision = 0
    }
    ''' <summary>
    ''' Limited to 0 to 1000. Pointer 83 after it is named only by RI_83, just as 113 after
    ''' SwitchDelayF is named only by RI_113.
    ''' </summary>
    Public ReadOnly SwitchDelay As New RegisterValue With {
        .Pointer = 82,
        .IsNumeric = True,
        .MinValue = 0,
        .MaxValue = 1000,
        .Factor = 1,
        .Precision = 0
    }


    Public ReadOnly CurrentLoopMode As New RegisterValue With {
        .Pointer = 84,
        .IsNumeric = True,
        .MinValue = 0,
        .MaxValue = 65535,
        .Factor = 1,
        .Precision = 0
    }

    ''' <summary>
    ''' Both current-loop bounds span the signed 16-bit range, and no limit here makes the minimum
    ''' lower than the maximum.
    ''' </summary>
    Public ReadOnly CurrentLoopMinValue As New RegisterValue With {
        .Pointer = 85,
        .IsNumeric = True,
        .MinValue = -32768,
        .MaxValue = 32767,
        .Factor = 1,
        .Precision = 0
    }
    Public ReadOnly CurrentLoopMaxValue As New RegisterValue With {
        .Pointer = 86,
        .IsNumeric = True,
        .MinValue = -32768,
        .MaxValue = 32767,
        .Factor = 1,
        .Precision = 0
    }
    ''' <summary>
    ''' This is the only setting in the 70 to 91 block with Factor 1000 and Precision 2. Its limit
    ''' of 25000 applies to the register value.
    ''' </summary>
    Public ReadOnly CurrentLoopFailureValue As New RegisterValue With {
        .Pointer = 87,
        .IsNumeric = True,
        .MinValue = 0,
        .MaxValue = 25000,
        .Factor = 1000,
        .Precision = 2
    }


    ''' <summary>
    ''' Has no F twin: pointer 120, thirty above it, belongs to ADCTempAFactor.
    ''' </summary>
    Public ReadOnly OffsetStatus As New RegisterValue With {
        .Pointer = 90,
        .IsNumeric = True,
        .MinValue = 0,
        .MaxValue = 65535,
        .Factor = 1,
        .Precision = 0
    }
    ''' <summary>
    ''' Pairs by name with ViewsettingsF at 118, which is 27 above it, while the other twins sit
    ''' exactly 30 above their originals (70 to 100, 87 to 117). Pointers 92 to 99 follow only as
    ''' RI_ constants, including RI_OffsetZero at 98 and RI_Recalculate at 99.
    ''' </summary>
    Public ReadOnly Viewsettings As New RegisterValue With {
        .Pointer = 91,
        .IsNumeric = True,
        .MinValue = 0,
        .MaxValue = 65535,
        .Factor = 1,
        .Precision = 0
    }


    ''' <summary>
    ''' The values 88 and 89 are the only indexes between 84 and 91 that have neither a
    ''' RegisterValue nor an RI_ constant.
    ''' </summary>
    Public Const MaxUnit0ActiveUnitValue As Integer = 88
    Public Const MinUnit0ActiveUnitValue As Integer = 89

    ' I_ILed (5000x) provides maximum of 51.2mA (2^12 *50000/4000 mA)

    '100
    Public ReadOnly MODBUSAddressF As New RegisterValue With {
        .Pointer = 100,
        .IsNumeric = True,
        .MinValue = 1,
        .MaxValue = 247,
        .Factor = 1,
        .Precision = 0
    }
    ''' <summary>
    ''' The F entries at 100 to 118 mirror the settings at 70 to 91, with MODBUSAddressF above
    ''' keeping 1 to 247. This entry and ActiveUnitF are the only F entries without Factor and
    ''' Precision, so they take RegisterValue's defaults where their originals set 1 and 0.
    ''' </summary>
    Public ReadOnly MODBUSBaudRateF As New RegisterValue With {
        .Pointer = 101,
        .IsNumeric = True,
        .MinValue = 0,
        .MaxValue = 65535
    }

    Public ReadOnly MODBUSParityF As New RegisterValue With {
        .Pointer = 102,
        .IsNumeric = True,
        .MinValue = 0,
        .MaxValue = 65535,
        .Factor = 1,
        .Precision = 0
    }

    Public ReadOnly MODBUSStopBitsF As New RegisterValue With {
        .Pointer = 103,
        .IsNumeric = True,
        .MinValue = 0,
        .MaxValue = 2,
        .Factor = 1,
        .Precision = 0
    }

    Public ReadOnly MODBUSPolynomialF As New RegisterValue With {
        .Pointer = 104,
        .IsNumeric = True,
        .MinValue = 1,
        .MaxValue = 65535,
        .Factor = 1,
        .Precision = 0
    }

    ''' <summary>
    ''' Capped at 100, whereas SensorAVGnr at 75 allows 2000. A value valid for one register can
    ''' therefore fail the other register's check.
    ''' </summary>
    Public ReadOnly SensorAVGnrF As New RegisterValue With {
        .Pointer = 105,
        .IsNumeric = True,
        .MinValue = 0,
        .MaxValue = 100,
        .Factor = 1,
        .Precision = 0
    }
    Public ReadOnly SensorFilterAVGnrF As New RegisterValue With {
        .Pointer = 106,
        .IsNumeric = True,
        .MinValue = 5,
        .MaxValue = 100,
        .Factor = 1,
        .Precision = 0
    }
    Public ReadOnly PT1000AVGnrF As New RegisterValue With {
        .Pointer = 107,
        .IsNumeric = True,
        .MinValue = 0,
        .MaxValue = 100,
        .Factor = 1,
        .Precision = 0
    }

    Public ReadOnly ActiveUnitF As New RegisterValue With {
        .Pointer = 108,
        .IsNumeric = True,
        .MinValue = 0,
        .MaxValue = 65535
    }


    Public ReadOnly SwitchOnLevelF As New RegisterValue With {
        .Pointer = 109,
        .IsNumeric = True,
        .MinValue = -32768,
        .MaxValue = 32767,
        .Factor = 1,
        .Precision = 0
    }
    Public ReadOnly SwitchOffLevelF As New RegisterValue With {
        .Pointer = 110,
        .IsNumeric = True,
        .MinValue = -32768,
        .MaxValue = 32767,
        .Factor = 1,
        .Precision = 0
    }
    Public ReadOnly SwitchFunctionF As New RegisterValue With {
        .Pointer = 111,
        .IsNumeric = True,
        .MinValue = 0,
        .MaxValue = 65535,
        .Factor = 1,
        .Precision = 0
    }
    ''' <summary>
    ''' Matches SwitchDelay's 0 to 1000 range. Pointer 113 after it is reached only through RI_113.
    ''' </summary>
    Public ReadOnly SwitchDelayF As New RegisterValue With {
        .Pointer = 112,
        .IsNumeric = True,
        .MinValue = 0,
        .MaxValue = 1000,
        .Factor = 1,
        .Precision = 0
    }

    Public ReadOnly CurrentLoopModeF As New RegisterValue With {
        .Pointer = 114,
        .IsNumeric = True,
        .MinValue = 0,
        .MaxValue = 65535,
        .Factor = 1,
        .Precision = 0
    }

    Public ReadOnly CurrentLoopMinValueF As New RegisterValue With {
        .Pointer = 115,
        .IsNumeric = True,
        .MinValue = -32768,
        .MaxValue = 32767,
        .Factor = 1,
        .Precision = 0
    }
    Public ReadOnly CurrentLoopMaxValueF As New RegisterValue With {
        .Pointer = 116,
        .IsNumeric = True,
        .MinValue = -32768,
        .MaxValue = 32767,
        .Factor = 1,
        .Precision = 0
    }
    ''' <summary>
    ''' Same limits, Factor and Precision as CurrentLoopFailureValue at 87, thirty below.
    ''' </summary>
    Public ReadOnly CurrentLoopFailureValueF As New RegisterValue With {
        .Pointer = 117,
        .IsNumeric = True,
        .MinValue = 0,
        .MaxValue = 25000,
        .Factor = 1000,
        .Precision = 2
    }

    ''' <summary>
    ''' After this entry, ADCFixTemp takes 119, and pointers 119 to 122 are also named by RI_119 to
    ''' RI_122. Those registers therefore have two names each.
    ''' </summary>
    Public ReadOnly ViewsettingsF As New RegisterValue With {
        .Pointer = 118,
        .IsNumeric = True,
        .MinValue = 0,
        .MaxValue = 65535,
        .Factor = 1,
        .Precision = 0
    }


    '120

    Public ReadOnly ADCFixTemp As New RegisterValue With {
        .Pointer = 119,
        .IsNumeric = True,
        .MinValue = -1000,
        .MaxValue = 1000,
        .Factor = 10,
        .Precision = 1
    }
    ''' <summary>
    ''' Factors A and C use Factor 1000 with Precision 3, while B uses Factor 100000 with Precision
    ''' 5, the largest Factor in the module. All three take the full signed 16-bit range and a
    ''' single-space Unit.
    ''' </summary>
    Public ReadOnly ADCTempAFactor As New RegisterValue With {
        .Pointer = 120,
        .IsNumeric = True,
        .MinValue = -32768,
        .MaxValue = 32767,
        .Factor = 1000,
        .Precision = 3,
        .Unit = " "
    }
    Public ReadOnly ADCTempBFactor As New RegisterValue With {
        .Pointer = 121,
        .IsNumeric = True,
        .MinValue = -32768,
        .MaxValue = 32767,
        .Factor = 100000,
        .Precision = 5,
        .Unit = " "
    }
    Public ReadOnly ADCTempCFactor As New RegisterValue With {
        .Pointer = 122,
        .IsNumeric = True,
        .MinValue = -32768,
        .MaxValue = 32767,
        .Factor = 1000,
        .Precision = 3,
        .Unit = " "
    }

    ''' <summary>
    ''' Pointer 123 before this entry exists only as RI_123. The minimum of 99 keeps the path length
    ''' register off zero, and the maximum of 65000 stays within the unsigned 16-bit range.
    ''' </summary>
    Public ReadOnly PathLength As New RegisterValue With {
        .Pointer = 124,
        .IsNumeric = True,
        .MinValue = 99,
        .MaxValue = 65000,
        .Factor = 1000,
        .Precision = 2,
        .Unit = "mm"
    }
    ''' <summary>
    ''' PT1000MaxLimit accepts 500 to 2500, while PCBMaxLimit at 126 stops at 1200. Both use Factor
    ''' 10 and Precision 1.
    ''' </summary>
    Public ReadOnly PT1000MaxLimit As New RegisterValue With {
        .Pointer = 125,
        .IsNumeric = True,
        .MinValue = 500,
        .MaxValue = 2500,
        .Factor = 10,
        .Precision = 1
    }

    Public ReadOnly PCBMaxLimit As New RegisterValue With {
        .Pointer = 126,
        .IsNumeric = True,
        .MinValue = 500,
        .MaxValue = 1200,
        .Factor = 10,
        .Precision = 1
    }
    ''' <summary>
    ''' Both hysteresis entries accept 10 to 200 with Factor 10 but Precision 0, unlike the limits
    ''' just above, which use Precision 1.
    ''' </summary>
    Public ReadOnly PT1000TempHysteresis As New RegisterValue With {
        .Pointer = 127,
        .IsNumeric = True,
        .MinValue = 10,
        .MaxValue = 200,
        .Factor = 10,
        .Precision = 0
    }
    Public ReadOnly PCBTempHysteresis As New RegisterValue With {
        .Pointer = 128,
        .IsNumeric = True,
        .MinValue = 10,
        .MaxValue = 200,
        .Factor = 10,
        .Precision = 0
    }

    ''' <summary>
    ''' Three entries share pointer 129 (IRefDemi, d_VRef0Pct, d_Ref0NTU), and three share 130. Only
    ''' the IRef entries set MinValue and MaxValue; the d_ entries set nothing beyond Pointer and
    ''' IsNumeric.
    ''' </summary>
    Public ReadOnly IRefDemi As New RegisterValue With {
        .Pointer = 129,
        .IsNumeric = True,
        .MinValue = 0,
        .MaxValue = 65535
    }
    Public ReadOnly d_VRef0Pct As New RegisterValue With {
        .Pointer = 129,
        .IsNumeric = True
    }

    Public ReadOnly d_Ref0NTU As New RegisterValue With {
        .Pointer = 129,
        .IsNumeric = True
    }

    ''' <summary>
    ''' Shares pointer 130 with d_VRef50Pct and d_RefXNTU, so a change to this Pointer leaves those
    ''' two on the old register.
    ''' </summary>
    Public ReadOnly IRefDark As New RegisterValue With {
        .Pointer = 130,
        .IsNumeric = True,
        .MinValue = 0,
        .MaxValue = 65535
    }
    Public ReadOnly d_VRef50Pct As New RegisterValue With {
        .Pointer = 130,
        .IsNumeric = True
    }


    Public ReadOnly d_RefXNTU As New RegisterValue With {
        .Pointer = 130,
        .IsNumeric = True
    }


    ''' <summary>
    ''' Limited to 6000 to 40000 with Factor 10000, matching the Factor and Precision of V_LEDRAW at
    ''' pointer 38.
    ''' </summary>
    Public ReadOnly NominalLEDVoltage As New RegisterValue With {
        .Pointer = 131,
        .IsNumeric = True,
        .MinValue = 6000,
        .MaxValue = 40000,
        .Factor = 10000,
        .Precision = 3
    }

    ''' <summary>
    ''' The only entry with Precision 4, while its Factor of 10000 is shared with the voltage
    ''' readings.
    ''' </summary>
    Public ReadOnly Correction4V1vsVdd As New RegisterValue With {
        .Pointer = 132,
        .IsNumeric = True,
        .MinValue = -1000,
        .MaxValue = 1000,
        .Factor = 10000,
        .Precision = 4
    }
    Public ReadOnly PT1000TempOffset As New RegisterValue With {
        .Pointer = 133,
        .IsNumeric = True,
        .MinValue = 100,
        .MaxValue = 400,
        .Factor = 10,
        .Precision = 1
    }

    ''' <summary>
    ''' Its Precision of 2 is lower than the other Factor 10000 entries, and the only unit here
    ''' combining percent and degrees is set on it.
    ''' </summary>
    Public ReadOnly TempCorrectionFactor As New RegisterValue With {
        .Pointer = 134,
        .IsNumeric = True,
        .MinValue = -10000,
        .MaxValue = 10000,
        .Factor = 10000,
        .Precision = 2,
        .Unit = "%/°C"
    }

    ''' <summary>
    ''' REFNTUValue and REFLowNTUValue at 137 share limits 1 to 32000, Factor 100, Precision 2 and
    ''' unit NTU. Between them, d_RefLowNTU at 136 sets only Pointer and IsNumeric, and both 136 and
    ''' 137 are also named by RI_136 and RI_137.
    ''' </summary>
    Public ReadOnly REFNTUValue As New RegisterValue With {
        .Pointer = 135,
        .IsNumeric = True,
        .MinValue = 1,
        .MaxValue = 32000,
        .Factor = 100,
        .Precision = 2,
        .Unit = "NTU"
    }
    Public ReadOnly d_RefLowNTU As New RegisterValue With {
        .Pointer = 136,
        .IsNumeric = True
    }
    Public ReadOnly REFLowNTUValue As New RegisterValue With {
        .Pointer = 137,
        .IsNumeric = True,
        .MinValue = 1,
        .MaxValue = 32000,
        .Factor = 100,
        .Precision = 2,
        .Unit = "NTU"
    }

    'CalibrationValue1   '0x008A

    Public ReadOnly Unit0UnitName As New RegisterValue With {
        .Pointer = 175,
        .IsNumeric = False,
        .MinValue = 0,
        .MaxValue = 65535
    }


    ''' <summary>
    ''' The Unit0UnitName string above spans five registers, 175 to 179, given by
    ''' RI_Unit0UnitName_Length, with RI_176 to RI_179 inside it. CDUUnitFactor accepts only -3 to
    ''' 3.
    ''' </summary>
    Public ReadOnly CDUUnitFactor As New RegisterValue With {
        .Pointer = 253,
        .IsNumeric = True,
        .MinValue = -3,
        .MaxValue = 3,
        .Factor = 1,
        .Precision = 0
    }
    ''' <summary>
    ''' Spans 254 to 258 by RI_CDUUnitName_Length. Like the other text entries, it has IsNumeric
    ''' False with limits 0 to 65535.
    ''' </summary>
    Public ReadOnly CDUUnitName As New RegisterValue With {
        .Pointer = 254,
        .IsNumeric = False,
        .MinValue = 0,
        .MaxValue = 65535
    }


    ''' <summary>
    ''' Pointer 299 is also named by RI_299, so there are two ways to reach this register.
    ''' </summary>
    Public ReadOnly ServiceLevelAccessCode As New RegisterValue With {
        .Pointer = 299,
        .IsNumeric = True,
        .MinValue = 0,
        .MaxValue = 65535,
        .Factor = 1,
        .Precision = 0
    }


    ''' <summary>
    ''' The text blocks from 300 to 384 are laid end to end: each start plus its RI_ length gives
    ''' the next start, for example 300+5=305 for ManufacturerID, 335+15=350 for SensorTypeNr and
    ''' 365+15=380 for BootLoaderID. Lengthening one block without moving the rest would overlap the
    ''' next.
    ''' </summary>
    Public ReadOnly TechniveauID As New RegisterValue With {
        .Pointer = 300,
        .IsNumeric = False,
        .MinValue = 0,
        .MaxValue = 65535
    }
    Public ReadOnly ManufacturerID As New RegisterValue With {
        .Pointer = 305,
        .IsNumeric = False,
        .MinValue = 0,
        .MaxValue = 65535
    }
    Public ReadOnly ResellerID As New RegisterValue With {
        .Pointer = 310,
        .IsNumeric = False,
        .MinValue = 0,
        .MaxValue = 65535
    }
    Public ReadOnly SensorID As New RegisterValue With {
        .Pointer = 315,
        .IsNumeric = False,
        .MinValue = 0,
        .MaxValue = 65535
    }
    Public ReadOnly FirmwareID As New RegisterValue With {
        .Pointer = 320,
        .IsNumeric = False,
        .MinValue = 0,
        .MaxValue = 65535
    }
    Public ReadOnly HardwareID As New RegisterValue With {
        .Pointer = 325,
        .IsNumeric = False,
        .MinValue = 0,
        .MaxValue = 65535
    }
    Public ReadOnly FirmwareDate As New RegisterValue With {
        .Pointer = 330,
        .IsNumeric = False,
        .MinValue = 0,
        .MaxValue = 65535
    }
    ''' <summary>
    ''' The first of three 15-register text blocks, covering 335 to 349. RI_336 to RI_349 all fall
    ''' inside it.
    ''' </summary>
    Public ReadOnly SensorSerieNr As New RegisterValue With {
        .Pointer = 335,
        .IsNumeric = False,
        .MinValue = 0,
        .MaxValue = 65535
    }
    Public ReadOnly SensorTypeNr As New RegisterValue With {
        .Pointer = 350,
        .IsNumeric = False,
        .MinValue = 0,
        .MaxValue = 65535
    }
    Public ReadOnly SensorTagNr As New RegisterValue With {
        .Pointer = 365,
        .IsNumeric = False,
        .MinValue = 0,
        .MaxValue = 65535
    }
    ''' <summary>
    ''' Covers 380 to 384. Its first register is also named RI_380, and RI_385 to RI_399 follow it.
    ''' </summary>
    Public ReadOnly BootLoaderID As New RegisterValue With {
        .Pointer = 380,
        .IsNumeric = False,
        .MinValue = 0,
        .MaxValue = 65535
    }


    ''' <summary>
    ''' Four 32-bit counters are split into word pairs at 400 to 407, with the low word at the even
    ''' pointer and the high word at the next. For example, a high word of 1 and a low word of 5
    ''' stand for 65541. Only Pointer is set, so the other properties keep RegisterValue's defaults.
    ''' </summary>
    Public ReadOnly SecondsUp_LowWord As New RegisterValue With {
        .Pointer = 400
    }
    Public ReadOnly SecondsUp_HighWord As New RegisterValue With {
        .Pointer = 401
    }
    Public ReadOnly Startups_LowWord As New RegisterValue With {
        .Pointer = 402
    }
    Public ReadOnly Startups_HighWord As New RegisterValue With {
        .Pointer = 403
    }
    Public ReadOnly Brownouts_LowWord As New RegisterValue With {
        .Pointer = 404
    }
    Public ReadOnly Brownouts_HighWord As New RegisterValue With {
        .Pointer = 405
    }
    Public ReadOnly WDTTimeouts_LowWord As New RegisterValue With {
        .Pointer = 406
    }
    Public ReadOnly WDTTimeouts_HighWord As New RegisterValue With {
        .Pointer = 407
    }


    '0x01A4:        ;420
    Public ReadOnly MaxPT1000Temp As New RegisterValue With {
        .Pointer = 420,
        .IsNumeric = True,
        .MinValue = -32768,
        .MaxValue = 32767,
        .Factor = 10,
        .Precision = 1,
        .Unit = "°C"
    }
    ''' <summary>
    ''' Uses Factor 10 with Precision 0 like TC74Temp, while MaxPT1000Temp above uses Precision 1.
    ''' Both accept the full signed range.
    ''' </summary>
    Public ReadOnly MaxPCBTemp As New RegisterValue With {
        .Pointer = 421,
        .IsNumeric = True,
        .MinValue = -32768,
        .MaxValue = 32767,
        .Factor = 10,
        .Precision = 0,
        .Unit = "°C"
    }
    ''' <summary>
    ''' The overtemperature counters and NrOfFlashes set Factor and Precision but not IsNumeric or
    ''' limits, so those keep RegisterValue's defaults.
    ''' </summary>
    Public ReadOnly PT1000Overtemps As New RegisterValue With {
        .Pointer = 422,
        .Factor = 1,
        .Precision = 0
    }
    Public ReadOnly PCBOvertemps As New RegisterValue With {
        .Pointer = 423,
        .Factor = 1,
        .Precision = 0
    }
    ''' <summary>
    ''' The last RegisterValue in the 420 block. Pointers 425 to 499 exist only as RI_425 to RI_499.
    ''' </summary>
    Public ReadOnly NrOfFlashes As New RegisterValue With {
        .Pointer = 424,
        .Factor = 1,
        .Precision = 0
    }


    '499:


    Public Const RI_SwitchState As Integer = 4

    ''' <summary>
    ''' Like RI_SwitchState above, this index lies in the measurement range at a pointer that has no
    ''' RegisterValue of its own.
    ''' </summary>
    Public Const RI_CurAccessLevel As Integer = 7

    ''' <summary>
    ''' The access registers 500 to 505 set only Pointer. Registers 504 and 505 are also named by
    ''' RI_504 and RI_505.
    ''' </summary>
    Public ReadOnly ACCESSR_Service_W_Manufacturer As New RegisterValue With {
        .Pointer = 500
    }
    Public ReadOnly ACCESSSERVICE As New RegisterValue With {
        .Pointer = 501
    }
    Public ReadOnly ACCESSMANUFACTURER As New RegisterValue With {
        .Pointer = 502
    }
    Public ReadOnly ACCESSFREE As New RegisterValue With {
        .Pointer = 503
    }
    Public ReadOnly ACCESSROOT As New RegisterValue With {
        .Pointer = 504
    }
    Public ReadOnly ACCESSRESELLER As New RegisterValue With {
        .Pointer = 505
    }

    ''' <summary>
    ''' Plain indexes for registers that mostly have no RegisterValue; gaps in the list usually mark
    ''' registers a RegisterValue already names. Indexes 33, 34, 119 to 122, 136, 137, 299, 380, 504
    ''' and 505 appear in both forms. Constants ending in Length are counts, not indexes.
    ''' </summary>
    Public Const RI_11 As Integer = 11
    Public Const RI_IMeasurement As Integer = 12
    Public Const RI_ADCOffsetAVG As Integer = 14
    Public Const RI_ILight As Integer = 18
    Public Const RI_IDark As Integer = 19
    Public Const RI_IMeasurementAVG As Integer = 20
    Public Const RI_ErrorWord As Integer = 21
    Public Const RI_WarningWord As Integer = 22
    Public Const RI_23 As Integer = 23
    Public Const RI_27 As Integer = 27
    Public Const RI_28 As Integer = 28
    Public Const RI_29 As Integer = 29
    Public Const RI_30 As Integer = 30
    Public Const RI_31 As Integer = 31
    ''' <summary>
    ''' These two repeat the pointers of AmpOnRAW and AmpOffRAW, so either name reaches registers 33
    ''' and 34.
    ''' </summary>
    Public Const RI_AmpOnRAW As Integer = 33
    Public Const RI_AmpOffRAW As Integer = 34
    Public Const RI_ADCOffsetRAW As Integer = 35
    Public Const RI_PT1000RAW As Integer = 36
    Public Const RI_45 As Integer = 45
    Public Const RI_46 As Integer = 46
    Public Const RI_47 As Integer = 47
    Public Const RI_48 As Integer = 48
    Public Const RI_49 As Integer = 49
    Public Const RI_50 As Integer = 50
    Public Const RI_51 As Integer = 51
    Public Const RI_52 As Integer = 52
    Public Const RI_53 As Integer = 53
    Public Const RI_54 As Integer = 54
    Public Const RI_55 As Integer = 55
    Public Const RI_56 As Integer = 56
    Public Const RI_57 As Integer = 57
    Public Const RI_58 As Integer = 58
    Public Const RI_59 As Integer = 59
    Public Const RI_60 As Integer = 60
    Public Const RI_61 As Integer = 61
    Public Const RI_62 As Integer = 62
    Public Const RI_63 As Integer = 63
    Public Const RI_64 As Integer = 64
    Public Const RI_65 As Integer = 65
    Public Const RI_66 As Integer = 66
    Public Const RI_67 As Integer = 67
    Public Const RI_68 As Integer = 68
    Public Const RI_69 As Integer = 69
    Public Const RI_83 As Integer = 83
    Public Const RI_92 As Integer = 92
    Public Const RI_93 As Integer = 93
    Public Const RI_94 As Integer = 94
    Public Const RI_95 As Integer = 95
    Public Const RI_96 As Integer = 96
    Public Const RI_97 As Integer = 97
    ''' <summary>
    ''' These two sit directly before MODBUSAddressF at 100, closing the 92 to 99 run that has no
    ''' RegisterValue.
    ''' </summary>
    Public Const RI_OffsetZero As Integer = 98
    Public Const RI_Recalculate As Integer = 99
    Public Const RI_113 As Integer = 113
    Public Const RI_119 As Integer = 119
    Public Const RI_120 As Integer = 120
    Public Const RI_121 As Integer = 121
    Public Const RI_122 As Integer = 122
    Public Const RI_123 As Integer = 123
    Public Const RI_136 As Integer = 136
    Public Const RI_137 As Integer = 137
    Public Const RI_138 As Integer = 138
    Public Const RI_139 As Integer = 139
    ''' <summary>
    ''' This 10 counts points, not registers. PointsUsed is at 140, and point n has From, To and
    ''' Slope at 140+3n-2, 140+3n-1 and 140+3n, so point 4 gives 150, 151 and 152. Point 10 has only
    ''' From at 168 and To at 169, making 29 registers after PointsUsed.
    ''' </summary>
    Public Const RI_Unit0CALLength As Integer = 10
    Public Const RI_Unit0CALPointsUsed As Integer = 140
    Public Const RI_Unit0CALFrom1 As Integer = 141
    Public Const RI_Unit0CALTo1 As Integer = 142
    Public Const RI_Unit0CALSlope1 As Integer = 143
    Public Const RI_Unit0CALFrom2 As Integer = 144
    Public Const RI_Unit0CALTo2 As Integer = 145
    Public Const RI_Unit0CALSlope2 As Integer = 146
    Public Const RI_Unit0CALFrom3 As Integer = 147
    Public Const RI_Unit0CALTo3 As Integer = 148
    Public Const RI_Unit0CALSlope3 As Integer = 149
    Public Const RI_Unit0CALFrom4 As Integer = 150
    Public Const RI_Unit0CALTo4 As Integer = 151
    Public Const RI_Unit0CALSlope4 As Integer = 152
    Public Const RI_Unit0CALFrom5 As Integer = 153
    Public Const RI_Unit0CALTo5 As Integer = 154
    Public Const RI_Unit0CALSlope5 As Integer = 155
    Public Const RI_Unit0CALFrom6 As Integer = 156
    Public Const RI_Unit0CALTo6 As Integer = 157
    Public Const RI_Unit0CALSlope6 As Integer = 158
    Public Const RI_Unit0CALFrom7 As Integer = 159
    Public Const RI_Unit0CALTo7 As Integer = 160
    Public Const RI_Unit0CALSlope7 As Integer = 161
    Public Const RI_Unit0CALFrom8 As Integer = 162
    Public Const RI_Unit0CALTo8 As Integer = 163
    Public Const RI_Unit0CALSlope8 As Integer = 164
    Public Const RI_Unit0CALFrom9 As Integer = 165
    Public Const RI_Unit0CALTo9 As Integer = 166
    Public Const RI_Unit0CALSlope9 As Integer = 167
    Public Const RI_Unit0CALFrom10 As Integer = 168
    Public Const RI_Unit0CALTo10 As Integer = 169
    ''' <summary>
    ''' These fill 170 to 174, between the last Unit0 calibration register at 169 and Unit0UnitName
    ''' at 175.
    ''' </summary>
    Public Const RI_170 As Integer = 170
    Public Const RI_171 As Integer = 171
    Public Const RI_172 As Integer = 172
    Public Const RI_173 As Integer = 173
    Public Const RI_174 As Integer = 174
    ''' <summary>
    ''' Placed where RI_175 would be. Its five registers run from 175 to 179, so RI_176 to RI_179
    ''' are inside the name.
    ''' </summary>
    Public Const RI_Unit0UnitName_Length As Integer = 5
    Public Const RI_176 As Integer = 176
    Public Const RI_177 As Integer = 177
    Public Const RI_178 As Integer = 178
    Public Const RI_179 As Integer = 179
    ''' <summary>
    ''' The Unit1 block starts 40 above Unit0 and follows the same formula with base 180; for
    ''' example, point 7's From is 180+19=199.
    ''' </summary>
    Public Const RI_Unit1CALLength As Integer = 10
    Public Const RI_Unit1CALPointsUsed As Integer = 180
    Public Const RI_Unit1CALFrom1 As Integer = 181
    Public Const RI_Unit1CALTo1 As Integer = 182
    Public Const RI_Unit1CALSlope1 As Integer = 183
    Public Const RI_Unit1CALFrom2 As Integer = 184
    Public Const RI_Unit1CALTo2 As Integer = 185
    Public Const RI_Unit1CALSlope2 As Integer = 186
    Public Const RI_Unit1CALFrom3 As Integer = 187
    Public Const RI_Unit1CALTo3 As Integer = 188
    Public Const RI_Unit1CALSlope3 As Integer = 189
    Public Const RI_Unit1CALFrom4 As Integer = 190
    Public Const RI_Unit1CALTo4 As Integer = 191
    Public Const RI_Unit1CALSlope4 As Integer = 192
    Public Const RI_Unit1CALFrom5 As Integer = 193
    Public Const RI_Unit1CALTo5 As Integer = 194
    Public Const RI_Unit1CALSlope5 As Integer = 195
    Public Const RI_Unit1CALFrom6 As Integer = 196
    Public Const RI_Unit1CALTo6 As Integer = 197
    Public Const RI_Unit1CALSlope6 As Integer = 198
    Public Const RI_Unit1CALFrom7 As Integer = 199
    Public Const RI_Unit1CALTo7 As Integer = 200
    Public Const RI_Unit1CALSlope7 As Integer = 201
    Public Const RI_Unit1CALFrom8 As Integer = 202
    Public Const RI_Unit1CALTo8 As Integer = 203
    Public Const RI_Unit1CALSlope8 As Integer = 204
    Public Const RI_Unit1CALFrom9 As Integer = 205
    Public Const RI_Unit1CALTo9 As Integer = 206
    Public Const RI_Unit1CALSlope9 As Integer = 207
    Public Const RI_Unit1CALFrom10 As Integer = 208
    Public Const RI_Unit1CALTo10 As Integer = 209
    ''' <summary>
    ''' These fill 210 to 219, between the last Unit1 calibration register at 209 and the CDU block
    ''' at 220.
    ''' </summary>
    Public Const RI_210 As Integer = 210
    Public Const RI_211 As Integer = 211
    Public Const RI_212 As Integer = 212
    Public Const RI_213 As Integer = 213
    Public Const RI_214 As Integer = 214
    Public Const RI_215 As Integer = 215
    Public Const RI_216 As Integer = 216
    Public Const RI_217 As Integer = 217
    Public Const RI_218 As Integer = 218
    Public Const RI_219 As Integer = 219
    ''' <summary>
    ''' Base 220, 40 above Unit1. Point 10 gives From at 220+28=248 and To at 249, leaving RI_250 to
    ''' RI_252 before CDUUnitFactor at 253.
    ''' </summary>
    Public Const RI_CDUCALLength As Integer = 10
    Public Const RI_CDUCALPointsUsed As Integer = 220
    Public Const RI_CDUCALFrom1 As Integer = 221
    Public Const RI_CDUCALTo1 As Integer = 222
    Public Const RI_CDUCALSlope1 As Integer = 223
    Public Const RI_CDUCALFrom2 As Integer = 224
    Public Const RI_CDUCALTo2 As Integer = 225
    Public Const RI_CDUCALSlope2 As Integer = 226
    Public Const RI_CDUCALFrom3 As Integer = 227
    Public Const RI_CDUCALTo3 As Integer = 228
    Public Const RI_CDUCALSlope3 As Integer = 229
    Public Const RI_CDUCALFrom4 As Integer = 230
    Public Const RI_CDUCALTo4 As Integer = 231
    Public Const RI_CDUCALSlope4 As Integer = 232
    Public Const RI_CDUCALFrom5 As Integer = 233
    Public Const RI_CDUCALTo5 As Integer = 234
    Public Const RI_CDUCALSlope5 As Integer = 235
    Public Const RI_CDUCALFrom6 As Integer = 236
    Public Const RI_CDUCALTo6 As Integer = 237
    Public Const RI_CDUCALSlope6 As Integer = 238
    Public Const RI_CDUCALFrom7 As Integer = 239
    Public Const RI_CDUCALTo7 As Integer = 240
    Public Const RI_CDUCALSlope7 As Integer = 241
    Public Const RI_CDUCALFrom8 As Integer = 242
    Public Const RI_CDUCALTo8 As Integer = 243
    Public Const RI_CDUCALSlope8 As Integer = 244
    Public Const RI_CDUCALFrom9 As Integer = 245
    Public Const RI_CDUCALTo9 As Integer = 246
    Public Const RI_CDUCALSlope9 As Integer = 247
    Public Const RI_CDUCALFrom10 As Integer = 248
    Public Const RI_CDUCALTo10 As Integer = 249
    Public Const RI_250 As Integer = 250
    Public Const RI_251 As Integer = 251
    Public Const RI_252 As Integer = 252
    ''' <summary>
    ''' Covers 254 to 258, so RI_255 to RI_258 are inside the name and RI_259 is the first register
    ''' after it.
    ''' </summary>
    Public Const RI_CDUUnitName_Length As Integer = 5
    Public Const RI_255 As Integer = 255
    Public Const RI_256 As Integer = 256
    Public Const RI_257 As Integer = 257
    Public Const RI_258 As Integer = 258
    Public Const RI_259 As Integer = 259
    Public Const RI_260 As Integer = 260
    Public Const RI_261 As Integer = 261
    Public Const RI_262 As Integer = 262
    Public Const RI_263 As Integer = 263 'PT1000 raw value after execution toolPT1000CONFIG
    Public Const RI_264 As Integer = 264
    Public Const RI_265 As Integer = 265
    Public Const RI_266 As Integer = 266
    Public Const RI_267 As Integer = 267
    Public Const RI_268 As Integer = 268
    Public Const RI_269 As Integer = 269
    Public Const RI_270 As Integer = 270 'Current loop D/A measured voltage  - toolOPERATIONALCHECK
    Public Const RI_271 As Integer = 271
    Public Const RI_272 As Integer = 272
    Public Const RI_273 As Integer = 273
    Public Const RI_274 As Integer = 274
    Public Const RI_275 As Integer = 275 'Current loop output: Used in init_da
    Public Const RI_276 As Integer = 276
    Public Const RI_277 As Integer = 277
    Public Const RI_278 As Integer = 278
    Public Const RI_279 As Integer = 279 'Current loop setting: 1 = 1.25 mA measured  - toolOPERATIONALCHECK
    Public Const RI_280 As Integer = 280
    Public Const RI_281 As Integer = 281
    Public Const RI_282 As Integer = 282
    Public Const RI_283 As Integer = 283
    Public Const RI_284 As Integer = 284
    Public Const RI_285 As Integer = 285
    Public Const RI_286 As Integer = 286
    Public Const RI_287 As Integer = 287
    Public Const RI_288 As Integer = 288
    Public Const RI_289 As Integer = 289
    Public Const RI_290 As Integer = 290
    Public Const RI_291 As Integer = 291
    Public Const RI_292 As Integer = 292
    Public Const RI_293 As Integer = 293
    Public Const RI_294 As Integer = 294
    Public Const RI_295 As Integer = 295
    Public Const RI_296 As Integer = 296
    Public Const RI_297 As Integer = 297
    Public Const RI_298 As Integer = 298
    ''' <summary>
    ''' Same index as the ServiceLevelAccessCode pointer.
    ''' </summary>
    Public Const RI_299 As Integer = 299
    ''' <summary>
    ''' Takes the place of RI_300. The same pattern of a length constant standing at the start of
    ''' its block repeats for each text block up to BootLoaderID.
    ''' </summary>
    Public Const RI_TechniveauIDLength As Integer = 5
    Public Const RI_301 As Integer = 301
    Public Const RI_302 As Integer = 302
    Public Const RI_303 As Integer = 303
    Public Const RI_304 As Integer = 304
    Public Const RI_ManufacturerIDLength As Integer = 5
    Public Const RI_306 As Integer = 306
    Public Const RI_307 As Integer = 307
    Public Const RI_308 As Integer = 308
    Public Const RI_309 As Integer = 309
    Public Const RI_ResellerIDLength As Integer = 5
    Public Const RI_311 As Integer = 311
    Public Const RI_312 As Integer = 312
    Public Const RI_313 As Integer = 313
    Public Const RI_314 As Integer = 314
    Public Const RI_SensorIDLength As Integer = 5
    Public Const RI_316 As Integer = 316
    Public Const RI_317 As Integer = 317
    Public Const RI_318 As Integer = 318
    Public Const RI_319 As Integer = 319
    Public Const RI_FirmwareIDLength As Integer = 5
    Public Const RI_321 As Integer = 321
    Public Const RI_322 As Integer = 322
    Public Const RI_323 As Integer = 323
    Public Const RI_324 As Integer = 324
    Public Const RI_HardwareIDLength As Integer = 5
    Public Const RI_326 As Integer = 326
    Public Const RI_327 As Integer = 327
    Public Const RI_328 As Integer = 328
    Public Const RI_329 As Integer = 329
    Public Const RI_FirmwareDateLength As Integer = 5
    Public Const RI_331 As Integer = 331
    Public Const RI_332 As Integer = 332
    Public Const RI_333 As Integer = 333
    Public Const RI_334 As Integer = 334
    ''' <summary>
    ''' Fifteen registers from 335 to 349, three times the five-register identifiers before it.
    ''' </summary>
    Public Const RI_SensorSerieNrLength As Integer = 15
    Public Const RI_336 As Integer = 336
    Public Const RI_337 As Integer = 337
    Public Const RI_338 As Integer = 338
    Public Const RI_339 As Integer = 339
    Public Const RI_340 As Integer = 340
    Public Const RI_341 As Integer = 341
    Public Const RI_342 As Integer = 342
    Public Const RI_343 As Integer = 343
    Public Const RI_344 As Integer = 344
    Public Const RI_345 As Integer = 345
    Public Const RI_346 As Integer = 346
    Public Const RI_347 As Integer = 347
    Public Const RI_348 As Integer = 348
    Public Const RI_349 As Integer = 349
    Public Const RI_SensorTypeNrLength As Integer = 15
    Public Const RI_351 As Integer = 351
    Public Const RI_352 As Integer = 352
    Public Const RI_353 As Integer = 353
    Public Const RI_354 As Integer = 354
    Public Const RI_355 As Integer = 355
    Public Const RI_356 As Integer = 356
    Public Const RI_357 As Integer = 357
    Public Const RI_358 As Integer = 358
    Public Const RI_359 As Integer = 359
    Public Const RI_360 As Integer = 360
    Public Const RI_361 As Integer = 361
    Public Const RI_362 As Integer = 362
    Public Const RI_363 As Integer = 363
    Public Const RI_364 As Integer = 364
    Public Const RI_SensorTagNrLength As Integer = 15
    Public Const RI_366 As Integer = 366
    Public Const RI_367 As Integer = 367
    Public Const RI_368 As Integer = 368
    Public Const RI_369 As Integer = 369
    Public Const RI_370 As Integer = 370
    Public Const RI_371 As Integer = 371
    Public Const RI_372 As Integer = 372
    Public Const RI_373 As Integer = 373
    Public Const RI_374 As Integer = 374
    Public Const RI_375 As Integer = 375
    Public Const RI_376 As Integer = 376
    Public Const RI_377 As Integer = 377
    Public Const RI_378 As Integer = 378
    Public Const RI_379 As Integer = 379
    ''' <summary>
    ''' Unlike the other text blocks, the start of this block has both a length constant and RI_380.
    ''' </summary>
    Public Const RI_BootLoaderIDLength As Integer = 5
    Public Const RI_380 As Integer = 380
    Public Const RI_381 As Integer = 381
    Public Const RI_382 As Integer = 382
    Public Const RI_383 As Integer = 383
    Public Const RI_384 As Integer = 384
    Public Const RI_385 As Integer = 385
    Public Const RI_386 As Integer = 386
    Public Const RI_387 As Integer = 387
    Public Const RI_388 As Integer = 388
    Public Const RI_389 As Integer = 389
    Public Const RI_390 As Integer = 390 'Used in CalibrationValues.Read. pointer for Unit0Cal1From etc.
    Public Const RI_391 As Integer = 391
    Public Const RI_392 As Integer = 392
    Public Const RI_393 As Integer = 393
    Public Const RI_394 As Integer = 394
    Public Const RI_395 As Integer = 395
    Public Const RI_396 As Integer = 396
    Public Const RI_397 As Integer = 397
    Public Const RI_398 As Integer = 398
    Public Const RI_399 As Integer = 399
    ''' <summary>
    ''' These fill 408 to 415, between the counter pairs ending at 407 and the access-request block
    ''' at 416.
    ''' </summary>
    Public Const RI_408 As Integer = 408
    Public Const RI_409 As Integer = 409
    Public Const RI_410 As Integer = 410
    Public Const RI_411 As Integer = 411
    Public Const RI_412 As Integer = 412
    Public Const RI_413 As Integer = 413
    Public Const RI_414 As Integer = 414
    Public Const RI_415 As Integer = 415 'Used in application check password
    ''' <summary>
    ''' Covers four consecutive indexes, 416 to 419: RI_RequestAccessLevel, then RI_AccessKey1 to
    ''' RI_AccessKey3. MaxPT1000Temp takes 420, so this block cannot grow without overlapping it.
    ''' </summary>
    Public Const RI_RequestAccess_Length As Integer = 4
    Public Const RI_RequestAccessLevel As Integer = 416
    Public Const RI_AccessKey1 As Integer = 417
    Public Const RI_AccessKey2 As Integer = 418
    Public Const RI_AccessKey3 As Integer = 419
    ''' <summary>
    ''' Indexes 425 to 499 follow NrOfFlashes at 424 and run up to the access registers at 500.
    ''' </summary>
    Public Const RI_425 As Integer = 425
    Public Const RI_426 As Integer = 426
    Public Const RI_427 As Integer = 427
    Public Const RI_428 As Integer = 428
    Public Const RI_429 As Integer = 429
    Public Const RI_430 As Integer = 430
    Public Const RI_431 As Integer = 431
    Public Const RI_432 As Integer = 432
    Public Const RI_433 As Integer = 433
    Public Const RI_434 As Integer = 434
    Public Const RI_435 As Integer = 435
    Public Const RI_436 As Integer = 436
    Public Const RI_437 As Integer = 437
    Public Const RI_438 As Integer = 438
    Public Const RI_439 As Integer = 439
    Public Const RI_440 As Integer = 440
    Public Const RI_441 As Integer = 441
    Public Const RI_442 As Integer = 442
    Public Const RI_443 As Integer = 443
    Public Const RI_444 As Integer = 444
    Public Const RI_445 As Integer = 445
    Public Const RI_446 As Integer = 446
    Public Const RI_447 As Integer = 447
    Public Const RI_448 As Integer = 448
    Public Const RI_449 As Integer = 449
    Public Const RI_450 As Integer = 450
    Public Const RI_451 As Integer = 451
    Public Const RI_452 As Integer = 452
    Public Const RI_453 As Integer = 453
    Public Const RI_454 As Integer = 454
    Public Const RI_455 As Integer = 455
    Public Const RI_456 As Integer = 456
    Public Const RI_457 As Integer = 457
    Public Const RI_458 As Integer = 458
    Public Const RI_459 As Integer = 459
    Public Const RI_460 As Integer = 460
    Public Const RI_461 As Integer = 461
    Public Const RI_462 As Integer = 462
    Public Const RI_463 As Integer = 463
    Public Const RI_464 As Integer = 464
    Public Const RI_465 As Integer = 465
    Public Const RI_466 As Integer = 466
    Public Const RI_467 As Integer = 467
    Public Const RI_468 As Integer = 468
    Public Const RI_469 As Integer = 469
    Public Const RI_470 As Integer = 470
    Public Const RI_471 As Integer = 471
    Public Const RI_472 As Integer = 472
    Public Const RI_473 As Integer = 473
    Public Const RI_474 As Integer = 474
    Public Const RI_475 As Integer = 475
    Public Const RI_476 As Integer = 476
    Public Const RI_477 As Integer = 477
    Public Const RI_478 As Integer = 478
    Public Const RI_479 As Integer = 479
    Public Const RI_480 As Integer = 480
    Public Const RI_481 As Integer = 481
    Public Const RI_482 As Integer = 482
    Public Const RI_483 As Integer = 483
    Public Const RI_484 As Integer = 484
    Public Const RI_485 As Integer = 485
    Public Const RI_486 As Integer = 486
    Public Const RI_487 As Integer = 487
    Public Const RI_488 As Integer = 488
    Public Const RI_489 As Integer = 489
    Public Const RI_490 As Integer = 490
    Public Const RI_491 As Integer = 491
    Public Const RI_492 As Integer = 492
    Public Const RI_493 As Integer = 493
    Public Const RI_494 As Integer = 494
    Public Const RI_495 As Integer = 495
    Public Const RI_496 As Integer = 496
    Public Const RI_497 As Integer = 497
    Public Const RI_498 As Integer = 498
    Public Const RI_499 As Integer = 499
    ''' <summary>
    ''' Registers 504 and 505 repeat the ACCESSROOT and ACCESSRESELLER pointers, while 500 to 503
    ''' have only RegisterValue names.
    ''' </summary>
    Public Const RI_504 As Integer = 504
    Public Const RI_505 As Integer = 505
    Public Const RI_506 As Integer = 506
    Public Const RI_507 As Integer = 507
    Public Const RI_508 As Integer = 508
    Public Const RI_509 As Integer = 509
    ''' <summary>
    ''' Unlike the RI_ names ending in Length, their values 510 and 511 continue the index sequence
    ''' and are the last two indexes below ModbusArrayLength.
    ''' </summary>
    Public Const UnitModbusOffset As Integer = 510
    Public Const UnitModbusLength As Integer = 511
    ''' <summary>
    ''' RI_ModbusAccess equals ModbusArrayLength, and a range of RI_ModbusAccessLength registers
    ''' starting there runs from 512 to 767, entirely past the 0 to 511 indexes of a
    ''' ModbusArrayLength-sized buffer.
    ''' </summary>
    Public Const RI_ModbusAccessLength As Integer = 256
    Public Const RI_ModbusAccess As Integer = 512
End Module

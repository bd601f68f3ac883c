Imports Draviro.Enums
Imports Draviro.D2XX_Unit_NET

Public Module FT232_functions
    Public Com_Port As IO.Ports.SerialPort = Nothing

    ''' <summary>
    ''' Rebuilds FT_Available_Ports on each call. Every adapter is opened only long enough to read
    ''' its COM number and is then closed, so the serial port can open it later. Adapters that fail
    ''' either step are left out.
    ''' </summary>
    Public Function GetFTPorts()
        FT_Available_Ports.Clear()

        Dim FT_Info As String = vbNullChar
        Dim FT_Numdevs As Integer
        Dim k As Integer = 0
        Dim ComPortNumber As Integer

        Try
            FT_Status = FT_GetNumberOfDevices(FT_Numdevs, FT_Info, FT_LIST_NUMBER_ONLY)
        Catch ex As DllNotFoundException
            MsgBox("The FTDI driver is possibly not (correctly) installed. Try to connect the sensor before starting this application. If that doesn't work, maybe you can download the driver from https://www.ftdichip.com/Drivers/D2XX.htm. The system message is:" & ex.Message)
            Application.Exit()
        End Try

        If (FT_Status = FT_OK) And (FT_Numdevs > 0) Then
            For k = 0 To FT_Numdevs - 1
                FT_Status = FT_OpenByIndex(k, FT_Handle)
                If FT_Status = FT_OK Then
                    FT_Status = FT_GetComPortNumber(FT_Handle, ComPortNumber)
                    If (FT_Status = FT_OK) Then
                        FT_Available_Ports.Add(New FT_device With {.FT_Index = k, .Comportnr = ComPortNumber, .ComportName = "COM" & ComPortNumber.ToString()})
                    End If
                    FT_Status = FT_Close(FT_Handle)
                End If
            Next
        End If
    End Function
    ''' <summary>
    ''' Returns True only when a sensor sent a 69-byte reply with a valid CRC, its type is a
    ''' PossibleBootloaderTypes value and its OEM is TORSAREL. Finding the LCD is optional.
    ''' </summary>
    Public Function InitLCD_Sensor() As Boolean
        Menu.Com_InfoMessage.Text = TranslateMessage("message063")
        Menu.Com_InfoMessage.Refresh()
        Dim ReadLcdArray() As Byte = {&H2, &H64, &H1}    'for a (green) LCD request 1, read all data
        Dim ReadPasswordArray() As Byte = {&H2, &H64, &H2}      'for a (green) LCD request 2, read password
        Dim ReadSensorArray() As Byte = {&H1, &H64, &H1}        'for a (blue) sensor request 1, read all data
        Dim IsCRCok As Boolean
        'klc message = 07 64 01 00 00 00 00 46 01 00 01 00 01 00 00 00 00 00 00 00 00 00 00 00 00 00 01 00 c8 01 bc 02 c8 00 0a 00 64 00 c8 00 00 00 00 00 00 01 01 00 02 02 02 02 02 02 02 02 02 02 03 00 00 00 00 f2 00 60 12 
        'sensor message = 06 64 01 44 00 43 00 42 01 00 01 00 01 00 00 00 00 00 00 00 00 00 00 00 00 00 00 00 64 00 14 01 2c 00 88 03 64 00 00 00 00 00 00 00 00 00 02 04 06 00 00 00 00 08 00 00 00 02 13 88 

        'First set the global variables SensorType, SensorUnits and sensorOEM to zero in order to be able to scan if it has been initialised in the end
        Globals.SensorType = 0
        ' 0 is not a PossibleBootloaderTypes value, so if no sensor answers in this run the check
        ' after the loop returns False.
        Globals.SensorUnitsBits = 0
        Globals.SensorOEM = 0
        ' Power-cycles the adapter with 1000 ms off before opening the port at 57600 8N1.
        If (FT232_Toggle_Power(1000)) Then
            Com_Port = My.Computer.Ports.OpenSerialPort(FT_Selected_Port.ComportName)
            Com_Port.BaudRate = 57600
            Com_Port.Parity = IO.Ports.Parity.None
            Com_Port.StopBits = IO.Ports.StopBits.One
            Com_Port.DataBits = 8
            Com_Port.Handshake = IO.Ports.Handshake.None
            Com_Port.ReadTimeout = 200
            Sleep(100)
            Globals.FoundLCD = False
            Dim LCDresponse() As byte
            Dim SensorResponse() As byte
            Dim ReadCounter As integer = 0
            Dim SensorFound As Boolean = False
            'Try to read the sensor and LCD 5 times. Stop when both are found or after 5 tries
            ReadCounter = 1
            ' Runs at most five rounds. Each round queries only the device that has not been found
            ' yet.
            Do While ReadCounter <= 5 And (Not Globals.FoundLCD Or Not SensorFound)
                if Not Globals.FoundLCD Then
                    LCDresponse = PerformModbusRequest(ReadLcdArray, IsCRCok)
                    If LCDresponse.Length = 69 And IsCRCok Then 'sensor message is always 69 byte long. taldetec message is variable length
                        ' This call overwrites IsCRCok, so the LCD counts as found only if both
                        ' the read-all reply and the password reply have valid CRCs.
                        If PerformModbusRequest(ReadPasswordArray, IsCRCok).Length > 4 And IsCRCok Then
                            'We know for sure that the LCD is there, so stop trying to find it and do the rest of the setup
                            Globals.FoundLCD = True
                            For Each KnownDevice As Device In Constants.KnownDevices
                                ' If no known device matches, ActiveLCDDevice keeps its previous
                                ' value.
                                If KnownDevice.BootloaderType = LCDresponse(51) Then Globals.ActiveLCDDevice = KnownDevice
                            Next
                        End If
                    End If
                end if
                if not SensorFound then
                    'Read the sensor
                    SensorResponse = PerformModbusRequest(ReadSensorArray, IsCRCok)
                    If SensorResponse.Length = 69 And IsCRCok Then 'sensor message is always 69 byte long. taldetec message is variable length
                        SensorFound = True
                        Menu.Com_InfoMessage.Text = TranslateMessage("message064")
                        Menu.Com_InfoMessage.Refresh()
                        Globals.SensorType = SensorResponse(51)
                        For Each KnownDevice As Device In Constants.KnownDevices
                            If KnownDevice.BootloaderType = Globals.SensorType Then Globals.ActiveSensorDevice = KnownDevice
                        Next
                        ' Two-byte values are low byte first. For example, byte 11 = &H2C and byte
                        ' 12 = &H01 give 300.
                        Globals.SensorUnit0MinValue = SensorResponse(11) + 256 * SensorResponse(12)
                        Globals.SensorUnit0MaxValue = SensorResponse(13) + 256 * SensorResponse(14)
                        Globals.SensorUnitsBits = SensorResponse(15) + 256 * SensorResponse(16)
                        Globals.SensorOEM = SensorResponse(3)
                        'Read the COM settings
                        Menu.Comm.BaudRate = (SensorResponse(60) + SensorResponse(61) * 256) * 10
                        Menu.Comm.ModbusAddress = SensorResponse(59)
                        Menu.Comm.Parity = SensorResponse(62)
                    End If
                end if
                ReadCounter += 1
            Loop
            If (ReadCounter > 5) And (Not SensorFound) Then 'Nothing found. Close the comm port and reset values
                Com_Port.Close()
                Globals.ActiveSensorDevice = Constants.device_None
                Return False
            End If
        End If
        ' No port was ever opened when the first power toggle failed.
        If Com_Port IsNot Nothing Then Com_Port.Close()
        ' Also rejects a reply whose byte 51 is not a known type.
        If Not [Enum].IsDefined(GetType(PossibleBootloaderTypes), Globals.SensorType) Then Return False
        If Globals.SensorOEM <> OEMNumber.TORSAREL Then
            Menu.Com_InfoMessage.Text = Nothing
            Menu.Com_InfoMessage.Refresh()
            Return False
        End If

        ' Leaves the sensor-found message on screen for two seconds before clearing it.
        Sleep(2000)
        Menu.Com_InfoMessage.Text = Nothing
        Menu.Com_InfoMessage.Refresh()

        Return True
    End Function

    ''' <summary>
    ''' Differs from FT232_Switch_ON only in the mask byte. The adapter is closed again whether
    ''' SetBitMode succeeds or not.
    ''' </summary>
    Public Function FT232_Switch_OFF() As Boolean
        FT232_Open_ByIndex()
        FT_Status = FT_SetBitMode(FT_Handle, &HF8, &H20)
        If FT_Status <> FT_OK Then
            DialogMessage(vbOKOnly, "message016")
            FT_Close(FT_Handle)
            Return False
        Else
            FT232_Close()
            Return True
        End If
    End Function
    Public Function FT232_Switch_ON() As Boolean
        FT232_Open_ByIndex()
        FT_Status = FT_SetBitMode(FT_Handle, &HF0, &H20)
        If FT_Status <> FT_OK Then
            DialogMessage(vbOKOnly, "message017")
            FT_Close(FT_Handle)
            Return False
        Else
            FT232_Close()
            Return True
        End If
    End Function
    ''' <summary>
    ''' Returns True only when switching off, waiting and switching on all succeed. If switching off
    ''' fails, no switch-on is attempted.
    ''' </summary>
    Public Function FT232_Toggle_Power(OffTimeInMilliSeconds As Integer) As Boolean
        If FT232_Switch_OFF() Then
            Sleep(OffTimeInMilliSeconds)
            If FT232_Switch_ON() Then Return True
        End If
        Return False
    End Function
    Public Function FT232_Open_ByIndex() As Boolean
        FT_Status = FT_OpenByIndex(FT_Selected_Port.FT_Index, FT_Handle)
        If FT_Status <> FT_OK Then
            DialogMessage(vbOKOnly, "message004")
            Return False
        Else
            Return True
        End If
    End Function
    Public Function FT232_Close() As Boolean
        FT_Status = FT_Close(FT_Handle)
        If FT_Status <> FT_OK Then
            DialogMessage(vbOKOnly, "message018")
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Modbus CRC-16: starts at &amp;HFFFF and processes bits LSB first with the reflected
    ''' polynomial &amp;HA001. ArrayLength is a Byte, so at most 255 bytes are covered, and CByte of
    ''' a larger length throws OverflowException.
    ''' </summary>
    Public Function CRC_16(ByVal ByteArray() As Byte, ByVal ArrayLength As Byte) As UInt16
        Dim ByteCounter As Integer
        Dim BitCounter As Integer

        CRC_16 = &HFFFF
        For ByteCounter = 0 To ArrayLength - 1
            CRC_16 = CRC_16 Xor ByteArray(ByteCounter)
            For BitCounter = 1 To 8
                If (CRC_16 And &H1) Then
                    CRC_16 = CRC_16 >> 1
                    CRC_16 = CRC_16 Xor CRCPolynomial
                Else
                    CRC_16 = CRC_16 >> 1
                End If
            Next
        Next
    End Function


    Public Function PerformModbusRequest(RequestString() As Byte, ByRef CRC_OK As Boolean) As Byte()
        Dim CRC_Value As UInt16 = CRC_16(RequestString, CByte(RequestString.Length))
        Dim FullRequestString(RequestString.Length + 1) As Byte

        'Make a new array with the CRC added at the end
        Call RequestString.CopyTo(FullRequestString, 0)
        ' Modbus RTU sends the CRC low byte first. For example, CRC &H1234 is sent as &H34 then
        ' &H12.
        FullRequestString(RequestString.Length) = CByte(CRC_Value Mod 256)
        FullRequestString(RequestString.Length + 1) = CByte(CRC_Value \ 256)

        'Write the data with CRC to the comm port
        Com_Port.Write(FullRequestString, 0, FullRequestString.Length)
        Return ReadComPort(CRC_OK)
    End Function
    ''' <summary>
    ''' Reads until 255 bytes, the most CRC_16 covers, have arrived or a 100 ms gap occurs. The
    ''' timeout is the normal end of a frame. The 100 ms ReadTimeout stays in force for later reads.
    ''' </summary>
    Public Function ReadComPort(ByRef CRC_OK As Boolean) As Byte() 'Everything returned if the CRC is OK or not
        Dim Comresponse(254) As Byte
        Dim BytesCount As Integer
        Dim BytesRead As Integer
        Dim TotalBytes As Integer
        Dim Bytestoread As Integer = 255

        CRC_OK = False
        Com_Port.ReadTimeout = 100
        Try
            Do
                BytesRead = Com_Port.Read(Comresponse, TotalBytes, Bytestoread)
                TotalBytes += BytesRead
                Bytestoread -= BytesRead
                BytesCount += BytesRead
            Loop Until Bytestoread <= 0
        Catch e As TimeoutException
            ' Trims the buffer to the bytes actually received. When nothing arrived, this leaves
            ' an empty array and CRC_OK stays False.
            ReDim Preserve Comresponse(BytesCount - 1)
        End Try
        'Comresponse contains the data and CRC. If the CRC = 0 then the full data block has been received without errors. 
        If (Comresponse.Length > 0) AndAlso (CRC_16(Comresponse, CByte(Comresponse.Length)) = &H0) Then CRC_OK = True
        Return Comresponse
    End Function
    ''' <summary>
    ''' Sends a Modbus function 3 request for NrOfRegisters registers starting at StartRegister.
    ''' Start and count are sent high byte first. Returns the register bytes, or an all-zero array
    ''' when the CRC fails or the reply is too short.
    ''' </summary>
    Public Function RequestData(StartRegister As UInt16, NrOfRegisters As Byte, ByRef CRC_OK As Boolean) As Byte()
        Dim ReadRequest(5) As Byte
        Dim RegisterIndex As Integer
        Dim Comresponse(0 To (2 * NrOfRegisters - 1)) As Byte
        Dim ModbusDataArray As Byte()
        ReadRequest(0) = Globals.ModBusArray(Constants.MODBUSAddress.Pointer).AsUShort
        ReadRequest(1) = &H3
        ReadRequest(2) = CByte(StartRegister \ &H100)
        ReadRequest(3) = CByte(StartRegister Mod &H100)
        ' NrOfRegisters is a Byte, so this byte is always 0.
        ReadRequest(4) = CByte(NrOfRegisters \ &H100)
        ReadRequest(5) = CByte(NrOfRegisters Mod &H100)
        ModbusDataArray = PerformModbusRequest(ReadRequest, CRC_OK)
        ' A shorter reply, such as an exception reply, holds no register data.
        If ModbusDataArray.Length < 5 + 2 * NrOfRegisters Then CRC_OK = False
        If CRC_OK Then
            For RegisterIndex = 0 To (NrOfRegisters - 1)
                ' Reply data starts at offset 3, after the address, function and byte count. Each
                ' register is high byte first, so &H01 &H2C gives 300.
                Globals.ModBusArray(StartRegister + RegisterIndex).AsUShort = CUShort(ModbusDataArray(4 + (RegisterIndex * 2)) + &H100 * ModbusDataArray(3 + (RegisterIndex * 2)))
            Next
            Array.Copy(ModbusDataArray, 3, Comresponse, 0, 2 * NrOfRegisters)
        End If
        Return Comresponse
    End Function
End Module

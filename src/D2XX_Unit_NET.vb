''' <summary>
''' The FTDI D2XX driver (FTD2XX.DLL): lists the adapters, gives their COM port numbers and drives the
''' CBUS pins that power the sensor.
''' </summary>
Public Module D2XX_Unit_NET
    ''' <summary>
    ''' The first argument is ByRef so the driver can write the device count into it when dwFlags is
    ''' FT_LIST_NUMBER_ONLY.
    ''' </summary>
    Public Declare Function FT_GetNumberOfDevices Lib "FTD2XX.DLL" Alias "FT_ListDevices" (ByRef arg1 As Integer, ByVal arg2 As String, ByVal dwFlags As Integer) As Integer
    ''' <summary>
    ''' This uses the same FT_ListDevices entry point as FT_GetNumberOfDevices, but arg1 goes by
    ''' value so it can carry a device index, and the result comes back through the string in arg2.
    ''' </summary>
    Public Declare Function FT_GetDeviceString Lib "FTD2XX.DLL" Alias "FT_ListDevices" (ByVal arg1 As Integer, ByVal arg2 As String, ByVal dwFlags As Integer) As Integer
    ''' <summary>
    ''' The handle comes back through lngHandle, and every later call in this module takes that
    ''' handle.
    ''' </summary>
    Public Declare Function FT_OpenByIndex Lib "FTD2XX.DLL" Alias "FT_Open" (ByVal intDeviceNumber As Integer, ByRef lngHandle As Integer) As Integer
    ''' <summary>
    ''' With arg2 set to FT_OPEN_BY_DESCRIPTION, arg1 is matched against the device description.
    ''' </summary>
    Public Declare Function FT_OpenByDescription Lib "FTD2XX.DLL" Alias "FT_OpenEx" (ByVal arg1 As String, ByVal arg2 As Integer, ByRef lngHandle As Integer) As Integer
    Public Declare Function FT_Close Lib "FTD2XX.DLL" (ByVal lngHandle As Integer) As Integer
    Public Declare Function FT_ResetDevice Lib "FTD2XX.DLL" (ByVal lngHandle As Integer) As Integer
    Public Declare Function FT_Purge Lib "FTD2XX.DLL" (ByVal lngHandle As Integer, ByVal lngMask As Integer) As Integer
    Public Declare Function FT_SetBaudRate Lib "FTD2XX.DLL" (ByVal lngHandle As Integer, ByVal lngBaudRate As Integer) As Integer
    Public Declare Function FT_SetDataCharacteristics Lib "FTD2XX.DLL" (ByVal lngHandle As Integer, ByVal byWordLength As Byte, ByVal byStopBits As Byte, ByVal byParity As Byte) As Integer
    Public Declare Function FT_SetFlowControl Lib "FTD2XX.DLL" (ByVal lngHandle As Integer, ByVal intFlowControl As Short, ByVal bXon As Byte, ByVal bXoff As Byte) As Integer
    Public Declare Function FT_SetBitMode Lib "FTD2XX.DLL" (ByVal lngHandle As Integer, ByVal byMask As Byte, ByVal byEnable As Byte) As Integer
    Public Declare Function FT_GetComPortNumber Lib "FTD2XX.DLL" (ByVal lngHandle As Integer, ByRef lplComPortNumber As Integer) As Integer

    ''' <summary>
    ''' Each declared function returns a status, and only FT_OK (0) means success.
    ''' </summary>
    Public Const FT_OK As Integer = 0
    ''' <summary>
    ''' Written as hex, this literal sets the top bit, so as an Integer it is negative; the driver
    ''' still receives the same 32 bits.
    ''' </summary>
    Public Const FT_LIST_NUMBER_ONLY As Integer = &H80000000
    Public Const FT_OPEN_BY_DESCRIPTION As Integer = 2
    Public Const FT_PURGE_RX As Integer = 1
    ''' <summary>
    ''' The purge masks are separate bits, so Or-ing them (3) clears both buffers in one FT_Purge
    ''' call.
    ''' </summary>
    Public Const FT_PURGE_TX As Integer = 2
    Public Const FT_DATA_BITS_8 As Byte = 8
    Public Const FT_STOP_BITS_1 As Byte = 0
    Public Const FT_PARITY_NONE As Byte = 0
    Public Const FT_FLOW_NONE As Short = 0

    Public FT_Status As Integer
    ''' <summary>
    ''' There is a single module-wide handle, so opening another device through it replaces the
    ''' earlier handle.
    ''' </summary>
    Public FT_Handle As Integer
    Public FT_Available_Ports As New List(Of FT_device)
    ''' <summary>
    ''' This is set when the chosen COM port name matches an entry of FT_Available_Ports; with no
    ''' match it keeps its earlier value.
    ''' </summary>
    Public FT_Selected_Port As FT_device
    Public FT_Serial_Number As String
    Public FT_Description As String
End Module

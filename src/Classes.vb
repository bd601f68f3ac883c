' Plain data holders with no logic of their own, filled and read by the FTDI and Modbus routines.
Imports Draviro.Enums

Public Class Device
    Public Property Devicename As String
    Public Property DeviceType As Devicetype
    ''' <summary>
    ''' InitLCD_Sensor compares this with byte 51 of a 69-byte reply to choose the active sensor or
    ''' LCD from Constants.KnownDevices.
    ''' </summary>
    Public Property BootloaderType As PossibleBootloaderTypes
    Public Property DesiredFirmwareVersion As String
    Public Property FirmwareNameFilter As String
    Public Property Password As String
End Class
Public Class ObjectTextPair
    Public Property Text As String
    Public Property Value As Object
End Class
Public Class NameValuePair
    Public Property Name As String
    Public Property Value As Integer
End Class
Public Class Request
    Public Property RequestType As RequestTypeEnum
    Public Property StartAddress As UInt16
    Public Property Length_Value As Integer
End Class
Public Class RegisterValue
    Public Property Pointer As Integer
    Public Property IsNumeric As Boolean
    Public Property MinValue As Double
    Public Property MaxValue As Double
    Public Property Factor As Single
    Public Property Precision As Integer
    Public Property Unit As String
End Class
Public Class KnownRequest
    Public Property RequestType As RequestTypeEnum
    Public Property StartAddress As UInt16
    Public Property Length_Value As Integer
    Public Property Answered As Boolean = False
End Class
Public Class FT_device

    ''' <summary>
    ''' GetFTPorts passes this index to FT_OpenByIndex and adds an entry only when the COM number is
    ''' read, so COM number 3 gives ComportName "COM3".
    ''' </summary>
    Public Property FT_Index As Integer
    Public Property Comportnr As Integer
    Public Property ComportName As String

End Class

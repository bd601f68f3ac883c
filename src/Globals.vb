''' <summary>
''' The program's shared state: the local copy of the sensor's registers, the request queue, the
''' units read from the sensor and the state of the connection, the chart and the log file.
''' </summary>
Public Module Globals
    ''' <summary>
    ''' Registers 0 to 511, the access words from 512 and the unit records at the address held in
    ''' register 510, all by their Modbus address.
    ''' </summary>
    Public ModBusArray(65535) As ModBusRegister
    Public ModbusQueue As New Queue(Of Request)
    Public KnownRequestList As New List(Of KnownRequest)

    Public SensorUnits As New List(Of RegisterValue)
    Public SensorUnitsAvailable As New List(Of NameValuePair)
    Public SensorUnitsOffsetPointer(15) As Integer
    Public SensorUnitsIsBasedOnUnitNr(15) As Integer
    Public SensorUnitNrIsAvailable(15) As Boolean
    Public SensorCalibrationUnits(2) As String
    Public CurrentUnit As RegisterValue
    Public CurrentUnitNumber As Integer
    Public CurrentBasedonUnitNumber As Integer

    Public SensorType As Byte
    Public SensorOEM As Byte
    Public SensorUnitsBits As Integer
    Public SensorUnit0MinValue As Integer
    Public SensorUnit0MaxValue As Integer
    Public Sensorversion As String = ""
    Public ActiveSensorDevice As Device = Constants.device_None
    Public ActiveLCDDevice As Device = Constants.device_None
    Public FoundLCD As Boolean

    Public CommConnected As Boolean
    Public CommErrors As Integer
    Public PreviousAccessLevel As Integer
    Public RequestStartAddress As Integer
    Public RequestNrOfAddresses As Integer
    Public RequestIsForChart As Boolean
    Public StartupSequence As Boolean
    Public ParametersTabHoldEvents As Boolean
    Public MeasureTabHoldEvents As Boolean
    Public GraphTimerNextMeasurement As Long

    Public LogFileIsOpen As Boolean
    Public LogFileWriter As IO.StreamWriter

    Public ViewsettingsBits As New BitArray(16)
    Public ViewsettingsBitsF As New BitArray(16)
    ''' <summary>
    ''' The calibration table as last read from the sensor, rows 1 to 10.
    ''' </summary>
    Public CalMirrorTable(MaxNumberOfCalibrationPoints) As CalibrationPoint

    Public XMLData As New MSXML2.DOMDocument60
    Public XMLTranslate As New Xml.XmlDocument
    ''' <summary>
    ''' The folder shipped beside the program, holding the translation file and the help pages.
    ''' </summary>
    Public ResourcesPath As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "Resources") & IO.Path.DirectorySeparatorChar
    Public XMLTranslateLocation As String = ResourcesPath & "Translations.xml"

    Public Structure CalibrationPoint
        Public FromValue As String
        Public ToValue As String
    End Structure

    Public Enum EXPERT_SensorEnum As Byte
        EXPERT_IPF = 67 'reflection, with the 50 % point
        EXPERT_SC = 68 'NTU scatter, with the NTU references and the overexposure flag
    End Enum

    Sub New()
        For i As Integer = 0 To ModBusArray.Length - 1
            ModBusArray(i) = New ModBusRegister
        Next
    End Sub

    Public Sub Sleep(Milliseconds As Integer)
        Threading.Thread.Sleep(Milliseconds)
    End Sub
End Module

''' <summary>
''' One register: AsShort and AsUShort are two views of the same 16 bits. ReadAccess and WriteAccess
''' are the levels register 7 must reach, Writeable whether the sensor takes writes at all.
''' </summary>
Public Class ModBusRegister
    Private Bits As UShort
    Public Property ReadAccess As Integer
    Public Property WriteAccess As Integer
    Public Property Writeable As Boolean

    Public Property AsUShort As UShort
        Get
            Return Bits
        End Get
        Set(value As UShort)
            Bits = value
        End Set
    End Property

    Public Property AsShort As Short
        Get
            Return BitConverter.ToInt16(BitConverter.GetBytes(Bits), 0)
        End Get
        Set(value As Short)
            Bits = BitConverter.ToUInt16(BitConverter.GetBytes(value), 0)
        End Set
    End Property
End Class

Public Class Enums
    ''' <summary>
    ''' InitLCD_Sensor compares this with byte 3 of the sensor reply and accepts only TORSAREL.
    ''' </summary>
    Public Enum OEMNumber As Byte
        TORSAREL = 0
        Taldetec = 1
    End Enum
    Public Enum Devicetype
        Sensor
        LCD
        None
    End Enum
    ''' <summary>
    ''' Compared with byte 51 of the 69-byte read-all reply. A sensor type that is not defined here
    ''' makes InitLCD_Sensor return False.
    ''' </summary>
    Public Enum PossibleBootloaderTypes As Byte
        Transmission = 66
        Reflection = 67
        NTU = 68
        LCD = 76
    End Enum
    Public Enum RequestTypeEnum
        Read
        Write
    End Enum
    Public Enum AccessLevelValue
        Free
        Customer
        Service
        Reseller
        Manufacturer
    End Enum
    ''' <summary>
    ''' Members are bit positions, so Extra_Digit is bit 0 and Noise_Filtering is bit 1.
    ''' </summary>
    Public Enum Viewsettingsbits As Byte
        Extra_Digit 'True = extra digit after decimal point in NTU, Transmissa and Reflectance mode
        Noise_Filtering 'True = noise filtering on, False = noise filtering off
        Bit2
        Bit3
        Bit4
        Bit5
        Bit6
        Bit7
        Bit8
        Bit9
        Bit10
        Bit11
        Bit12
        Bit13
        Bit14
        Bit15
    End Enum
    Public Enum ParityValue
        None
        Odd
        Even
        Mark
        Space
    End Enum

    ''' <summary>
    ''' Rates are stored divided by 10, so 57600 baud is 5760, which is the form bytes 60-61 of the
    ''' sensor reply use.
    ''' </summary>
    Public Enum BaudRateValue
        Baud1200 = 120
        Baud2400 = 240
        Baud4800 = 480
        Baud9600 = 960
        Baud19200 = 1920
        Baud38400 = 3840
        Baud57600 = 5760
    End Enum

    Public Enum SwitchFunctionValue
        Closer
        Opener
    End Enum
    Public Enum CurrentLoopModeValue
        Mode_0_20mA
        Mode_4_20mA
    End Enum

End Class

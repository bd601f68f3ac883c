Imports System.IO.Ports
Imports System.Threading

''' <summary>
''' Modbus RTU master on the serial port. RequestData (function 3) and WriteRegister (function 6)
''' return at once; the exchange runs on a worker thread, and RequestStatus turns Done when
''' RequestResult, Message and RegisterArray hold its outcome.
''' </summary>
Public Class MODBusManager
    ''' <summary>
    ''' The worker thread sets Done, so callers poll this property rather than wait on the call.
    ''' </summary>
    Public Enum RequestStatusValue
        Idle
        Busy
        Done
    End Enum
    Public Enum RequestResultValue
        ReadOK
        WriteOK
        NoAnswer
        CRCError
        ExceptionReply
        PortError
    End Enum

    Public Property PortName As String
    ''' <summary>
    ''' These settings are read only when OpenPort builds the SerialPort, so changes take effect at
    ''' the next OpenPort.
    ''' </summary>
    Public Property BaudRate As Integer = 19200
    Public Property DataBits As Integer = 8
    Public Property StopBits As StopBits = StopBits.One
    Public Property Parity As Parity = Parity.None
    Public Property ModbusAddress As Integer = 1

    Public Property RequestStatus As RequestStatusValue = RequestStatusValue.Idle
    Public Property RequestResult As RequestResultValue
    Public Property Message As String = ""
    ''' <summary>
    ''' This is replaced only on ReadOK; after any other result it still holds the previous read.
    ''' </summary>
    Public Property RegisterArray As UShort() = {}

    Private Port As SerialPort

    Public Function OpenPort() As Boolean
        Try
            Port = New SerialPort(PortName, BaudRate, Parity, DataBits, StopBits)
            ' A silence longer than 100 ms ends the read loop in Exchange, and that is also how a
            ' short reply is detected.
            Port.ReadTimeout = 100
            Port.Open()
        Catch ex As Exception
            Message = ex.Message
            Return False
        End Try
        RequestStatus = RequestStatusValue.Idle
        Return True
    End Function

    Public Sub ClosePort()
        If Port IsNot Nothing AndAlso Port.IsOpen Then Port.Close()
    End Sub

    Public Sub RequestData(StartAddress As Integer, NrOfRegisters As Integer)
        ' Start and count are sent high byte first, e.g. start 512 with 2 registers gives 2, 0, 0,
        ' 2. The reply is address, function, byte count, 2n data bytes and two CRC bytes, so 2
        ' registers expect 9 bytes.
        Start({ModbusAddress, 3, StartAddress \ 256, StartAddress Mod 256, NrOfRegisters \ 256, NrOfRegisters Mod 256}, 5 + 2 * NrOfRegisters)
    End Sub

    Public Sub WriteRegister(Address As Integer, Value As UShort)
        ' A function 6 reply echoes the 8-byte request.
        Start({ModbusAddress, 6, Address \ 256, Address Mod 256, Value \ 256, Value Mod 256}, 8)
    End Sub

    Private Sub Start(Request As Integer(), AnswerLength As Integer)
        RequestStatus = RequestStatusValue.Busy
        Dim Frame(Request.Length + 1) As Byte
        For i As Integer = 0 To Request.Length - 1
            Frame(i) = CByte(Request(i))
        Next
        ' The CRC covers only the request bytes and is appended low byte first.
        Dim CRC As UInt16 = CRC_16(Frame, CByte(Request.Length))
        Frame(Request.Length) = CByte(CRC Mod 256)
        Frame(Request.Length + 1) = CByte(CRC \ 256)
        ' RequestStatus is already Busy before the worker starts, so a poller never sees the
        ' previous Done once this call returns.
        ThreadPool.QueueUserWorkItem(Sub() Exchange(Frame, AnswerLength))
    End Sub

    ''' <summary>
    ''' Sends the frame and reads until the expected length, an exception reply of five bytes, or a
    ''' gap of the port's read timeout.
    ''' </summary>
    Private Sub Exchange(Frame As Byte(), AnswerLength As Integer)
        Dim Answer(AnswerLength - 1) As Byte
        Dim Count As Integer = 0
        Try
            ' Bytes left over from an earlier reply are dropped so they are not counted as part of
            ' this answer.
            Port.DiscardInBuffer()
            Port.Write(Frame, 0, Frame.Length)
            ' An exception reply sets bit 7 of the function byte and is only 5 bytes long, so
            ' reading stops there instead of waiting for the timeout.
            Do While Count < AnswerLength And Not (Count >= 5 AndAlso (Answer(1) And &H80) <> 0)
                Count += Port.Read(Answer, Count, AnswerLength - Count)
            Loop
        Catch ex As TimeoutException
        Catch ex As Exception
            Finish(RequestResultValue.PortError, ex.Message)
            Return
        End Try
        Dim Received As String = BitConverter.ToString(Answer, 0, Count)
        If Count = 0 Then
            Finish(RequestResultValue.NoAnswer, "no answer")
        ElseIf Count < 5 OrElse CRC_16(Answer, CByte(Count)) <> 0 Then
            Finish(RequestResultValue.CRCError, Received)
        ElseIf (Answer(1) And &H80) <> 0 Then
            Finish(RequestResultValue.ExceptionReply, Received)
        ElseIf Frame(1) = 6 Then
            Finish(RequestResultValue.WriteOK, Received)
        Else
            ' The register count comes from the expected length, e.g. (9 - 5) \ 2 = 2. Data starts
            ' at byte 3, high byte first.
            Dim Registers((AnswerLength - 5) \ 2 - 1) As UShort
            For i As Integer = 0 To Registers.Length - 1
                Registers(i) = CUShort(Answer(3 + 2 * i) * 256 + Answer(4 + 2 * i))
            Next
            RegisterArray = Registers
            Finish(RequestResultValue.ReadOK, Received)
        End If
    End Sub

    Private Sub Finish(Result As RequestResultValue, Text As String)
        RequestResult = Result
        Message = Text
        ' Status is set last so a poller that sees Done finds Result and Message already filled
        ' in.
        RequestStatus = RequestStatusValue.Done
    End Sub
End Class

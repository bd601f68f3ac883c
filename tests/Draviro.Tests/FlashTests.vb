Imports Draviro

''' <summary>
''' Each test builds its firmware file on the fly and queues its path for the open dialog that the
''' flash button shows.
''' </summary>
Public Class FlashTests
    Inherits ProgramTest

    ''' <summary>An Intel HEX file of 16-byte records, block n at address n * 16, without block Missing,
    ''' in a new folder.</summary>
    Private Function Firmware(Name As String, Blocks As Integer, Optional Missing As Integer = -1) As String
        Dim Lines As New List(Of String)
        For n As Integer = 0 To Blocks - 1
            ' A record holds byte count 16, the address high and low bytes, record type 0 (data)
            ' and the data bytes 0 to 15. For n = 17 the address 272 gives 1 and 16. n >> 4 is the
            ' high byte of n * 16 only while n stays below 4096.
            Dim Record As Integer() = {16, n >> 4, (n * 16) And 255, 0}.Concat(Enumerable.Range(0, 16)).ToArray()
            ' The checksum is the low byte of the two's complement of the byte sum. For n = 0 the
            ' sum is 136, and -136 And 255 gives 120, written 78. The skipped block leaves a gap
            ' in the addresses.
            If n <> Missing Then Lines.Add(":" & String.Concat(Record.Select(Function(b) b.ToString("X2"))) & (-Record.Sum() And 255).ToString("X2"))
        Next
        ' Each call gets a new folder, so only the file name differs between tests and earlier
        ' files never collide.
        Dim Path As String = IO.Path.Combine(IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())).FullName, Name)
        IO.File.WriteAllLines(Path, Lines)
        Return Path
    End Function

    <Fact>
    Public Sub FlashSensorSendsEveryBlockAndTheSensorCountsIt()
        StartSensor("--blocks 256")
        ' Queued before the click. The harness timer types this path into the dialog and presses
        ' open.
        FileAnswers.Enqueue(Firmware("Firmware_sensor_Scatter_HighRes_v2.6.000.bin", 256))
        Click(App.Com_Button_FlashSensor)
        Assert.Empty(Messages)
        Assert.Equal(Text("message011"), App.Com_Label_FlashStatus.Text)
        Assert.Equal(6, App.ProgressBar1.Value)
        Assert.False(Com_Port.IsOpen)
        Assert.True(App.Com_Button_Connect.Enabled And App.Com_Button_FlashSensor.Enabled)
        Connect()
        Assert.Equal("4", App.GS_TextBox_NrOfFlashes.Text)
    End Sub

    <Fact>
    Public Sub FlashDisplaySendsEveryBlock()
        StartSensor("--lcd")
        FileAnswers.Enqueue(Firmware("Firmware_sensor_interface_eci03_v2.1.201.bin", 16))
        Click(App.Com_Button_FlashLCD)
        Assert.Empty(Messages)
        Assert.Equal(Text("message011"), App.Com_Label_FlashStatus.Text)
        Assert.False(Com_Port.IsOpen)
    End Sub

    <Fact>
    Public Sub FirmwareOfAnotherNameIsRefused()
        StartSensor("--lcd")
        FileAnswers.Enqueue(Firmware("firmware.bin", 16))
        ' The sensor button refuses a name unlike sensor firmware, and the display button then
        ' refuses sensor firmware, in that order.
        Click(App.Com_Button_FlashSensor)
        FileAnswers.Enqueue(Firmware("Firmware_sensor_Scatter_HighRes_v2.6.000.bin", 16))
        Click(App.Com_Button_FlashLCD)
        Assert.Equal({Text("message075"), Text("message077")}, Messages)
    End Sub

    <Fact>
    Public Sub ARecordMissingFromTheFileStopsTheFlash()
        ' Block 5 is left out, so the addresses jump from 64 to 96.
        FileAnswers.Enqueue(Firmware("Firmware_sensor_Scatter_HighRes_v2.6.000.bin", 16, 5))
        Click(App.Com_Button_FlashSensor)
        Assert.Equal({Text("message006")}, Messages)
        Assert.False(Com_Port.IsOpen)
        Assert.True(App.Com_Button_FlashSensor.Enabled)
    End Sub

    <Fact>
    Public Sub FlashStopsWithoutFileDisplayOrSensor()
        Click(App.Com_Button_FlashSensor)   ' the file dialog is cancelled
        Click(App.Com_Button_FlashLCD)
        StopSensor()
        Using Peer As New ConnectionTests.SilentPeer()
            Click(App.Com_Button_FlashSensor)
        End Using
        Assert.Equal({Text("message014"), Text("message076"), Text("message062")}, Messages)
    End Sub
End Class

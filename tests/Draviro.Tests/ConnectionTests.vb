Imports System.Runtime.InteropServices
Imports Draviro

Public Class ConnectionTests
    Inherits ProgramTest

    <Fact>
    Public Sub RefreshListsTheAdapterAndWithoutOneDisablesConnectAndFlash()
        App.Com_Button_Refresh.PerformClick()
        Assert.Equal({"COM3"}, App.Com_Combo_Comport.Items.Cast(Of String).ToArray())
        StopSensor()
        App.Com_Button_Refresh.PerformClick()
        ' Messages holds the text of each message box the harness timer closed, so exactly one box
        ' must have appeared.
        Assert.Equal({Text("message015")}, Messages)
        Assert.Empty(App.Com_Combo_Comport.Items)
        ' Or evaluates all three operands, so the assertion fails if any one of the buttons stays
        ' enabled.
        Assert.False(App.Com_Button_Connect.Enabled Or App.Com_Button_FlashSensor.Enabled Or App.Com_Button_FlashLCD.Enabled)
    End Sub

    <Fact>
    Public Sub ConnectReadsTheSensorAndShowsItsFields()
        Connect()
        Assert.Empty(Messages)
        Assert.Equal({"TabMeasurement", "TabGeneralSettings", "TabDataExport", "TabSensorID", "TabCommSettings"}, App.MainTabControl.TabPages.Cast(Of TabPage).Select(Function(Page) Page.Name).ToArray())
        Assert.Equal("2.6.000", App.ID_TextBox_FirmwareID.Text)
        Assert.Equal("TANK-01", App.ID_TextBox_SensorTagNr_Current.Text)
        Assert.Equal("50.0", App.PAR_TextBox_SwitchOnLevel.Text)
        Assert.Equal("NTU", App.PAR_Label_SwitchOnLevelUnit.Text)
        Assert.Equal("Free", App.GS_TextBox_AccessLevel.Text)
        ' The disconnect test expects this same register to be zero once the connection closes.
        Assert.Equal(1920, ModBusArray(71).AsUShort)
        Assert.Equal("mg/L*", SensorUnits(2).Unit)
    End Sub

    <Fact>
    Public Sub ConnectWarnsWhenTheFirmwareDiffers()
        StartSensor("--version 2.5.000")
        Connect()
        ' Exactly one warning, with the two version strings as its first and second parameters.
        Assert.Equal({Text("message052", "2.6.000", "2.5.000")}, Messages)
    End Sub

    <Fact>
    Public Sub ConnectWithoutAnAnsweringSensorSaysSo()
        StopSensor()
        ' Without a Reply the peer never answers, so COM3 opens but every request goes unanswered.
        Using Peer As New SilentPeer()
            App.Com_Button_Refresh.PerformClick()
            App.Com_Button_Connect.PerformClick()
            Assert.Equal({Text("message062")}, Messages)
            Assert.False(CommConnected)
            Assert.True(App.Com_Button_Connect.Enabled)
        End Using
        ' Cleared so the next assertion sees only the messages of the second attempt.
        Messages.Clear()
        Com_Port = Nothing  ' as at the program's start, before any port was opened
        App.Com_Button_Connect.PerformClick()   ' the adapter is unplugged now
        ' The three messages must come in this order, because Assert.Equal compares the sequences
        ' item by item.
        Assert.Equal({Text("message004"), Text("message016"), Text("message062")}, Messages)
    End Sub

    <Fact>
    Public Sub DisconnectClosesAndLeavesOnlyTheConnectionTab()
        Connect()
        Click(App.Com_Button_Disconnect)
        Assert.False(CommConnected)
        Assert.Equal(0, ModBusArray(71).AsUShort)
        Assert.Equal({"TabCommSettings"}, App.MainTabControl.TabPages.Cast(Of TabPage).Select(Function(Page) Page.Name).ToArray())
        Assert.True(App.Com_Button_Connect.Enabled)
    End Sub

    <Fact>
    Public Sub WatchdogClosesTheConnectionWhenTheSensorIsGone()
        Connect()
        StopSensor()
        ' The wait lasts the default 20 seconds, so the watchdog must notice the silent port
        ' within that time.
        Assert.True(WaitFor(Function() Not CommConnected))
        Assert.Contains(Text("message053"), Messages)
        Assert.Equal({"TabCommSettings"}, App.MainTabControl.TabPages.Cast(Of TabPage).Select(Function(Page) Page.Name).ToArray())
    End Sub

    <Fact>
    Public Sub IdentifyRefusesAnotherOEMAndAnUnknownSensorType()
        For Each Options As String In {"--oem 1", "--type 70 --version 2.6.000"}
            StartSensor(Options)
            App.Com_Button_Refresh.PerformClick()
            Assert.False(InitLCD_Sensor())
        Next
    End Sub

    <Fact>
    Public Sub ModbusManagerReportsExceptionRepliesMissingAnswersAndBadCRC()
        ' The manager is driven directly, without the form, and the port is opened before any
        ' request.
        Dim Comm As New MODBusManager With {.PortName = "COM3"}
        Assert.True(Comm.OpenPort())
        Comm.WriteRegister(0, 5)
        Assert.Equal(MODBusManager.RequestResultValue.ExceptionReply, Finished(Comm))
        ' Nothing answers at address 9, so this request ends with no answer instead of an
        ' exception reply.
        Comm.ModbusAddress = 9
        Comm.RequestData(0, 2)
        Assert.Equal(MODBusManager.RequestResultValue.NoAnswer, Finished(Comm))
        Comm.ClosePort()
        StopSensor()
        ' The peer sends back these bytes after every read, and the request is expected to end
        ' with a CRC error.
        Using Peer As New SilentPeer({1, 3, 2, 0, 7, 0, 0})
            Comm.ModbusAddress = 1
            Assert.True(Comm.OpenPort())
            Comm.RequestData(0, 1)
            Assert.Equal(MODBusManager.RequestResultValue.CRCError, Finished(Comm))
            Comm.ClosePort()
        End Using
    End Sub

    ''' <summary>
    ''' Fails the test if the request has not reached Done within three seconds, so a stale
    ''' RequestResult is never returned.
    ''' </summary>
    Private Function Finished(Comm As MODBusManager) As MODBusManager.RequestResultValue
        Assert.True(WaitFor(Function() Comm.RequestStatus = MODBusManager.RequestStatusValue.Done, 3000))
        Return Comm.RequestResult
    End Function

    ''' <summary>A pseudo-terminal linked as COM3 that answers every frame with Reply, or nothing.</summary>
    Friend Class SilentPeer
        Implements IDisposable
        ''' <summary>
        ''' Declare binds these libc calls by name when they are first used, so the peer works only
        ''' where libc can be loaded.
        ''' </summary>
        Private Declare Function posix_openpt Lib "libc" (flags As Integer) As Integer
        Private Declare Function grantpt Lib "libc" (fd As Integer) As Integer
        Private Declare Function unlockpt Lib "libc" (fd As Integer) As Integer
        Private Declare Function ptsname Lib "libc" (fd As Integer) As IntPtr
        Private Declare Function read Lib "libc" (fd As Integer, buf As Byte(), count As IntPtr) As IntPtr
        Private Declare Function write Lib "libc" (fd As Integer, buf As Byte(), count As IntPtr) As IntPtr
        Private Declare Function close Lib "libc" (fd As Integer) As Integer
        Private Declare Ansi Function symlink Lib "libc" (target As String, link As String) As Integer
        ''' <summary>
        ''' Descriptor of the master side. The program opens the slave side through the COM3 link,
        ''' and Dispose closes this descriptor.
        ''' </summary>
        Private Master As Integer

        Public Sub New(Optional Reply As Byte() = Nothing)
            Master = posix_openpt(&H102)
            ' grantpt and unlockpt must both come before the slave side can be opened.
            grantpt(Master)
            unlockpt(Master)
            ' ptsname gives the slave's path. The link named COM3 goes into the working folder,
            ' the same folder StopSensor clears of COM* entries.
            symlink(Marshal.PtrToStringAnsi(ptsname(Master)), "COM3")
            If Reply IsNot Nothing Then
                Dim Answer As New Threading.Thread(Sub()
                                                       Dim Buffer(255) As Byte
                                                       ' Each read of up to 256 bytes sends the whole Reply
                                                       ' once, however a frame's bytes are split. The loop
                                                       ' ends when read returns zero or less, as after
                                                       ' close in Dispose.
                                                       While read(Master, Buffer, New IntPtr(256)).ToInt32() > 0
                                                           write(Master, Reply, New IntPtr(Reply.Length))
                                                       End While
                                                   End Sub) With {.IsBackground = True}
                Answer.Start()
            End If
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' The link is removed before the master closes, so no later open finds a dead terminal
            ' under COM3.
            IO.File.Delete("COM3")
            close(Master)
        End Sub
    End Class
End Class

' Stands in for the sensor (and, with --lcd, its display unit) at the far end of the FT232
' adapter's virtual COM port: a pseudo-terminal linked as <folder>/COM<port> that answers the
' identify frames, Modbus RTU functions 3 and 6 and the bootloader text protocol as SENSOR.md
' describes. Register contents come from sensor-data.txt beside the program.
' Usage: mono SensorStandin.exe <folder> [--type 66|67|68] [--lcd] [--level N] [--version X.Y.ZZZ]
'        [--port N] [--blocks N] [--oem N]
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

''' <summary>
''' Emulates a serial sensor on a Linux pseudo-terminal. Main loads register values from
''' sensor-data.txt beside the program and applies the command-line options. It then links the
''' terminal's slave side as COM&lt;port&gt; in the given folder and polls the master side, passing
''' received bytes to Process. Process takes identify frames and Modbus RTU frames for the address
''' in register 70 out of the buffer, and a line ending in a device password switches to the
''' bootloader text exchange, where BootLine checks one Intel HEX record per block. Identify and
''' Modbus call Update first, which recomputes the live registers from elapsed time and the stored
''' settings. Writes are gated by the access bytes packed from register 512 onward and by the level
''' in register 7, which Login sets.
''' </summary>
Module SensorStandin
    <StructLayout(LayoutKind.Sequential)> Structure PollFd
        Public Fd As Integer
        Public Events As Short
        Public REvents As Short
    End Structure

    Declare Function posix_openpt Lib "libc" (flags As Integer) As Integer
    Declare Function grantpt Lib "libc" (fd As Integer) As Integer
    Declare Function unlockpt Lib "libc" (fd As Integer) As Integer
    Declare Function ptsname Lib "libc" (fd As Integer) As IntPtr
    Declare Ansi Function open Lib "libc" (path As String, flags As Integer) As Integer
    Declare Function read Lib "libc" (fd As Integer, buf As Byte(), count As IntPtr) As IntPtr
    Declare Function write Lib "libc" (fd As Integer, buf As Byte(), count As IntPtr) As IntPtr
    Declare Function tcgetattr Lib "libc" (fd As Integer, termios As Byte()) As Integer
    Declare Sub cfmakeraw Lib "libc" (termios As Byte())
    Declare Function tcsetattr Lib "libc" (fd As Integer, action As Integer, termios As Byte()) As Integer
    Declare Ansi Function symlink Lib "libc" (target As String, link As String) As Integer
    Declare Ansi Function unlink Lib "libc" (path As String) As Integer
    Declare Ansi Function readlink Lib "libc" (path As String, buf As Byte(), size As IntPtr) As IntPtr
    Declare Function poll Lib "libc" (ByRef fds As PollFd, n As IntPtr, timeout As Integer) As Integer

    Const O_RDWR As Integer = 2, O_NOCTTY As Integer = &H100

    Dim Reg(65535) As Integer       ' the registers, 16-bit values 0..65535
    Dim Base() As Integer           ' the registers as loaded, for the values computed from them
    Dim UnitValue(2) As Integer     ' present value of units 0..2, before offsets
    Dim Versions As New Dictionary(Of Integer, String), Passwords As New Dictionary(Of Integer, String)
    Dim SensorType As Integer = 68, Lcd As Boolean, Blocks As Integer = 16, Oem As Integer = 0
    Dim Master As Integer, LinkPath As String
    Dim Clock As Stopwatch = Stopwatch.StartNew()
    Dim SwitchOn As Boolean
    Dim Boot As Integer, Block As Integer  ' Boot: 0 no bootloader, 1 sensor's, 2 display unit's
    Dim Rnd As New Random()

    Sub Main(args As String())
        Dim folder = args(0), port = 3, level = 0, version As String = Nothing
        For i = 1 To args.Length - 1
            Select Case args(i)
                Case "--type" : i += 1 : SensorType = CInt(args(i))
                Case "--lcd" : Lcd = True
                Case "--level" : i += 1 : level = CInt(args(i))
                Case "--version" : i += 1 : version = args(i)
                Case "--port" : i += 1 : port = CInt(args(i))
                Case "--blocks" : i += 1 : Blocks = CInt(args(i))
                Case "--oem" : i += 1 : Oem = CInt(args(i))
            End Select
        Next
        Load(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sensor-data.txt"))
        Base = CType(Reg.Clone(), Integer())
        Reg(7) = level
        Reg(417) = Rnd.Next(65536) : Reg(418) = Rnd.Next(65536)
        For a = 320 To 324 : Reg(a) = 0 : Next
        SetText(320, If(version, Versions(SensorType)))

        Master = posix_openpt(O_RDWR Or O_NOCTTY)
        If Master < 0 OrElse grantpt(Master) <> 0 OrElse unlockpt(Master) <> 0 Then Throw New IOException("no pseudo-terminal")
        Dim slaveName = Marshal.PtrToStringAnsi(ptsname(Master))
        Dim slave = open(slaveName, O_RDWR Or O_NOCTTY)   ' kept open, so the master never sees a hang-up
        Dim tio(255) As Byte
        tcgetattr(slave, tio) : cfmakeraw(tio) : tcsetattr(slave, 0, tio)
        LinkPath = Path.Combine(Path.GetFullPath(folder), "COM" & port)
        unlink(LinkPath)
        If symlink(slaveName, LinkPath) <> 0 Then Throw New IOException("cannot make " & LinkPath)
        AddHandler Console.CancelKeyPress, Sub(s, e) unlink(LinkPath)
        Dim target(255) As Byte
        Dim n = readlink("/proc/self/fd/0", target, New IntPtr(255)).ToInt32()
        If n > 0 AndAlso Encoding.ASCII.GetString(target, 0, n).StartsWith("pipe:") Then
            Dim watcher As New Threading.Thread(Sub()
                                                    Console.In.ReadToEnd()
                                                    unlink(LinkPath)
                                                    Environment.Exit(0)
                                                End Sub)
            watcher.IsBackground = True
            watcher.Start()
        End If
        Console.WriteLine("ready COM" & port)
        Console.Out.Flush()

        Dim buf As New List(Of Byte), chunk(4095) As Byte
        Do
            Dim pfd As New PollFd With {.Fd = Master, .Events = 1}
            If poll(pfd, New IntPtr(1), 100) > 0 Then
                n = read(Master, chunk, New IntPtr(chunk.Length)).ToInt32()
                If n <= 0 Then Threading.Thread.Sleep(50) : Continue Do
                For k = 0 To n - 1 : buf.Add(chunk(k)) : Next
                Process(buf)
            Else
                buf.Clear()     ' an idle gap ends whatever was left unparsed
            End If
        Loop
    End Sub

    Sub Load(file As String)
        For Each raw In IO.File.ReadAllLines(file)
            Dim line = raw.Split("#"c)(0).Trim()
            If line = "" Then Continue For
            Dim p = line.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
            If p(0) = "device" Then
                Versions(CInt(p(1))) = p(2) : Passwords(CInt(p(1))) = p(3)
            ElseIf p(0) = "access" Then
                Dim b = CInt(p(3)) Or If(p(4) = "-", 0, 128 Or CInt(p(4)) * 16)
                For a = CInt(p(1)) To CInt(p(2))
                    Dim w = 512 + a \ 2
                    Reg(w) = If(a Mod 2 = 0, (Reg(w) And &HFF) Or (b << 8), (Reg(w) And &HFF00) Or b)
                Next
            ElseIf p(1).StartsWith("""") Then
                SetText(CInt(p(0)), line.Substring(line.IndexOf(""""c) + 1).TrimEnd(""""c))
            Else
                For k = 1 To p.Length - 1 : Reg(CInt(p(0)) + k - 1) = CInt(p(k)) And &HFFFF : Next
            End If
        Next
    End Sub

    Sub SetText(a As Integer, s As String)
        For k = 0 To s.Length - 1 Step 2
            Reg(a + k \ 2) = AscW(s(k)) * 256 + If(k + 1 < s.Length, AscW(s(k + 1)), 0)
        Next
    End Sub

    Function S(a As Integer) As Integer    ' register as a signed value
        Return If(Reg(a) >= 32768, Reg(a) - 65536, Reg(a))
    End Function

    Sub Put(a As Integer, v As Integer)
        Reg(a) = Math.Max(-32768, Math.Min(32767, v)) And &HFFFF
    End Sub

    ' Calibration table at tbl: count, then (from, to, slope) per point; linear between points and
    ' beyond the ends along the first and last segment.
    Function Interp(tbl As Integer, x As Integer) As Integer
        Dim n = Math.Min(Reg(tbl), 10)
        If n < 2 Then Return x
        Dim i = 1
        While i < n - 1 AndAlso x > S(tbl + 1 + 3 * i) : i += 1 : End While
        Dim x0 = S(tbl + 3 * i - 2), y0 = S(tbl + 3 * i - 1), x1 = S(tbl + 3 * i + 1), y1 = S(tbl + 3 * i + 2)
        If x1 = x0 Then Return y0
        Return CInt(Math.Max(-32768, Math.Min(32767, y0 + CDbl(y1 - y0) * (x - x0) / (x1 - x0))))
    End Function

    Function Rec(c As Integer) As Integer   ' start of unit c's record
        Return Reg(510) + Reg(511) * c
    End Function

    ' Computes the live registers from the time and the stored settings.
    Sub Update()
        Dim t = Clock.Elapsed.TotalSeconds
        Dim raw = CInt(4000 + 2500 * Math.Sin(t * 2 * Math.PI / 120))
        Put(15, raw)
        For k = 0 To 4
            Reg(Rec(0) + 11 + k) = Reg(175 + k)
            Reg(Rec(2) + 11 + k) = Reg(254 + k)
        Next
        Reg(Rec(2) + 1) = Reg(253)
        For c = 0 To 2
            Dim basedOn = S(Rec(c) + 3)
            UnitValue(c) = Interp(140 + 40 * c, If(basedOn < 0 OrElse basedOn >= c, raw, UnitValue(basedOn)))
            Put(Reg(Rec(c)), UnitValue(c) - If(Reg(90) = 1, S(Rec(c) + 2), 0))
        Next
        Dim active = Rec(Reg(78)), v = S(Reg(active))
        Reg(88) = Reg(active + 4) : Reg(89) = Reg(active + 5)
        If v >= S(79) Then SwitchOn = True Else If v <= S(80) Then SwitchOn = False
        Reg(4) = If(SwitchOn, 1, 0)
        Dim low = If(Reg(84) = 1, 4000, 0), span = S(86) - S(85)
        Dim f = If(span = 0, 0, Math.Max(0, Math.Min(1, (v - S(85)) / span)))
        Put(3, CInt(low + (20000 - low) * f))
        Put(2, CInt(200 + 15 * Math.Sin(t * 2 * Math.PI / 600)) + S(133))
        Put(13, CInt(40 + 20 * Math.Sin(t / 7)))
        Put(18, CInt(2500 + 200 * Math.Sin(t / 30))) : Put(19, 6000)
        Put(34, 310 + CInt(3 * Math.Sin(t * 3))) : Put(33, Reg(34) + 120 + raw * 14 \ 100)
        For a = 37 To 44 : Reg(a) = (Base(a) + CInt(3 * Math.Sin(t + a))) And &HFFFF : Next
        Dim up = Base(400) + 65536L * Base(401) + CLng(Math.Floor(t))
        Reg(400) = CInt(up And &HFFFF) : Reg(401) = CInt((up >> 16) And &HFFFF)
    End Sub

    Function AddByte(crc As Integer, b As Integer) As Integer
        crc = crc Xor b
        For j = 1 To 8
            crc = If((crc And 1) <> 0, (crc >> 1) Xor &HA001, crc >> 1)
        Next
        Return crc
    End Function

    Function Crc(b As IList(Of Byte), start As Integer, n As Integer) As Integer
        Dim c = &HFFFF
        For k = start To start + n - 1 : c = AddByte(c, b(k)) : Next
        Return c
    End Function

    Sub Send(b As Byte())
        Dim c = Crc(b, 0, b.Length)
        Dim r(b.Length + 1) As Byte
        b.CopyTo(r, 0)
        r(b.Length) = CByte(c And 255) : r(b.Length + 1) = CByte(c >> 8)
        write(Master, r, New IntPtr(r.Length))
    End Sub

    Sub SendText(s As String)   ' "|" stands for the line end "\n"
        Dim b = Encoding.ASCII.GetBytes(s.Replace("|", vbLf))
        write(Master, b, New IntPtr(b.Length))
    End Sub

    ' Takes every complete frame with a valid CRC out of the buffer (skipping garbage before it)
    ' and watches for a password line that starts the bootloader; in the bootloader, takes lines.
    Sub Process(buf As List(Of Byte))
        If Boot = 0 Then
            Dim i = 0
            ' Frames are found by sliding one byte at a time until a 5- or 8-byte window has a
            ' zero CRC, not by the silence of at least 3.5 character times that Modbus RTU uses to
            ' mark frame ends; only the 100 ms idle clear in Main depends on silence.
            While i + 5 <= buf.Count
                Dim n = 0
                If (buf(i) = 1 OrElse (buf(i) = 2 And Lcd)) AndAlso buf(i + 1) = &H64 AndAlso Crc(buf, i, 5) = 0 Then
                    n = 5 : Identify(buf(i), buf(i + 2))
                ElseIf buf(i) = Reg(70) AndAlso i + 8 <= buf.Count AndAlso Crc(buf, i, 8) = 0 Then
                    n = 8 : Modbus(buf.GetRange(i, 8).ToArray())
                End If
                If n > 0 Then buf.RemoveRange(0, i + n) : i = 0 Else i += 1
            End While
            Dim line = TakeLine(buf, False)
            If line IsNot Nothing AndAlso line.EndsWith(Passwords(SensorType)) Then
                TakeLine(buf, True) : StartBoot(1)
            ElseIf line IsNot Nothing AndAlso Lcd AndAlso line.EndsWith(Passwords(76)) Then
                TakeLine(buf, True) : StartBoot(2)
            End If
        End If
        While Boot <> 0 AndAlso buf.Contains(10)
            BootLine(TakeLine(buf, True))
        End While
    End Sub

    Function TakeLine(buf As List(Of Byte), remove As Boolean) As String   ' first line, or Nothing
        Dim nl = buf.IndexOf(10)
        If nl < 0 Then Return Nothing
        Dim line = Encoding.ASCII.GetString(buf.GetRange(0, nl).ToArray()).Trim()
        If remove Then buf.RemoveRange(0, nl + 1)
        Return line
    End Function

    Sub Identify(addr As Integer, n As Integer)
        Dim r(If(n = 1, 66, 6)) As Byte
        r(0) = CByte(addr) : r(1) = &H64 : r(2) = CByte(n)
        If n = 1 AndAlso addr = 2 Then
            r(51) = 76
        ElseIf n = 1 Then
            Update()
            Dim mask = 0
            For c = 0 To 15
                If Reg(Rec(c) + 11) <> 0 Then mask = mask Or (1 << c)
            Next
            Dim words = {Reg(Rec(0) + 5), Reg(Rec(0) + 4), mask}   ' bytes 11-16, low byte first
            For k = 0 To 2
                r(11 + 2 * k) = CByte(words(k) And 255) : r(12 + 2 * k) = CByte(words(k) >> 8)
            Next
            r(3) = CByte(Oem) : r(51) = CByte(SensorType) : r(59) = CByte(Reg(70) And 255)
            r(60) = CByte(Reg(71) And 255) : r(61) = CByte(Reg(71) >> 8) : r(62) = CByte(Reg(72) And 255)
        End If
        Send(r)
    End Sub

    Sub Modbus(f As Byte())
        Dim fn = f(1), a = f(2) * 256 + f(3), v = f(4) * 256 + f(5)
        Update()
        If fn = 3 AndAlso v >= 1 AndAlso v <= 125 Then
            Dim r(2 + 2 * v) As Byte
            r(0) = f(0) : r(1) = 3 : r(2) = CByte(2 * v)
            For k = 0 To v - 1
                Dim w = Reg((a + k) And &HFFFF)
                r(3 + 2 * k) = CByte(w >> 8) : r(4 + 2 * k) = CByte(w And 255)
            Next
            Send(r)
            Return
        ElseIf fn <> 6 Then
            Send({f(0), CByte(fn Or &H80), CByte(If(fn = 3, 3, 1))})
            Return
        End If
        Dim acc = If(a < 512, (Reg(512 + a \ 2) >> If(a Mod 2 = 0, 8, 0)) And 255, 0)
        If (acc And 128) = 0 Then Send({f(0), &H86, 2}) : Return         ' not writeable
        If Reg(7) < ((acc >> 4) And 7) Then Send({f(0), &H86, 4}) : Return ' level too low
        Reg(a) = v
        If a = 416 Then Login(v)
        If a = 98 Then
            If v = 1 Then
                For c = 0 To 2 : Put(Rec(c) + 2, UnitValue(c)) : Next
            End If
            Reg(98) = 0
        End If
        If a = 99 Then Reg(99) = 0
        Send(f.Take(6).ToArray())
    End Sub

    ' Access request: 0 and 1 free; 2 and 3 only with the key in 419 (CRC over 416-418, for 3
    ' over 315-319 first, bytes swapped). New keys after every request.
    Sub Login(level As Integer)
        Dim c = &HFFFF
        Dim regs = If(level = 3, {315, 316, 317, 318, 319, 416, 417, 418}, {416, 417, 418})
        For Each a In regs
            c = AddByte(AddByte(c, Reg(a) >> 8), Reg(a) And 255)
        Next
        c = ((c And 255) << 8) Or (c >> 8)
        Reg(7) = If(level <= 1 OrElse (level <= 3 AndAlso Reg(419) = c), level, 0)
        Reg(417) = Rnd.Next(65536) : Reg(418) = Rnd.Next(65536)
    End Sub

    Sub StartBoot(kind As Integer)
        Boot = kind : Block = 0
        SendText("MSG000|MSG001|MSG002|Block:@000|")
    End Sub

    ' One Intel HEX record back from the program: ":10" + address block*16 + "00" + 16 data
    ' bytes + checksum (all bytes add up to 0).
    Sub BootLine(line As String)
        Dim good = line.Length = 43 AndAlso line.StartsWith(":10" & (Block * 16).ToString("X4") & "00", StringComparison.OrdinalIgnoreCase)
        If good Then
            Dim sum = 0
            For k = 1 To 41 Step 2
                Dim b As Integer
                good = good And Integer.TryParse(line.Substring(k, 2), Globalization.NumberStyles.HexNumber, Nothing, b)
                sum += b
            Next
            good = good And (sum And 255) = 0
        End If
        If Not good Then
            SendText("ERR002|Block:@" & Block.ToString("X3") & "|")
        ElseIf Block + 1 < Blocks Then
            Block += 1
            SendText("Block:@" & Block.ToString("X3") & "|")
        Else
            If Boot = 1 Then Reg(424) = (Reg(424) + 1) And &HFFFF
            Boot = 0
            SendText("MSG003|MSG004|")
        End If
    End Sub
End Module

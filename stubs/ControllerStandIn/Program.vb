' ControllerStandIn: a stand-in for the generator-set controller, which is a device.
'
' It is a Modbus slave with a register memory that answers what src/Common.vb's ReadWriteData and
' ReadWriteZiKu send:
'   3  read holding registers (any count up to 125, so the chunks of 120 or 93 words that
'      ReadWriteData makes), 5 write one coil, 6 write one register (both answered with the echo
'      ReadWriteData expects);
'   9, 10, 11 the glyph-table functions of ReadWriteZiKu (32-bit byte addresses): 9 prepares a
'      block (value 1 erases the 0x800-byte block, 0 and 2 only acknowledge), 10 writes bytes,
'      11 reads them back. 9 and 10 are acknowledged with the two bytes 0x55 0xAA.
' over three links at once:
'   Modbus TCP (MBAP header) on --tcp ADDRESS:PORT, default 127.0.0.1:502;
'   Modbus RTU on a serial line, --serial DEVICE (for example a pseudo-terminal made by socat,
'      which Mono's SerialPort opens here only with stubs/ptyshim preloaded), 9600 8N2 as
'      HGM7200MainF.Works sets it, with the CRC of Common.Calc_CRC (low byte first);
'   the USB reports of the program's USB_HID stand-in on a TCP listener at 127.0.0.1:--usb PORT,
'      default 5020: each report travels as a 2-byte big-endian length followed by the report
'      bytes (an RTU frame with CRC, the address byte being the program's rolling counter), and
'      each report is answered with one reply in the same framing: the RTU reply with CRC, or an
'      empty reply (length 0) when the CRC is wrong, where the controller stays silent.
' Every write is kept in memory and read back; nothing is answered from a canned reply. At start
' the memory is zero except the model code and version that WorkMain reads first, the maximum
' of the glyph code table, and any event-log records given with --event. Usage: see Usage below
' and stubs/README.md.
Imports System.IO
Imports System.IO.Ports
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module Program
    ' Holding registers (functions 3 and 6) and coils (function 5).
    Private Regs(65535) As UShort
    Private Coils(65535) As Boolean
    ' Glyph and string memory of functions 9, 10 and 11, one byte per 32-bit address; a byte
    ' never written reads as an erased flash byte, &HFF.
    Private Flash As New Dictionary(Of UInteger, Byte)
    Private ReadOnly Gate As New Object

    ' Register addresses: the defaults are the program's Mod_ComProtocol.JianKongAddr and
    ' ZKUcode_Addr, and options change them.
    Private JianKongAddr As Integer = 39
    ' RealTimeData(170) is the model code (JianKongVerAddr) and RealTimeData(171) its version
    ' (JianKongVerVerAddr): RealTimeData(k) mirrors register JianKongAddr + k.
    Private Const JianKongVerAddr As Integer = 170
    Private Const JianKongVerVerAddr As Integer = 171
    ' ZKUcode_Addr: four header words (count, new count, -, maximum) and the code table after
    ' them. Functions 10 and 11 reach the same words by byte address: byte ZKUcode_Addr + 2n is
    ' the high byte of register ZKUcode_Addr + n (WriteUcode writes the counts at + 2 and the
    ' codes at + 8, which ReadUnicode reads back as registers + 1 and + 4).
    Private ZKUcodeAddr As Integer = 21000
    Private Const ZKUcodeWords As Integer = 4 + 2048
    ' Event log (HGM7200MainF.ReadEventlog_More, WorkMain step 9): register 10000 holds the
    ' record count, 10001 the slot reading starts at once the log has wrapped, records of 30
    ' words from 10002.
    Private Const EventAddr As Integer = 10000
    Private Const EventWords As Integer = 30
    ' WriteFlashString and ClrFlashZK_New step through blocks of &H800 bytes.
    Private Const BlockSize As Integer = &H800

    ' Model names as WorkMain.SetControlUI maps the codes to them.
    Private ReadOnly Models As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase) From {
        {"HGM8110V/L/CAN", 8110}, {"HGM8120V/L/CAN", 8120}, {"HGM8151", 8151}, {"HGM8152", 8152},
        {"HGM8151Z", 8651}, {"HGM8152Z", 8652}, {"HGM8156", 8156}, {"HGM8156Z", 8656},
        {"HGM8110DC", 8111}, {"HGM8110DC-1", 8131}, {"HGM8110ZDC", 8331}, {"HGM8110LT", 8310},
        {"HGM8120LT", 8320}, {"HGM8110Z", 8410}, {"HGM8120Z", 8420}}

    Private Const Usage As String =
        "ControllerStandIn [--tcp ADDRESS:PORT] [--usb PORT] [--serial DEVICE] [--model NAME|CODE]" & vbLf &
        "                  [--version N] [--jiankong ADDR] [--zkucode ADDR] [--zkmax N] [--event TYPE:CODE]..." & vbLf &
        "  --tcp      Modbus TCP listener, default 127.0.0.1:502 ('off' for none)" & vbLf &
        "  --usb      port of the USB report listener on 127.0.0.1, default 5020 ('off' for none)" & vbLf &
        "  --serial   serial device for Modbus RTU at 9600 8N2, e.g. /tmp/ttyCtl (none by default)" & vbLf &
        "  --model    model name as the program names it (HGM8110V/L/CAN, HGM8151Z, ...) or its code;" & vbLf &
        "             default HGM8110V/L/CAN (8110); held at register JianKongAddr + 170" & vbLf &
        "  --version  version number held at register JianKongAddr + 171, default 52" & vbLf &
        "  --jiankong JianKongAddr, default 39;  --zkucode ZKUcode_Addr, default 21000" & vbLf &
        "  --zkmax    maximum of the glyph code table (register ZKUcode_Addr + 3), default 300" & vbLf &
        "  --event    seed one event-log record of type TYPE (0 start/stop, 1 shutdown, 2 trip..." & vbLf &
        "             as ReadEventlog_More reads it) and code CODE; repeat for more records"

    Function Main(ByVal args() As String) As Integer
        Dim tcp As String = "127.0.0.1:502"
        Dim usb As String = "5020"
        Dim serial As String = Nothing
        Dim model As Integer = 8110
        Dim version As Integer = 52
        Dim zkMax As Integer = 300
        Dim events As New List(Of Integer())
        Try
            Dim i As Integer = 0
            While i < args.Length
                Dim v As String = args(i + 1)
                Select Case args(i)
                    Case "--tcp" : tcp = v
                    Case "--usb" : usb = v
                    Case "--serial" : serial = v
                    Case "--model"
                        If Not Models.TryGetValue(v, model) Then model = Integer.Parse(v)
                    Case "--version" : version = Integer.Parse(v)
                    Case "--jiankong" : JianKongAddr = Integer.Parse(v)
                    Case "--zkucode" : ZKUcodeAddr = Integer.Parse(v)
                    Case "--zkmax" : zkMax = Integer.Parse(v)
                    Case "--event"
                        Dim p() As String = v.Split(":"c)
                        events.Add(New Integer() {Integer.Parse(p(0)), Integer.Parse(p(1))})
                    Case Else : Throw New ArgumentException(args(i))
                End Select
                i += 2
            End While
        Catch ex As Exception
            Console.Error.WriteLine(Usage)
            Return 2
        End Try

        Regs(JianKongAddr + JianKongVerAddr) = model
        Regs(JianKongAddr + JianKongVerVerAddr) = version
        Regs(ZKUcodeAddr + 3) = zkMax
        ' Records as ReadEventlog_More reads them: word 0 type (high byte) and code (low byte),
        ' words 1 to 3 year-month, day-hour and minute-second, one byte each.
        Regs(EventAddr) = events.Count
        Regs(EventAddr + 1) = 0
        For k As Integer = 0 To events.Count - 1
            Dim r As Integer = EventAddr + 2 + EventWords * k
            Regs(r) = (events(k)(0) << 8) Or (events(k)(1) And &HFF)
            Regs(r + 1) = (24 << 8) Or 1
            Regs(r + 2) = (((k Mod 28) + 1) << 8) Or 8
            Regs(r + 3) = (k Mod 60) << 8
        Next

        If tcp <> "off" Then
            Dim hp() As String = tcp.Split(":"c)
            Dim l As New TcpListener(IPAddress.Parse(hp(0)), Integer.Parse(hp(1)))
            l.Start()
            StartThread(Sub() Accept(l, AddressOf ServeModbusTcp))
            Console.WriteLine("Modbus TCP on " & tcp)
        End If
        If usb <> "off" Then
            Dim l As New TcpListener(IPAddress.Loopback, Integer.Parse(usb))
            l.Start()
            StartThread(Sub() Accept(l, AddressOf ServeUsb))
            Console.WriteLine("USB reports on 127.0.0.1:" & usb)
        End If
        If serial IsNot Nothing Then
            Dim port As New SerialPort(serial, 9600, Parity.None, 8, StopBits.Two)
            port.ReadTimeout = 100
            port.Open()
            StartThread(Sub() ServeSerial(port))
            Console.WriteLine("Modbus RTU on " & serial & " 9600 8N2")
        End If
        Console.WriteLine("model code " & model & ", version " & version & ", JianKongAddr " & JianKongAddr &
                          ", ZKUcode_Addr " & ZKUcodeAddr & ", " & events.Count & " event record(s)")
        Thread.Sleep(Timeout.Infinite)
        Return 0
    End Function

    Private Sub StartThread(ByVal work As ThreadStart)
        Dim t As New Thread(work)
        t.IsBackground = True
        t.Start()
    End Sub

    Private Sub Accept(ByVal listener As TcpListener, ByVal serve As Action(Of Stream))
        Do
            Dim c As TcpClient = listener.AcceptTcpClient()
            c.NoDelay = True
            StartThread(Sub()
                            Try
                                serve(c.GetStream())
                            Catch ex As IOException
                            Catch ex As ObjectDisposedException
                            End Try
                            c.Close()
                        End Sub)
        Loop
    End Sub

    ' Reads exactly n bytes; Nothing when the peer has closed.
    Private Function ReadExact(ByVal s As Stream, ByVal n As Integer) As Byte()
        Dim b(n - 1) As Byte
        Dim got As Integer = 0
        While got < n
            Dim r As Integer = s.Read(b, got, n - got)
            If r <= 0 Then Return Nothing
            got += r
        End While
        Return b
    End Function

    ' Modbus TCP: 7-byte MBAP header (transaction, protocol, length, unit) and the PDU.
    Private Sub ServeModbusTcp(ByVal s As Stream)
        Do
            Dim head() As Byte = ReadExact(s, 7)
            If head Is Nothing Then Exit Do
            Dim pdu() As Byte = ReadExact(s, ((CInt(head(4)) << 8) Or head(5)) - 1)
            If pdu Is Nothing Then Exit Do
            Dim reply() As Byte = Answer(pdu)
            Dim frame(6 + reply.Length) As Byte
            Array.Copy(head, frame, 4)
            frame(4) = (reply.Length + 1) >> 8
            frame(5) = (reply.Length + 1) And &HFF
            frame(6) = head(6)
            Array.Copy(reply, 0, frame, 7, reply.Length)
            s.Write(frame, 0, frame.Length)
        Loop
    End Sub

    ' USB reports: 2-byte big-endian length and the report, one reply for each.
    Private Sub ServeUsb(ByVal s As Stream)
        Do
            Dim head() As Byte = ReadExact(s, 2)
            If head Is Nothing Then Exit Do
            Dim report() As Byte = ReadExact(s, (CInt(head(0)) << 8) Or head(1))
            If report Is Nothing Then Exit Do
            Dim reply() As Byte = New Byte() {}
            If report.Length >= 4 AndAlso CrcOk(report) Then reply = AnswerRtu(report)
            Dim frame(1 + reply.Length) As Byte
            frame(0) = reply.Length >> 8
            frame(1) = reply.Length And &HFF
            Array.Copy(reply, 0, frame, 2, reply.Length)
            s.Write(frame, 0, frame.Length)
        Loop
    End Sub

    ' Modbus RTU on the serial line. A pause of the line (the read timeout) drops a partial
    ' frame; a frame with a wrong CRC gets no answer.
    Private Sub ServeSerial(ByVal port As SerialPort)
        Dim buf As New List(Of Byte)
        Dim chunk(511) As Byte
        Do
            Dim n As Integer
            Try
                n = port.Read(chunk, 0, chunk.Length)
            Catch ex As TimeoutException
                buf.Clear()
                Continue Do
            End Try
            buf.AddRange(chunk.Take(n))
            Do While buf.Count >= 2
                Dim need As Integer = RtuLength(buf)
                If need = 0 Then
                    buf.RemoveAt(0)
                    Continue Do
                End If
                If buf.Count < need Then Exit Do
                Dim frame() As Byte = buf.GetRange(0, need).ToArray()
                If CrcOk(frame) Then
                    buf.RemoveRange(0, need)
                    Dim reply() As Byte = AnswerRtu(frame)
                    port.Write(reply, 0, reply.Length)
                Else
                    buf.RemoveAt(0)
                End If
            Loop
        Loop
    End Sub

    ' Length of the request frame that starts the buffer, from its function code; 0 if unknown.
    Private Function RtuLength(ByVal buf As List(Of Byte)) As Integer
        Select Case buf(1)
            Case 3, 5, 6 : Return 8
            Case 9 : Return 10
            Case 11 : Return 9
            Case 10 : Return If(buf.Count >= 7, 9 + buf(6), 7)
            Case Else : Return 0
        End Select
    End Function

    ' RTU frame: address, PDU, CRC. The reply keeps the request's address byte (over USB it is
    ' the program's rolling counter; the program also sends address 0 and expects an answer).
    Private Function AnswerRtu(ByVal frame() As Byte) As Byte()
        Dim pdu(frame.Length - 4) As Byte
        Array.Copy(frame, 1, pdu, 0, pdu.Length)
        Dim reply() As Byte = Answer(pdu)
        Dim out(reply.Length + 2) As Byte
        out(0) = frame(0)
        Array.Copy(reply, 0, out, 1, reply.Length)
        Dim crc As UShort = Crc16(out, out.Length - 2)
        out(out.Length - 2) = crc And &HFF
        out(out.Length - 1) = crc >> 8
        Return out
    End Function

    ' The Modbus CRC-16 of Common.Calc_CRC: start &HFFFF, polynomial &HA001 (reflected); the low
    ' byte (CRCL) is sent first.
    Private Function Crc16(ByVal b() As Byte, ByVal count As Integer) As UShort
        Dim crc As Integer = &HFFFF
        For i As Integer = 0 To count - 1
            crc = crc Xor b(i)
            For j As Integer = 0 To 7
                If (crc And 1) = 1 Then crc = (crc >> 1) Xor &HA001 Else crc >>= 1
            Next
        Next
        Return crc
    End Function

    Private Function CrcOk(ByVal frame() As Byte) As Boolean
        Dim crc As UShort = Crc16(frame, frame.Length - 2)
        Return frame(frame.Length - 2) = (crc And &HFF) AndAlso frame(frame.Length - 1) = (crc >> 8)
    End Function

    ' Answers one request PDU (function code and data) with the reply PDU.
    Private Function Answer(ByVal p() As Byte) As Byte()
        SyncLock Gate
            Try
                Dim fc As Byte = p(0)
                Select Case fc
                    Case 3
                        Dim a As Integer = (CInt(p(1)) << 8) Or p(2)
                        Dim n As Integer = (CInt(p(3)) << 8) Or p(4)
                        If n < 1 OrElse n > 125 Then Return Fault(fc, 3)
                        If a + n > 65536 Then Return Fault(fc, 2)
                        Dim r(1 + 2 * n) As Byte
                        r(0) = fc
                        r(1) = 2 * n
                        For i As Integer = 0 To n - 1
                            r(2 + 2 * i) = Regs(a + i) >> 8
                            r(3 + 2 * i) = Regs(a + i) And &HFF
                        Next
                        Return r
                    Case 5
                        Dim a As Integer = (CInt(p(1)) << 8) Or p(2)
                        Dim v As Integer = (CInt(p(3)) << 8) Or p(4)
                        If v <> 0 AndAlso v <> &HFF00 Then Return Fault(fc, 3)
                        Coils(a) = (v = &HFF00)
                        Console.WriteLine("coil " & a & " = " & If(Coils(a), "on", "off"))
                        Return p.Take(5).ToArray()
                    Case 6
                        Dim a As Integer = (CInt(p(1)) << 8) Or p(2)
                        Regs(a) = (CInt(p(3)) << 8) Or p(4)
                        Console.WriteLine("register " & a & " = " & Regs(a))
                        Return p.Take(5).ToArray()
                    Case 9
                        Dim a As UInteger = ByteAddress(p)
                        Dim v As Integer = (CInt(p(5)) << 8) Or p(6)
                        If v = 1 Then
                            For i As Integer = 0 To BlockSize - 1
                                PutByte(a + CUInt(i), &HFF)
                            Next
                        End If
                        Console.WriteLine("block " & a & " prepare " & v & If(v = 1, " (erased)", ""))
                        Return Ack(p)
                    Case 10
                        Dim a As UInteger = ByteAddress(p)
                        Dim n As Integer = p(5)
                        For i As Integer = 0 To n - 1
                            PutByte(a + CUInt(i), p(6 + i))
                        Next
                        Console.WriteLine("bytes " & a & " +" & n & " written")
                        Return Ack(p)
                    Case 11
                        Dim a As UInteger = ByteAddress(p)
                        Dim n As Integer = p(5)
                        Dim r(5 + n) As Byte
                        Array.Copy(p, r, 6)
                        For i As Integer = 0 To n - 1
                            r(6 + i) = GetByte(a + CUInt(i))
                        Next
                        Return r
                    Case Else
                        Return Fault(fc, 1)
                End Select
            Catch ex As IndexOutOfRangeException
                Return Fault(p(0), 3)
            End Try
        End SyncLock
    End Function

    Private Function Fault(ByVal fc As Byte, ByVal code As Byte) As Byte()
        Return New Byte() {fc Or &H80, code}
    End Function

    ' Functions 9 and 10 are acknowledged with their address, a length of 2 and 0x55 0xAA, the
    ' reply ReadWriteZiKu checks at bytes 6, 7 and 8 of the RTU frame.
    Private Function Ack(ByVal p() As Byte) As Byte()
        Return New Byte() {p(0), p(1), p(2), p(3), p(4), 2, &H55, &HAA}
    End Function

    Private Function ByteAddress(ByVal p() As Byte) As UInteger
        Return (CUInt(p(1)) << 24) Or (CUInt(p(2)) << 16) Or (CUInt(p(3)) << 8) Or p(4)
    End Function

    ' Byte addresses ZKUcode_Addr .. ZKUcode_Addr + 2 * ZKUcodeWords - 1 are the code table's
    ' registers, high byte first; all others are the flash bytes.
    Private Function InCodeTable(ByVal a As UInteger) As Boolean
        Return a >= ZKUcodeAddr AndAlso a < ZKUcodeAddr + 2 * ZKUcodeWords
    End Function

    Private Sub PutByte(ByVal a As UInteger, ByVal b As Byte)
        If InCodeTable(a) Then
            Dim r As Integer = ZKUcodeAddr + CInt(a - ZKUcodeAddr) \ 2
            If (a - ZKUcodeAddr) Mod 2 = 0 Then
                Regs(r) = (CInt(b) << 8) Or (Regs(r) And &HFF)
            Else
                Regs(r) = (Regs(r) And &HFF00) Or b
            End If
        Else
            Flash(a) = b
        End If
    End Sub

    Private Function GetByte(ByVal a As UInteger) As Byte
        If InCodeTable(a) Then
            Dim r As Integer = ZKUcodeAddr + CInt(a - ZKUcodeAddr) \ 2
            Return If((a - ZKUcodeAddr) Mod 2 = 0, Regs(r) >> 8, Regs(r) And &HFF)
        End If
        Dim b As Byte
        If Flash.TryGetValue(a, b) Then Return b
        Return &HFF
    End Function
End Module

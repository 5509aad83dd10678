Imports System.Net.Sockets

''' <summary>
''' Modbus TCP client for Common.OpenCom and ReadWriteData. Connect runs in the background:
''' AsynConnecting is True while it runs and Connected is True once it has succeeded.
''' WriteAsyncData sends one request and returns at once; the reply is received in the
''' background, and when it answers the last request ReadData holds its data bytes from index 0
''' and ReadSuccess turns True. ReadWriteData polls ReadSuccess; WriteAsyncData clears it.
''' </summary>
Public Class ModbusTCP
    Private Address As String
    Private Port As Integer
    Private Client As TcpClient
    Private Stream As NetworkStream
    Private RxdBuf(259) As Byte
    Private RxdList As New List(Of Byte)
    Private TransID As UInt16

    Public AsynConnecting As Boolean
    Public ReadSuccess As Boolean
    ''' <summary>
    ''' Function 3: the register bytes after the byte count, high byte first. Functions 5 and 6:
    ''' the two value bytes of the echo, as the serial branch takes for function 5.
    ''' </summary>
    Public ReadData() As Byte

    Public Sub New(ByVal Address As String, ByVal Port As Integer)
        Me.Address = Address
        Me.Port = Port
    End Sub

    Public ReadOnly Property Connected() As Boolean
        Get
            Return Not AsynConnecting AndAlso Stream IsNot Nothing AndAlso Client.Connected
        End Get
    End Property

    Public Sub Connect()
        AsynConnecting = True
        Client = New TcpClient
        Client.BeginConnect(Address, Port, AddressOf ConnectDone, Client)
    End Sub

    Private Sub ConnectDone(ByVal ar As IAsyncResult)
        Dim c As TcpClient = ar.AsyncState
        Try
            c.EndConnect(ar)
            Stream = c.GetStream()
            Stream.BeginRead(RxdBuf, 0, RxdBuf.Length, AddressOf ReadDone, Stream)
        Catch ex As Exception
            c.Close()
        End Try
        AsynConnecting = False
    End Sub

    Public Sub DisConnect()
        If Client IsNot Nothing Then Client.Close()
        Stream = Nothing
    End Sub

    ''' <summary>
    ''' Sends one request: the MBAP header (transaction id, protocol 0, length 6, unit ModAddr)
    ''' and function, start address and count (function 3) or value (functions 5 and 6).
    ''' </summary>
    Public Sub WriteAsyncData(ByVal StartAddr As UInt16, ByVal Value As UInt16, ByVal FunNum As Byte)
        Dim Frame(11) As Byte
        ReadSuccess = False
        TransID = (TransID + 1) And &HFFFF
        Frame(0) = TransID >> 8
        Frame(1) = TransID And &HFF
        Frame(5) = 6
        Frame(6) = ModAddr
        Frame(7) = FunNum
        Frame(8) = StartAddr >> 8
        Frame(9) = StartAddr And &HFF
        Frame(10) = Value >> 8
        Frame(11) = Value And &HFF
        Stream.Write(Frame, 0, Frame.Length)
    End Sub

    Private Sub ReadDone(ByVal ar As IAsyncResult)
        Dim s As NetworkStream = ar.AsyncState
        Dim n As Integer
        Try
            n = s.EndRead(ar)
        Catch ex As Exception
            n = 0
        End Try
        ' Zero bytes means the other side closed the link: Connected turns False.
        If n = 0 Then
            If s Is Stream Then DisConnect()
            Exit Sub
        End If
        For i As Integer = 0 To n - 1
            RxdList.Add(RxdBuf(i))
        Next
        ' MBAP length (bytes 4 and 5) counts the unit id and the PDU that follow it.
        Do While RxdList.Count >= 6 AndAlso RxdList.Count >= 6 + (RxdList(4) * 256 + RxdList(5))
            Dim Frame() As Byte = RxdList.GetRange(0, 6 + RxdList(4) * 256 + RxdList(5)).ToArray()
            RxdList.RemoveRange(0, Frame.Length)
            If Frame.Length >= 9 AndAlso Frame(0) * 256 + Frame(1) = TransID Then
                Select Case Frame(7)
                    Case 3
                        If Frame.Length >= 9 + Frame(8) Then
                            ReadData = New Byte(Frame(8) - 1) {}
                            Array.Copy(Frame, 9, ReadData, 0, Frame(8))
                            ReadSuccess = True
                        End If
                    Case 5, 6
                        If Frame.Length >= 12 Then
                            ReadData = New Byte() {Frame(10), Frame(11)}
                            ReadSuccess = True
                        End If
                End Select
                ' An exception reply (function or &H80) sets nothing, so the request times out.
            End If
        Loop
        Try
            s.BeginRead(RxdBuf, 0, RxdBuf.Length, AddressOf ReadDone, s)
        Catch ex As Exception
            If s Is Stream Then DisConnect()
        End Try
    End Sub
End Class

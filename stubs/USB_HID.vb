Imports System.Net.Sockets

''' <summary>
''' Stand-in for the controller's USB HID link, whose Windows HID API is not here. It carries each
''' report over loopback TCP to the controller stand-in on 127.0.0.1, port My.Settings.UsbPort:
''' a report and its reply each travel as a 2-byte big-endian length and then the bytes. The
''' connection is made on the first WriteReport and dropped when a write fails.
''' </summary>
Module USB_HID
    Private Client As TcpClient
    ''' <summary>
    ''' Reply bytes received and not yet handed to ReadReport.
    ''' </summary>
    Private RxdList As New List(Of Byte)

    ''' <summary>
    ''' Sends one report. Returns the number of report bytes sent, or 0 when it could not be sent.
    ''' </summary>
    Public Function WriteReport(ByVal Report() As Byte) As Integer
        Try
            If Client Is Nothing Then
                Client = New TcpClient
                Client.Connect("127.0.0.1", My.Settings.UsbPort)
            End If
            Dim Frame(Report.Length + 1) As Byte
            Frame(0) = Report.Length >> 8
            Frame(1) = Report.Length And &HFF
            Report.CopyTo(Frame, 2)
            Client.GetStream().Write(Frame, 0, Frame.Length)
            Return Report.Length
        Catch ex As Exception
            If Client IsNot Nothing Then Client.Close()
            Client = Nothing
            RxdList.Clear()
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Without waiting: when a whole reply is there, copies it into Report from index 0 (as much
    ''' as fits) and returns True; otherwise returns False.
    ''' </summary>
    Public Function ReadReport(ByVal Report() As Byte) As Boolean
        If Client Is Nothing Then Return False
        Try
            If Client.Available > 0 Then
                Dim b(Client.Available - 1) As Byte
                Dim n As Integer = Client.GetStream().Read(b, 0, b.Length)
                RxdList.AddRange(b.Take(n))
            End If
        Catch ex As Exception
            Client.Close()
            Client = Nothing
            RxdList.Clear()
            Return False
        End Try
        If RxdList.Count < 2 Then Return False
        Dim Length As Integer = RxdList(0) * 256 + RxdList(1)
        If RxdList.Count < 2 + Length Then Return False
        RxdList.CopyTo(2, Report, 0, Math.Min(Length, Report.Length))
        RxdList.RemoveRange(0, 2 + Length)
        Return True
    End Function
End Module

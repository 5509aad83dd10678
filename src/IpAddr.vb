''' <summary>
''' IPv4 address box: four boxes of 0 to 255. IpAddress reads and writes "a.b.c.d", and
''' IpAddr_ValueChange is raised once for each change of the address, typed or set.
''' </summary>
Public Class IpAddr
    Public Event IpAddr_ValueChange(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' True while IpAddress writes the four boxes, so their changes raise the event only once.
    ''' </summary>
    Private Setting As Boolean

    Public Property Addr1() As Long
        Get
            Return Val(TextBox1.Text)
        End Get
        Set(ByVal value As Long)
            TextBox1.Text = value
        End Set
    End Property

    Public Property Addr2() As Long
        Get
            Return Val(TextBox2.Text)
        End Get
        Set(ByVal value As Long)
            TextBox2.Text = value
        End Set
    End Property

    Public Property Addr3() As Long
        Get
            Return Val(TextBox3.Text)
        End Get
        Set(ByVal value As Long)
            TextBox3.Text = value
        End Set
    End Property

    Public Property Addr4() As Long
        Get
            Return Val(TextBox4.Text)
        End Get
        Set(ByVal value As Long)
            TextBox4.Text = value
        End Set
    End Property

    Public Property IpAddress() As String
        Get
            Return Addr1 & "." & Addr2 & "." & Addr3 & "." & Addr4
        End Get
        Set(ByVal value As String)
            Dim Old As String = IpAddress
            Dim s() As String = (value & "...").Split("."c)
            Setting = True
            Addr1 = Val(s(0))
            Addr2 = Val(s(1))
            Addr3 = Val(s(2))
            Addr4 = Val(s(3))
            Setting = False
            If IpAddress <> Old Then RaiseEvent IpAddr_ValueChange(Me, EventArgs.Empty)
        End Set
    End Property

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4.KeyPress
        ' Digits and editing keys only; "." moves on to the next box.
        If e.KeyChar = "."c Then
            SelectNextControl(sender, True, True, False, False)
            e.Handled = True
        ElseIf Not Char.IsDigit(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged, TextBox3.TextChanged, TextBox4.TextChanged
        Dim t As TextBox = sender
        ' A number over 255 is cut back to 255, which changes the text once more.
        If Val(t.Text) > 255 Then
            t.Text = 255
            Exit Sub
        End If
        If Not Setting Then RaiseEvent IpAddr_ValueChange(Me, EventArgs.Empty)
    End Sub
End Class

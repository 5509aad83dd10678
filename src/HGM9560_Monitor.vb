' Monitoring form that, on load, sets ComCmd.RModeConfig, enables TmrDisplay, nests small overlay
' picture boxes inside their base picture boxes and then runs the display, action, alarm and I/O
' setup routines in a fixed order. InputOutput fills the captions of eight input and eight output
' labels and decides which of the sixteen output buttons are visible. Its source is the language
' setting InitValue(1) when either error flag is set, and the Define.ModConfig table otherwise.
' State is shared through Define.ModConfig, InitValue, ComCmd and the error flags rather than
' through fields of the form's own.
Partial Public Class HGM9560_Monitor
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TmrDisplay As System.Windows.Forms.Timer
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    ''' <summary>
    ''' Each picture box ending in _1 is reparented in Load into the base picture box of the same
    ''' name without the suffix.
    ''' </summary>
    Friend WithEvents pic_hand_1 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_stop_1 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_start_1 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_auto_1 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_stop As System.Windows.Forms.PictureBox
    Friend WithEvents pic_hand As System.Windows.Forms.PictureBox
    Friend WithEvents pic_start As System.Windows.Forms.PictureBox
    Friend WithEvents pic_stop_led As System.Windows.Forms.PictureBox
    Friend WithEvents pic_hand_led As System.Windows.Forms.PictureBox
    Friend WithEvents pic_auto_led As System.Windows.Forms.PictureBox
    Friend WithEvents pic_auto As System.Windows.Forms.PictureBox
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents pic_bus_oc_1 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_mains_oc_1 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_bus_zt As System.Windows.Forms.PictureBox
    Friend WithEvents pic_mains_zt As System.Windows.Forms.PictureBox
    Friend WithEvents pic_bus_oc As System.Windows.Forms.PictureBox
    Friend WithEvents pic_mains_oc As System.Windows.Forms.PictureBox
    Friend WithEvents pic_load As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents pic_xiaoyin_1 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_xiaoyin_led As System.Windows.Forms.PictureBox
    Friend WithEvents pic_xiaoyin As System.Windows.Forms.PictureBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label

    Private Sub HGM9560_Monitor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set before the timer starts and before the setup calls, so any of them that reads this
        ' flag sees it already True.
        ComCmd.RModeConfig = True
        ' A Windows Forms timer raises Tick through the message loop, so no tick can run until
        ' this Load handler has returned and the setup below has finished.
        TmrDisplay.Enabled = True

        ' Each overlay becomes a child control of its base picture box, so it is drawn on top of
        ' it, moves with it and is clipped to its bounds.
        pic_mains_oc.Controls.Add(pic_mains_oc_1)
        pic_bus_oc.Controls.Add(pic_bus_oc_1)
        pic_auto.Controls.Add(pic_auto_1)
        pic_start.Controls.Add(pic_start_1)
        pic_hand.Controls.Add(pic_hand_1)
        pic_stop.Controls.Add(pic_stop_1)
        pic_xiaoyin.Controls.Add(pic_xiaoyin_1)

        ' Locations are now in the parent's client coordinates: (75, 3) puts the overlay 75 pixels
        ' right of and 3 pixels below pic_mains_oc's top-left corner, not the form's.
        pic_mains_oc_1.Location = New Point(75, 3)
        pic_bus_oc_1.Location = New Point(75, 10)
        pic_auto_1.Location = New Point(3, 2)
        pic_start_1.Location = New Point(3, 2)
        pic_hand_1.Location = New Point(3, 2)
        pic_stop_1.Location = New Point(3, 2)
        pic_xiaoyin_1.Location = New Point(3, 2)

        ' InputOutput runs last, so its captions and button visibility are applied after the other
        ' three routines have run.
        Type_Display()

        HGM_Action_Init()
        AlarmName(False)
        InputOutput()

    End Sub
    ''' <summary>
    ''' Runs Check_MonitoringControl first, then sets GroupBox3's visibility, then fills the I/O
    ''' captions and button visibility either with fixed numbered captions chosen by language or
    ''' with names looked up from each input's and output's configured setting.
    ''' </summary>
    Private Sub InputOutput()
        Check_MonitoringControl()

        ' IIf returns Object, which is converted to Boolean here; only a ModConfig(293) value of
        ' exactly 1 shows the group box, and Label90 follows its visibility.
        GroupBox3.Visible = IIf(Define.ModConfig(293) = 1, True, False)
        Label90.Visible = GroupBox3.Visible
        ' Or evaluates both flags; if either is set, ModConfig is not read for captions and fixed
        ' numbered captions are used instead.
        If (ComData_Err Or Com_Err) Then
            ' InitValue(1) picks the caption language: 0 and 2 give Chinese captions in two
            ' character sets, 1 gives English, and any other value leaves the labels with their
            ' current text.
            If (InitValue(1) = 0) Then
                Label56.Text = "输入口 1"
                Label66.Text = "输入口 2"
                Label55.Text = "输入口 3"
                Label54.Text = "输入口 4"
                Label53.Text = "输入口 5"
                Label52.Text = "输入口 6"
                Label51.Text = "输入口 7"
                Label50.Text = "输入口 8"

                Label42.Text = "输出口 1"
                Label21.Text = "输出口 2"
                Label22.Text = "输出口 3"
                Label23.Text = "输出口 4"
                Label24.Text = "输出口 5"
                Label82.Text = "输出口 6"
                Label81.Text = "输出口 7"
                Label80.Text = "输出口 8"
            ElseIf (InitValue(1) = 2) Then
                Label56.Text = "輸入口 1"
                Label66.Text = "輸入口 2"
                Label55.Text = "輸入口 3"
                Label54.Text = "輸入口 4"
                Label53.Text = "輸入口 5"
                Label53.Text = "輸入口 5"
                Label52.Text = "輸入口 6"
                Label51.Text = "輸入口 7"
                Label50.Text = "輸入口 8"

                Label42.Text = "輸出口 1"
                Label21.Text = "輸出口 2"
                Label22.Text = "輸出口 3"
                Label23.Text = "輸出口 4"
                Label24.Text = "輸出口 5"
                Label82.Text = "輸出口 6"
                Label81.Text = "輸出口 7"
                Label80.Text = "輸出口 8"
            ElseIf (InitValue(1) = 1) Then
                Label56.Text = "Input 1"
                Label66.Text = "Input 2"
                Label55.Text = "Input 3"
                Label54.Text = "Input 4"
                Label53.Text = "Input 5"
                Label52.Text = "Input 6"
                Label51.Text = "Input 7"
                Label50.Text = "Input 8"

                Label42.Text = "Output 1"
                Label21.Text = "Output 2"
                Label22.Text = "Output 3"
                Label23.Text = "Output 4"
                Label24.Text = "Output 5"
                Label82.Text = "Output 6"
                Label81.Text = "Output 7"
                Label80.Text = "Output 8"
            End If
            ' In the error case every output button is hidden regardless of language, because no
            ' output setting is consulted.
            Button1.Visible = False
            Button2.Visible = False
            Button3.Visible = False
            Button4.Visible = False
            Button5.Visible = False
            Button6.Visible = False
            Button7.Visible = False
            Button8.Visible = False
            Button9.Visible = False
            Button10.Visible = False
            Button11.Visible = False
            Button12.Visible = False
            Button13.Visible = False
            Button14.Visible = False
            Button15.Visible = False
            Button16.Visible = False

        Else
            ' Input n reads its setting from ModConfig(533 + 15 × (n − 1)); for input 8 that is
            ' 533 + 105 = 638. The stored value indexes DInItemStr, and the result is prefixed
            ' with the input number and two spaces.
            Label56.Text = "1  " + DInItemStr(Define.ModConfig(533))
            Label66.Text = "2  " + DInItemStr(Define.ModConfig(548))
            Label55.Text = "3  " + DInItemStr(Define.ModConfig(563))
            Label54.Text = "4  " + DInItemStr(Define.ModConfig(578))
            Label53.Text = "5  " + DInItemStr(Define.ModConfig(593))
            Label52.Text = "6  " + DInItemStr(Define.ModConfig(608))
            Label51.Text = "7  " + DInItemStr(Define.ModConfig(623))
            Label50.Text = "8  " + DInItemStr(Define.ModConfig(638))

            ' Outputs start at 714 with a stride of 2, so output 8 reads ModConfig(714 + 14) =
            ' ModConfig(728); that value indexes OutItemStr.
            Label42.Text = "1  " + OutItemStr(Define.ModConfig(714))
            Label21.Text = "2  " + OutItemStr(Define.ModConfig(716))
            Label22.Text = "3  " + OutItemStr(Define.ModConfig(718))
            Label23.Text = "4  " + OutItemStr(Define.ModConfig(720))
            Label24.Text = "5  " + OutItemStr(Define.ModConfig(722))
            Label82.Text = "6  " + OutItemStr(Define.ModConfig(724))
            Label81.Text = "7  " + OutItemStr(Define.ModConfig(726))
            Label80.Text = "8  " + OutItemStr(Define.ModConfig(728))
            ' Output n owns the pair Button(2n − 1) and Button(2n), shown only when its setting
            ' equals 26; for example ModConfig(720) = 26 for output 4 shows Button7 and Button8.
            ' Both branches assign, so visibility left by an earlier call is overwritten.
            If (Define.ModConfig(714) = 26) Then
                Button1.Visible = True
                Button2.Visible = True
            Else
                Button1.Visible = False
                Button2.Visible = False
            End If
            If (Define.ModConfig(716) = 26) Then
                Button3.Visible = True
                Button4.Visible = True
            Else
                Button3.Visible = False
                Button4.Visible = False
            End If
            If (Define.ModConfig(718) = 26) Then
                Button5.Visible = True
                Button6.Visible = True
            Else
                Button5.Visible = False
                Button6.Visible = False
            End If
            If (Define.ModConfig(720) = 26) Then
                Button7.Visible = True
                Button8.Visible = True
            Else
                Button7.Visible = False
                Button8.Visible = False
            End If
            If (Define.ModConfig(722) = 26) Then
                Button9.Visible = True
                Button10.Visible = True
            Else
                Button9.Visible = False
                Button10.Visible = False
            End If
            If (Define.ModConfig(724) = 26) Then
                Button11.Visible = True
                Button12.Visible = True
            Else
                Button11.Visible = False
                Button12.Visible = False
            End If
            If (Define.ModConfig(726) = 26) Then
                Button13.Visible = True
                Button14.Visible = True
            Else
                Button13.Visible = False
                Button14.Visible = False
            End If
            ' Output 8 is the last pair; with the error branch above, all sixteen buttons get an
            ' explicit visibility on every call.
            If (Define.ModConfig(728) = 26) Then
                Button15.Visible = True
                Button16.Visible = True
            Else
                Button15.Visible = False
                Button16.Visible = False
            End If

        End If

    End Sub

End Class

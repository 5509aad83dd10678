' Keeps a settings page in step with the shared arrays IndataConfig, ByteData and ByteDataG. The
' page has six enable flags, five digit-only number fields, an action label and a free-text
' description. ReadValue() moves stored values into the controls and WriteValue() packs the
' control values back into IndataConfig words. A sync runs through Frm_GSM_EnabledChanged when
' PageSyncFlag is set, and a write also runs when the form closes. InitValue(1) selects language
' 0, 1 or 2, which decides the action text table, the description length and how the description
' is encoded.
Option Explicit On
Public Class Frm_GSM
    ''' <summary>
    ''' Only characters in this set, plus backspace, get past Textbox_KeyPress into the five number
    ''' boxes.
    ''' </summary>
    Private Const charSet As String = "0123456789"


    ''' <summary>
    ''' Toggling Enabled is used as a sync request, and the handler acts only when PageSyncFlag is
    ''' set. It clears the flag at once, so each request causes exactly one read or one write.
    ''' ReadWriteFlag picks the direction: True reloads the controls from IndataConfig, and False
    ''' stores them back.
    ''' </summary>
    Private Sub Frm_GSM_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If PageSyncFlag = False Then Exit Sub Else PageSyncFlag = False
        If ReadWriteFlag = True Then
            Call init()
        Else
            Call WriteValue()
        End If
    End Sub


    ''' <summary>
    ''' Closing the form stores the current control values, so edits are kept even when no sync
    ''' request arrives.
    ''' </summary>
    Private Sub Frm_GSM_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Call WriteValue()
    End Sub

    ''' <summary>
    ''' Refreshes every control from stored data, then sizes the description box to the language in
    ''' InitValue(1). Languages 0 and 2 allow 19 characters, one word per character, and language 1
    ''' allows 38, with two byte-sized characters per word. Each field's enabled state is set here
    ''' explicitly, because assigning Checked only raises CheckedChanged when the value actually
    ''' changes.
    ''' </summary>
    Private Sub init()
        Call ReadValue()
        If InitValue(1) = 0 Then
            TextBox6.MaxLength = 19
        ElseIf InitValue(1) = 2 Then
            TextBox6.MaxLength = 19
        ElseIf InitValue(1) = 1 Then
            TextBox6.MaxLength = 38
        End If
        Panel2.Enabled = CheckBox8.Checked
        TextBox1.Enabled = CheckBox6.Checked
        TextBox2.Enabled = CheckBox2.Checked
        TextBox3.Enabled = CheckBox3.Checked
        TextBox4.Enabled = CheckBox4.Checked
        TextBox5.Enabled = CheckBox5.Checked
        CheckBox9.Visible = False
    End Sub

    Private Sub Frm_GSM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call init()
        ' IME input is turned off for the number boxes, so plain key presses reach the digit
        ' filter in Textbox_KeyPress.
        TextBox1.ImeMode = Windows.Forms.ImeMode.Disable
        TextBox2.ImeMode = Windows.Forms.ImeMode.Disable
        TextBox3.ImeMode = Windows.Forms.ImeMode.Disable
        TextBox4.ImeMode = Windows.Forms.ImeMode.Disable
        TextBox5.ImeMode = Windows.Forms.ImeMode.Disable
        ' An empty description is replaced by the localized hint in grey. WriteValueDes recognises
        ' this text and stores an empty description instead.
        If Len(Trim(TextBox6.Text)) = 0 Then
            TextBox6.Text = Info(ParaSet.info_Text.输入站点信息)
            TextBox6.ForeColor = Color.FromArgb(124, 124, 124)
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Both buttons open their detail form modeless, kept above other windows and out of the
        ' taskbar; no data is passed to them here.
        Frm_GSMDetail.TopMost = True
        Frm_GSMDetail.ShowInTaskbar = False
        Frm_GSMDetail.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Frm_GSMDetail1.TopMost = True
        Frm_GSMDetail1.ShowInTaskbar = False
        Frm_GSMDetail1.Show()

    End Sub

    Public Sub ReadValue()
        ' Any exception is discarded, so the controls after the failing step keep their earlier
        ' contents.
        Try

            ' Each flag is a nonzero test on a fixed IndataConfig slot, and WriteValue() puts 1 or
            ' 0 back into the same six slots.
            CheckBox8.Checked = IndataConfig(178) <> 0
            CheckBox6.Checked = IndataConfig(179) <> 0
            CheckBox2.Checked = IndataConfig(190) <> 0
            CheckBox3.Checked = IndataConfig(201) <> 0
            CheckBox4.Checked = IndataConfig(212) <> 0
            CheckBox5.Checked = IndataConfig(223) <> 0
            ' IndataConfig(284) indexes the action text table of the current language; a language
            ' value other than 0, 1 or 2 leaves Label2 as it was.
            If InitValue(1) = 0 Then
                Label2.Text = ParaSet.Action_C(IndataConfig(284))
            ElseIf InitValue(1) = 2 Then
                Label2.Text = ParaSet.Action_TW(IndataConfig(284))
            ElseIf InitValue(1) = 1 Then
                Label2.Text = ParaSet.Action_E(IndataConfig(284))
            End If

            ' Each number field reads 20 bytes. The second argument becomes part of an enum member
            ' name, so 11, 21, 31, 41 and 51 must name members of HGM7200_Config_GSM, or
            ' Enum.Parse throws an ArgumentException and the catch ends the read.
            ReadValue(TextBox1, 11, 20)
            ReadValue(TextBox2, 21, 20)
            ReadValue(TextBox3, 31, 20)
            ReadValue(TextBox4, 41, 20)
            ReadValue(TextBox5, 51, 20)
            ReadValueDes(TextBox6, 40)
        Catch ex As Exception

        End Try
      
    End Sub
    ''' <summary>
    ''' Rebuilds the description text from 38 stored bytes. Languages 0 and 2 read ByteDataG as 19
    ''' pairs and build one character per pair; language 1 reads ByteData and sorts bytes into two
    ''' arrays that are then interleaved.
    ''' </summary>
    Public Sub ReadValueDes(ByVal text As TextBox, ByVal bitint As Integer)
        text.Text = ""
        Dim textByteL As Byte
        Dim textByteH As Byte
        Dim p As Byte = 0
        Dim i As Byte = 0
        Dim t As Byte = 0
        Dim b(18) As Byte
        Dim c(18) As Byte
        Dim c16 As UInt16
        If InitValue(1) = 0 Then
            While p < (19 * 2)
                textByteL = ByteDataG(Mod_ComProtocol.HGM7200_Config_GSM.通讯转换器站点信息, p)
                p += 1
                textByteH = ByteDataG(Mod_ComProtocol.HGM7200_Config_GSM.通讯转换器站点信息, p)
                p += 1
                c16 = textByteL
                ' High byte times 256 plus low byte; for example, low &H41 and high &H00 give
                ' &H41, and Chr_New of that value is appended.
                c16 = textByteH * 256 + Cint16(c16)
                text.Text = text.Text & Chr_New(c16)
            End While
        ElseIf InitValue(1) = 2 Then
            While p < (19 * 2)
                textByteL = ByteDataG(Mod_ComProtocol.HGM7200_Config_GSM.通讯转换器站点信息, p)
                p += 1
                textByteH = ByteDataG(Mod_ComProtocol.HGM7200_Config_GSM.通讯转换器站点信息, p)
                p += 1
                c16 = textByteL
                c16 = textByteH * 256 + Cint16(c16)
                text.Text = text.Text & Chr_New(c16)
            End While
        ElseIf InitValue(1) = 1 Then
            ' A byte of &H80 or more starts a two-byte character, with its lead going to b and the
            ' following byte to c. A zero byte is skipped. Any other byte goes to b when its index
            ' is odd and to c when it is even, because p has already been advanced before the
            ' test.
            While p < 38
                textByteL = ByteData(Mod_ComProtocol.HGM7200_Config_GSM.通讯转换器站点信息, p)
                p += 1
                If textByteL >= &H80 Then
                    textByteH = ByteData(Mod_ComProtocol.HGM7200_Config_GSM.通讯转换器站点信息, p)
                    p += 1
                    c16 = textByteL
                    b(i) = c16
                    i += 1
                    c16 = textByteH
                    c(t) = c16
                    t += 1

                ElseIf textByteL = 0 Then

                Else
                    If (p) Mod 2 = 0 Then
                        b(i) = textByteL
                        i += 1

                    Else
                        c(t) = textByteL
                        t += 1

                    End If

                End If
            End While
            ' Emits b(k) then c(k) for k = 0 to 18; slots that were never filled stay 0 and still
            ' pass through Chr_New.
            p = 0
            While p < 19
                text.Text = text.Text & Chr_New(b(p)) & Chr_New(c(p))
                p += 1
            End While
        End If
        ' Trim drops leading and trailing spaces, such as the &H20 padding that the language 1
        ' branch of WriteValueDes adds.
        text.Text = Trim(text.Text)
    End Sub
    ''' <summary>
    ''' Applies the same byte sorting as the language 1 branch of ReadValueDes to bitint bytes of
    ''' one number field. The base is 178 plus the enum value named by 电话号码 and TelIndex, which is
    ''' the same base that WriteValue(TextBox, …) adds when it stores the words.
    ''' </summary>
    Public Sub ReadValue(ByVal text As TextBox, ByVal TelIndex As Integer, ByVal bitint As Integer)
        text.Text = ""
        Dim textByteL As Byte
        Dim textByteH As Byte
        Dim p As Byte = 0
        Dim i As Byte = 0
        Dim t As Byte = 0
        ' With bitint = 20, bitint / 2 - 1 is 9, so b and c hold 10 values each, one per output
        ' pair.
        Dim b(bitint / 2 - 1) As UInt16
        Dim c(bitint / 2 - 1) As UInt16
        While p < bitint
            textByteL = ByteData(178 + CInt([Enum].Parse(GetType(Mod_ComProtocol.HGM7200_Config_GSM), "电话号码" & CStr(TelIndex))), p)
            p += 1
            If textByteL >= &H80 Then
                textByteH = ByteData(178 + CInt([Enum].Parse(GetType(Mod_ComProtocol.HGM7200_Config_GSM), "电话号码" & CStr(TelIndex))), p)
                p += 1
                Dim v As UInt16 = textByteL
                b(i) = v
                i += 1
                v = textByteH
                c(t) = v
                t += 1

            ElseIf textByteL = 0 Then

            Else
                ' Example: bytes &H31 and &H32 at indexes 0 and 1 land in c(0) and b(0), so the
                ' output loop emits Chr_New(&H32) & Chr_New(&H31).
                If (p) Mod 2 = 0 Then
                    b(i) = textByteL
                    i += 1

                Else
                    c(t) = textByteL
                    t += 1

                End If

            End If
        End While
        p = 0
        While p < (bitint / 2)
            text.Text = text.Text & Chr_New(b(p)) & Chr_New(c(p))
            p += 1
        End While
        text.Text = Trim(text.Text)
    End Sub


    ''' <summary>
    ''' Mirrors ReadValue(): the flags come first, then the five numbers, then the description.
    ''' Everything is written only into IndataConfig.
    ''' </summary>
    Public Sub WriteValue()


        IndataConfig(178) = IIf(CheckBox8.Checked, 1, 0)
        IndataConfig(179) = IIf(CheckBox6.Checked, 1, 0)
        IndataConfig(190) = IIf(CheckBox2.Checked, 1, 0)
        IndataConfig(201) = IIf(CheckBox3.Checked, 1, 0)
        IndataConfig(212) = IIf(CheckBox4.Checked, 1, 0)
        IndataConfig(223) = IIf(CheckBox5.Checked, 1, 0)
 
        WriteValue(TextBox1, 11, 20)
        WriteValue(TextBox2, 21, 20)
        WriteValue(TextBox3, 31, 20)
        WriteValue(TextBox4, 41, 20)
        WriteValue(TextBox5, 51, 20)
        WriteValueDes(TextBox6, 40)
    End Sub
    ''' <summary>
    ''' Stores the description as a length in IndataConfig(234) followed by 19 words in slots 235 to
    ''' 253. The text is trimmed in the box itself, so the control also shows the trimmed value
    ''' afterwards.
    ''' </summary>
    Public Sub WriteValueDes(ByVal text As TextBox, ByVal bitint As Integer)
        Dim tmincount As Byte = 1
        Dim tmaxcount As Byte = 1
        Dim c16 As UInt16 = 0
        Dim d16 As UInt16 = 0
        text.Text = Trim(text.Text)
        If InitValue(1) = 0 Then
       
            ' The grey hint text is never written. It is saved as length 0 with the words cleared,
            ' so the strings compared here must match what Info returns for 输入站点信息, in any of
            ' the three languages: after a language switch the page saves under the new one.
            If text.Text <> ParaSet.info_Text_C(48) And text.Text <> ParaSet.info_Text_TW(48) And text.Text <> ParaSet.info_Text_E(48) Then
                IndataConfig(234) = Len(text.Text)
                ' Before each step tmaxcount is 1, 3, …, 37, so tmaxcount \ 2 after the step runs
                ' 1 to 19, one word per character. Characters past the 19th are not stored,
                ' although IndataConfig(234) still holds the full length. Unused words receive the
                ' string "00000".
                While tmaxcount < (bitint - 2)
                    tmaxcount += 2
                    If tmincount <= Len(text.Text) Then
                        c16 = CUShort(Format(Cuint16(Cint16(ASC_New(Mid(text.Text, tmincount, 1)))), "00000"))
                        tmincount += 1
                        IndataConfig(234 + tmaxcount \ 2) = c16
                    Else
                        IndataConfig(234 + tmaxcount \ 2) = "00000"

                    End If
                End While
            Else
                IndataConfig(234) = 0
                For tmincount = 1 To 19
                    IndataConfig(234 + tmincount) = "00000"
                Next

            End If

        ElseIf InitValue(1) = 2 Then

            If text.Text <> ParaSet.info_Text_C(48) And text.Text <> ParaSet.info_Text_TW(48) And text.Text <> ParaSet.info_Text_E(48) Then
                IndataConfig(234) = Len(text.Text)
                While tmaxcount < (bitint - 2)
                    tmaxcount += 2
                    If tmincount <= Len(text.Text) Then
                        c16 = CUShort(Format(Cuint16(Cint16(ASC_New(Mid(text.Text, tmincount, 1)))), "00000"))
                        tmincount += 1
                        IndataConfig(234 + tmaxcount \ 2) = c16
                    Else
                        IndataConfig(234 + tmaxcount \ 2) = "00000"

                    End If
                End While
            Else
                IndataConfig(234) = 0
                For tmincount = 1 To 19
                    IndataConfig(234 + tmincount) = "00000"
                Next

            End If
        ElseIf InitValue(1) = 1 Then
            If text.Text <> ParaSet.info_Text_C(48) And text.Text <> ParaSet.info_Text_TW(48) And text.Text <> ParaSet.info_Text_E(48) Then

                IndataConfig(234) = Len(text.Text)
                ' Packs two characters per word, the first in the low byte and the second in the
                ' high byte. tmaxcount grows by 2 per word, so the words again land in 235 to 253.
                ' d16 carries the second character between passes: when it is above 128, only its
                ' high byte is placed now, and its low byte starts the next word.
                While tmaxcount < (bitint - 2)
                    If tmincount <= Len(text.Text) Then
                        ' Example "AB": the first pass reads &H41 and &H42 and stores &H4241 at
                        ' slot 235. The next pass finds no text and d16 below 256, so it stores
                        ' &H20 + (&H20 << 8), which is &H2020 (8224).
                        If d16 > &H80 Then
                            c16 = d16 And &HFF
                        Else
                            c16 = Cuint16(Cint16(ASC_New(Mid(text.Text, tmincount, 1))))
                            tmincount += 1
                            d16 = 0
                        End If
                        If tmincount <= Len(text.Text) Then
                            tmaxcount += 1
                            d16 = Cuint16(Cint16(ASC_New(Mid(text.Text, tmincount, 1))))
                            tmincount += 1
                            If d16 > 128 Then
                                c16 = ((d16 >> 8) << 8) + c16
                                tmaxcount += 1
                            Else
                                c16 = c16 + (d16 << 8)
                                tmaxcount += 1
                            End If
                        Else
                            ' A last single character gets a space, &H20, in the high byte.
                            c16 = &H2000 + c16
                            tmaxcount += 1
                        End If

                        IndataConfig(234 + tmaxcount \ 2) = c16
                    Else
                        ' Once the text is used up, a pending d16 of 256 or more supplies its low
                        ' byte, otherwise a space is used. The word gets &H20 in its low byte and
                        ' that value in its high byte.
                        If d16 >= 256 Then
                            c16 = d16 And &HFF
                            d16 = 0
                        Else
                            c16 = &H20 ' Asc( ) = 32
                        End If
                        tmaxcount += 2
                        c16 = &H20 + (c16 << 8)
                        IndataConfig(234 + tmaxcount \ 2) = c16

                    End If
                End While
            Else
                IndataConfig(234) = 0
                For tmincount = 1 To 19
                    ' 8224 is &H2020, the same two-space word the padding branch produces, so an
                    ' empty description reads back as spaces that Trim removes.
                    IndataConfig(234 + tmincount) = 8224
                Next

            End If
        End If
    End Sub
    ''' <summary>
    ''' Uses the same two-per-word packing as the language 1 branch of WriteValueDes, over bitint
    ''' bytes from the base that ReadValue uses. For bitint 20, tmaxcount after each step runs 3 to
    ''' 21, so tmaxcount \ 2 - 1 places the words at base + 0 through base + 9.
    ''' </summary>
    Public Sub WriteValue(ByVal text As TextBox, ByVal TelIndex As Integer, ByVal bitint As Integer)

        Dim tmincount As Byte = 1
        Dim tmaxcount As Byte = 1
        Dim c16 As UInt16 = 0
        Dim d16 As UInt16 = 0
        text.Text = Trim(text.Text)
        While tmaxcount < bitint
            If tmincount <= Len(text.Text) Then
                If d16 > &H80 Then
                    c16 = d16 And &HFF
                Else
                    c16 = Cuint16(ASC_New(Mid(text.Text, tmincount, 1)))
                    tmincount += 1
                    d16 = 0
                End If


                ''################## 英文格式8位 ##############
                If c16 >= 256 Then
                    c16 = ((c16 Mod 256) << 8) + (c16 >> 8)
                    tmaxcount += 2
                ElseIf tmincount <= Len(text.Text) Then
                    tmaxcount += 1
                    d16 = Cuint16(ASC_New(Mid(text.Text, tmincount, 1)))
                    tmincount += 1
                    If d16 > 128 Then
                        c16 = ((d16 >> 8) << 8) + c16
                        tmaxcount += 1
                    Else
                        c16 = c16 + (d16 << 8)
                        tmaxcount += 1
                    End If
                Else
                    c16 = &H2000 + c16
                    tmaxcount += 1

                End If
                IndataConfig(178 + CInt([Enum].Parse(GetType(Mod_ComProtocol.HGM7200_Config_GSM), "电话号码" & CStr(TelIndex))) + tmaxcount \ 2 - 1) = c16
            Else
                If d16 >= 256 Then
                    c16 = d16 And &HFF
                    d16 = 0
                Else
                    c16 = &H20 ' Asc( ) = 32
                End If
                tmaxcount += 2
                c16 = &H20 + (c16 << 8)
                IndataConfig(178 + CInt([Enum].Parse(GetType(Mod_ComProtocol.HGM7200_Config_GSM), "电话号码" & CStr(TelIndex))) + tmaxcount \ 2 - 1) = c16
            End If
        End While
    End Sub

    ''' <summary>
    ''' Each checkbox keeps its field enabled only while it is checked; CheckBox8 governs the whole
    ''' of Panel2.
    ''' </summary>
    Private Sub CheckBox8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox8.CheckedChanged
        Panel2.Enabled = CheckBox8.Checked
    End Sub

    Private Sub CheckBox6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged
        TextBox1.Enabled = CheckBox6.Checked
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        TextBox2.Enabled = CheckBox2.Checked
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        TextBox3.Enabled = CheckBox3.Checked
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        TextBox4.Enabled = CheckBox4.Checked
    End Sub

    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        TextBox5.Enabled = CheckBox5.Checked
    End Sub


    Private Sub Textbox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
       TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4.KeyPress, TextBox5.KeyPress
        Dim txt As System.Windows.Forms.TextBox = CType(sender, System.Windows.Forms.TextBox)

        ' And binds tighter than Or, so a key is blocked when it is neither a digit from charSet
        ' nor backspace, or when it equals Chr_New(&H25) or Chr_New(&H27).
        If charSet.IndexOf(e.KeyChar) = -1 And e.KeyChar <> vbBack Or e.KeyChar = Chr_New(&H25) Or e.KeyChar = Chr_New(&H27) Then
            e.Handled = True
        End If

    End Sub

    Private Sub TextBox6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.LostFocus
        ' Restores the grey hint whenever the description is left blank, the same check
        ' Frm_GSM_Load applies.
        If Len(Trim(TextBox6.Text)) = 0 Then
            TextBox6.Text = Info(ParaSet.info_Text.输入站点信息)
            TextBox6.ForeColor = Color.FromArgb(124, 124, 124)
        End If

    End Sub

    Private Sub TextBox6_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox6.MouseClick
        ' Clicking the box clears the hint in any of the three languages and switches the text to
        ' black, so typing starts from an empty field; any other text is left alone.
        If TextBox6.Text = ParaSet.info_Text_C(48) Or TextBox6.Text = ParaSet.info_Text_E(48) Or TextBox6.Text = ParaSet.info_Text_TW(48) Then
            TextBox6.Text = ""
            TextBox6.ForeColor = System.Drawing.Color.Black
        End If
    End Sub

    Private Sub CheckBox9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox9.CheckedChanged

    End Sub
End Class

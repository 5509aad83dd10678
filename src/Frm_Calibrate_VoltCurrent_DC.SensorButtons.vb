' Converts the reference values typed into this DC calibration page into 16-bit calibration words
' and queues them for writing. Each write handler returns at once while ComCmd.WriteJZData is
' positive. Otherwise it fills the shared JZDataBuf and checks every computed word against an
' accepted band. Only as its last step does it set WriteJZData to a target address built from
' CompanyJZAddr or CompanyJZAddr_DC. A failed check or a failed conversion shows the same message
' and leaves WriteJZData unchanged. The form's Load and FormClosed handlers restore and save the
' reference values and switch ComCmd.ReadJZData on and off.
Partial Public Class Frm_Calibrate_VoltCurrent_DC
    Inherits System.Windows.Forms.Form

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        ' While WriteJZData is still positive, JZDataBuf is left as it is, so a queued buffer is
        ' never resized or overwritten by a second click.
        If ComCmd.WriteJZData > 0 Then Return
        ReDim JZDataBuf(0)

        Try
            ' Gain word = reference × 10 × old factor ÷ (|RValue − 1| + 1). The divisor equals
            ' RValue when RValue ≥ 1 and is never below 1, so it cannot be zero. Example:
            ' reference 24.0, RXishu 1000, RValue 240 gives 24 × 10 × 1000 ÷ 240 = 1000.
            JZDataBuf(0) = Convert.ToUInt16(NumericUpDown19.Value * 10 * RXishu.SensorD(6) / (Math.Abs(RValue.SensorD(6) - 1) + 1))

            ' Only words from 700 to 1300 inclusive are accepted, which is a band of ±300 around
            ' 1000.
            If JZDataBuf(0) < 700 Or JZDataBuf(0) > 1300 Then
                MsgBox(Info(info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(info_Text.提示))
                Return
            End If
        Catch ex As Exception
            ' An overflow in Convert.ToUInt16 (a result below 0 or above 65535) ends here with
            ' the same message that the offset buttons show.
            MsgBox(Info(info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(info_Text.提示))
            Return
        End Try

        ' This is set only after the word has passed the check. The one-word block at 18 is the
        ' same word that Button24 writes as the second word of its block at 17.
        ComCmd.WriteJZData = 18 + CompanyJZAddr

    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        If ComCmd.WriteJZData > 0 Then Return
        ReDim JZDataBuf(1)

        Try

            ' The two words go to consecutive addresses starting at 17: the SensorD(5) gain first,
            ' then the SensorD(6) gain. Both use the same formula as Button19.
            JZDataBuf(0) = Convert.ToUInt16(NumericUpDown15.Value * 10 * RXishu.SensorD(5) / (Math.Abs(RValue.SensorD(5) - 1) + 1))
            JZDataBuf(1) = Convert.ToUInt16(NumericUpDown19.Value * 10 * RXishu.SensorD(6) / (Math.Abs(RValue.SensorD(6) - 1) + 1))


            ' Either word outside 700..1300 rejects the pair, so neither word is queued.
            If JZDataBuf(0) < 700 Or JZDataBuf(0) > 1300 Or JZDataBuf(1) < 700 Or JZDataBuf(1) > 1300 Then
                MsgBox(Info(info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(info_Text.提示))
                Return
            End If
        Catch ex As Exception
            MsgBox(Info(info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(info_Text.提示))
            Return
        End Try

        ComCmd.WriteJZData = 17 + CompanyJZAddr


    End Sub

    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        If ComCmd.WriteJZData > 0 Then Return
        ReDim JZDataBuf(1)
        ' Writes 1000 to both gain words without reading the inputs. A factor of 1000 is what the
        ' gain formula returns when the old factor is 1000 and reference × 10 equals RValue.
        JZDataBuf(0) = 1000
        JZDataBuf(1) = 1000
        ComCmd.WriteJZData = 17 + CompanyJZAddr
    End Sub

    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        Try
            If ComCmd.WriteJZData > 0 Then Return
            ReDim JZDataBuf(0)
            ' Offset word = reference × 10 − RValue.SensorD(0) + RXishu.SensorD(0), passed through
            ' Cint16 and Cuint16. Example: reference 25.0, RValue 248, RXishu 3 gives 250 − 248 +
            ' 3 = 5.
            JZDataBuf(0) = Cuint16(Cint16(Convert.ToUInt16(NumericUpDown20.Value * 10)) - Cint16(RValue.SensorD(0)) + Cint16(RXishu.SensorD(0)))

            ' The word is rejected when it lies strictly between 200 and 65336. Only 0..200 and
            ' 65336..65535 pass, and since 65336 = 65536 − 200, read as a signed 16-bit word this
            ' is the range −200 to +200.
            If JZDataBuf(0) < 65336 And JZDataBuf(0) > 200 Then
                MsgBox(Info(info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(info_Text.提示))
                Return
            End If

            ' The single word goes to 35 + CompanyJZAddr, the same address as index 0 of
            ' Button27's full block.
            ComCmd.WriteJZData = 35 + CompanyJZAddr
        Catch ex As Exception
            MsgBox(Info(info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(info_Text.提示))
            Return
        End Try
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Try
            If ComCmd.WriteJZData > 0 Then Return

            ReDim JZDataBuf(0)
            ' Same offset formula and band as Button26, using SensorD(1), with the word going to
            ' 36 + CompanyJZAddr.
            JZDataBuf(0) = Cuint16(Cint16(Convert.ToUInt16(NumericUpDown11.Value * 10)) - Cint16(RValue.SensorD(1)) + Cint16(RXishu.SensorD(1)))

            If JZDataBuf(0) < 65336 And JZDataBuf(0) > 200 Then
                MsgBox(Info(info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(info_Text.提示))
                Return
            End If

            ComCmd.WriteJZData = 36 + CompanyJZAddr
        Catch ex As Exception
            MsgBox(Info(info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(info_Text.提示))
            Return
        End Try
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Try
            If ComCmd.WriteJZData > 0 Then Return
            ReDim JZDataBuf(0)
            ' Same offset formula and band as Button26, using SensorD(2), with the word going to
            ' 37 + CompanyJZAddr.
            JZDataBuf(0) = Cuint16(Cint16(Convert.ToUInt16(NumericUpDown10.Value * 10)) - Cint16(RValue.SensorD(2)) + Cint16(RXishu.SensorD(2)))

            If JZDataBuf(0) < 65336 And JZDataBuf(0) > 200 Then
                MsgBox(Info(info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(info_Text.提示))
                Return
            End If

            ComCmd.WriteJZData = 37 + CompanyJZAddr
        Catch ex As Exception
            MsgBox(Info(info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(info_Text.提示))
            Return
        End Try

    End Sub


    Private Sub Button44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button44.Click
        Try
            If ComCmd.WriteJZData > 0 Then Return

            ReDim JZDataBuf(0)
            ' flexType_1 selects the formula and the address. Type 2 uses a gain with ×100 sent to
            ' 4 + CompanyJZAddr_DC, type 3 uses a gain with ×1000 sent to 2 + CompanyJZAddr_DC,
            ' and any other value uses the ×10 offset formula sent to 38 + CompanyJZAddr.
            If flexType_1 = 2 Then
                JZDataBuf(0) = Convert.ToUInt16(NumericUpDown13.Value * 100 * RXishu.SensorD(3) / (Math.Abs(RValue.SensorD(3) - 1) + 1))
                If JZDataBuf(0) < 700 Or JZDataBuf(0) > 1300 Then
                    MsgBox(Info(info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(info_Text.提示))
                    Return
                End If
                ' The early Return keeps the gain word away from the offset band check below. That
                ' check would reject it, because 700..1300 lies inside 201..65335.
                ComCmd.WriteJZData = 4 + CompanyJZAddr_DC
                Return
            ElseIf flexType_1 = 3 Then
                ' Example: reference 1.000, RXishu 1000, RValue 1000 gives 1.000 × 1000 × 1000 ÷
                ' 1000 = 1000.
                JZDataBuf(0) = Convert.ToUInt16(NumericUpDown13.Value * 1000 * RXishu.SensorD(3) / (Math.Abs(RValue.SensorD(3) - 1) + 1))
                If JZDataBuf(0) < 700 Or JZDataBuf(0) > 1300 Then
                    MsgBox(Info(info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(info_Text.提示))
                    Return
                End If
                ComCmd.WriteJZData = 2 + CompanyJZAddr_DC
                Return
            Else
                JZDataBuf(0) = Cuint16(Cint16(Convert.ToUInt16(NumericUpDown13.Value * 10)) - Cint16(RValue.SensorD(3)) + Cint16(RXishu.SensorD(3)))
            End If


            If JZDataBuf(0) < 65336 And JZDataBuf(0) > 200 Then
                MsgBox(Info(info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(info_Text.提示))
                Return
            End If

            ComCmd.WriteJZData = 38 + CompanyJZAddr
        Catch ex As Exception
            MsgBox(Info(info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(info_Text.提示))
            Return
        End Try
    End Sub

    Private Sub Button45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button45.Click
        Try
            If ComCmd.WriteJZData > 0 Then Return

            ReDim JZDataBuf(0)
            ' This mirrors Button44 for the second flexible input, driven by flexType_2 and
            ' SensorD(4). The addresses are 5 and 3 + CompanyJZAddr_DC for the gain types and 39 +
            ' CompanyJZAddr for the offset type.
            If flexType_2 = 2 Then
                JZDataBuf(0) = Convert.ToUInt16(NumericUpDown14.Value * 100 * RXishu.SensorD(4) / (Math.Abs(RValue.SensorD(4) - 1) + 1))
                If JZDataBuf(0) < 700 Or JZDataBuf(0) > 1300 Then
                    MsgBox(Info(info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(info_Text.提示))
                    Return
                End If
                ComCmd.WriteJZData = 5 + CompanyJZAddr_DC
                Return
            ElseIf flexType_2 = 3 Then
                JZDataBuf(0) = Convert.ToUInt16(NumericUpDown14.Value * 1000 * RXishu.SensorD(4) / (Math.Abs(RValue.SensorD(4) - 1) + 1))
                If JZDataBuf(0) < 700 Or JZDataBuf(0) > 1300 Then
                    MsgBox(Info(info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(info_Text.提示))
                    Return
                End If
                ComCmd.WriteJZData = 3 + CompanyJZAddr_DC
                Return
            Else
                JZDataBuf(0) = Cuint16(Cint16(Convert.ToUInt16(NumericUpDown14.Value * 10)) - Cint16(RValue.SensorD(4)) + Cint16(RXishu.SensorD(4)))
            End If


            If JZDataBuf(0) < 65336 And JZDataBuf(0) > 200 Then
                MsgBox(Info(info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(info_Text.提示))
                Return
            End If

            ComCmd.WriteJZData = 39 + CompanyJZAddr

        Catch ex As Exception
            MsgBox(Info(info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(info_Text.提示))
            Return
        End Try
    End Sub

    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        Try
            If ComCmd.WriteJZData > 0 Then Return

            ' 28 words sent from 35 + CompanyJZAddr fill addresses 35 to 62. Indices 0..4 land on
            ' the same addresses as the single-sensor offset buttons (35..39), and indices 24..27
            ' hold the flexible-input gains.
            ReDim JZDataBuf(27)
            JZDataBuf(0) = Cuint16(Cint16(Convert.ToUInt16(NumericUpDown20.Value * 10)) - Cint16(RValue.SensorD(0)) + Cint16(RXishu.SensorD(0)))
            JZDataBuf(1) = Cuint16(Cint16(Convert.ToUInt16(NumericUpDown11.Value * 10)) - Cint16(RValue.SensorD(1)) + Cint16(RXishu.SensorD(1)))
            JZDataBuf(2) = Cuint16(Cint16(Convert.ToUInt16(NumericUpDown10.Value * 10)) - Cint16(RValue.SensorD(2)) + Cint16(RXishu.SensorD(2)))

            ' One failing word among the first three rejects the whole block before any flexible
            ' input is computed.
            If (JZDataBuf(0) < 65336 And JZDataBuf(0) > 200) Or (JZDataBuf(1) < 65336 And JZDataBuf(1) > 200) Or (JZDataBuf(2) < 65336 And JZDataBuf(2) > 200) Then
                MsgBox(Info(info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(info_Text.提示))
                Return
            End If

            ' For each flexible input, only the slot for its active type gets a computed word, and
            ' the other two slots are set to 65535. Flexible 1 uses index 3 for the offset, 24 for
            ' the ×1000 gain and 26 for the ×100 gain.
            If flexType_1 = 2 Then
                JZDataBuf(3) = 65535
                JZDataBuf(24) = 65535
                JZDataBuf(26) = Convert.ToUInt16(NumericUpDown13.Value * 100 * RXishu.SensorD(3) / (Math.Abs(RValue.SensorD(3) - 1) + 1))
                If JZDataBuf(26) < 700 Or JZDataBuf(26) > 1300 Then
                    MsgBox(Info(info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(info_Text.提示))
                    Return
                End If
            ElseIf flexType_1 = 3 Then
                JZDataBuf(3) = 65535
                JZDataBuf(24) = Convert.ToUInt16(NumericUpDown13.Value * 1000 * RXishu.SensorD(3) / (Math.Abs(RValue.SensorD(3) - 1) + 1))
                JZDataBuf(26) = 65535
                If JZDataBuf(24) < 700 Or JZDataBuf(24) > 1300 Then
                    MsgBox(Info(info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(info_Text.提示))
                    Return
                End If
            Else
                JZDataBuf(3) = Cuint16(Cint16(Convert.ToUInt16(NumericUpDown13.Value * 10)) - Cint16(RValue.SensorD(3)) + Cint16(RXishu.SensorD(3)))
                JZDataBuf(24) = 65535
                JZDataBuf(26) = 65535
                If JZDataBuf(3) < 65336 And JZDataBuf(3) > 200 Then
                    MsgBox(Info(info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(info_Text.提示))
                    Return
                End If
            End If


            JZDataBuf(4) = Cuint16(Cint16(Convert.ToUInt16(NumericUpDown14.Value * 10)) - Cint16(RValue.SensorD(4)) + Cint16(RXishu.SensorD(4)))

            ' Same slot scheme for flexible 2: index 4 for the offset, 25 for the ×1000 gain and
            ' 27 for the ×100 gain.
            If flexType_2 = 2 Then
                JZDataBuf(4) = 65535
                JZDataBuf(25) = 65535
                JZDataBuf(27) = Convert.ToUInt16(NumericUpDown14.Value * 100 * RXishu.SensorD(4) / (Math.Abs(RValue.SensorD(4) - 1) + 1))
                If JZDataBuf(27) < 700 Or JZDataBuf(27) > 1300 Then
                    MsgBox(Info(info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(info_Text.提示))
                    Return
                End If
            ElseIf flexType_2 = 3 Then
                JZDataBuf(4) = 65535
                JZDataBuf(25) = Convert.ToUInt16(NumericUpDown14.Value * 1000 * RXishu.SensorD(4) / (Math.Abs(RValue.SensorD(4) - 1) + 1))
                JZDataBuf(27) = 65535
                If JZDataBuf(25) < 700 Or JZDataBuf(25) > 1300 Then
                    MsgBox(Info(info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(info_Text.提示))
                    Return
                End If
            Else
                JZDataBuf(4) = Cuint16(Cint16(Convert.ToUInt16(NumericUpDown14.Value * 10)) - Cint16(RValue.SensorD(4)) + Cint16(RXishu.SensorD(4)))
                JZDataBuf(25) = 65535
                JZDataBuf(27) = 65535
                If JZDataBuf(4) < 65336 And JZDataBuf(4) > 200 Then
                    MsgBox(Info(info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(info_Text.提示))
                    Return
                End If
            End If

            ' Words 5 to 23 are not computed here. They are filled with 65535, the same value
            ' Button33 puts there.
            For i As Integer = 5 To 23
                JZDataBuf(i) = 65535
            Next

            ' This is queued only after all five offset words and both flexible inputs have passed
            ' their checks, so a rejection anywhere sends nothing.
            ComCmd.WriteJZData = 35 + CompanyJZAddr
        Catch ex As Exception
            MsgBox(Info(info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(info_Text.提示))
            Return
        End Try
    End Sub

    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        If ComCmd.WriteJZData > 0 Then Return
        ' Writes the same 28-word block as Button27 with fixed values: offset words 0, filler
        ' 65535 and gain words 1000. It reads no inputs and has no check.
        ReDim JZDataBuf(27)

        JZDataBuf(0) = 0
        JZDataBuf(1) = 0
        JZDataBuf(2) = 0
        JZDataBuf(3) = 0
        JZDataBuf(4) = 0

        For i As Integer = 5 To 23
            JZDataBuf(i) = 65535
        Next

        JZDataBuf(24) = 1000
        JZDataBuf(25) = 1000
        JZDataBuf(26) = 1000
        JZDataBuf(27) = 1000
        ComCmd.WriteJZData = 35 + CompanyJZAddr
    End Sub

    Private Sub Button46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button46.Click
        If ComCmd.WriteJZData > 0 Then Return
        ReDim JZDataBuf(0)

        Try
            ' The generator voltage gains leave out the ×10 factor. Example: reference 400, RXishu
            ' 1000, RValue 400 gives 400 × 1000 ÷ 400 = 1000, which is then checked against
            ' 700..1300 and sent to 4 + CompanyJZAddr.
            JZDataBuf(0) = Convert.ToUInt16(NumericUpDown21.Value * RXishu.GenVolt(3) / (Math.Abs(RValue.GenVolt(3) - 1) + 1))

            If JZDataBuf(0) < 700 Or JZDataBuf(0) > 1300 Then
                MsgBox(Info(info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(info_Text.提示))
                Return
            End If
        Catch ex As Exception
            MsgBox(Info(info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(info_Text.提示))
            Return
        End Try

        ComCmd.WriteJZData = 4 + CompanyJZAddr
    End Sub


    Private Sub Button47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button47.Click
        If ComCmd.WriteJZData > 0 Then Return
        ReDim JZDataBuf(0)

        Try
            ' Same as Button46 for GenVolt(4), with the word going to 5 + CompanyJZAddr.
            JZDataBuf(0) = Convert.ToUInt16(NumericUpDown22.Value * RXishu.GenVolt(4) / (Math.Abs(RValue.GenVolt(4) - 1) + 1))

            If JZDataBuf(0) < 700 Or JZDataBuf(0) > 1300 Then
                MsgBox(Info(info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(info_Text.提示))
                Return
            End If
        Catch ex As Exception
            MsgBox(Info(info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(info_Text.提示))
            Return
        End Try

        ComCmd.WriteJZData = 5 + CompanyJZAddr
    End Sub

    Private Sub Button48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button48.Click
        If ComCmd.WriteJZData > 0 Then Return
        ReDim JZDataBuf(0)

        Try
            ' Same as Button46 for GenVolt(5), with the word going to 6 + CompanyJZAddr.
            JZDataBuf(0) = Convert.ToUInt16(NumericUpDown23.Value * RXishu.GenVolt(5) / (Math.Abs(RValue.GenVolt(5) - 1) + 1))

            If JZDataBuf(0) < 700 Or JZDataBuf(0) > 1300 Then
                MsgBox(Info(info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(info_Text.提示))
                Return
            End If
        Catch ex As Exception
            MsgBox(Info(info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(info_Text.提示))
            Return
        End Try

        ComCmd.WriteJZData = 6 + CompanyJZAddr
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        ' CheckedChanged fires both when RadioButton2 becomes checked and when it becomes
        ' unchecked, so either change sets the flag.
        ControlTypeFlag = True
    End Sub

    Private Sub Button49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button49.Click
        If ComCmd.WriteJZData > 0 Then Return

        ' DefaultButton2 makes Cancel the default, so pressing Enter does not confirm. Nothing is
        ' queued unless the user explicitly chooses OK.
        Dim res As MsgBoxResult = MsgBox(Info(info_Text.传感器公共端是否已接地), MsgBoxStyle.Critical Or MsgBoxStyle.Question Or _
                                         MsgBoxStyle.OkCancel Or MsgBoxStyle.DefaultButton2, _
                                         Info(info_Text.警告))
        If res = MsgBoxResult.Ok Then
            ReDim JZDataBuf(0)
            ' This fixed word is queued for 34 + CompanyJZAddr with no computation or band check.
            JZDataBuf(0) = 20475
            ComCmd.WriteJZData = 34 + CompanyJZAddr

        End If
    End Sub

    ''' <summary>
    ''' As on the AC calibration page, WorkMain's step 10 reads the calibration block while the page
    ''' is open; the reference values entered are kept between openings.
    ''' </summary>
    Private Sub Frm_Calibrate_VoltCurrent_DC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The stored values are pushed into the spinners before reading is switched on. A stored
        ' value outside a spinner's Minimum..Maximum range makes the Value setter throw
        ' ArgumentOutOfRangeException.
        LoadXSValue()
        ComCmd.ReadJZData = True
    End Sub

    Private Sub Frm_Calibrate_VoltCurrent_DC_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The spinner values are copied back before reading stops, so the next Load restores them.
        ' The control-to-field pairs must stay identical to those in LoadXSValue.
        SaveXSValue()
        ComCmd.ReadJZData = False
    End Sub

    Private Sub LoadXSValue()

        ' Each assignment here has a mirror in SaveXSValue. A spinner added to one method must be
        ' added to the other, or its value will not survive closing the form.
        NumericUpDown21.Value = Gen_U12
        NumericUpDown22.Value = Gen_U23
        NumericUpDown23.Value = Gen_U31
        NumericUpDown6.Value = Gen_U1
        NumericUpDown5.Value = Gen_U2
        NumericUpDown4.Value = Gen_U3

        NumericUpDown9.Value = Load_I1
        NumericUpDown8.Value = Load_I2
        NumericUpDown7.Value = Load_I3
        NumericUpDown12.Value = Load_IN

        NumericUpDown20.Value = Sensor_Temp
        NumericUpDown11.Value = Sensor_Pressure
        NumericUpDown10.Value = Sensor_Level
        NumericUpDown13.Value = Sensor_Flexible1
        NumericUpDown14.Value = Sensor_Flexible2

        NumericUpDown15.Value = Voltage_B
        NumericUpDown19.Value = Voltage_D
        NumericUpDown2.Value = Voltage_DC_U
        NumericUpDown1.Value = Voltage_DC_I

    End Sub

    Private Sub SaveXSValue()
        ' This is the reverse of LoadXSValue and uses the same control-to-field pairs.
        Gen_U12 = NumericUpDown21.Value
        Gen_U23 = NumericUpDown22.Value
        Gen_U31 = NumericUpDown23.Value
        Gen_U1 = NumericUpDown6.Value
        Gen_U2 = NumericUpDown5.Value
        Gen_U3 = NumericUpDown4.Value


        Load_I1 = NumericUpDown9.Value
        Load_I2 = NumericUpDown8.Value
        Load_I3 = NumericUpDown7.Value
        Load_IN = NumericUpDown12.Value

        Sensor_Temp = NumericUpDown20.Value
        Sensor_Pressure = NumericUpDown11.Value
        Sensor_Level = NumericUpDown10.Value
        Sensor_Flexible1 = NumericUpDown13.Value
        Sensor_Flexible2 = NumericUpDown14.Value

        Voltage_B = NumericUpDown15.Value
        Voltage_D = NumericUpDown19.Value
        Voltage_DC_U = NumericUpDown2.Value
        Voltage_DC_I = NumericUpDown1.Value
    End Sub



End Class

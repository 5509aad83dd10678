Imports System.IO

Partial Public Class FrmMain
    Inherits Form

    ''' <summary>
    ''' Builds one "name=value" line for each configuration register and places it in a numbered
    ''' slot. Model-specific blocks are added, the slots are written in order to a temporary file,
    ''' and that file is sent to the default printer. Any exception while building the file shows
    ''' the print-error message and stops before printing.
    ''' </summary>
    Private Sub printButton_Click()
        ' The loop variable i is shared by every loop in this method. It is first a register index
        ' in the language loop and in the paralleling block, and then a slot index when the slots
        ' are printed.
        Dim i As Integer
        ' fa is declared outside the Try so that the Catch can still reach it and close the same
        ' file number when building the file fails partway.
        Dim fa As Integer
        ' ErroInfo holds the finished name=value text for the current register. A branch may
        ' overwrite it several times before the text is stored in its slot.
        Dim ErroInfo As String
        ' The slot index, not the register index, decides where a line prints. Indexes 0..500 are
        ' available here. The model blocks further down enlarge the array with ReDim Preserve.
        Dim GetNameStr(500) As String
        ' GetNameNum is not reset between registers. Every path that reaches the store sets it
        ' first, and every other path leaves through Continue For, so a slot from an earlier
        ' register is never reused by mistake.
        Dim GetNameNum As Integer
        i = 0
        Try
            ' The file number is kept in fa so the error handler can close the same file.
            fa = FreeFile()
            ' OpenMode.Output truncates, so each run replaces the previous temporary file.
            FileOpen(fa, Application.StartupPath & "\PrintConfigHGM7XXXTemp.hgm", OpenMode.Output)
            ' ReadWriteFlag is cleared before the file is built, and nothing in this method sets
            ' it back.
            ReadWriteFlag = False
            ' PageSyncFlag is true only while fr is switched off and on again. Code that runs
            ' during that toggle sees it as true, and it is false straight afterwards.
            PageSyncFlag = True
            ' Enabled is set to false and then to true, so fr ends up enabled whatever its state
            ' was before printing started.
            fr.Enabled = False
            fr.Enabled = True
            PageSyncFlag = False
            ' InitValue(1) selects the output language: 0 is Simplified Chinese, 2 is Traditional
            ' Chinese, and any other number is English. CDbl throws on non-numeric text, which
            ' lands in the error handler below. The same test later picks the file encoding, so
            ' both must change together.
            If CDbl(InitValue(1)) = 0 Then
                ' The header is written directly to the file, ahead of all the slots, so it is
                ' always the first line.
                Print(fa, "控制器型号=" & InitValue(0) & vbCrLf)
                ' Registers 0..694 are scanned. A register gets a line only if a branch below
                ' gives it a slot, and all the others are dropped with Continue For.
                For i = 0 To 694
                    ' Registers from 276 upward go through the range chain below, while those
                    ' under 276 use the fixed mapping in the Else part.
                    If i >= 276 And i < 713 Then
                        ' Values above 32768 are shown through Cint16 rather than raw. 32768
                        ' itself falls to the raw branch.
                        If IndataConfig(i) > 32768 Then
                            ' For a stored value above 32768, the text comes from Cint16 instead
                            ' of the stored number.
                            ErroInfo = GetName(i) & "=" & Cint16(IndataConfig(i))
                        Else
                            ErroInfo = GetName(i) & "=" & IndataConfig(i)
                        End If
                        ' The range chain packs the kept registers into consecutive slots right
                        ' after slot 146. For example, 276 goes to slot 147 and 281 goes to slot
                        ' 152.
                        If i >= 276 And i <= 281 Then
                            GetNameNum = i - 129
                        ElseIf i >= 285 And i <= 292 Then
                            ' Registers 285..292 fill slots 153..160, straight after slot 152 used
                            ' by 281. Registers 282..284 have no range and are dropped.
                            GetNameNum = i - 132
                        ElseIf i >= 319 And i <= 329 Then
                            ' Each offset grows by the size of the gap skipped before it. 319
                            ' minus 158 gives slot 161, the slot after the one used by 292.
                            GetNameNum = i - 26 - 132
                        ElseIf i >= 333 And i <= 335 Then
                            ' Registers 333..335 land in slots 172..174, after 329 has taken 171.
                            GetNameNum = i - 3 - 26 - 132
                        ElseIf i >= 340 And i <= 343 Then
                            ' 340 minus 165 gives slot 175, which follows 335 in slot 174.
                            GetNameNum = i - 4 - 3 - 132 - 26
                        ElseIf i >= 370 And i <= 372 Then
                            ' Registers 370..372 take slots 179..181, after 343 in slot 178.
                            GetNameNum = i - 191
                        ElseIf i >= 383 And i <= 386 Then
                            ' 383 minus 201 gives slot 182, and 386 takes 185.
                            GetNameNum = i - 10 - 191
                        ElseIf i >= 413 And i <= 433 Then
                            ' The 21 registers 413..433 take slots 186..206.
                            GetNameNum = i - 227
                        ElseIf i >= 460 And i <= 476 Then
                            ' Registers 460..476 take slots 207..223, so 460 directly follows 433.
                            GetNameNum = i - 253
                        ElseIf i >= 503 And i <= 507 Then
                            ' 503 minus 279 gives slot 224, and 507 takes 228.
                            GetNameNum = i - 26 - 253
                        ElseIf i >= 518 And i <= 522 Then
                            ' Registers 518..522 take slots 229..233.
                            GetNameNum = i - 10 - 26 - 253
                        ElseIf i >= 533 And i <= 537 Then
                            ' Registers 533..537 take slots 234..238, and 533 is also formatted
                            ' with the Input table further down.
                            GetNameNum = i - 20 - 26 - 253
                        ElseIf i >= 548 And i <= 552 Then
                            ' 548 minus 309 gives slot 239.
                            GetNameNum = i - 30 - 26 - 253
                        ElseIf i >= 563 And i <= 567 Then
                            ' Registers 563..567 take slots 244..248.
                            GetNameNum = i - 40 - 26 - 253
                        ElseIf i >= 578 And i <= 582 Then
                            ' Registers 578..582 take slots 249..253.
                            GetNameNum = i - 50 - 26 - 253
                        ElseIf i >= 593 And i <= 597 Then
                            ' Registers 593..597 take slots 254..258, the highest slot the main
                            ' loop fills. Slots 259..499 stay Nothing, and the print loop skips
                            ' them.
                            GetNameNum = i - 60 - 26 - 253
                        Else
                            ' Any register from 276 up that lies outside the ranges above, such as
                            ' 282 or 600, gets no slot and produces no line.
                            Continue For
                        End If
                        ' The numeric text above stays as the result for any case that does not
                        ' replace it. A 0/1 flag register holding any other value prints as a
                        ' number.
                        Select Case i
                            ' This Select runs only for registers the range chain has just kept.
                            ' Only a register that is both in a range and in a case list gets
                            ' special text.
                            Case 306, 312, 316, 346, 350, 360, 367, 410, 440, 447, 450, 453, 457, 490, 493, 496, 500
                                If IndataConfig(i) = 0 Then
                                    ErroInfo = GetName(i) & "=不使能"
                                ElseIf IndataConfig(i) = 1 Then
                                    ErroInfo = GetName(i) & "=使能"
                                End If
                            Case 304
                                ' The stored value is used directly as the index into the
                                ' temperature table.
                                ErroInfo = GetName(i) & "=" & ConfigControl.Temperature_C(IndataConfig(i))
                            Case 305, 356, 399, 446, 489, 536, 551, 566, 611, 626
                                ' Every register in this list uses the same action table. For
                                ' example, 536 keeps slot 238 from the chain and shows the action
                                ' text for its value.
                                ErroInfo = GetName(i) & "=" & Action_C(IndataConfig(i))
                            ' Register 354 selects no branch, so it keeps the numeric text built
                            ' above.
                            Case 354
                            Case 355
                                ErroInfo = GetName(i) & "=" & ConfigControl.Pressure_C(IndataConfig(i))
                            Case 398
                                ErroInfo = GetName(i) & "=" & Percentage_C(IndataConfig(i))
                            Case 444, 487
                                ErroInfo = GetName(i) & "=" & SensorType_C(IndataConfig(i))
                            Case 445, 488
                                ' The unit of 445/488 depends on the register just before it: 0 or
                                ' 1 means temperature, 2 pressure and 3 percentage. Any other
                                ' value leaves the plain number. Reordering these registers would
                                ' break this.
                                Select Case IndataConfig(i - 1)
                                    Case 0, 1
                                        ErroInfo = GetName(i) & "=" & ConfigControl.Temperature_C(IndataConfig(i))
                                    Case 2
                                        ErroInfo = GetName(i) & "=" & ConfigControl.Pressure_C(IndataConfig(i))
                                    Case 3
                                        ErroInfo = GetName(i) & "=" & Percentage_C(IndataConfig(i))
                                End Select
                            Case 533, 548, 563, 578, 593, 608, 623
                                ' For 533, the line takes the Input table text for its stored
                                ' value while still printing in slot 234.
                                ErroInfo = GetName(i) & "=" & ConfigControl.Input_C(IndataConfig(i))
                            Case 534, 549, 564, 579, 609, 624
                                ' Registers 534 and 549 print the InputAv text, in slots 235 and
                                ' 240.
                                ErroInfo = GetName(i) & "=" & InputAv_C(IndataConfig(i))
                            Case 535, 550, 565, 610, 625
                                ' Register 535 prints its range text in slot 236.
                                ErroInfo = GetName(i) & "=" & InputRanage_C(IndataConfig(i))
                            ' The listed registers have no special format and keep the numeric
                            ' text from above.
                            Case 307, 308, 309, 310, 311, 313, 314, 315, 317, 318, 319, 320, 321, 322, 323, 324, 325, 326, 327, 328, 329, 330, 331, 332, 333, 334, 335, 336, 337, 338, 339, 340, 341, 342, 343, 344, 345, 347, 348, 349, 351, 352, 353, 357, 358, 359, 361, 362, 363, 364, 365, 366, 368, 369, 370, 371, 372, 373, 374, 375, 376, 377, 378, 379, 380, 381, 382, 383, 384, 385, 386, 387, 388, 389, 390, 391, 392, 393, 394, 395, 396, 397, 400, 401, 402, 403, 404, 405, 406, 407, 408, 409, 411, 412, 413, 414, 415, 416, 417, 418, 419, 420, 421, 422, 423, 424, 425, 426, 427, 428, 429, 430, 431, 432, 433, 434, 435, 436, 437, 438, 439, 441, 442, 443, 448, 449, 451, 452, 454, 455, 456, 458, 459, 460, 461, 462, 463, 464, 465, 466, 467, 468, 469, 470, 471, 472, 473, 474, 475, 476, 477, 478, 479, 480, 481, 482, 483, 484, 485, 486, 491, 492, 494, 495, 497, 498, 499, 501, 502, 503, 504, 505, 506, 507, 508, 509, 510, 511, 512, 513, 514, 515, 516, 517, 518, 519, 520, 521, 522, 523, 524, 525, 526, 527, 528, 529, 530, 531, 532, 537, 538, 539, 540, 541, 542, 543, 544, 545, 546, 547, 552, 553, 554, 555, 556, 557, 558, 559, 560, 561, 562, 567, 568, 569, 570, 571, 572, 573, 574, 575, 576, 577, 580, 581, 582, 583, 584, 585, 586, 587, 588, 589, 590, 591, 592, 594, 595, 596, 597, 598, 599, 600, 601, 602, 603, 604, 605, 606, 607, 612, 613, 614, 615, 616, 617, 618, 619, 620, 621, 622
                            ' Registers in no list also keep the numeric text, so leaving a
                            ' register out of the long list above changes nothing in the output.
                            Case Else
                        End Select
                    Else
                        ' This is pre-filled so that any register or value not matched below still
                        ' prints as name=number.
                        ErroInfo = GetName(i) & "=" & IndataConfig(i)
                        ' Registers 0..143 keep their own index as slot number, so they print
                        ' first and in register order.
                        If i <= 143 Then
                            GetNameNum = i
                            Select Case i
                                ' Registers 77, 44 and 134 of these models hold values past the ends of these
                                ' tables; as the monitor's range-checked lookups do, such a value keeps its number.
                                Case 0, 77
                                    ' UBound gives the last valid index, so a value equal to it is
                                    ' still looked up. Only a larger value falls back to the
                                    ' number already in ErroInfo.
                                    If IndataConfig(i) <= UBound(MainsType_C) Then ErroInfo = GetName(i) & "=" & MainsType_C(IndataConfig(i))
                                Case 5, 8, 12, 16, 20, 24, 25, 45, 48, 51, 55, 60, 64, 68, 83, 86, 89, 92, 95, 98, 102, 106, 110, 114, 115, 119, 125, 130, 139, 140
                                    ' Only exactly 0 or 1 is translated, and the wording is the
                                    ' same for all 30 registers in this list.
                                    If IndataConfig(i) = 0 Then
                                        ErroInfo = GetName(i) & "=不使能"
                                    ElseIf IndataConfig(i) = 1 Then
                                        ErroInfo = GetName(i) & "=使能"
                                    End If
                                Case 44, 121, 129, 134
                                    ' This applies the same bound test as cases 0 and 77, checked
                                    ' against the action table.
                                    If IndataConfig(i) <= UBound(Action_C) Then ErroInfo = GetName(i) & "=" & Action_C(IndataConfig(i))
                                Case 39
                                    ' Register 39 is looked up without a bound test, so its stored
                                    ' value must be a valid index into the engine type table.
                                    ErroInfo = GetName(i) & "=" & EngineType_C(IndataConfig(i))
                                Case 73
                                    ' Val turns the stored value into a Double for the match
                                    ' below. Values outside 0..6 keep the numeric text.
                                    Dim Index0 As Double
                                    ' Index0 is declared inside this Case, so it exists only while
                                    ' register 73 is handled.
                                    Index0 = Val(IndataConfig(i))
                                    ' Each value 0..6 names one combination of generation
                                    ' frequency, speed and oil pressure. For example, 4 prints
                                    ' frequency plus oil pressure, and 7 or more keeps the number.
                                    Select Case Index0
                                        Case 0
                                            ErroInfo = GetName(i) & "=发电频率"
                                        Case 1
                                            ErroInfo = GetName(i) & "=转速"
                                        Case 2
                                            ErroInfo = GetName(i) & "=发电频率+转速"
                                        Case 3
                                            ErroInfo = GetName(i) & "=机油压力"
                                        Case 4
                                            ErroInfo = GetName(i) & "=发电频率+机油压力"
                                        Case 5
                                            ErroInfo = GetName(i) & "=转速+机油压力"
                                        Case 6
                                            ErroInfo = GetName(i) & "=发电频率+转速+机油压力"
                                    End Select
                                Case 142
                                    ' Register 142 is looked up without a bound test, as 39 is.
                                    ErroInfo = GetName(i) & "=" & ShangDianModule_C(IndataConfig(i))
                                Case 144
                                    ErroInfo = GetName(i) & "=" & Language_C(IndataConfig(i))
                                ' These registers get no special text and print with the
                                ' name=number line set before the Select.
                                Case 1, 2, 3, 4, 6, 7, 9, 10, 11, 13, 14, 15, 17, 18, 19, 21, 22, 23, 26, 27, 28, 29, 30, 31, 32, 33, 34, 35, 36, 37, 38, 40, 41, 42, 43, 46, 47, 49, 50, 52, 53, 54, 56, 57, 58, 59, 61, 62, 63, 65, 66, 67, 69, 70, 71, 72, 74, 75, 76, 78, 79, 80, 81, 82, 84, 85, 87, 88, 90, 91, 93, 94, 96, 97, 99, 100, 101, 103, 104, 105, 107, 108, 109, 111, 112, 113, 116, 117, 118, 120, 122, 123, 124, 126, 127, 128, 131, 132, 133, 135, 136, 137, 138, 141, 143
                            End Select
                        Else
                            ' These three flags are placed straight after the 0..143 block: 151
                            ' goes to slot 144, 258 to 145 and 266 to 146.
                            If i = 151 Or i = 258 Or i = 266 Then
                                Select Case i
                                    Case 151
                                        GetNameNum = i - 7
                                    Case 258
                                        GetNameNum = i - 113
                                    Case 266
                                        GetNameNum = i - 7 - 113
                                End Select
                                If IndataConfig(i) = 0 Then
                                    ErroInfo = GetName(i) & "=不使能"
                                ElseIf IndataConfig(i) = 1 Then
                                    ErroInfo = GetName(i) & "=使能"
                                End If
                            Else
                                If i >= 713 And i <= 695 Then
                                    GetNameNum = i - 84 - 60 - 26 - 253
                                    Select Case i
                                        Case 684, 686, 688, 690, 692, 694
                                            ErroInfo = GetName(i) & "=" & OutputAv_C(IndataConfig(i))
                                        Case 685, 687, 689, 691, 693, 695
                                            ErroInfo = GetName(i) & "=" & ConfigControl.Output_C(IndataConfig(i))
                                        Case Else
                                    End Select
                                Else
                                    ' Registers 144..275 other than 151, 258 and 266 end here and
                                    ' print nothing.
                                    Continue For
                                End If
                            End If
                        End If
                    End If
                    ' The slot is written once per register that reaches this line. If two
                    ' registers map to the same slot, the later one replaces the earlier.
                    GetNameStr(GetNameNum) = ErroInfo
                Next
            ElseIf CDbl(InitValue(1)) = 2 Then
                ' This is the Traditional Chinese copy of the loop. Only the lookup tables and
                ' literal texts differ. The 0/1 flag words are the same characters in both
                ' scripts.
                Print(fa, "控制器型號=" & InitValue(0) & vbCrLf)
                ' The Traditional Chinese loop scans the same 0..694 range and writes into the
                ' same slots. Its output differs from the Simplified one only in wording.
                For i = 0 To 694
                    If i >= 276 And i < 713 Then
                        ' The choice between raw text and Cint16 uses the same threshold here:
                        ' above 32768.
                        If IndataConfig(i) > 32768 Then
                            ErroInfo = GetName(i) & "=" & Cint16(IndataConfig(i))
                        Else
                            ErroInfo = GetName(i) & "=" & IndataConfig(i)
                        End If
                        If i >= 276 And i <= 281 Then
                            ' Register 276 again lands in slot 147, the slot right after 266.
                            GetNameNum = i - 129
                        ElseIf i >= 285 And i <= 292 Then
                            GetNameNum = i - 132
                        ElseIf i >= 319 And i <= 329 Then
                            ' This is the same register-to-slot mapping as in the Simplified
                            ' Chinese branch. All three language copies must stay identical, or
                            ' the printed order will differ by language.
                            GetNameNum = i - 26 - 132
                        ElseIf i >= 333 And i <= 335 Then
                            GetNameNum = i - 3 - 26 - 132
                        ElseIf i >= 340 And i <= 343 Then
                            GetNameNum = i - 4 - 3 - 132 - 26
                        ElseIf i >= 370 And i <= 372 Then
                            GetNameNum = i - 191
                        ElseIf i >= 383 And i <= 386 Then
                            GetNameNum = i - 10 - 191
                        ElseIf i >= 413 And i <= 433 Then
                            GetNameNum = i - 227
                        ElseIf i >= 460 And i <= 476 Then
                            GetNameNum = i - 253
                        ElseIf i >= 503 And i <= 507 Then
                            GetNameNum = i - 26 - 253
                        ElseIf i >= 518 And i <= 522 Then
                            GetNameNum = i - 10 - 26 - 253
                        ElseIf i >= 533 And i <= 537 Then
                            GetNameNum = i - 20 - 26 - 253
                        ElseIf i >= 548 And i <= 552 Then
                            GetNameNum = i - 30 - 26 - 253
                        ElseIf i >= 563 And i <= 567 Then
                            GetNameNum = i - 40 - 26 - 253
                        ElseIf i >= 578 And i <= 582 Then
                            GetNameNum = i - 50 - 26 - 253
                        ElseIf i >= 593 And i <= 597 Then
                            GetNameNum = i - 60 - 26 - 253
                        Else
                            ' Registers from 276 up with no range are dropped here exactly as in
                            ' the first loop.
                            Continue For
                        End If
                        ' As in the first loop, only registers kept by the chain reach this
                        ' Select.
                        Select Case i
                            Case 306, 312, 316, 346, 350, 360, 367, 410, 440, 447, 450, 453, 457, 490, 493, 496, 500
                                If IndataConfig(i) = 0 Then
                                    ErroInfo = GetName(i) & "=不使能"
                                ElseIf IndataConfig(i) = 1 Then
                                    ErroInfo = GetName(i) & "=使能"
                                End If
                            Case 304
                                ' The _TW tables replace the _C ones and are indexed by the same
                                ' stored values.
                                ErroInfo = GetName(i) & "=" & ConfigControl.Temperature_TW(IndataConfig(i))
                            Case 305, 356, 399, 446, 489, 536, 551, 566, 611, 626
                                ErroInfo = GetName(i) & "=" & Action_TW(IndataConfig(i))
                            Case 354
                            Case 355
                                ErroInfo = GetName(i) & "=" & ConfigControl.Pressure_TW(IndataConfig(i))
                            Case 398
                                ErroInfo = GetName(i) & "=" & Percentage_TW(IndataConfig(i))
                            Case 444, 487
                                ErroInfo = GetName(i) & "=" & SensorType_TW(IndataConfig(i))
                            Case 445, 488
                                ' The unit again depends on the value in the register one below
                                ' this one.
                                Select Case IndataConfig(i - 1)
                                    Case 0, 1
                                        ErroInfo = GetName(i) & "=" & ConfigControl.Temperature_TW(IndataConfig(i))
                                    Case 2
                                        ErroInfo = GetName(i) & "=" & ConfigControl.Pressure_TW(IndataConfig(i))
                                    Case 3
                                        ErroInfo = GetName(i) & "=" & Percentage_TW(IndataConfig(i))
                                End Select
                            Case 533, 548, 563, 578, 593, 608, 623
                                ErroInfo = GetName(i) & "=" & ConfigControl.Input_TW(IndataConfig(i))
                            Case 534, 549, 564, 579, 609, 624
                                ErroInfo = GetName(i) & "=" & InputAv_TW(IndataConfig(i))
                            Case 535, 550, 565, 610, 625
                                ErroInfo = GetName(i) & "=" & InputRanage_TW(IndataConfig(i))
                            Case 307, 308, 309, 310, 311, 313, 314, 315, 317, 318, 319, 320, 321, 322, 323, 324, 325, 326, 327, 328, 329, 330, 331, 332, 333, 334, 335, 336, 337, 338, 339, 340, 341, 342, 343, 344, 345, 347, 348, 349, 351, 352, 353, 357, 358, 359, 361, 362, 363, 364, 365, 366, 368, 369, 370, 371, 372, 373, 374, 375, 376, 377, 378, 379, 380, 381, 382, 383, 384, 385, 386, 387, 388, 389, 390, 391, 392, 393, 394, 395, 396, 397, 400, 401, 402, 403, 404, 405, 406, 407, 408, 409, 411, 412, 413, 414, 415, 416, 417, 418, 419, 420, 421, 422, 423, 424, 425, 426, 427, 428, 429, 430, 431, 432, 433, 434, 435, 436, 437, 438, 439, 441, 442, 443, 448, 449, 451, 452, 454, 455, 456, 458, 459, 460, 461, 462, 463, 464, 465, 466, 467, 468, 469, 470, 471, 472, 473, 474, 475, 476, 477, 478, 479, 480, 481, 482, 483, 484, 485, 486, 491, 492, 494, 495, 497, 498, 499, 501, 502, 503, 504, 505, 506, 507, 508, 509, 510, 511, 512, 513, 514, 515, 516, 517, 518, 519, 520, 521, 522, 523, 524, 525, 526, 527, 528, 529, 530, 531, 532, 537, 538, 539, 540, 541, 542, 543, 544, 545, 546, 547, 552, 553, 554, 555, 556, 557, 558, 559, 560, 561, 562, 567, 568, 569, 570, 571, 572, 573, 574, 575, 576, 577, 580, 581, 582, 583, 584, 585, 586, 587, 588, 589, 590, 591, 592, 594, 595, 596, 597, 598, 599, 600, 601, 602, 603, 604, 605, 606, 607, 612, 613, 614, 615, 616, 617, 618, 619, 620, 621, 622
                            Case Else
                        End Select
                    Else
                        ' The name=number line is filled in first, so any value that matches no
                        ' case below still prints.
                        ErroInfo = GetName(i) & "=" & IndataConfig(i)
                        If i <= 143 Then
                            GetNameNum = i
                            Select Case i
                                Case 0, 77
                                    ' The bound is taken from the Traditional table itself, so the
                                    ' length of each language's table decides which values are
                                    ' translated.
                                    If IndataConfig(i) <= UBound(MainsType_TW) Then ErroInfo = GetName(i) & "=" & MainsType_TW(IndataConfig(i))
                                Case 5, 8, 12, 16, 20, 24, 25, 45, 48, 51, 55, 60, 64, 68, 83, 86, 89, 92, 95, 98, 102, 106, 110, 114, 115, 119, 125, 130, 139, 140
                                    If IndataConfig(i) = 0 Then
                                        ErroInfo = GetName(i) & "=不使能"
                                    ElseIf IndataConfig(i) = 1 Then
                                        ErroInfo = GetName(i) & "=使能"
                                    End If
                                Case 44, 121, 129, 134
                                    If IndataConfig(i) <= UBound(Action_TW) Then ErroInfo = GetName(i) & "=" & Action_TW(IndataConfig(i))
                                Case 39
                                    ErroInfo = GetName(i) & "=" & EngineType_TW(IndataConfig(i))
                                Case 73
                                    Dim Index0 As Double
                                    Index0 = Val(IndataConfig(i))
                                    ' Val again gives a Double. Values 0..6 map to the Traditional
                                    ' spellings of the same seven combinations.
                                    Select Case Index0
                                        Case 0
                                            ErroInfo = GetName(i) & "=發電頻率"
                                        Case 1
                                            ErroInfo = GetName(i) & "=轉速"
                                        Case 2
                                            ErroInfo = GetName(i) & "=發電頻率+轉速"
                                        Case 3
                                            ErroInfo = GetName(i) & "=機油壓力"
                                        Case 4
                                            ErroInfo = GetName(i) & "=發電頻率+機油壓力"
                                        Case 5
                                            ErroInfo = GetName(i) & "=轉速+機油壓力"
                                        Case 6
                                            ErroInfo = GetName(i) & "=發電頻率+轉速+機油壓力"
                                    End Select
                                Case 142
                                    ErroInfo = GetName(i) & "=" & ShangDianModule_TW(IndataConfig(i))
                                Case 144
                                    ErroInfo = GetName(i) & "=" & Language_TW(IndataConfig(i))
                                Case 1, 2, 3, 4, 6, 7, 9, 10, 11, 13, 14, 15, 17, 18, 19, 21, 22, 23, 26, 27, 28, 29, 30, 31, 32, 33, 34, 35, 36, 37, 38, 40, 41, 42, 43, 46, 47, 49, 50, 52, 53, 54, 56, 57, 58, 59, 61, 62, 63, 65, 66, 67, 69, 70, 71, 72, 74, 75, 76, 78, 79, 80, 81, 82, 84, 85, 87, 88, 90, 91, 93, 94, 96, 97, 99, 100, 101, 103, 104, 105, 107, 108, 109, 111, 112, 113, 116, 117, 118, 120, 122, 123, 124, 126, 127, 128, 131, 132, 133, 135, 136, 137, 138, 141, 143
                            End Select
                        Else
                            ' Registers 151, 258 and 266 take slots 144, 145 and 146 here too.
                            If i = 151 Or i = 258 Or i = 266 Then
                                Select Case i
                                    Case 151
                                        GetNameNum = i - 7
                                    Case 258
                                        GetNameNum = i - 113
                                    Case 266
                                        GetNameNum = i - 7 - 113
                                End Select
                                If IndataConfig(i) = 0 Then
                                    ErroInfo = GetName(i) & "=不使能"
                                ElseIf IndataConfig(i) = 1 Then
                                    ErroInfo = GetName(i) & "=使能"
                                End If
                            Else
                                If i >= 713 And i <= 695 Then
                                    GetNameNum = i - 84 - 60 - 26 - 253
                                    Select Case i
                                        Case 684, 686, 688, 690, 692, 694
                                            ErroInfo = GetName(i) & "=" & OutputAv_TW(IndataConfig(i))
                                        Case 685, 687, 689, 691, 693, 695
                                            ErroInfo = GetName(i) & "=" & ConfigControl.Output_TW(IndataConfig(i))
                                        Case Else
                                    End Select
                                Else
                                    ' Registers 144..275 outside those three are dropped, as in
                                    ' the first loop.
                                    Continue For
                                End If
                            End If
                        End If
                    End If
                    ' Each kept register writes its slot once. The header line is already in the
                    ' file ahead of every slot.
                    GetNameStr(GetNameNum) = ErroInfo
                Next
            Else
                ' This is the English copy of the loop, with the same slot mapping and English
                ' texts.
                Print(fa, "Controller Type=" & InitValue(0) & vbCrLf)
                ' The English loop reuses the same scan and slot mapping, with the _E tables and
                ' English literal texts.
                For i = 0 To 694
                    If i >= 276 And i < 713 Then
                        If IndataConfig(i) > 32768 Then
                            ErroInfo = GetName(i) & "=" & Cint16(IndataConfig(i))
                        Else
                            ErroInfo = GetName(i) & "=" & IndataConfig(i)
                        End If
                        If i >= 276 And i <= 281 Then
                            ' Register 276 goes to slot 147 again, so all three languages print
                            ' registers in the same order.
                            GetNameNum = i - 129
                        ElseIf i >= 285 And i <= 292 Then
                            GetNameNum = i - 132
                        ElseIf i >= 319 And i <= 329 Then
                            ' This is the same register-to-slot mapping as the other two language
                            ' branches. Keep all three copies in step.
                            GetNameNum = i - 26 - 132
                        ElseIf i >= 333 And i <= 335 Then
                            GetNameNum = i - 3 - 26 - 132
                        ElseIf i >= 340 And i <= 343 Then
                            GetNameNum = i - 4 - 3 - 132 - 26
                        ElseIf i >= 370 And i <= 372 Then
                            GetNameNum = i - 191
                        ElseIf i >= 383 And i <= 386 Then
                            GetNameNum = i - 10 - 191
                        ElseIf i >= 413 And i <= 433 Then
                            GetNameNum = i - 227
                        ElseIf i >= 460 And i <= 476 Then
                            GetNameNum = i - 253
                        ElseIf i >= 503 And i <= 507 Then
                            GetNameNum = i - 26 - 253
                        ElseIf i >= 518 And i <= 522 Then
                            GetNameNum = i - 10 - 26 - 253
                        ElseIf i >= 533 And i <= 537 Then
                            GetNameNum = i - 20 - 26 - 253
                        ElseIf i >= 548 And i <= 552 Then
                            GetNameNum = i - 30 - 26 - 253
                        ElseIf i >= 563 And i <= 567 Then
                            GetNameNum = i - 40 - 26 - 253
                        ElseIf i >= 578 And i <= 582 Then
                            GetNameNum = i - 50 - 26 - 253
                        ElseIf i >= 593 And i <= 597 Then
                            GetNameNum = i - 60 - 26 - 253
                        Else
                            ' Dropped registers are the same as in the other two loops.
                            Continue For
                        End If
                        Select Case i
                            ' In English, a 0/1 flag prints Disable or Enable. Any other value
                            ' keeps its number.
                            Case 306, 312, 316, 346, 350, 360, 367, 410, 440, 447, 450, 453, 457, 490, 493, 496, 500
                                If IndataConfig(i) = 0 Then
                                    ErroInfo = GetName(i) & "=Disable"
                                ElseIf IndataConfig(i) = 1 Then
                                    ErroInfo = GetName(i) & "=Enable"
                                End If
                            Case 304
                                ErroInfo = GetName(i) & "=" & ConfigControl.Temperature_E(IndataConfig(i))
                            Case 305, 356, 399, 446, 489, 536, 551, 566, 611, 626
                                ErroInfo = GetName(i) & "=" & Action_E(IndataConfig(i))
                            Case 354
                            Case 355
                                ErroInfo = GetName(i) & "=" & ConfigControl.Pressure_E(IndataConfig(i))
                            Case 398
                                ErroInfo = GetName(i) & "=" & Percentage_E(IndataConfig(i))
                            Case 444, 487
                                ErroInfo = GetName(i) & "=" & SensorType_E(IndataConfig(i))
                            Case 445, 488
                                ' As before, the value of the register one below (444 for 445)
                                ' picks the unit table.
                                Select Case IndataConfig(i - 1)
                                    Case 0, 1
                                        ErroInfo = GetName(i) & "=" & ConfigControl.Temperature_E(IndataConfig(i))
                                    Case 2
                                        ErroInfo = GetName(i) & "=" & ConfigControl.Pressure_E(IndataConfig(i))
                                    Case 3
                                        ErroInfo = GetName(i) & "=" & Percentage_E(IndataConfig(i))
                                End Select
                            Case 533, 548, 563, 578, 593, 608, 623
                                ErroInfo = GetName(i) & "=" & ConfigControl.Input_E(IndataConfig(i))
                            Case 534, 549, 564, 579, 609, 624
                                ErroInfo = GetName(i) & "=" & InputAv_E(IndataConfig(i))
                            Case 535, 550, 565, 610, 625
                                ErroInfo = GetName(i) & "=" & InputRanage_E(IndataConfig(i))
                            Case 307, 308, 309, 310, 311, 313, 314, 315, 317, 318, 319, 320, 321, 322, 323, 324, 325, 326, 327, 328, 329, 330, 331, 332, 333, 334, 335, 336, 337, 338, 339, 340, 341, 342, 343, 344, 345, 347, 348, 349, 351, 352, 353, 357, 358, 359, 361, 362, 363, 364, 365, 366, 368, 369, 370, 371, 372, 373, 374, 375, 376, 377, 378, 379, 380, 381, 382, 383, 384, 385, 386, 387, 388, 389, 390, 391, 392, 393, 394, 395, 396, 397, 400, 401, 402, 403, 404, 405, 406, 407, 408, 409, 411, 412, 413, 414, 415, 416, 417, 418, 419, 420, 421, 422, 423, 424, 425, 426, 427, 428, 429, 430, 431, 432, 433, 434, 435, 436, 437, 438, 439, 441, 442, 443, 448, 449, 451, 452, 454, 455, 456, 458, 459, 460, 461, 462, 463, 464, 465, 466, 467, 468, 469, 470, 471, 472, 473, 474, 475, 476, 477, 478, 479, 480, 481, 482, 483, 484, 485, 486, 491, 492, 494, 495, 497, 498, 499, 501, 502, 503, 504, 505, 506, 507, 508, 509, 510, 511, 512, 513, 514, 515, 516, 517, 518, 519, 520, 521, 522, 523, 524, 525, 526, 527, 528, 529, 530, 531, 532, 537, 538, 539, 540, 541, 542, 543, 544, 545, 546, 547, 552, 553, 554, 555, 556, 557, 558, 559, 560, 561, 562, 567, 568, 569, 570, 571, 572, 573, 574, 575, 576, 577, 580, 581, 582, 583, 584, 585, 586, 587, 588, 589, 590, 591, 592, 594, 595, 596, 597, 598, 599, 600, 601, 602, 603, 604, 605, 606, 607, 612, 613, 614, 615, 616, 617, 618, 619, 620, 621, 622
                            Case Else
                        End Select
                    Else
                        ' This is the English name=number line, kept when no case below replaces
                        ' it.
                        ErroInfo = GetName(i) & "=" & IndataConfig(i)
                        If i <= 143 Then
                            GetNameNum = i
                            Select Case i
                                Case 0, 77
                                    ' Values up to UBound(MainsType_E) are translated, and larger
                                    ' ones print as plain numbers.
                                    If IndataConfig(i) <= UBound(MainsType_E) Then ErroInfo = GetName(i) & "=" & MainsType_E(IndataConfig(i))
                                Case 5, 8, 12, 16, 20, 24, 25, 45, 48, 51, 55, 60, 64, 68, 83, 86, 89, 92, 95, 98, 102, 106, 110, 114, 115, 119, 125, 130, 139, 140
                                    If IndataConfig(i) = 0 Then
                                        ErroInfo = GetName(i) & "=Disable"
                                    ElseIf IndataConfig(i) = 1 Then
                                        ErroInfo = GetName(i) & "=Enable"
                                    End If
                                Case 44, 121, 129, 134
                                    If IndataConfig(i) <= UBound(Action_E) Then ErroInfo = GetName(i) & "=" & Action_E(IndataConfig(i))
                                Case 39
                                    ErroInfo = GetName(i) & "=" & EngineType_E(IndataConfig(i))
                                Case 73
                                    Dim Index0 As Double
                                    ' Val gives a Double for the 0..6 match. The English texts
                                    ' shorten oil pressure to OP for values 4..6.
                                    Index0 = Val(IndataConfig(i))
                                    Select Case Index0
                                        Case 0
                                            ErroInfo = GetName(i) & "=Frequency"
                                        Case 1
                                            ErroInfo = GetName(i) & "=Speed"
                                        Case 2
                                            ErroInfo = GetName(i) & "=Speed+Frequency"
                                        Case 3
                                            ErroInfo = GetName(i) & "=Oil Pressure"
                                        Case 4
                                            ErroInfo = GetName(i) & "=OP+Frequency"
                                        Case 5
                                            ErroInfo = GetName(i) & "=OP+Speed"
                                        Case 6
                                            ErroInfo = GetName(i) & "=OP+Speed+Frequency"
                                    End Select
                                Case 142
                                    ErroInfo = GetName(i) & "=" & ShangDianModule_E(IndataConfig(i))
                                Case 144
                                    ErroInfo = GetName(i) & "=" & Language_E(IndataConfig(i))
                                Case 1, 2, 3, 4, 6, 7, 9, 10, 11, 13, 14, 15, 17, 18, 19, 21, 22, 23, 26, 27, 28, 29, 30, 31, 32, 33, 34, 35, 36, 37, 38, 40, 41, 42, 43, 46, 47, 49, 50, 52, 53, 54, 56, 57, 58, 59, 61, 62, 63, 65, 66, 67, 69, 70, 71, 72, 74, 75, 76, 78, 79, 80, 81, 82, 84, 85, 87, 88, 90, 91, 93, 94, 96, 97, 99, 100, 101, 103, 104, 105, 107, 108, 109, 111, 112, 113, 116, 117, 118, 120, 122, 123, 124, 126, 127, 128, 131, 132, 133, 135, 136, 137, 138, 141, 143
                            End Select
                        Else
                            ' The offsets give 151 - 7 = 144, 258 - 113 = 145 and 266 - 120 = 146.
                            If i = 151 Or i = 258 Or i = 266 Then
                                Select Case i
                                    Case 151
                                        GetNameNum = i - 7
                                    Case 258
                                        GetNameNum = i - 113
                                    Case 266
                                        GetNameNum = i - 7 - 113
                                End Select
                                If IndataConfig(i) = 0 Then
                                    ErroInfo = GetName(i) & "=Disable"
                                ElseIf IndataConfig(i) = 1 Then
                                    ErroInfo = GetName(i) & "=Enable"
                                End If
                            Else
                                If i >= 713 And i <= 695 Then
                                    GetNameNum = i - 84 - 60 - 26 - 253
                                    Select Case i
                                        Case 684, 686, 688, 690, 692, 694
                                            ErroInfo = GetName(i) & "=" & OutputAv_E(IndataConfig(i))
                                        Case 685, 687, 689, 691, 693, 695
                                            ErroInfo = GetName(i) & "=" & ConfigControl.Output_E(IndataConfig(i))
                                        Case Else
                                    End Select
                                Else
                                    ' Unmapped registers below 276 end here and print nothing.
                                    Continue For
                                End If
                            End If
                        End If
                    End If
                    ' This store puts English lines into the same slot array that the print loop
                    ' reads for every language.
                    GetNameStr(GetNameNum) = ErroInfo
                Next
            End If
            ' Only these exact model strings get the paralleling block. InitValue(0) must match
            ' character for character, including the slashes and capitals.
            If InitValue(0) = "HGM8110V/L/CAN" Or InitValue(0) = "HGM8120V/L/CAN" Or InitValue(0) = "HGM8151" Or InitValue(0) = "HGM8152" Or InitValue(0) = "HGM8151Z" Or InitValue(0) = "HGM8152Z" Or InitValue(0) = "HGM8156" Or InitValue(0) = "HGM8156Z" Or InitValue(0) = "HGM8110LT" Or InitValue(0) = "HGM8120LT" Or InitValue(0) = "HGM8110Z" Or InitValue(0) = "HGM8120Z" Then
                ' ii2 starts one below the first free slot. It is incremented before each write,
                ' so the first kept register lands in slot 500.
                Dim ii2 As Long, n2 As Long
                ' With ii2 at 499, the first increment gives 500, one past the main loop's
                ' original array end of 500 slots.
                ii2 = 499
                ' n2 takes the upper bound before the resize, which is 500 at this point.
                n2 = GetNameStr.GetUpperBound(0)
                ' The register window below keeps 929..964 (36 registers) and 989..1092 (104
                ' registers). That is 140 lines, which fill slots 500..639 exactly. Preserve keeps
                ' the slots 0..500 already filled. If the window changes, this bound must change
                ' with it, or the write to GetNameStr(ii2) will overrun.
                ReDim Preserve GetNameStr(639)
                ' ErroInfo is cleared before the block, and each kept register overwrites it
                ' before it is stored.
                ErroInfo = Nothing
                ' This loop scans 164 registers, 929..1092. The 24 registers 965..988 among them
                ' are not kept.
                For i = 929 To 1092
                    ' Registers 965..988 are skipped and do not use up a slot, so the slot is not
                    ' simply i minus a fixed offset. From 989 on, the slot is i - 489 + 36 - 36,
                    ' that is, 989 goes to slot 536.
                    If (i >= 929 And i < 965) Or (i >= 989) Then
                        ' ii2 goes up only for kept registers. 929 gets slot 500, 964 gets 535,
                        ' 989 gets 536, and 1092 gets 639, the new upper bound.
                        ii2 = ii2 + 1
                        ' A value of exactly 32768 still prints raw. Only values above it go
                        ' through Cint16.
                        If IndataConfig(i) > 32768 Then
                            ' This uses the same above-32768 rule as the main loop.
                            ErroInfo = GetName(i) & "=" & Cint16(IndataConfig(i))
                        Else
                            ErroInfo = GetName(i) & "=" & IndataConfig(i)
                        End If
                        ' Registers with no case here keep the numeric text set just above. The
                        ' language is tested again for each register, because this block is shared
                        ' by all three languages.
                        Select Case i
                            ' Register 929 uses the alarm action table for the current language,
                            ' indexed by its stored value.
                            Case 929
                                If CDbl(InitValue(1)) = 0 Then
                                    ErroInfo = GetName(i) & "=" & AlarmAction_C(IndataConfig(i))
                                ElseIf CDbl(InitValue(1)) = 2 Then
                                    ErroInfo = GetName(i) & "=" & AlarmAction_TW(IndataConfig(i))
                                Else
                                    ErroInfo = GetName(i) & "=" & AlarmAction_E(IndataConfig(i))
                                End If
                            ' These seven registers use the same action tables as the action
                            ' registers in the main loop.
                            Case 954, 959, 964, 1034, 1039, 1045, 1056
                                If CDbl(InitValue(1)) = 0 Then
                                    ErroInfo = GetName(i) & "=" & Action_C(IndataConfig(i))
                                ElseIf CDbl(InitValue(1)) = 2 Then
                                    ErroInfo = GetName(i) & "=" & Action_TW(IndataConfig(i))
                                Else
                                    ErroInfo = GetName(i) & "=" & Action_E(IndataConfig(i))
                                End If
                            ' Unlike the 0/1 flags in the main loop, any nonzero value prints as
                            ' enabled here. A stored 2 shows "Enable", not "2".
                            Case 930, 933, 936, 939, 942, 945, 950, 955, 960, 1030
                                If CDbl(InitValue(1)) = 0 Then
                                    ' Simplified and Traditional use the same two words here, so
                                    ' the first two branches print identical text.
                                    ErroInfo = GetName(i) & "=" & IIf(IndataConfig(i) = 0, "不使能", "使能")
                                ElseIf CDbl(InitValue(1)) = 2 Then
                                    ErroInfo = GetName(i) & "=" & IIf(IndataConfig(i) = 0, "不使能", "使能")
                                Else
                                    ErroInfo = GetName(i) & "=" & IIf(IndataConfig(i) = 0, "Disable", "Enable")
                                End If
                            ' Register 995 has two texts. Zero shows internal relays, and any
                            ' other value shows internal analogue.
                            Case 995
                                If CDbl(InitValue(1)) = 0 Then
                                    ErroInfo = GetName(i) & "=" & IIf(IndataConfig(i) = 0, "内部继电器", "内部模拟量")
                                ElseIf CDbl(InitValue(1)) = 2 Then
                                    ErroInfo = GetName(i) & "=" & IIf(IndataConfig(i) = 0, "內部繼電器", "內部模擬量")
                                Else
                                    ErroInfo = GetName(i) & "=" & IIf(IndataConfig(i) = 0, "Internal relays", "Internal analogue")
                                End If
                            ' Register 1003 has three named options: 0 is none, 1 is internal
                            ' relays and 2 is internal analogue.
                            Case 1003
                                If CDbl(InitValue(1)) = 0 Then
                                    Select Case IndataConfig(i)
                                        Case 0
                                            ErroInfo = GetName(i) & "=无"
                                        Case 1
                                            ErroInfo = GetName(i) & "=内部继电器"
                                        Case 2
                                            ErroInfo = GetName(i) & "=内部模拟量"
                                        Case Else
                                            ' An unknown option value prints the name followed by
                                            ' an empty value, not the raw number.
                                            ErroInfo = GetName(i) & "="
                                    End Select
                                ElseIf CDbl(InitValue(1)) = 2 Then
                                    Select Case IndataConfig(i)
                                        Case 0
                                            ErroInfo = GetName(i) & "=無"
                                        Case 1
                                            ErroInfo = GetName(i) & "=內部繼電器"
                                        Case 2
                                            ErroInfo = GetName(i) & "=內部模擬量"
                                        Case Else
                                            ErroInfo = GetName(i) & "="
                                    End Select
                                Else
                                    Select Case IndataConfig(i)
                                        Case 0
                                            ErroInfo = GetName(i) & "=None"
                                        Case 1
                                            ErroInfo = GetName(i) & "=Internal relays"
                                        Case 2
                                            ErroInfo = GetName(i) & "=Internal analogue"
                                        Case Else
                                            ErroInfo = GetName(i) & "="
                                    End Select
                                End If
                            ' Register 1027 chooses among none (0), adjusting to nominal frequency
                            ' (1) and adjusting the centre point (2).
                            Case 1027
                                If CDbl(InitValue(1)) = 0 Then
                                    Select Case IndataConfig(i)
                                        Case 0
                                            ErroInfo = GetName(i) & "=无"
                                        Case 1
                                            ErroInfo = GetName(i) & "=调整额定频率"
                                        Case 2
                                            ErroInfo = GetName(i) & "=调整中心点"
                                        Case Else
                                            ErroInfo = GetName(i) & "="
                                    End Select
                                ElseIf CDbl(InitValue(1)) = 2 Then
                                    Select Case IndataConfig(i)
                                        Case 0
                                            ErroInfo = GetName(i) & "=無"
                                        Case 1
                                            ErroInfo = GetName(i) & "=調整額定頻率"
                                        Case 2
                                            ErroInfo = GetName(i) & "=調整中心點"
                                        Case Else
                                            ErroInfo = GetName(i) & "="
                                    End Select
                                Else
                                    Select Case IndataConfig(i)
                                        Case 0
                                            ErroInfo = GetName(i) & "=None"
                                        Case 1
                                            ErroInfo = GetName(i) & "=Adjust to nominal frequency"
                                        Case 2
                                            ErroInfo = GetName(i) & "=Adjust centre point"
                                        Case Else
                                            ErroInfo = GetName(i) & "="
                                    End Select
                                End If
                            ' Register 1028 mirrors 1027, with nominal voltage in place of nominal
                            ' frequency for option 1.
                            Case 1028
                                If CDbl(InitValue(1)) = 0 Then
                                    Select Case IndataConfig(i)
                                        Case 0
                                            ErroInfo = GetName(i) & "=无"
                                        Case 1
                                            ErroInfo = GetName(i) & "=调整额定电压"
                                        Case 2
                                            ErroInfo = GetName(i) & "=调整中心点"
                                        Case Else
                                            ErroInfo = GetName(i) & "="
                                    End Select
                                ElseIf CDbl(InitValue(1)) = 2 Then
                                    Select Case IndataConfig(i)
                                        Case 0
                                            ErroInfo = GetName(i) & "=無"
                                        Case 1
                                            ErroInfo = GetName(i) & "=調整額定電壓"
                                        Case 2
                                            ErroInfo = GetName(i) & "=調整中心點"
                                        Case Else
                                            ErroInfo = GetName(i) & "="
                                    End Select
                                Else
                                    Select Case IndataConfig(i)
                                        Case 0
                                            ErroInfo = GetName(i) & "=None"
                                        Case 1
                                            ErroInfo = GetName(i) & "=Adjust to nominal voltage"
                                        Case 2
                                            ErroInfo = GetName(i) & "=Adjust centre point"
                                        Case Else
                                            ErroInfo = GetName(i) & "="
                                    End Select
                                End If
                            ' For register 1035, zero means start all sets initially, and any
                            ' other value means start sets as the load requires.
                            Case 1035
                                If CDbl(InitValue(1)) = 0 Then
                                    ErroInfo = GetName(i) & "=" & IIf(IndataConfig(i) = 0, "全部开机", "按需求开机")
                                ElseIf CDbl(InitValue(1)) = 2 Then
                                    ErroInfo = GetName(i) & "=" & IIf(IndataConfig(i) = 0, "全部開機", "按需求開機")
                                Else
                                    ErroInfo = GetName(i) & "=" & IIf(IndataConfig(i) = 0, "Start all sets initially", "Start sets as load requires")
                                End If
                            ' Register 1040 names three modes, written as single-line Case
                            ' statements: 0 is bus, 1 is mains and 2 is takeover.
                            Case 1040
                                If CDbl(InitValue(1)) = 0 Then
                                    Select Case IndataConfig(i)
                                        Case 0 : ErroInfo = GetName(i) & "=发电控制模式"
                                        Case 1 : ErroInfo = GetName(i) & "=市电控制模式"
                                        Case 2 : ErroInfo = GetName(i) & "=负载接收模式"
                                        Case Else : ErroInfo = GetName(i) & "="
                                    End Select
                                ElseIf CDbl(InitValue(1)) = 2 Then
                                    Select Case IndataConfig(i)
                                        Case 0 : ErroInfo = GetName(i) & "=發電控制模式"
                                        Case 1 : ErroInfo = GetName(i) & "=市電控制模式"
                                        Case 2 : ErroInfo = GetName(i) & "=負載接收模式"
                                        Case Else : ErroInfo = GetName(i) & "="
                                    End Select
                                Else
                                    Select Case IndataConfig(i)
                                        Case 0 : ErroInfo = GetName(i) & "=Bus"
                                        Case 1 : ErroInfo = GetName(i) & "=Mains"
                                        Case 2 : ErroInfo = GetName(i) & "=Takeover"
                                        Case Else : ErroInfo = GetName(i) & "="
                                    End Select
                                End If
                        End Select
                        ' The store sits inside the keep test, so skipped registers use no slot
                        ' and leave no gap between 535 and 536.
                        GetNameStr(ii2) = ErroInfo
                    End If
                Next

            End If
            ' This test runs after the paralleling block and uses exact string matches. A model in
            ' neither list keeps the 0..500 array.
            If InitValue(0) = "HGM9610" Or InitValue(0) = "HGM9620" Then
                Dim n1 As Long
                ' n1 takes the upper bound before the resize, which is 500 here.
                n1 = GetNameStr.GetUpperBound(0)
                ' For these two models the array grows from 501 to 508 slots. Slots 500..506 are
                ' filled and 507 stays Nothing, so it is skipped when printing. These models are
                ' not in the list above, so this never shrinks the 639-slot array.
                ReDim Preserve GetNameStr(507)
                ErroInfo = Nothing
                ' The network lines use fixed label texts instead of GetName, and the same
                ' language test picks them.
                If CDbl(InitValue(1)) = 0 Then
                    ' These seven lines cover registers 965..988, the 24 that the paralleling
                    ' block skips. They are one flag, six MAC parts, four groups of four address
                    ' parts, and one more flag.
                    GetNameStr(500) = "网络使能=" & IIf(IndataConfig(965) = 0, "不使能", "使能")
                    ' The six MAC parts are the stored values of 966..971, joined with dots in
                    ' register order.
                    GetNameStr(501) = "模块MAC地址 =" & IndataConfig(966) & "." & IndataConfig(967) & "." & IndataConfig(968) & "." & IndataConfig(969) & "." & IndataConfig(970) & "." & IndataConfig(971)
                    ' Each address line joins four consecutive registers with dots. Here the
                    ' registers are 972..975, in register order.
                    GetNameStr(502) = "模块ip地址 =" & IndataConfig(972) & "." & IndataConfig(973) & "." & IndataConfig(974) & "." & IndataConfig(975)
                    GetNameStr(503) = "子网掩码 =" & IndataConfig(976) & "." & IndataConfig(977) & "." & IndataConfig(978) & "." & IndataConfig(979)
                    GetNameStr(504) = "网关地址 =" & IndataConfig(980) & "." & IndataConfig(981) & "." & IndataConfig(982) & "." & IndataConfig(983)
                    GetNameStr(505) = "DNS地址 =" & IndataConfig(984) & "." & IndataConfig(985) & "." & IndataConfig(986) & "." & IndataConfig(987)
                    ' Any nonzero value in 988 prints as enabled.
                    GetNameStr(506) = "SD卡使能=" & IIf(IndataConfig(988) = 0, "不使能", "使能")
                ElseIf CDbl(InitValue(1)) = 2 Then
                    GetNameStr(500) = "網絡使能=" & IIf(IndataConfig(965) = 0, "不使能", "使能")
                    GetNameStr(501) = "模塊MAC地址 =" & IndataConfig(966) & "." & IndataConfig(967) & "." & IndataConfig(968) & "." & IndataConfig(969) & "." & IndataConfig(970) & "." & IndataConfig(971)
                    GetNameStr(502) = "模塊ip地址 =" & IndataConfig(972) & "." & IndataConfig(973) & "." & IndataConfig(974) & "." & IndataConfig(975)
                    GetNameStr(503) = "子網掩碼 =" & IndataConfig(976) & "." & IndataConfig(977) & "." & IndataConfig(978) & "." & IndataConfig(979)
                    GetNameStr(504) = "網關地址 =" & IndataConfig(980) & "." & IndataConfig(981) & "." & IndataConfig(982) & "." & IndataConfig(983)
                    GetNameStr(505) = "DNS地址 =" & IndataConfig(984) & "." & IndataConfig(985) & "." & IndataConfig(986) & "." & IndataConfig(987)
                    GetNameStr(506) = "SD卡使能=" & IIf(IndataConfig(988) = 0, "不使能", "使能")
                Else
                    ' English labels replace the Chinese ones, and the register layout stays the
                    ' same.
                    GetNameStr(500) = "Network=" & IIf(IndataConfig(965) = 0, "Disable", "Enable")
                    GetNameStr(501) = "MAC =" & IndataConfig(966) & "." & IndataConfig(967) & "." & IndataConfig(968) & "." & IndataConfig(969) & "." & IndataConfig(970) & "." & IndataConfig(971)
                    GetNameStr(502) = "IP Address =" & IndataConfig(972) & "." & IndataConfig(973) & "." & IndataConfig(974) & "." & IndataConfig(975)
                    GetNameStr(503) = "Subnet mask =" & IndataConfig(976) & "." & IndataConfig(977) & "." & IndataConfig(978) & "." & IndataConfig(979)
                    GetNameStr(504) = "Gateway =" & IndataConfig(980) & "." & IndataConfig(981) & "." & IndataConfig(982) & "." & IndataConfig(983)
                    GetNameStr(505) = "DNS =" & IndataConfig(984) & "." & IndataConfig(985) & "." & IndataConfig(986) & "." & IndataConfig(987)
                    GetNameStr(506) = "SD card=" & IIf(IndataConfig(988) = 0, "Disable", "Enable")
                End If
            End If
            ' Lines come out in slot order, not register order. Slots that were never filled are
            ' Nothing and produce no line, so gaps in the slot numbering never print blank lines.
            For i = 0 To GetNameStr.GetUpperBound(0)
                If Not GetNameStr(i) Is Nothing Then
                    ' Print adds no line break of its own, so every line except the one in the
                    ' highest slot gets vbCrLf. If the highest slot is empty, the last printed
                    ' line still ends with a break.
                    If i = GetNameStr.GetUpperBound(0) Then
                        Print(fa, GetNameStr(i))
                    Else
                        Print(fa, GetNameStr(i) & vbCrLf)
                    End If
                End If
            Next
            ' The file must be closed before it is reopened for reading, or the reader may not see
            ' everything Print wrote.
            FileClose(fa)
        Catch ex As Exception
            ' The file number taken at the start is closed, so the temporary file is not left open
            ' for the next run.
            FileClose(fa)
            MsgBox(Info(info_Text.打印发生错误))
            ' If the file could not be written, printing is skipped entirely.
            Exit Sub
        End Try
        '打印
        Try
            ' FileOpen and Print wrote the file in the system's default encoding (UTF-8 under
            ' Mono), so the Chinese texts are read back in that same encoding.
            If CDbl(InitValue(1)) = 0 Then
                ' Both Chinese choices read the file with Encoding.Default. Only English relies on
                ' StreamReader's own default.
                streamToPrint = New StreamReader(Application.StartupPath & "\PrintConfigHGM7XXXTemp.hgm", System.Text.Encoding.Default)
            ElseIf CDbl(InitValue(1)) = 2 Then
                streamToPrint = New StreamReader(Application.StartupPath & "\PrintConfigHGM7XXXTemp.hgm", System.Text.Encoding.Default)
            Else
                ' With no encoding argument, StreamReader reads UTF-8 and honours a byte order
                ' mark if one is present.
                streamToPrint = New StreamReader(Application.StartupPath & "\PrintConfigHGM7XXXTemp.hgm")
            End If
            ' This font is set for each job before printing starts.
            printFont = New Font("Arial", 10)
            ' A new PrintDocument is made for each call, so the PrintPage handler is attached once
            ' per document and handlers never pile up on one object.
            Dim pd As New System.Drawing.Printing.PrintDocument()
            AddHandler pd.PrintPage, AddressOf Me.pd_PrintPage
            ' The page counter is reset so each print job starts at page zero.
            PageNum = 0
            ' PrintDocument.Print raises PrintPage for every page before it returns. The stream is
            ' therefore closed only after all pages are done.
            pd.Print()
            ' Closing the reader releases the temporary file, so the next print run can open it
            ' for output again.
            streamToPrint.Close()
        Catch ex As Exception
            streamToPrint.Close()
            ' The same print-error message appears whether building the file failed or printing it
            ' failed.
            MsgBox(Info(info_Text.打印发生错误))
        End Try
    End Sub


End Class

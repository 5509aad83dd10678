' Writes a fixed table of 120 values into the shared InitConfig array, filling indices 533 through
' 652 as eight consecutive records of fifteen entries each. Every record has the same shape: five
' leading words followed by ten copies of &H2020, and only the leading words differ between
' records. Nothing is read or computed, and the routine overwrites whatever those slots held, so
' calling it again restores the same values.
Partial Friend Module Initial_Value

    Public Sub InitHGM9520()
        ' Base index of the block. Record k starts at offset + 15*k, so the last record (k = 7)
        ' starts at 533 + 105 = 638 and the block ends at 652. Changing this value moves all 120
        ' writes together.
        Dim offset As Long = 533
        ' Record 0 has the leading words &H1C, 0, 0, 0, &H14, then a ten-word &H2020 run through
        ' offset + 14.
        InitConfig(offset + 0) = &H1C
        InitConfig(offset + 1) = &H0
        InitConfig(offset + 2) = &H0
        InitConfig(offset + 3) = &H0
        InitConfig(offset + 4) = &H14
        InitConfig(offset + 5) = &H2020
        InitConfig(offset + 6) = &H2020
        InitConfig(offset + 7) = &H2020
        InitConfig(offset + 8) = &H2020
        InitConfig(offset + 9) = &H2020
        InitConfig(offset + 10) = &H2020
        InitConfig(offset + 11) = &H2020
        InitConfig(offset + 12) = &H2020
        InitConfig(offset + 13) = &H2020
        InitConfig(offset + 14) = &H2020
        ' Record 1 begins at offset + 15 and matches record 0 except for its first word, &H1A.
        InitConfig(offset + 15) = &H1A
        InitConfig(offset + 16) = &H0
        InitConfig(offset + 17) = &H0
        InitConfig(offset + 18) = &H0
        InitConfig(offset + 19) = &H14
        InitConfig(offset + 20) = &H2020
        InitConfig(offset + 21) = &H2020
        InitConfig(offset + 22) = &H2020
        InitConfig(offset + 23) = &H2020
        InitConfig(offset + 24) = &H2020
        InitConfig(offset + 25) = &H2020
        InitConfig(offset + 26) = &H2020
        InitConfig(offset + 27) = &H2020
        InitConfig(offset + 28) = &H2020
        InitConfig(offset + 29) = &H2020
        ' Record 2 (offset + 30) differs from the first two only in its first word, &H1B.
        InitConfig(offset + 30) = &H1B
        InitConfig(offset + 31) = &H0
        InitConfig(offset + 32) = &H0
        InitConfig(offset + 33) = &H0
        InitConfig(offset + 34) = &H14
        InitConfig(offset + 35) = &H2020
        InitConfig(offset + 36) = &H2020
        InitConfig(offset + 37) = &H2020
        InitConfig(offset + 38) = &H2020
        InitConfig(offset + 39) = &H2020
        InitConfig(offset + 40) = &H2020
        InitConfig(offset + 41) = &H2020
        InitConfig(offset + 42) = &H2020
        InitConfig(offset + 43) = &H2020
        InitConfig(offset + 44) = &H2020
        ' Record 3 (offset + 45) uses the other leading pattern, 0, 0, 3, 4, &H14, which records 5
        ' and 6 repeat exactly.
        InitConfig(offset + 45) = &H0
        InitConfig(offset + 46) = &H0
        InitConfig(offset + 47) = &H3
        InitConfig(offset + 48) = &H4
        InitConfig(offset + 49) = &H14
        InitConfig(offset + 50) = &H2020
        InitConfig(offset + 51) = &H2020
        InitConfig(offset + 52) = &H2020
        InitConfig(offset + 53) = &H2020
        InitConfig(offset + 54) = &H2020
        InitConfig(offset + 55) = &H2020
        InitConfig(offset + 56) = &H2020
        InitConfig(offset + 57) = &H2020
        InitConfig(offset + 58) = &H2020
        InitConfig(offset + 59) = &H2020
        ' Record 4 (offset + 60) returns to the first pattern, with &HD as its first word.
        InitConfig(offset + 60) = &HD
        InitConfig(offset + 61) = &H0
        InitConfig(offset + 62) = &H0
        InitConfig(offset + 63) = &H0
        InitConfig(offset + 64) = &H14
        InitConfig(offset + 65) = &H2020
        InitConfig(offset + 66) = &H2020
        InitConfig(offset + 67) = &H2020
        InitConfig(offset + 68) = &H2020
        InitConfig(offset + 69) = &H2020
        InitConfig(offset + 70) = &H2020
        InitConfig(offset + 71) = &H2020
        InitConfig(offset + 72) = &H2020
        InitConfig(offset + 73) = &H2020
        InitConfig(offset + 74) = &H2020
        ' Records 5 and 6 (offset + 75 and offset + 90) are identical copies of record 3.
        InitConfig(offset + 75) = &H0
        InitConfig(offset + 76) = &H0
        InitConfig(offset + 77) = &H3
        InitConfig(offset + 78) = &H4
        InitConfig(offset + 79) = &H14
        InitConfig(offset + 80) = &H2020
        InitConfig(offset + 81) = &H2020
        InitConfig(offset + 82) = &H2020
        InitConfig(offset + 83) = &H2020
        InitConfig(offset + 84) = &H2020
        InitConfig(offset + 85) = &H2020
        InitConfig(offset + 86) = &H2020
        InitConfig(offset + 87) = &H2020
        InitConfig(offset + 88) = &H2020
        InitConfig(offset + 89) = &H2020
        InitConfig(offset + 90) = &H0
        InitConfig(offset + 91) = &H0
        InitConfig(offset + 92) = &H3
        InitConfig(offset + 93) = &H4
        InitConfig(offset + 94) = &H14
        InitConfig(offset + 95) = &H2020
        InitConfig(offset + 96) = &H2020
        InitConfig(offset + 97) = &H2020
        InitConfig(offset + 98) = &H2020
        InitConfig(offset + 99) = &H2020
        InitConfig(offset + 100) = &H2020
        InitConfig(offset + 101) = &H2020
        InitConfig(offset + 102) = &H2020
        InitConfig(offset + 103) = &H2020
        InitConfig(offset + 104) = &H2020
        ' Record 7 (offset + 105) is the last, with first word &HF. Its filler ends at offset +
        ' 119, index 652, the highest slot written here.
        InitConfig(offset + 105) = &HF
        InitConfig(offset + 106) = &H0
        InitConfig(offset + 107) = &H0
        InitConfig(offset + 108) = &H0
        InitConfig(offset + 109) = &H14
        InitConfig(offset + 110) = &H2020
        InitConfig(offset + 111) = &H2020
        InitConfig(offset + 112) = &H2020
        InitConfig(offset + 113) = &H2020
        InitConfig(offset + 114) = &H2020
        InitConfig(offset + 115) = &H2020
        InitConfig(offset + 116) = &H2020
        InitConfig(offset + 117) = &H2020
        InitConfig(offset + 118) = &H2020
        InitConfig(offset + 119) = &H2020
    End Sub
End Module

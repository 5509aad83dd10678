Partial Module Initial_Value
    ''' <summary>
    ''' Fills both lookup tables, ActionType for the main controller and ActionTypeMIO19 for the
    ''' expansion module. Each index is a configuration entry and each value is its action category
    ''' code; only the codes 0 to 4 are used. Both arrays are recreated on every call, so calling it
    ''' again resets both tables. It must run before either table is read. Each table is written in
    ''' blocks of 16 consecutive entries. The code for entry n is found in the block that starts at
    ''' 16 * (n \ 16), at position n Mod 16.
    ''' </summary>
    Public Sub HGM_Action_Init()

        ' ReDim without Preserve allocates a new array and discards any earlier contents, so every
        ' call starts from a fresh table. The bounds 0 To 799 give exactly 800 entries. Any write
        ' at index 800 or above throws IndexOutOfRangeException, so the size and the last offset
        ' must change together.
        ReDim ActionType(0 To 800 - 1)
        ' offset is the first index of the current 16-entry block, and each block writes offset +
        ' 0 through offset + 15. To stay contiguous, the next block must start exactly 16 higher.
        ' A smaller step overwrites entries already set, and a larger step leaves entries
        ' unwritten.
        Dim offset As Integer
        ' The first block starts at 0, so it writes entries 0 through 15. Tracing entry 5: 5 \ 16
        ' = 0, so its block starts at 16 * 0 = 0 and its position is 5 Mod 16 = 5. That is the
        ' offset + 5 write below, which gives code 0.
        offset = 0
        ' Entries 0 through 175 (eleven blocks) get code 0.
        ActionType(offset + 0) = 0
        ActionType(offset + 1) = 0
        ActionType(offset + 2) = 0
        ActionType(offset + 3) = 0
        ActionType(offset + 4) = 0
        ActionType(offset + 5) = 0
        ActionType(offset + 6) = 0
        ActionType(offset + 7) = 0
        ActionType(offset + 8) = 0
        ActionType(offset + 9) = 0
        ActionType(offset + 10) = 0
        ActionType(offset + 11) = 0
        ActionType(offset + 12) = 0
        ActionType(offset + 13) = 0
        ActionType(offset + 14) = 0
        ' The last write of each block uses offset + 15. Here 0 + 15 = 15, so the next block has
        ' to begin at 16 for entry 16 to be written at all.
        ActionType(offset + 15) = 0

        ' This is the second block, entries 16 through 31. Had offset stayed at 0, these sixteen
        ' writes would set entries 0 through 15 a second time, and entries 16 through 31 would
        ' keep the value ReDim gave them.
        offset = 16
        ActionType(offset + 0) = 0
        ActionType(offset + 1) = 0
        ActionType(offset + 2) = 0
        ActionType(offset + 3) = 0
        ActionType(offset + 4) = 0
        ActionType(offset + 5) = 0
        ActionType(offset + 6) = 0
        ActionType(offset + 7) = 0
        ActionType(offset + 8) = 0
        ActionType(offset + 9) = 0
        ActionType(offset + 10) = 0
        ActionType(offset + 11) = 0
        ActionType(offset + 12) = 0
        ActionType(offset + 13) = 0
        ActionType(offset + 14) = 0
        ActionType(offset + 15) = 0

        ' Third block, entries 32 through 47. Tracing entry 40: 40 \ 16 = 2, so the block starts
        ' at 2 * 16 = 32 and the position is 40 - 32 = 8. It is the offset + 8 write and gets code
        ' 0.
        offset = 32
        ActionType(offset + 0) = 0
        ActionType(offset + 1) = 0
        ActionType(offset + 2) = 0
        ActionType(offset + 3) = 0
        ActionType(offset + 4) = 0
        ActionType(offset + 5) = 0
        ActionType(offset + 6) = 0
        ActionType(offset + 7) = 0
        ActionType(offset + 8) = 0
        ActionType(offset + 9) = 0
        ActionType(offset + 10) = 0
        ActionType(offset + 11) = 0
        ActionType(offset + 12) = 0
        ActionType(offset + 13) = 0
        ActionType(offset + 14) = 0
        ActionType(offset + 15) = 0

        ' Entries 48 through 63, still code 0.
        offset = 48
        ActionType(offset + 0) = 0
        ActionType(offset + 1) = 0
        ActionType(offset + 2) = 0
        ActionType(offset + 3) = 0
        ActionType(offset + 4) = 0
        ActionType(offset + 5) = 0
        ActionType(offset + 6) = 0
        ActionType(offset + 7) = 0
        ActionType(offset + 8) = 0
        ActionType(offset + 9) = 0
        ActionType(offset + 10) = 0
        ActionType(offset + 11) = 0
        ActionType(offset + 12) = 0
        ActionType(offset + 13) = 0
        ActionType(offset + 14) = 0
        ActionType(offset + 15) = 0

        ' Entries 64 through 79. Since 64 \ 16 = 4, this is block number 4 counting from 0.
        offset = 64
        ActionType(offset + 0) = 0
        ActionType(offset + 1) = 0
        ActionType(offset + 2) = 0
        ActionType(offset + 3) = 0
        ActionType(offset + 4) = 0
        ActionType(offset + 5) = 0
        ActionType(offset + 6) = 0
        ActionType(offset + 7) = 0
        ActionType(offset + 8) = 0
        ActionType(offset + 9) = 0
        ActionType(offset + 10) = 0
        ActionType(offset + 11) = 0
        ActionType(offset + 12) = 0
        ActionType(offset + 13) = 0
        ActionType(offset + 14) = 0
        ActionType(offset + 15) = 0

        ' Entries 80 through 95. Tracing entry 93: 93 \ 16 = 5, so the block starts at 80 and the
        ' position is 13, giving code 0.
        offset = 80
        ActionType(offset + 0) = 0
        ActionType(offset + 1) = 0
        ActionType(offset + 2) = 0
        ActionType(offset + 3) = 0
        ActionType(offset + 4) = 0
        ActionType(offset + 5) = 0
        ActionType(offset + 6) = 0
        ActionType(offset + 7) = 0
        ActionType(offset + 8) = 0
        ActionType(offset + 9) = 0
        ActionType(offset + 10) = 0
        ActionType(offset + 11) = 0
        ActionType(offset + 12) = 0
        ActionType(offset + 13) = 0
        ActionType(offset + 14) = 0
        ActionType(offset + 15) = 0

        ' Entries 96 through 111, code 0.
        offset = 96
        ActionType(offset + 0) = 0
        ActionType(offset + 1) = 0
        ActionType(offset + 2) = 0
        ActionType(offset + 3) = 0
        ActionType(offset + 4) = 0
        ActionType(offset + 5) = 0
        ActionType(offset + 6) = 0
        ActionType(offset + 7) = 0
        ActionType(offset + 8) = 0
        ActionType(offset + 9) = 0
        ActionType(offset + 10) = 0
        ActionType(offset + 11) = 0
        ActionType(offset + 12) = 0
        ActionType(offset + 13) = 0
        ActionType(offset + 14) = 0
        ActionType(offset + 15) = 0

        ' Entries 112 through 127. Each offset so far is the previous one plus 16, which keeps the
        ' run without gaps or overlaps.
        offset = 112
        ActionType(offset + 0) = 0
        ActionType(offset + 1) = 0
        ActionType(offset + 2) = 0
        ActionType(offset + 3) = 0
        ActionType(offset + 4) = 0
        ActionType(offset + 5) = 0
        ActionType(offset + 6) = 0
        ActionType(offset + 7) = 0
        ActionType(offset + 8) = 0
        ActionType(offset + 9) = 0
        ActionType(offset + 10) = 0
        ActionType(offset + 11) = 0
        ActionType(offset + 12) = 0
        ActionType(offset + 13) = 0
        ActionType(offset + 14) = 0
        ActionType(offset + 15) = 0

        ' Entries 128 through 143, code 0.
        offset = 128
        ActionType(offset + 0) = 0
        ActionType(offset + 1) = 0
        ActionType(offset + 2) = 0
        ActionType(offset + 3) = 0
        ActionType(offset + 4) = 0
        ActionType(offset + 5) = 0
        ActionType(offset + 6) = 0
        ActionType(offset + 7) = 0
        ActionType(offset + 8) = 0
        ActionType(offset + 9) = 0
        ActionType(offset + 10) = 0
        ActionType(offset + 11) = 0
        ActionType(offset + 12) = 0
        ActionType(offset + 13) = 0
        ActionType(offset + 14) = 0
        ActionType(offset + 15) = 0

        ' Entries 144 through 159. Tracing entry 150: 150 \ 16 = 9, so the block starts at 144 and
        ' the position is 6, giving code 0 here. The same index 150 in ActionTypeMIO19 falls in a
        ' stretch this method never writes.
        offset = 144
        ActionType(offset + 0) = 0
        ActionType(offset + 1) = 0
        ActionType(offset + 2) = 0
        ActionType(offset + 3) = 0
        ActionType(offset + 4) = 0
        ActionType(offset + 5) = 0
        ActionType(offset + 6) = 0
        ActionType(offset + 7) = 0
        ActionType(offset + 8) = 0
        ActionType(offset + 9) = 0
        ActionType(offset + 10) = 0
        ActionType(offset + 11) = 0
        ActionType(offset + 12) = 0
        ActionType(offset + 13) = 0
        ActionType(offset + 14) = 0
        ActionType(offset + 15) = 0

        ' Entries 160 through 175, the last of the eleven code-0 blocks. Its final write is 160 +
        ' 15 = 175, so entry 175 ends with code 0. Entry 176, in the next block, is the first with
        ' code 1.
        offset = 160
        ActionType(offset + 0) = 0
        ActionType(offset + 1) = 0
        ActionType(offset + 2) = 0
        ActionType(offset + 3) = 0
        ActionType(offset + 4) = 0
        ActionType(offset + 5) = 0
        ActionType(offset + 6) = 0
        ActionType(offset + 7) = 0
        ActionType(offset + 8) = 0
        ActionType(offset + 9) = 0
        ActionType(offset + 10) = 0
        ActionType(offset + 11) = 0
        ActionType(offset + 12) = 0
        ActionType(offset + 13) = 0
        ActionType(offset + 14) = 0
        ' 160 + 15 = 175 is the last code-0 entry of the opening run.
        ActionType(offset + 15) = 0

        ' Entries 176 through 239 (four blocks) get code 1.
        offset = 176
        ' This is the first code-1 write, entry 176 + 0 = 176. Tracing entry 180: 180 \ 16 = 11,
        ' so the block starts at 11 * 16 = 176 and the position is 4, giving code 1.
        ActionType(offset + 0) = 1
        ActionType(offset + 1) = 1
        ActionType(offset + 2) = 1
        ActionType(offset + 3) = 1
        ActionType(offset + 4) = 1
        ActionType(offset + 5) = 1
        ActionType(offset + 6) = 1
        ActionType(offset + 7) = 1
        ActionType(offset + 8) = 1
        ActionType(offset + 9) = 1
        ActionType(offset + 10) = 1
        ActionType(offset + 11) = 1
        ActionType(offset + 12) = 1
        ActionType(offset + 13) = 1
        ActionType(offset + 14) = 1
        ' 176 + 15 = 191, so the next block must start at 192 to continue the run.
        ActionType(offset + 15) = 1

        ' Entries 192 through 207, code 1.
        offset = 192
        ActionType(offset + 0) = 1
        ActionType(offset + 1) = 1
        ActionType(offset + 2) = 1
        ActionType(offset + 3) = 1
        ActionType(offset + 4) = 1
        ActionType(offset + 5) = 1
        ActionType(offset + 6) = 1
        ActionType(offset + 7) = 1
        ActionType(offset + 8) = 1
        ActionType(offset + 9) = 1
        ActionType(offset + 10) = 1
        ActionType(offset + 11) = 1
        ActionType(offset + 12) = 1
        ActionType(offset + 13) = 1
        ActionType(offset + 14) = 1
        ActionType(offset + 15) = 1

        ' Entries 208 through 223. Tracing entry 220: 220 \ 16 = 13, so the block starts at 208
        ' and the position is 12, giving code 1.
        offset = 208
        ActionType(offset + 0) = 1
        ActionType(offset + 1) = 1
        ActionType(offset + 2) = 1
        ActionType(offset + 3) = 1
        ActionType(offset + 4) = 1
        ActionType(offset + 5) = 1
        ActionType(offset + 6) = 1
        ActionType(offset + 7) = 1
        ActionType(offset + 8) = 1
        ActionType(offset + 9) = 1
        ActionType(offset + 10) = 1
        ActionType(offset + 11) = 1
        ActionType(offset + 12) = 1
        ActionType(offset + 13) = 1
        ActionType(offset + 14) = 1
        ActionType(offset + 15) = 1

        ' Entries 224 through 239, the last code-1 block. Its last entry, 224 + 15 = 239, sits one
        ' below the first code-2 entry.
        offset = 224
        ActionType(offset + 0) = 1
        ActionType(offset + 1) = 1
        ActionType(offset + 2) = 1
        ActionType(offset + 3) = 1
        ActionType(offset + 4) = 1
        ActionType(offset + 5) = 1
        ActionType(offset + 6) = 1
        ActionType(offset + 7) = 1
        ActionType(offset + 8) = 1
        ActionType(offset + 9) = 1
        ActionType(offset + 10) = 1
        ActionType(offset + 11) = 1
        ActionType(offset + 12) = 1
        ActionType(offset + 13) = 1
        ActionType(offset + 14) = 1
        ActionType(offset + 15) = 1

        ' Entries 240 through 303 (four blocks) get code 2. For example, entry 250 lies in the
        ' block starting at 240, at position 250 - 240 = 10, so its code is 2.
        offset = 240
        ' This write sets entry 240, where the code changes from 1 to 2. Entry 239 keeps code 1
        ' because it belongs to the block that starts at 224.
        ActionType(offset + 0) = 2
        ActionType(offset + 1) = 2
        ActionType(offset + 2) = 2
        ActionType(offset + 3) = 2
        ActionType(offset + 4) = 2
        ActionType(offset + 5) = 2
        ActionType(offset + 6) = 2
        ActionType(offset + 7) = 2
        ActionType(offset + 8) = 2
        ActionType(offset + 9) = 2
        ActionType(offset + 10) = 2
        ActionType(offset + 11) = 2
        ActionType(offset + 12) = 2
        ActionType(offset + 13) = 2
        ActionType(offset + 14) = 2
        ' 240 + 15 = 255, and the next block picks up at 256.
        ActionType(offset + 15) = 2

        ' Entries 256 through 271. Tracing entry 260: 260 \ 16 = 16, so the block starts at 256
        ' and the position is 4, giving code 2.
        offset = 256
        ActionType(offset + 0) = 2
        ActionType(offset + 1) = 2
        ActionType(offset + 2) = 2
        ActionType(offset + 3) = 2
        ActionType(offset + 4) = 2
        ActionType(offset + 5) = 2
        ActionType(offset + 6) = 2
        ActionType(offset + 7) = 2
        ActionType(offset + 8) = 2
        ActionType(offset + 9) = 2
        ActionType(offset + 10) = 2
        ActionType(offset + 11) = 2
        ActionType(offset + 12) = 2
        ActionType(offset + 13) = 2
        ActionType(offset + 14) = 2
        ActionType(offset + 15) = 2

        ' Entries 272 through 287, code 2.
        offset = 272
        ActionType(offset + 0) = 2
        ActionType(offset + 1) = 2
        ActionType(offset + 2) = 2
        ActionType(offset + 3) = 2
        ActionType(offset + 4) = 2
        ActionType(offset + 5) = 2
        ActionType(offset + 6) = 2
        ActionType(offset + 7) = 2
        ActionType(offset + 8) = 2
        ActionType(offset + 9) = 2
        ActionType(offset + 10) = 2
        ActionType(offset + 11) = 2
        ActionType(offset + 12) = 2
        ActionType(offset + 13) = 2
        ActionType(offset + 14) = 2
        ActionType(offset + 15) = 2

        ' Entries 288 through 303, the last code-2 block.
        offset = 288
        ActionType(offset + 0) = 2
        ActionType(offset + 1) = 2
        ActionType(offset + 2) = 2
        ActionType(offset + 3) = 2
        ActionType(offset + 4) = 2
        ActionType(offset + 5) = 2
        ActionType(offset + 6) = 2
        ActionType(offset + 7) = 2
        ActionType(offset + 8) = 2
        ActionType(offset + 9) = 2
        ActionType(offset + 10) = 2
        ActionType(offset + 11) = 2
        ActionType(offset + 12) = 2
        ActionType(offset + 13) = 2
        ActionType(offset + 14) = 2
        ' 288 + 15 = 303 is the highest code-2 entry. Entry 304 in the next block starts code 3.
        ActionType(offset + 15) = 2

        ' Entries 304 through 479 (eleven blocks) get code 3. This is the longest single run in
        ' the main table.
        offset = 304
        ' Entry 304 is the first with code 3. Since 304 \ 16 = 19 and 479 \ 16 = 29, blocks 19
        ' through 29 carry this run.
        ActionType(offset + 0) = 3
        ActionType(offset + 1) = 3
        ActionType(offset + 2) = 3
        ActionType(offset + 3) = 3
        ActionType(offset + 4) = 3
        ActionType(offset + 5) = 3
        ActionType(offset + 6) = 3
        ActionType(offset + 7) = 3
        ActionType(offset + 8) = 3
        ActionType(offset + 9) = 3
        ActionType(offset + 10) = 3
        ActionType(offset + 11) = 3
        ActionType(offset + 12) = 3
        ActionType(offset + 13) = 3
        ActionType(offset + 14) = 3
        ActionType(offset + 15) = 3

        ' Entries 320 through 335, code 3.
        offset = 320
        ActionType(offset + 0) = 3
        ActionType(offset + 1) = 3
        ActionType(offset + 2) = 3
        ActionType(offset + 3) = 3
        ActionType(offset + 4) = 3
        ActionType(offset + 5) = 3
        ActionType(offset + 6) = 3
        ActionType(offset + 7) = 3
        ActionType(offset + 8) = 3
        ActionType(offset + 9) = 3
        ActionType(offset + 10) = 3
        ActionType(offset + 11) = 3
        ActionType(offset + 12) = 3
        ActionType(offset + 13) = 3
        ActionType(offset + 14) = 3
        ActionType(offset + 15) = 3

        ' Entries 336 through 351, code 3.
        offset = 336
        ActionType(offset + 0) = 3
        ActionType(offset + 1) = 3
        ActionType(offset + 2) = 3
        ActionType(offset + 3) = 3
        ActionType(offset + 4) = 3
        ActionType(offset + 5) = 3
        ActionType(offset + 6) = 3
        ActionType(offset + 7) = 3
        ActionType(offset + 8) = 3
        ActionType(offset + 9) = 3
        ActionType(offset + 10) = 3
        ActionType(offset + 11) = 3
        ActionType(offset + 12) = 3
        ActionType(offset + 13) = 3
        ActionType(offset + 14) = 3
        ActionType(offset + 15) = 3

        ' Entries 352 through 367. Tracing entry 360: 360 \ 16 = 22, so the block starts at 352
        ' and the position is 8, giving code 3.
        offset = 352
        ActionType(offset + 0) = 3
        ActionType(offset + 1) = 3
        ActionType(offset + 2) = 3
        ActionType(offset + 3) = 3
        ActionType(offset + 4) = 3
        ActionType(offset + 5) = 3
        ActionType(offset + 6) = 3
        ActionType(offset + 7) = 3
        ActionType(offset + 8) = 3
        ActionType(offset + 9) = 3
        ActionType(offset + 10) = 3
        ActionType(offset + 11) = 3
        ActionType(offset + 12) = 3
        ActionType(offset + 13) = 3
        ActionType(offset + 14) = 3
        ActionType(offset + 15) = 3

        ' Entries 368 through 383, code 3.
        offset = 368
        ActionType(offset + 0) = 3
        ActionType(offset + 1) = 3
        ActionType(offset + 2) = 3
        ActionType(offset + 3) = 3
        ActionType(offset + 4) = 3
        ActionType(offset + 5) = 3
        ActionType(offset + 6) = 3
        ActionType(offset + 7) = 3
        ActionType(offset + 8) = 3
        ActionType(offset + 9) = 3
        ActionType(offset + 10) = 3
        ActionType(offset + 11) = 3
        ActionType(offset + 12) = 3
        ActionType(offset + 13) = 3
        ActionType(offset + 14) = 3
        ActionType(offset + 15) = 3

        ' Entries 384 through 399, code 3.
        offset = 384
        ActionType(offset + 0) = 3
        ActionType(offset + 1) = 3
        ActionType(offset + 2) = 3
        ActionType(offset + 3) = 3
        ActionType(offset + 4) = 3
        ActionType(offset + 5) = 3
        ActionType(offset + 6) = 3
        ActionType(offset + 7) = 3
        ActionType(offset + 8) = 3
        ActionType(offset + 9) = 3
        ActionType(offset + 10) = 3
        ActionType(offset + 11) = 3
        ActionType(offset + 12) = 3
        ActionType(offset + 13) = 3
        ActionType(offset + 14) = 3
        ActionType(offset + 15) = 3

        ' Entries 400 through 415. Entry 400 is a block start: 400 \ 16 = 25 and 25 * 16 = 400, so
        ' its position is 0 and the offset + 0 write below sets it.
        offset = 400
        ActionType(offset + 0) = 3
        ActionType(offset + 1) = 3
        ActionType(offset + 2) = 3
        ActionType(offset + 3) = 3
        ActionType(offset + 4) = 3
        ActionType(offset + 5) = 3
        ActionType(offset + 6) = 3
        ActionType(offset + 7) = 3
        ActionType(offset + 8) = 3
        ActionType(offset + 9) = 3
        ActionType(offset + 10) = 3
        ActionType(offset + 11) = 3
        ActionType(offset + 12) = 3
        ActionType(offset + 13) = 3
        ActionType(offset + 14) = 3
        ActionType(offset + 15) = 3

        ' Entries 416 through 431, code 3.
        offset = 416
        ActionType(offset + 0) = 3
        ActionType(offset + 1) = 3
        ActionType(offset + 2) = 3
        ActionType(offset + 3) = 3
        ActionType(offset + 4) = 3
        ActionType(offset + 5) = 3
        ActionType(offset + 6) = 3
        ActionType(offset + 7) = 3
        ActionType(offset + 8) = 3
        ActionType(offset + 9) = 3
        ActionType(offset + 10) = 3
        ActionType(offset + 11) = 3
        ActionType(offset + 12) = 3
        ActionType(offset + 13) = 3
        ActionType(offset + 14) = 3
        ActionType(offset + 15) = 3

        ' Entries 432 through 447, code 3.
        offset = 432
        ActionType(offset + 0) = 3
        ActionType(offset + 1) = 3
        ActionType(offset + 2) = 3
        ActionType(offset + 3) = 3
        ActionType(offset + 4) = 3
        ActionType(offset + 5) = 3
        ActionType(offset + 6) = 3
        ActionType(offset + 7) = 3
        ActionType(offset + 8) = 3
        ActionType(offset + 9) = 3
        ActionType(offset + 10) = 3
        ActionType(offset + 11) = 3
        ActionType(offset + 12) = 3
        ActionType(offset + 13) = 3
        ActionType(offset + 14) = 3
        ActionType(offset + 15) = 3

        ' Entries 448 through 463, code 3.
        offset = 448
        ActionType(offset + 0) = 3
        ActionType(offset + 1) = 3
        ActionType(offset + 2) = 3
        ActionType(offset + 3) = 3
        ActionType(offset + 4) = 3
        ActionType(offset + 5) = 3
        ActionType(offset + 6) = 3
        ActionType(offset + 7) = 3
        ActionType(offset + 8) = 3
        ActionType(offset + 9) = 3
        ActionType(offset + 10) = 3
        ActionType(offset + 11) = 3
        ActionType(offset + 12) = 3
        ActionType(offset + 13) = 3
        ActionType(offset + 14) = 3
        ActionType(offset + 15) = 3

        ' Entries 464 through 479, the last block of this code-3 run. Tracing entry 470: 470 \ 16
        ' = 29, so the block starts at 464 and the position is 6, giving code 3.
        offset = 464
        ActionType(offset + 0) = 3
        ActionType(offset + 1) = 3
        ActionType(offset + 2) = 3
        ActionType(offset + 3) = 3
        ActionType(offset + 4) = 3
        ActionType(offset + 5) = 3
        ActionType(offset + 6) = 3
        ActionType(offset + 7) = 3
        ActionType(offset + 8) = 3
        ActionType(offset + 9) = 3
        ActionType(offset + 10) = 3
        ActionType(offset + 11) = 3
        ActionType(offset + 12) = 3
        ActionType(offset + 13) = 3
        ActionType(offset + 14) = 3
        ' 464 + 15 = 479. Entry 480, at the next block's offset + 0, is the first code-4 entry.
        ActionType(offset + 15) = 3

        ' Entries 480 through 543 (four blocks) get code 4. This is the highest code in either
        ' table.
        offset = 480
        ' Entry 480 starts the code-4 run. Since 480 \ 16 = 30, the block starts at 480 and this
        ' write is position 0.
        ActionType(offset + 0) = 4
        ActionType(offset + 1) = 4
        ActionType(offset + 2) = 4
        ActionType(offset + 3) = 4
        ActionType(offset + 4) = 4
        ActionType(offset + 5) = 4
        ActionType(offset + 6) = 4
        ActionType(offset + 7) = 4
        ActionType(offset + 8) = 4
        ActionType(offset + 9) = 4
        ActionType(offset + 10) = 4
        ActionType(offset + 11) = 4
        ActionType(offset + 12) = 4
        ActionType(offset + 13) = 4
        ActionType(offset + 14) = 4
        ActionType(offset + 15) = 4

        ' Entries 496 through 511, code 4.
        offset = 496
        ActionType(offset + 0) = 4
        ActionType(offset + 1) = 4
        ActionType(offset + 2) = 4
        ActionType(offset + 3) = 4
        ActionType(offset + 4) = 4
        ActionType(offset + 5) = 4
        ActionType(offset + 6) = 4
        ActionType(offset + 7) = 4
        ActionType(offset + 8) = 4
        ActionType(offset + 9) = 4
        ActionType(offset + 10) = 4
        ActionType(offset + 11) = 4
        ActionType(offset + 12) = 4
        ActionType(offset + 13) = 4
        ActionType(offset + 14) = 4
        ActionType(offset + 15) = 4

        ' Entries 512 through 527. Tracing entry 520: 520 \ 16 = 32, so the block starts at 512
        ' and the position is 8, giving code 4.
        offset = 512
        ActionType(offset + 0) = 4
        ActionType(offset + 1) = 4
        ActionType(offset + 2) = 4
        ActionType(offset + 3) = 4
        ActionType(offset + 4) = 4
        ActionType(offset + 5) = 4
        ActionType(offset + 6) = 4
        ActionType(offset + 7) = 4
        ActionType(offset + 8) = 4
        ActionType(offset + 9) = 4
        ActionType(offset + 10) = 4
        ActionType(offset + 11) = 4
        ActionType(offset + 12) = 4
        ActionType(offset + 13) = 4
        ActionType(offset + 14) = 4
        ActionType(offset + 15) = 4

        ' Entries 528 through 543. After this block the offset does not advance by 16 to 544. This
        ' is the last write before a stretch of the table that is left unwritten.
        offset = 528
        ActionType(offset + 0) = 4
        ActionType(offset + 1) = 4
        ActionType(offset + 2) = 4
        ActionType(offset + 3) = 4
        ActionType(offset + 4) = 4
        ActionType(offset + 5) = 4
        ActionType(offset + 6) = 4
        ActionType(offset + 7) = 4
        ActionType(offset + 8) = 4
        ActionType(offset + 9) = 4
        ActionType(offset + 10) = 4
        ActionType(offset + 11) = 4
        ActionType(offset + 12) = 4
        ActionType(offset + 13) = 4
        ActionType(offset + 14) = 4
        ' 528 + 15 = 543 is the highest entry given code 4 in ActionType.
        ActionType(offset + 15) = 4

        ' The offset jumps from 528 to 736 instead of 544, so entries 544 through 735 (192
        ' entries, twelve blocks) are never assigned here. ReDim has just recreated the array, so
        ' they hold the element type's default value and nothing left from an earlier call.
        ' Tracing entry 600: 600 \ 16 = 37, so its block would start at 592, and no block here
        ' starts at 592.
        offset = 736
        ActionType(offset + 0) = 3
        ActionType(offset + 1) = 3
        ActionType(offset + 2) = 3
        ActionType(offset + 3) = 3
        ActionType(offset + 4) = 3
        ActionType(offset + 5) = 3
        ActionType(offset + 6) = 3
        ActionType(offset + 7) = 3
        ActionType(offset + 8) = 3
        ActionType(offset + 9) = 3
        ActionType(offset + 10) = 3
        ActionType(offset + 11) = 3
        ActionType(offset + 12) = 3
        ActionType(offset + 13) = 3
        ActionType(offset + 14) = 3
        ActionType(offset + 15) = 3

        ' Entries 752 through 767 get code 3, which closes the run that began at 736.
        offset = 752
        ActionType(offset + 0) = 3
        ActionType(offset + 1) = 3
        ActionType(offset + 2) = 3
        ActionType(offset + 3) = 3
        ActionType(offset + 4) = 3
        ActionType(offset + 5) = 3
        ActionType(offset + 6) = 3
        ActionType(offset + 7) = 3
        ActionType(offset + 8) = 3
        ActionType(offset + 9) = 3
        ActionType(offset + 10) = 3
        ActionType(offset + 11) = 3
        ActionType(offset + 12) = 3
        ActionType(offset + 13) = 3
        ActionType(offset + 14) = 3
        ActionType(offset + 15) = 3

        ' Entries 768 through 783 get code 0 again. They sit between two runs of code 3 (736 to
        ' 767 and 784 to 799), so the codes do not rise with the index. The code for an entry has
        ' to be read from its own slot, not inferred from a neighbouring range.
        offset = 768
        ' This is the first write of the code-0 block, entry 768. The block before it ends at 752
        ' + 15 = 767 with code 3.
        ActionType(offset + 0) = 0
        ActionType(offset + 1) = 0
        ActionType(offset + 2) = 0
        ActionType(offset + 3) = 0
        ActionType(offset + 4) = 0
        ActionType(offset + 5) = 0
        ActionType(offset + 6) = 0
        ActionType(offset + 7) = 0
        ActionType(offset + 8) = 0
        ActionType(offset + 9) = 0
        ActionType(offset + 10) = 0
        ActionType(offset + 11) = 0
        ActionType(offset + 12) = 0
        ActionType(offset + 13) = 0
        ActionType(offset + 14) = 0
        ' 768 + 15 = 783 is the last code-0 entry. Entry 784 goes back to code 3.
        ActionType(offset + 15) = 0

        ' This is the last block of the main table, entries 784 through 799, code 3. Tracing entry
        ' 790: 790 \ 16 = 49, so the block starts at 784 and the position is 6, giving code 3.
        offset = 784
        ActionType(offset + 0) = 3
        ActionType(offset + 1) = 3
        ActionType(offset + 2) = 3
        ActionType(offset + 3) = 3
        ActionType(offset + 4) = 3
        ActionType(offset + 5) = 3
        ActionType(offset + 6) = 3
        ActionType(offset + 7) = 3
        ActionType(offset + 8) = 3
        ActionType(offset + 9) = 3
        ActionType(offset + 10) = 3
        ActionType(offset + 11) = 3
        ActionType(offset + 12) = 3
        ActionType(offset + 13) = 3
        ActionType(offset + 14) = 3
        ' 784 + 15 = 799 is the upper bound set by ReDim, so this is the highest index of
        ' ActionType that can be written.
        ActionType(offset + 15) = 3

        ' The expansion-module table is a separate array of 240 entries, 0 through 239, with its
        ' own index space. Index n here has no relation to index n in ActionType. The offset
        ' variable is reused and restarts at 0 for this table.
        ReDim ActionTypeMIO19(0 To (240 - 1))
        ' The reset is required. If offset were left at 784, the first write below would target
        ' index 784 of a table whose upper bound is 239 and throw IndexOutOfRangeException.
        offset = 0
        ' Entries 0 through 63 (four blocks) get code 3. This table starts with code 3 while the
        ' main table starts with code 0, so the two layouts cannot share one index mapping.
        ActionTypeMIO19(offset + 0) = 3
        ActionTypeMIO19(offset + 1) = 3
        ActionTypeMIO19(offset + 2) = 3
        ActionTypeMIO19(offset + 3) = 3
        ActionTypeMIO19(offset + 4) = 3
        ActionTypeMIO19(offset + 5) = 3
        ActionTypeMIO19(offset + 6) = 3
        ActionTypeMIO19(offset + 7) = 3
        ActionTypeMIO19(offset + 8) = 3
        ActionTypeMIO19(offset + 9) = 3
        ActionTypeMIO19(offset + 10) = 3
        ActionTypeMIO19(offset + 11) = 3
        ActionTypeMIO19(offset + 12) = 3
        ActionTypeMIO19(offset + 13) = 3
        ActionTypeMIO19(offset + 14) = 3
        ActionTypeMIO19(offset + 15) = 3

        ' Entries 16 through 31, code 3. Tracing entry 20: 20 \ 16 = 1, so the block starts at 16
        ' and the position is 4, giving code 3. Entry 20 of ActionType holds code 0.
        offset = 16
        ActionTypeMIO19(offset + 0) = 3
        ActionTypeMIO19(offset + 1) = 3
        ActionTypeMIO19(offset + 2) = 3
        ActionTypeMIO19(offset + 3) = 3
        ActionTypeMIO19(offset + 4) = 3
        ActionTypeMIO19(offset + 5) = 3
        ActionTypeMIO19(offset + 6) = 3
        ActionTypeMIO19(offset + 7) = 3
        ActionTypeMIO19(offset + 8) = 3
        ActionTypeMIO19(offset + 9) = 3
        ActionTypeMIO19(offset + 10) = 3
        ActionTypeMIO19(offset + 11) = 3
        ActionTypeMIO19(offset + 12) = 3
        ActionTypeMIO19(offset + 13) = 3
        ActionTypeMIO19(offset + 14) = 3
        ActionTypeMIO19(offset + 15) = 3

        ' Entries 32 through 47, code 3.
        offset = 32
        ActionTypeMIO19(offset + 0) = 3
        ActionTypeMIO19(offset + 1) = 3
        ActionTypeMIO19(offset + 2) = 3
        ActionTypeMIO19(offset + 3) = 3
        ActionTypeMIO19(offset + 4) = 3
        ActionTypeMIO19(offset + 5) = 3
        ActionTypeMIO19(offset + 6) = 3
        ActionTypeMIO19(offset + 7) = 3
        ActionTypeMIO19(offset + 8) = 3
        ActionTypeMIO19(offset + 9) = 3
        ActionTypeMIO19(offset + 10) = 3
        ActionTypeMIO19(offset + 11) = 3
        ActionTypeMIO19(offset + 12) = 3
        ActionTypeMIO19(offset + 13) = 3
        ActionTypeMIO19(offset + 14) = 3
        ActionTypeMIO19(offset + 15) = 3

        ' Entries 48 through 63, the last code-3 block of this table.
        offset = 48
        ActionTypeMIO19(offset + 0) = 3
        ActionTypeMIO19(offset + 1) = 3
        ActionTypeMIO19(offset + 2) = 3
        ActionTypeMIO19(offset + 3) = 3
        ActionTypeMIO19(offset + 4) = 3
        ActionTypeMIO19(offset + 5) = 3
        ActionTypeMIO19(offset + 6) = 3
        ActionTypeMIO19(offset + 7) = 3
        ActionTypeMIO19(offset + 8) = 3
        ActionTypeMIO19(offset + 9) = 3
        ActionTypeMIO19(offset + 10) = 3
        ActionTypeMIO19(offset + 11) = 3
        ActionTypeMIO19(offset + 12) = 3
        ActionTypeMIO19(offset + 13) = 3
        ActionTypeMIO19(offset + 14) = 3
        ' 48 + 15 = 63, so the next block must start at 64 to leave no gap.
        ActionTypeMIO19(offset + 15) = 3

        ' Setting offset to 64 follows on without a gap from the block that ended at 63.
        offset = 64
        ' Entries 64 through 127 (four blocks) get code 0.
        ActionTypeMIO19(offset + 0) = 0
        ActionTypeMIO19(offset + 1) = 0
        ActionTypeMIO19(offset + 2) = 0
        ActionTypeMIO19(offset + 3) = 0
        ActionTypeMIO19(offset + 4) = 0
        ActionTypeMIO19(offset + 5) = 0
        ActionTypeMIO19(offset + 6) = 0
        ActionTypeMIO19(offset + 7) = 0
        ActionTypeMIO19(offset + 8) = 0
        ActionTypeMIO19(offset + 9) = 0
        ActionTypeMIO19(offset + 10) = 0
        ActionTypeMIO19(offset + 11) = 0
        ActionTypeMIO19(offset + 12) = 0
        ActionTypeMIO19(offset + 13) = 0
        ActionTypeMIO19(offset + 14) = 0
        ActionTypeMIO19(offset + 15) = 0

        ' Entries 80 through 95, code 0. Tracing entry 90: 90 \ 16 = 5, so the block starts at 80
        ' and the position is 10, giving code 0.
        offset = 80
        ActionTypeMIO19(offset + 0) = 0
        ActionTypeMIO19(offset + 1) = 0
        ActionTypeMIO19(offset + 2) = 0
        ActionTypeMIO19(offset + 3) = 0
        ActionTypeMIO19(offset + 4) = 0
        ActionTypeMIO19(offset + 5) = 0
        ActionTypeMIO19(offset + 6) = 0
        ActionTypeMIO19(offset + 7) = 0
        ActionTypeMIO19(offset + 8) = 0
        ActionTypeMIO19(offset + 9) = 0
        ActionTypeMIO19(offset + 10) = 0
        ActionTypeMIO19(offset + 11) = 0
        ActionTypeMIO19(offset + 12) = 0
        ActionTypeMIO19(offset + 13) = 0
        ActionTypeMIO19(offset + 14) = 0
        ActionTypeMIO19(offset + 15) = 0

        ' Entries 96 through 111, code 0.
        offset = 96
        ActionTypeMIO19(offset + 0) = 0
        ActionTypeMIO19(offset + 1) = 0
        ActionTypeMIO19(offset + 2) = 0
        ActionTypeMIO19(offset + 3) = 0
        ActionTypeMIO19(offset + 4) = 0
        ActionTypeMIO19(offset + 5) = 0
        ActionTypeMIO19(offset + 6) = 0
        ActionTypeMIO19(offset + 7) = 0
        ActionTypeMIO19(offset + 8) = 0
        ActionTypeMIO19(offset + 9) = 0
        ActionTypeMIO19(offset + 10) = 0
        ActionTypeMIO19(offset + 11) = 0
        ActionTypeMIO19(offset + 12) = 0
        ActionTypeMIO19(offset + 13) = 0
        ActionTypeMIO19(offset + 14) = 0
        ActionTypeMIO19(offset + 15) = 0

        ' Entries 112 through 127, the last code-0 block of this table.
        offset = 112
        ActionTypeMIO19(offset + 0) = 0
        ActionTypeMIO19(offset + 1) = 0
        ActionTypeMIO19(offset + 2) = 0
        ActionTypeMIO19(offset + 3) = 0
        ActionTypeMIO19(offset + 4) = 0
        ActionTypeMIO19(offset + 5) = 0
        ActionTypeMIO19(offset + 6) = 0
        ActionTypeMIO19(offset + 7) = 0
        ActionTypeMIO19(offset + 8) = 0
        ActionTypeMIO19(offset + 9) = 0
        ActionTypeMIO19(offset + 10) = 0
        ActionTypeMIO19(offset + 11) = 0
        ActionTypeMIO19(offset + 12) = 0
        ActionTypeMIO19(offset + 13) = 0
        ActionTypeMIO19(offset + 14) = 0
        ' 112 + 15 = 127. Entry 128, in the next block, switches to code 1.
        ActionTypeMIO19(offset + 15) = 0

        ' Entries 128 through 143. Since 128 \ 16 = 8, this is block 8, the last block of this
        ' table reached by a step of exactly 16.
        offset = 128
        ' Only entries 128 through 143 (one block) get code 1 in this table.
        ActionTypeMIO19(offset + 0) = 1
        ActionTypeMIO19(offset + 1) = 1
        ActionTypeMIO19(offset + 2) = 1
        ActionTypeMIO19(offset + 3) = 1
        ActionTypeMIO19(offset + 4) = 1
        ActionTypeMIO19(offset + 5) = 1
        ActionTypeMIO19(offset + 6) = 1
        ActionTypeMIO19(offset + 7) = 1
        ActionTypeMIO19(offset + 8) = 1
        ActionTypeMIO19(offset + 9) = 1
        ActionTypeMIO19(offset + 10) = 1
        ActionTypeMIO19(offset + 11) = 1
        ActionTypeMIO19(offset + 12) = 1
        ActionTypeMIO19(offset + 13) = 1
        ActionTypeMIO19(offset + 14) = 1
        ' 128 + 15 = 143 is the last code-1 entry, and the next write lands at 176, not 144.
        ActionTypeMIO19(offset + 15) = 1

        ' The offset jumps from 128 to 176, skipping entries 144 through 175 (32 entries, two
        ' blocks), which keep the default value from ReDim. This single block, entries 176 through
        ' 191, holds every code-2 entry in ActionTypeMIO19.
        offset = 176
        ActionTypeMIO19(offset + 0) = 2
        ActionTypeMIO19(offset + 1) = 2
        ActionTypeMIO19(offset + 2) = 2
        ActionTypeMIO19(offset + 3) = 2
        ActionTypeMIO19(offset + 4) = 2
        ActionTypeMIO19(offset + 5) = 2
        ActionTypeMIO19(offset + 6) = 2
        ActionTypeMIO19(offset + 7) = 2
        ActionTypeMIO19(offset + 8) = 2
        ActionTypeMIO19(offset + 9) = 2
        ActionTypeMIO19(offset + 10) = 2
        ActionTypeMIO19(offset + 11) = 2
        ActionTypeMIO19(offset + 12) = 2
        ActionTypeMIO19(offset + 13) = 2
        ActionTypeMIO19(offset + 14) = 2
        ' 176 + 15 = 191. The next write is at 224, not 192.
        ActionTypeMIO19(offset + 15) = 2

        ' The offset jumps from 176 to 224, so entries 192 through 223 (32 entries) are also left
        ' at their default value. This block covers 224 through 239. 224 + 15 = 239 is the table's
        ' upper bound, so any block past this one would throw IndexOutOfRangeException.
        offset = 224
        ' Entry 224 is the first of the sixteen code-4 entries, all of them in this one block.
        ' Tracing entry 230: 230 \ 16 = 14, so the block starts at 224 and the position is 6,
        ' giving code 4.
        ActionTypeMIO19(offset + 0) = 4
        ActionTypeMIO19(offset + 1) = 4
        ActionTypeMIO19(offset + 2) = 4
        ActionTypeMIO19(offset + 3) = 4
        ActionTypeMIO19(offset + 4) = 4
        ActionTypeMIO19(offset + 5) = 4
        ActionTypeMIO19(offset + 6) = 4
        ActionTypeMIO19(offset + 7) = 4
        ActionTypeMIO19(offset + 8) = 4
        ActionTypeMIO19(offset + 9) = 4
        ActionTypeMIO19(offset + 10) = 4
        ActionTypeMIO19(offset + 11) = 4
        ActionTypeMIO19(offset + 12) = 4
        ActionTypeMIO19(offset + 13) = 4
        ActionTypeMIO19(offset + 14) = 4
        ActionTypeMIO19(offset + 15) = 4
    End Sub

End Module

Partial Module Initial_Value
    ''' <summary>
    ''' Gives every configuration register the name that SaveFile and the printout write before
    ''' "=value". SaveFile walks registers 0 to &amp;HD76 (3446, the bound of IndataConfig), while
    ''' Works leaves GetName at 898, so GetName is made as large as IndataConfig. The code holds no
    ''' trustworthy text for single registers (the comments in IndataConfig_Init disagree with the
    ''' pages that use the same registers), so each name is the word "parameter" of the tree's
    ''' captions in the language of InitValue(1), followed by the register number.
    ''' </summary>
    Public Sub Fun_Name_init()
        ReDim GetName(3446)
        For i As Integer = 0 To 3446
            If InitValue(1) = 0 Then
                GetName(i) = "参数" & i
            ElseIf InitValue(1) = 2 Then
                GetName(i) = "參數" & i
            Else
                GetName(i) = "Parameter " & i
            End If
        Next
    End Sub
End Module

Partial Module Initial_Value
    ''' <summary>
    ''' Gives every configuration register the name that SaveFile and the printout write before
    ''' "=value". SaveFile walks registers 0 to &amp;HD76 (3446, the bound of IndataConfig), while
    ''' Works leaves GetName at 898, so GetName is made as large as IndataConfig. The code holds no
    ''' text for the registers, so each name is the register number.
    ''' </summary>
    Public Sub Fun_Name_init()
        ReDim GetName(3446)
        For i As Integer = 0 To 3446
            GetName(i) = CStr(i)
        Next
    End Sub
End Module

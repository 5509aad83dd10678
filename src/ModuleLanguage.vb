''' <summary>
''' The language numbers that InitValue(1) holds, in the order of Define.Language.
''' </summary>
Public Enum ModuleLanguage
    Chinese_S = 0
    English = 1
    Chinese_t = 2
End Enum

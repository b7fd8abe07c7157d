''' <summary>
''' The kinds of optometry exam that keys OptoMetry.검사종류.
''' </summary>
Public Enum ExamType
    AR
    MR
    CR
    CMR
    [OR]
End Enum

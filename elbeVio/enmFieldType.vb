''' <summary>
''' Value type codes passed to SaveField (Functions.5.vb): 0 = text, 1 = number.
''' </summary>
Public Enum enmFieldType
    cText = 0
    [cInt] = 1
End Enum

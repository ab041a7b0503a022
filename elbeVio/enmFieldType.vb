''' <summary>
''' Value type codes passed to SaveField (Functions.FieldsPicturesZip.vb): 0 = text, 1 = number.
''' </summary>
Public Enum enmFieldType
    cText = 0
    [cInt] = 1
End Enum

''' <summary>
''' Members take implicit values 0, 1, 2. Reordering changes any stored numeric values.
''' </summary>
Public Enum LicenseTypeEnum
    Full
    Demo
    None
End Enum

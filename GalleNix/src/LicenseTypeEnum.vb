''' <summary>
''' Members take implicit values 0, 1, 2. Reordering changes any stored numeric values.
''' </summary>
Public Enum LicenseTypeEnum
    Full
    Demo
    None
    Expired
    ''' <summary>Further names the callers use for the values above.</summary>
    Unlicensed = None
    Serialised = Full
    Trial = Demo
    Evaluation = Demo
End Enum

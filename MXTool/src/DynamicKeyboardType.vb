''' <summary>
''' The hierarchy a dynamic keyboard is built from; stored lower case in the design's
''' dynamic_keyboard_type attribute, where a missing value means Group.
''' </summary>
Public Enum DynamicKeyboardType
    Department
    Group
End Enum

' Classifies field data; with implicit numbering from zero, an unset value reads as Text.
Option Explicit On
Option Strict Off

Public Enum FitsDataType
    Text
    Numeric
    [DateTime]
    Unknown
End Enum

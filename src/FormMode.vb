''' <summary>
''' Lists form modes; implicit numbering makes AddNew zero, so an unset FormMode means AddNew.
''' </summary>
Public Enum FormMode
    AddNew
    Update
    Delete
    Browse
    Print
    Init
End Enum

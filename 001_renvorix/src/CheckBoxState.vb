''' <summary>
''' Check box states, with None as the default zero value before Unchecked.
''' </summary>
Public Enum CheckBoxState
    None
    Unchecked
    Checked
    Indeterminate
End Enum

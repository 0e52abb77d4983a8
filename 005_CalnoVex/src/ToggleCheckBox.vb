''' <summary>
''' A check box shown as an on/off toggle on the metering screen.
''' </summary>
Public Class ToggleCheckBox
    Inherits CheckBox
End Class

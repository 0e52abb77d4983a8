''' <summary>
''' A check box with a print description and a flag for a change made from code, as the settings
''' screens use it.
''' </summary>
Public Class CustomCheckBox
    Inherits CheckBox

    Public Property PrintDescription As String = ""
    Public Property CheckedValueRefreshed As Boolean
    Public Property CheckedValueRefreshedEnable As Boolean
End Class

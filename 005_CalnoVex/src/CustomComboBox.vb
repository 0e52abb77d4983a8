''' <summary>
''' A combo box that remembers the index it last reported (as text) and can take one change from
''' code without it being sent (SelectedIndexRefreshed); DECSLibrary.Controls reads both.
''' </summary>
Public Class CustomComboBox
    Inherits ComboBox

    Public Property PreviousValue As String
    Public Property PrintDescription As String = ""
    Public Property SelectedIndexRefreshed As Boolean
    Public Property SelectedIndexRefreshedEnable As Boolean
End Class

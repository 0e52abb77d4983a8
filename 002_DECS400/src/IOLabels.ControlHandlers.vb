Partial Public Class IOLabels

    ''' <summary>
    ''' Wires one label text box (Tag "CLB,n" or "RLB,n") to the handlers of this class: entering
    ''' shows the description and keeps the old text, Enter or leaving validates and sends, a double
    ''' click shows the allowed length. Other controls are left alone.
    ''' </summary>
    Private Sub InitControlEventHandlers(ByVal control As Control)
        If TypeOf control Is TextBox Then
            Dim textBox As TextBox = CType(control, TextBox)
            AddHandler textBox.DoubleClick, AddressOf TextBox_DoubleClick
            AddHandler textBox.GotFocus, AddressOf TextBox_Enter
            AddHandler textBox.KeyUp, AddressOf TextBox_KeyUp
            AddHandler textBox.Validating, AddressOf TextBox_Validating
        End If
    End Sub

End Class

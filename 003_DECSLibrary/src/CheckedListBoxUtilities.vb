Option Explicit On

Imports System.Windows.Forms

Public Class CheckedListBoxUtilities

    ''' <summary>
    ''' Because the event is Shared, handlers attach at class level and receive messages from every
    ''' instance.
    ''' </summary>
    Public Shared Event UpdateLog(ByVal Message As String)

    '------------------------------------------------------------------------------------------------
    ' This routine builds a 16 or 32 bit binary string from the control, converts it to a decimal
    ' value and does a PC->Unit conversion on it
    ' Parameters:   sender:        the control that set the new control value
    '               Table:         the configuration variable settings table
    '               Index:         the configuration variable settings table index
    '               p_Settings:    reference to the project settings
    ' Warnings:     None
    '------------------------------------------------------------------------------------------------
    Public Function GetValueFromControl(ByVal sender As Object, _
                                        ByVal Table As String, _
                                        ByVal Index As String, _
                                        ByRef p_Settings As Settings_Collection) As Integer

        Dim ReturnValue As Integer
        Dim BinaryString As String

        ReturnValue = 0
        BinaryString = GetBinaryString(sender)
        If BinaryString <> "" Then
            ReturnValue = CInt(ApplicationUtilities.BinaryToDec(BinaryString))
            ReturnValue = ConvertPCToUnitVal(sender, Table, Index, ReturnValue, p_Settings)
        End If

        Return ReturnValue

    End Function

    '------------------------------------------------------------------------------------------------
    ' This routine checks or unchecks the list items according to the bits of the value
    ' Parameters:   sender:        the control that is being populated with a value
    '               p_Value:       the value whose bits are shown in the list
    ' Warnings:     None
    '------------------------------------------------------------------------------------------------
    Public Sub SetSelectedInControl(ByRef sender As Object, p_Value As Object)

        Dim checklist As System.Windows.Forms.CheckedListBox = CType(sender, System.Windows.Forms.CheckedListBox)
        Dim count As Integer
        Dim i As Integer
        Dim convertedValue As String

        count = checklist.Items.Count
        convertedValue = ApplicationUtilities.UInt32ToBinary(p_Value.ToString)
        For i = 1 To count
            ' Item i-1 follows bit i-1, counted from the right. Value 5 checks items 0 and 2 and
            ' clears all the others. The list must not have more items than convertedValue has
            ' characters, or index goes negative.
            Dim index = convertedValue.Length - i
            If convertedValue.Substring(index, 1) = "1" Then
                SetControlChecked(checklist, i - 1, True)
            Else
                SetControlChecked(checklist, i - 1, False)
            End If
        Next

    End Sub

    Delegate Sub SetSelectedInControlCallback(ByRef list As CheckedListBox, ByVal index As Int32, ByVal state As Boolean)
    '------------------------------------------------------------------------------------------------
    ' This routine checks or unchecks a CheckedListBox item
    ' Parameters:   list:        the list control
    '               index:       the index of the item in the list
    '               state:       the true/false checked value
    ' Warnings:     None
    '------------------------------------------------------------------------------------------------
    ' Added to handle cross-threaded actions
    Public Sub SetControlChecked(ByRef list As System.Windows.Forms.CheckedListBox, ByVal index As Int32, ByVal state As Boolean)

        ' Off the UI thread, Invoke runs this method again on the thread that owns the list and
        ' waits for it to finish.
        If list.InvokeRequired Then
            Dim d As New SetSelectedInControlCallback(AddressOf SetControlChecked)
            list.Invoke(d, New Object() {list, index, state})
        Else
            list.SetItemChecked(index, state)
        End If

    End Sub

    '------------------------------------------------------------------------------------------------
    ' This routine does a PC->Unit conversion on the value
    ' Parameters:   sender:        the control that is being populated with a value
    '               Table:         the configuration variable settings table
    '               Index:         the configuration variable settings table index
    '               p_Value:       the value to be converted
    '               p_Settings:    reference to the project settings
    ' Warnings:     None
    '------------------------------------------------------------------------------------------------
    Public Function ConvertPCToUnitVal(ByVal sender As Object, _
                                        ByVal Table As String, _
                                        ByVal Index As String, _
                                        ByVal p_Value As Object, _
                                        ByRef p_Settings As Settings_Collection) As Integer

        Dim ReturnValue As Integer
        ' convert the PC-formatted value into a 32bit binary string so we can apply the address values to it
        Dim convertedValue As String = ApplicationUtilities.UInt32ToBinary(p_Value.ToString)
        Dim i As Integer
        Dim tempIndex As Integer
        Dim newString As String = ""
        Dim counter As Integer = 0
        Dim tablename As String
        Dim d_this As Setting

        ReturnValue = 0

        ' The Name of the setting at Table/Index is the key of the address table. Its entries are
        ' read with the keys "1" through its Count.
        tablename = p_Settings(Table).Item(Index).Name
        For i = 1 To p_Settings(tablename).Count
            d_this = p_Settings(tablename).Item(i.ToString)
            counter = CInt(d_this.Address)
            If counter > 0 Then
                ' Address counts bit positions from the right, starting at 1, so it must not
                ' exceed the length of convertedValue. Each entry prepends the next higher unit
                ' bit, so unit bit i-1 takes PC bit Address-1. Example: the addresses 3 then 1 map
                ' PC value 4 to unit value 1.
                tempIndex = convertedValue.Length - counter
                newString = convertedValue.Substring(tempIndex, 1) + newString
            Else
                ' An Address of zero or less gives a 0 unit bit, which keeps later entries at
                ' their own positions.
                newString = "0" + newString
            End If
            d_this = Nothing
        Next

        ' An empty address table leaves newString empty, so the result is 0.
        If newString <> "" Then
            FormatBinaryString(newString, p_Settings(tablename).Count)
            ReturnValue = CInt(ApplicationUtilities.BinaryToDec(newString))
        End If

        Return ReturnValue

    End Function

    '------------------------------------------------------------------------------------------------
    ' This routine does a Unit->PC conversion on the value
    ' Parameters:   sender:        the control that set the new control value
    '               Table:         the configuration variable settings table
    '               Index:         the configuration variable settings table index
    '               p_Value:       the value to be converted
    '               p_Settings:    reference to the project settings
    ' Warnings:     None
    '------------------------------------------------------------------------------------------------
    Public Function ConvertUnitToPCVal(ByVal sender As Object, _
                                        ByVal Table As String, _
                                        ByVal Index As String, _
                                        ByVal p_Value As Object, _
                                        ByRef p_Settings As Settings_Collection) As Integer

        Dim ReturnValue As Integer
        ' convert the SLC-formatted value into a 32bit binary string so we can apply the address values to it
        Dim convertedValue As String = ApplicationUtilities.UInt32ToBinary(p_Value.ToString)
        Dim i As Integer
        Dim tempIndex As Integer
        Dim newString As String = ""
        Dim counter As Integer = 0
        Dim tablename As String
        Dim d_this As Setting

        ReturnValue = 0
        tablename = p_Settings(Table).Item(Index).Name
        ' Starting from 32 zeros leaves every PC bit that no entry addresses at 0.
        ClearBinaryString(newString, 32)
        For i = 1 To p_Settings(tablename).Count
            d_this = p_Settings(tablename).Item(i.ToString)
            counter = CInt(d_this.Address)
            If counter > 0 Then
                ' index3 assumes convertedValue is 32 characters long. Unit bit i-1 is copied to
                ' PC bit Address-1, the reverse of ConvertPCToUnitVal. Example: the addresses 3
                ' then 1 map unit value 1 back to PC value 4.
                Dim index3 = 32 - i
                Dim index2 = 32 - counter
                ' Remove followed by Insert overwrites one character and keeps the length at 32.
                ' When two entries share an Address, the later entry wins.
                newString = newString.Remove(index2, 1)
                newString = newString.Insert(index2, convertedValue.Substring(index3, 1))
            End If
            d_this = Nothing
        Next

        If newString <> "" Then
            ' newString already has 32 characters here, and any extra leading zeros do not change
            ' the value.
            FormatBinaryString(newString, p_Settings(tablename).Count)
            ReturnValue = CInt(ApplicationUtilities.BinaryToDec(newString))
        End If
        Return ReturnValue

    End Function

    Private Sub SetSelectedString(ByRef sender As Object, ByVal p_SearchString As String)

        ' The FindString method searches for the first item in the
        ' CheckedListBox that begins with the search string.
        Dim checklist As System.Windows.Forms.CheckedListBox = CType(sender, System.Windows.Forms.CheckedListBox)

        If p_SearchString.Length > 0 Then
            Dim index As Integer = -1
            Dim firstIndex As Integer = -1

            ' FindString matches a prefix, ignores case and wraps to the top after the last item.
            ' It returns -1 only when no item matches at all.
            Do
                ' Locate the index of the next occurrence.
                index = checklist.FindString(p_SearchString, index)

                ' If the term is not found, or the search has wrapped back to the first match, then exit the loop.
                If index = -1 OrElse index = firstIndex Then
                    Exit Do
                End If
                If firstIndex = -1 Then
                    firstIndex = index
                End If
                If checklist.SelectedIndices.Count > 0 AndAlso index = checklist.SelectedIndices(0) Then
                    Exit Sub
                End If

                ' Select the item.
                checklist.SetSelected(index, True)

            Loop Until index = -1
        End If
    End Sub

    Private Sub WhatIsChecked_Click(ByVal sender As Object, _
                                    ByVal e As System.EventArgs)

        Dim checklist As System.Windows.Forms.CheckedListBox = CType(sender, System.Windows.Forms.CheckedListBox)

        ' Show the checked indexes.
        For Each index As Integer In checklist.CheckedIndices
            ' CheckedIndices also holds items in the Indeterminate state, so this can report
            ' Indeterminate.
            System.Windows.Forms.MessageBox.Show("Index#: " & index.ToString & ", is checked. Checked state is:" & checklist.GetItemCheckState(index).ToString & ".")
        Next

        ' Show the checked items.
        For Each checked_item In checklist.CheckedItems
            ' IndexOf returns the first equal item, so items with duplicate titles all report the
            ' first one's state.
            System.Windows.Forms.MessageBox.Show("Item with title: " & """" & checked_item.ToString & """, is checked. Checked state is: " & checklist.GetItemCheckState(checklist.Items.IndexOf(checked_item)).ToString & ".")
        Next

    End Sub

    '------------------------------------------------------------------------------------------------
    ' This routine builds a binary string from a CheckedListBox
    ' Parameters:   sender:  the control that is creating the string
    ' Warnings:     None
    '------------------------------------------------------------------------------------------------
    Private Function GetBinaryString(ByRef sender As Object) As String

        Dim checklist As System.Windows.Forms.CheckedListBox = CType(sender, System.Windows.Forms.CheckedListBox)
        Dim ReturnValue As String
        Dim i As Integer

        ReturnValue = ""
        ' build string starting with least significant bit
        For i = 0 To checklist.Items.Count - 1
            If checklist.GetItemChecked(i) Then
                ' Prepending puts item 0 at the right, as the least significant bit. With items 0
                ' and 2 checked out of 3, the string is "101", which is 5.
                ReturnValue = "1" + ReturnValue
            Else
                ReturnValue = "0" + ReturnValue
            End If
        Next

        FormatBinaryString(ReturnValue, checklist.Items.Count)

        Return ReturnValue

    End Function

    '------------------------------------------------------------------------------------------------
    ' This routine pads a binary string with leading zeros to 16 or 32 bits
    ' Parameters:   p_BinaryString:  the string to be padded
    '               p_ListCount:     the number of bits in the string
    ' Warnings:     None
    '------------------------------------------------------------------------------------------------
    Private Sub FormatBinaryString(ByRef p_BinaryString As String, p_ListCount As Integer)

        Dim i As Integer
        Dim difference As Integer = 0
        Dim maxSize As Integer = 16

        ' Padding is based on p_ListCount, not on the string length, so the string must already
        ' hold p_ListCount characters. Example: 20 items get 12 zeros, making 32. Over 32 items
        ' nothing is added, and an empty list yields 16 zeros.
        If p_ListCount > 16 And p_ListCount <= 32 Then
            maxSize = 32
        End If
        difference = maxSize - p_ListCount
        If difference > 0 Then
            For i = 1 To difference
                p_BinaryString = "0" + p_BinaryString
            Next
        End If

    End Sub

    '------------------------------------------------------------------------------------------------
    ' This routine prepends the given number of zeros to a binary string
    ' Parameters:   p_BinaryString:  the string to be filled
    '               p_Size:          the number of zeros to add
    ' Warnings:     None
    '------------------------------------------------------------------------------------------------
    Private Sub ClearBinaryString(ByRef p_BinaryString As String, p_Size As Integer)

        Dim i As Integer

        ' Zeros go in front, so an empty string becomes p_Size zeros.
        For i = 1 To p_Size
            p_BinaryString = "0" + p_BinaryString
        Next

    End Sub

    Public Shared Sub SetMappedItemValue(ByRef MappedControl As Object, p_Item As String, p_Value As System.Windows.Forms.CheckState)

        Dim cblist As CheckedListBox = CType(MappedControl, CheckedListBox)
        Dim i As Integer

        Try
            For i = 0 To cblist.Items.Count - 1
                ' Items match by exact, case-sensitive text, and only the first match is changed.
                ' When nothing matches, no item changes.
                If cblist.Items(i).ToString = p_Item Then
                    cblist.SetItemCheckState(i, p_Value)
                    Exit For
                End If
            Next
        Catch ex As Exception
            ' Errors are shown to the user and also sent to UpdateLog, not rethrown.
            System.Windows.Forms.MessageBox.Show(ex.StackTrace, ex.Message)
            RaiseEvent UpdateLog("   ==> " + ex.Message + vbCrLf + ex.StackTrace)
        End Try

    End Sub

End Class

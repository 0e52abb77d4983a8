' Wraps a combo box (cboIO) so that each entry shows text but yields an integer value, and raises
' ChangeMe whenever the selected value changes. Add appends to cboIO.Items and to a parallel
' 1-based Collection of text/value pairs, and Clear empties both. GetSelectedValue maps the combo
' index back to the stored value.
Imports System.Windows.Forms
Imports MlRuntime

Public Class ctlIO
    Inherits System.Windows.Forms.UserControl

    Structure ListItems
        Dim Text As String
        Dim Value As Integer
    End Structure
    ''' <summary>
    ''' Kept in step with cboIO.Items: Collection item n holds the pair for combo index n-1, so
    ''' entries must only be added or removed through Add and Clear.
    ''' </summary>
    Dim ListItemsCollection As New Collection

    Public Event ChangeMe()

    Public Sub New()
        'Designer
        InitializeComponent()
        ' LanguageChanged is reached through the type name, so it is a shared event; the Disposed
        ' handler removes this subscription so the event does not keep a disposed control
        ' referenced.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub ctlIO_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    Private Sub cboIO_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboIO.SelectedValueChanged
        RaiseEvent ChangeMe()
    End Sub

    Public Sub Add(ByVal ItemString As String, ByVal ItemValue As Integer)
        Dim lItem As ListItems

        lItem.Text = ItemString
        lItem.Value = ItemValue
        ListItemsCollection.Add(lItem)
        cboIO.Items.Add(lItem.Text)
    End Sub

    Public Sub Clear()
        Dim i As Integer
        ' With an empty collection nothing is cleared, cboIO's items included.
        If ListItemsCollection.Count > 0 Then
            cboIO.Items.Clear()
            ' The Count bound is read once, and each pass removes the current first item. With
            ' three items, item 1 is removed three times and the collection ends empty.
            For i = 1 To ListItemsCollection.Count
                ListItemsCollection.Remove(1)
            Next i
        End If
    End Sub

    Public Sub Init()
        cboIO.SelectedIndex = -1
        cboIO.Text = ml_string(119, "Select...")
    End Sub

    Public Function GetSelectedValue() As Integer
        Dim SelectedIndex As Integer
        Dim SelectedItem As ListItems

        ' With no selection or no items the function falls through and returns Integer's default
        ' 0. For example, the third entry (index 2) returns the Value of the third Add call.
        If cboIO.SelectedIndex <> -1 And ListItemsCollection.Count > 0 Then
            SelectedIndex = cboIO.SelectedIndex
            SelectedItem = ListItemsCollection.Item(SelectedIndex + 1)
            Return SelectedItem.Value
        End If

    End Function


    Private Sub ml_UpdateControls()

    End Sub
End Class

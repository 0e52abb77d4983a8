Option Explicit On

Imports System.Text.RegularExpressions
Imports System.ComponentModel
Imports DECSLibrary.ApplicationUtilities

'Defines the Switch and Relay Label settings
Partial Public Class IOLabels

    Public Const SWITCH_TABLE As String = "CLB"
    Public Const RELAY_TABLE As String = "RLB"

    ''' <summary>
    ''' Raised only after a label passes validation and differs from the text held when the box was
    ''' entered.
    ''' </summary>
    Public Event DataChanged(ByVal control As TextBox)

    'enumerate Labels commands and data structures
    Public Structure Commands
        Dim Count As Integer
        Public Const READ_SWITCH As String = "swlbl-r"
        Public Const EDIT_SWITCH As String = "swlbl-e"

        Public Const SAVE_SWITCH As String = "save swlbl"

        Public Const READ_RELAY As String = "rlylbl-r"
        Public Const EDIT_RELAY As String = "rlylbl-e"

        Public Const SAVE_RELAY As String = "save rlylbl"
    End Structure

    'Local variables
    Private _ctlType As DECSLibrary.ApplicationUtilities.ObjectType

    'Initializes event handlers for all controls contained in the IO Labels (CLB and RLB)
    Public Sub InitEventHandlers(ByRef controls As Control.ControlCollection)
        ' Only one level of GroupBox or Panel is searched, so a container nested inside one is
        ' wired as a plain control. The type is matched by exact name, so classes derived from
        ' GroupBox or Panel are not searched either.
        For Each Control As Control In controls
            Select Case Control.GetType.ToString
                Case "System.Windows.Forms.GroupBox", "System.Windows.Forms.Panel"
                    For Each ctl As Control In Control.Controls
                        InitControlEventHandlers(ctl)
                    Next
                Case Else
                    InitControlEventHandlers(Control)
            End Select
        Next

    End Sub

    Private Sub TextBox_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim control As TextBox = CType(sender, TextBox)
        Dim table As String = DECSLibrary.SettingsUtilities.GetTable(sender)
        Dim ndx As String = DECSLibrary.SettingsUtilities.GetTableNdx(sender)

        ' A control with an empty Tag is not tied to a label setting and is ignored.
        If control.Tag.ToString = "" Then Exit Sub

        With AppUtils.Settings(table)(ndx)
            MessageBox.Show(ml_string(1550, "The maximum number of characters allowed is 21."), _
                        AppUtils.AppSettingsUtils.GetDescription(table, ndx), _
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
        End With
    End Sub

    Private Sub TextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim control As TextBox = CType(sender, TextBox)
        Dim ndx As String, table As String

        'Set current control object to focused control
        AppUtils.Control.SetFocusedControl(control)

        ' Focus tracking runs before this check, so every text box becomes the focused control,
        ' including ones without a setting. The PreValue saved below is what ValidateUserInput
        ' compares against.
        If control.Tag.ToString = "" Then Exit Sub

        'Get indexes to the application settings collection
        table = DECSLibrary.SettingsUtilities.GetTable(sender)
        ndx = DECSLibrary.SettingsUtilities.GetTableNdx(sender)

        'Display description in status bar of main MDI form
        AppUtils.WriteMessageToStatusBar(AppScreens.MainMDI, _
                                    AppUtils.AppSettingsUtils.GetDescription(table, _
                                                                             ndx))

        'Save current content of textbox for validating user input
        AppUtils.Control.PreValue = control.Text.Trim

        'Select all characters
        control.SelectAll()
    End Sub

    Private Sub TextBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            Dim control As TextBox = CType(sender, TextBox)
            If control.Tag.ToString = "" Then Exit Sub

            ' Enter validates and sends without leaving the box. Leaving the box validates again
            ' through TextBox_Validating.
            If e.KeyCode = Keys.Enter Then
                ValidateUserInput(control)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.StackTrace, ex.Message)
        End Try
    End Sub

    Private Sub TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim control As TextBox = CType(sender, TextBox)
        If control.Tag.ToString = "" Then Exit Sub
        ' Setting Cancel keeps focus in the box until the label is valid.
        With AppUtils.Control
            'Validate
            ValidateUserInput(control)
            'Cancel if invalid
            If .FocusedControl.ValidationError Then e.Cancel = True
        End With
    End Sub

    Private Sub ValidateUserInput(ByRef control As TextBox, Optional ByVal sendValidData As Boolean = True)
        Dim value As String

        Try

            If control.Tag.ToString = "" Then Exit Sub

            'Get user input... no need to validate empty input
            value = control.Text.Trim
            ' Clearing the box restores the text from when it was entered, so an empty label is
            ' never stored or sent.
            If value = "" Then control.Text = AppUtils.Control.PreValue : Exit Sub

            'Validate
            If AppUtils.Control.InvalidData Then
                ' TextBox_Validating reads this flag to cancel the focus change.
                AppUtils.Control.FocusedControl.ValidationError = True

                'Set focus to offending control
                control.Focus()
                control.SelectAll()

                'bring parent application to the front
                control.FindForm.BringToFront()
                Exit Sub
            End If

            'Remove any existing error message
            AppScreens.MainMDI.ErrorProvider.SetError(control, "")
            AppUtils.Control.FocusedControl.ValidationError = False

            'Trim and verify if validated input is different than original value
            'Do not call datachangedevent if a control looses focus and
            'the previous value of the control is the same as the validated one
            control.Text = control.Text.Trim
            ' Unchanged text skips both storing and sending.
            If AppUtils.Control.PreValue <> value And AppUtils.Control.FocusedControl.Control IsNot Nothing Then
                ' PreValue is updated only after the send. Pressing Enter again, or leaving with
                ' the same text, does not send a second time.
                ChangeTextBoxData(control, sendValidData)

                'Signal Data changed event to consumers of this class
                RaiseEvent DataChanged(control)

                'Store recently validated control value
                AppUtils.Control.PreValue = value
            End If
        Catch ex As Exception
            MessageBox.Show(ex.StackTrace, ex.Message)
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace)
        End Try
    End Sub

    Private Sub ChangeTextBoxData(ByRef control As TextBox, ByVal sendValidData As Boolean)
        ' The value is stored locally before sending, so it is kept even when SendData returns
        ' because the device is disconnected.
        SetValue(control)
        If sendValidData Then
            SendData(control)
        End If
    End Sub

    Private Sub SetValue(ByRef control As TextBox)
        Dim value As String = control.Text
        AppUtils.Special.SetSpecial(control, value)
    End Sub

    Private Sub SendData(ByRef control As TextBox)

        If Not AppUtils.Comm.IsConnected Then Exit Sub

        Dim cmdIdentifier As String
        Dim ndx As String
        Dim table As String

        table = DECSLibrary.SettingsUtilities.GetTable(control)
        ndx = DECSLibrary.SettingsUtilities.GetTableNdx(control)

        'Initialize Cmd Identifier string
        cmdIdentifier = ""
        'get command identifier for selected IO Type
        If table = IOLabels.SWITCH_TABLE Then
            ' Any table other than CLB or RLB leaves the command identifier empty.
            cmdIdentifier = Commands.EDIT_SWITCH
        ElseIf table = IOLabels.RELAY_TABLE Then
            cmdIdentifier = Commands.EDIT_RELAY
        End If

        AppUtils.Comm.EditStringSetting(table, _
                                        ndx, _
                                        cmdIdentifier, _
                                        AppUtils.Control.PreValue, "", True)
        AppUtils.UpdateStatusBar(control)

    End Sub

    Public Sub ReadAll()
        If Not AppUtils.Comm.IsConnected Then Exit Sub

        Try
            ' Switch labels are read before relay labels. FinalizeReading in Finally runs even
            ' when a read throws.
            AppUtils.Comm.InitReading(True)

            'Read All Switches and Relays

            'get command identifier for selected IO Type
            AppUtils.Comm.ReadStringsGroup(IOLabels.SWITCH_TABLE, _
                                           Commands.READ_SWITCH)

            AppUtils.Comm.ReadStringsGroup(IOLabels.RELAY_TABLE, _
                                           Commands.READ_RELAY)

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace)
        Finally
            AppUtils.Comm.FinalizeReading()
        End Try

    End Sub

    'Parses read group data from relay
    Public Shared Function ParseData_READ(ByVal dataFromDevice As String, _
                                          ByVal table As String, _
                                          ByVal index As String) As Boolean
        Dim delimeter() As Char
        Dim delimeter2() As Char
        Dim result() As String
        Dim temp() As String
        Dim msgReceived As Boolean

        msgReceived = False
        ' A reply counts as complete only when a line feed is followed by ">". Without that marker
        ' the function returns True. It also returns True when the address does not match, and
        ' returns False only after a reply for this setting's address is parsed.
        If InStr(dataFromDevice, String.Format("{0}>", vbLf)) Then
            'Split data retrieved from module based on the new line char
            delimeter = New Char() {ControlChars.Lf}
            ' result(1) always exists because the marker holds a line feed. The second line is the
            ' one parsed, so the reply is expected to begin with one line before the data.
            result = dataFromDevice.Split(delimeter)
            result(1).Replace(ControlChars.Lf, "")

            'after splitting the data by the new line char, then
            'split it by the equal char to retrieve the values
            'of the data retrieved from the module
            delimeter2 = New Char() {"="c}
            ' Example: "x" & vbLf & "3=PUMP" & vbLf & ">" gives result(1) "3=PUMP" and temp {"3",
            ' "PUMP"}. Only the text between the first and second "=" is stored, so a label that
            ' contains "=" is cut at that point.
            temp = result(1).Trim.Split(delimeter2)

            'Verify that return data is the one expected
            'if not exit function
            If temp(0).Trim <> AppUtils.Settings(table)(index).Address Then Return True

            'Update setting's CURRENT value from data retrieved
            If temp.Length >= 2 Then AppUtils.Settings(table)(index).Current = temp(1)

        Else
            msgReceived = True
        End If

        Return msgReceived

    End Function

    Public Shared Sub SendAll()
        If Not AppUtils.Comm.IsConnected Then Exit Sub

        Try

            ' Both tables are edited before either is saved, so the save commands follow all label
            ' edits. FinalizeReading runs even if a send throws.
            AppUtils.Comm.EditStringsGroup(IOLabels.SWITCH_TABLE, Commands.EDIT_SWITCH)
            AppUtils.Comm.EditStringsGroup(IOLabels.RELAY_TABLE, Commands.EDIT_RELAY)

            AppUtils.Comm.SendSaveTable(IOLabels.SWITCH_TABLE)
            AppUtils.Comm.SendSaveTable(IOLabels.RELAY_TABLE)

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace)
        Finally
            AppUtils.Comm.FinalizeReading()
        End Try
    End Sub

End Class

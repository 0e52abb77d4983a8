' Attaches one shared set of handlers to WinForms controls found on tab pages, group boxes and
' panels, and turns their focus, key, selection and validation events into this class's own events
' for the host to act on. InitEventHandlers walks the control tree through SearchForTabs and
' SearchForControl down to InitControlEventHandlers. There, each control's Tag decides whether it
' gets the master handlers, gets reported through InitCustomEventHandlers so the host can wire it,
' or is skipped. The handlers share FocusedControl, _preValue and InvalidData: Enter handlers
' record the focused control and its starting value, and change or validate handlers compare
' against it before raising SetValue, SendData, DataChanged or ChangeTextBoxData. ValidateControl
' checks text box input and keeps focus on the box while an error stands, and
' CheckForValueWithinRange offers a min, max and step check.
Imports System.Windows.Forms
Imports System.ComponentModel
Imports ApplicationUtilities

''' <summary>
''' One instance holds a single FocusedControl and a single _preValue for every control it wires, so
''' only the most recently focused control's state is tracked at any time.
''' </summary>
Public Class Controls
    Public Const MAX_FORMAT_VAL As Double = 10000
    ''' <summary>
    ''' Tag markers matched by substring anywhere in a control's Tag. A control carrying any of them
    ''' is kept out of the master handlers and handed to the host through InitCustomEventHandlers
    ''' instead.
    ''' </summary>
    Public Const TAG_SYS_MODE_TRIG As String = "SystemModeTriggers|"
    Public Const TAG_SYS_LEVEL_TRIG As String = "SystemLevelTriggers|"
    Public Const TAG_SYS_TREND_PARAM As String = "SystemTrendParams|"
    Public Const TAG_MAPPED As String = "Mapped|"
    Public Const TAG_SETPOINT_REF As String = "SetpointRef|"
    ''' <summary>
    ''' Values 1 to 5 pair one-to-one with the tag markers above. GetCustomEvent returns DO_NOT_USE
    ''' for an empty or missing Tag and UNKNOWN for any other Tag that matches no marker.
    ''' </summary>
    Enum CustomEventHandlers
        UNKNOWN = -1
        DO_NOT_USE
        SYSTEM_MODE_TRIGGERS
        SYSTEM_LEVEL_TRIGGERS
        SYSTEM_TREND_PARAMS
        MAPPED_CONTROL
        SETPOINT_REF
    End Enum
    ''' <summary>
    ''' Because this is a Structure, FocusedControl is a value field: its members are changed in
    ''' place on the field, and copying it elsewhere gives an independent snapshot.
    ''' </summary>
    Public Structure UserControl
        Dim Name As String
        Dim Owner As String
        Dim Tag As String
        Dim ValidationError As Boolean
        Dim Control As Windows.Forms.Control
    End Structure
    ''' <summary>
    ''' Every Enter handler fills this through SetFocusedControl. The combo, check box, radio and
    ''' button Leave or Validating handlers clear it. ValidateControl sets ValidationError, which
    ''' MasterTextBox_Validating and FocusedControlHadError read.
    ''' </summary>
    Public FocusedControl As New UserControl
    Public Event InitCustomEventHandlers(ByVal sender As Object, ByVal Tag As CustomEventHandlers)
    Public Event UpdateStatusBar(ByVal sender As Object)
    Public Event ClearStatusBar(ByVal sender As Object)
    Public Event ShowControlInfo(ByVal sender As Object)
    Public Event SetValue(ByVal sender As Object)
    ''' <summary>
    ''' Raised with an empty message and False to clear a shown error, or with a message and True
    ''' when the text is not numeric.
    ''' </summary>
    Public Event SetError(ByVal control As Control, ByVal value As String, ByVal appendValidRangeMessage As Boolean)
    ''' <summary>
    ''' ValidateControl reads _invalidData right after raising this, so a handler reports an
    ''' out-of-range number by setting InvalidData to True.
    ''' </summary>
    Public Event CheckForInvalidData(ByVal sender As Object, ByVal value As Object)
    Public Event UpdateControl(ByVal sender As Object, ByVal value As Object)
    Public Event SendData(ByVal sender As Object)
    Public Event ChangeTextBoxData(ByVal sender As Object, ByVal sendValidData As Boolean)
    Public Event DataChanged(ByVal sender As Object)
    Public Event UpdateLog(ByVal Message As String)
    Public Event ControlHasError(ByVal sender As Object)
    Public Event CheckChanged(ByVal sender As Object)
    Public Event CustomCheckChanged(ByVal sender As Object)
    ''' <summary>
    ''' Text box handlers never write _preValue themselves. They raise this so the host can set
    ''' PreValue, the baseline that ValidateControl compares the new text against.
    ''' </summary>
    Public Event UpdateTextBoxPreValue(ByVal control As TextBox)
    ''' <summary>
    ''' Value at focus time, stored in a different form per control type. A combo box stores
    ''' SelectedIndex as text, e.g. "2". A check box stores CheckState converted to its numeric
    ''' text, e.g. "1" for Checked. A radio button stores Checked as "True" or "False".
    ''' </summary>
    Private _preValue As String
    ''' <summary>
    ''' Filled by ValidateControl from the second comma-separated field of a failing text box whose
    ''' Tag contains RTM.
    ''' </summary>
    Private _index As String
    Private _invalidData As Boolean
    ''' <summary>
    ''' True only while ValidateControl runs (reset in its Finally), so an Enter key release that
    ''' arrives during a validation does not start a second one.
    ''' </summary>
    Private _validatingTextBox As Boolean = False
    Private _customEvent As CustomEventHandlers
    ''' <summary>
    ''' True only while MasterTextBox_KeyUp runs for a box whose Tag contains SPT, including any
    ''' host handlers that ValidateControl raises from there.
    ''' </summary>
    Private _setpointwait As Boolean = False
    Private _trendchk As Boolean = False
    ''' <summary>
    ''' True between a custom combo's KeyDown and KeyUp. SelectedIndexChanged is ignored meanwhile,
    ''' so the change is processed once on key release.
    ''' </summary>
    Private _arrowKey As Boolean = False

    Public CtlType As ApplicationUtilities.ObjectType

    Property PreValue As String
        Get
            Return _preValue
        End Get
        Set(ByVal value As String)
            _preValue = value
        End Set
    End Property

    Property Index As String
        Get
            Return _index
        End Get
        Set(ByVal value As String)
            _index = value
        End Set
    End Property

    ''' <summary>
    ''' The same flag ValidateControl sets on a bad value. While it is True, MasterTab_Validating
    ''' refuses tab switches, and nothing in this class sets it back to False.
    ''' </summary>
    Property InvalidData() As Boolean
        Get
            Return _invalidData
        End Get
        Set(ByVal value As Boolean)
            _invalidData = value
        End Set
    End Property

    Property SetpointWait() As Boolean
        Get
            Return _setpointwait
        End Get
        Set(ByVal value As Boolean)
            _setpointwait = value
        End Set
    End Property

    Property TrendCheck() As Boolean
        Get
            Return _trendchk
        End Get
        Set(ByVal value As Boolean)
            _trendchk = value
        End Set
    End Property

    Property CustomEvent As CustomEventHandlers
        Get
            Return _customEvent
        End Get
        Set(ByVal value As CustomEventHandlers)
            _customEvent = value
        End Set
    End Property

    ''' <summary>
    ''' Returns True only for a control whose Tag is non-empty and contains none of the five custom
    ''' markers and not PRINT_VALUE. Examples: Tag "Mapped|X" gives False, Tag "Temp" gives True,
    ''' and a Tag of Nothing gives False and also removes the control from the tab order.
    ''' </summary>
    Public Shared Function ControlInMasterEvent(ByVal control As Windows.Forms.Control) As Boolean
        Dim inMasterEvent As Boolean = False
        Dim Tag As String = ""
        If control.Tag Is Nothing Then
            Tag = ""
        Else
            Tag = control.Tag.ToString()
        End If
        ' InStr returns a 1-based position or 0, and a nonzero position converts to True, so the
        ' first marker found anywhere in the Tag wins. The empty branches exist only to keep
        ' inMasterEvent False.
        If InStr(Tag, TAG_SYS_MODE_TRIG) Then

        ElseIf InStr(Tag, TAG_SYS_LEVEL_TRIG) Then

        ElseIf InStr(Tag, TAG_SYS_TREND_PARAM) Then

        ElseIf InStr(Tag, TAG_MAPPED) Then

        ElseIf InStr(Tag, TAG_SETPOINT_REF) Then

        ElseIf InStr(Tag, "PRINT_VALUE") Then
        ElseIf Tag.ToString() = "" Then
            control.TabStop = False
        Else
            inMasterEvent = True
        End If

        Return inMasterEvent
    End Function

    ''' <summary>
    ''' Checks the markers in the same order as ControlInMasterEvent. A Tag holding PRINT_VALUE, or
    ''' any other unmatched non-empty text, stays UNKNOWN (-1).
    ''' </summary>
    Public Shared Function GetCustomEvent(ByVal control As Windows.Forms.Control) As CustomEventHandlers
        Dim eventHandler As CustomEventHandlers = DECSLibrary.Controls.CustomEventHandlers.UNKNOWN
        Dim eventString As String = ""
        If control.Tag Is Nothing Then
            eventString = ""
        Else
            eventString = control.Tag.ToString()
        End If
        If InStr(eventString, TAG_SYS_MODE_TRIG) Then
            eventHandler = DECSLibrary.Controls.CustomEventHandlers.SYSTEM_MODE_TRIGGERS
        ElseIf InStr(eventString, TAG_SYS_LEVEL_TRIG) Then
            eventHandler = DECSLibrary.Controls.CustomEventHandlers.SYSTEM_LEVEL_TRIGGERS
        ElseIf InStr(eventString, TAG_SYS_TREND_PARAM) Then
            eventHandler = DECSLibrary.Controls.CustomEventHandlers.SYSTEM_TREND_PARAMS
        ElseIf InStr(eventString, TAG_MAPPED) Then
            eventHandler = DECSLibrary.Controls.CustomEventHandlers.MAPPED_CONTROL
        ElseIf InStr(eventString, TAG_SETPOINT_REF) Then
            eventHandler = DECSLibrary.Controls.CustomEventHandlers.SETPOINT_REF
        ElseIf eventString.ToString() = "" Then
            eventHandler = DECSLibrary.Controls.CustomEventHandlers.DO_NOT_USE
        End If
        Return eventHandler
    End Function

#Region "Master Events"
    ''' <summary>
    ''' Pass exactly one argument. If both or neither are given, nothing is wired. The walk goes
    ''' into TabControls and then one level of GroupBox or Panel; controls nested deeper than that
    ''' are not visited. Exceptions are shown in a message box, not rethrown.
    ''' </summary>
    Public Sub InitEventHandlers(Optional ByRef tabs As TabControl.TabPageCollection = Nothing, Optional ByRef controls As Control.ControlCollection = Nothing)
        Try

            If tabs Is Nothing And controls IsNot Nothing Then
                For Each control As Control In controls
                    SearchForTabs(control)
                Next
            ElseIf tabs IsNot Nothing And controls Is Nothing Then
                For Each tab As TabPage In tabs
                    For Each control As Control In tab.Controls
                        SearchForTabs(control)
                    Next
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.StackTrace, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Compares the exact runtime type name, so a class derived from TabControl is not treated as a
    ''' tab control and goes to SearchForControl instead.
    ''' </summary>
    Private Sub SearchForTabs(ByRef control As Control)
        Dim ctlType As String = control.GetType.ToString()
        If ctlType = "System.Windows.Forms.TabControl" Then

            Dim TabCtrl As TabControl = DirectCast(control, TabControl)
            ' MasterTab_Validating cancels Selecting while InvalidData is True, so the user cannot
            ' move to another page while a bad value is pending.
            AddHandler TabCtrl.Selecting, AddressOf MasterTab_Validating

            For Each t As TabPage In TabCtrl.TabPages
                AddHandler TabCtrl.Selecting, AddressOf MasterTab_Validating


                For Each c As Control In t.Controls
                    SearchForControl(c)

                Next
            Next
        Else
            SearchForControl(control)
        End If
    End Sub
    ''' <summary>
    ''' Exact type-name match again. The GroupBox or Panel itself is not passed to
    ''' InitControlEventHandlers; only its direct children are.
    ''' </summary>
    Private Sub SearchForControl(ByRef control As Control)
        Dim ctlType As String = control.GetType.ToString()
        If ctlType = "System.Windows.Forms.GroupBox" OrElse ctlType = "System.Windows.Forms.Panel" Then

            For Each ctl As Control In control.Controls
                InitControlEventHandlers(ctl)

            Next

        Else
            InitControlEventHandlers(control)
        End If
    End Sub
    ''' <summary>
    ''' Public so a host can wire a single control on its own. Controls accepted by
    ''' ControlInMasterEvent get handlers chosen by exact runtime type name, and other types get
    ''' none; no case attaches the MasterButton handlers. Controls with a custom marker are passed
    ''' to the host instead.
    ''' </summary>
    Public Sub InitControlEventHandlers(ByRef control As Control)
        If ControlInMasterEvent(control) Then
            Dim ctlType As String = control.GetType.ToString()
            Select Case ctlType

                Case "System.Windows.Forms.TextBox"

                    Dim textBox As TextBox = DirectCast(control, TextBox)
                    AddHandler textBox.DoubleClick, AddressOf MasterTextBox_DoubleClick
                    AddHandler textBox.GotFocus, AddressOf MasterTextBox_Enter
                    AddHandler textBox.MouseDown, AddressOf MasterTextBox_MouseDown
                    AddHandler textBox.LostFocus, AddressOf MasterTextBox_Leave
                    AddHandler textBox.KeyPress, AddressOf Master_KeyPress
                    AddHandler textBox.KeyUp, AddressOf MasterTextBox_KeyUp
                    AddHandler textBox.Validating, AddressOf MasterTextBox_Validating

                Case "System.Windows.Forms.LinkLabel"

                    Dim linkLabel As LinkLabel = DirectCast(control, LinkLabel)
                    AddHandler linkLabel.LinkClicked, AddressOf MasterLinkLabel_LinkClicked

                Case "System.Windows.Forms.Label"
                    AddHandler control.Click, AddressOf MasterLabel_Click

                Case "System.Windows.Forms.ComboBox"

                    Dim comboBox As ComboBox = DirectCast(control, ComboBox)
                    AddHandler comboBox.GotFocus, AddressOf MasterComboBox_Enter
                    AddHandler comboBox.LostFocus, AddressOf MasterComboBox_Leave
                    AddHandler comboBox.SelectedIndexChanged, AddressOf MasterComboBox_SelectedIndexChanged
                    AddHandler comboBox.Validating, AddressOf MasterComboBox_Validating

                Case "CalnoVex.CustomComboBox"

                    Dim customCombo As CalnoVex.CustomComboBox = DirectCast(control, CalnoVex.CustomComboBox)
                    AddHandler customCombo.GotFocus, AddressOf MasterCustomComboBox_Enter
                    AddHandler customCombo.LostFocus, AddressOf MasterCustomComboBox_Leave
                    AddHandler customCombo.SelectedIndexChanged, AddressOf MasterCustomComboBox_SelectedIndexChanged
                    AddHandler customCombo.Validating, AddressOf MasterCustomComboBox_Validating
                    AddHandler customCombo.KeyUp, AddressOf MasterCustomComboxBox_KeyUp
                    AddHandler customCombo.KeyDown, AddressOf MasterCustomComboxBox_KeyDown
                    AddHandler customCombo.MouseWheel, AddressOf MasterCustomComboBox_MouseScroll

                Case "System.Windows.Forms.RadioButton"

                    Dim radioButton As RadioButton = DirectCast(control, RadioButton)
                    AddHandler radioButton.CheckedChanged, AddressOf MasterRadioButton_CheckedChanged
                    AddHandler radioButton.GotFocus, AddressOf MasterRadioButton_Enter
                    AddHandler radioButton.LostFocus, AddressOf MasterRadioButton_Leave

                Case "System.Windows.Forms.CheckBox"

                    Dim checkBox As CheckBox = DirectCast(control, CheckBox)
                    AddHandler checkBox.GotFocus, AddressOf MasterCheckBox_Enter
                    AddHandler checkBox.LostFocus, AddressOf MasterCheckBox_Leave
                    AddHandler checkBox.CheckedChanged, AddressOf MasterCheckChanged
                    AddHandler checkBox.Validating, AddressOf MasterCheckBox_Validating

                Case "CalnoVex.CustomCheckBox"

                    Dim customCheck As CalnoVex.CustomCheckBox = DirectCast(control, CalnoVex.CustomCheckBox)
                    AddHandler customCheck.GotFocus, AddressOf MasterCustomCheckBox_Enter
                    AddHandler customCheck.LostFocus, AddressOf MasterCustomCheckBox_Leave
                    AddHandler customCheck.CheckedChanged, AddressOf MasterCustomCheckChanged
                    AddHandler customCheck.Validating, AddressOf MasterCustomCheckBox_Validating

            End Select

        Else
            Dim customEventhandler As CustomEventHandlers = GetCustomEvent(control)
            ' The > 0 test drops UNKNOWN (-1) and DO_NOT_USE (0). Untagged controls also land in
            ' this branch because ControlInMasterEvent rejects them, and here they end up with no
            ' handlers.
            If customEventhandler > 0 Then
                RaiseEvent InitCustomEventHandlers(control, customEventhandler)
            End If
        End If
        ' Checked for every control, so a TabControl passed straight to this public method still
        ' gets the Selecting guard.
        Dim ctlType2 As String = control.GetType.ToString()
        If ctlType2 = "System.Windows.Forms.TabControl" Then

            Dim TabCtrl As TabControl = DirectCast(control, TabControl)
            AddHandler TabCtrl.Selecting, AddressOf MasterTab_Validating
        End If

    End Sub

    Public Sub MasterTextBox_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim textBox As TextBox = DirectCast(sender, TextBox)
        If textBox.Tag.ToString() = "" Then Exit Sub

        RaiseEvent ShowControlInfo(sender)
    End Sub

    ''' <summary>
    ''' SetFocusedControl runs before the Tag check, so FocusedControl follows focus even into an
    ''' untagged box. The host's UpdateTextBoxPreValue handler records the starting text, and
    ''' SelectAll makes typing replace the whole value.
    ''' </summary>
    Public Sub MasterTextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim textBox As TextBox = DirectCast(sender, TextBox)
        SetFocusedControl(textBox)
        If textBox.Tag.ToString() = "" Then Exit Sub

        RaiseEvent UpdateStatusBar(textBox)
        RaiseEvent UpdateTextBoxPreValue(textBox)

        textBox.SelectAll()
    End Sub

    ''' <summary>
    ''' Name of the last text box that a click selected all in. Only a click in a different box than
    ''' the previous one selects all, so a second click in the same box places the caret normally.
    ''' </summary>
    Private LastMouseDownFieldName As String
    Public Sub MasterTextBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim textBox As TextBox = DirectCast(sender, TextBox)
        If textBox.Tag.ToString() = "" Then Exit Sub

        'Select All text when User clicks the mouse down on the text box
        If (LastMouseDownFieldName <> textBox.Name) Then
            textBox.SelectAll()
            LastMouseDownFieldName = textBox.Name

        End If

    End Sub

    ''' <summary>
    ''' Unlike the other Leave handlers, this one does not clear FocusedControl, so ValidationError
    ''' set for this box is still readable afterwards.
    ''' </summary>
    Public Sub MasterTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim textBox As TextBox = DirectCast(sender, TextBox)

        Try
            If textBox.Tag.ToString() = "" Then Exit Sub

            RaiseEvent ClearStatusBar(sender)
        Catch ex As Exception
            MessageBox.Show(ex.StackTrace, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Validates with sendValidData True. On failure it cancels the event and puts focus back, so
    ''' the user cannot leave the box until the value passes or is cleared back to the previous
    ''' text.
    ''' </summary>
    Public Sub MasterTextBox_Validating(ByVal sender As Object, ByVal e As CancelEventArgs)
        Dim textBox As TextBox = DirectCast(sender, TextBox)
        If textBox.Tag.ToString() = "" Then Exit Sub

        ValidateControl(sender, True)

        If FocusedControl.ValidationError Then
            textBox.Focus()
            textBox.SelectAll()
            e.Cancel = True
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Cancelling Selecting keeps the current tab page shown.
    ''' </summary>
    Public Sub MasterTab_Validating(ByVal sender As Object, ByVal e As TabControlCancelEventArgs)

        If InvalidData Then
            e.Cancel = True
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Restricts typed keys to a signed decimal number. Digits and control keys pass, one decimal
    ''' separator is allowed, and a minus only when the box is empty or fully selected. Enter is
    ''' swallowed here and acted on in MasterTextBox_KeyUp.
    ''' </summary>
    Public Sub Master_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Try
            Dim textBox As TextBox = DirectCast(sender, TextBox)
            If textBox.Tag.ToString() = "" Then Exit Sub

            Dim strText As String = textBox.Text
            ' Formats 0.5 with the current culture and takes the character after the leading zero,
            ' e.g. "." from "0.5" or "," from "0,5".
            Dim decimalSeparator As String = Format(0.5, "0.0").Substring(1, 1)
            ' When all the text is selected, the key will replace it, so the checks below treat
            ' the box as empty. For example, with "12.5" fully selected, both "-" and "." are
            ' accepted.
            If (textBox.SelectedText = strText) Then
                strText = ""
            End If
            ' A separator passes only when none is present yet. A second one falls through to the
            ' Else branch and is rejected.
            If e.KeyChar = decimalSeparator And strText.IndexOf(decimalSeparator) = -1 Then Exit Sub
            If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
                If e.KeyChar = vbCr Then
                    e.Handled = True
                    Exit Sub
                End If
            ElseIf e.KeyChar = "-" And strText = "" Then
                Exit Sub
            Else
                e.Handled = True
            End If

        Catch ex As Exception
            MessageBox.Show(ex.StackTrace, ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Releasing Enter runs ValidateControl with sendValidData True unless a validation is already
    ''' running. SetpointWait is cleared after the Try, so it is reset even when an exception was
    ''' shown.
    ''' </summary>
    Public Sub MasterTextBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            Dim textBox As TextBox = DirectCast(sender, TextBox)
            If textBox.Tag.ToString() = "" Then Exit Sub
            If InStr(textBox.Tag.ToString(), "SPT") Then SetpointWait = True
            If e.KeyCode = Keys.Enter And Not _validatingTextBox Then
                ValidateControl(sender)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.StackTrace, ex.Message)
        End Try
        SetpointWait = False
    End Sub

    Public Sub MasterLabel_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim label As Label = DirectCast(sender, Label)
    End Sub

    ''' <summary>
    ''' _preValue gets the index as text, which MasterComboBox_SelectedIndexChanged compares
    ''' against.
    ''' </summary>
    Public Sub MasterComboBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim comboBox As ComboBox = DirectCast(sender, ComboBox)
        SetFocusedControl(comboBox)
        If comboBox.Tag.ToString() = "" Then Exit Sub

        RaiseEvent UpdateStatusBar(comboBox)
        _preValue = comboBox.SelectedIndex.ToString()
    End Sub

    Public Sub MasterComboBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim comboBox As ComboBox = DirectCast(sender, ComboBox)
        If comboBox.Tag.ToString() = "" Then Exit Sub

        RaiseEvent ClearStatusBar(sender)
    End Sub

    ''' <summary>
    ''' Acts only for the combo that holds focus, so index changes on other combos, or after
    ''' FocusedControl was cleared, raise nothing. When the index differs from _preValue, it raises
    ''' SetValue, SendData and DataChanged in that order and then adopts the new index, so picking
    ''' the same item again raises nothing.
    ''' </summary>
    Public Sub MasterComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim comboBox As ComboBox = DirectCast(sender, ComboBox)
        With comboBox
            If .Tag.ToString() = "" Or Not FocusedControl.Name = .Name Then Exit Sub
            If _preValue <> .SelectedIndex.ToString() And FocusedControl.Name = .Name Then
                RaiseEvent SetValue(sender)

                RaiseEvent SendData(sender)
                RaiseEvent DataChanged(sender)
                _preValue = .SelectedIndex.ToString()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Clearing FocusedControl also stops later SelectedIndexChanged events for this combo from
    ''' being processed until it is focused again.
    ''' </summary>
    Public Sub MasterComboBox_Validating(ByVal sender As Object, ByVal e As CancelEventArgs)
        Dim comboBox As ComboBox = DirectCast(sender, ComboBox)
        If comboBox.Tag.ToString() = "" Then Exit Sub

        ClearFocusedControlInfo()
    End Sub

    ''' <summary>
    ''' No _preValue is stored here; the custom combo keeps its own PreviousValue, which
    ''' CustomComboBoxIndexChanged uses.
    ''' </summary>
    Public Sub MasterCustomComboBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim customCombo As CalnoVex.CustomComboBox = DirectCast(sender, CalnoVex.CustomComboBox)
        SetFocusedControl(customCombo)
        If customCombo.Tag.ToString() = "" Then Exit Sub

        RaiseEvent UpdateStatusBar(customCombo)
    End Sub

    Public Sub MasterCustomComboBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim customCombo As CalnoVex.CustomComboBox = DirectCast(sender, CalnoVex.CustomComboBox)
        If customCombo.Tag.ToString() = "" Then Exit Sub
        Dim leaving = False

        RaiseEvent ClearStatusBar(sender)
    End Sub

    ''' <summary>
    ''' Mouse selections go straight through, while changes made with a key held down wait for
    ''' MasterCustomComboxBox_KeyUp.
    ''' </summary>
    Public Sub MasterCustomComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If _arrowKey Then
            Exit Sub
        End If
        CustomComboBoxIndexChanged(sender)
    End Sub

    ''' <summary>
    ''' Any key sets the flag, not just arrows.
    ''' </summary>
    Public Sub MasterCustomComboxBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        _arrowKey = True
    End Sub

    ''' <summary>
    ''' Runs the change check on every key release. If the index did not move, the PreviousValue
    ''' comparison makes it do nothing.
    ''' </summary>
    Public Sub MasterCustomComboxBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        _arrowKey = False
        CustomComboBoxIndexChanged(sender)
    End Sub

    Public Sub MasterCustomComboBox_Validating(ByVal sender As Object, ByVal e As CancelEventArgs)
        Dim customCombo As CalnoVex.CustomComboBox = DirectCast(sender, CalnoVex.CustomComboBox)
        If customCombo.Tag.ToString() = "" Then Exit Sub

        ' Resets the flag in case focus left between KeyDown and KeyUp, which would otherwise
        ' leave later SelectedIndexChanged events ignored.
        _arrowKey = False
        ClearFocusedControlInfo()
    End Sub

    ''' <summary>
    ''' Setting Handled stops the wheel from changing the selection unless the list is dropped down.
    ''' </summary>
    Public Sub MasterCustomComboBox_MouseScroll(ByVal sender As Object, ByVal e As System.Windows.Forms.HandledMouseEventArgs)
        Dim combo As CalnoVex.CustomComboBox = DirectCast(sender, CalnoVex.CustomComboBox)
        If Not combo.DroppedDown Then
            e.Handled = True
        End If

    End Sub
    ''' <summary>
    ''' Unlike the plain combo handler, this does not require focus and compares with the combo's
    ''' own PreviousValue. A change to a non-negative index raises SetValue and DataChanged, and
    ''' raises SendData only when SelectedIndexRefreshed is False. Setting the index to -1 raises
    ''' nothing and keeps the old PreviousValue. SelectedIndexRefreshed is cleared on each call that
    ''' passes the Tag check, so it suppresses SendData for one pass at most.
    ''' </summary>
    Public Sub CustomComboBoxIndexChanged(ByVal sender As Object)
        Dim customCombo As CalnoVex.CustomComboBox = DirectCast(sender, CalnoVex.CustomComboBox)
        With customCombo
            If .Tag.ToString() = "" Then Exit Sub
            If .PreviousValue <> .SelectedIndex.ToString() AndAlso .SelectedIndex >= 0 Then
                RaiseEvent SetValue(sender)
                If Not .SelectedIndexRefreshed Then
                    RaiseEvent SendData(sender)
                End If
                RaiseEvent DataChanged(sender)
                .PreviousValue = .SelectedIndex.ToString()
            End If
            .SelectedIndexRefreshed = False
        End With
    End Sub

    Public Sub MasterCheckBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim checkBox As CheckBox = DirectCast(sender, CheckBox)
        SetFocusedControl(checkBox)
        If checkBox.Tag.ToString() = "" Then Exit Sub

        RaiseEvent UpdateStatusBar(checkBox)
        _preValue = checkBox.CheckState
    End Sub

    ''' <summary>
    ''' Clears FocusedControl, so its Name no longer matches this box.
    ''' </summary>
    Public Sub MasterCheckBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim checkbox As CheckBox = DirectCast(sender, CheckBox)
        If checkbox.Tag.ToString() = "" Then Exit Sub

        RaiseEvent ClearStatusBar(sender)
        ClearFocusedControlInfo()
    End Sub

    Public Sub MasterCheckBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim checkBox As CheckBox = DirectCast(sender, CheckBox)
        If checkBox.Tag.ToString() = "" Then Exit Sub

    End Sub

    ''' <summary>
    ''' Raised on every change, including ones made in code, regardless of Tag or focus.
    ''' </summary>
    Public Sub MasterCheckChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent CheckChanged(sender)

    End Sub

    Public Sub MasterCustomCheckBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim customCheckBox As CalnoVex.CustomCheckBox = DirectCast(sender, CalnoVex.CustomCheckBox)
        SetFocusedControl(customCheckBox)
        If customCheckBox.Tag.ToString() = "" Then Exit Sub

        RaiseEvent UpdateStatusBar(customCheckBox)

        _preValue = customCheckBox.CheckState
    End Sub

    Public Sub MasterCustomCheckBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim customCheckBox As CalnoVex.CustomCheckBox = DirectCast(sender, CalnoVex.CustomCheckBox)
        If customCheckBox.Tag.ToString() = "" Then Exit Sub

        RaiseEvent ClearStatusBar(sender)

        ClearFocusedControlInfo()
    End Sub

    Public Sub MasterCustomCheckBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim customCheckBox As CalnoVex.CustomCheckBox = DirectCast(sender, CalnoVex.CustomCheckBox)
        If customCheckBox.Tag.ToString() = "" Then Exit Sub

    End Sub

    Public Sub MasterCustomCheckChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent CustomCheckChanged(sender)
    End Sub

    ''' <summary>
    ''' SetValue is raised on every change, whether or not the button has focus, including for the
    ''' button that becomes unchecked when another in its group is checked. _preValue is updated
    ''' only for the focused button.
    ''' </summary>
    Public Sub MasterRadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim radioButton As RadioButton = DirectCast(sender, RadioButton)
        If radioButton.Tag.ToString() = "" Then Exit Sub

        Dim isChecked As Boolean = radioButton.Checked
        RaiseEvent SetValue(sender)

        If _preValue <> isChecked.ToString() And FocusedControl.Name = radioButton.Name Then
            _preValue = radioButton.Checked.ToString()
        End If
    End Sub

    Public Sub MasterRadioButton_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim radioButton As RadioButton = DirectCast(sender, RadioButton)
        SetFocusedControl(radioButton)
        If radioButton.Tag.ToString() = "" Then Exit Sub

        RaiseEvent UpdateStatusBar(radioButton)
        _preValue = radioButton.Checked.ToString()
    End Sub

    Public Sub MasterRadioButton_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim radioButton As RadioButton = DirectCast(sender, RadioButton)
        If radioButton.Tag.ToString() = "" Then Exit Sub

        RaiseEvent ClearStatusBar(sender)
        ClearFocusedControlInfo()
    End Sub

    Public Sub MasterLinkLabel_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Dim linkLabel As LinkLabel = DirectCast(sender, LinkLabel)
    End Sub

    ''' <summary>
    ''' Same focus bookkeeping as the other Enter handlers; InitControlEventHandlers never attaches
    ''' it.
    ''' </summary>
    Public Sub MasterButton_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim button As Button = DirectCast(sender, Button)
        SetFocusedControl(button)
        If button.Tag.ToString() = "" Then Exit Sub

        RaiseEvent UpdateStatusBar(sender)
    End Sub

    Public Sub MasterButton_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim button As Button = DirectCast(sender, Button)
        If button.Tag.ToString() = "" Then Exit Sub

        RaiseEvent ClearStatusBar(sender)
        ClearFocusedControlInfo()
    End Sub

    ''' <summary>
    ''' Resets every member, including ValidationError, so a pending error is forgotten once this
    ''' runs.
    ''' </summary>
    Public Sub ClearFocusedControlInfo()
        FocusedControl.Name = ""
        FocusedControl.Tag = ""
        FocusedControl.ValidationError = False
        FocusedControl.Owner = ""
        FocusedControl.Control = Nothing
    End Sub

    ''' <summary>
    ''' Clears first so Owner and ValidationError never carry over from the previous control; Owner
    ''' stays empty. Requires sender.Tag to be non-null, since its ToString is called.
    ''' </summary>
    Public Sub SetFocusedControl(ByVal sender As Control)
        ClearFocusedControlInfo()
        FocusedControl.Name = sender.Name
        FocusedControl.Tag = sender.Tag.ToString()
        FocusedControl.Control = sender
    End Sub

    ''' <summary>
    ''' Lets a caller check for a pending validation error. If there is one, it brings the failing
    ''' control's form forward and refocuses the control before returning True. Control is non-null
    ''' whenever ValidationError is True, because both are set and cleared together by the methods
    ''' above.
    ''' </summary>
    Public Function FocusedControlHadError() As Boolean

        If FocusedControl.ValidationError Then
            Dim control_temp As Control = FocusedControl.Control
            Dim form As Form = control_temp.FindForm()
            form.BringToFront()
            FocusedControl.Control.Focus()
            FocusedControl.Control.BringToFront()
        End If
        Return FocusedControl.ValidationError
    End Function

    ''' <summary>
    ''' Numeric input is handed to CheckForInvalidData, where the host decides range errors. On
    ''' error, focus stays on the box. On success, the error is cleared and UpdateControl is raised;
    ''' then, only if the trimmed text differs from _preValue, ChangeTextBoxData, DataChanged and
    ''' UpdateTextBoxPreValue follow in that order.
    ''' </summary>
    Public Sub ValidateControl(ByVal sender As Object, Optional ByVal sendValidData As Boolean = True)
        ' Returns before touching _validatingTextBox or any other state, so non-text-box senders
        ' are simply ignored.
        If TypeOf (sender) IsNot TextBox Then Exit Sub

        Try
            Dim value As Double
            _validatingTextBox = True
            Dim textBox As TextBox = DirectCast(sender, TextBox)
            If textBox.Tag.ToString() = "" Then Exit Sub
            Dim textValue As String = textBox.Text.Trim()

            ' Blank input reverts to the starting text and raises nothing, leaving ValidationError
            ' as it was. For example, clearing "25" and pressing Enter shows "25" again.
            If textValue = "" Then
                textBox.Text = _preValue
                Exit Sub
            End If
            value = 0
            If IsNumeric(textValue) Then
                value = CDbl(textValue)
                ' _invalidData is not reset before this event, so its state after the event alone
                ' decides the branch below.
                RaiseEvent CheckForInvalidData(sender, value)
            Else
                _invalidData = True
                RaiseEvent SetError(textBox, "'" & textValue & "' is not a numeric value!", True)
            End If

            If _invalidData Then
                FocusedControl.ValidationError = True
                InvalidData = True
                ' For such tags, the second comma-separated field goes to Index, e.g. "RTM,3"
                ' gives "3". These tags need at least one comma, or indexing strParts(1) throws
                ' into the Catch.
                If InStr(textBox.Tag, "RTM") Then
                    Dim delimiters() As Char = {","}
                    Dim tagText As String = textBox.Tag

                    Dim strParts() As String = tagText.Split(delimiters)
                    strParts(1).Trim()
                    Index = (strParts(1))
                End If

                textBox.Focus()
                textBox.SelectAll()
                ' Bringing the form forward keeps the error visible even when validation was
                ' started from another window.
                textBox.FindForm().BringToFront()

                Exit Sub
            End If
            RaiseEvent SetError(textBox, "", False)
            FocusedControl.ValidationError = False

            RaiseEvent UpdateControl(textBox, textBox.Text.Trim())

            ' Example: _preValue "25" and text "30" raise the change events, while text " 25 "
            ' trims to "25" and raises none. No events are raised when FocusedControl holds no
            ' control.
            If _preValue <> textBox.Text.Trim() And FocusedControl.Control IsNot Nothing Then
                RaiseEvent ChangeTextBoxData(sender, sendValidData)
                RaiseEvent DataChanged(sender)
                RaiseEvent UpdateTextBoxPreValue(textBox)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.StackTrace, ex.Message)
            ' Errors are both shown to the user and written to the host's log.
            RaiseEvent UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
        Finally
            ' Runs on every exit, including the early Exit Sub paths, so KeyUp validation is never
            ' left blocked.
            _validatingTextBox = False
        End Try
    End Sub

    ''' <summary>
    ''' Returns False when current is not a number, is outside min to max, or is off the step grid.
    ''' Bad min or max text throws inside the Try, which logs all inputs through UpdateLog and
    ''' returns False.
    ''' </summary>
    Public Function CheckForValueWithinRange(ByVal current As String, ByVal min As String, ByVal max As String, _
                                             Optional ByVal stepVal As String = "", Optional ByVal scale As String = "", Optional ByVal name As String = "") As Boolean

        Dim currentDouble As Double
        Dim scaleDouble As Double
        Dim stepDouble As Double
        Dim currentStr As String = current.Trim()
        Dim isValid As Boolean = True
        If Not Double.TryParse(currentStr, currentDouble) Then Return False
        Try
            ' Both bounds are inclusive: with min 0 and max 100, "100" passes and "100.5" fails. A
            ' failure here does not return early, but later steps can only keep isValid False.
            If CDbl(currentStr) < CDbl(min) Or CDbl(currentStr) > CDbl(max) Then
                isValid = False
            End If

            ' For this name only the exact text "500" or "100" passes, so "500.0" fails. The range
            ' result still applies, and the step check is skipped.
            If name = "SysConfig.GenCTSec" Then    'Special case
                If currentStr <> "500" And currentStr <> "100" Then
                    isValid = False
                    Return isValid
                End If
            ElseIf stepVal <> String.Empty Or scale <> String.Empty Then    'Allow for special case where these values are not provided
                ' Both must parse. If either is blank or not numeric, the step check is skipped
                ' and only the range decides.
                If Double.TryParse(stepVal, stepDouble) And Double.TryParse(scale, scaleDouble) Then
                    Dim resultLong As Long
                    Dim scaleLong As Long
                    Dim currentValDouble As Double = CDbl(currentStr)
                    ' Scale is assigned to Long, so a fractional scale string is rounded first. The
                    ' step is scaled as given, so a step of 0.5 with scale 10 tests multiples of 5.
                    scaleLong = scale
                    ' Example: current 12.5, step 0.5, scale 10 gives CLng(125) Mod CLng(5) = 0,
                    ' so it is valid; current 12.3 gives 123 Mod 5 = 3, so it is invalid. CLng
                    ' rounds to the nearest whole number, halves to even. A step that scales to 0
                    ' makes Mod throw, which the Catch turns into False.
                    resultLong = CLng(currentValDouble * scaleLong) Mod CLng(stepDouble * scaleLong)
                    ' Mod keeps the sign of the dividend, so -12.3 gives -3; Abs makes negative
                    ' values fail the same way.
                    If Math.Abs(resultLong) > 0 Then
                        isValid = False
                    End If
                End If
            End If

        Catch ex As Exception
            ' Collects every input so the log shows exactly which value, bounds, step, scale and
            ' name failed.
            Dim exceptionString As String = "CheckForValueWithinRange Error==>" & vbCrLf & "Value:  " & currentStr & vbCrLf & "Min:    " & min & vbCrLf _
                    & "Max:    " & max & vbCrLf & "Step:   " & stepVal & vbCrLf & "Scale:  " & scale & vbCrLf & "Name:   " & name
            RaiseEvent UpdateLog("   ==> " & ex.Message & vbCrLf & exceptionString)
            isValid = False
        End Try

        Return isValid
    End Function
#End Region


End Class

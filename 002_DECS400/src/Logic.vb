Imports DECSLogic

''' <summary>
''' This class holds the programmable logic commands, reads, clears and sends them over the
''' ASCII link, and hosts the logic edit form.
''' </summary>
Public Class Logic

#Region " Declarations "

    ''' <summary>
    ''' This structure contains the plc data arrays limits (counts and array indexes).
    ''' </summary>
    Public Structure LogicDataLimits

        ''' <summary>
        ''' The number of
        ''' </summary>
        Public Count As Integer

        ''' <summary>
        ''' The number of IN Buffer gates.
        ''' </summary>
        Public Const IN_BUFFER = 66

        ''' <summary>
        ''' The number of IN Buffer Always TRUE gates.
        ''' </summary>
        Public Const IN_BUFFER_ALWAYS_TRUE = 9

        ''' <summary>
        ''' The number of IN Buffer Always FALSE gates.
        ''' </summary>
        Public Const IN_BUFFER_ALWAYS_FALSE = 9

        ''' <summary>
        ''' The number of LogicX data parameters.
        ''' </summary>
        Public Const GATE_X_ELEMENT = 16

        ''' <summary>
        ''' The number of LogicX data parameters.
        ''' </summary>
        Public Const GATE_TIMER_ELEMENT = 2

        ''' <summary>
        ''' The number of LogicX data parameters.
        ''' </summary>
        Public Const GATE_TIMER_1_PARAM = 3

        ''' <summary>
        ''' The number of LogicX data parameters.
        ''' </summary>
        Public Const GATE_TIMER_2_PARAM = 3

    End Structure

    ''' <summary>
    ''' Temporary counter for waitbox.
    ''' </summary>
    ''' <remarks></remarks>
    Dim c As Integer

    ''' <summary>
    ''' Set when the last clear of device logic threw.
    ''' </summary>
    ''' <remarks></remarks>
    Dim _resetLogicFailed As Boolean

    ''' <summary>
    ''' The number of logic items a full read or clear pass processes, without the LED items of
    ''' firmware above 4 and 7.
    ''' </summary>
    Public Const DATA_LIMITS_TOTAL = 446

    ''' <summary>
    ''' The default directory that stores the logic settings file.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COMMON_APP_LOGIC_DEFAULTS_DIR = "LogicDefaults"
    Private Const _LOGIC_DEFAULTS_FILENAME As String = COMMON_APP_LOGIC_DEFAULTS_DIR & "\LogicDefaults.del"

    ''' <summary>
    ''' Holds the logic form.
    ''' </summary>
    Public WithEvents LogicForm As frmPLC = Nothing

    ''' <summary>
    ''' Holds Logic data.
    ''' </summary>
    Dim _logicData As New PLCCommandClass

    ''' <summary>
    ''' Holds the Logic data as a string.
    ''' </summary>
    ''' <remarks></remarks>
    Dim _logicDataString As String

    ''' <summary>
    ''' Contains methods to perform File I/O functions.
    ''' </summary>
    Private WithEvents _fileIO As New DECSLogic.AppFileIO

#End Region

#Region " Properties "

    ''' <summary>
    ''' Gets or sets the logic data.
    ''' </summary>
    Public Property LogicData() As PLCCommandClass
        Get
            Return _logicData
        End Get
        Set(ByVal value As PLCCommandClass)
            _logicData = value
        End Set
    End Property

    ''' <summary>
    ''' Gets the logic data as a string.
    ''' </summary>
    ''' <value>The logic data as a string.</value>
    Public ReadOnly Property LogicDataPrintout As String
        Get
            ' This is Nothing until the form has raised SendLogicData.
            Return _logicDataString
        End Get
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Loads the logic form.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadLogicForm()
        If AppObjects.AppUtils.Comm.IsConnected Then
            'Ask the user if they would like to read logic from device before opening the screen.
            Dim result As DialogResult = MessageBox.Show(ml_string(1551, "Would you like to Read Logic from Device before editing your Logic settings?"), ml_string(1552, "Read Logic From Device?"), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            ' Yes reads without the overwrite prompt, Cancel opens nothing (so nothing is sent
            ' either), and No edits the data already held.
            If result = DialogResult.Yes Then
                ' Metering is off only for the read. ReadLogicFromDevice catches its own
                ' exceptions, so the next line always runs.
                AppObjects.AppUtils.Comm.MeteringDisabled = True
                ReadLogicFromDevice(False)
                AppObjects.AppUtils.Comm.MeteringDisabled = False
            ElseIf result = DialogResult.Cancel Then
                GoTo LEAVE_SUB
            End If
        End If

        AppObjects.AppUtils.FileIO.UpdateLog("LogicForm Thread Created.", "")
        LogicForm = New frmPLC(_logicData)
        LogicForm.ShowDialog(AppObjects.AppScreens.MainMDI)
        ' Disposing the form raises Disposed, whose handler offers to send the logic to the
        ' device, so the send prompt appears after the dialog closes and before the log line
        ' below.
        LogicForm.Dispose()
        AppObjects.AppUtils.FileIO.UpdateLog("LogicForm Thread Destroyed.", "")
        GoTo LEAVE_SUB

LEAVE_SUB:
    End Sub

    ''' <summary>
    ''' Gets the Logic object from the Logic form.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GetLogicData() Handles LogicForm.SendLogicData
        ' This replaces the held reference with the form's object, so later sends use the
        ' edited data.
        LogicData = LogicForm.LogicData
        _logicDataString = LogicForm.LogicDataPrint
    End Sub

    Private Sub LogicForm_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles LogicForm.Closed

    End Sub

    Private Sub LogicForm_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles LogicForm.Disposed
        ' Closing the logic form always leads here. The user is asked before anything is sent,
        ' and nothing happens when the device is not connected.
        SendLogicToDevice(True)
    End Sub

    Private Sub LogicForm_UpdateLog(ByVal message As String) Handles LogicForm.UpdateLog
        AppObjects.AppUtils.FileIO.UpdateLog(message, "")
    End Sub

    ''' <summary>
    ''' This method reads Logic from the device.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ReadLogicFromDevice(Optional ByVal flagAskForOverwrite As Boolean = True)
        Dim result As DialogResult

        Try
            ' An Exit Sub inside Try runs Finally but does not reach LEAVE_SUB.
            If Not AppObjects.AppUtils.Comm.IsConnected Then Exit Sub

            Cursor.Current = Cursors.WaitCursor
            ' Existing data is overwritten only on Yes. When no prompt is wanted, this is
            ' treated as Yes. No and Cancel keep the data and skip the read.
            If _logicData.Count > 0 Then
                result = DialogResult.Yes

                If flagAskForOverwrite Then
                    result = MessageBox.Show(ml_string(1553, "Are you sure you want to overwrite your current Logic settings?"), ml_string(1554, "Erase Current Logic Data?"), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                End If

                If result = DialogResult.Yes Then
                    ' The data is cleared before the read so the result holds only what the
                    ' device returns.
                    _logicData.Clear()
                    If ProcessAllPLCData(True, "RPC PLC ", "=") = False Then Exit Sub
                Else
                    GoTo LEAVE_SUB
                End If
            Else
                If ProcessAllPLCData(True, "RPC PLC ", "=") = False Then Exit Sub
            End If

            GoTo LEAVE_SUB

        Catch ex As Exception
            MessageBox.Show(ex.Message, ml_string(1555, "Error Reading Logic"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & ControlChars.NewLine & ex.StackTrace, "")
            GoTo LEAVE_SUB

        Finally
            ' The wait box is hidden whether the read succeeded, failed or threw.
            AppObjects.AppScreens.MainMDI.WaitBox.Visible = False

        End Try

LEAVE_SUB:
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sends Logic to the device.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SendLogicToDevice(Optional ByVal askUserFirst As Boolean = True)
        Dim errorOccurred As Boolean = False
        Dim result As DialogResult
        Dim tokens() As String
        Dim majorVersion As String
        Dim saveVersion As String = ""
        Dim saveResponse As String

        If Not AppObjects.AppUtils.Comm.IsConnected Then Exit Sub

        Try
            AppObjects.AppUtils.Comm.MeteringDisabled = True

            result = DialogResult.No
            ' Logic is sent only when the unit is not in START mode. When no prompt is wanted,
            ' this is treated as Yes.
            If AppObjects.AppUtils.Operating.UnitModeStatus <> "START" Then
                If askUserFirst Then
                    result = MessageBox.Show(ml_string(1556, "Would you like to update the device with your Logic settings?"), ml_string(1557, "Send Logic To Device?"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Else
                    result = DialogResult.Yes
                End If
            Else
                MessageBox.Show(ml_string(1560, "Device is operating in START Mode!") & " " & ml_string(1561, "You must put the device in STOP Mode in order to update the device with your Logic Settings."), ml_string(1562, "Device in START Mode"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GoTo LEAVE_SUB
            End If

            If result = DialogResult.No Then GoTo LEAVE_SUB

            ' A modem connection is read only, so the send stops before anything reaches the
            ' device.
            If result = DialogResult.Yes And AppObjects.AppUtils.Comm.ModemConnection Then
                MsgBox(ml_string(1537, "Settings cannot be changed via Modem Connection."), MsgBoxStyle.Exclamation, ml_string(1539, "Read Only"))
                GoTo LEAVE_SUB
            End If

            Cursor.Current = Cursors.WaitCursor

            'Get the major version.
            tokens = AppObjects.AppUtils.Settings("FIRMWARE")(2).Current.Split(".")
            ' The major version is the fifth dot-separated token of the firmware setting. A
            ' string with fewer than five tokens throws here, and the exception is caught
            ' below.
            majorVersion = CInt(tokens(4))

            'Check the version of firmware. Call ResetAllLogic method only if the firmware version is lower than 6.
            If majorVersion < 6 Then
                ' On firmware below 6 the device logic is zeroed first without asking, while
                ' the in-memory data is kept. The items sent below then start from an empty
                ' device.
                ResetAllLogic(False, False)
                If _resetLogicFailed Then GoTo LEAVE_SUB
            Else
                ' On firmware 6 and above the device is not cleared first. Instead 91000 is
                ' set, 92000 is set and 91000 is cleared again, in that order. 92000 is set
                ' back to 0 after the items are sent.
                AppObjects.AppUtils.Comm.SendCommandGetResponse("EDIT PLC 91000=1", saveVersion, ">", False, 0, -1, False, True)

                ' CheckResponse takes saveVersion ByRef and rewrites it. After a successful
                ' password prompt it becomes "Password OK", so the else branch resends the
                ' whole 91000/92000/91000 sequence. If the user declines the password, it
                ' stays "Password is required" and the sequence is skipped.
                If CheckResponse("EDIT PLC 91000=1", "EDIT PLC 91000=1", saveVersion) Then
                    AppObjects.AppUtils.Comm.SendCommandGetResponse("EDIT PLC 92000=1", saveVersion, ">", False, 0, -1, False, True)
                    AppObjects.AppUtils.Comm.SendCommandGetResponse("EDIT PLC 91000=0", saveVersion, ">", False, 0, -1, False, True)
                Else
                    If saveVersion <> "Password is required" Then
                        ' Send EDIT 91000 = 1.  This was the original change that enabled what the FW calls  
                        ' XML mode, but now serves as B0x033 indicating serial port logic programming in process.
                        AppObjects.AppUtils.Comm.SendCommandGetResponse("EDIT PLC 91000=1", saveVersion, ">", False, 0, -1, False, True)

                        ' Note: Used to send edit 92000=1 every time PLC was programmed.
                        ' Update B_033 to 1 in PLS_CAD
                        AppObjects.AppUtils.Comm.SendCommandGetResponse("EDIT PLC 92000=1", saveVersion, ">", False, 0, -1, False, True)

                        ' Send EDIT 91000 = 0
                        AppObjects.AppUtils.Comm.SendCommandGetResponse("EDIT PLC 91000=0", saveVersion, ">", False, 0, -1, False, True)
                    End If
                End If
            End If

            ' Update the wait box information to let the user know the program is doing something.
            UpdateWaitBox(True, _logicData.Count)

            ' Send Logic to the device.
            Dim i As Integer
            Dim strLogic As String
            ' Items are sent in stored order, and the first reply that is not MESSAGEGOOD
            ' stops the loop. Unlike ProcessCommand, there is no retry here. With no items the
            ' loop is skipped and "Save PLC" is still sent.
            For i = 0 To _logicData.Count - 1
                'Update the wait box with the current count.
                UpdateWaitBox()

                'Send the command.
                strLogic = ""
                If AppObjects.AppUtils.Comm.SendCommandGetResponse("EDIT PLC " & _logicData.GetCommandAsString(i), strLogic, ">", False, 0, -1, False, True) <> Global.Communications.DECS.DecsASCIIProtocol.SendStatus.SendOK Then
                    errorOccurred = True
                    Exit For
                End If
            Next

            'Reset B_033 only if the firmware version is 6 or higher.
            If majorVersion >= 6 Then
                'Reset B_033 to 0
                If Not AppObjects.AppScreens.MainMDI.SendLogicCmdFlag Then
                    ' This runs after the item loop whether or not an item failed, unless the
                    ' main window's SendLogicCmdFlag is set.
                    AppObjects.AppUtils.Comm.SendCommandGetResponse("EDIT PLC 92000=0", saveVersion, ">", False, 0, -1, False, True)
                End If
            End If

            If errorOccurred Then
                MessageBox.Show(ml_string(1563, "There was an error sending logic to device."), ml_string(1564, "Error Updating Logic"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                saveResponse = ""
                ' The logic is saved on the device only when every item was accepted.
                If AppObjects.AppUtils.Comm.SendCommandGetResponse("Save PLC", saveResponse, ">", False, 0, -1, False, True) = Global.Communications.DECS.DecsASCIIProtocol.SendStatus.SendOK Then
                    ' No error.
                Else
                    MessageBox.Show(ml_string(1565, "Logic sent but not saved successfully!"), ml_string(1566, "Logic Save Error"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If

            GoTo LEAVE_SUB

        Catch ex As Exception
            MessageBox.Show(ex.Message, ml_string(1567, "Error Sending Logic"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & ControlChars.NewLine & ex.StackTrace, "")
            GoTo LEAVE_SUB

        Finally
            AppObjects.AppScreens.MainMDI.WaitBox.Visible = False

        End Try

LEAVE_SUB:
        ' Every path that disabled metering reaches this label, including the START-mode and
        ' modem exits. The not-connected exit above returns before metering is touched.
        AppObjects.AppUtils.Comm.MeteringDisabled = False
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' This routine takes care of checking all the layers and layer gates.
    ''' </summary>
    ''' <remarks></remarks>
    Private Function ProcessAllPLCData(ByVal read As Boolean, ByVal preCmd As String, ByVal postCmd As String) As Boolean
        Dim firmwareMajor As Integer
        Dim layer As Integer, inc As Integer

        Dim Msg As New IOMsg()
        Dim response As String = ""
        Dim tokens() As String = AppObjects.AppUtils.Settings("FIRMWARE")(2).Current.Split(".")

        'Update the wait box information to let the user know the program is doing something.
        UpdateWaitBox(True, DATA_LIMITS_TOTAL + If(CInt(tokens(4)) > 4, 3, 0) + If(CInt(tokens(4)) > 7, 4, 0))

        ' Process IN Buffer gates.
        For inc = 1 To LogicDataLimits.IN_BUFFER
            ' Any failed item aborts the whole pass and returns False. Items already stored in
            ' _logicData stay there.
            If Not ProcessLayer0Item(inc, read, preCmd, postCmd) Then Return False
            UpdateWaitBox()
        Next


        ' Verify the firmware. To be compatible with firmware 2.04.
        firmwareMajor = tokens(4)
        ' Both checks test the same major version, so a version above 7 also gets items 67 to
        ' 69.
        If firmwareMajor > 4 Then
            ' Process LED Buffer gates.
            For inc = 67 To 69
                If Not ProcessLayer0Item(inc, read, preCmd, postCmd) Then Return False
                UpdateWaitBox()
            Next
        End If

        ' Verify the firmware. To be compatible with firmware 2.07.
        If firmwareMajor > 7 Then
            ' Process LED Buffer gates.
            For inc = 70 To 73
                If Not ProcessLayer0Item(inc, read, preCmd, postCmd) Then Return False
                UpdateWaitBox()
            Next
        End If


        For inc = 700 To 709
            If Not ProcessLayer0Item(inc, read, preCmd, postCmd) Then Return False
            UpdateWaitBox()
        Next


        For inc = 800 To 809
            If Not ProcessLayer0Item(inc, read, preCmd, postCmd) Then Return False
            UpdateWaitBox()
        Next


        ' Process layers.
        For layer = 1 To 5
            For gate = 1 To 5
                Select Case gate
                    Case 1 To 4
                        For element = 1 To LogicDataLimits.GATE_X_ELEMENT
                            ' The reference digit is 3 for gates 1 to 4 (elements 1 to 16) and
                            ' for gate 5 elements 1 and 2. It is 4 for gate 5 elements 1 to 3
                            ' and 11 to 13. For example, layer 2, gate 5, reference 4, element
                            ' 11 gives "25411".
                            If Not ProcessLayerXItem(3, layer, gate, element, read, preCmd, postCmd) Then Return False
                            UpdateWaitBox()
                        Next
                    Case 5
                        For element = 1 To 2
                            If Not ProcessLayerXItem(3, layer, gate, element, read, preCmd, postCmd) Then Return False
                            UpdateWaitBox()
                        Next
                        For element = 1 To 3
                            If Not ProcessLayerXItem(4, layer, gate, element, read, preCmd, postCmd) Then Return False
                            UpdateWaitBox()
                        Next
                        For element = 11 To 13
                            If Not ProcessLayerXItem(4, layer, gate, element, read, preCmd, postCmd) Then Return False
                            UpdateWaitBox()
                        Next
                End Select
            Next
        Next

        ' The wait box is hidden here only on success. The early False returns leave it to the
        ' caller.
        AppObjects.AppScreens.MainMDI.WaitBox.Visible = False
        Msg = Nothing

        Return True
    End Function

    ''' <summary>
    ''' Saves a Layer 0 data item.
    ''' </summary>
    ''' <param name="item">The item to save.</param>
    ''' <param name="read"></param>
    ''' <param name="preCmd"></param>
    ''' <param name="postCmd"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ProcessLayer0Item(ByVal item As Integer, ByVal read As Boolean, ByVal preCmd As String, ByVal postCmd As String) As Boolean
        Dim Msg As New IOMsg()

        Dim i As String = 3
        ' The reference is "3" followed by the item padded to three digits. For example, item
        ' 7 gives "3007" and item 700 gives "3700". With the read prefix the command is "RPC
        ' PLC 3007=".
        Dim refer As String = i & item.ToString.PadLeft(3, "0"c)

        Dim command As String
        Dim response As String
        Dim saveStatus As Boolean
        Dim time1 As String

        Dim time2 As String

        command = preCmd & refer & postCmd
        response = ""
        If Not ProcessCommand(refer, command, response, read) Then Return False
        time1 = Date.Now.Second.ToString & ":" & Date.Now.Millisecond.ToString

        If read Then
            ' A read stores "reference=value" built from the reply. The clearing pass stores
            ' the device reply as it came, with the second argument True.
            saveStatus = _logicData.SaveCommand(refer & "=" & response & ControlChars.NewLine, False)
        Else
            saveStatus = _logicData.SaveCommand(response & ControlChars.NewLine, True)
        End If

        time2 = Date.Now.Second.ToString & ":" & Date.Now.Millisecond.ToString
        ' A failed save stops the whole pass through the False return.
        If Not saveStatus Then
            MessageBox.Show(Msg.Bad(refer & ControlChars.NewLine & ControlChars.NewLine & ml_string(1568, "Response From Device:  ") & response.Trim), ml_string(1569, "Error Saving Layer 0"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        Else
            Msg = Nothing
            Return True
        End If
    End Function

    ''' <summary>
    ''' Saves a Layer X data item.
    ''' </summary>
    ''' <param name="reference">The reference number.</param>
    ''' <param name="layer">The layer number.</param>
    ''' <param name="gate">The gate number.</param>
    ''' <param name="element">The element number.</param>
    ''' <param name="read"></param>
    ''' <param name="preCmd"></param>
    ''' <param name="postCmd"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ProcessLayerXItem(ByVal reference As Integer, ByVal layer As Integer, ByVal gate As Integer, ByVal element As Integer, ByVal read As Boolean, ByVal preCmd As String, ByVal postCmd As String) As Boolean
        Dim Msg As New IOMsg()
        Dim command As String
        ' This assumes single-digit layer and gate, which the loops keep to 1 to 5. The
        ' element is padded to two digits, so layer 1, gate 1, reference 3, element 1 gives
        ' "11301".
        Dim refer As String = layer.ToString & gate.ToString & reference.ToString & element.ToString.PadLeft(2, "0"c)

        Dim response As String
        Dim saveStatus As Boolean
        command = preCmd & refer & postCmd
        response = ""
        If Not ProcessCommand(refer, command, response, read) Then Return False

        If read Then
            saveStatus = _logicData.SaveCommand(refer & "=" & response & ControlChars.NewLine, False)
        Else
            saveStatus = _logicData.SaveCommand(response & ControlChars.NewLine, True)
        End If

        If Not saveStatus Then
            MessageBox.Show(Msg.Bad(refer & ControlChars.NewLine & ControlChars.NewLine & ml_string(1568, "Response From Device:  ") & response.Trim), ml_string(1570, "Error Saving Layer ") & layer, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Else
            Msg = Nothing
            Return True
        End If
    End Function

    ''' <summary>
    ''' Processes a Layer 0 or X command.
    ''' </summary>
    ''' <param name="partialCommand"></param>
    ''' <param name="command"></param>
    ''' <param name="response"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ProcessCommand(ByVal partialCommand As String, ByVal command As String, ByRef response As String, Optional ByVal read As Boolean = False) As Boolean
        ' Get response.
        Dim rtn As Boolean = True
        Dim readResponse As String

        readResponse = SendLogicCommandGetResponse(command)

        Try
            ' Check response.
            If Not CheckResponse(partialCommand, command, readResponse, read) Then
                ' Not valid.
                If readResponse <> "Password is required" And readResponse <> "Read Only" Then
                    readResponse = SendLogicCommandGetResponse(command)
                Else
                    rtn = False
                    GoTo Leave_Sub
                End If

                If Not CheckResponse(partialCommand, command, readResponse, read) Then
                    ' Not valid.
                    If readResponse <> "Password is required" Then
                        readResponse = SendLogicCommandGetResponse(command)
                    Else
                        rtn = False
                        GoTo Leave_Sub
                    End If

                    If Not CheckResponse(partialCommand, command, readResponse, read) Then
                        ' Not valid.
                        rtn = False
                        If readResponse <> "Password is required" Then
                            ' After the third bad reply the user is shown the reply, unless it
                            ' is still a password request.
                            ProcessInvalidResponse(command, readResponse)
                        Else
                            GoTo Leave_Sub
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, ml_string(1571, "Error Processing Logic Command"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & ControlChars.NewLine & ex.StackTrace, "")
            rtn = False

        End Try

Leave_Sub:
        ' The caller receives the last reply. CheckResponse has stripped it of line breaks and
        ' ">" only when it ended with the prompt.
        response = readResponse
        Return rtn
    End Function

    ''' <summary>
    ''' This method sends a command and receives a response.
    ''' </summary>
    ''' <param name="command">The command to send.</param>
    ''' <returns>The response.</returns>
    ''' <remarks></remarks>
    Private Function SendLogicCommandGetResponse(ByVal command As String) As String
        Dim rtn As String = ""
        ' Unlike the other sends in this class, the end marker here is a line feed followed by
        ' ">".
        AppObjects.AppUtils.Comm.SendCommandGetResponse(command, rtn, ControlChars.Lf & ">", False, 0, -1, False, True)
        Return rtn
    End Function

    ''' <summary>
    ''' This method checks the response from a command send (usually causes a repeat send if not correct).
    ''' </summary>
    ''' <param name="partialCommand">The partial command length to check.</param>
    ''' <param name="command">The command sent.</param>
    ''' <param name="response">The response to the command.</param>
    ''' <param name="read">If a READ command, the command and response are shown in the test window when in test mode.</param>
    ''' <returns>True or False</returns>
    ''' <remarks></remarks>
    Private Function CheckResponse(ByVal partialCommand As String, ByVal command As String, ByRef response As String, Optional ByVal read As Boolean = False) As Boolean
        ' Check response.
        If response.Trim.EndsWith(">") Then
            ' Replace removes every ">" in the reply, not only the trailing prompt.
            response = response.Replace(ControlChars.CrLf, "").Replace(">", "").Trim
            If response = "Password is required" Then
                ' Need to Log in.
                If Not AppObjects.AppUtils.Comm.AskUserForPassword(AppObjects.AppScreens.MainMDI) Then
                    AppObjects.AppUtils.FileIO.UpdateLog("Logic.CheckResponse; Invalid Password! ; '" & command, "")
                    Return False
                End If

                AppObjects.AppUtils.Comm.PasswordOK = True
                AppObjects.AppUtils.FileIO.UpdateLog("Logic.CheckResponse; Password OK! ; Sending Command Again; '" & command, "")
                ' False is returned even after a good login, so the caller sends the command
                ' again. The reply is replaced to show the login succeeded.
                response = "Password OK"
                Return False
            ElseIf response = "Out of Address" Or response = "Bad Command" Or response = "Out of Range" Or response = "Wrong Password" Or response = partialCommand Or response = "" Then
                AppObjects.AppUtils.FileIO.UpdateLog("Logic.CheckResponse; Sending Command Again; '" & command & "' ==> " & response, "")
                Return False
            ElseIf response = "Read Only" Then
                AppObjects.AppUtils.FileIO.UpdateLog("Logic.CheckResponse; '" & command & "' ==> " & response, "")
                Return False
            ElseIf response <> "0" And AppTest.TestMode Then
                If read Then
                    AppTest.UpdateTestWindow(command & response, "")
                End If
            End If
        Else
            ' A reply that does not end with the ">" prompt is treated as incomplete.
            AppObjects.AppUtils.FileIO.UpdateLog("Logic.CheckResponse; Sending Command Again; '" & command & "' ==> " & response, "")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Processes a simple invalid response.
    ''' </summary>
    ''' <param name="command"></param>
    ''' <param name="response"></param>
    ''' <remarks></remarks>
    Private Sub ProcessInvalidResponse(ByVal command As String, ByVal response As String)
        MessageBox.Show(ml_string(1597, "Invalid Response From Device ==> ") & response, ml_string(1636, "Processing Logic, Invalid Response"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        AppObjects.AppUtils.FileIO.UpdateLog("Logic.ProcessInvalidResponse; Bad Response from Command '" & command & "' ==> " & response, "")
    End Sub

    ''' <summary>
    ''' Resets all logic to defaults (clear logic).
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ResetAllLogic(Optional ByVal flagAskForClear As Boolean = True, Optional ByVal flagClearLogicInMemory As Boolean = True)
        Cursor.Current = Cursors.WaitCursor
        _resetLogicFailed = False

        Try
            Dim result As DialogResult = DialogResult.Yes

            If flagAskForClear Then
                result = MessageBox.Show(ml_string(1572, "Are you sure you want to clear all Logic data (also in device if communications established)?"), ml_string(1573, "Clear All Logic?"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            End If

            If result = DialogResult.Yes Then
                ' The in-memory data is cleared even when the device is not connected. The
                ' device pass below needs a connection.
                If flagClearLogicInMemory Then
                    _logicData.Clear()
                End If

                If Not AppObjects.AppUtils.Comm.IsConnected Then Exit Sub
                ' Every item is written as "EPC PLC <reference>=0", and each reply is stored
                ' back through SaveCommand.
                If ProcessAllPLCData(False, "EPC PLC ", "=0") = False Then GoTo LEAVE_SUB
            End If

            GoTo LEAVE_SUB

        Catch ex As Exception
            _resetLogicFailed = True
            MessageBox.Show(ex.Message, ml_string(1571, "Error Processing Logic Command"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & ControlChars.NewLine & ex.StackTrace, "")
            GoTo LEAVE_SUB

        End Try

LEAVE_SUB:
        AppObjects.AppScreens.MainMDI.WaitBox.Visible = False
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' This method handles updates to the wait box when doing various things.
    ''' </summary>
    ''' <param name="flagResetCounter">Initializes the visibility of the wait box.</param>
    ''' <param name="maxCount">The number to use for the maximum count.</param>
    ''' <remarks></remarks>
    Private Sub UpdateWaitBox(Optional ByVal flagResetCounter As Boolean = False, Optional ByVal maxCount As Integer = 444)
        ' The counter is shared by every pass, so each pass must start with the reset call.
        If flagResetCounter Then
            ' Print initial string and turn wait box visible.
            c = 0
            AppObjects.AppUtils.InitWaitbox(AppObjects.AppScreens.MainMDI, ml_string(1574, "Processing Logic"), ml_string(1519, "Please Wait..."), True, maxCount, 0)
        Else
            ' Increment count and update text.
            c = c + 1
            AppObjects.AppUtils.UpdateWaitbox(AppObjects.AppScreens.MainMDI, "", 0, c)
        End If
    End Sub

    ''' <summary>
    ''' Loads the default logic values.
    ''' </summary>
    ''' <remarks></remarks>
    Sub LoadDefaults()
        Dim msg As String
        Dim fileName As String

        ' The defaults file is looked for first under the executable's folder and then under
        ' the common application data folder. The second path is used without checking that it
        ' exists.
        fileName = IO.Path.Combine(IO.Path.GetDirectoryName(Application.ExecutablePath), _LOGIC_DEFAULTS_FILENAME)

        If Not IO.File.Exists(fileName) Then
            fileName = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "Basler Electric\DECS400", _LOGIC_DEFAULTS_FILENAME)
        End If

        ' The message returned by DeserializeAllData is written to the log, and the user is
        ' not shown it.
        msg = _fileIO.DeserializeAllData(AppObjects.AppScreens.MainMDI, fileName, _logicData)
        AppObjects.AppUtils.FileIO.UpdateLog(msg, "")
    End Sub


    ''' <summary>
    ''' This method handles the setting of output data pointers when a new document is opened.
    ''' </summary>
    ''' <param name="oldData"></param>
    ''' <param name="newData"></param>
    ''' <param name="fileName"></param>
    ''' <remarks></remarks>
    Private Sub _fileIO_LogicFileOpened(ByRef oldData As PLCCommandClass, ByRef newData As PLCCommandClass, ByVal fileName As String) Handles _fileIO.LogicFileOpened
        Dim u As New DECSLogic.AppUtilities()
        u.HandleSettingsFileOpen(oldData, newData, fileName)
        u = Nothing
    End Sub

#End Region

End Class

' Drives data logging and trending for a device connected over a text command link. It sends
' report and record commands, strips the command text and prompt from each reply, and parses the
' rest into a report summary, a record list and the fields of one selected record. ParseData is
' the dispatch point that SendDataLogCommand feeds, and it picks a parser from the text of the
' command that was sent. The UI handlers keep a pre-value on AppUtils.Control, store a special
' value and then call EditSetting, so the value captured on focus or on the last send is the one
' compared and passed as the prior value. Two nested slot classes track up to six selected log or
' trend parameters and map each slot to a DLG setting key through an offset; trending code
' converts between a days/hours/minutes duration and the device sample interval using a factor of
' 1200.
Imports System.IO
Imports System.Text
Imports System.Threading
Imports System.Globalization
Imports DECSLibrary
Imports CalnoVex

''' <summary>
''' A collection of attributes and methods used for data logging.
''' </summary>
''' <remarks></remarks>
Public Class AppDataLog

#Region "Constants"

    Public Const LOG_EXT As String = ".log"
    ''' <summary>
    ''' COMTRADE configuration and data files use these extensions, next to LOG_EXT for plain log
    ''' files.
    ''' </summary>
    Public Const COMTRADE_CONFIG_EXT As String = ".cfg"
    Public Const COMTRADE_DATA_EXT As String = ".dat"
    Public Const ASCII_DOWNLOAD As String = "A"
    Public Const BINARY_DOWNLOAD As String = "B"
    Public Const TABLE As String = "DLG"
    ''' <summary>
    ''' UpdateSetup accepts pre-trigger counts from 0 through 599 and derives the post-trigger
    ''' points as this value minus the pre count.
    ''' </summary>
    Public Const MAX_TRIG_POINTS As Integer = 600     'Maximum pre-trig points based on 5% of total datalog points (6000) --> Refer to DECS400 firmware
    ''' <summary>
    ''' These are format patterns with group separators. UpdateSetup converts the formatted
    ''' post-trigger points back to Integer, and that works because the value never reaches 1,000.
    ''' </summary>
    Public Const POINTS_FORMAT As String = "#,##0"
    Public Const DURATION_FORMAT As String = "#,##0.000"
    Public Const SAMPLE_INTERVAL_FORMAT As String = "#,##0.000"
    ''' <summary>
    ''' LoadSampleIntervalList fills the interval list with this many entries, where entry i is i
    ''' times the current sample rate step.
    ''' </summary>
    Public Const MAX_SAMPLE_SCALE As Integer = 2500  'Maximum scale factor
    ''' <summary>
    ''' This is the step used for 60 Hz. SetSampleRate picks it for any frequency other than exactly
    ''' 50.
    ''' </summary>
    Public Const SAMPLE_RATE_60 As Single = 4.166  'HZ - inverse value in seconds 
    Public Const SAMPLE_RATE_50 As Single = 5      'HZ - inverse value in seconds 
    ''' <summary>
    ''' ClearSelectedRecordInfo puts this text into every selected-record field.
    ''' </summary>
    Public Const UNKNOWN_VALUE As String = "---"
    ''' <summary>
    ''' SetSampleRate compares the frequency with FREQ_50 by exact equality, so every other value,
    ''' this one included, selects the 60 Hz step.
    ''' </summary>
    Public Const FREQ_60 = 60.0
    Public Const FREQ_50 = 50.0

#End Region

#Region "Enumerations, Structures, Fields and Properties"

    'Data Logging report (rr command) language:
    Enum DataLogReportLang
        ''' <summary>
        ''' Values 0, 1 and 2 are stored into the String field datalogLang by
        ''' ParseDataReportSummary, and GetText compares that field back against these members to
        ''' choose a list title.
        ''' </summary>
        English
        French
        Russian
    End Enum

    ''' <summary>
    ''' Display options for printing
    ''' </summary>
    ''' <remarks></remarks>
    Enum PrintOptions
        ''' <summary>
        ''' GetText returns text for REPORT and RECORD, and GetTrendingText returns text only for
        ''' REPORT. SUMMARY yields no report text in either method.
        ''' </summary>
        REPORT
        RECORD
        SUMMARY
    End Enum

    ''' <summary>
    ''' Defines the results of creating a serial trigger.
    ''' </summary>
    ''' <remarks></remarks>
    Enum SerialTriggerStates
        ''' <summary>
        ''' DisplaySerialTriggerMessage maps each state to one message box. TriggerNewRecord chooses
        ''' the state from the enable prompt, the enable result and the record-in-progress setting
        ''' read back from the device.
        ''' </summary>
        Success
        RecordInProgress
        DataLogCouldNotBeEnabled
        DataLogNotEnabledByUser
        TriggeredButNotCreated
        UnknownError
    End Enum

    ''' <summary>
    ''' These are setting keys in the DLG table. Enable is read by Enabled and written by
    ''' EnableDataLog and DisableDataLog. DataLogRecordInProgress is read back after a trigger, and
    ''' TrendingEnable matches the literal key 13 that ViewTrending checks.
    ''' </summary>
    Enum Index
        Enable = 1
        DataLogRecordInProgress = 12
        TrendingEnable = 13
    End Enum

    ''' <summary>
    ''' Holds the marker texts found by InStr in xmodem replies. The constructor fills the four text
    ''' members.
    ''' </summary>
    Structure ReturnMessages
        Dim Count As Integer
        Dim TRANSMIT_SUCCESS As String
        Dim TRANSMIT_CANCEL As String
        Dim DOWNLOAD_START As String
        Dim INIT_TIMEOUT As String
    End Structure
    ''' <summary>
    ''' ParseDataXModemDownload matches reply text against DOWNLOAD_START and TRANSMIT_SUCCESS from
    ''' this instance field.
    ''' </summary>
    Public Responses As ReturnMessages

    ''' <summary>
    ''' Holds the command strings sent to the device. ParseData matches REPORT_SUMMARY,
    ''' TRENDING_REPORT and TRENDING_XMODEM exactly, and matches GET_N_RECORD and
    ''' GET_XMODEM_N_RECORD as substrings of the sent command.
    ''' </summary>
    Structure DataCommands
        Dim Count As Integer
        'Commands:
        Public Const REPORT_SUMMARY As String = "rr"        'Generates an RP report of logs
        Public Const SERIAL_TRIGGER As String = "rr=trig"   'Creates a log when a new record becomes available and returns immediately.
        Public Const STOP_RECORD As String = "rr=stop"
        Public Const RESET_NEW As String = "rr=0"   'Resets the new entries count.
        Public Const RESET_ALL As String = "rr=reset"   'Resets the log memory.
        Public Const GET_N_RECORD As String = "rr-"         'Displays a RP report of a specified log.  For example: rrx,y where "x" indentifies log number and "y" indicates the total number of lines.
        ''' <summary>
        ''' This text contains "rr-", so ParseData's substring test sends its reply to
        ''' ParseDataNRecordInfo as well.
        ''' </summary>
        Public Const GET_LATEST_RECORD As String = "rr-new" 'Returns information about next available log.  A '***' is returned if no logs are available.
        Public Const GET_XMODEM_N_RECORD As String = "ro-"  'Displays a DF report of a specified log using XMODEM protocol.  For example: roNNN where "NNN" indentifies log number.
        Public Const SG_LOG As String = "sg-log"       'Displays the various disturbance logs.

        'Trending commands and responses:
        Public Const TRENDING_REPORT As String = "rt"
        Public Const TRENDING_STATUS As String = "rtstat"
        Public Const TRENDING_XMODEM As String = "rt.log"   'OBSOLETE
    End Structure

#End Region

#Region "Fields"

    Public BYTE_MSG As String = MLString.ml_string(1997, "Byte: ")
    Public BLOCK_MSG As String = MLString.ml_string(1998, "Block: ")

    Private _ctlType As ApplicationUtilities.ObjectType
    Private _datalog_flag As Boolean
    ''' <summary>
    ''' Holds the DataLogReportLang value, stored as text, of the last summary whose list title was
    ''' found. GetText compares it back to pick the printed title.
    ''' </summary>
    Private datalogLang As String

    ''' <summary>
    ''' Starts empty. ParseDataReportSummary fills it from the string resources only when that
    ''' resource text appears in a report.
    ''' </summary>
    Public RECORD_LIST_TITLE_RUS As String = ""
    ''' <summary>
    ''' ParseDataReportSummary searches for this French title second, after the English one, with an
    ''' exact IndexOf.
    ''' </summary>
    Public RECORD_LIST_TITLE_FR As String = "-LOG-  -POINTS-  --DATE--  ----TEMPS----  --TYPE ENREGISTREMENT--"
    ''' <summary>
    ''' ParseDataReportSummary finds the record list by searching for this exact title text. If the
    ''' spacing differs from the reply, no split happens and the whole reply becomes the summary.
    ''' </summary>
    Public RECORD_LIST_TITLE As String = MLString.ml_string(1976, "-LOG-  -POINTS-  --DATE--  ----TIME----  --RECORD TYPE--")
    ''' <summary>
    ''' ParseDataNRecordInfo removes this heading from the reply before it splits the reply into
    ''' lines.
    ''' </summary>
    Public RECORD_TITLE As String = MLString.ml_string(1977, "DECS400 RECORD LOG SUMMARY")
    Public UPDATING_REPORT_MESSAGE As String = MLString.ml_string(1978, "Updating Report Summary (Please Wait...)")
    Public UPDATING_RECORD_LIST_MESSAGE As String = MLString.ml_string(1979, "Updating Record List (Please Wait...)")
    Public UPDATING_SEL_RECORD_MESSAGE As String = MLString.ml_string(1980, "Updating Selected Record Information (Please Wait...)")
    ''' <summary>
    ''' ParseDataNRecordInfo compares the trimmed label part of each line, colon included, against
    ''' these ss texts. The inner spacing must therefore match the reply exactly for a field to be
    ''' picked up.
    ''' </summary>
    Public ssTRIG_SOURCE As String = MLString.ml_string(1981, "TRIGGER SOURCE      :")
    Public ssSAMPLE_DELTA As String = MLString.ml_string(1982, "SAMPLE DELTA        :")
    ''' <summary>
    ''' This unit text is removed from the sample delta value, so only the number is stored.
    ''' </summary>
    Public ssSAMPLE_DELTA_UNITS As String = MLString.ml_string(1983, "msec.")
    Public ssPRETRIG_PNTS As String = MLString.ml_string(1984, "PRETRIG POINTS      :")
    Public ssPOSTTRIG_PNTS As String = MLString.ml_string(1985, "POST-TRIG POINTS    :")
    Public ssTOTAL_PNTS As String = MLString.ml_string(1986, "TOTAL POINTS        :")
    Public ssNUM_OF_PARAMS As String = MLString.ml_string(1987, "NUMBER OF PARAMETERS:")

#End Region

#Region "Set control value events"

    ''' <summary>
    ''' Sends the setting for Table/Index with the captured pre-value as the prior value, then
    ''' clears the status bar. Nothing is sent or cleared while disconnected.
    ''' </summary>
    Private Sub SendData_Handler(ByVal sender As Object, ByVal Table As String, ByVal Index As String)
        If Not AppUtils.Comm.IsConnected Then Exit Sub

        AppUtils.Comm.EditSetting(Table, Index, AppUtils.Control.PreValue, "", True, False)

        AppUtils.UpdateStatusBar(sender, "", "")
    End Sub

    ''' <summary>
    ''' Converts the control's selection to a setting value and stores it as the special value for
    ''' Table/Index. SendData_Handler then transmits that value.
    ''' </summary>
    Private Sub SetValue_Handler(ByVal sender As Object, ByVal Table As String, ByVal Index As String)
        Dim v As Object = ""

        ' The match is on the exact runtime type name. A ComboBox subclass other than the two
        ' listed falls to Case Else and stores nothing.
        Select Case sender.GetType.ToString
            Case "System.Windows.Forms.ComboBox"
                Dim cbo As ComboBox = CType(sender, ComboBox)
                ' The index is shifted down by one. For example, SelectedIndex 3 stores 2, and the
                ' first item (index 0) stores -1.
                v = cbo.SelectedIndex - 1   'DataLog modes start at 1
            Case "CalnoVex.CustomComboBox"
                Dim cbo As CustomComboBox = CType(sender, CustomComboBox)
                v = CType(cbo, ComboBox).SelectedIndex - 1  'DataLog modes start at 1
            Case "System.Windows.Forms.CheckedListBox"
                Dim chk As CheckedListBox = CType(sender, CheckedListBox)
                Dim clbUtil As CheckedListBoxUtilities = New CheckedListBoxUtilities
                ' For a checked list box, the value comes from CheckedListBoxUtilities, which
                ' reads it together with the settings collection.
                v = clbUtil.GetValueFromControl(sender, Table, Index, AppUtils.Settings)
            Case Else
                Exit Sub
        End Select

        AppUtils.Special.SetSpecial(Table, Index, v)
    End Sub

#End Region

#Region "Subroutines"

    ''' <summary>
    ''' Opens the record download dialog modally over the main window and disposes it when it
    ''' closes. Without a connection, only a comm error message is shown.
    ''' </summary>
    Public Sub View(ByRef MainMDI As MDIMainForm)
        If AppUtils.Comm.IsConnected Then
            Dim DL As DataLogDownload
            DL = New DataLogDownload
            DL.ShowDialog(AppScreens.MainMDI)
            DL.Dispose()
        Else
            AppUtils.DisplayMessageBox(AppUtilities.MessageCases.CommError, Nothing, Nothing, MLString.ml_string(1422, "Comm is not open."))
            Exit Sub
        End If
    End Sub

    Public Sub ViewTrending()
        If AppUtils.Comm.IsConnected Then
            Dim TR As TrendingDownload
            ' Key 13 is Index.TrendingEnable. A zero current value stops here with an information
            ' box before any dialog opens.
            Dim trendingEnabled As Integer = AppUtils.Settings(TABLE)("13").Current
            If trendingEnabled = 0 Then
                MessageBox.Show(MLString.ml_string(1423, "Trending must be enabled to continue."), MLString.ml_string(1424, "Trending Disabled"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            'If the comm connection type = modem then alert user that trending upload is not supported for modem connections.
            If AppUtils.Comm.ModemConnection = True Then
                MessageBox.Show(MLString.ml_string(1425, "Trending download currently not supported for modem connections."), MLString.ml_string(1340, "X-Modem Downloads Currently Not Supported"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else 'If the comm connection type = direct connect.
                ' A direct connection opens the trending dialog modally and disposes it
                ' afterwards. A modem connection only gets the information box above.
                TR = New TrendingDownload
                TR.ShowDialog(AppScreens.MainMDI)
                TR.Dispose()
            End If
        Else
            AppUtils.DisplayMessageBox(AppUtilities.MessageCases.CommError, Nothing, Nothing, MLString.ml_string(1422, "Comm is not open."))
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Parse data returned after sending data log commands.
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="command"></param>
    ''' <remarks></remarks>
    Public Sub ParseData(ByVal data As String, ByVal command As String)
        Dim strUnicodeData As String
        ' Removes the command text in upper case followed by CRLF, and every '>' prompt character.
        ' For example, sending "rr" removes "RR" plus CRLF before trimming.
        Dim strData As String = data.Replace(UCase(command & vbCrLf), "").Replace(">", "").Trim

        'Translate non-English characters
        strUnicodeData = AppUtils.ConvertDeviceStringToUnicode(strData)
        'parse entries ready reports.

        Select Case command
            ' This is an exact match, so only the bare "rr" command reaches the summary parser,
            ' which receives the converted text.
            Case DataCommands.REPORT_SUMMARY
                ParseDataReportSummary(strUnicodeData)

            Case DataCommands.TRENDING_REPORT
                ' Trending gets the stripped text before character conversion. DownloadComplete is
                ' set right after the report is stored.
                Trending.ParseDataReport(strData)
                Trending.DownloadComplete = True

            Case DataCommands.TRENDING_XMODEM   'XMODEM is currently not supported
                ' XMODEM replies go in raw because their parser only searches for marker texts.
                ParseDataXModemDownload(data)

            Case Else
                ' The password prompt is checked before the command-based branches. Any command
                ' that gets this reply is therefore retried through AskUserForPassword.
                If InStr(data, "Password is required") Then
                    AskUserForPassword(AppScreens.MainMDI, data, command)
                ElseIf InStr(command, DataCommands.GET_N_RECORD) Then
                    ParseDataNRecordInfo(command, strUnicodeData)

                ElseIf InStr(command, DataCommands.GET_XMODEM_N_RECORD) Then 'process XMODEM Data Responses
                    ' Commands containing "ro-" feed the xmodem flag logic with the raw reply.
                    ParseDataXModemDownload(data)

                End If
        End Select

    End Sub

    ''' <summary>
    ''' Parse data returned after sending xmodem commands.
    ''' </summary>
    ''' <param name="data"></param>
    ''' <remarks></remarks>
    Private Sub ParseDataXModemDownload(ByVal data As String)
        ' Works in two steps. Until the start marker is seen, each reply sets XModemDownloadReady;
        ' once ready, each reply sets XModemDownloadSuccessful. Neither flag is cleared here after
        ' success, so the properties are the only way to reset them between downloads.
        If _xModemDownloadReady Then
            If InStr(data, Responses.TRANSMIT_SUCCESS) Then
                _xModemDownloadSuccessful = True
            Else 'Assume a modem break up, we are sending a CAN.
                _xModemDownloadSuccessful = False
            End If
        Else
            If InStr(data, Responses.DOWNLOAD_START) Then
                _xModemDownloadReady = True
            Else 'Assume modem break up, we are sending a CAN.
                _xModemDownloadReady = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Echoes the prompt to the test window and asks for the password. On success it resends the
    ''' same command, whose reply goes through ParseData again, so the cycle repeats while the
    ''' device keeps asking and the user keeps answering. On refusal it sets PasswordOK to False and
    ''' sends nothing.
    ''' </summary>
    Private Sub AskUserForPassword(ByRef MainMDI As MDIMainForm, ByVal p_Data As String, ByVal command As String)
        AppTest.UpdateTestWindow(p_Data, "")
        If AppUtils.Comm.AskUserForPassword(AppScreens.MainMDI) Then
            SendDataLogCommand(command)
        Else
            AppUtils.Comm.PasswordOK = False
        End If

    End Sub

    ''' <summary>
    ''' Requests the details of SelRecord and parses them into the SelRecord fields. A SelRecord of
    ''' zero or less clears those fields to "---" instead. The cursor is restored in Finally even
    ''' when sending fails, and any exception is only logged.
    ''' </summary>
    Public Sub UpdateSelectedRecordInfo(ByRef sender As Form, Optional ByVal p_AskForNumOfLines As Boolean = False)
        Try
            sender.Cursor = Cursors.WaitCursor

            If SelRecord > 0 Then
                ' For example, SelRecord 4 with a typed count of 50 gives "rr-4,50", and without
                ' asking for a count it gives "rr-4".
                Dim strCommand As String = GetNRecordCommand(SelRecord, p_AskForNumOfLines)
                ' Repaints the form before the blocking send, so the wait cursor is drawn during
                ' the wait.
                sender.Refresh()
                SendDataLogCommand(strCommand)
            Else
                ClearSelectedRecordInfo()
            End If
        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        Finally
            sender.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Sends a command, waits for the '&gt;' prompt, then parses the reply through AppUtils.DataLog
    ''' rather than Me. The reply with prompts removed is then echoed to the test window.
    ''' </summary>
    Public Sub SendDataLogCommand(ByVal p_Command As String)
        Dim r As String = ""
        AppUtils.Comm.SendCommandGetResponse(p_Command, r, ">", True, 0, 35000, False, True)
        ' Repaints the main window after the blocking wait has returned.
        AppScreens.MainMDI.Refresh()
        AppUtils.DataLog.ParseData(r, p_Command)
        AppTest.UpdateTestWindow(r.Replace(">", "").Trim, "")
    End Sub

    ''' <summary>
    ''' Resets the derived setup values to zero text in their display formats: "0.000" for durations
    ''' and "0" for points. UpdateSetup calls this for non-numeric or out-of-range pre-trigger
    ''' input.
    ''' </summary>
    Private Sub ClearSetupData()
        PreTrigDuration = Format(0, DURATION_FORMAT)
        PostTrigPoints = Format(0, POINTS_FORMAT)
        PostTrigDuration = Format(0, DURATION_FORMAT)
        TotalDuration = Format(0, DURATION_FORMAT)
    End Sub

    ''' <summary>
    ''' Builds printable lines: summary lines, a blank line, the list title, then the record lines,
    ''' with one extra element left Nothing at the end. For example, REPORT with 3 summary lines and
    ''' 2 records gives 8 elements: 0-2 summary, 3 blank, 4 title, 5-6 records, 7 Nothing.
    ''' </summary>
    Public Function GetText(ByVal p_Option As PrintOptions) As String()
        ' Splits on CR only. The LF left at the start of each following piece is removed line by
        ' line below.
        Dim delim() As Char = {Chr(13)}
        Dim recordlist(), summary(), reportsummary() As String, reportlisttitle As String
        Dim string_list() As String = {}
        Dim summaryCount, reportCount, i As Integer
        Dim option_ As PrintOptions

        reportlisttitle = ""
        Select Case p_Option
            Case PrintOptions.REPORT
                ' REPORT uses ReportSummary and RecordList as set by ParseDataReportSummary. It
                ' picks the title that matches the language the parser detected.
                summary = Me.ReportSummary.Split(delim)
                If datalogLang = DataLogReportLang.English Then
                    reportlisttitle = RECORD_LIST_TITLE
                ElseIf datalogLang = DataLogReportLang.French Then
                    reportlisttitle = RECORD_LIST_TITLE_FR
                Else
                    reportlisttitle = RECORD_LIST_TITLE_RUS
                    reportlisttitle = RECORD_LIST_TITLE_RUS 'Corrected for Backcode item 546148 & 641246
                End If
                recordlist = Me.RecordList

            Case PrintOptions.RECORD
                ' RECORD prints only the selected record summary, and the title stays empty.
                summary = Me.SelRecordSummary.Split(delim)
                recordlist = string_list

            ' SUMMARY and any other option give no summary and no records. The result is a
            ' 3-element array: blank, empty title, Nothing.
            Case Else
                summary = string_list
                recordlist = string_list
        End Select

        'Reports
        summaryCount = summary.Length
        ' The length is the summary count, plus blank and title, plus the records, plus one.
        reportCount = summaryCount + 2 + recordlist.Length + 1
        ReDim reportsummary(reportCount - 1)

        For i = 0 To summaryCount - 1
            reportsummary(i) = summary(i).Replace(vbLf, "")
        Next

        reportsummary(summaryCount) = ""                             'A carriage return between summary and list.
        reportsummary(summaryCount + 1) = reportlisttitle     'Record list with title.

        If recordlist.Length > 0 Then
            For i = 0 To recordlist.Length - 1
                reportsummary(summaryCount + i + 2) = recordlist(i).Replace(vbLf, "")
            Next
        End If


        Return reportsummary

    End Function

#Region "Logic Trigger Subroutines"

    ''' <summary>
    ''' Handles a selection in a checked list box. It stores the value as a special setting, sends
    ''' it, then records the selected item as the new pre-value. Nothing happens while SelectedIndex
    ''' is -1.
    ''' </summary>
    Public Sub CheckedListBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim chk As CheckedListBox = CType(sender, CheckedListBox)
        Dim table As String = SettingsUtilities.GetTable(sender)
        Dim index As String = SettingsUtilities.GetTableNdx(sender)

        With chk
            If .SelectedIndex >= 0 Then
                'This check was added to avoid the slow processing of the checked list box on manual selection of a single cell, it acts as a flag for whether the SelectedIndexChanged is a manual event or an automated event to display the selected text
                .Enabled = False
                ' Runs first so the value is stored as a special value before SendData_Handler
                ' issues EditSetting.
                SetValue_Handler(sender, table, index)
                SendData_Handler(sender, table, index)
                AppUtils.Control.PreValue = .SelectedItem 'Capture the value for checking when the focus is lost
                .Enabled = True 'the update call writes to the control which calls the SelectedIndexChanged events of the checkbox in question once for each topmost level checkbox.

            End If
        End With

    End Sub

    ''' <summary>
    ''' Focus bookkeeping runs before the Tag test, so an untagged list still becomes the focused
    ''' control. Only tagged lists update the status bar and the pre-value.
    ''' </summary>
    Public Sub CheckedListBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim chk As CheckedListBox = sender
        Dim table As String = SettingsUtilities.GetTable(sender)
        Dim index As String = SettingsUtilities.GetTableNdx(sender)

        'Control information and settings are updated when a control gets the focus.
        'Store the object type and the control name, table and index
        AppUtils.Control.SetFocusedControl(chk)

        'Check if the control is enabled and visible, this status is set in the UpdateScreen method
        If sender.Tag = "" Then
            Exit Sub
        End If

        'Display the table and index in the status bar, as well as the name of the control.
        AppUtils.UpdateStatusBar(chk, table, index)

        'Capture the value for checking when the focus is lost
        AppUtils.Control.PreValue = chk.SelectedItem

    End Sub

    ''' <summary>
    ''' Clears any selection in the list box. For tagged lists it then clears the status bar and the
    ''' focused control info.
    ''' </summary>
    Public Sub DeselectListBoxSelectedItem(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim lst As ListBox = sender

        If lst.SelectedIndex >= 0 Then
            'This check was added to avoid the slow processing of the checked list box on manual selection of a single cell, it acts as a flag for whether the SelectedIndexChanged is a manual event or an automated event to display the selected text
            lst.SetSelected(lst.SelectedIndex, False)
        End If

        'Check if the control is enabled and visible, this status is set in the UpdateScreen method
        If sender.Tag = "" Then
            Exit Sub
        End If

        'Clear text into the status bar panel 3
        AppScreens.MainMDI.ClearStatusBar()

        'Reset control properties
        AppUtils.Control.ClearFocusedControlInfo()

    End Sub

    ''' <summary>
    ''' Registers the combo box as focused. For tagged combos with both a table and an index, it
    ''' shows them in the status bar and captures a pre-value for later comparison.
    ''' </summary>
    Public Sub ComboBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim cbo As ComboBox = CType(sender, ComboBox)
        'Generic routine to handle comboboxes

        AppUtils.Control.SetFocusedControl(cbo)

        'Check if the control is enabled and visible/does not have a tag = "", this status is set in the UpdateScreen method
        If sender.Tag = "" Then
            Exit Sub
        End If

        'Display the table and index in the status bar, as well as the name of the control.
        Dim table As String = SettingsUtilities.GetTable(sender)
        Dim index As String = SettingsUtilities.GetTableNdx(sender)

        ' If either the table or the index is empty, the handler ends before the status bar or the
        ' pre-value is touched.
        If table = "" Or index = "" Then
            Exit Sub
        End If

        AppUtils.UpdateStatusBar(cbo, table, index)

        'Used for only special cases within Data Log Screen, General Special Cases handled in AppSpecialCase Module
        Dim v As String = "0"
        AppUtils.Special.GetModeTriggerValue(index.Trim, CType(cbo, ComboBox).SelectedIndex, CInt(v), False)

        'Capture the value for checking when the focus is lost
        AppUtils.Control.PreValue = v

    End Sub

    ''' <summary>
    ''' Sends a changed combo value only when the change comes from the focused combo and the mapped
    ''' value differs from the pre-value. Index changes on other combos, such as those made while a
    ''' screen refreshes, stop at the focus test.
    ''' </summary>
    Public Sub ComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        'This event is raised several times for a combobox

        'Generic routine to handle comboboxes
        If sender.Tag = "" Then
            Exit Sub
        End If

        Dim table As String = SettingsUtilities.GetTable(sender)
        Dim index As String = SettingsUtilities.GetTableNdx(sender)

        If table = "" Or index = "" Then
            Exit Sub
        End If
        ' Mode triggers are plain combo boxes as well as CustomComboBoxes.
        Dim cbo As ComboBox = CType(sender, ComboBox)

        Dim v As Integer = 0
        ' PreValue is set to the raw SelectedIndex before the mapped value v is computed. The test
        ' below compares v against it.
        AppUtils.Control.PreValue = CType(cbo, ComboBox).SelectedIndex

        'Used for only special cases, General Special Cases handled in AppSpecialCase Module
        AppUtils.Special.GetModeTriggerValue(index.Trim, CType(cbo, ComboBox).SelectedIndex, v, False)

        ' For example, raw index 2 mapped to v 2 sends nothing. If it maps to 5, the special value
        ' becomes 5, the setting is sent and PreValue becomes 5.
        If AppUtils.Control.PreValue <> CStr(v) And AppUtils.Control.FocusedControl.Name = CType(cbo, ComboBox).Name Then
            'Store the selected index of the combobox to be sent when the focus is lost.  Only one item of the combobox is selected at a time.
            AppUtils.Special.SetSpecial(table, index, v)
            ' A CustomComboBox whose list was just refreshed from stored settings, as
            ' LoadSampleIntervalList marks it, stores the special value but is not sent.
            If Not (TypeOf cbo Is CustomComboBox AndAlso CType(cbo, CustomComboBox).SelectedIndexRefreshed) Then
                SendData_Handler(sender, table, index)
            End If
            AppUtils.Control.PreValue = v
        End If
        ' The refreshed mark is cleared on every pass that gets past the Tag and table checks.
        ' Only the first index change after a refresh is held back.
        If TypeOf cbo Is CustomComboBox Then CType(cbo, CustomComboBox).SelectedIndexRefreshed = False 'reset newly added property

    End Sub

    ''' <summary>
    ''' Update checkbox check state for an individual trigger parameter.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Sub LevelTrigCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' A static flag shared by every checkbox using this handler. It is set right before this
        ' code unchecks a box, so the CheckedChanged raised by that uncheck is swallowed on
        ' re-entry.
        Static CheckUncheckControlProgramatically As Boolean
        Dim chk As CustomCheckBox = CType(sender, CustomCheckBox)
        Dim checked As Boolean = CType(chk, CheckBox).Checked
        Dim checkedRefreshed As Boolean = chk.CheckedValueRefreshed

        ' Consumes the flag and clears the refreshed mark, then exits, so the programmatic uncheck
        ' is never sent.
        If CheckUncheckControlProgramatically Then
            CheckUncheckControlProgramatically = False
            chk.CheckedValueRefreshed = False
            Exit Sub
        End If

        ' Only changes on the focused, tagged checkbox go further. Refresh updates to other boxes
        ' stop here.
        If sender.Tag = "" Or Not AppUtils.Control.FocusedControl.Name = CType(chk, Control).Name Then Exit Sub

        Dim table As String = SettingsUtilities.GetTable(sender)
        Dim index As String = SettingsUtilities.GetTableNdx(sender)
        If table = "" Or index = "" Then Exit Sub
        Dim screen As DataLogForm = sender.FindForm()

        Try
            ' With all six slots taken, checking another box is undone and a message is shown. The
            ' undo and message run only once the form's refresh thread has finished; otherwise the
            ' change is simply not applied to the slots.
            If AppUtils.DataLog.LevelTrig.MaxSelectionLimitReached() And checked Then
                If screen.RefreshThread_TaskComplete Then
                    CheckUncheckControlProgramatically = True
                    CType(chk, CheckBox).Checked = False
                    MessageBox.Show(AppUtils.Substitute(MLString.ml_string(1426, "A total of %0 parameters may be selected for data logging."), AppDataLog.LogParameters.MAX_SELECTION_LIMIT), MLString.ml_string(1427, "Maximum Parameters Selected"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                chk.CheckedValueRefreshed = False
                Exit Sub
            End If

            ' The refreshed mark is read before the update and cleared after it. A checkbox set
            ' from stored settings therefore changes local state without being sent.
            UpdateAndSendNewLogParamValue(chk, table, index, checked, checkedRefreshed)
            chk.CheckedValueRefreshed = False
        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        Finally
        End Try

    End Sub

    ''' <summary>
    ''' Sends the seletect parameter to the target and stores the new value.
    ''' </summary>
    ''' <param name="checkBox"></param>
    ''' <param name="tableName"></param>
    ''' <param name="index"></param>
    ''' <param name="checked"></param>
    ''' <remarks></remarks>
    Private Sub UpdateAndSendNewLogParamValue(ByRef checkBox As CustomCheckBox, ByVal tableName As String, ByVal index As String, ByVal [checked] As Boolean, ByVal checkedRefreshed As Boolean)
        Dim currentCheckState, pCommandIndex, newValue As Integer
        Dim scaleFactor As Integer = 1
        newValue = 0
        ' CheckState as Integer is 0 for unchecked, 1 for checked and 2 for indeterminate. It is
        ' compared as text with PreValue.
        currentCheckState = CType(CType(checkBox, CheckBox).CheckState, Integer)

        If Not AppUtils.Control.PreValue = CStr(currentCheckState) And AppUtils.Control.FocusedControl.Name = CType(checkBox, Control).Name Then
            ' Checking fills a slot first, so its command index can be looked up. Unchecking looks
            ' the index up before clearing the slot, because a cleared slot would give -1.
            If [checked] Then
                LevelTrig.SetSelectedParam(CType(index, Integer))
                pCommandIndex = LevelTrig.GetSelectedParamCommandIndex(CType(index, Integer))
            Else
                pCommandIndex = LevelTrig.GetSelectedParamCommandIndex(CType(index, Integer))
                LevelTrig.SetSelectedParam(CType(index, Integer), True)
            End If
            ' Stores the check state as the special value under the checkbox's own table and
            ' index.
            AppUtils.Special.SetSpecial(tableName, index, currentCheckState)
            If Not checkedRefreshed And AppUtils.Comm.IsConnected Then
                If [checked] Then
                    ' The value sent is the parameter index times the scale of its DLG slot
                    ' setting, and unchecking sends 0. For example, parameter 5 in slot 1 with
                    ' offset 2 targets DLG key 3, and a scale of 10 sends 50.
                    scaleFactor = AppUtils.Settings(TABLE)(CType(pCommandIndex, String)).Scale
                    newValue = CType(index, Integer) * scaleFactor
                End If

                SendSelectedParam(CType(pCommandIndex, String), newValue, AppUtils.Control.PreValue)

                ' When the comm layer reports ItemRestored, all six log slots are read back and
                ' the screen is refreshed, so the display follows the device.
                If AppUtils.Comm.ItemRestored Then
                    ReadAllLogParams()
                End If
            End If
            ' The new state becomes the pre-value, so a repeated event with the same state is
            ' skipped by the comparison above.
            AppUtils.Control.PreValue = currentCheckState
        End If
    End Sub

    ''' <summary>
    ''' Sends a log or trend parameter.
    ''' </summary>
    ''' <param name="commandIndex"></param>
    ''' <param name="value"></param>
    ''' <param name="preValue"></param>
    ''' <remarks></remarks>
    Private Sub SendSelectedParam(ByVal commandIndex As String, ByVal value As Integer, ByVal preValue As String)
        ' Stores the raw value as the DLG special value, then sends the setting with preValue as
        ' its prior value. Both steps are skipped while disconnected.
        If Not AppUtils.Comm.IsConnected Then Exit Sub
        AppUtils.Special.SetSpecial(AppDataLog.TABLE, commandIndex, value)
        AppUtils.Comm.EditSetting(AppDataLog.TABLE, commandIndex, preValue, "", True, False)
    End Sub

    ''' <summary>
    ''' Update checkbox check state for an individual trending parameter.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Sub TrendCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' A separate static flag from the level trigger handler. It has the same role: swallowing
        ' the event raised by an uncheck made here.
        Static LogSelCheckUncheckControlProgramatically As Boolean
        Dim chk As CustomCheckBox = CType(sender, CustomCheckBox)
        Dim checked As Boolean = CType(chk, CheckBox).Checked
        Dim checkedRefreshed As Boolean = chk.CheckedValueRefreshed

        If LogSelCheckUncheckControlProgramatically Then
            LogSelCheckUncheckControlProgramatically = False
            chk.CheckedValueRefreshed = False
            Exit Sub
        End If

        If sender.Tag = "" Or Not AppUtils.Control.FocusedControl.Name = CType(chk, Control).Name Then Exit Sub

        Dim table As String = SettingsUtilities.GetTable(sender)
        Dim index As String = SettingsUtilities.GetTableNdx(sender)

        If table = "" Or index = "" Then Exit Sub
        Dim screen As DataLogForm = sender.FindForm()

        Try
            ' Test window markers bracket the handler. The Finally writes "Enabled" even when an
            ' exception was logged.
            AppTest.UpdateTestWindow("Disabled", "")
            If AppUtils.DataLog.Trending.MaxSelectionLimitReached() And checked Then
                If screen.RefreshThread_TaskComplete Then
                    LogSelCheckUncheckControlProgramatically = True
                    ' Unlike the log handler, this branch clears any trending slot holding the
                    ' parameter before unchecking the box.
                    Trending.SetSelectedParam(CType(index, Integer), True)
                    CType(chk, CheckBox).Checked = False
                    MessageBox.Show(AppUtils.Substitute(MLString.ml_string(1426, "A total of %0 parameters may be selected for data logging."), AppDataLog.LogParameters.MAX_SELECTION_LIMIT), MLString.ml_string(1427, "Maximum Parameters Selected"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                chk.CheckedValueRefreshed = False
                Exit Sub
            End If

            UpdateAndSendNewTrendParamValue(chk, table, index, checked, checkedRefreshed)
            chk.CheckedValueRefreshed = False

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        Finally
            AppTest.UpdateTestWindow("Enabled", "")
        End Try
    End Sub

    ''' <summary>
    ''' Sends the seletect parameter to the target and stores the new value.
    ''' </summary>
    ''' <param name="checkBox"></param>
    ''' <param name="tableName"></param>
    ''' <param name="index"></param>
    ''' <param name="checked"></param>
    ''' <remarks></remarks>
    Private Sub UpdateAndSendNewTrendParamValue(ByRef checkBox As CustomCheckBox, ByVal tableName As String, ByVal index As String, ByVal [checked] As Boolean, ByVal checkedRefreshed As Boolean)
        Dim currentCheckState, pCommandIndex, newValue As Integer
        Dim scaleFactor As Integer = 1
        newValue = 0
        currentCheckState = CType(CType(checkBox, CheckBox).CheckState, Integer)

        ' Same flow as UpdateAndSendNewLogParamValue, but against Trending, whose offset maps
        ' slots 0-5 onto DLG keys 14-19.
        If Not AppUtils.Control.PreValue = CStr(currentCheckState) And AppUtils.Control.FocusedControl.Name = CType(checkBox, Control).Name Then
            If [checked] Then
                Trending.SetSelectedParam(CType(index, Integer))
                pCommandIndex = Trending.GetSelectedParamCommandIndex(CType(index, Integer))
            Else
                pCommandIndex = Trending.GetSelectedParamCommandIndex(CType(index, Integer))
                Trending.SetSelectedParam(CType(index, Integer), True)
            End If

            AppUtils.Special.SetSpecial(tableName, index, currentCheckState)
            If Not checkedRefreshed And AppUtils.Comm.IsConnected Then
                If [checked] Then
                    scaleFactor = AppUtils.Settings(TABLE)(CType(pCommandIndex, String)).Scale
                    newValue = CType(index, Integer) * scaleFactor
                End If

                SendSelectedParam(CType(pCommandIndex, String), newValue, AppUtils.Control.PreValue)

                If AppUtils.Comm.ItemRestored Then
                    ' A restored item triggers a read-back of the six trending settings and a
                    ' screen refresh.
                    ReadAllTrendingParams()
                End If
            End If

            AppUtils.Control.PreValue = currentCheckState

        End If
    End Sub

    ''' <summary>
    ''' Calls DoDelay with 200, then reads the six trending slot settings (keys 14-19) from the
    ''' device. It then clears the status bar and refreshes the data log screen. Being Shared, it
    ''' uses only application-wide objects.
    ''' </summary>
    Public Shared Sub ReadAllTrendingParams()
        'Write to comm port 
        AppUtils.DoDelay(AppScreens.MainMDI, 200)

        AppUtils.Comm.ReadSetting(AppScreens.MainMDI, TABLE, CType(AppDataLog.TrendParameters.Index.Param1, String), False, True)
        AppUtils.Comm.ReadSetting(AppScreens.MainMDI, TABLE, CType(AppDataLog.TrendParameters.Index.Param2, String), False, True)
        AppUtils.Comm.ReadSetting(AppScreens.MainMDI, TABLE, CType(AppDataLog.TrendParameters.Index.Param3, String), False, True)

        AppUtils.Comm.ReadSetting(AppScreens.MainMDI, TABLE, CType(AppDataLog.TrendParameters.Index.Param4, String), False, True)
        AppUtils.Comm.ReadSetting(AppScreens.MainMDI, TABLE, CType(AppDataLog.TrendParameters.Index.Param5, String), False, True)
        AppUtils.Comm.ReadSetting(AppScreens.MainMDI, TABLE, CType(AppDataLog.TrendParameters.Index.Param6, String), False, True)

        AppScreens.MainMDI.ClearStatusBar()
        'Refresh the screen
        AppUtils.RefreshScreen(Screens.Index.DATALOG)
    End Sub

    ''' <summary>
    ''' Same sequence as ReadAllTrendingParams for the level trigger slots, keys 2-7, that
    ''' UpdateAndSendNewLogParamValue writes.
    ''' </summary>
    Public Shared Sub ReadAllLogParams()
        AppUtils.DoDelay(AppScreens.MainMDI, 200)

        AppUtils.Comm.ReadSetting(AppScreens.MainMDI, TABLE, CType(AppDataLog.LogParameters.LogIndex.Param1, String), False, True)
        AppUtils.Comm.ReadSetting(AppScreens.MainMDI, TABLE, CType(AppDataLog.LogParameters.LogIndex.Param2, String), False, True)
        AppUtils.Comm.ReadSetting(AppScreens.MainMDI, TABLE, CType(AppDataLog.LogParameters.LogIndex.Param3, String), False, True)

        AppUtils.Comm.ReadSetting(AppScreens.MainMDI, TABLE, CType(AppDataLog.LogParameters.LogIndex.Param4, String), False, True)
        AppUtils.Comm.ReadSetting(AppScreens.MainMDI, TABLE, CType(AppDataLog.LogParameters.LogIndex.Param5, String), False, True)
        AppUtils.Comm.ReadSetting(AppScreens.MainMDI, TABLE, CType(AppDataLog.LogParameters.LogIndex.Param6, String), False, True)

        AppScreens.MainMDI.ClearStatusBar()
        'Refresh the screen
        AppUtils.RefreshScreen(Screens.Index.DATALOG)
    End Sub

    ''' <summary>
    ''' The order matters. The duration is first derived from the device rate, then the combos are
    ''' filled and selected from Days, Hours and Minutes, and finally the rate label and setting are
    ''' recomputed. RefreshTrendingDurationControls, called inside UpdateTrendingDuration, skips
    ''' empty combos, so on first load the Init calls do the selecting.
    ''' </summary>
    Public Sub InitTrendingSampleRate(ByRef sender As Form)
        Dim screen As DataLogForm = CType(sender, DataLogForm)
        With AppUtils.DataLog.Trending
            UpdateTrendingDuration()
            .InitDays(screen.uiTrendDays)
            .InitHours(screen.uiTrendHours)
            .InitMinutes(screen.uiTrendMinutes)
            UpdateTrendingSampleRate(sender)
        End With
    End Sub

    ''' <summary>
    ''' Update the time division text fields based on an updated device sample interval setting.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub UpdateTrendingDuration()
        ' Current divided by Scale gives the interval in seconds.
        Dim value As Single = AppUtils.Settings(TABLE)(CType(TrendParameters.RATE_INDEX, String)).Current
        Dim scale As Integer = AppUtils.Settings(TABLE)(CType(TrendParameters.RATE_INDEX, String)).Scale
        value = value / CType(scale, Single)

        With AppUtils.DataLog.Trending
            Dim days As Integer = 0
            ' Hours defaults to 1 and is set to 0 only in the days branch. For example, a 72 s
            ' interval gives 86400 s, which yields 1 day, 0 hours and 0 minutes.
            Dim hours As Integer = 1
            Dim minutes As Integer = 0
            ' The total duration in seconds is the interval times 1200. For example, a 4.5 s
            ' interval gives 5400 s, which splits into 1 hour and 30 minutes.
            Dim balance As Integer = CType(value * TrendParameters.RATE_FACTOR, Integer)
            Dim remainder As Integer = 0

            'Days
            If balance >= TrendParameters.DAY_FACTOR Then
                ' Math.DivRem returns the quotient and writes the remainder, which carries into
                ' the hours step.
                days = Math.DivRem(balance, TrendParameters.DAY_FACTOR, remainder)
                balance = remainder
                remainder = 0
                hours = 0
            End If

            'Hours
            If balance >= TrendParameters.HOUR_FACTOR Then
                hours = Math.DivRem(balance, TrendParameters.HOUR_FACTOR, remainder)
                balance = remainder
                remainder = 0
            End If

            'Minutes
            If balance >= TrendParameters.MINUTE_FACTOR Then
                ' The last remainder, under 60 seconds, is dropped.
                minutes = Math.DivRem(balance, TrendParameters.MINUTE_FACTOR, remainder)
            End If

            .Days = days
            .Hours = hours
            .Minutes = minutes
            ' Pushes the new values into the combos with RefreshingDurationControls set.
            RefreshTrendingDurationControls()
        End With
    End Sub

    ''' <summary>
    ''' Update trending duration combo boxes.
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Sub RefreshTrendingDurationControls()
        ' Finds the data log form by screen name. The flag set around the assignments tells
        ' UpdateTrendingSampleRate not to write the rate setting while the combos change. Each
        ' combo is skipped while it has no items. The minutes index is Minutes / 2 rounded half to
        ' even, so 30 minutes selects 15 and 13 minutes selects 6.
        Dim screen As DataLogForm = CType(AppScreens.r(AppScreens.ScnName(Screens.Index.DATALOG)), DataLogForm)

        With AppUtils.DataLog.Trending
            .RefreshingDurationControls = True
            If screen.uiTrendDays.Items.Count > 0 Then
                screen.uiTrendDays.SelectedIndex = .Days
            End If

            If screen.uiTrendHours.Items.Count > 0 Then
                screen.uiTrendHours.SelectedIndex = .Hours
            End If

            If screen.uiTrendMinutes.Items.Count > 0 Then
                screen.uiTrendMinutes.SelectedIndex = CType(.Minutes / 2, Integer)
            End If
            .RefreshingDurationControls = False
        End With
    End Sub

    ''' <summary>
    ''' Called when trending duration metrics are changed (ie days, hours, minutes), updates device trending sample interval.
    ''' </summary>
    ''' <remarks>Public for Sub ValidateTrendingParams() in FormDataLog.vb</remarks>
    Public Sub UpdateTrendingSampleRate(ByRef sender As Form)
        Dim screen As DataLogForm = CType(sender, DataLogForm)

        With AppUtils.DataLog.Trending
            'Initialize variables
            Dim dString, hString, mString As String
            Dim zero As String = "0"
            Dim pad As String = "00"
            ' The label strings are built from the stored values before the maximum check below.
            ' Days get no padding and minutes are padded to two digits.
            dString = Format(.Days, "0")
            hString = Format(.Hours, zero)
            mString = Format(.Minutes, pad)
            Dim tempDays, tempHours, tempMinutes As Integer
            tempDays = .Days
            tempHours = .Hours
            tempMinutes = .Minutes
            Dim daySeconds As Integer 'The number of seconds in days (day * 86400 seconds/day)
            Dim hourSeconds As Integer 'The number of seconds in hours (hour * 3600 seconds/hour)
            Dim minutesSeconds As Integer 'The number of seconds in minutes (minute * 60 seconds/minute)
            Dim singleSampleInterval As Single 'The calculated single sample interval for displayed value.
            Dim displayVal As String
            singleSampleInterval = 0
            '******************* Max = 31 day, 23 hour, 59 min ***********************
            If .Days >= TrendParameters.MAX_DAYS Then
                'disable hrs/mins
                screen.uiTrendHours.SelectedIndex = 0
                screen.uiTrendMinutes.SelectedIndex = 0
                screen.uiTrendHours.Enabled = False
                screen.uiTrendMinutes.Enabled = False
                hString = Format(0, zero)
                mString = Format(0, pad)
                ' At 31 days or more, hours and minutes are forced to zero and their combos
                ' disabled, so the longest duration computed is exactly 31 days.
                tempDays = TrendParameters.MAX_DAYS
                tempHours = 0
                tempMinutes = 0
            Else
                'elseif less then MAX, set all enabled
                screen.uiTrendHours.Enabled = True
                screen.uiTrendMinutes.Enabled = True
            End If
            'Calculate the minimum sample interval based on the total number of trend points = 1200
            daySeconds = tempDays * TrendParameters.DAY_FACTOR
            hourSeconds = tempHours * TrendParameters.HOUR_FACTOR
            minutesSeconds = tempMinutes * TrendParameters.MINUTE_FACTOR
            ' For example, 1 day gives 86400 / 1200 = 72.0 s, 31 days give 2,678,400 / 1200 =
            ' 2,232.0 s, and 0 days 1:00 gives 3.0 s.
            singleSampleInterval = (daySeconds + hourSeconds + minutesSeconds) / TrendParameters.RATE_FACTOR
            ' RATE_FORMAT keeps one decimal and a group separator, so 2232 shows as "2,232.0".
            displayVal = Format(singleSampleInterval, TrendParameters.RATE_FORMAT)
            'Initialize the trend sample interval preValue text that is displayed in the status bar.  (String to store sample interval.)
            Dim specialText As String = ""
            'Populate the trend sample interval preValue text that is displayed in the status bar
            specialText = AppUtils.Substitute(MLString.ml_string(1428, "%0 Days, %1:%2 ; Rate = %3 sec"), dString, hString, mString, displayVal)
            CType(screen.uiTrendSampleRateDisplay, Label).Text = specialText

            ' Skipped while RefreshTrendingDurationControls is changing the combos, so only
            ' changes made outside that refresh write the rate.
            If Not .RefreshingDurationControls Then
                ' The old special value is read before the new one is stored, and it is passed to
                ' EditSetting as the prior value.
                Dim specialTag As String = AppUtils.Special.GetSpecial(TABLE, CType(TrendParameters.RATE_INDEX, String), AppUtils.Comm.IsConnected, Nothing)
                Dim scaleFactor As Integer = AppUtils.Settings(TABLE)(CType(TrendParameters.RATE_INDEX, String)).Scale
                ' The display text is parsed back and multiplied by the setting's scale. The
                ' stored value is therefore the rate rounded to one decimal, then scaled.
                AppUtils.Special.SetSpecial(TABLE, CType(TrendParameters.RATE_INDEX, String), CType(displayVal, Single) * scaleFactor)
                If AppUtils.Comm.IsConnected Then
                    AppUtils.Comm.EditSetting(TABLE, CType(TrendParameters.RATE_INDEX, String), specialTag, "", True, False)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Only REPORT returns lines: the trending report split on CR, with LF removed. Every other
    ''' option gives an empty array, since ReDim to -1 creates zero elements.
    ''' </summary>
    Public Function GetTrendingText(ByVal p_Option As PrintOptions) As String()
        Dim delim() As Char = {Chr(13)}
        Dim trendingReport() As String
        Dim stringList() As String = {}
        Dim trendingDeviceReport As String = ""
        Dim reportSummary() As String
        Dim reportCount, i As Integer

        Select Case p_Option
            Case PrintOptions.REPORT
                trendingReport = Me.Trending.Report.Split(delim)

            Case PrintOptions.SUMMARY
                trendingReport = stringList

            Case PrintOptions.RECORD
                trendingReport = stringList

            Case Else
                trendingReport = stringList
        End Select


        'Reports
        reportCount = trendingReport.Length
        ReDim reportSummary((reportCount - 1))

        For i = 0 To (reportCount - 1)
            reportSummary(i) = trendingReport(i).Replace(vbLf, "")
        Next

        Return reportSummary
    End Function

    Public Sub LogSelectionsRemainingChanged_Handler() Handles LevelTrig.SelectionsRemainingChanged

    End Sub

    Private Sub TrendSelectionsRemainingChanged_Handler() Handles Trending.SelectionsRemainingChanged
        Dim screen As DataLogForm = CType(AppScreens.r(AppScreens.ScnName(Screens.Index.DATALOG)), DataLogForm)
    End Sub

#Region "DataLog Trigger Subroutines"
    ''' <summary>
    ''' Marks the cached enable setting as "100" and sends it with "0" as the prior value. Enabled
    ''' reads this cached value.
    ''' </summary>
    Private Shared Sub EnableDataLog()
        AppUtils.Settings(TABLE)(CType(Index.Enable, String)).Current = "100"
        AppUtils.Comm.EditSetting(TABLE, CType(Index.Enable, String), "0", "", True, False)
        AppTest.UpdateTestWindow("DataLogging Enabled!", "")
    End Sub

    ''' <summary>
    ''' The counterpart to EnableDataLog: it caches "0" and also passes "0" as the prior value.
    ''' </summary>
    Private Shared Sub DisableDataLog()
        AppUtils.Settings(TABLE)(CType(Index.Enable, String)).Current = "0"
        AppUtils.Comm.EditSetting(TABLE, CType(Index.Enable, String), "0", "", True, False)
    End Sub

    ''' <summary>
    ''' Downloads the DataLog record created state.
    ''' </summary>
    ''' <returns>
    ''' Returns the data log record created status.
    ''' </returns>
    ''' <remarks></remarks>
    Public Shared Function GetRecordInProgressStateFromDevice() As Boolean
        Dim recordIsInProgress As Boolean = True
        ' Reads key 12 from the device first, so the check below uses a fresh value. Any nonzero
        ' value counts as in progress.
        AppUtils.Comm.ReadSetting(AppScreens.MainMDI, TABLE, CType(Index.DataLogRecordInProgress, String), True, False)
        Dim recordInProgress As Integer = AppUtils.Settings(TABLE)(CType(Index.DataLogRecordInProgress, String)).Current

        If recordInProgress = 0 Then recordIsInProgress = False
        Return recordIsInProgress

    End Function

    ''' <summary>
    ''' Reads only the cached enable setting. Zero means disabled; any other value means enabled.
    ''' </summary>
    Private Shared Function GetDataLogEnableState() As Boolean
        Dim currentEnableState As Boolean = True
        Dim current As Integer = AppUtils.Settings(TABLE)(CType(Index.Enable, String)).Current
        If current = 0 Then currentEnableState = False
        Return currentEnableState

    End Function

    ''' <summary>
    ''' Pairs with RestoreEnableState. It records whether logging was enabled and then disables it.
    ''' While disconnected, nothing is saved or changed.
    ''' </summary>
    Public Sub DisableAndSaveState()
        If Not AppUtils.Comm.IsConnected Then Exit Sub
        _previousEnableState = GetDataLogEnableState()
        DisableDataLog()
        AppTest.UpdateTestWindow("DataLogging Disabled;  State Saved in File = " & _previousEnableState.ToString, "")
    End Sub

    ''' <summary>
    ''' Re-enables only if the saved state was enabled. It does not check the connection.
    ''' </summary>
    Public Sub RestoreEnableState()
        If _previousEnableState Then EnableDataLog()
    End Sub

    ''' <summary>
    ''' Trigger the creation of a new datalog record. This is accomplished by sending the 'rr = trig' command to the device.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub TriggerNewRecord()
        Try
            'Exit function if the system is not connected.
            If AppUtils.Comm.IsConnected = False Then
                Exit Sub
            End If

            'If the datalog screen is not enabled, prompt the used to enable it.
            If Not Enabled Then
                ' When logging is disabled, the user is asked. Yes enables it and re-checks
                ' Enabled; No ends with the not-enabled-by-user message.
                Dim promptResult = DialogResult.No
                promptResult = MessageBox.Show(MLString.ml_string(1435, "DataLog is not enabled.") & " " & MLString.ml_string(1437, "Would you like to enable and trigger a DataLog Record?"), MLString.ml_string(1438, "Enable DataLogging?"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If promptResult = DialogResult.Yes Then
                    EnableDataLog()
                    If Not Enabled Then 'If the record was not enabled successfully.
                        DisplaySerialTriggerMessage(SerialTriggerStates.DataLogCouldNotBeEnabled)
                        Exit Sub
                    End If
                Else
                    DisplaySerialTriggerMessage(SerialTriggerStates.DataLogNotEnabledByUser)
                    Exit Sub
                End If
            End If

            ' Sends the trigger, whose reply ParseData does not parse further. It then reads the
            ' record-in-progress setting from the device to decide between success and
            ' triggered-but-not-created.
            SendDataLogCommand(DataCommands.SERIAL_TRIGGER)
            If Not GetRecordInProgressStateFromDevice() Then
                'The record was triggered but not created.
                DisplaySerialTriggerMessage(SerialTriggerStates.TriggeredButNotCreated)
                Exit Sub
            Else
                DisplaySerialTriggerMessage(SerialTriggerStates.Success)
            End If

        Catch ex As Exception
            ' Any exception is logged and reported to the user as an unknown error.
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
            'The record was not successfully created
            DisplaySerialTriggerMessage(SerialTriggerStates.UnknownError)
        End Try
    End Sub

    ''' <summary>
    ''' Displays a message box notifying the user of the result of a serial trigger attempt.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DisplaySerialTriggerMessage(ByVal triggerState As SerialTriggerStates)
        ' Each listed state shows one message box; a value not listed shows nothing.
        Select Case triggerState
            Case SerialTriggerStates.Success
                MessageBox.Show(MLString.ml_string(1439, "The DataLog record was successfully created."), MLString.ml_string(1440, "DataLog Record Created"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case SerialTriggerStates.RecordInProgress
                MessageBox.Show(MLString.ml_string(1441, "The DataLog record could not be created as another record was in progress."), MLString.ml_string(1442, "Another DataLog Record In Progress"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Case SerialTriggerStates.DataLogCouldNotBeEnabled
                MessageBox.Show(MLString.ml_string(1443, "The DataLog record could not be created as DataLog could not be enabled."), MLString.ml_string(1436, "DataLog Not Enabled"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Case SerialTriggerStates.DataLogNotEnabledByUser
                MessageBox.Show(MLString.ml_string(1444, "The DataLog record was not created since you did not enable DataLogging."), MLString.ml_string(1445, "DataLog Not Enabled By User"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case SerialTriggerStates.TriggeredButNotCreated
                MessageBox.Show(MLString.ml_string(1446, "The DataLog record was triggered but no record was created."), MLString.ml_string(1447, "DataLog Record Not Created"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Case SerialTriggerStates.UnknownError
                ' The record was not successfully created. 
                MessageBox.Show(MLString.ml_string(1448, "The DataLog record was not successfully created.  (See EventLog)"), MLString.ml_string(1449, "DataLog Record Not Created Successfully"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Select
    End Sub

#End Region

    ''' <summary>
    ''' Sets the text list for the sender's CheckListBox items.  If the item list is empty, this routine fills the list with item descriptions, if they exist.
    ''' </summary>
    ''' <param name="sender">
    ''' CheckListBox within which the text will be placed.
    ''' </param>
    ''' <remarks></remarks>
    Public Sub LoadLogicTriggerList(ByVal sender As Object, ByVal p_Group As String)
        Dim ndx, idx As Integer
        Dim clb As CheckedListBox
        Dim s As Setting
        Dim addr As Integer

        'convert object type to ListControl type
        clb = CType(sender, CheckedListBox)

        ' The outer loop walks addresses 1 to Count, and the inner loop scans every entry for that
        ' address, so items are added in Address order rather than key order. For example, keys 1,
        ' 2, 3 with addresses 2, 3, 1 add key 3, then key 1, then key 2. The work grows with the
        ' square of the count.
        For idx = 1 To AppUtils.Settings(p_Group).Count
            For ndx = 1 To AppUtils.Settings(p_Group).Count
                'the settings dictionary provides an empty entry in item 0
                s = AppUtils.Settings(p_Group)(CStr(ndx))
                addr = CInt(s.Address)
                'Check for firmware match for Cmd code first, exclude real reserves for now.
                If (s.Name <> "RESERVE") And (addr = idx) Then
                    If BuildInfo.CCCheckOk(AppUtils.Settings("FIRMWARE")(CType(2, String)).Current, AppUtils.Settings(p_Group)(CStr(ndx)).CCField) Then
                        ' Items are added unchecked, using their description text.
                        clb.Items.Add(AppUtils.AppSettingsUtils.GetDescription(p_Group, CStr(ndx)), False)
                    End If
                End If
            Next ndx
        Next idx
    End Sub

    ''' <summary>
    ''' Sets the text list for the sender's CheckListBox items.  If the item list is empty, this routine fills the list with item descriptions, if they exist.
    ''' </summary>
    ''' <param name="sender">
    ''' CheckListBox within which the text will be placed.
    ''' </param>
    ''' <remarks></remarks>
    Public Sub UpdateLogicTriggerList(ByVal sender As Object, ByVal p_Group As String)
        Dim ndx, idx As Integer
        Dim clb As CheckedListBox
        Dim s As Setting
        Dim addr As Integer

        'convert object type to ListControl type
        clb = CType(sender, CheckedListBox)

        ' Same address-ordered walk as LoadLogicTriggerList, but each matching description is
        ' first removed and then re-added only if it still passes the check. Failing items
        ' disappear, and surviving items move to the end, unchecked.
        For idx = 1 To AppUtils.Settings(p_Group).Count
            For ndx = 1 To AppUtils.Settings(p_Group).Count
                'the settings dictionary provides an empty entry in item 0
                s = AppUtils.Settings(p_Group)(CStr(ndx))
                addr = CInt(s.Address)
                'Check for firmware match for Cmd code first, exclude real reserves for now.
                If (s.Name <> "RESERVE") And (addr = idx) Then
                    'Before adding the item back to the list remove it so that no duplicates exist.
                    clb.Items.Remove(AppUtils.AppSettingsUtils.GetDescription(p_Group, CStr(ndx)))
                    If BuildInfo.CCCheckOk(AppUtils.Settings("FIRMWARE")(CType(2, String)).Current, AppUtils.Settings(p_Group)(CStr(ndx)).CCField) Then
                        clb.Items.Add(AppUtils.AppSettingsUtils.GetDescription(p_Group, CStr(ndx)), False)
                    End If
                End If
            Next ndx
        Next idx
    End Sub
#End Region
#End Region

#Region "Events"
    'Definition of the event:
    Event UpdateStatusBar(ByVal sender As Object, ByVal Table As String, ByVal Index As String)
    Event SetValue(ByVal sender As Object, ByVal Table As String, ByVal Index As String)
    Event SendData(ByVal sender As Object, ByVal Table As String, ByVal Index As String)
    Event UpdateLog(ByVal Message As String)
#End Region

#Region "Properties"
    Dim _xModemDownloadReady As Boolean
    ''' <summary>
    ''' ParseDataXModemDownload sets this when the start marker appears. Setting the property lets a
    ''' caller reset it.
    ''' </summary>
    Public Property XModemDownloadReady() As Boolean
        Get
            Return _xModemDownloadReady
        End Get
        Set(ByVal value As Boolean)
            _xModemDownloadReady = value
        End Set
    End Property
    Dim _xModemDownloadSuccessful As Boolean
    ''' <summary>
    ''' ParseDataXModemDownload sets this from the success marker once the download is ready.
    ''' </summary>
    Public Property XModemDownloadSuccessful As Boolean
        Get
            Return _xModemDownloadSuccessful
        End Get
        Set(ByVal value As Boolean)
            _xModemDownloadSuccessful = value
        End Set
    End Property

    Dim _chktrend As Boolean
    Public Property TrendCheck As Boolean
        Get
            Return _chktrend
        End Get
        Set(ByVal value As Boolean)
            _chktrend = value
        End Set
    End Property

    Dim _enabled As Boolean
    ''' <summary>
    ''' Recomputed from the cached enable setting on every read; the backing field only keeps the
    ''' last result.
    ''' </summary>
    Public ReadOnly Property Enabled() As Boolean
        Get
            Dim state As Integer = AppUtils.Settings(TABLE)(CType(Index.Enable, String)).Current
            If state = 0 Then
                _enabled = False
            Else
                _enabled = True
            End If
            Return _enabled
        End Get
    End Property
#Region "Serial Triggering"
    Dim _previousEnableState As Boolean
    ''' <summary>
    ''' DisableAndSaveState saves this value, and RestoreEnableState reads it.
    ''' </summary>
    Public ReadOnly Property PreviousEnableState() As Boolean
        Get
            Return _previousEnableState
        End Get
    End Property
#End Region

#End Region

#Region "Constructor"
    ''' <summary>
    ''' Fills the marker texts that ParseDataXModemDownload searches for with InStr.
    ''' </summary>
    Public Sub New()
        Responses.TRANSMIT_SUCCESS = "SUCCESSFUL TRANSMISSION"
        Responses.TRANSMIT_CANCEL = "TRANSMISSION CANCELLED"
        Responses.DOWNLOAD_START = "START XMODEM DOWNLOAD"
        Responses.INIT_TIMEOUT = "INITIALIZATION TIMEOUT"
    End Sub
#End Region

#Region "Nested Classes"

    ''' <summary>
    ''' Tracks up to six selected parameters in slots, where 0 marks an empty slot, and maps slot i
    ''' to DLG key i plus DatabaseIndexOffset. It also builds the level trigger rows.
    ''' TrendParameters reuses the slot logic with its own offset.
    ''' </summary>
    Public Class LogParameters
        ''' <summary>
        ''' The slot count used by the array size and by every slot loop below.
        ''' </summary>
        Public Const MAX_SELECTION_LIMIT As Integer = 6
        Public Const SAMPLE_DELTA_NDX As Integer = 8
        Public Const PRE_TRIG_PTS_NDX As Integer = 10
        Public Const PARAM_DELIMITER As String = "/"
        Public Const LOG_TABLE As String = "LogParamSelection"
        Public Const CHECKBOX_LEFT As Integer = 8
        Public Const CONTROL_TOP_OFFSET As Integer = 0
        Private Const _LEVELTRIG_TABLE As String = "LVT"
        Private Const _LEVELTRIG_INDEX_OFFSET As Integer = 10
        Private Const _NUM_OF_CTLS_PER_PARAM As Integer = 4
        Private Const _LOWER_THRESH_LEFT As Integer = 240
        Private Const _UPPER_THRESH_LEFT As Integer = 352
        Private Const _LEVEL_TRIG_ENABLE_LEFT As Integer = 464
        ''' <summary>
        ''' The row spacing is read as text and converted to Integer on assignment. Each control's
        ''' Top uses it.
        ''' </summary>
        Public CONTROL_Y_OFFSET As Integer = MLString.ml_string(2220, "24")
        Public Event SelectionsRemainingChanged()

        ''' <summary>
        ''' These are the DLG keys of the six log slots. With offset 2, slot 0 is key 2 and slot 5
        ''' is key 7.
        ''' </summary>
        Enum LogIndex
            Param1 = 2
            Param2 = 3
            Param3 = 4
            Param4 = 5
            Param5 = 6
            Param6 = 7
        End Enum

        Private CtlType As ApplicationUtilities.ObjectType
        ''' <summary>
        ''' The array starts zero-filled, so every slot begins empty.
        ''' </summary>
        Private _selectedParams(MAX_SELECTION_LIMIT - 1) As Integer
        Private _databaseIndexOffset As Integer
        Private _selectionsRemaining As Integer

        Public Property SelectedParams() As Integer()
            Get
                Return _selectedParams
            End Get
            Set(ByVal value As Integer())
                _selectedParams = value
            End Set
        End Property

        Public Property DatabaseIndexOffset() As Integer
            Get
                Return _databaseIndexOffset
            End Get
            Set(ByVal value As Integer)
                _databaseIndexOffset = value
            End Set
        End Property

        Public ReadOnly Property SelectionsRemaining() As Integer
            Get
                Return _selectionsRemaining
            End Get
        End Property

        ''' <summary>
        ''' Returns True only when no slot holds 0.
        ''' </summary>
        Public Function MaxSelectionLimitReached() As Boolean
            Dim index As Integer
            Dim avaliableParams As Boolean = True

            For index = 0 To MAX_SELECTION_LIMIT - 1
                If _selectedParams(index) = 0 Then
                    avaliableParams = False
                    Exit For
                End If
            Next

            Return avaliableParams
        End Function

        ''' <summary>
        ''' When adding, it stops at the first slot that is empty or already holds the value, and
        ''' stores the value only in the empty case. When clearing, it zeroes the first slot holding
        ''' the value. Either way, the remaining count is recomputed and the event raised. For
        ''' example, slots 4,0,9 with 7 added become 4,7,9, and clearing 9 then gives 4,7,0.
        ''' </summary>
        Public Sub SetSelectedParam(ByVal selectedParam As Integer, Optional ByVal clearParam As Boolean = False)
            Dim index As Integer

            For index = 0 To MAX_SELECTION_LIMIT - 1
                If clearParam And _selectedParams(index) = selectedParam Then
                    _selectedParams(index) = 0
                    Exit For
                ElseIf _selectedParams(index) = selectedParam Then
                    Exit For
                ElseIf Not clearParam And _selectedParams(index) = 0 Then
                    _selectedParams(index) = selectedParam
                    Exit For
                End If
            Next

            RefreshRemainingSelectionCount()
        End Sub

        ''' <summary>
        ''' Counts the empty slots; for example, two filled slots leave 4.
        ''' </summary>
        Public Sub RefreshRemainingSelectionCount()
            Dim index As Integer
            _selectionsRemaining = 0
            For index = 0 To MAX_SELECTION_LIMIT - 1
                If _selectedParams(index) = 0 Then
                    _selectionsRemaining += 1
                End If
            Next

            RaiseEvent SelectionsRemainingChanged()
        End Sub

        ''' <summary>
        ''' Returns the slot plus the offset for the first slot holding the value, or -1 if none
        ''' does. With offset 14, a value in slot 2 gives 16.
        ''' </summary>
        Public Function GetSelectedParamCommandIndex(ByVal selectedParam As Integer) As Integer
            Dim index, selectedParamCommandIndex As Integer
            selectedParamCommandIndex = -1 'Invalid initial value.

            For index = 0 To MAX_SELECTION_LIMIT - 1
                If _selectedParams(index) = selectedParam Then
                    selectedParamCommandIndex = index + _databaseIndexOffset
                    Exit For
                End If
            Next

            Return selectedParamCommandIndex
        End Function

        ''' <summary>
        ''' Loads each slot from its DLG setting as Current divided by Scale. The division yields a
        ''' Double that is rounded into the Integer; for example, 50 with scale 10 gives 5.
        ''' </summary>
        Public Sub RefreshSelectedParamsArray(ByRef settings As Settings_Collection)
            Dim index As Integer
            Dim currentSettingIndex As String
            Dim settingValue As Integer
            Dim currentValue As Integer

            For index = 0 To AppDataLog.LogParameters.MAX_SELECTION_LIMIT - 1
                currentSettingIndex = CType(index + _databaseIndexOffset, String)
                currentValue = CType(settings(TABLE)(currentSettingIndex).Current, Integer) / CType(settings(TABLE)(currentSettingIndex).Scale, Integer)
                settingValue = currentValue
                _selectedParams(index) = settingValue
            Next index

            RefreshRemainingSelectionCount()
        End Sub

        ''' <summary>
        ''' The inverse of RefreshSelectedParamsArray: it writes slot value times scale back as the
        ''' setting's Current text, so an empty slot writes "0".
        ''' </summary>
        Public Sub UpdateSelectedParams(ByRef settings As Settings_Collection)
            Dim index As Integer
            Dim currentSettingIndex As String
            Dim settingValue As Integer

            For index = 0 To LogParameters.MAX_SELECTION_LIMIT - 1
                currentSettingIndex = CType(index + _databaseIndexOffset, String)
                settingValue = _selectedParams(index) * CType(settings(TABLE)(currentSettingIndex).Scale, Integer)
                settings(TABLE)(currentSettingIndex).Current = settingValue.ToString
            Next
        End Sub

        ''' <summary>
        ''' Checks the stored settings rather than the slot array. ndx 1 to 6, minus one, plus the
        ''' offset covers the six slot keys. The parameter counts as selected if any Current divided
        ''' by Scale, rounded, equals it.
        ''' </summary>
        Public Function GetSelectedValue(ByVal index As Integer, ByRef settings As Settings_Collection) As Boolean
            Dim ndx As Integer
            Dim checkbit As Integer
            Dim isSelected As Boolean = False

            For ndx = 1 To LogParameters.MAX_SELECTION_LIMIT
                Dim currentSettingIndex As String = CType(ndx + _databaseIndexOffset - 1, String)
                Dim currentValue As Integer = CType(settings(TABLE)(currentSettingIndex).Current, Integer)
                Dim scale As Integer = CType(settings(TABLE)(currentSettingIndex).Scale, Integer)
                checkbit = CType(currentValue / scale, Integer)

                'check if the parameter is selected
                If index = checkbit Then
                    isSelected = True
                    Exit For
                End If
            Next ndx

            Return isSelected

        End Function

        ''' <summary>
        ''' Setting Checked raises CheckedChanged when the state actually changes.
        ''' </summary>
        Public Sub InitParamValue(ByVal ctlIndex As Integer, ByRef control As CustomCheckBox, ByRef settings As Settings_Collection)
            CType(control, CheckBox).Checked = GetSelectedValue(ctlIndex, settings)
        End Sub

        ''' <summary>
        ''' Sets the offset to 2, then adds four controls per LOG_TABLE row in this order: label,
        ''' lower threshold box, upper threshold box and trigger enable combo.
        ''' </summary>
        Overridable Sub AddControls(ByRef Container As Panel, ByRef settings As Settings_Collection)
            Dim count As Integer
            Dim idx As Integer

            count = settings(LOG_TABLE).Count

            'Tranform items collection into desired ctl set
            _databaseIndexOffset = 2
            For idx = 1 To count
                Container.Controls.Add(GetNewLogParamCtl(idx, settings))
                Container.Controls.Add(GetNewLowerThreshCtl(idx, settings))
                Container.Controls.Add(GetNewUpperThreshCtl(idx, settings))
                Container.Controls.Add(GetNewLevelTrigEnableCtl(idx, settings))
            Next idx


        End Sub

        Private Function GetNewLogParamCtl(ByVal ctlIndex As Integer, ByRef settings As Settings_Collection) As Label
            Dim h As String = MLString.ml_string(1925, "24")
            Dim ctl As Label = New Label
            Dim ctlFont As System.Drawing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8, FontStyle.Regular)
            Dim bestcomsUnits As String = settings(LOG_TABLE)(ctlIndex.ToString).BestcomsUnit
            Dim desc As String = AppUtils.AppSettingsUtils.GetDescription(LOG_TABLE, ctlIndex.ToString)

            ' Units are shown in braces unless they are empty or "none". For example, description
            ' "X" with unit "V" gives "X {V}", and with no unit it gives "X " with a trailing
            ' space.
            If bestcomsUnits <> "none" And bestcomsUnits <> "" Then
                bestcomsUnits = "{" & bestcomsUnits & "}"
            Else
                bestcomsUnits = ""
            End If

            With ctl
                CType(ctl, Label).Text = desc & " " & bestcomsUnits
                .Font = ctlFont
                .FlatStyle = FlatStyle.System
                ' Tab indexes 4(r-1) to 4(r-1)+3 run across each row before the next one; row 3
                ' uses 8 to 11.
                .TabIndex = 4 * (ctlIndex - 1)
                .Width = 200
                .Height = CInt(h)
                .Left = CHECKBOX_LEFT
                ' Row r sits at (r-1) times the row spacing; with a spacing of 24, row 3 is at 48.
                .Top = ((ctlIndex - 1) * CONTROL_Y_OFFSET) + CONTROL_TOP_OFFSET 'Creates vertical listing of controls.
            End With
            Return ctl
        End Function

        Private Function GetNewLowerThreshCtl(ByVal ctlIndex As Integer, ByRef settings As Settings_Collection) As TextBox
            Dim ctl As TextBox = New TextBox
            Dim ctlFont As System.Drawing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8, FontStyle.Regular)

            With ctl
                ' The Tag "LVT,n" names the setting for this box. Row r's lower threshold is key
                ' (r-1)*10+2, so row 2 uses LVT,12.
                .Tag = _LEVELTRIG_TABLE & "," & CType(((ctlIndex - 1) * _LEVELTRIG_INDEX_OFFSET) + 2, String)
                .Font = ctlFont
                .TabIndex = 4 * (ctlIndex - 1) + 1
                .TextAlign = HorizontalAlignment.Center
                .Width = 72
                .Height = 20
                .Left = _LOWER_THRESH_LEFT
                .Top = ((ctlIndex - 1) * CONTROL_Y_OFFSET) + CONTROL_TOP_OFFSET 'Creates vertical listing of controls.
            End With
            Return ctl
        End Function

        Private Function GetNewUpperThreshCtl(ByVal ctlIndex As Integer, ByRef settings As Settings_Collection) As TextBox
            Dim ctl As TextBox = New TextBox
            Dim ctlFont As System.Drawing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8, FontStyle.Regular)

            With ctl
                ' The upper threshold key is (r-1)*10+3; row 2 uses LVT,13.
                .Tag = _LEVELTRIG_TABLE & "," & CType(((ctlIndex - 1) * _LEVELTRIG_INDEX_OFFSET) + 3, String)
                .Font = ctlFont
                .TabIndex = 4 * (ctlIndex - 1) + 2
                .TextAlign = HorizontalAlignment.Center
                .Width = 72
                .Height = 20
                .Left = _UPPER_THRESH_LEFT
                .Top = ((ctlIndex - 1) * CONTROL_Y_OFFSET) + CONTROL_TOP_OFFSET 'Creates vertical listing of controls.
            End With
            Return ctl
        End Function

        Private Function GetNewLevelTrigEnableCtl(ByVal ctlIndex As Integer, ByRef settings As Settings_Collection) As ComboBox
            Dim ctl As CustomComboBox = New CustomComboBox
            Dim ctlFont As System.Drawing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8, FontStyle.Regular)

            With ctl
                ' The enable combo key is (r-1)*10+1; row 2 uses LVT,11.
                .Tag = _LEVELTRIG_TABLE & "," & CType(((ctlIndex - 1) * _LEVELTRIG_INDEX_OFFSET) + 1, String)
                .Font = ctlFont
                .TabIndex = 4 * (ctlIndex - 1) + 3
                .Width = 140
                .Height = 21
                .Left = _LEVEL_TRIG_ENABLE_LEFT
                .Top = ((ctlIndex - 1) * CONTROL_Y_OFFSET) + CONTROL_TOP_OFFSET 'Creates vertical listing of controls.
                .DropDownStyle = ComboBoxStyle.DropDownList
                .Items.Add(MLString.ml_string(1926, "No Trigger"))
                .Items.Add(MLString.ml_string(1927, "Trigger @ Upper"))
                .Items.Add(MLString.ml_string(1928, "Trigger @ Lower"))
                .Items.Add(MLString.ml_string(1929, "Trigger @ Upper/Lower"))
                ' InStr returns 0 when the UI culture name has no "en", and in that case the
                ' drop-down is widened to 180.
                If InStr(System.Threading.Thread.CurrentThread.CurrentUICulture.Name, "en") = 0 Then
                    .DropDownWidth = 180
                End If
                ' Opts this combo in to the refreshed-index mark that
                ' ComboBox_SelectedIndexChanged checks before sending.
                .SelectedIndexRefreshedEnable = True
            End With
            Return ctl
        End Function
    End Class

    ''' <summary>
    ''' Adds trending duration state, the report text and the combo list fillers to the slot logic.
    ''' Its slots use offset 14, so slot 0 is DLG key 14.
    ''' </summary>
    Public Class TrendParameters
        Inherits LogParameters

        Public Const DOWNLOADING_REPORT_MESSAGE As String = "Downloading Trending Report, Please Wait... (This May Take Up To Several Minutes)"

        Public Const TREND_TABLE As String = "TrendParamSelection"
        Public Const MAX_DAYS As Integer = 31
        Public Const MAX_HOURS As Integer = 23
        Public Const MIN_HOURS As Integer = 1
        Public Const MAX_MINUTES As Integer = 59
        Public Const MAX_SECONDS As Integer = 59
        Public Const RATE_FORMAT As String = "#,##0.0"
        Public Const DAY_FACTOR As Integer = 86400
        Public Const HOUR_FACTOR As Integer = 3600
        Public Const MINUTE_FACTOR As Integer = 60
        ''' <summary>
        ''' The duration in seconds divided by 1200 gives the sample interval, and
        ''' UpdateTrendingDuration multiplies by 1200 to go back.
        ''' </summary>
        Public Const RATE_FACTOR As Integer = 1200
        ''' <summary>
        ''' The DLG key of the trending sample interval setting, read and written by the duration
        ''' and rate methods.
        ''' </summary>
        Public Const RATE_INDEX As Integer = 101
        Private Const _NUM_OF_CTLS_PER_PARAM As Integer = 1

        ''' <summary>
        ''' The DLG keys of the six trend slots, which ReadAllTrendingParams reads back.
        ''' </summary>
        Enum Index
            Param1 = 14
            Param2 = 15
            Param3 = 16
            Param4 = 17
            Param5 = 18
            Param6 = 19
        End Enum

        Dim _days As Integer
        Public Property Days() As Integer
            Get
                Return _days
            End Get
            Set(ByVal value As Integer)
                _days = value
            End Set
        End Property
        Dim _hours As Integer
        Public Property Hours As Integer
            Get
                Return _hours
            End Get
            Set(ByVal value As Integer)
                _hours = value
            End Set
        End Property
        Dim _minutes As Integer
        Public Property Minutes As Integer
            Get
                Return _minutes
            End Get
            Set(ByVal value As Integer)
                _minutes = value
            End Set
        End Property
        Dim _seconds As Integer
        Public Property Seconds As Integer
            Get
                Return _seconds
            End Get
            Set(ByVal value As Integer)
                _seconds = value
            End Set
        End Property
        Dim _report As String
        Public Property Report As String
            Get
                Return _report
            End Get
            Set(ByVal value As String)
                _report = value
            End Set
        End Property
        Dim _downloadComplete As Boolean
        Public Property DownloadComplete As Boolean
            Get
                Return _downloadComplete
            End Get
            Set(ByVal value As Boolean)
                _downloadComplete = value
            End Set
        End Property
        Dim _refreshingDurationControls As Boolean
        ''' <summary>
        ''' True while RefreshTrendingDurationControls assigns the combos. UpdateTrendingSampleRate
        ''' then skips writing the rate.
        ''' </summary>
        Public Property RefreshingDurationControls As Boolean
            Get
                Return _refreshingDurationControls
            End Get
            Set(ByVal value As Boolean)
                _refreshingDurationControls = value
            End Set
        End Property

        ''' <summary>
        ''' Builds one trending checkbox, labelled with its description and braced unit and tagged
        ''' with its TrendParamSelection key. Its check state comes from the stored slot settings
        ''' through DatabaseIndexOffset, so that offset has to be set first.
        ''' </summary>
        Private Function GetNewTrendParamCtl(ByVal ctlIndex As Integer, ByRef settings As Settings_Collection) As CheckBox
            Dim h As String = MLString.ml_string(2221, "16")
            Dim ctl As CustomCheckBox = New CustomCheckBox
            Dim ctlFont As System.Drawing.Font = New System.Drawing.Font("Lucida Sans Unicode", 8, FontStyle.Regular)
            Dim bestcomsUnits As String = settings(TREND_TABLE)(ctlIndex.ToString).BestcomsUnit
            Dim desc As String = AppUtils.AppSettingsUtils.GetDescription(TREND_TABLE, ctlIndex.ToString)

            If bestcomsUnits <> "none" And bestcomsUnits <> "" Then
                bestcomsUnits = "{" & bestcomsUnits & "}"
            Else
                bestcomsUnits = ""
            End If

            With ctl
                .Text = desc & " " & bestcomsUnits
                .Tag = "SystemTrendParams|TrendParamSelection," & CType(ctlIndex, String)
                .Font = ctlFont
                .FlatStyle = FlatStyle.System
                .TabIndex = 1 * (ctlIndex - 1)
                .Width = 224
                .Height = CInt(h)
                .Left = CHECKBOX_LEFT
                .Top = ((ctlIndex - 1) * CONTROL_Y_OFFSET) + CONTROL_TOP_OFFSET 'Creates vertical listing of controls.
                .CheckedValueRefreshedEnable = True
            End With

            InitParamValue(ctlIndex, ctl, settings)
            Return ctl
        End Function

        ''' <summary>
        ''' Sets the offset to 14 so trending slots map onto TrendParameters.Index keys.
        ''' </summary>
        Overloads Sub AddControls(ByRef Container As Panel, ByRef settings As Settings_Collection)
            Dim count As Integer
            Dim idx As Integer
            count = settings(TREND_TABLE).Count

            'Tranform items collection into desired ctl set
            DatabaseIndexOffset = 14
            For idx = 1 To count
            Next idx
        End Sub

        Public Overloads Sub UpdateControls(ByRef Container As Panel, ByRef settings As Settings_Collection)
            Dim count As Integer
            Dim idx As Integer
            count = settings(TREND_TABLE).Count

            'Tranform items collection into desired ctl set
            DatabaseIndexOffset = 14
            For idx = 1 To count
                If Not BuildInfo.CCCheckOk(AppUtils.Settings("FIRMWARE")(CType(2, String)).Current, settings(TREND_TABLE)(CType((idx + 1), String)).CCField) Then
                End If
            Next idx

        End Sub

        ''' <summary>
        ''' Fills 0 to 31, so an item's index equals its value, then selects the stored Days. A
        ''' stored value outside that range makes the SelectedIndex assignment throw.
        ''' </summary>
        Sub InitDays(ByRef list As ComboBox)
            Dim theValue As Integer = _days
            Dim i As Integer
            list.Items.Clear()
            For i = 0 To MAX_DAYS
                list.Items.Add(i)
            Next
            list.SelectedIndex = theValue
        End Sub

        ''' <summary>
        ''' Fills 0 to 23 and selects the stored Hours in the same way.
        ''' </summary>
        Sub InitHours(ByRef list As ComboBox)
            Dim theValue As Integer = _hours
            Dim i As Integer
            list.Items.Clear()
            For i = 0 To MAX_HOURS
                list.Items.Add(i)
            Next
            list.SelectedIndex = theValue
        End Sub

        ''' <summary>
        ''' Lists only the even minutes 0 to 58, which is 30 items, so the index is Minutes
        ''' integer-divided by 2. For example, 31 minutes selects the 30 entry.
        ''' </summary>
        Sub InitMinutes(ByRef list As ComboBox)
            Dim theValue As Integer = _minutes
            Dim i As Integer
            list.Items.Clear()
            For i = 0 To MAX_MINUTES
                Dim even As Integer = CType(i Mod 2, Integer)
                If even = CType(0, Integer) Then
                    list.Items.Add(i)
                End If
            Next
            list.SelectedIndex = theValue \ 2
        End Sub

        ''' <summary>
        ''' Same pattern for 0 to 59 seconds, on a late-bound list object.
        ''' </summary>
        Sub InitSeconds(ByRef list As Object)
            Dim theValue As Integer = _seconds
            Dim i As Integer
            list.Items.Clear()
            For i = 0 To MAX_SECONDS
                list.Items.Add(i)
            Next
            list.SelectedIndex = theValue

        End Sub

        ''' <summary>
        ''' Stores the report trimmed; GetTrendingText later splits it on CR.
        ''' </summary>
        Public Sub ParseDataReport(ByVal data As String)
            _report = data.Trim
        End Sub
    End Class

#End Region

#Region "Misc."

#Region "Get name of ssTrigSource"

    ''' <summary>
    ''' These delegates let the combo box helpers below re-run themselves on the control's UI
    ''' thread.
    ''' </summary>
    Public Delegate Sub SetSelectedIndexCallBack(ByRef ctl As CustomComboBox, ByVal index As Integer)
    Public Delegate Sub AddToComboBoxCallBack(ByRef ctl As CustomComboBox, ByVal sampleRate As String)
    Public Delegate Sub ClearComboBoxCallback(ByRef ctl As CustomComboBox)


#End Region


    ''' <summary>
    ''' Splits a summary reply at the record list title. Text before the title becomes
    ''' ReportSummary, text after the title and its CRLF becomes RecordList, and the matching
    ''' language is noted for GetText. Titles are tried in English, then French, then from the
    ''' resources. If none is found, the whole text becomes the summary and the list is empty.
    ''' </summary>
    Public Sub ParseDataReportSummary(ByVal p_Data As String)

        ' Strips "RR" with CRLF and '>' characters, then converts device characters to Unicode
        ' before searching.
        Dim strData As String = p_Data.Replace(UCase("rr" & vbCrLf), "").Replace(">", "").Trim

        Dim v As String = AppUtils.ConvertDeviceStringToUnicode(strData)
        Dim objCulture As CultureInfo = Thread.CurrentThread.CurrentUICulture
        If InStr(v, RECORD_LIST_TITLE) Then
            Dim titleNdx As Integer = v.IndexOf(RECORD_LIST_TITLE)
            ' For example, a title at position 40 with length 57 puts the list start at 99,
            ' skipping the title and the CRLF after it.
            Dim startNdx As Integer = titleNdx + RECORD_LIST_TITLE.Length() + vbCrLf.Length

            _ReportSummary = v.Substring(0, titleNdx).Trim
            _RecordList = GetRecordList(v.Substring(startNdx))
            datalogLang = DataLogReportLang.English
        ElseIf InStr(v, RECORD_LIST_TITLE_FR) Then
            Dim titleNdx As Integer = v.IndexOf(RECORD_LIST_TITLE_FR)
            Dim startNdx As Integer = titleNdx + RECORD_LIST_TITLE_FR.Length() + vbCrLf.Length

            _ReportSummary = v.Substring(0, titleNdx).Trim
            _RecordList = GetRecordList(v.Substring(startNdx))
            datalogLang = DataLogReportLang.French
        ElseIf InStr(v, AppUtils.AppSettingsUtils.DBStringRes.GetString("DLGTest-1", objCulture)) Then
            ' The resource title is cached in RECORD_LIST_TITLE_RUS so GetText can print it.
            RECORD_LIST_TITLE_RUS = AppUtils.AppSettingsUtils.DBStringRes.GetString("DLGTest-1", objCulture)
            Dim titleNdx As Integer = v.IndexOf(RECORD_LIST_TITLE_RUS)
            Dim startNdx As Integer = titleNdx + RECORD_LIST_TITLE_RUS.Length() + vbCrLf.Length

            _ReportSummary = v.Substring(0, titleNdx).Trim
            _RecordList = GetRecordList(v.Substring(startNdx))
            datalogLang = DataLogReportLang.Russian
        Else
            Dim list() As String = {}
            _ReportSummary = v
            _RecordList = list
        End If
    End Sub

    ''' <summary>
    ''' Keeps the whole reply, minus the upper-case command and prompts, as SelRecordSummary. It
    ''' then scans each CR-separated line containing ": " and assigns known labels to the SelRecord
    ''' fields. Unknown labels are ignored, and fields not found keep their previous values.
    ''' </summary>
    Public Function ParseDataNRecordInfo(ByVal command As String, ByVal p_Data As String) As String
        Dim lines() As String
        Dim delim() As Char = {Chr(13)}
        Dim str As String
        Dim i As Integer
        Dim v As String = ""

        'Get Entire Summary
        _SelRecordSummary = p_Data.Replace(UCase(command), "").Replace(">", "").Trim

        str = p_Data.Replace(RECORD_TITLE, "")

        Dim param As String = ""
        Dim value As String = ""
        Dim ndx, len As Integer
        Dim ssSEP As String = ": "

        lines = str.Split(delim)
        For i = 0 To lines.Length() - 1
            If InStr(lines(i), ssSEP) Then
                ' For example, "TRIGGER SOURCE      : Manual" has ": " at 20, so ndx is 22, the
                ' label is the first 21 characters including the colon, and the value is "Manual".
                ndx = lines(i).IndexOf(ssSEP) + ssSEP.Length
                len = lines(i).Length - ndx

                ' The label keeps its colon so it can match the ss texts as they stand.
                param = lines(i).Substring(0, ndx - 1).Trim
                value = lines(i).Substring(ndx, len).Trim

                If param = ssTRIG_SOURCE Then
                    _SelRecordTrigSource = value

                ElseIf param = ssSAMPLE_DELTA Then
                    'NOTE: Must filter out units.
                    _SelRecordSampleRate = value.Replace(ssSAMPLE_DELTA_UNITS, "")

                ElseIf param = ssNUM_OF_PARAMS Then
                    _SelRecordNumOfParams = value

                ElseIf param = ssPRETRIG_PNTS Then
                    _SelRecordPreTrigPnts = value

                ElseIf param = ssPOSTTRIG_PNTS Then
                    _SelRecordPostTrigPnts = value

                ElseIf param = ssTOTAL_PNTS Then
                    _SelRecordTotalPnts = value

                End If
            End If
        Next

        Return v
    End Function


    ''' <summary>
    ''' Splits on CR and removes LF, so "a", CRLF, "b" gives "a" and "b". A trailing CRLF leaves a
    ''' final empty entry.
    ''' </summary>
    Public Shared Function GetRecordList(ByVal recordList As String) As String()
        Dim records() As String
        Dim delim() As Char = {Chr(13)}
        Dim i As Integer

        records = recordList.Split(delim)
        For i = 0 To records.Length() - 1
            records(i) = records(i).Replace(vbLf, "")
        Next

        Return records
    End Function


    ''' <summary>
    ''' Sets every selected-record field except the summary text to "---".
    ''' </summary>
    Public Sub ClearSelectedRecordInfo()
        _SelRecordTrigSource = UNKNOWN_VALUE
        _SelRecordPreTrigPnts = UNKNOWN_VALUE
        _SelRecordPostTrigPnts = UNKNOWN_VALUE
        _SelRecordTotalPnts = UNKNOWN_VALUE
        _SelRecordSampleRate = UNKNOWN_VALUE
        _SelRecordNumOfParams = UNKNOWN_VALUE
    End Sub

    ''' <summary>
    ''' Builds "rr-" plus the record number, with "," and the count appended when a count was asked
    ''' for and IsNumeric accepts the typed text, which is appended as entered. A cancelled or blank
    ''' input box returns empty text, which fails IsNumeric, so the plain form is used.
    ''' </summary>
    Public Shared Function GetNRecordCommand(ByVal p_SelectedRecord As Integer, Optional ByVal p_AskForNumOfLines As Boolean = False) As String
        Dim command As String = ""
        Dim strNumOfPoints As String = ""

        If p_AskForNumOfLines Then

            strNumOfPoints = InputBox(MLString.ml_string(1944, "How many points do you want to display?"), MLString.ml_string(1945, "Number of Data Log Points To Display"))

        End If

        If IsNumeric(strNumOfPoints) Then
            command = DataCommands.GET_N_RECORD & CType(p_SelectedRecord, String) & "," & strNumOfPoints
        Else
            command = DataCommands.GET_N_RECORD & CType(p_SelectedRecord, String)
        End If

        Return command
    End Function

    ''' <summary>
    ''' Rebuilds the interval list with 2500 entries, entry i being i times the current step: 4.166,
    ''' 8.332 and so on at 60 Hz, or 5.000, 10.000 at 50 Hz. value is 1-based, so 3 selects the
    ''' third entry and anything below 1 selects the first.
    ''' </summary>
    Public Sub LoadSampleIntervalList(ByVal sender As Object, ByVal value As Integer)
        Dim i As Integer
        Dim list As CustomComboBox = CType(sender, CustomComboBox)
        ' Every list change goes through the marshalling helpers, so the list can be rebuilt from
        ' a worker thread.
        ClearComboBox(list)
        For i = 1 To MAX_SAMPLE_SCALE
            AddToComboBox(list, Format(i * _SampleRate, SAMPLE_INTERVAL_FORMAT))
        Next

        If list.SelectedIndexRefreshedEnable Then
            'Set SelectedIndexRefreshed to true to deal with circumstance where the control has been refreshed from the database, 
            'but the user may not have clicked on the cbx, thereby if Send Data is pressed without clicking on the cbx it will send 
            'unchanged data to the target.
            list.SelectedIndexRefreshed = True
        End If

        If value >= 1 Then
            SetSelectedIndex(list, value - 1)
        Else
            SetSelectedIndex(list, 0)
        End If
    End Sub

    ''' <summary>
    ''' When called off the UI thread, it re-invokes itself through Control.Invoke, which blocks
    ''' until the UI thread has run it; that call then takes the direct branch.
    ''' </summary>
    Public Sub SetSelectedIndex(ByRef ctl As CustomComboBox, ByVal index As Integer)
        If ctl.InvokeRequired Then
            Dim d As New SetSelectedIndexCallBack(AddressOf SetSelectedIndex)
            ctl.Invoke(d, New Object() {ctl, index})
        Else
            CType(ctl, ComboBox).SelectedIndex = index
        End If
    End Sub

    ''' <summary>
    ''' Adds one formatted entry, marshalled to the UI thread the same way as SetSelectedIndex.
    ''' </summary>
    Public Sub AddToComboBox(ByRef ctl As CustomComboBox, ByVal sampleRate As String)
        If ctl.InvokeRequired Then
            Dim d As New AddToComboBoxCallBack(AddressOf AddToComboBox)
            ctl.Invoke(d, New Object() {ctl, sampleRate})
        Else
            CType(ctl, ComboBox).Items.Add(sampleRate)
        End If
    End Sub

    ''' <summary>
    ''' Empties the list, marshalled to the UI thread the same way.
    ''' </summary>
    Public Sub ClearComboBox(ByRef ctl As CustomComboBox)
        If ctl.InvokeRequired Then
            Dim d As New ClearComboBoxCallback(AddressOf ClearComboBox)
            ctl.Invoke(d, New Object() {ctl})
        Else
            CType(ctl, ComboBox).Items.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Derives setup durations from a sample interval in milliseconds and a pre-trigger count. A
    ''' non-numeric count or one outside 0 to 599 zeroes all four values. For example, 50 ms and 100
    ''' points give a pre duration of 5.000 s, 500 post points, 25.000 s post and 30.000 s total.
    ''' </summary>
    Public Sub UpdateSetup(ByVal p_SampleInterval, ByVal p_PreTrigPoints)
        Dim preTrigNum As Integer
        Dim sampleInterval As Double

        'Exit sub and reset text if the sample interval is not numeric.
        If IsNumeric(p_PreTrigPoints) Then
            preTrigNum = CType(p_PreTrigPoints, Integer)
            ' The parameters are untyped, so CType and CDbl convert at run time, and a non-numeric
            ' interval throws here.
            sampleInterval = CDbl(p_SampleInterval) / 1000 'ms -> s
            If preTrigNum < 0 Or preTrigNum >= MAX_TRIG_POINTS Then
                ClearSetupData()
            Else
                _PreTrigDuration = Format(preTrigNum * sampleInterval, DURATION_FORMAT)
                _PostTrigPoints = Format(MAX_TRIG_POINTS - preTrigNum, POINTS_FORMAT)
                ' Reads back the formatted points; with at most 600 they carry no group separator.
                _PostTrigDuration = Format(CType(_PostTrigPoints, Integer) * sampleInterval, DURATION_FORMAT)
                _TotalDuration = Format(CType(_PreTrigDuration, Double) + CType(_PostTrigDuration, Double), DURATION_FORMAT)
            End If
        Else
            ClearSetupData()
        End If
    End Sub

#Region "Report Info"
    'REPORT INFO-------------------------
    'RECORD_LIST_TITLE (is found in resource file: e.g. "-LOG-   -POINTS- ---DATE---  ----TIME--- --RECORD TYPE--")
    'RECORD LIST ARRAY (This is the list of logs.): 
    '      
    ':1 000008 07/27/07 12:27:11.18 Bus/Line Voltage Loss
    ':2 000010 07/27/07 12:27:12.36 Manual
    '      
    'There will be times when the array cannot be returned.  A list of error messages is defined below:
    '#FILESYSTEM - The file system is currently unavailable.
    '#NO_FILES - No files are present on the system.

    Private _ReportSummary As String
    ''' <summary>
    ''' ParseDataReportSummary fills this list; GetText reads it for REPORT.
    ''' </summary>
    Private _RecordList() As String

#End Region

    'SUMMARY INFO----------------------
    Private _SelRecordTrigSource As String
    Private _SelRecordPreTrigPnts As String
    Private _SelRecordPostTrigPnts As String
    Private _SelRecordTotalPnts As String
    Private _SelRecordSampleRate As String
    Private _SelRecordNumOfParams As String

    ''' <summary>
    ''' The whole selected-record reply text, which GetText prints for RECORD.
    ''' </summary>
    Private _SelRecordSummary As String

    Private _Command As String

    ''' <summary>
    ''' Starts at the 60 Hz step until Frequency is set.
    ''' </summary>
    Private _SampleRate As Single = SAMPLE_RATE_60
    Private _Frequency As Double = FREQ_60

    'Added for setting the sample rate increment for the sample interval control.
    Property Frequency() As Double
        Get
            Return _Frequency
        End Get
        Set(ByVal value As Double)
            ' Setting the frequency also picks the interval step; only exactly 50 selects the 50
            ' Hz step.
            _Frequency = value
            SetSampleRate()
        End Set
    End Property

    Private Sub SetSampleRate()
        If _Frequency = FREQ_50 Then
            _SampleRate = SAMPLE_RATE_50
        Else
            _SampleRate = SAMPLE_RATE_60
        End If
    End Sub

#Region "Properties"

#Region "Level Trigger"
    ''' <summary>
    ''' Maintains a list of buffers, each buffer containing a list of trigger level settings.
    ''' </summary>
    ''' <remarks></remarks>
    Public WithEvents LevelTrig As LogParameters = New LogParameters
#End Region
#Region "Trending"
    ''' <summary>
    ''' Declared WithEvents so TrendSelectionsRemainingChanged_Handler is attached to its
    ''' SelectionsRemainingChanged event.
    ''' </summary>
    Public WithEvents Trending As TrendParameters = New TrendParameters
#End Region
    ''' <summary>
    ''' Maintains a list of buffers, each buffer containing a list of data log parameters settings.
    ''' </summary>
    ''' <remarks></remarks>
    Public WithEvents LogSel As LogParameters = New LogParameters

#Region "Setup Triggering"

    ''' <summary>
    ''' UpdateSetup writes this and the other three setup values as formatted text; ClearSetupData
    ''' resets them.
    ''' </summary>
    Dim _PreTrigDuration As String
    Public Property PreTrigDuration() As String
        Get
            Return _PreTrigDuration
        End Get
        Set(ByVal Value As String)
            _PreTrigDuration = Value
        End Set
    End Property

    Dim _PostTrigDuration As String
    Public Property PostTrigDuration() As String
        Get
            Return _PostTrigDuration
        End Get
        Set(ByVal Value As String)
            _PostTrigDuration = Value
        End Set
    End Property

    Dim _PostTrigPoints As String
    Public Property PostTrigPoints() As String
        Get
            Return _PostTrigPoints
        End Get
        Set(ByVal Value As String)
            _PostTrigPoints = Value
        End Set
    End Property

    Dim _TotalDuration As String
    Public Property TotalDuration() As String
        Get
            Return _TotalDuration
        End Get
        Set(ByVal Value As String)
            _TotalDuration = Value
        End Set
    End Property

#End Region

#Region "Summarys Screen Triggers"

    ''' <summary>
    ''' ParseDataNRecordInfo fills these selected-record fields from matching labels, and
    ''' ClearSelectedRecordInfo resets them.
    ''' </summary>
    Public Property SelRecordTrigSource() As String
        Get
            Return _SelRecordTrigSource
        End Get
        Set(ByVal Value As String)
            _SelRecordTrigSource = Value
        End Set
    End Property

    Public Property SelRecordPreTrigPoints() As String
        Get
            Return _SelRecordPreTrigPnts
        End Get
        Set(ByVal Value As String)
            _SelRecordPreTrigPnts = Value
        End Set
    End Property

    Public Property SelRecordPostTrigPoints() As String
        Get
            Return _SelRecordPostTrigPnts
        End Get
        Set(ByVal Value As String)
            _SelRecordPostTrigPnts = Value
        End Set
    End Property

    Public Property SelRecordTotalPoints() As String
        Get
            Return _SelRecordTotalPnts
        End Get
        Set(ByVal Value As String)
            _SelRecordTotalPnts = Value
        End Set
    End Property

    Public Property SelRecordSampleRate() As String
        Get
            Return _SelRecordSampleRate
        End Get
        Set(ByVal Value As String)
            _SelRecordSampleRate = Value
        End Set
    End Property

    Public Property SelRecordNumOfParams() As String
        Get
            Return _SelRecordNumOfParams
        End Get
        Set(ByVal Value As String)
            _SelRecordNumOfParams = Value
        End Set
    End Property

#End Region

#Region "Selected Record Log"
    ''' <summary>
    ''' Represents the singular integer value of currently selected record. A value of -1 means no record is selected.
    ''' </summary>
    ''' <remarks></remarks>
    Dim _SelRecord As Integer
    ''' <summary>
    ''' UpdateSelectedRecordInfo treats any value of zero or less as no selection and clears the
    ''' record fields.
    ''' </summary>
    Public Property SelRecord() As Integer
        Get
            Return _SelRecord
        End Get
        Set(ByVal Value As Integer)
            _SelRecord = Value
        End Set
    End Property
#End Region

#Region "Report Summary Info"
    ''' <summary>
    ''' The complete ascii string of all report information (not including the record list, which is an array).
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property ReportSummary() As String
        Get
            Return _ReportSummary
        End Get
    End Property

    Public Property SelRecordSummary() As String
        Get
            Return _SelRecordSummary
        End Get
        Set(ByVal Value As String)
            _SelRecordSummary = Value
        End Set
    End Property

    Public ReadOnly Property RecordList() As String()
        Get
            Return _RecordList
        End Get
    End Property

    Public Property Command() As String
        Get
            Return _Command
        End Get
        Set(ByVal Value As String)
            _Command = Value
        End Set
    End Property

#End Region

#End Region

#End Region

End Class '--- End AppDataLog ---

' Shows and edits a device's real-time clock: the date order, 12- or 24-hour time, the daylight
' savings flag, and the current date and time. On load the dialog fills in defaults. When no
' connection is open it disables the device-only controls and a timer keeps showing the PC clock.
' When connected, choosing the Device option reads the display formats, date and time with text
' commands, converts them into the PC's date order and the dialog's time formats, and refreshes
' the controls. Update Device formats the control values the way the device expects and sends the
' formats, date and time in that order, stopping at the first failure. All of these paths share
' _values, and GENERAL_ERROR marks a failed exchange.
Imports DECSLibrary

Public Class RealTimeClockSetupForm
    'Commands from DECS
    Structure Commands
        ''' <summary>
        ''' A command name sent alone reads a value; sent as "name=value" it sets that value, and a
        ''' successful set reply echoes the name in upper case.
        ''' </summary>
        Dim Count As Integer
        Const DISPLAY_FORMATS As String = "sg-clk"
        Const DEVICE_TIME As String = "rg-time"
        Const DEVICE_DATE As String = "rg-date"
    End Structure

    'Date display formats
    Structure DateFormats
        Dim Count As Integer
        ''' <summary>
        ''' The two pattern constants are display formats for the date control, while D and M are
        ''' the device's codes for day-first and month-first order.
        ''' </summary>
        Const MM_dd_yy As String = "MM/dd/yy"
        Const dd_MM_yy As String = "dd-MM-yy"
        Const DEVICE_SETUP_DAY As String = "D"
        Const DEVICE_SETUP_MONTH As String = "M"
    End Structure

    'Time display formats
    Structure TimeFormats
        Dim Count As Integer
        ''' <summary>
        ''' HOUR_12_DEVICE is the form used to exchange 12-hour times with the device; with the
        ''' invariant culture, 15:45:20 becomes "03:45P20". The codes 12 and 24 are the device's
        ''' time-format values.
        ''' </summary>
        Const HOUR_12 As String = "hh:mm:ss tt"       '12-Hour
        Const HOUR_12_DEVICE As String = "hh:mmtss"  'Device Setup
        Const HOUR_24 As String = "HH:mm:ss"         '24-Hour
        Const DEVICE_SETUP_12 As String = "12"
        Const DEVICE_SETUP_24 As String = "24"
    End Structure

    'Daylight Savings Time values
    Enum DaylightSavingsTimeValues
        ''' <summary>
        ''' The numeric values 0 and 1 are the ones sent to and read from the device, and they match
        ''' CheckState.Unchecked and CheckState.Checked.
        ''' </summary>
        NotSelected
        Selected
    End Enum

    'Structure for the Real-Time Clock information
    Structure RealTimeClockInfo
        ''' <summary>
        ''' DateFormat holds the device code D or M and TimeFormat holds 12 or 24. DateValue and
        ''' TimeValue hold the date and time as text, converted wherever they are shown or sent.
        ''' </summary>
        Dim DateFormat As String
        Dim TimeFormat As String
        Dim DaylightSavingsTime As DaylightSavingsTimeValues
        Dim DateValue As String
        Dim TimeValue As String
    End Structure

    ' Constants
    ' Private values
    Private _values As RealTimeClockInfo = New RealTimeClockInfo
    ''' <summary>
    ''' Returned by the read and send functions in place of the device reply to signal that the user
    ''' has already been told of a failure.
    ''' </summary>
    Public Const GENERAL_ERROR As String = "ERROR"

#Region "Constructor"
    Public Sub New()
        InitializeComponent()
        ' The handler is removed in the Disposed handler, so a later language change does not call
        ' into a disposed form.
        AddHandler MLRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

    End Sub

    Private Sub RealTimeClockSetupForm_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler MLRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub
#End Region

    Private Sub uiClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiClose.Click

        Me.Close()

    End Sub


    ' Symbol Loading Form Loader
    Private Sub RealTimeClockSetupForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' InitData runs first so that RefreshControls has values to show when the dialog is
        ' offline.
        InitData()
        If Not AppUtils.Comm.IsConnected Then
            DisableControls()
            RefreshControls()

            ' Checking the PC option lets Timer_Tick keep overwriting the date and time controls
            ' with the PC clock.
            uiDisplayPC.Checked = True
        Else
            ' Checking this fires uiDisplayDevice_CheckedChanged, which reads the device's clock
            ' into the controls.
            uiDisplayDevice.Checked = True
        End If

    End Sub

    ' Initialize data to default values
    Private Sub InitData()
        ' The defaults are MM/dd/yy, 12-hour time and no daylight savings, with the values taken
        ' from the current PC time.
        uiDateFormat_M_d_y.Checked = True
        _values.DateValue = Format(Now(), DateFormats.MM_dd_yy)

        uiTimeFormat_12.Checked = True
        _values.TimeValue = Format(Now(), TimeFormats.HOUR_12)

        _values.DaylightSavingsTime = DaylightSavingsTimeValues.NotSelected
    End Sub

    'Get the date and time from the PC
    Private Sub SyncDataWithSystemClock()
        ' Now and TimeOfDay are stored as strings using the current culture, and Timer_Tick parses
        ' them back with the same culture.
        _values.DateValue = Now()
        _values.TimeValue = TimeOfDay()
    End Sub

    'Disable fields that are not xferable to device
    Private Sub DisableControls()
        ' Only the PC display stays available, because these controls need a device connection.
        uiDaylightSavingsTime.Enabled = False
        uiSendToDevice.Enabled = False
        uiDisplayDevice.Enabled = False
    End Sub

    Private Sub RefreshControls()

        Try
            ' Both values are strings converted to dates here; a value that does not parse is
            ' caught below and the controls keep what they showed.
            uiDate.Value = _values.DateValue
            uiTime.Value = DateTime.Parse(_values.TimeValue)

            'DateFormat
            If _values.DateFormat = DateFormats.DEVICE_SETUP_DAY Then
                uiDateFormat_d_M_y.Checked = True
                uiDate.CustomFormat = DateFormats.dd_MM_yy
            Else
                uiDateFormat_M_d_y.Checked = True
                uiDate.CustomFormat = DateFormats.MM_dd_yy
            End If

            'TimeFormat
            If _values.TimeFormat = TimeFormats.DEVICE_SETUP_24 Then
                uiTimeFormat_24.Checked = True
                uiTime.CustomFormat = TimeFormats.HOUR_24
            Else
                uiTimeFormat_12.Checked = True
                uiTime.CustomFormat = TimeFormats.HOUR_12         '12-Hour (no Device Setup format available)
            End If

            ' The enum converts to Boolean, so NotSelected (0) is False and Selected (1) is True.
            ' Setting the box raises its CheckedChanged handler, which writes the same value back.
            uiDaylightSavingsTime.Checked = _values.DaylightSavingsTime

        Catch ex As Exception

            ' Conversion errors are only logged; no message is shown to the user.
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace, "")

        End Try

    End Sub

    Private Sub GetInfoFromDevice()

        Dim deviceDisplayFormat As String
        Dim deviceDate As String
        Dim deviceTime As String

        ' All three reads run before any check. The format reply decides which pattern the date
        ' and time replies are checked against: for "D,12,1" the date must be day-first and the
        ' time in the A/P form.
        deviceDisplayFormat = GetDeviceDisplayFormats()
        deviceDate = GetDeviceDate(deviceDisplayFormat.StartsWith(DateFormats.DEVICE_SETUP_DAY))
        ' The commas around 12 match only the middle field, so a reply such as "M,12,0" selects
        ' 12-hour parsing.
        deviceTime = GetDeviceTime(deviceDisplayFormat.Contains("," & TimeFormats.DEVICE_SETUP_12 & ","))

        'Something went wrong, so don't continue. Error Message was already been displayed to User
        If deviceDisplayFormat = GENERAL_ERROR Then Exit Sub
        If deviceDate = GENERAL_ERROR Then Exit Sub
        If deviceTime = GENERAL_ERROR Then Exit Sub

        ' Now parse values
        Dim sp As String = ","
        ' A reply such as "D,12,1" splits into D, 12 and 1.
        Dim strfrags() As String = deviceDisplayFormat.Split(sp.ToCharArray)

        If strfrags.Length = 3 Then
            _values.DateFormat = strfrags(0)
            _values.TimeFormat = strfrags(1)

            ' The text "1" becomes Selected and "0" becomes NotSelected.
            _values.DaylightSavingsTime = CInt(strfrags(2))
        End If

        If _values.TimeFormat = TimeFormats.DEVICE_SETUP_12 Then
            ' The sixth character of a 12-hour reply is the A/P letter. For example, "03:45P20"
            ' becomes "03:45:20 PM", which is then parsed and stored as HOUR_12 text.
            Dim AMPM As String = deviceTime.Substring(5, 1)
            deviceTime = deviceTime.Remove(5, 1)
            deviceTime = deviceTime.Insert(5, ":")
            If AMPM = "A" Then
                deviceTime += " AM"
            ElseIf AMPM = "P" Then
                deviceTime += " PM"
            End If
            _values.TimeValue = Format(DateTime.Parse(deviceTime), TimeFormats.HOUR_12)

        ElseIf _values.TimeFormat = TimeFormats.DEVICE_SETUP_24 Then
            _values.TimeValue = Format(DateTime.Parse(deviceTime), TimeFormats.HOUR_24)
        End If

        Dim splitchars() As Char = New Char() {"-"c}
        Dim dateparts() As String

        'While connected, a 12:31:00 date causes the device to return it as 12.31.00
        'rather than 12/31/00 for MM_dd_yy or 31/12/00 for dd_MM_yy time. This messes up the format resulting in an error 
        'We never detected this when disconnected. So we need to verify the date before updating the set point.
        ' The device's date is "-" separated (GetDeviceDate checks it). It is put in the order of
        ' the PC's date format, which the controls read it with.
        Dim pcDateFormat As String = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern
        dateparts = deviceDate.Split(splitchars)
        ' Comparing the positions of M and d in the short date pattern tells whether the PC shows
        ' the month or the day first; "M/d/yyyy" is month-first.
        If pcDateFormat.IndexOf("M"c) < pcDateFormat.IndexOf("d"c) Then
            ' Month first: day and month are swapped for D, so "31-12-00" becomes "12/31/00".
            If _values.DateFormat = DateFormats.DEVICE_SETUP_DAY Then
                deviceDate = String.Format("{0}/{1}/{2}", dateparts(1), dateparts(0), dateparts(2))
                _values.DateValue = deviceDate
            ElseIf _values.DateFormat = DateFormats.DEVICE_SETUP_MONTH Then
                ' The device's order already matches the PC's, so the reply is stored unchanged. A
                ' DateFormat other than D or M leaves DateValue as it was.
                _values.DateValue = deviceDate
            End If
        Else
            ' Day first: the first two parts are swapped for M, so "12-31-00" becomes "31/12/00".
            If _values.DateFormat = DateFormats.DEVICE_SETUP_MONTH Then
                deviceDate = String.Format("{0}/{1}/{2}", dateparts(1), dateparts(0), dateparts(2))
                _values.DateValue = deviceDate
            ElseIf _values.DateFormat = DateFormats.DEVICE_SETUP_DAY Then
                _values.DateValue = deviceDate
            End If
        End If

        ' Pushes the converted values and the device's format choices into the controls.
        RefreshControls()


    End Sub

    Private Function GetDeviceDisplayFormats() As String
        Dim response As String = ""
        AppUtils.Comm.SendCommandGetResponse(Commands.DISPLAY_FORMATS, response, "> ", False, 0, -1, False, True)
        ' Any '>' is stripped and the text trimmed, so a valid reply such as "D,12,1" has exactly
        ' 6 characters.
        response = response.Replace(">", "").Trim

        ' Any other length is treated as a failed read; the user is told here, and
        ' GetInfoFromDevice stops when it sees GENERAL_ERROR.
        If response.Length <> 6 Then
            MessageBox.Show(ml_string(1618, "There was an error reading Display Formats from the device."), ml_string(1619, "Error Reading Display Format Info"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            AppUtils.FileIO.UpdateLog("ERROR Reading Device Real-Time Clock Display Format ==>  " & response, "")
            Return GENERAL_ERROR
        End If

        Return response

    End Function

    Private Function GetDeviceDate(ByVal dayFirst As Boolean) As String
        Dim response As String = ""

        ' The reply is only validated here; GetInfoFromDevice puts its parts in the PC's order.
        AppUtils.Comm.SendCommandGetResponse(Commands.DEVICE_DATE, response, "> ", False, 0, -1, False, True)
        response = response.Replace(">", "").Trim()

        ' The reply is checked in the order the device was told to use (day or month first), so a
        ' reply that does not parse as such a date counts as a read failure.
        If Not Date.TryParseExact(response, If(dayFirst, DateFormats.dd_MM_yy, "MM-dd-yy"), Nothing, Globalization.DateTimeStyles.None, Nothing) Then
            MessageBox.Show(ml_string(1598, "There was an error reading Date from the device."), ml_string(1621, "Error Reading Date Info"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            AppUtils.FileIO.UpdateLog("ERROR Reading Device Real-Time Clock Date ==>  " & response, "")
            response = GENERAL_ERROR
        End If

        Return response
    End Function

    Private Function GetDeviceTime(ByVal hours12 As Boolean) As String
        Dim response As String = ""

        ' The same '>' stripping and trimming as the other reads is applied before the check
        ' below.
        AppUtils.Comm.SendCommandGetResponse(Commands.DEVICE_TIME, response, "> ", False, 0, -1, False, True)
        response = response.Replace(">", "").Trim

        ' A 12-hour reply carries the A/P letter form that this dialog sends (HOUR_12_DEVICE). The
        ' letters are the device's, whatever the PC's AM/PM designators.
        If Not Date.TryParseExact(response, If(hours12, TimeFormats.HOUR_12_DEVICE, TimeFormats.HOUR_24), Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, Nothing) Then
            MessageBox.Show(ml_string(1624, "There was an error reading Time from the device."), ml_string(1623, "Error Reading Time Info"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            AppUtils.FileIO.UpdateLog("ERROR Reading Device Real-Time Clock Time ==>  " & response, "")
            response = GENERAL_ERROR
        End If

        Return response
    End Function

    Private Function SendInfoToDevice() As Boolean
        Dim retVal As Boolean = True
        Try

            Dim displayFormats As String
            Dim deviceDate As String
            Dim deviceTime As String

            ' The daylight savings value is sent as its number, so a day-first, 12-hour, DST-on
            ' setting is sent as "D,12,1".
            displayFormats = _values.DateFormat & "," & _values.TimeFormat & "," & CStr(CInt(_values.DaylightSavingsTime))

            deviceDate = ""
            deviceTime = ""
            ' Each value is formatted in the device's current order and stored back into _values
            ' before it is sent. A month-first date uses MM/dd/yy; any other code uses dd-MM-yy.
            SyncLock _values.DateValue
                If _values.DateFormat = DateFormats.DEVICE_SETUP_MONTH Then
                    _values.DateValue = Format(uiDate.Value, DateFormats.MM_dd_yy)
                Else
                    _values.DateValue = Format(uiDate.Value, DateFormats.dd_MM_yy)
                End If
                deviceDate = _values.DateValue
            End SyncLock

            SyncLock _values.TimeValue
                If _values.TimeFormat = TimeFormats.DEVICE_SETUP_12 Then
                    ' The invariant culture makes the designator the letter A or P whatever the
                    ' PC's AM/PM text, matching what GetDeviceTime accepts.
                    _values.TimeValue = uiTime.Value.ToString(TimeFormats.HOUR_12_DEVICE, Globalization.CultureInfo.InvariantCulture)
                Else
                    _values.TimeValue = Format(uiTime.Value, TimeFormats.HOUR_24)
                End If
                deviceTime = _values.TimeValue
            End SyncLock

            'Don't bother if one value fails below. User is notified of that.
            If SendDisplayFormat(displayFormats) = GENERAL_ERROR Then Return False
            ' Each send reports its own failure to the user, so this function only returns False.
            ' An exception from formatting or sending is logged and also gives False.
            If SendDeviceDate(deviceDate) = GENERAL_ERROR Then Return False
            If SendDeviceTime(deviceTime) = GENERAL_ERROR Then Return False

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace, "")
            Return False
        End Try

        Return retVal
    End Function

    Private Function SendDisplayFormat(ByVal displayFormat As String) As String
        Dim response As String = ""

        ' The command is sent as "sg-clk=D,12,1", and success is judged by the reply containing
        ' "SG-CLK".
        AppUtils.Comm.SendCommandGetResponse(String.Format("{0}={1}", Commands.DISPLAY_FORMATS, displayFormat), response, "> ", False, 0, -1, False, True)
        response = response.Replace(">", "").Trim()

        ' In case we entered too many numbers, here is ways to check for them
        If (InStr(response, UCase(Commands.DISPLAY_FORMATS)) = 0) Then
            ' A password prompt from the device is handled by asking the user; after a password is
            ' accepted the command is sent again and that second reply is returned.
            If (InStr(response, "Password is required") <> 0) Then
                If AppUtils.Comm.AskUserForPassword(AppScreens.MainMDI) Then
                    ' re-send command
                    AppUtils.Comm.SendCommandGetResponse(String.Format("{0}={1}", Commands.DISPLAY_FORMATS, displayFormat), response, "> ", False, 0, -1, False, True)
                Else
                    ' The user declined the password prompt, so the failure is reported and the
                    ' caller stops.
                    FormatErrorMessage(response)
                    Return GENERAL_ERROR
                End If
            Else
                FormatErrorMessage(response)
                Return GENERAL_ERROR
            End If
        End If

        Return response

    End Function

    ''' <summary>
    ''' Reports a failed display-format send both in a message box and in the log.
    ''' </summary>
    Private Sub FormatErrorMessage(ByVal response As String)
        MessageBox.Show(ml_string(1625, "There was an error sending Display Format to the device."), ml_string(1626, "Error Sending Display Format Info"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        AppUtils.FileIO.UpdateLog(String.Format("ERROR Sending Real-Time Clock Display Format ==>  {0}", response), "")
    End Sub

    Private Function SendDeviceDate(ByVal deviceDate As String) As String

        Dim response As String = ""

        ' The date must already be in the device's order; success is judged by the reply
        ' containing "RG-DATE".
        AppUtils.Comm.SendCommandGetResponse(String.Format("{0}={1}", Commands.DEVICE_DATE, deviceDate), response, "> ", False, 0, -1, False, True)
        response = response.Replace(">", "").Trim()

        ' In case we entered too many numbers, here is ways to check for them
        If (InStr(response, UCase(Commands.DEVICE_DATE)) = 0) Then
            MessageBox.Show(ml_string(1627, "There was an error sending Date to the device."), ml_string(1628, "Error Sending Date Info"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            AppUtils.FileIO.UpdateLog(String.Format("ERROR Sending Real-Time Clock Date ==>  {0}", response), "")
            Return GENERAL_ERROR
        End If

        Return response

    End Function

    Private Function SendDeviceTime(ByVal deviceTime As String) As String

        Dim response As String = ""

        ' The time must already be in the device's 12- or 24-hour form; success is judged by the
        ' reply containing "RG-TIME".
        AppUtils.Comm.SendCommandGetResponse(String.Format("{0}={1}", Commands.DEVICE_TIME, deviceTime), response, "> ", False, 0, -1, False, True)
        response = response.Replace(">", "").Trim()

        ' In case we entered too many numbers, here is ways to check for them
        If (InStr(response, UCase(Commands.DEVICE_TIME)) = 0) Then
            MessageBox.Show(ml_string(1629, "There was an error sending Time to the device."), ml_string(1630, "Error Sending Time Info"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            AppUtils.FileIO.UpdateLog(String.Format("ERROR Sending Real-Time Clock Time ==>  {0}", response), "")
            Return GENERAL_ERROR
        End If

        Return response

    End Function

    Private Sub uiDisplayDevice_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiDisplayDevice.CheckedChanged
        ' Only the change to checked reads from the device; switching back to PC lets the timer
        ' take over again.
        If uiDisplayDevice.Checked Then
            GetInfoFromDevice()
        End If
    End Sub

    'Get the date and time and display on each timer tick.
    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick
        ' The values pass through _values as strings and are parsed back into the controls on
        ' every tick, overwriting any edits while PC display is chosen.
        If uiDisplayPC.Checked Then
            SyncDataWithSystemClock()
            uiDate.Value = DateTime.Parse(_values.DateValue)
            uiTime.Value = DateTime.Parse(_values.TimeValue)
        End If
    End Sub

    Private Sub uiDateFormat_d_M_y_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiDateFormat_d_M_y.CheckedChanged
        ' An unchecked day-first option is taken to mean month-first was chosen, so this one
        ' handler keeps DateFormat in step for both options.
        If uiDateFormat_d_M_y.Checked Then
            _values.DateFormat = DateFormats.DEVICE_SETUP_DAY
            uiDate.CustomFormat = DateFormats.dd_MM_yy
        Else
            _values.DateFormat = DateFormats.DEVICE_SETUP_MONTH
            uiDate.CustomFormat = DateFormats.MM_dd_yy
        End If
    End Sub

    Private Sub uiTimeFormat_12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiTimeFormat_12.CheckedChanged
        ' An unchecked 12-hour option means 24-hour was chosen, so the device code and the display
        ' format change together.
        If uiTimeFormat_12.Checked Then
            _values.TimeFormat = TimeFormats.DEVICE_SETUP_12
            uiTime.CustomFormat = TimeFormats.HOUR_12     '12-Hour (Device Setup format not possible)
        Else
            _values.TimeFormat = TimeFormats.DEVICE_SETUP_24
            uiTime.CustomFormat = TimeFormats.HOUR_24
        End If
    End Sub

    Private Sub uiDaylightSavingsTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiDaylightSavingsTime.CheckedChanged
        ' Indeterminate (2) has no matching enum value, so it leaves the stored value unchanged;
        ' Unchecked and Checked map directly onto NotSelected and Selected.
        If uiDaylightSavingsTime.CheckState <> CheckState.Indeterminate Then
            _values.DaylightSavingsTime = uiDaylightSavingsTime.CheckState
        End If
    End Sub

    Private Sub uiSendToDevice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiSendToDevice.Click

        ' A modem connection is treated as read-only, so nothing is sent.
        If AppUtils.Comm.ModemConnection Then

            MsgBox(ml_string(1537, "Settings cannot be changed via Modem Connection."), MsgBoxStyle.Exclamation, ml_string(1539, "Read Only"))

        ElseIf SendInfoToDevice() Then

            ' Shown only when all three sends succeed; any failure has already been reported or
            ' logged.
            MessageBox.Show(ml_string(1631, "Device Real-Time Clock updated successfully!"), ml_string(1632, "Real-Time Clock Updated"), MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub


    ' Update captions
    Private Sub ml_UpdateControls()

        ' Each caption is looked up by its number, with the English text passed as the fallback.
        Me.Text = MLString.ml_string(596, "Real-Time Clock Setup")

        uiClose.Text = MLString.ml_string(1228, "Close")
        uiDateFormat_d_M_y.Text = MLString.ml_string(599, "dd-MM-yy")
        uiDateFormat_M_d_y.Text = MLString.ml_string(600, "MM/dd/yy")
        uiDateFormatGroup.Text = MLString.ml_string(598, "Date Format")
        uiDateGroup.Text = MLString.ml_string(597, "Date")
        uiDaylightSavingsTime.Text = MLString.ml_string(602, "Automatically Adjust for Daylight Savings Time")
        uiDisplayDevice.Text = MLString.ml_string(608, "Device")
        uiDisplayGroup.Text = MLString.ml_string(607, "Display Date/Time From")
        uiDisplayPC.Text = MLString.ml_string(609, "PC (Real-Time)")
        uiSendToDevice.Text = MLString.ml_string(606, "Update Device")
        uiTimeFormat_12.Text = MLString.ml_string(605, "12-Hour")
        uiTimeFormat_24.Text = MLString.ml_string(604, "24-Hour")
        uiTimeFormatGroup.Text = MLString.ml_string(603, "Time Format")
        uiTimeGroup.Text = MLString.ml_string(601, "Time")

    End Sub


End Class

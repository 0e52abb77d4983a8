' Converts settings between the raw values kept in the AppUtils.Settings tables and the drop-down
' list positions that the screens show, for the settings where the two do not match one-to-one.
' The class also reacts when particular settings change. GetSpecial routes a table name and index
' to a per-table getter that returns a list position as text. SetSpecial routes the other way: it
' turns a chosen position back into a stored value through AppSettingsUtils.SetCurrent, often
' followed by a Setpoints recalculation and screen refreshes. For each table and index, the getter
' and the setter must stay inverses of each other. The UEL flags are shared state: FilterLimiter
' and CheckUELCurve raise them, and HandleUELCurveSelectionFromFileOrUpload consumes and clears
' them.
Imports DECSLibrary

Public Class SpecialCase
    'Indexes
    Enum SysConfigIndex
        ''' <summary>
        ''' These values match the literal CFG indexes that SysConfigDataChanged switches on: 8 for
        ''' current sensing, 1 for voltage sensing, and 4 for the case that rereads KD and TD. That
        ''' Select uses plain numbers rather than this enum, so a change here must be made there
        ''' too.
        ''' </summary>
        CurrentSensing = 8
        VoltageSensing = 1
        FieldType = 4
    End Enum

    ''' <summary>
    ''' These are LMT indexes whose value selects the curve shape. A value above zero marks the
    ''' primary (49) or secondary (259) group for the five-point UEL curve. Primary and secondary
    ''' limiter indexes differ by 210 throughout this class. The constants are strings, yet
    ''' FilterLimiter uses them as Select Case labels against an Integer index, so they are
    ''' converted implicitly.
    ''' </summary>
    Public Const KW4_1_NDX As String = "49"
    Public Const KW4_2_NDX As String = "259"

    ''' <summary>
    ''' These are the backing fields for the primary and secondary UEL flags. They are set to True
    ''' only by FilterLimiter and CheckUELCurve, and set back to False only by
    ''' HandleUELCurveSelectionFromFileOrUpload after it has applied the five-point curve.
    ''' </summary>
    Dim _uelflag1 As Boolean
    Dim _uelflag2 As Boolean


    ''' <summary>
    ''' The two properties below are plain accessors. Code outside this instance reaches the flags
    ''' through AppUtils.Special.
    ''' </summary>
    Public Property Pri_UEL_flag() As Boolean
        Get
            Return _uelflag1
        End Get
        Set(ByVal Value As Boolean)
            _uelflag1 = Value
        End Set
    End Property
    Public Property Sec_UEL_flag() As Boolean
        Get
            Return _uelflag2
        End Get
        Set(ByVal Value As Boolean)
            _uelflag2 = Value
        End Set
    End Property


#Region "Get Special Cases"
    ''' <summary>
    ''' Returns the list position (as text) or the display text for a setting that needs special
    ''' mapping. The result is an empty string for any table not listed in HandleGetSpecialCases and
    ''' for the unhandled indexes of most tables.
    ''' </summary>
    Public Function GetSpecial(ByVal table As String, ByVal index As Integer, ByVal connected As Boolean, Optional ByVal sender As Object = Nothing) As String
        Return HandleGetSpecialCases(table, index, connected, sender)
    End Function

    Private Function HandleGetSpecialCases(ByVal table As String, ByVal index As Integer, ByVal connected As Boolean, Optional ByVal sender As Object = Nothing) As String
        Dim screen As String = ""

        ' Any exception raised by a getter is logged here and an empty string is returned, so the
        ' caller never sees it. Causes include a missing table entry, a failed screen cast, or a
        ' numeric conversion error.
        Try
            Select Case table
                Case "SPECIAL"
                    screen = GetSpecial_SPECIAL(index, connected)
                Case "CFG"
                    screen = GetSpecial_SYSCONFIG(index, connected, sender)
                Case "EDM"
                    screen = GetSpecial_EDM(index, connected)
                Case "GNS"
                    screen = GetSpecial_GAIN(index, connected)
                Case "DLG"
                    screen = GetSpecial_DATALOG(index, connected, sender)
                Case "LGT"
                    screen = GetSpecial_LOGICTRIG(index, connected)
                Case "LogParamSelection"
                    screen = GetSpecial_LOG_PARAM(index, connected)
                Case "TrendParamSelection"
                    screen = GetSpecial_TREND_PARAM(index, connected)
                Case "TST"
                    screen = GetSpecial_TST_PARAM(index, connected)
                Case "UnitStyle"
                    screen = GetSpecial_UNITSTYLE(index, connected)
                Case "MDV"
                    screen = GetSpecial_MDV(index, connected)
            End Select
        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        End Try
        Return screen
    End Function

    ''' <summary>
    ''' Indexes 1 and 3 delegate to Setpoints, which builds the text from the connection state.
    ''' Every other index yields an empty string.
    ''' </summary>
    Private Function GetSpecial_SPECIAL(ByVal index As Integer, ByVal connected As Boolean) As String
        Dim strScreen As String = ""
        Dim table As String = "SPECIAL"
        Select Case index
            Case 1 ' Rated Output Current (GEN_AMP_SCALE_FACTOR)
                strScreen = AppUtils.Setpoints.UpdateGenRatedCurrent(connected)
            Case 3 ' Rated Maximum Output Power (MOUT_GEN_PWR_SCALE_FACTOR)
                strScreen = AppUtils.Setpoints.UpdateGenRatedW(connected)
            Case Else
                strScreen = ""
        End Select
        Return strScreen
    End Function

    Private Function GetSpecial_SYSCONFIG(ByVal index As Integer, ByVal connected As Boolean, Optional ByVal sender As Object = Nothing) As String
        Dim screen As String = ""
        Dim table As String = "CFG"
        Dim UnitValue As Integer
        Dim scrn As SysConfigForm
        Dim ScreenValue As String

        Dim scrn2 As SysConfigForm
        Dim ScreenValue2 As String

        With AppUtils.AppSettingsUtils
            Select Case index
                Case 3 'CT Primary Rating
                    ' The stored value divided by the scale is a 1-based code, and subtracting 1
                    ' gives the zero-based list position. For example, Current 3 with scale 1
                    ' gives UnitValue 3 and position "2". SetSpecial_SYSCONFIG reverses this by
                    ' adding the scale back: 2 + 1 = 3.
                    UnitValue = CInt(AppUtils.Settings(table)(index).Current / .GetScale(table, index))
                    screen = CStr(UnitValue - 1)
                Case 51 'Rated Frequency
                    ' The scaled frequency is turned into text and looked up among the uiGenFreq
                    ' items. If no item has that exact text, IndexOf returns -1 and the result is
                    ' "-1". HandleGenFrequency then reloads the data-log sampling intervals for
                    ' this frequency.
                    scrn = CType(AppScreens.r(AppScreens.ScnName(Screens.Index.CFG)), SysConfigForm)
                    ScreenValue = CStr(AppUtils.Settings(table)(index).Current / .GetScale(table, index))
                    screen = CStr(scrn.uiGenFreq.Items.IndexOf(ScreenValue))
                    HandleGenFrequency(CDbl(ScreenValue))
                Case 57 'Field Voltage Isolation Board
                    ' Same text lookup as the rated frequency case, this time against the field
                    ' voltage isolation list, with no side effect.
                    scrn2 = CType(AppScreens.r(AppScreens.ScnName(Screens.Index.CFG)), SysConfigForm)
                    ScreenValue2 = CStr(AppUtils.Settings(table)(index).Current / .GetScale(table, index))
                    screen = CStr(scrn2.cboFieldVoltIsolation.Items.IndexOf(ScreenValue2))
                Case Else
                    Return ""
            End Select
        End With

        Return screen
    End Function

    ''' <summary>
    ''' Unit style values are stored as the item text itself with no scale, so the position is found
    ''' by text lookup. Indexes 4 and above return an empty string.
    ''' </summary>
    Private Function GetSpecial_UNITSTYLE(ByVal index As Integer, ByVal connected As Boolean) As String
        Dim screen As String = ""
        Dim scrn As SysConfigForm
        Dim ScreenValue As String
        Dim table As String = "UnitStyle"

        ' The CFG form is fetched before the Select, so even an unhandled index needs that screen
        ' to exist. If the fetch fails, the exception surfaces in HandleGetSpecialCases, which
        ' returns an empty string.
        scrn = CType(AppScreens.r(AppScreens.ScnName(Screens.Index.CFG)), SysConfigForm)
        With AppUtils.AppSettingsUtils
            Select Case index
                Case 0 'PSSEnabled
                    ScreenValue = AppUtils.Settings(table)(index).Current
                    screen = CStr(scrn.cboStylePSSEnable.Items.IndexOf(ScreenValue))
                Case 1 'Power Supply Style
                    ScreenValue = AppUtils.Settings(table)(index).Current
                    screen = CStr(scrn.cboStylePowerSupply.Items.IndexOf(ScreenValue))
                Case 2 'CT Style
                    ScreenValue = AppUtils.Settings(table)(index).Current
                    screen = CStr(scrn.cboStyleCTRating.Items.IndexOf(ScreenValue))
                Case 3 'Battery Enable
                    ScreenValue = AppUtils.Settings(table)(index).Current
                    screen = CStr(scrn.cboStyleBatteryEnable.Items.IndexOf(ScreenValue))
                Case Else 'Voltage Matching
                    Return ""
            End Select
        End With
        Return screen
    End Function

    Private Function GetSpecial_DATALOG(ByVal index As Integer, ByVal connected As Boolean, Optional ByVal sender As Object = Nothing) As String
        Dim screen As String = ""
        Dim table As String = "DLG"
        Dim UnitValue As Integer
        With AppUtils.AppSettingsUtils
            Select Case index
                Case 8 'Sampling Interval (5, 10, 20, 50, 100, 200, 500 ms)
                    ' The sampling interval uses the same 1-based code to zero-based position
                    ' conversion. For example, a stored 1 with scale 1 gives position "0".
                    UnitValue = CInt(AppUtils.Settings(table)(index).Current / .GetScale(table, index))
                    screen = CStr(UnitValue - 1)
                Case Else
                    Return ""
            End Select
        End With
        Return screen
    End Function

    ''' <summary>
    ''' No EDM index has a special mapping, so every call returns an empty string after the scale
    ''' lookup.
    ''' </summary>
    Private Function GetSpecial_EDM(ByVal index As Integer, ByVal connected As Boolean) As String
        Dim screen As String = ""
        Dim scale As String
        Dim table As String

        With AppUtils.AppSettingsUtils
            table = "EDM"
            scale = .GetScale(table, index)
            Select Case index
                Case Else
                    Return ""
            End Select
        End With
        Return screen
    End Function

    Private Function GetSpecial_GAIN(ByVal index As Integer, ByVal connected As Boolean) As String
        Dim screen As String = ""
        Dim table As String = "GNS"
        Dim UnitValue As Integer

        ' Indexes 26 and 126 are the primary and secondary group entries, as GainDataChanged
        ' shows. Each converts a 1-based stored code to a zero-based position: Current 2 with
        ' scale 1 gives "1".
        Select Case index
            Case 26
                ' 1|10 Second slope mode
                UnitValue = CInt(AppUtils.Settings(table)(index).Current / AppUtils.AppSettingsUtils.GetScale(table, index))
                screen = CStr(UnitValue - 1)
            Case 126
                ' 1|10 Second slope mode
                UnitValue = CInt(AppUtils.Settings(table)(index).Current / AppUtils.AppSettingsUtils.GetScale(table, index))
                screen = CStr(UnitValue - 1)
            Case Else
                Return ""
        End Select
        Return screen
    End Function

    ''' <summary>
    ''' The raw trigger value passes through GetModeTriggerValue in the unit-to-screen direction.
    ''' For index 9, a stored 3 becomes 4. For index 8, a stored -1 becomes 0. The result is
    ''' returned as text.
    ''' </summary>
    Public Function GetSpecial_LOGICTRIG(ByVal index As Integer, ByVal connected As Boolean) As String
        Dim screen As Integer = 0
        Dim table As String = "LGT"
        Select Case index
            Case 5 To 23
                ' Mode Triggers (includes DLG5 alarm events in the DFR cat)
                GetModeTriggerValue(index, AppUtils.Settings(table)(index).Current, screen, True)
            Case 28
                ' Mode Triggers - Alarm events
                GetModeTriggerValue(index, AppUtils.Settings(table)(index).Current, screen, True)
            Case Else
                Return ""
        End Select
        Return CStr(screen)
    End Function

    ''' <summary>
    ''' Every index is handled here. The result is "True" or "False" from the level-trigger
    ''' selection state, never an empty string.
    ''' </summary>
    Public Function GetSpecial_LOG_PARAM(ByVal index As Integer, ByVal connected As Boolean) As String
        Dim screen As String = ""
        Dim table As String = "LogParamSelection"
        Select Case index
            Case Else
                Dim val As Boolean = AppUtils.DataLog.LevelTrig.GetSelectedValue(index, AppUtils.Settings)
                screen = val.ToString
        End Select
        Return screen
    End Function

    ''' <summary>
    ''' This mirrors GetSpecial_LOG_PARAM but reads the trending selection state instead.
    ''' </summary>
    Public Function GetSpecial_TREND_PARAM(ByVal index As Integer, ByVal connected As Boolean) As String
        Dim screen As String = ""
        Dim table As String = "TrendParamSelection"
        Select Case index
            Case Else
                Dim val As Boolean = AppUtils.DataLog.Trending.GetSelectedValue(index, AppUtils.Settings)
                screen = val.ToString
        End Select
        Return screen
    End Function

    Private Function GetSpecial_TST_PARAM(ByVal index As Integer, ByVal connected As Boolean) As String
        Dim screen As String = ""
        Dim table As String = "TST"
        Dim tempVal As Integer
        Dim tempVal2 As Integer
        Select Case index
            ' Dither percent converts a 1-based stored code to a zero-based position, in the same
            ' way as the slope mode cases.
            Case 13, 14, 15, 16
                ' Dither percent
                tempVal = CInt(AppUtils.Settings(table)(index).Current / AppUtils.AppSettingsUtils.GetScale(table, index))
                screen = CStr(tempVal - 1)
            Case 58, 82, 83 'Triac Firing Frequency
                ' The stored triac firing frequency is converted to Integer here. A non-numeric
                ' value throws, and the exception is logged upstream.
                tempVal2 = AppUtils.Settings(table)(index).Current
                Select Case tempVal2
                    Case 100
                        screen = "0"
                    Case 200
                        screen = "1"
                    Case 500
                        screen = "2"
                    Case 670
                        screen = "3"
                    Case 770
                        screen = "4"
                    Case 1000
                        screen = "5"
                    Case 1250
                        screen = "6"
                    Case 1670
                        screen = "7"
                    Case 2000
                        screen = "8"
                    Case 2500
                        screen = "9"
                    Case 3330
                        screen = "10"
                    Case 5000
                        screen = "11"
                    Case 10000
                        screen = "12"
                    ' An unrecognised stored frequency shows as position "0", the same position as
                    ' 100.
                    Case Else
                        screen = "0"
                End Select
            Case Else
                Return ""
        End Select
        Return screen
    End Function

    Private Function GetSpecial_MDV(ByVal index As Integer, ByVal connected As Boolean) As String
        Dim screen As String = ""
        Dim table As String = "MDV"
        ' Only indexes 11 and 21 map to a position (1-based code minus 1). Any other index falls
        ' through the Select and returns the initial empty string.
        Dim UnitValue As Integer
        With AppUtils.AppSettingsUtils
            Select Case index
                Case 11 'Meter driver 1 curve point 5
                    UnitValue = CInt(AppUtils.Settings(table)(index).Current / .GetScale(table, index))
                    screen = CStr(UnitValue - 1)
                Case 21 'Meter driver 2 curve point 5
                    UnitValue = CInt(AppUtils.Settings(table)(index).Current / .GetScale(table, index))
                    screen = CStr(UnitValue - 1)
            End Select
        End With
        Return screen
    End Function
#End Region

#Region "Set Special Cases"
    ''' <summary>
    ''' Takes the table and index from the control itself and passes the control on, so the CFG
    ''' handler receives a sender. Exceptions are logged and the setting is left unchanged.
    ''' </summary>
    Public Sub SetSpecial(ByVal sender As Object, ByVal value As Object)
        Try
            Dim table As String = SettingsUtilities.GetTable(sender)
            Dim index As Integer = AppUtils.AppSettingsUtils.GetIndex(sender)

            HandleSetSpecialCases(table, index, value, sender)
        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        End Try
    End Sub

    ''' <summary>
    ''' This overload takes the index as text. A non-numeric index throws during the Integer
    ''' conversion, the exception is logged, and nothing is stored. No sender is passed.
    ''' </summary>
    Public Sub SetSpecial(ByVal table As String, ByVal index As String, ByVal value As Object)
        Try
            Dim tmpIndex As Integer = index
            HandleSetSpecialCases(table, tmpIndex, value)
        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        End Try
    End Sub

    ''' <summary>
    ''' Tables without a special setter store the value unchanged. SPT and LMT have setters but no
    ''' getter case, while SPECIAL, EDM, LGT and the log and trend selections exist only on the get
    ''' side and fall to Case Else here.
    ''' </summary>
    Private Sub HandleSetSpecialCases(ByVal table As String, ByVal index As Integer, ByVal value As Object, Optional ByVal sender As Object = Nothing)
        Select Case table
            Case "CFG"
                SetSpecial_SYSCONFIG(table, index, value, sender)
            Case "SPT"
                SetSpecial_SETPOINT(table, index, value)
            Case "GNS"
                SetSpecial_GAIN(table, index, value)
            Case "DLG"
                SetSpecial_DATALOG(table, index, value)
            Case "TST"
                SetSpecial_TST_PARAM(table, index, value)
            Case "UnitStyle"
                SetSpecial_UNITSTYLE(table, index, value)
            Case "MDV"
                SetSpecial_MDV(table, index, value)
            Case "LMT"
                SetSpecial_LIMITER(table, index, value)
            Case Else
                AppUtils.AppSettingsUtils.SetCurrent(table, index, value)
        End Select
    End Sub

    Private Sub SetSpecial_SYSCONFIG(ByVal table As String, ByVal index As Integer, ByVal value As Object, Optional ByVal sender As Object = Nothing)
        Dim UnitValue As Integer
        Dim scrn As SysConfigForm
        Dim scale As String
        Dim ScreenValue As Integer

        Dim scrn2 As SysConfigForm
        Dim scale2 As String
        Dim ScreenValue2 As Integer

        With AppUtils.AppSettingsUtils
            Select Case index
                Case 3  'CT Primary Rating
                    ' List position plus scale gives the stored code. With scale 1, position 2 is
                    ' stored as 3, which GetSpecial_SYSCONFIG maps back to position 2.
                    UnitValue = CInt(value + .GetScale(table, index))
                    .SetCurrent(table, index, UnitValue)
                Case 51 'Rated Frequency
                    ' The position (value divided by scale) selects a uiGenFreq item. The item's
                    ' text is converted to Integer and stored multiplied by the scale. For
                    ' example, with scale 1, position 1 and item "60", the stored value is 60 and
                    ' HandleGenFrequency(60) runs. Because CInt is used, a non-integer item would
                    ' be rounded.
                    scrn = CType(AppScreens.r(AppScreens.ScnName(Screens.Index.CFG)), SysConfigForm)
                    scale = .GetScale(table, index)
                    ScreenValue = CInt(value / scale)
                    ScreenValue = CInt(scrn.uiGenFreq.Items(ScreenValue))
                    .SetCurrent(table, index, ScreenValue * scale)
                    HandleGenFrequency(ScreenValue)
                Case 57 'Field Voltage Isolation Board
                    ' Same item lookup as the rated frequency case, against the field voltage
                    ' isolation list. The stored value is the item times the scale, and there is
                    ' no follow-up refresh.
                    scrn2 = CType(AppScreens.r(AppScreens.ScnName(Screens.Index.CFG)), SysConfigForm)
                    scale2 = .GetScale(table, index)
                    ScreenValue2 = CInt(value / scale2)
                    ScreenValue2 = CInt(scrn2.cboFieldVoltIsolation.Items(ScreenValue2))
                    .SetCurrent(table, index, ScreenValue2 * scale2)
                Case Else
                    .SetCurrent(table, index, value)
            End Select
        End With
    End Sub

    Private Sub SetSpecial_DATALOG(ByVal table As String, ByVal index As Integer, ByVal value As Object)
        Dim tmpVal As Integer
        With AppUtils.AppSettingsUtils
            Select Case index
                Case 8 '  Sampling Interval
                    ' Position plus scale gives the 1-based interval code, for example position 0
                    ' with scale 1 gives 1. The code is formatted with the table's format string
                    ' before it is stored.
                    tmpVal = CInt(value) + CInt(.GetScale(table, index))
                    .SetCurrent(table, index.ToString, Format(tmpVal, .GetFormat(table, index.ToString)))
                Case Else
                    .SetCurrent(table, index, value)
            End Select
        End With
    End Sub

    Private Sub SetSpecial_TST_PARAM(ByVal table As String, ByVal index As Integer, ByVal value As Object)
        Dim tempVal As Integer
        Dim tempVal2 As Double
        Dim text As String
        With AppUtils.AppSettingsUtils
            Select Case index
                Case 13, 14, 15, 16
                    ' Dither percent
                    tempVal = CInt(value + .GetScale(table, index))
                    .SetCurrent("TST", index, Format(tempVal, .GetFormat(table, index)))
                Case 58, 82, 83 'Triac Firing Frequency
                    tempVal2 = CInt(value)
                    ' Must mirror the table in GetSpecial_TST_PARAM: position n here stores the
                    ' frequency that the get side maps back to n. The position is CInt(value),
                    ' so only 0, 1, 2 ... 12 select a frequency; anything else
                    ' stores an empty string.
                    Select Case tempVal2
                        Case 0 : text = "100"
                        Case 1 : text = "200"
                        Case 2 : text = "500"
                        Case 3 : text = "670"
                        Case 4 : text = "770"
                        Case 5 : text = "1000"
                        Case 6 : text = "1250"
                        Case 7 : text = "1670"
                        Case 8 : text = "2000"
                        Case 9 : text = "2500"
                        Case 10 : text = "3330"
                        Case 11 : text = "5000"
                        Case 12 : text = "10000"
                        Case Else
                            text = ""
                    End Select
                    .SetCurrent("TST", index, text)
                Case Else
                    .SetCurrent(table, index, value)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Each group of setpoint indexes stores the value first, then recomputes its Setpoints mode,
    ''' then refreshes the setpoint screen. Indexes 51, 76 and 80 also refresh the limiter screen.
    ''' Indexes not listed are simply stored.
    ''' </summary>
    Private Sub SetSpecial_SETPOINT(ByVal table As String, ByVal index As Integer, ByVal value As Object)
        With AppUtils.AppSettingsUtils
            Select Case index
                Case 49, 50, 52
                    .SetCurrent(table, index, value)
                    AppUtils.Setpoints.UpdateAVR()
                    AppScreens.RefreshScreen(Screens.Index.SETADJUST)
                Case 77, 81
                    .SetCurrent(table, index, value)
                    AppUtils.Setpoints.UpdateAVR()
                    AppScreens.RefreshScreen(Screens.Index.SETADJUST)
                Case 51, 76, 80
                    .SetCurrent(table, index, value)
                    AppUtils.Setpoints.UpdateFCR()
                    AppScreens.RefreshScreen(Screens.Index.SETADJUST)
                    AppScreens.RefreshScreen(Screens.Index.LIMITERS)
                Case 101, 102, 103
                    .SetCurrent(table, index, value)
                    AppUtils.Setpoints.UpdateFVR()
                    AppScreens.RefreshScreen(Screens.Index.SETADJUST)
                Case 53, 78, 82
                    .SetCurrent(table, index, value)
                    AppUtils.Setpoints.UpdateVar()
                    AppScreens.RefreshScreen(Screens.Index.SETADJUST)
                Case 54, 79, 83
                    .SetCurrent(table, index, value)
                    AppUtils.Setpoints.UpdatePF()
                    AppScreens.RefreshScreen(Screens.Index.SETADJUST)
                Case Else
                    .SetCurrent(table, index, value)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' This is the inverse of GetSpecial_GAIN for indexes 26 and 126: the position plus the scale
    ''' is formatted and stored. Other gain indexes are stored as given.
    ''' </summary>
    Private Sub SetSpecial_GAIN(ByVal table As String, ByVal index As Integer, ByVal value As Object)
        Dim tmpVal As Integer
        With AppUtils.AppSettingsUtils
            Select Case index
                Case 26 'Slope mode
                    tmpVal = CInt(value + .GetScale(table, index))
                    .SetCurrent("GNS", index, Format(tmpVal, .GetFormat(table, index)))
                Case 126  'Slope Mode
                    tmpVal = CInt(value + .GetScale(table, index))
                    .SetCurrent("GNS", index, Format(tmpVal, .GetFormat(table, index)))
                Case Else
                    .SetCurrent(table, index, value)
            End Select
        End With
    End Sub

    Private Sub SetSpecial_UNITSTYLE(ByVal table As String, ByVal index As Integer, ByVal value As Object)
        Dim scrn As SysConfigForm
        Dim ScreenValue As String

        ' The CFG form must exist even for indexes that do not use it, because it is fetched
        ' before the Select.
        scrn = CType(AppScreens.r(AppScreens.ScnName(Screens.Index.CFG)), SysConfigForm)
        With AppUtils.AppSettingsUtils
            Select Case index
                Case 0 'PSSEnabled
                    ' The position selects the item whose text is stored. A position outside the
                    ' list throws; SetSpecial logs the exception and nothing is stored.
                    ScreenValue = scrn.cboStylePSSEnable.Items(CInt(value))
                Case 1 'Power Supply Style
                    ScreenValue = scrn.cboStylePowerSupply.Items(CInt(value))
                Case 2 'CT Style
                    ScreenValue = scrn.cboStyleCTRating.Items(CInt(value))
                Case 3 'Battery Enable
                    ScreenValue = scrn.cboStyleBatteryEnable.Items(CInt(value))
                Case Else 'Voltage Matching
                    ScreenValue = value
            End Select

            ' There is one store after the Select, so every branch, including indexes 4 and above,
            ' writes a value.
            .SetCurrent(table, index, ScreenValue)
        End With
    End Sub

    ''' <summary>
    ''' This is the inverse of GetSpecial_MDV: the position plus the scale gives the stored code for
    ''' curve point indexes 11 and 21.
    ''' </summary>
    Private Sub SetSpecial_MDV(ByVal table As String, ByVal index As Integer, ByVal value As Object, Optional ByVal sender As Object = Nothing)
        Dim UnitValue As Integer
        With AppUtils.AppSettingsUtils
            Select Case index
                Case 11 'Meter driver 1 curve point 5
                    UnitValue = CInt(value + .GetScale(table, index))
                    .SetCurrent(table, index, UnitValue)
                Case 21 'Meter driver 2 curve point 5
                    UnitValue = CInt(value + .GetScale(table, index))
                    .SetCurrent(table, index, UnitValue)
                Case Else
                    .SetCurrent(table, index, value)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Indexes 184 and 297 store the value as received. Each then recomputes the primary or
    ''' secondary var limiter and refreshes the limiter screen. The indexes are 210 apart, like the
    ''' other primary and secondary limiter pairs.
    ''' </summary>
    Private Sub SetSpecial_LIMITER(ByVal table As String, ByVal index As Integer, ByVal value As Object, Optional ByVal sender As Object = Nothing)
        Dim UnitValue As Integer
        With AppUtils.AppSettingsUtils
            Select Case index
                Case 184 'Primary Var/PF Limiter Controls
                    UnitValue = CInt(value + .GetScale(table, index))
                    .SetCurrent(table, index, value)
                    AppUtils.Setpoints.UpdatePrimaryVarLimiter()
                    AppScreens.RefreshScreen(Screens.Index.LIMITERS)
                Case 297 'Secondary Var/PF Limiter Controls
                    UnitValue = CInt(value + .GetScale(table, index))
                    .SetCurrent(table, index, value)
                    AppUtils.Setpoints.UpdateSecondaryVarLimiter()
                    AppScreens.RefreshScreen(Screens.Index.LIMITERS)
                Case Else
                    .SetCurrent(table, index, value)
            End Select
        End With
    End Sub

#End Region

#Region "Data Changed Handling"
    ''' <summary>
    ''' Replots the limiter chart that depends on the changed index. Secondary indexes are the
    ''' primary ones plus 210: 46–55 become 256–265, and 19–24 become 229–234.
    ''' </summary>
    Public Sub LimiterDataChanged(ByVal index As Integer)
        Dim scrn As LimiterForm
        scrn = CType(AppScreens.r(AppScreens.ScnName(Screens.Index.LIMITERS)), LimiterForm)

        Select Case index
            Case 46 To 55    ' Primary UEL points
                scrn.UEL.PlotUELData(Limiter.UEL.Group.Primary)
            Case 256 To 265    ' Secondary UEL points
                scrn.UEL.PlotUELData(Limiter.UEL.Group.Secondary)
            Case 19, 21, 22, 24
                scrn.TakeoverOEL.PlotTakeoverOELData(Limiter.TakeoverOEL.Group.Primary)
            Case 229, 231, 232, 234
                scrn.TakeoverOEL.PlotTakeoverOELData(Limiter.TakeoverOEL.Group.Secondary)
            ' Indexes 20 and 23 (and 230 and 233) recompute the offline or online high-current
            ' value before replotting, so the plot is redrawn after that value is updated.
            Case 20
                scrn.TakeoverOEL.UpdateHighCurrentValueOffline(Limiter.TakeoverOEL.Group.Primary)
                scrn.TakeoverOEL.PlotTakeoverOELData(Limiter.TakeoverOEL.Group.Primary)
            Case 23
                scrn.TakeoverOEL.UpdateHighCurrentValueOnline(Limiter.TakeoverOEL.Group.Primary)
                scrn.TakeoverOEL.PlotTakeoverOELData(Limiter.TakeoverOEL.Group.Primary)
            Case 230
                scrn.TakeoverOEL.UpdateHighCurrentValueOffline(Limiter.TakeoverOEL.Group.Secondary)
                scrn.TakeoverOEL.PlotTakeoverOELData(Limiter.TakeoverOEL.Group.Secondary)
            Case 233
                scrn.TakeoverOEL.UpdateHighCurrentValueOnline(Limiter.TakeoverOEL.Group.Secondary)
                scrn.TakeoverOEL.PlotTakeoverOELData(Limiter.TakeoverOEL.Group.Secondary)
        End Select
    End Sub

    ''' <summary>
    ''' Only the over frequency breakpoint (index 25) affects another control, namely the
    ''' volts-per-hertz high value.
    ''' </summary>
    Public Sub StartUpDataChanged(ByVal index As Integer)
        Dim scrn As SettingsAdjustForm
        scrn = CType(AppScreens.r(AppScreens.ScnName(Screens.Index.SETADJUST)), SettingsAdjustForm)

        Select Case index
            Case 25    '  Over frequency breakpoint
                scrn.VoltsPerHz.UpdateHighValue()
        End Select
    End Sub

    ''' <summary>
    ''' A change to either driver's minimum or maximum triggers the matching validation for that
    ''' driver only.
    ''' </summary>
    Public Sub MeterDriverDataChanged(ByVal index As MeterDrivers.Index)
        Select Case index
            Case MeterDrivers.Index.Min1
                AppUtils.MeterDrivers.MinimumValueValidated(MeterDrivers.Driver.One)
            Case MeterDrivers.Index.Max1
                AppUtils.MeterDrivers.MaximumValueValidated(MeterDrivers.Driver.One)
            Case MeterDrivers.Index.Min2
                AppUtils.MeterDrivers.MinimumValueValidated(MeterDrivers.Driver.Two)
            Case MeterDrivers.Index.Max2
                AppUtils.MeterDrivers.MaximumValueValidated(MeterDrivers.Driver.Two)
        End Select
    End Sub

    ''' <summary>
    ''' A change to either pole count recomputes the exciter-to-generator pole ratio.
    ''' </summary>
    Public Sub EDMDataChanged(ByVal index As EdmPoleRatio.Index)
        Select Case index
            Case EdmPoleRatio.Index.EXC_POLES
                AppUtils.PoleRatioCalc.CalculateRatio()
            Case EdmPoleRatio.Index.GEN_POLES
                AppUtils.PoleRatioCalc.CalculateRatio()
        End Select
    End Sub

    ''' <summary>
    ''' Index 63 updates the UEL maxima, and index 4 rereads KD and TD. The sensing indexes pass the
    ''' combo's current selection to their handler and then refresh the PSS screen, because the
    ''' handler may have cleared the PSS setting.
    ''' </summary>
    Public Sub SysConfigDataChanged(ByVal index As Integer)
        Dim scrn As SysConfigForm
        scrn = CType(AppScreens.r(AppScreens.ScnName(Screens.Index.CFG)), SysConfigForm)

        Select Case index
            Case 63    'Rated kVA value
                HandleGenRatedkVA()

            Case 4
                ' Readin the values for KD and TD to disable the PID
                AppUtils.PID.ReadKdTd()
            Case 8
                ' Current sensing
                HandleCurrentSensingSelection(scrn.cboCurrentSensing.SelectedIndex)
                AppScreens.RefreshScreen(Screens.Index.PSS)
            Case 1
                ' Voltage sensing
                HandleVoltageSensingSelection(scrn.cboVoltageSensing.SelectedIndex)
                AppScreens.RefreshScreen(Screens.Index.PSS)
        End Select
    End Sub

    Public Sub GainDataChanged(ByVal index As Integer)
        Dim ValidSettingNdx As Integer
        Const tbl As String = "GNS"

        ' The stored code is computed for every index before the Select, using the entry's own
        ' Scale. If an index is missing from GNS, this throws, and this method has no handler for
        ' it.
        ValidSettingNdx = CInt(AppUtils.Settings(tbl)(index).Current / AppUtils.Settings(tbl)(index).Scale)
        Select Case index
            ' Editing KP, KI and KD can disable PID depending on the configuration
            Case 26 'KP
                AppUtils.PID.UpdatePIDValues(ValidSettingNdx, PID.SettingGroup.Primary, True)
            Case 126
                AppUtils.PID.UpdatePIDValues(ValidSettingNdx, PID.SettingGroup.Secondary, True)
        End Select
    End Sub

    ''' <summary>
    ''' Each pair names a minimum index and a maximum index: (77, 81), (76, 80), (102, 103) and (78,
    ''' 82). Editing the minimum validates the minimum and editing the maximum validates the
    ''' maximum. Indexes 50 and 49 also trigger validation of the 77/81 pair.
    ''' </summary>
    Public Sub SetpointDataChanged(ByVal index As Integer)
        Select Case index
            Case 77
                AppUtils.Setpoints.MinimumValueValidated(77, 81)
            Case 81
                AppUtils.Setpoints.MaximumValueValidated(77, 81)
            Case 50
                AppUtils.Setpoints.MinimumValueValidated(77, 81)
            Case 49
                AppUtils.Setpoints.MaximumValueValidated(77, 81)
            Case 76
                AppUtils.Setpoints.MinimumValueValidated(76, 80)
            Case 80
                AppUtils.Setpoints.MaximumValueValidated(76, 80)
            Case 102
                AppUtils.Setpoints.MinimumValueValidated(102, 103)
            Case 103
                AppUtils.Setpoints.MaximumValueValidated(102, 103)
            Case 78
                AppUtils.Setpoints.MinimumValueValidated(78, 82)
            Case 82
                AppUtils.Setpoints.MaximumValueValidated(78, 82)
        End Select
    End Sub

    ''' <summary>
    ''' Index 2 returns at once. The remaining cases call the same setpoint pair validations as
    ''' SetpointDataChanged, except that index 77 is absent here.
    ''' </summary>
    Public Sub LogParamSelectionChanged(ByVal index As Integer)
        Select Case index
            Case 2 'This index is not visible to users to store time offset
                Exit Sub
            Case 81
                AppUtils.Setpoints.MaximumValueValidated(77, 81)
            Case 50
                AppUtils.Setpoints.MinimumValueValidated(77, 81)
            Case 49
                AppUtils.Setpoints.MaximumValueValidated(77, 81)
            Case 76
                AppUtils.Setpoints.MinimumValueValidated(76, 80)
            Case 80
                AppUtils.Setpoints.MaximumValueValidated(76, 80)
            Case 102
                AppUtils.Setpoints.MinimumValueValidated(102, 103)
            Case 103
                AppUtils.Setpoints.MaximumValueValidated(102, 103)
            Case 78
                AppUtils.Setpoints.MinimumValueValidated(78, 82)
            Case 82
                AppUtils.Setpoints.MaximumValueValidated(78, 82)
        End Select
    End Sub

#End Region

    ''' <summary>
    ''' Converts a mode trigger value in either direction and returns it through valueTo. For most
    ''' indexes the unit value plus 1 gives the screen value, and the screen value minus 1 gives the
    ''' unit value: unit 0 becomes 1, and screen 1 becomes 0. Index 8 is the exception and is
    ''' handled separately.
    ''' </summary>
    Public Sub GetModeTriggerValue(ByVal index As Integer, ByVal valueFrom As Integer, ByRef valueTo As Integer, Optional ByVal fromUnitValue As Boolean = False)
        Select Case index
            Case 8 ' Under frequency reset
                If fromUnitValue = True Then
                    ' Value from Unit; valueFrom value range is -1 to 40
                    If valueFrom = -1 Then
                        valueTo = valueFrom + 1
                    Else
                        valueTo = valueFrom
                    End If
                Else
                    ' Value from Screen; valueFrom value range is -1 to 40
                    If valueFrom = 0 Then
                        valueTo = -1
                    Else
                        valueTo = valueFrom
                    End If
                    'Force timer setting to change, if needed, as a result of change in index 8
                    AppUtils.Control.PreValue = "0"
                End If
            ' For all other indexes, the offset is a fixed 1. For example, a screen position of 4
            ' is stored as 3, and GetSpecial_LOGICTRIG turns 3 back into 4.
            Case Else
                If fromUnitValue = True Then
                    valueTo = valueFrom + 1
                Else
                    valueTo = valueFrom - 1
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Sets the data-log frequency first, then reloads the sampling interval list for that
    ''' frequency together with the stored interval code, and finally refreshes the data-log setup.
    ''' The combo's own table and index locate the stored interval.
    ''' </summary>
    Private Sub HandleGenFrequency(ByVal frequency As Double)
        Dim scrn As DataLogForm
        Dim ndx As String
        Dim tbl As String
        Dim val As Integer
        Dim combo As CalnoVex.CustomComboBox

        scrn = CType(AppScreens.r(AppScreens.ScnName(Screens.Index.DATALOG)), DataLogForm)
        combo = scrn.cboSampleInterval

        AppUtils.DataLog.Frequency = frequency
        tbl = SettingsUtilities.GetTable(combo)
        ndx = SettingsUtilities.GetTableNdx(combo)

        ' This is the stored interval code (value divided by the entry scale). It is passed along
        ' with the combo to LoadSampleIntervalList.
        val = CInt(AppUtils.Settings(tbl)(ndx).Current / AppUtils.Settings(tbl)(ndx).Scale)

        AppUtils.DataLog.LoadSampleIntervalList(combo, val)
        scrn.RefreshSetupParams()
    End Sub

    ''' <summary>
    ''' Only the two-CT selection (position 1) enables the CT selection combo; every other selection
    ''' disables it. The single self-powered CT selection also turns PSS off when the PSS style code
    ''' is enabled.
    ''' </summary>
    Public Sub HandleCurrentSensingSelection(ByVal selectedIndex As Integer)
        Dim scrnSystem As SysConfigForm
        Dim scrnPss As PssForm

        scrnSystem = CType(AppScreens.r(AppScreens.ScnName(Screens.Index.CFG)), SysConfigForm)
        scrnPss = CType(AppScreens.r(AppScreens.ScnName(Screens.Index.PSS)), PssForm)
        Select Case selectedIndex
            Case 0 'Single CT-Self Powered
                scrnSystem.cboCTSelection.Enabled = False
                If AppUtils.UnitStyleCodes.PSSEnabled Then
                    ' When the PSS checkbox setting reads 100, it is reset to "0" locally and
                    ' written to the unit through EditSetting on PSS index 1. A message then
                    ' explains why PSS was switched off.
                    If CDbl(AppUtils.AppSettingsUtils.GetCurrent(scrnPss.CustomCheckBox1)) = 100 Then
                        AppUtils.AppSettingsUtils.SetCurrent(scrnPss.CustomCheckBox1, "0")
                        AppUtils.Comm.EditSetting("PSS", 1, 0, "", True, False)
                        MessageBox.Show(MLString.ml_string(1733, "PSS Enabled Style Code is set to enabled.") & vbNewLine &
                                        MLString.ml_string(1734, "PSS requires two or three CTs for operation."), MLString.ml_string(1735, "PSS Enabled"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If
            Case 1 'Dual CT - Two CTs
                scrnSystem.cboCTSelection.Enabled = True
            Case Else 'Shunt
                scrnSystem.cboCTSelection.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Only single-phase sensing (position 0) acts. It clears PSS in the same way as single-CT
    ''' current sensing, with a message about three-phase sensing. Three-phase sensing changes
    ''' nothing.
    ''' </summary>
    Public Sub HandleVoltageSensingSelection(ByVal selectedIndex As Integer)
        Dim scrnSystem As SysConfigForm
        Dim scrnPss As PssForm

        scrnSystem = CType(AppScreens.r(AppScreens.ScnName(Screens.Index.CFG)), SysConfigForm)
        scrnPss = CType(AppScreens.r(AppScreens.ScnName(Screens.Index.PSS)), PssForm)
        Select Case selectedIndex
            Case 0 'Single phase Volt Sense
                If AppUtils.UnitStyleCodes.PSSEnabled Then
                    If CDbl(AppUtils.AppSettingsUtils.GetCurrent(scrnPss.CustomCheckBox1)) = 100 Then
                        AppUtils.AppSettingsUtils.SetCurrent(scrnPss.CustomCheckBox1, "0")
                        AppUtils.Comm.EditSetting("PSS", 1, 0, "", True, False)
                        MessageBox.Show(MLString.ml_string(1733, "PSS Enabled Style Code is set to enabled.") & vbNewLine &
                                        MLString.ml_string(3321, "PSS requires 3-Phase Voltage Sensing for operation."), MLString.ml_string(1735, "PSS Enabled"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If
            Case 1 '3-Phase Volt Sens
        End Select
    End Sub

    ''' <summary>
    ''' Exciter enables the gain and EDM settings. Main disables both and zeroes KD and TD. For any
    ''' field type, PID.FieldType is then assigned and both preset lists are rebuilt, in that order.
    ''' Any exception is logged and the remaining steps are skipped.
    ''' </summary>
    Public Sub HandleFieldTypeSelection(ByVal fieldType As PID.FieldTypeValues)
        Dim scrnSystem As SysConfigForm
        Dim scrnProt As Protection

        Try
            scrnSystem = CType(AppScreens.r(AppScreens.ScnName(Screens.Index.CFG)), SysConfigForm)
            scrnProt = CType(AppScreens.r(AppScreens.ScnName(Screens.Index.PRT)), Protection)
            With scrnSystem
                Select Case fieldType
                    Case PID.FieldTypeValues.Exciter
                        AppScreens.ActiveGainScreen.EnableGainSettingsByFieldType(True)
                        scrnProt.EnableEDMSettings(True)
                    Case PID.FieldTypeValues.Main
                        scrnProt.EnableEDMSettings(False)
                        AppScreens.ActiveGainScreen.EnableGainSettingsByFieldType(False)
                        AppUtils.PID.SetKdTdEqualToZero()
                End Select
            End With

            'Assign field type to PID field type property
            AppUtils.PID.FieldType = fieldType

            'Update setpoints preset drop down list
            AppUtils.PID.InitPreSettingItemDesc(AppScreens.ActiveGainScreen.GetPrimaryCboPIDPreSettings())
            AppUtils.PID.InitPreSettingItemDesc(AppScreens.ActiveGainScreen.GetSecondaryCboPIDPreSettings())
        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        End Try
    End Sub

    ''' <summary>
    ''' A change in rated kVA changes the UEL limits, so the UEL maxima on the limiter screen are
    ''' recalculated.
    ''' </summary>
    Public Sub HandleGenRatedkVA()
        Dim scrnLim As LimiterForm
        scrnLim = CType(AppScreens.r(AppScreens.ScnName(Screens.Index.LIMITERS)), LimiterForm)

        scrnLim.UEL.UpdateMaxValues()
    End Sub

    ''' <summary>
    ''' Only the OPG and LMT tables have per-setting filters. Every other table returns False.
    ''' </summary>
    Public Function FilterSetting(ByRef settings As Settings_Collection, ByVal table As String, ByVal index As Integer, ByVal newValue As String) As Boolean
        Dim result As Boolean = False
        Select Case table
            Case "OPG"
                result = FilterOperating(settings, table, index, newValue)
            Case "LMT"
                result = FilterLimiter(settings, table, index, newValue)
        End Select
        Return result
    End Function

    ''' <summary>
    ''' Meter driver settings are handled as a whole group after they are loaded, rather than one
    ''' setting at a time.
    ''' </summary>
    Public Sub FilterSettingGroup(ByRef settings As Settings_Collection, ByVal table As String)
        Select Case table
            Case "MDV"
                HandleMeterDriversFromFile(settings, table)
        End Select
    End Sub

    ''' <summary>
    ''' Raises the UEL flag for the matching group when the new curve value is above zero. It never
    ''' lowers a flag. The Integer index is compared against the string constants after implicit
    ''' conversion.
    ''' </summary>
    Private Function FilterLimiter(ByRef settings As Settings_Collection, ByVal table As String, ByVal index As Integer, ByVal newValue As String) As Boolean
        Dim result As Boolean = False
        Select Case index
            Case KW4_1_NDX
                result = True
                If CDbl(newValue) > 0 Then
                    Pri_UEL_flag = True
                End If

            Case KW4_2_NDX
                result = True
                If CDbl(newValue) > 0 Then
                    Sec_UEL_flag = True
                End If
        End Select
    End Function

    ''' <summary>
    ''' This is the operating-table filter. Each listed case returns True and decides for itself
    ''' what is stored. Unlisted indexes return False.
    ''' </summary>
    Private Function FilterOperating(ByRef settings As Settings_Collection, ByVal table As String, ByVal index As Integer, ByVal newValue As String) As Boolean
        Dim result As Boolean = False
        Select Case index
            'return true, for additional handling of performing MTR command here
            Case 1, 6, 7, 8, 18, 26, 50
                ' For these indexes, the stored value is forced to "0" only while connected.
                ' Offline, the stored value is left as it was.
                result = True
                If AppUtils.Comm.IsConnected Then
                    settings(table)(index).Current = "0"
                End If
            Case 4 ' Operating mode
                result = True

                With AppUtils.AppSettingsUtils
                    ' The stored index 25 code is compared with the new operating mode code. With
                    ' scale 1, a stored 0 and a new "1" differ, so while connected the edit is
                    ' sent to the unit, and the value is stored only if the edit succeeds.
                    Dim scrn1meter As Integer = CInt(.GetCurrent(table, 25) / .GetScale(table, 25))
                    Dim scrn2meter As Integer = CInt(newValue / .GetScale(table, index))

                    If AppUtils.Comm.IsConnected Then
                        If scrn1meter <> scrn2meter Then
                            If AppUtils.Comm.EditSetting(table, 4, settings(table)(4).Current, newValue, True, False) Then
                                settings(table)(4).Current = newValue
                            End If
                        End If
                    End If

                    ' The new value is stored whatever the connection state or edit result, so
                    ' this line also overrides a failed edit.
                    settings(table)(4).Current = newValue
                End With

            Case 2 ' Volts per Hz enable
                result = True
                Dim scrnVoltHz As Integer
                Dim unitVoltHz As Integer
                Dim newvoltHz As Integer

                With AppUtils.AppSettingsUtils
                    ' The stored index 13 code is compared with the new enable code. While
                    ' connected, a difference toggles index 2 on the unit and then reads index 13
                    ' back. The new value is stored in every case.
                    unitVoltHz = CInt(.GetCurrent(table, 13) / .GetScale(table, 13))
                    newvoltHz = CInt(newValue / .GetScale(table, index))
                    If AppUtils.Comm.IsConnected Then
                        If unitVoltHz <> newvoltHz Then
                            AppUtils.Operating.DoToggle(2, True)
                            AppUtils.Comm.ReadSetting(AppScreens.MainMDI, table, 13, False, True)
                        End If
                    End If
                    settings(table)(index).Current = newValue
                End With
            Case 5 ' Internal live tracking
                result = True
                HandleInternalTrackingFromFile(settings, table, index, newValue)
            Case 21 ' External live tracking
                result = True
                HandleExternalTrackingFromFile(settings, table, index, newValue)
        End Select
        Return result
    End Function

    ''' <summary>
    ''' For each group, a raised flag checks the five-point curve, replots and clears the flag.
    ''' Otherwise the three-point curve is checked and replotted. The flags read and cleared are
    ''' those of AppUtils.Special, and only flags raised before this call take effect.
    ''' </summary>
    Public Sub HandleUELCurveSelectionFromFileOrUpload()
        Dim scrn As LimiterForm
        scrn = CType(AppScreens.r(AppScreens.ScnName(Screens.Index.LIMITERS)), LimiterForm)

        If AppUtils.Special.Pri_UEL_flag Then
            scrn.ui5PointCurve1.Checked = True
            scrn.UEL.PlotUELData(Limiter.UEL.Group.Primary)
            AppUtils.Special.Pri_UEL_flag = False
        Else
            scrn.ui5PointCurve1.Checked = False
            scrn.ui3PointCurve1.Checked = True
            scrn.UEL.PlotUELData(Limiter.UEL.Group.Primary)
        End If

        If AppUtils.Special.Sec_UEL_flag Then
            scrn.ui5PointCurve2.Checked = True
            scrn.UEL.PlotUELData(Limiter.UEL.Group.Secondary)
            AppUtils.Special.Sec_UEL_flag = False
        Else
            scrn.ui5PointCurve2.Checked = False
            scrn.ui3PointCurve2.Checked = True
            scrn.UEL.PlotUELData(Limiter.UEL.Group.Secondary)
        End If
    End Sub

    ''' <summary>
    ''' Raises the UEL flags on AppUtils.Special from the values already stored at LMT 49 and 259.
    ''' It does not clear them. A non-numeric stored value makes CDbl throw, and nothing here
    ''' catches it.
    ''' </summary>
    Public Sub CheckUELCurve()
        Dim Pri_UEL As String
        Dim Sec_UEL As String

        Pri_UEL = AppUtils.AppSettingsUtils.GetCurrent("LMT", KW4_1_NDX)
        Sec_UEL = AppUtils.AppSettingsUtils.GetCurrent("LMT", KW4_2_NDX)
        If CDbl(Pri_UEL) > 0 Then
            AppUtils.Special.Pri_UEL_flag = True
        End If
        If CDbl(Sec_UEL) > 0 Then
            AppUtils.Special.Sec_UEL_flag = True
        End If
    End Sub

    Private Function HandleMeterDriversFromFile(ByRef settings As Settings_Collection, ByVal table As String) As Boolean
        Dim meter1str As String
        Dim meter2str As String
        Dim meter1max As String
        Dim meter2max As String

        Dim result As Boolean
        ' Index 32 with 31 belongs to driver 1, and 42 with 41 to driver 2. The values are read
        ' from AppUtils.Settings, then each driver's parameters and limits are updated and the CFG
        ' screen is refreshed.
        meter1str = AppUtils.Settings(table)(32).Current
        meter1max = AppUtils.Settings(table)(31).Current
        meter2str = AppUtils.Settings(table)(42).Current
        meter2max = AppUtils.Settings(table)(41).Current

        AppUtils.MeterDrivers.UpdateDriver1ParamsAndMinMaxValues(meter1str, meter1max)
        AppUtils.MeterDrivers.UpdateDriver2ParamsAndMinMaxValues(meter2str, meter2max)
        AppUtils.RefreshScreen(Screens.Index.CFG)
        Return result
    End Function

    Private Sub HandleInternalTrackingFromFile(ByRef settings As Settings_Collection, ByVal table As String, ByVal index As Integer, ByVal newValue As String)
        Dim scrnIntTrk As CheckBox
        Dim scrnSystem As SysConfigForm
        Dim scrnVal As Integer
        Dim unitVal As Integer

        ' Index 46 holds the unit's internal tracking state and index 5 holds the requested state.
        ' While connected, the value is stored, a mismatch is toggled, and index 46 is read back.
        ' Offline, only the checkbox is updated.
        scrnSystem = CType(AppScreens.r(AppScreens.ScnName(Screens.Index.CFG)), SysConfigForm)
        scrnIntTrk = scrnSystem.uiInternalTracking
        With AppUtils.AppSettingsUtils
            unitVal = CInt(.GetCurrent(table, 46) / .GetScale(table, 46))
            scrnVal = CInt(newValue / .GetScale(table, index))
            If AppUtils.Comm.IsConnected Then
                settings(table)(index).Current = newValue
                ' The unit is toggled only when one state is 0 and the other is 1. For example, a
                ' new "1" against a stored 0, with scale 1, toggles; any other code pair leaves
                ' the unit as it is.
                If scrnVal = 0 And unitVal = 1 Then
                    AppUtils.Operating.DoToggle(5, True)
                ElseIf scrnVal = 1 And unitVal = 0 Then
                    AppUtils.Operating.DoToggle(5, True)
                End If
                AppUtils.Comm.ReadSetting(AppScreens.MainMDI, table, 46, True, True)
            Else
                If scrnVal = 0 Then
                    scrnIntTrk.Checked = False
                Else
                    scrnIntTrk.Checked = True
                End If
            End If
        End With
    End Sub

    Private Sub HandleExternalTrackingFromFile(ByRef settings As Settings_Collection, ByVal table As String, ByVal index As Integer, ByVal newValue As String)
        Dim scrnExtTrk As CheckBox
        Dim scrnSystem As SysConfigForm
        Dim scrnVal As Integer
        Dim unitVal As Integer

        ' This mirrors internal tracking, using index 47 for the unit's external tracking state
        ' and index 21 for the toggle.
        scrnSystem = CType(AppScreens.r(AppScreens.ScnName(Screens.Index.CFG)), SysConfigForm)
        scrnExtTrk = scrnSystem.uiExternalTracking
        With AppUtils.AppSettingsUtils
            unitVal = CInt(.GetCurrent(table, 47) / .GetScale(table, 47))
            scrnVal = CInt(newValue / .GetScale(table, index))
            If AppUtils.Comm.IsConnected Then
                settings(table)(index).Current = newValue
                If scrnVal = 0 And unitVal = 1 Then
                    AppUtils.Operating.DoToggle(21, True)
                ElseIf scrnVal = 1 And unitVal = 0 Then
                    AppUtils.Operating.DoToggle(21, True)
                End If
                AppUtils.Comm.ReadSetting(AppScreens.MainMDI, table, 47, True, True)
            Else
                ' Offline, the new value is not stored here. The checkbox is only checked for any
                ' non-zero code and cleared for 0.
                If scrnVal = 0 Then
                    scrnExtTrk.Checked = False
                Else
                    scrnExtTrk.Checked = True
                End If
            End If
        End With
    End Sub

End Class

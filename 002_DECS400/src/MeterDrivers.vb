' Keeps each meter driver's chosen parameter and its minimum and maximum range consistent across
' the MDV settings table, the MeterDriverParams table, the system configuration screen and, when
' connected, the device. Parameter combo boxes are filled from MeterDriverParams, and their
' selection comes from the stored Param1 or Param2 value divided by its scale. UpdateMinMax is the
' central step: it copies the chosen parameter's scale, step, limits, unit and format onto the
' driver's Min and Max rows, then can refresh the screen text and send the values. Every path is
' keyed by the Driver enum, which picks the MDV rows it touches.
Imports DECSLibrary
Imports DECSLibrary.Register_Map_400

Public Class MeterDrivers

#Region " Class Data "

    ' Meter Driver Data Table and Setting Indices
    Public Const TABLE = "MDV"
    Public Const PARAM_TABLE = "MeterDriverParams"

    ''' <summary>
    ''' True only while UpdateParamList assigns SelectedIndex itself, so code that reads it can tell
    ''' that assignment apart from a user's choice.
    ''' </summary>
    Public UpdateListFlag As Boolean

#End Region

#Region " Class Methods "

    ''' <summary>
    ''' Refreshes both driver combo boxes on the configuration screen from the Current values now
    ''' held in MDV.
    ''' </summary>
    Public Sub UpdateParamList()
        Dim theScreen As SysConfigForm = AppScreens.r(AppScreens.ScnName(Screens.Index.CFG))
        AppUtils.MeterDrivers.UpdateParamList(theScreen.uiMeterDriver1Param, Driver.One)
        AppUtils.MeterDrivers.UpdateParamList(theScreen.uiMeterDriver2Param, Driver.Two)
    End Sub

    ''' <summary>
    ''' Rebuilds one combo box and selects the parameter whose 1-based number, times its scale, is
    ''' stored in the driver's Param row Current value. It then recomputes that driver's range
    ''' without sending anything.
    ''' </summary>
    Public Sub UpdateParamList(ByVal sender As Object, ByVal driver As Driver)
        Try
            Dim paramList As ComboBox = CType(sender, ComboBox)
            Dim indexString As String = ""
            Dim theSettings As Settings
            Dim theScale As Integer
            Dim theStep As String = ""
            Dim theUnit As String = ""
            Dim theParameter As Integer
            theSettings = AppUtils.Settings(PARAM_TABLE)
            paramList.Items.Clear()

            ' Only rows that pass CCCheckOk against FIRMWARE setting "2" are added, so the list
            ' can hold fewer items than the table has rows.
            For paramIndex As Integer = 0 To theSettings.Count - 1
                If (BuildInfo.CCCheckOk(AppUtils.Settings("FIRMWARE")("2").Current, theSettings(paramIndex + 1).CCField)) Then

                    theStep = theSettings(paramIndex + 1).BestcomsUnit
                    theUnit = AppUtils.AppSettingsUtils.GetDescription(PARAM_TABLE, paramIndex + 1)

                    ' Item text is the description plus the unit in braces. For example,
                    ' "Frequency" with unit "Hz" gives "Frequency {Hz}". A unit of "none" or empty
                    ' adds no suffix, but the joining space stays.
                    If theStep <> "none" And theStep <> "" Then
                        theStep = "{" & theStep & "}"
                    Else
                        theStep = ""
                    End If
                    paramList.Items.Add(theUnit & " " & theStep)
                End If

            Next

            Select Case driver
                Case Driver.One
                    indexString = CStr(Index.Param1)
                Case Driver.Two
                    indexString = CStr(Index.Param2)
            End Select
            theScale = AppUtils.Settings(TABLE)(indexString).Scale
            ' The / operator divides as floating point and the result is rounded into an Integer.
            ' For example, Current 30 with Scale 10 gives parameter 3, which selects index 2.
            theParameter = CInt(AppUtils.Settings(TABLE)(indexString).Current) / theScale
            ' With an empty list no selection is attempted, since any index would throw.
            If paramList.Items.Count > 0 Then
                UpdateListFlag = True
                paramList.SelectedIndex = theParameter - 1
                UpdateListFlag = False
            End If
            ' Passing False for sendValues recomputes the range locally and writes nothing to the
            ' device. The controls are still refreshed.
            UpdateMinMax(theParameter, driver, False)

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace, "")
        End Try
    End Sub

    ''' <summary>
    ''' Unlike UpdateParamList, this reads DefaultVal, treats the scaled result as a zero-based
    ''' index and adds 1 before calling UpdateMinMax. For example, DefaultVal 0 selects index 0 and
    ''' parameter 1. UpdateMinMax keeps its default sendValues, so the range is sent when connected.
    ''' </summary>
    Public Sub LoadParamList(ByVal sender As Object, ByVal driver As Driver)
        Try
            Dim paramList As ComboBox = CType(sender, ComboBox)
            Dim indexString As String = ""
            Dim theSettings As Settings
            Dim theScale As Integer
            Dim theStep As String = ""
            Dim theUnit As String = ""
            Dim theParameter As Integer
            theSettings = AppUtils.Settings(PARAM_TABLE)
            paramList.Items.Clear()

            For paramIndex As Integer = 0 To theSettings.Count - 1
                If (BuildInfo.CCCheckOk(AppUtils.Settings("FIRMWARE")("2").Current, theSettings(paramIndex + 1).CCField)) Then

                    theStep = theSettings(paramIndex + 1).BestcomsUnit
                    theUnit = AppUtils.AppSettingsUtils.GetDescription(PARAM_TABLE, paramIndex + 1)

                    If theStep <> "none" And theStep <> "" Then
                        theStep = "{" & theStep & "}"
                    Else
                        theStep = ""
                    End If
                    paramList.Items.Add(theUnit & " " & theStep)
                End If

            Next

            Select Case driver
                Case Driver.One
                    indexString = CStr(Index.Param1)
                Case Driver.Two
                    indexString = CStr(Index.Param2)
            End Select
            theScale = AppUtils.Settings(TABLE)(indexString).Scale
            theParameter = CInt(AppUtils.Settings(TABLE)(indexString).DefaultVal) / theScale
            If paramList.Items.Count > 0 Then
                paramList.SelectedIndex = theParameter
            End If

            UpdateMinMax(theParameter + 1, driver)

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace, "")
        End Try
    End Sub


    ''' <summary>
    ''' Returns the driver's stored parameter number, which is Current divided by Scale, or -1 for a
    ''' driver value outside the enum.
    ''' </summary>
    Private Function GetSelectedParamIndex(ByVal driver As Driver) As Integer
        Dim Result As Integer = -1
        Dim scale As Integer = 1

        Select Case driver
            Case Driver.One
                scale = AppUtils.Settings(TABLE)(Index.Param1).Scale
                Result = AppUtils.Settings(TABLE)(Index.Param1).Current / scale
            Case Driver.Two
                scale = AppUtils.Settings(TABLE)(Index.Param2).Scale
                Result = AppUtils.Settings(TABLE)(Index.Param2).Current / scale
        End Select
        Return Result
    End Function

    ''' <summary>
    ''' Both branches read the same MeterDriverParams row, so the result depends only on the 1-based
    ''' parameter number. The default of 1 is returned only for a driver value outside the enum.
    ''' </summary>
    Private Function GetParamScale(ByVal parameter As Integer, ByVal driver As Driver) As Integer
        Dim Result As Integer = 1
        Select Case driver
            Case Driver.One
                Result = AppUtils.Settings(PARAM_TABLE)(parameter).Scale
            Case Driver.Two
                Result = AppUtils.Settings(PARAM_TABLE)(parameter).Scale
        End Select
        Return Result
    End Function
    ''' <summary>
    ''' Gives the step for the parameter row. As in GetParamScale, the driver does not change which
    ''' row is read.
    ''' </summary>
    Private Function GetParamStep(ByVal parameter As Integer, ByVal driver As Driver) As Integer
        Dim Result As Integer = 1
        Select Case driver
            Case Driver.One
                Result = AppUtils.Settings(PARAM_TABLE)(parameter).StepVal
            Case Driver.Two
                Result = AppUtils.Settings(PARAM_TABLE)(parameter).StepVal
        End Select
        Return Result
    End Function
    ''' <summary>
    ''' "#,##0" is returned only when the driver matches neither case. Otherwise the row's own
    ''' format string is used.
    ''' </summary>
    Private Function GetParamFormat(ByVal parameter As Integer, ByVal driver As Driver) As String
        Dim Result As String = "#,##0"
        Select Case driver
            Case Driver.One
                Result = AppUtils.Settings(PARAM_TABLE)(parameter).Format
            Case Driver.Two
                Result = AppUtils.Settings(PARAM_TABLE)(parameter).Format
        End Select
        Return Result
    End Function

    ''' <summary>
    ''' Calculate the Min and Max values to display based on the
    ''' current parameters scale, min, max and current values
    ''' </summary>
    ''' <param name="sendValues">True (default) to send the new min/max values to the relay</param>
    ''' <param name="refreshControls">True (default) to refresh the controls after validating the input</param>
    ''' <remarks></remarks>
    Public Sub UpdateAllMinMax(Optional ByVal sendValues As Boolean = True, Optional ByVal refreshControls As Boolean = True, Optional ByVal resetToDefaults As Boolean = False)
        Dim theScreen As SysConfigForm = AppScreens.r(AppScreens.ScnName(Screens.Index.CFG))

        ' SelectedIndex is zero-based and parameters are 1-based, hence + 1. With no selection, -1
        ' becomes 0.
        UpdateMinMax(theScreen.uiMeterDriver1Param.SelectedIndex + 1, Driver.One, sendValues, refreshControls, resetToDefaults)
        UpdateMinMax(theScreen.uiMeterDriver2Param.SelectedIndex + 1, Driver.Two, sendValues, refreshControls, resetToDefaults)
    End Sub

    ''' <summary>
    ''' Applies parameter param's limits to the driver's Min and Max rows, then refreshes the
    ''' controls and, when connected and sendValues is True, writes both rows to the device.
    ''' </summary>
    Public Sub UpdateMinMax(ByVal param As Integer, ByVal driver As Driver, Optional ByVal sendValues As Boolean = True, Optional ByVal refreshControls As Boolean = True, Optional ByVal resetToDefaults As Boolean = False)
        Dim indexMax As String = ""
        Dim indexMin As String = ""
        Dim defaultMin As String
        Dim defaultMax As String

        ' The variable named indexMax gets the Min row key and indexMin gets the Max row key. The
        ' first UpdateValues call, with True, therefore sets the Min row's default to the
        ' parameter's minimum.
        Select Case driver
            Case Driver.One
                indexMax = CStr(Index.Min1)
                indexMin = CStr(Index.Max1)
            Case Driver.Two
                indexMax = CStr(Index.Min2)
                indexMin = CStr(Index.Max2)
        End Select

        ' UpdateValues fills these ByRef with each row's Current value as it stood before the row
        ' was changed. These are the values passed to EditSetting below.
        defaultMax = ""
        defaultMin = ""
        UpdateValues(CStr(param), driver, indexMax, defaultMax, True, resetToDefaults) 'min and max values are inverted ???
        UpdateValues(CStr(param), driver, indexMin, defaultMin, False, resetToDefaults)

        ' The screen text comes from the rows' Current values. The rows must therefore be updated
        ' before this point.
        If refreshControls Then
            MinimumValueValidated(driver)
            MaximumValueValidated(driver)
            RefreshMinMaxControls(driver)
        End If

        ' The Min row is written before the Max row, and metering is re-enabled only after both
        ' writes.
        With AppUtils.Comm
            If .IsConnected And sendValues Then
                .EditSetting(TABLE, indexMax, defaultMax, "", False, True)
                .EditSetting(TABLE, indexMin, defaultMin, "", True, False)
                .MeteringDisabled = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Copies a parameter's scale, step, limits, unit and format onto one MDV limit row. Its
    ''' DefaultVal becomes the parameter's Min or Max, depending on updatingMin. For example, limits
    ''' -500 and 500 give the Min row a default of -500 and the Max row a default of 500.
    ''' </summary>
    Private Sub UpdateValues(ByVal paramIndex As String, ByVal driver As Driver, ByVal settingIndex As String, ByRef preValue As String, ByVal updatingMin As Boolean, Optional ByVal resetToDefaults As Boolean = False)

        Dim theParamSettings As Settings = AppUtils.Settings(PARAM_TABLE)
        Dim theStep As Integer
        Dim theScale As Integer
        Dim theFormat As String

        theStep = GetParamStep(paramIndex, driver)
        theScale = GetParamScale(paramIndex, driver)
        theFormat = GetParamFormat(paramIndex, driver)

        With AppUtils.Settings(TABLE)(settingIndex)
            preValue = .Current
            .Scale = theScale
            .StepVal = theStep
            .Min = CInt(theParamSettings(paramIndex).Min)
            .Max = CInt(theParamSettings(paramIndex).Max)
            If updatingMin Then
                .DefaultVal = .Min
            Else
                .DefaultVal = .Max
            End If
            .BestcomsUnit = theParamSettings(paramIndex).BestcomsUnit
            ' Without a reset, Current keeps its old value. Nothing here clamps it to the new Min
            ' and Max.
            If resetToDefaults Then
                .Current = .DefaultVal
            End If
            .Format = theFormat
        End With
    End Sub

    ''' <summary>
    ''' Same copy as the overload above, but Current is set directly from minValue or maxValue,
    ''' whichever matches updatingMin. The other argument is ignored, and no previous value is
    ''' returned.
    ''' </summary>
    Private Sub UpdateValues(ByVal paramIndex As String, ByVal driver As Driver, ByVal settingIndex As String, ByVal updatingMin As Boolean, Optional ByVal minValue As String = "0", Optional ByVal maxValue As String = "0")

        Dim theParamSettings As Settings = AppUtils.Settings(PARAM_TABLE)
        Dim theStep As Integer
        Dim theScale As Integer
        Dim theFormat As String

        theStep = GetParamStep(paramIndex, driver)
        theScale = GetParamScale(paramIndex, driver)
        theFormat = GetParamFormat(paramIndex, driver)

        With AppUtils.Settings(TABLE)(settingIndex)
            .Scale = theScale
            .StepVal = theStep
            .Min = CInt(theParamSettings(paramIndex).Min)
            .Max = CInt(theParamSettings(paramIndex).Max)
            If updatingMin Then
                .DefaultVal = .Min
                .Current = minValue
            Else
                .DefaultVal = .Max
                .Current = maxValue
            End If
            .BestcomsUnit = theParamSettings(paramIndex).BestcomsUnit
            .Format = theFormat
        End With
    End Sub

    ''' <summary>
    ''' Writes both limit rows' Current values, unscaled and formatted, into the driver's Min and
    ''' Max text boxes.
    ''' </summary>
    Private Sub RefreshMinMaxControls(ByVal driver As Driver)
        Dim theScreen As SysConfigForm = AppScreens.r(AppScreens.ScnName(Screens.Index.CFG))
        Dim indexMax As String = ""
        Dim indexMin As String = ""
        Dim theScale As Integer
        Dim theFormat As String
        Dim minValue As Single
        Dim maxValue As Single

        Select Case driver
            Case Driver.One
                indexMax = CStr(Index.Min1)
                indexMin = CStr(Index.Max1)
            Case Driver.Two
                indexMax = CStr(Index.Min2)
                indexMin = CStr(Index.Max2)
        End Select

        ' Scale and format come from the Min row and are used for both texts. This works because
        ' UpdateValues gives both rows the same parameter's scale and format. For example, Current
        ' 1500 with Scale 10 and format "#,##0" displays "150".
        theScale = AppUtils.Settings(TABLE)(indexMax).Scale
        theFormat = AppUtils.Settings(TABLE)(indexMax).Format
        minValue = CInt(AppUtils.Settings(TABLE)(indexMax).Current) / theScale
        maxValue = CInt(AppUtils.Settings(TABLE)(indexMin).Current) / theScale

        Select Case driver
            Case Driver.One
                theScreen.uiMeterDriver1Min.Text = Format(minValue, theFormat)
                theScreen.uiMeterDriver1Max.Text = Format(maxValue, theFormat)
            Case Driver.Two
                theScreen.uiMeterDriver2Min.Text = Format(minValue, theFormat)
                theScreen.uiMeterDriver2Max.Text = Format(maxValue, theFormat)
        End Select
    End Sub

    Public Sub MaximumValueValidated(ByVal driver As Driver)
        Dim indexMax As String = ""
        Dim indexMin As String = ""
        Dim theStep As Integer
        Dim theMax As Long

        Select Case driver
            Case Driver.One
                indexMax = CStr(Index.Min1)
                indexMin = CStr(Index.Max1)
            Case Driver.Two
                indexMax = CStr(Index.Min2)
                indexMin = CStr(Index.Max2)
        End Select
        theStep = AppUtils.Settings(TABLE)(indexMin).StepVal

        theMax = AppUtils.Settings(TABLE)(indexMin).Current
    End Sub

    Public Sub MinimumValueValidated(ByVal driver As Driver)
        Dim indexMax As String = ""
        Dim indexMin As String = ""
        Dim theStep As Integer
        Dim theMin As Long

        Select Case driver
            Case Driver.One
                indexMax = CStr(Index.Min1)
                indexMin = CStr(Index.Max1)
            Case Driver.Two
                indexMax = CStr(Index.Min2)
                indexMin = CStr(Index.Max2)
        End Select
        theStep = AppUtils.Settings(TABLE)(indexMin).StepVal

        theMin = AppUtils.Settings(TABLE)(indexMax).Current
    End Sub

    ''' <summary>
    ''' Reads both Param rows from the device when connected, then rebuilds both drivers' ranges
    ''' locally from the values read.
    ''' </summary>
    Public Sub ReadParamsToUpdateAllRanges()

        If AppUtils.Comm.IsConnected Then
            AppUtils.Comm.ReadSetting(AppScreens.MainMDI, TABLE, CStr(Index.Param1), True, True)
            AppUtils.Comm.ReadSetting(AppScreens.MainMDI, TABLE, CStr(Index.Param2), True, True)
        End If

        AppScreens.MainMDI.ClearStatusBar()

        ' Param1's scale is used to unscale both Param1 and Param2.
        Dim theScale As Integer = AppUtils.Settings(TABLE)(Index.Param1).Scale
        Dim theParam1 As Integer = CInt(AppUtils.Settings(TABLE)(Index.Param1).Current) / theScale
        Dim theParam2 As Integer = CInt(AppUtils.Settings(TABLE)(Index.Param2).Current) / theScale
        ' False keeps UpdateMinMax from writing the ranges back to the device they were just read
        ' from.
        UpdateMinMax(theParam1, Driver.One, False)
        UpdateMinMax(theParam2, Driver.Two, False)
    End Sub


    ''' <summary>
    ''' Sets driver 1's combo selection from Param1 and stores the supplied min and max strings as
    ''' the limit rows' Current values. It does not change the limit text boxes.
    ''' </summary>
    Public Sub UpdateDriver1ParamsAndMinMaxValues(ByVal minValue As String, ByVal maxValue As String)
        Dim theScale As Integer = AppUtils.Settings(TABLE)(Index.Param1).Scale
        Dim theParam1 As Integer = CInt(AppUtils.Settings(TABLE)(Index.Param1).Current) / theScale
        Dim theScreen As SysConfigForm = AppScreens.r(AppScreens.ScnName(Screens.Index.CFG))
        ' Param1 holds a 1-based parameter number times its scale, hence - 1 for the zero-based
        ' combo index. UpdateListFlag is not raised here.
        theScreen.uiMeterDriver1Param.SelectedIndex = theParam1 - 1
        ' The "0" arguments fill the slot that each branch of UpdateValues ignores. The Min row
        ' takes minValue and the Max row takes maxValue.
        UpdateValues(CStr(theParam1), Driver.One, CStr(Index.Min1), True, minValue, "0")
        UpdateValues(CStr(theParam1), Driver.One, CStr(Index.Max1), False, "0", maxValue)
        MinimumValueValidated(Driver.One)
        MaximumValueValidated(Driver.One)
    End Sub

    ''' <summary>
    ''' Driver 2 counterpart of UpdateDriver1ParamsAndMinMaxValues, working on Param2, Min2 and
    ''' Max2.
    ''' </summary>
    Public Sub UpdateDriver2ParamsAndMinMaxValues(ByVal minValue As String, ByVal maxValue As String)
        Dim theScale As Integer = AppUtils.Settings(TABLE)(Index.Param2).Scale
        Dim theParam2 As Integer = CInt(AppUtils.Settings(TABLE)(Index.Param2).Current) / theScale
        Dim theScreen As SysConfigForm = AppScreens.r(AppScreens.ScnName(Screens.Index.CFG))
        theScreen.uiMeterDriver2Param.SelectedIndex = theParam2 - 1
        UpdateValues(CStr(theParam2), Driver.Two, CStr(Index.Min2), True, minValue, "0")
        UpdateValues(CStr(theParam2), Driver.Two, CStr(Index.Max2), False, "0", maxValue)
        MinimumValueValidated(Driver.Two)
        MaximumValueValidated(Driver.Two)
    End Sub

#End Region

#Region " Class Enums "

    ''' <summary>
    ''' Selects which pair of MDV rows and which screen controls a call works on: One is 0 and Two
    ''' is 1.
    ''' </summary>
    Enum Driver
        One
        Two
    End Enum

    ''' <summary>
    ''' Index of settings on the MDV data table.
    ''' </summary>
    ''' <remarks></remarks>
    Enum Index
        ''' <summary>
        ''' Each value is converted with CStr to form an MDV row key, so Index.Max1 addresses row
        ''' "31". Rows 1x and 3x belong to driver 1, and rows 2x and 4x belong to driver 2.
        ''' </summary>
        Enable1 = 10
        Param1 = 11
        Enable2 = 20
        Param2 = 21
        Max1 = 31
        Min1 = 32
        Max2 = 41
        Min2 = 42
    End Enum

#End Region

End Class

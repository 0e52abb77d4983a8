' Keeps two tables in AppUtils.Settings current: "PC", holding this program's formatted version,
' and "FIRMWARE", holding ten entries that describe the connected unit. InitPCVersion and
' InitFirmwareVersion must run first, because every other routine looks those tables up by key and
' position. ReadFirmwareInfo sends the gf-ver command and passes the reply to
' RefreshFirmwareVersionInfo. That routine parses labeled lines, fills AppUtils.UnitStyleCodes,
' converts build dates and writes all ten values back. ReadFirmwareInfo then disconnects if the
' model stayed offline and shows the values on the configuration screen. CCCheckOk separately
' matches a code expression against one field of a dotted value.
Imports System.Globalization
Imports DECS400.AppObjects

Module BuildInfo

    ''' <summary>
    ''' Set to True once the expected model is parsed; nothing in this module sets it back to False
    ''' or reads it.
    ''' </summary>
    Public _ignorePSSstyleChange As Boolean

#Region "CONST"

    ''' <summary>
    ''' Appended as two digits to the PC version in test mode, so 9 becomes the suffix "09".
    ''' </summary>
    Public Const CC As Integer = 9
    Public Const PC_TABLE As String = "PC"
    Public Const FIRM_TABLE As String = "FIRMWARE"
    ''' <summary>
    ''' Style text longer than this has its final character taken as the FLM code and is then cut to
    ''' this length.
    ''' </summary>
    Public Const STYLE_LENGTH As Integer = 24

    ''' <summary>
    ''' Not a constant: InitFirmwareVersion assigns it, so it is Nothing until then. The model check
    ''' and the app-version check both compare against it.
    ''' </summary>
    Public OFFLINE As String
    Public Const OFFLINE_VAL As String = "--"
    Public Const OFFLINE_DATE As String = "--/--/----"
    Public Const OFFLINE_PART_NUM As String = "----------"

    ''' <summary>
    ''' Labels searched for in the gf-ver reply. ParseVersionInfo finds each one with IndexOf and
    ''' strips exactly its length, so the spacing inside each label must match the reply character
    ''' for character.
    ''' </summary>
    Public Const MODEL_NUM_MSG As String = "Model  Number :"
    Public Const STYLE_NUM_MSG As String = "Style  Number :"
    Public Const APP_VER_MSG As String = "App   Program : VER"
    Public Const DSP_VER_MSG As String = "DSP   Program : VER"
    Public Const BOOT_VER_MSG As String = "Boot  Program : VER"
    Public Const SERIAL_NUM_MSG As String = "Serial Number :"
    Public Const APP_PART_NUM_MSG As String = "App   Part #  :"

    Private _temp As String

#End Region

#Region "ENUMS"

    ''' <summary>
    ''' Positions of the ten entries in the FIRMWARE table. RefreshVersionControls and
    ''' GetVersionLabelsAndValuesString use the raw numbers 0 to 9 instead of these names, so any
    ''' renumbering must be mirrored there.
    ''' </summary>
    Public Enum FirmwareIndex
        MODEL = 0
        STYLE = 1
        APP = 2
        DSP = 3
        BOOT = 4
        SERIAL = 5
        APP_DATE = 6
        DSP_DATE = 7
        BOOT_DATE = 8
        APP_PART_NUM = 9
    End Enum

#End Region

#Region "Version Information"

    ''' <summary>
    ''' Registers a one-entry PC table whose entry 0 holds the current formatted version, with its
    ''' default set to that same value, and logs it.
    ''' </summary>
    Public Sub InitPCVersion(ByRef MainMDI As MDIMainForm)
        Dim linePCVersion As New DECSLibrary.Settings
        Dim setting As New DECSLibrary.Setting
        setting = GetPCVersion()
        setting.Index = 0
        setting.Name = MLString.ml_string(1513, "PC Version #")
        setting.Description = setting.Name
        setting.PrintDescription = setting.Name
        setting.DefaultVal = setting.Current
        setting.Access = "N"
        linePCVersion.Add(setting.Index, setting)

        AppUtils.Settings.Add(PC_TABLE, linePCVersion)
        AppUtils.FileIO.UpdateLog("PC, " & setting.Index & " ==> " & setting.Current)
    End Sub

    Public Function GetPCVersion() As DECSLibrary.Setting

        Dim setting As New DECSLibrary.Setting

        'Pull PC build info
        Dim productVersionDelimiter() As Char = {"."c}
        Dim productVersion() As String = Application.ProductVersion.Split(productVersionDelimiter)

        setting.Current = Format(CInt(productVersion(0)), "#0") & productVersionDelimiter(0) & _
                          Format(CInt(productVersion(1)), "00") & productVersionDelimiter(0) & _
                          Format(CInt(productVersion(2)), "00")

        If AppTest.TestMode Then
            setting.Current = setting.Current & productVersionDelimiter(0) & Format(CInt(productVersion(3)), "00") & productVersionDelimiter(0) & Format(CC, "00")
        End If

        Return setting

    End Function

    ''' <summary>
    ''' Applies the same three-part formatting to a supplied string without the test-mode suffix, so
    ''' 1.5.12 gives 1.05.12; any parts beyond the third are dropped.
    ''' </summary>
    Public Function GetPCVersion(ByVal productVersion As String) As String

        Dim delimiter As String = "."
        Dim currentNumber As String = ""

        Dim delimiters() As Char = delimiter.ToCharArray
        Dim versions() As String = productVersion.Split(delimiters)

        currentNumber = Format(CInt(versions(0)), "#0") & delimiter & _
                        Format(CInt(versions(1)), "00") & delimiter & _
                        Format(CInt(versions(2)), "00")

        Return currentNumber

    End Function

    ''' <summary>
    ''' Sends gf-ver through AppUtils.Comm and collects the reply in tempData. It refreshes the
    ''' FIRMWARE table from that reply and echoes it to the test window before judging the result.
    ''' </summary>
    Public Sub ReadFirmwareInfo(ByRef MainMDI As MDIMainForm)

        Dim bConnected As Boolean = True

        Try
            Dim previousFirmwareModel As String
            Dim tempData As String = ""

            AppUtils.Comm.SendCommandGetResponse("gf-ver", tempData, ">", False, 0, 60000, False, True)
            RefreshFirmwareVersionInfo(tempData)

            AppTest.UpdateTestWindow(tempData)

            ' After RefreshFirmwareVersionInfo, the model entry holds OFFLINE when the reply was
            ' empty, named another model or failed the app-version check. If that routine threw,
            ' the previous values remain instead. The disconnect and message run only while the
            ' link is still open, so when ParseVersionInfo has already disconnected, no second
            ' message appears.
            previousFirmwareModel = AppUtils.Settings.Item(FIRM_TABLE)(FirmwareIndex.MODEL).Current

            If previousFirmwareModel = OFFLINE Then
                If AppUtils.Comm.IsConnected = True Then
                    AppUtils.Comm.Disconnect()
                    AppUtils.DisplayMessageBox(AppUtilities.MessageCases.CommConnectInvalidData)
                End If
                AppUtils.FileIO.UpdateLog("Communications Closed - Invalid Firmware Info")

            Else

                ' Display the version info. Now the unit has ACCEPTED the connection.
                AppUtils.FileIO.UpdateLog("Firmware Version Accepted:  Communications Opened")

            End If

            ' Runs on both branches, so the screen shows placeholders after a rejected unit.
            RefreshVersionControls()

        Catch ex As Exception
            ' Errors from the command or the screen update surface here; parsing errors are caught
            ' and logged inside RefreshFirmwareVersionInfo.
            MessageBox.Show(ex.Message, "ReadFirmwareInfo ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the ten-entry FIRMWARE table with placeholder values, added in FirmwareIndex order.
    ''' It must run before any routine that reads or refreshes that table.
    ''' </summary>
    Public Sub InitFirmwareVersion(ByRef MainMDI As MDIMainForm)

        Dim lineFirmwareVersion As New DECSLibrary.Settings

        OFFLINE = "<<DISCONNECTED>>"

        Try
            Dim p_fwUnknown As String
            ' Gives "--.--.--", three dot-separated parts, so RemoveInHouseVersionInfo can split a
            ' placeholder version without an index error.
            p_fwUnknown = OFFLINE_VAL & "." & OFFLINE_VAL & "." & OFFLINE_VAL

            Dim unitDate, unitApp, unitDsp, unitBoot, unitSerial, unitStyle, unitModel, _
                partnumApp, dspDate, bootDate As DECSLibrary.Setting

            ' Read firmware version
            unitModel = InitFirmwareVersion_Setting(FirmwareIndex.MODEL, MLString.ml_string(1576, "Unit Model"), OFFLINE)
            lineFirmwareVersion.Add(unitModel.Index, unitModel)

            unitStyle = InitFirmwareVersion_Setting(FirmwareIndex.STYLE, MLString.ml_string(1577, "Unit Style"), OFFLINE_VAL)
            lineFirmwareVersion.Add(unitStyle.Index, unitStyle)

            unitApp = InitFirmwareVersion_Setting(FirmwareIndex.APP, MLString.ml_string(1578, "Unit Application Ver Number"), p_fwUnknown)
            lineFirmwareVersion.Add(unitApp.Index, unitApp)

            unitDsp = InitFirmwareVersion_Setting(FirmwareIndex.DSP, MLString.ml_string(1579, "Unit DSP Ver Number"), p_fwUnknown)
            lineFirmwareVersion.Add(unitDsp.Index, unitDsp)

            unitBoot = InitFirmwareVersion_Setting(FirmwareIndex.BOOT, MLString.ml_string(1580, "Unit Boot Ver Number"), p_fwUnknown)
            lineFirmwareVersion.Add(unitBoot.Index, unitBoot)

            unitSerial = InitFirmwareVersion_Setting(FirmwareIndex.SERIAL, MLString.ml_string(1581, "Unit Serial Number"), OFFLINE_VAL)
            lineFirmwareVersion.Add(unitSerial.Index, unitSerial)

            unitDate = InitFirmwareVersion_Setting(FirmwareIndex.APP_DATE, MLString.ml_string(1582, "Unit Application Build Date"), OFFLINE_DATE)
            lineFirmwareVersion.Add(unitDate.Index, unitDate)

            dspDate = InitFirmwareVersion_Setting(FirmwareIndex.DSP_DATE, MLString.ml_string(1583, "Unit DSP Build Date"), OFFLINE_DATE)
            lineFirmwareVersion.Add(dspDate.Index, dspDate)

            bootDate = InitFirmwareVersion_Setting(FirmwareIndex.BOOT_DATE, MLString.ml_string(1584, "Unit Boot Build Date"), OFFLINE_DATE)
            lineFirmwareVersion.Add(bootDate.Index, bootDate)

            partnumApp = InitFirmwareVersion_Setting(FirmwareIndex.APP_PART_NUM, MLString.ml_string(1585, "Unit Application Part Number"), OFFLINE_PART_NUM)
            lineFirmwareVersion.Add(partnumApp.Index, partnumApp)

            ' The table is registered only after all ten entries are added; an exception before
            ' this point is logged and leaves no FIRMWARE table.
            AppUtils.Settings.Add(FIRM_TABLE, lineFirmwareVersion)

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Uses the display name for the name, description and print description, and the placeholder
    ''' as both the default and the current value.
    ''' </summary>
    Private Function InitFirmwareVersion_Setting(ByVal p_Index As Integer, ByVal p_Name As String, ByVal p_Default As String) As DECSLibrary.Setting

        Dim setting As New DECSLibrary.Setting

        setting.Index = p_Index
        setting.Name = p_Name
        setting.Description = p_Name
        setting.PrintDescription = p_Name
        setting.DefaultVal = p_Default
        setting.Current = p_Default
        setting.Access = "N"

        Return setting

    End Function

    ''' <summary>
    ''' Recomputes the PC version and overwrites entry 0, so the test-mode suffix follows the
    ''' current TestMode setting.
    ''' </summary>
    Public Sub RefreshPCVersionInfo()

        Dim setting As DECSLibrary.Setting = GetPCVersion()

        AppUtils.Settings.Item(PC_TABLE)(0).Current = setting.Current

    End Sub


    ''' <summary>
    ''' Parses a gf-ver reply into ten local settings that start as placeholders, then writes all of
    ''' them to the FIRMWARE table on every normal exit. Fields the reply did not fill show
    ''' placeholders, including the part number, which is never parsed here. Any exception is logged
    ''' and leaves the table unchanged.
    ''' </summary>
    Public Sub RefreshFirmwareVersionInfo(ByVal Data As String)
        Try
            Dim responseVersions As String = Data
            Dim unitModel, unitStyle, unitApp, unitDsp, unitBoot, unitSerial, unitDate, _
                dspDate, bootDate, partnumApp, unitCC As New DECSLibrary.Setting

            unitModel.Current = OFFLINE
            unitStyle.Current = OFFLINE_VAL
            unitApp.Current = String.Format("{0}.{0}.{0}", OFFLINE_VAL)
            unitDsp.Current = String.Format("{0}.{0}.{0}", OFFLINE_VAL)
            unitBoot.Current = String.Format("{0}.{0}.{0}", OFFLINE_VAL)
            unitSerial.Current = OFFLINE_VAL
            unitDate.Current = OFFLINE_DATE
            dspDate.Current = OFFLINE_DATE
            bootDate.Current = OFFLINE_DATE
            partnumApp.Current = OFFLINE_PART_NUM
            unitCC.Current = "E"

            ' An empty reply warns only while connected, then stores the placeholders.
            If responseVersions = "" Then
                If AppUtils.Comm.IsConnected = True Then
                    MessageBox.Show(AppUtils.Substitute(MLString.ml_string(1589, "No data was received from the %0!"), "DECS-400"), MLString.ml_string(1587, "Invalid Data!"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
                RefreshFirmwareSettings(unitModel.Current, unitStyle.Current, unitApp.Current, unitDsp.Current, unitBoot.Current, unitSerial.Current, _
                                        unitDate.Current, dspDate.Current, bootDate.Current, partnumApp.Current)
                Exit Sub
            End If

            ' A missing label, or a label not followed by a line feed, makes ParseVersionInfo
            ' throw, which lands in the log handler below.
            ParseVersionInfo(unitModel, Data, MODEL_NUM_MSG)

            ' The model text must match this string exactly; anything else is treated as the wrong
            ' unit.
            If unitModel.Current = "DECS-400" Then

                _ignorePSSstyleChange = True

                ParseVersionInfo(unitStyle, Data, STYLE_NUM_MSG)

                ' The style line contains the model text, which is removed here. For example,
                ' M-1-L-C-N with model M becomes -1-L-C-N, and ParseStyleInfo drops the leading
                ' character and splits the rest into four codes.
                Dim tempData As String = unitStyle.Current.Replace(unitModel.Current, "")
                ParseStyleInfo(tempData)

                ParseVersionInfo(unitApp, Data, APP_VER_MSG)
                ' ParseVersionInfo sets OFFLINE here after rejecting the version and
                ' disconnecting, so model, style and app are reset and the placeholders are stored
                ' before leaving.
                If unitApp.Current = OFFLINE Then
                    unitModel.Current = OFFLINE
                    unitStyle.Current = OFFLINE_VAL
                    unitApp.Current = String.Format("{0}.{0}.{0}", OFFLINE_VAL)
                    RefreshFirmwareSettings(unitModel.Current, unitStyle.Current, unitApp.Current, unitDsp.Current, unitBoot.Current, unitSerial.Current, _
                                            unitDate.Current, dspDate.Current, bootDate.Current, partnumApp.Current)
                    Exit Sub
                End If
                ParseVersionInfo(unitDsp, Data, DSP_VER_MSG)
                ParseVersionInfo(unitBoot, Data, BOOT_VER_MSG)
                ParseVersionInfo(unitSerial, Data, SERIAL_NUM_MSG)

                ' The version text is passed by reference. ParseDateInfo parses everything from
                ' its first space as a date and removes it, leaving only the version number in the
                ' app, DSP and boot entries.
                ParseDateInfo(unitDate, unitApp.Current, " ")

                ParseDateInfo(dspDate, unitDsp.Current, " ")

                ParseDateInfo(bootDate, unitBoot.Current, " ")

            Else
                unitModel.Current = OFFLINE
                If AppUtils.Comm.IsConnected = True Then
                    MessageBox.Show(AppUtils.Substitute(MLString.ml_string(1590, "This unit is not a %0!"), "DECS-400"), MLString.ml_string(1591, "Wrong Unit!"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If

                RefreshFirmwareSettings(unitModel.Current, unitStyle.Current, unitApp.Current, unitDsp.Current, unitBoot.Current, unitSerial.Current, _
                                        unitDate.Current, dspDate.Current, bootDate.Current, partnumApp.Current)
                Exit Sub

            End If

            ' For example, a 25-character style gives its last character to FLM and keeps the
            ' first 24.
            If unitStyle.Current.Length > STYLE_LENGTH Then
                AppUtils.UnitStyleCodes.FLM = unitStyle.Current.Substring(unitStyle.Current.Length - 1, 1)
                unitStyle.Current = unitStyle.Current.Remove(STYLE_LENGTH)
            End If

            RefreshFirmwareSettings(unitModel.Current, unitStyle.Current, unitApp.Current, unitDsp.Current, unitBoot.Current, unitSerial.Current, _
                                    unitDate.Current, dspDate.Current, bootDate.Current, partnumApp.Current)

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog(String.Format("   ==> {0}{1}{2}", ex.Message, vbNewLine, ex.StackTrace))
        End Try


    End Sub

    ''' <summary>
    ''' Takes the text after a label up to the next line feed, strips the label and trims. For the
    ''' app version it also reads the two characters at 1-based positions 12 and 13. In
    ''' 1.02.03.04.11 these are 11, which is above 9, so the user is warned, the link is closed and
    ''' the value becomes OFFLINE. A value shorter than 12 characters yields empty text there, and
    ''' CDbl throws.
    ''' </summary>
    Private Sub ParseVersionInfo(ByRef setting As DECSLibrary.Setting, ByVal data As String, ByVal lookFor As String)
        Dim value As String = ""

        If lookFor = APP_VER_MSG Then
            value = data.Substring(data.IndexOf(lookFor))
            value = Left(value, value.IndexOf(vbLf)).Trim 'end of the line
            value = value.Remove(0, Len(lookFor)).Trim

            setting.Current = value

            value = Mid(value, 12, 2)
            If CDbl(value) > 9 Then
                Dim message1, message2 As String

                message1 = AppUtils.Substitute(MLString.ml_string(2092, "Invalid data received from the %0. Communications will be closed."), "DECS-400") & _
                           vbNewLine & _
                           MLString.ml_string(1325, "Please try again.") & _
                           vbNewLine & vbNewLine & _
                           String.Format("{0}:  ", MLString.ml_string(2093, "Possible Cause")) & _
                           vbNewLine & _
                           AppUtils.Substitute(MLString.ml_string(2095, "> You were trying to communicate with a %0 that contains a newer firmware version that this version of BESTCOMS cannot support."), "DECS-400") & _
                           vbNewLine & _
                           MLString.ml_string(2096, "Please contact Basler to obtain a newer version of BESTCOMS.")

                message2 = AppUtils.Substitute(MLString.ml_string(1494, "Invalid %0 Data!"), "DECS-400")

                MessageBox.Show(message1, message2, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                AppUtils.Comm.Disconnect()
                setting.Current = OFFLINE
            End If
        Else

            value = data.Substring(data.IndexOf(lookFor))
            value = Left(value, value.IndexOf(vbLf)).Trim 'end of the line
            value = value.Remove(0, Len(lookFor)).Trim

            setting.Current = value

        End If

    End Sub

    ''' <summary>
    ''' Takes the text from the first lookFor character to the end and parses it with en-US rules.
    ''' It formats the result in the thread's culture, reparses that and stores the short date. If
    ''' lookFor is absent, IndexOf returns -1 and Substring throws; the error is logged, the date
    ''' becomes the placeholder and data stays unchanged.
    ''' </summary>
    Private Sub ParseDateInfo(ByRef setting As DECSLibrary.Setting, ByRef data As String, ByVal lookFor As String)

        Try
            Dim value As String = data
            value = value.Substring(data.IndexOf(lookFor)).Trim
            ' Removes the date text from the caller's string; Replace removes every occurrence,
            ' not only the trailing one.
            data = data.Replace(value, "").Trim
            Dim d_cultureSystem As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
            Dim p_dateTime As System.DateTime = System.DateTime.Parse(value, New CultureInfo("en-US"))
            value = String.Format("{0}", p_dateTime.ToString(d_cultureSystem))
            setting.Current = DateTime.Parse(value).ToShortDateString()
            d_cultureSystem = Nothing
        Catch ex As Exception
            AppUtils.FileIO.UpdateLog(String.Format("   ==> {0}{1}{2}", ex.Message, vbNewLine, ex.StackTrace))
            setting.Current = OFFLINE_DATE
        End Try

    End Sub

    ''' <summary>
    ''' Removes spaces, drops the first character and needs at least four dash-separated fields.
    ''' Fewer fields, or an empty string, throws to the caller's handler. The fields fill
    ''' PSSEnableCode, PowerSupplyCode, CTRatingCode and BatteryEnableCode in that order.
    ''' </summary>
    Private Sub ParseStyleInfo(ByRef styleData As String)
        Dim delimitersDash() As Char = {"-"c}
        Dim delimitedStyleData() As String

        Dim value As String = styleData.Replace(" ", "").Trim
        value = value.Substring(1, value.Length - 1)

        delimitedStyleData = value.Split(delimitersDash)

        With AppUtils.UnitStyleCodes

            .PSSEnableCode = delimitedStyleData(0)
            .PowerSupplyCode = delimitedStyleData(1)
            .CTRatingCode = delimitedStyleData(2)
            .BatteryEnableCode = delimitedStyleData(3)

        End With

    End Sub

    ''' <summary>
    ''' Keeps the first three dot-separated parts, so 1.02.03.04.11 shows as 1.02.03; fewer than
    ''' three parts throws an index error.
    ''' </summary>
    Private Function RemoveInHouseVersionInfo(ByVal longVersion As DECSLibrary.Setting) As String

        Dim delimitersDot() As Char = {"."c}
        Dim delimitedVersion() As String

        delimitedVersion = longVersion.Current.Split(delimitersDot)
        Return delimitedVersion(0) & "." & delimitedVersion(1) & "." & delimitedVersion(2)

    End Function

    ''' <summary>
    ''' Writes all ten values to the FIRMWARE table in FirmwareIndex order, one call per entry.
    ''' </summary>
    Private Sub RefreshFirmwareSettings(ByVal model As String, ByVal style As String, ByVal app As String, ByVal dsp As String, ByVal boot As String,
                                         ByVal serial As String, ByVal appDate As String, ByVal dspDate As String, ByVal bootDate As String,
                                         ByVal appPartNum As String)
        RefreshFirmwareSetting(FirmwareIndex.MODEL, model)
        RefreshFirmwareSetting(FirmwareIndex.STYLE, style)
        RefreshFirmwareSetting(FirmwareIndex.APP, app)
        RefreshFirmwareSetting(FirmwareIndex.DSP, dsp)
        RefreshFirmwareSetting(FirmwareIndex.BOOT, boot)
        RefreshFirmwareSetting(FirmwareIndex.SERIAL, serial)
        RefreshFirmwareSetting(FirmwareIndex.APP_DATE, appDate)
        RefreshFirmwareSetting(FirmwareIndex.DSP_DATE, dspDate)
        RefreshFirmwareSetting(FirmwareIndex.BOOT_DATE, bootDate)
        RefreshFirmwareSetting(FirmwareIndex.APP_PART_NUM, appPartNum)
    End Sub

    ''' <summary>
    ''' Depends on InitFirmwareVersion having registered the table under FIRM_TABLE.
    ''' </summary>
    Private Sub RefreshFirmwareSetting(ByVal SettingIndex As Integer, ByVal Value As String)
        AppUtils.Settings.Item(FIRM_TABLE)(SettingIndex).Current = Value
    End Sub

    ''' <summary>
    ''' Fills the configuration screen, fetched from AppScreens and cast to SysConfigForm, from the
    ''' two tables. Outside test mode the version strings are cut to three parts; in test mode they
    ''' are shown in full. The part number entry, index 9, is not displayed.
    ''' </summary>
    Public Sub RefreshVersionControls()

        With CType(AppScreens.r(AppScreens.ScnName(Screens.Index.CFG)), SysConfigForm)

            .lblPCVersion.Text = AppUtils.Settings.Item(PC_TABLE)(0).Current
            If Not AppTest.TestMode Then
                .uiFirmwareAppVer.Text = RemoveInHouseVersionInfo(AppUtils.Settings.Item(FIRM_TABLE)(2))
                .uiFirmwareDspVer.Text = RemoveInHouseVersionInfo(AppUtils.Settings.Item(FIRM_TABLE)(3))
                .uiFirmwareBootVer.Text = RemoveInHouseVersionInfo(AppUtils.Settings.Item(FIRM_TABLE)(4))
            Else
                .uiFirmwareAppVer.Text = AppUtils.Settings.Item(FIRM_TABLE)(2).Current
                .uiFirmwareDspVer.Text = AppUtils.Settings.Item(FIRM_TABLE)(3).Current
                .uiFirmwareBootVer.Text = AppUtils.Settings.Item(FIRM_TABLE)(4).Current
            End If

            .uiFirmwareModel.Text = AppUtils.Settings.Item(FIRM_TABLE)(0).Current
            .uiFirmwareStyle.Text = AppUtils.Settings.Item(FIRM_TABLE)(1).Current

            .uiFirmwareAppDate.Text = AppUtils.Settings.Item(FIRM_TABLE)(6).Current
            .uiFirmwareDspDate.Text = AppUtils.Settings.Item(FIRM_TABLE)(7).Current
            .uiFirmwareBootDate.Text = AppUtils.Settings.Item(FIRM_TABLE)(8).Current
            .uiFirmwareSerial.Text = AppUtils.Settings.Item(FIRM_TABLE)(5).Current

        End With

    End Sub

    ''' <summary>
    ''' Splits on carriage returns into ten label:value lines: PC version, model, style, app version
    ''' and date, DSP version and date, boot version and date, and serial. The last line has no
    ''' trailing break, so no empty element is produced. A name or value that contains a carriage
    ''' return adds extra lines.
    ''' </summary>
    Public Function GetVersionLabelsAndValues() As String()
        Dim infoLines As String = GetVersionLabelsAndValuesString()
        Dim delimiter As String = vbCr
        Return infoLines.Split(delimiter.ToCharArray)
    End Function

    Private Function GetVersionLabelsAndValuesString() As String
        Dim infoLines As String = ""
        Dim lineBreak As String = vbCr

        infoLines &= AppUtils.Settings.Item(PC_TABLE)(0).Name & ":" & AppUtils.Settings.Item(PC_TABLE)(0).Current & lineBreak
        infoLines &= AppUtils.Settings.Item(FIRM_TABLE)(0).Name & ":" & AppUtils.Settings.Item(FIRM_TABLE)(0).Current & lineBreak

        infoLines &= AppUtils.Settings.Item(FIRM_TABLE)(1).Name & ":" & AppUtils.Settings.Item(FIRM_TABLE)(1).Current & lineBreak
        infoLines &= AppUtils.Settings.Item(FIRM_TABLE)(2).Name & ":" & AppUtils.Settings.Item(FIRM_TABLE)(2).Current & lineBreak
        infoLines &= AppUtils.Settings.Item(FIRM_TABLE)(6).Name & ":" & AppUtils.Settings.Item(FIRM_TABLE)(6).Current & lineBreak

        infoLines &= AppUtils.Settings.Item(FIRM_TABLE)(3).Name & ":" & AppUtils.Settings.Item(FIRM_TABLE)(3).Current & lineBreak
        infoLines &= AppUtils.Settings.Item(FIRM_TABLE)(7).Name & ":" & AppUtils.Settings.Item(FIRM_TABLE)(7).Current & lineBreak

        infoLines &= AppUtils.Settings.Item(FIRM_TABLE)(4).Name & ":" & AppUtils.Settings.Item(FIRM_TABLE)(4).Current & lineBreak
        infoLines &= AppUtils.Settings.Item(FIRM_TABLE)(8).Name & ":" & AppUtils.Settings.Item(FIRM_TABLE)(8).Current & lineBreak

        infoLines &= AppUtils.Settings.Item(FIRM_TABLE)(5).Name & ":" & AppUtils.Settings.Item(FIRM_TABLE)(5).Current

        Return infoLines
    End Function

#End Region

    ''' <summary>
    ''' Returns True when the expression is empty or no unit is connected. Otherwise the expression
    ''' is a comma-separated list of parts, each N+ for N or more, A-B for an inclusive range, or a
    ''' plain number. Each part is tested against the fifth dot-separated field of ccValue, and any
    ''' match gives True. For example, with a field of 09, 5-7,10+ gives False and 5-10 gives True.
    ''' </summary>
    Public Function CCCheckOk(ByVal ccValue As String, ByVal ccExpression As String) As Boolean
        Dim ccParts() As String
        Dim isVisible As Boolean = False

        If ccExpression = "" Then
            Return True
        Else
            Dim bakValues() As String
            Dim part As String
            Dim firstValue As Integer
            Dim lowerValue As Integer
            Dim rangeValues() As String
            Dim upperValue As Integer
            Dim configCode As Integer

            ccParts = ccExpression.Split(","c)
            If AppUtils.Comm.IsConnected Then
                bakValues = ccValue.Split("."c)
                ' The loop does not stop at a match, so a later malformed part still makes CInt
                ' throw; ccValue must have at least five fields.
                For Each part In ccParts
                    ' A part containing both + and - is read as a threshold, because + is tested
                    ' first.
                    If part.IndexOf("+"c) > -1 Then
                        firstValue = CInt(part.TrimEnd("+"c))
                        If CInt(bakValues(4)) >= firstValue Then
                            isVisible = True
                        End If
                    ElseIf part.IndexOf("-"c) > -1 Then
                        rangeValues = part.Split("-"c)
                        lowerValue = CInt(rangeValues(0))
                        upperValue = CInt(rangeValues(1))
                        If CInt(bakValues(4)) >= lowerValue AndAlso CInt(bakValues(4)) <= upperValue Then
                            isVisible = True
                        End If
                    Else
                        configCode = CInt(part)
                        If CInt(bakValues(4)) = configCode Then
                            isVisible = True
                        End If
                    End If
                Next
                Return isVisible
            Else
                Return True
            End If
        End If
    End Function

End Module

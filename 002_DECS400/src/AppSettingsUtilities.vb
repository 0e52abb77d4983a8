' Loads a saved settings file into the in-memory settings and gives uniform, exception-tolerant
' access to individual setting attributes. HandleSettingsFileOpen is the entry point: it compares
' database versions and asks the user before going on, resets some device state if a link is open,
' then calls HandleSettingsFile to copy writable values table by table and HandleOldSettingsFile
' to move values from older firmware layouts to their current indexes. Every other member reads or
' writes one attribute of a setting addressed by table and index, or by a sender that GetTable and
' GetTableNdx resolve to a table and index. Lookup failures are logged and turned into a fallback
' string instead of being thrown.
Imports DECSLibrary
Imports DECSLibrary.SettingsUtilities
Imports System.Resources
Imports System.Globalization
Imports System.Threading
Imports System.IO


Public Class AppSettingsUtilities

    ''' <summary>
    ''' Result of comparing a file's database version with the running database version; IsOlder and
    ''' IsNewer each trigger a confirmation prompt before loading.
    ''' </summary>
    Public Enum FileCompareResults
        IsEqual = 0
        IsOlder = 1
        IsNewer = 2
    End Enum


    ''' <summary>
    ''' Value most getters return when a lookup throws, so callers can tell a failure apart from a
    ''' real value; GetCurrent(table, index) returns an empty string instead.
    ''' </summary>
    Private ErrorMsg As String = "Error"
    ''' <summary>
    ''' Resource table of localized setting descriptions, keyed as "table-index"; GetDescription
    ''' reads it only for tables that IsXMLTable reports as XML tables.
    ''' </summary>
    Public DBStringRes As New ResourceManager("DECS400.DBStrings", System.Reflection.Assembly.GetExecutingAssembly())

    ''' <summary>
    ''' allSettings is the in-memory settings set that receives values and allNewSettings is the
    ''' file just read; fileName is used only for messages and the log. Any exception is logged and
    ''' reported in a dialog, so the caller never sees it, and allSettings may then be left partly
    ''' updated.
    ''' </summary>
    Public Sub HandleSettingsFileOpen(ByRef allSettings As AppSettingsFile, ByRef allNewSettings As AppSettingsFile, ByVal fileName As String, Optional displayFileName As Boolean = True)

        Dim name As String = fileName
        Dim result As DialogResult
        Dim strError As String = ""

        Try

            ' The version check runs before any value is copied, so answering anything but Yes
            ' leaves allSettings untouched.
            Dim ans As FileCompareResults = CompareSettingsVersions(allSettings, allNewSettings)
            If (ans = FileCompareResults.IsOlder) Then
                result = MessageBox.Show(MLString.ml_string(1469, "This settings file was saved with an older version of BESTCOMS.") + ControlChars.NewLine + ControlChars.NewLine + MLString.ml_string(1470, "Do you want continue?"), MLString.ml_string(1471, "Import Old Settings?"), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation)
                ' YesNoCancel is shown, but No and Cancel are handled the same way: the cancel is
                ' logged and nothing is loaded.
                If (result <> DialogResult.Yes) Then
                    AppObjects.AppUtils.FileIO.UpdateLog(MLString.ml_string(1472, "User Canceled Opening File:  ") + name, "")
                    Exit Sub
                End If

            ElseIf (ans = FileCompareResults.IsNewer) Then
                result = MessageBox.Show(MLString.ml_string(1473, "This settings file was saved with a newer version of BESTCOMS.") + ControlChars.NewLine + ControlChars.NewLine + MLString.ml_string(1470, "Do you want continue?") + ControlChars.NewLine + ControlChars.NewLine + MLString.ml_string(1474, "WARNING:  CONTINUING MAY CAUSE UNEXPECTED RESULTS!!"), MLString.ml_string(1475, "Attempt To Disregard Unknown Settings?"), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation)
                If (result <> DialogResult.Yes) Then
                    AppObjects.AppUtils.FileIO.UpdateLog(MLString.ml_string(1472, "User Canceled Opening File:  ") + name, "")
                    Exit Sub
                End If
            End If

            ' Make sure RTDs are cleared if online
            If (AppObjects.AppUtils.Comm.IsConnected) Then
                ' The third entry of the FIRMWARE table holds a dot-separated revision string, and
                ' its fifth field is read as the revision; for example "1.2.3.4.7" gives 7, which
                ' meets the limit of 6 and sends the three commands. A string with fewer than five
                ' fields throws and goes to the Catch.
                Dim tmp As String = AppObjects.AppUtils.Settings("FIRMWARE")(2).Current
                Dim channel() As String = tmp.Split("."c)
                Dim firmwareRev As String = CInt(channel(4))
                If (firmwareRev >= 6) Then
                    ' The three edits are sent in this order: set 91000, set 92000, then clear
                    ' 91000 again. The error text each command returns is written to strError and
                    ' not checked.
                    AppObjects.AppUtils.Comm.SendCommandGetResponse("EDIT PLC 91000=1", strError, ">", False, 0, -1, False, True)
                    AppObjects.AppUtils.Comm.SendCommandGetResponse("EDIT PLC 92000=1", strError, ">", False, 0, -1, False, True)
                    AppObjects.AppUtils.Comm.SendCommandGetResponse("EDIT PLC 91000=0", strError, ">", False, 0, -1, False, True)
                End If
            End If

            ' Copies the file's writable values first, so the remapping that follows overwrites
            ' the values just copied to the remapped indexes.
            HandleSettingsFile(allSettings, allNewSettings, fileName)

            For Each entry As DictionaryEntry In allNewSettings.Settings

                ' Keys in a dictionary are unique, so the remap runs at most once, and only when
                ' the file has a FIRMWARE table.
                If (entry.Key = "FIRMWARE") Then HandleOldSettingsFile(allSettings, allNewSettings)

            Next

            ' With displayFileName False the success message leaves out the path entirely,
            ' including the blank lines before it.
            If displayFileName Then
                name = ControlChars.NewLine + ControlChars.NewLine + name
            Else
                name = ""
            End If

            MessageBox.Show(MLString.ml_string(1476, "The settings file was opened successfully!") + name, MLString.ml_string(1477, "File Open Successful!"), MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            MessageBox.Show(MLString.ml_string(1478, "There was an error when attempting to open the settings file!") + ControlChars.NewLine + ControlChars.NewLine + name, MLString.ml_string(1479, "File Open Error:  ") + ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Reads entry "1" of each file's DatabaseVersion table and compares the two with Val, so the
    ''' comparison is numeric and not textual: "5" against "6" gives IsOlder, and "3.10" reads as
    ''' 3.1, which is less than "3.2". Text Val cannot parse reads as 0.
    ''' </summary>
    Private Function CompareSettingsVersions(ByRef allSettings As AppSettingsFile, ByRef allNewSettings As AppSettingsFile) As FileCompareResults

        Dim fileVer As String = allNewSettings.Settings("DatabaseVersion")("1").Current
        Dim databaseVer As String = allSettings.Settings("DatabaseVersion")("1").Current

        Dim ret As FileCompareResults

        If Val(fileVer) < Val(databaseVer) Then
            ret = FileCompareResults.IsOlder
        ElseIf Val(fileVer) > Val(databaseVer) Then
            ret = FileCompareResults.IsNewer
        Else
            ' Equal versions return at once, so only mismatches are written to the log.
            Return FileCompareResults.IsEqual
        End If

        ' The enum name is written into the log sentence, for example "File ver 5 IsOlder Than
        ' Database ver 6".
        AppObjects.AppUtils.FileIO.UpdateLog("File ver " + fileVer + " " + ret.ToString + " Than Database ver " + databaseVer, "")

        Return ret

    End Function

    ' Only call before settings fully handled. (Otherwise display will not reflect changes)
    Private Sub HandleOldSettingsFile(ByRef allSettings As AppSettingsFile, ByRef allNewSettings As AppSettingsFile)

        ' The first FIRMWARE entry of the file is compared with BuildInfo.OFFLINE; if they match,
        ' nothing is remapped.
        If (allNewSettings.Settings("FIRMWARE")(0).Current = BuildInfo.OFFLINE) Then
            Exit Sub    ' no restore if offline
        End If
        Dim tmp As String = allNewSettings.Settings("FIRMWARE")(2).Current
        Dim channel(), firmwareRev As String
        channel = tmp.Split("."c)
        ' The revision is the fifth dot-separated field of the third FIRMWARE entry, read the same
        ' way as in HandleSettingsFileOpen but from the file instead of from the live settings.
        firmwareRev = channel(4)

        ' Revisions below 4 kept these values at other indexes; each line copies the file's
        ' old-index value into the current index of allSettings.
        If (firmwareRev < 4) Then
            allSettings.Settings("SPT")("81").Current = allNewSettings.Settings("SPT")("49").Current
            allSettings.Settings("SPT")("77").Current = allNewSettings.Settings("SPT")("50").Current


            allSettings.Settings("LMT")("9").Current = allNewSettings.Settings("LMT")("12").Current
            allSettings.Settings("LMT")("8").Current = allNewSettings.Settings("LMT")("14").Current
            allSettings.Settings("LMT")("10").Current = allNewSettings.Settings("LMT")("18").Current

            allSettings.Settings("LMT")("218").Current = allNewSettings.Settings("LMT")("222").Current
            allSettings.Settings("LMT")("217").Current = allNewSettings.Settings("LMT")("224").Current
            allSettings.Settings("LMT")("219").Current = allNewSettings.Settings("LMT")("228").Current

            allSettings.Settings("LMT")("92").Current = allNewSettings.Settings("LMT")("82").Current

            allSettings.Settings("LMT")("282").Current = allNewSettings.Settings("LMT")("292").Current

            ' These two values are multiplied by 10 on the way across, so a stored 25 becomes 250
            ' at the new index.
            allSettings.Settings("PSS")("64").Current = allNewSettings.Settings("PSS")("50").Current * 10
            allSettings.Settings("PSS")("214").Current = allNewSettings.Settings("PSS")("200").Current * 10

        End If

        ' Checked separately from the block above, so a revision below 4 gets both remappings, and
        ' a revision from 4 to 8 gets only this one.
        If (firmwareRev < 9) Then
            allSettings.Settings("PSS")("96").Current = allNewSettings.Settings("PSS")("76").Current
            allSettings.Settings("PSS")("246").Current = allNewSettings.Settings("PSS")("226").Current

            allSettings.Settings("PSS")("97").Current = allNewSettings.Settings("PSS")("87").Current
            allSettings.Settings("PSS")("99").Current = allNewSettings.Settings("PSS")("89").Current
            allSettings.Settings("PSS")("100").Current = allNewSettings.Settings("PSS")("90").Current

            allSettings.Settings("PSS")("257").Current = allNewSettings.Settings("PSS")("237").Current
            allSettings.Settings("PSS")("259").Current = allNewSettings.Settings("PSS")("239").Current
            allSettings.Settings("PSS")("260").Current = allNewSettings.Settings("PSS")("240").Current
        End If

    End Sub

    ''' <summary>
    ''' Walks the live tables in AppObjects.AppUtils.Settings, not the file, and looks up each table
    ''' and each setting in allNewSettings by the same key. A table or setting found only in the
    ''' file is therefore ignored, and one found only in the live set is logged as missing and keeps
    ''' its current value. Values are written into allSettings.
    ''' </summary>
    Private Sub HandleSettingsFile(ByRef allSettings As AppSettingsFile, ByRef allNewSettings As AppSettingsFile, ByVal fileName As String)

        Dim NewSettings As Settings
        Dim setting As Setting
        Dim settingName, table As String

        For Each tableEntry As DictionaryEntry In AppObjects.AppUtils.Settings

            table = tableEntry.Key
            NewSettings = allNewSettings.Settings(table)

            ' A table missing from the file is logged, and every setting in that table keeps its
            ' current value.
            If Not (NewSettings Is Nothing) Then

                For Each settingEntry As DictionaryEntry In AppObjects.AppUtils.Settings(table)

                    settingName = settingEntry.Key
                    setting = NewSettings(settingName)

                    If Not (setting Is Nothing) Then

                        ' Set new values into current settings

                        If (setting.Access = "W" Or setting.Access = "RW" Or setting.Access = "RWS" Or setting.Access = "F") Then

                            ' Read/write item - assign value

                            Dim strValue As String = setting.Current


                            ' FilterSetting gets the first say on every writable value; when it
                            ' returns True the value is not assigned here.
                            If (AppObjects.AppUtils.Special.FilterSetting(allSettings.Settings, table, settingName, strValue)) Then
                                ' Do nothing in here if TRUE returned
                            Else
                                allSettings.Settings(table)(settingName).Current = strValue
                            End If

                            ' Logged for every writable setting, even when the filter kept it out.
                            ' Name and value are joined with no separator.
                            AppObjects.AppUtils.FileIO.UpdateLog("FILE " + table + "." + settingName + strValue, "")

                        Else

                            ' Readonly item.  Don't throw an exception
                            ' just don't set the value into current status
                            If Not (AppObjects.AppUtils.Comm.IsConnected) Then
                                ' Read-only values are taken from the file only when no device is
                                ' connected, and then only for the UnitStyle table; all other
                                ' read-only settings keep their current values.
                                If (table = "UnitStyle") Then
                                    allSettings.Settings(table)(settingName).Current = setting.Current
                                End If

                                ' Apps settings should be read even after offline
                            End If
                        End If
                    Else

                        AppObjects.AppUtils.FileIO.UpdateLog(table + "." + settingName + " Item Does Not Exist", "")

                    End If

                    setting = Nothing

                Next

                ' Runs once per table after all of its settings are copied, so it sees the whole
                ' table with the file's values in place.
                AppObjects.AppUtils.Special.FilterSettingGroup(allSettings.Settings, table)

            Else
                AppObjects.AppUtils.FileIO.UpdateLog(table + " Table Does Not Exist", "")

            End If

            NewSettings = Nothing

        Next

        ' The Logic block is replaced only when the version strings match exactly. On a mismatch
        ' the settings copied above stay applied and only the Logic is kept as it was.
        If (AppObjects.AppUtils.Logic.LogicData.Version = allNewSettings.Logic.Version) Then

            ' If versions match, copy Logic from file into memory
            AppObjects.AppUtils.Logic.LogicData = allNewSettings.Logic

        Else

            MessageBox.Show(MLString.ml_string(1481, "The following file does not contain compatible Logic data:") + ControlChars.NewLine + ControlChars.NewLine + fileName, MLString.ml_string(1482, "Logic Not Compatible!"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            AppObjects.AppUtils.FileIO.UpdateLog("Logic in File Not Compatible ==> " + allNewSettings.Logic.Version, "")

        End If

    End Sub


#Region " Get Common Attributes From Settings File "

    ''' <summary>
    ''' Unlike the other getters, a failed lookup here returns an empty string, not ErrorMsg.
    ''' </summary>
    Public Function GetCurrent(ByVal table As String, ByVal index As String) As String
        Try
            Return AppObjects.AppUtils.Settings(table)(index).Current
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' The sender is resolved to a table and index by GetTable and GetTableNdx. Failures inside
    ''' GetCurrent(table, index) already return an empty string, so ErrorMsg is returned only if
    ''' resolving the sender throws.
    ''' </summary>
    Public Function GetCurrent(ByVal sender As Object) As String
        Try
            Return GetCurrent(GetTable(sender), GetTableNdx(sender))
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            Return ErrorMsg
        End Try
    End Function

    ''' <summary>
    ''' Scales a raw value for display: CLng(cur) / CLng(scl) gives a Double, which is then
    ''' formatted. For example, current "1234", scale "10" and format "0.0" give "123.4". There is
    ''' no Try here, so a failed lookup (empty current, or "Error" as scale) makes CLng throw to the
    ''' caller, and a scale of 0 gives an infinite Double instead of an exception.
    ''' </summary>
    Public Function GetSetting(ByVal Table As String, ByVal Index As String) As String
        Dim cur As String = AppObjects.AppUtils.AppSettingsUtils.GetCurrent(Table, Index)
        Dim scl As String = AppObjects.AppUtils.AppSettingsUtils.GetScale(Table, Index)
        Dim frm As String = AppObjects.AppUtils.AppSettingsUtils.GetFormat(Table, Index)
        Return Format(CLng(cur) / CLng(scl), frm)
    End Function

    ''' <summary>
    ''' Same scaling as the table-and-index overload, but the sender is resolved three separate
    ''' times, once per attribute.
    ''' </summary>
    Public Function GetSetting(ByVal sender As Object) As String
        Dim cur As String = AppObjects.AppUtils.AppSettingsUtils.GetCurrent(sender)
        Dim scl As String = AppObjects.AppUtils.AppSettingsUtils.GetScale(GetTable(sender), GetTableNdx(sender))
        Dim frm As String = AppObjects.AppUtils.AppSettingsUtils.GetFormat(GetTable(sender), GetTableNdx(sender))
        Return Format(CLng(cur) / CLng(scl), frm)
    End Function

    ''' <summary>
    ''' The getters from here on share one pattern: resolve the sender to a table and index, read
    ''' one property of that Setting, and log and return ErrorMsg if any step throws, such as an
    ''' unknown table or index.
    ''' </summary>
    Public Function GetCCField(ByVal sender As Object) As String
        Try
            Return AppObjects.AppUtils.Settings(GetTable(sender))(GetTableNdx(sender)).CCField
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            Return ErrorMsg
        End Try
    End Function

    Public Function GetAccess(ByVal sender As Object) As String
        Try
            Return AppObjects.AppUtils.Settings(GetTable(sender))(GetTableNdx(sender)).Access
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            Return ErrorMsg
        End Try
    End Function

    Public Function GetAddress(ByVal sender As Object) As String
        Try
            Return AppObjects.AppUtils.Settings(GetTable(sender))(GetTableNdx(sender)).Address
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            Return ErrorMsg
        End Try
    End Function

    Public Function GetDefault(ByVal sender As Object) As String
        Try
            Return AppObjects.AppUtils.Settings(GetTable(sender))(GetTableNdx(sender)).DefaultVal
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            Return ErrorMsg
        End Try
    End Function

    Public Function GetDescription(ByVal sender As Object) As String
        Try
            Return GetDescription(GetTable(sender), GetTableNdx(sender))
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            Return ErrorMsg
        End Try
    End Function

    ''' <summary>
    ''' Descriptions for XML tables come from the localized resource table, using the current
    ''' thread's UI culture and the key table + "-" + index (for example "LMT-9").
    ''' ResourceManager.GetString returns Nothing for a missing key. All other tables use the
    ''' Description stored on the setting.
    ''' </summary>
    Public Function GetDescription(ByVal table As String, ByVal index As String) As String

        Try
            If (AppObjects.AppUtils.SettingsUtils.IsXMLTable(table)) Then

                Dim currentUICultureInfo As CultureInfo = Thread.CurrentThread.CurrentUICulture

                Return DBStringRes.GetString(table + "-" + index, currentUICultureInfo)
            Else
                Return AppObjects.AppUtils.Settings(table)(index).Description
            End If
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            Return ErrorMsg
        End Try

    End Function

    Public Function GetFormat(ByVal sender As Object) As String
        Try
            Return AppObjects.AppUtils.Settings(GetTable(sender))(GetTableNdx(sender)).Format
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            Return ErrorMsg
        End Try
    End Function

    Public Function GetFormat(ByVal table As String, ByVal index As String) As String
        Try
            Return AppObjects.AppUtils.Settings(table)(index).Format
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            Return ErrorMsg
        End Try
    End Function

    Public Function GetGroup(ByVal sender As Object) As String
        Try
            Return AppObjects.AppUtils.Settings(GetTable(sender))(GetTableNdx(sender)).Group
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            Return ErrorMsg
        End Try
    End Function

    Public Function GetIndex(ByVal sender As Object) As String
        Try
            Return AppObjects.AppUtils.Settings(GetTable(sender))(GetTableNdx(sender)).Index
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            Return ErrorMsg
        End Try
    End Function

    Public Function GetMax(ByVal sender As Object) As String
        Try
            Return GetMax(GetTable(sender), GetTableNdx(sender))
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            Return ErrorMsg
        End Try
    End Function

    Public Function GetMax(ByVal table As String, ByVal index As String) As String
        Try
            Return AppObjects.AppUtils.Settings(table)(index).Max
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            Return ErrorMsg
        End Try

    End Function

    ''' <summary>
    ''' Reads Default_Max, which is a separate property from the Max returned by GetMax.
    ''' </summary>
    Public Function GetDefaultMax(ByVal table As String, ByVal index As String) As String
        Try
            Return AppObjects.AppUtils.Settings(table)(index).Default_Max
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            Return ErrorMsg
        End Try

    End Function

    Public Function GetMin(ByVal sender As Object) As String
        Try
            Return GetMin(GetTable(sender), GetTableNdx(sender))
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            Return ErrorMsg
        End Try
    End Function

    Public Function GetMin(ByVal table As String, ByVal index As String) As String
        Try
            Return AppObjects.AppUtils.Settings(table)(index).Min
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            Return ErrorMsg
        End Try
    End Function

    ''' <summary>
    ''' Reads Default_Min, which is a separate property from the Min returned by GetMin.
    ''' </summary>
    Public Function GetDefaultMin(ByVal table As String, ByVal index As String) As String
        Try
            Return AppObjects.AppUtils.Settings(table)(index).Default_Min
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            Return ErrorMsg
        End Try
    End Function

    Public Function GetModbusDataType(ByVal sender As Object) As String
        Try
            Return AppObjects.AppUtils.Settings(GetTable(sender))(GetTableNdx(sender)).ModbusDataType
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            Return ErrorMsg
        End Try
    End Function

    Public Function GetModbusDescription(ByVal sender As Object) As String
        Try
            Return AppObjects.AppUtils.Settings(GetTable(sender))(GetTableNdx(sender)).ModbusDescription
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            Return ErrorMsg
        End Try
    End Function

    Public Function GetModbusID(ByVal sender As Object) As String
        Try
            Return AppObjects.AppUtils.Settings(GetTable(sender))(GetTableNdx(sender)).ModbusID
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            Return ErrorMsg
        End Try
    End Function

    Public Function GetModbusRegister(ByVal sender As Object) As String
        Try
            Return AppObjects.AppUtils.Settings(GetTable(sender))(GetTableNdx(sender)).ModbusRegister
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            Return ErrorMsg
        End Try
    End Function

    Public Function GetModbusRangeCheck(ByVal sender As Object) As String
        Try
            Return AppObjects.AppUtils.Settings(GetTable(sender))(GetTableNdx(sender)).ModbusRangeCheck
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            Return ErrorMsg
        End Try
    End Function

    Public Function GetName(ByVal sender As Object) As String
        Try
            Return AppObjects.AppUtils.Settings(GetTable(sender))(GetTableNdx(sender)).Name
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            Return ErrorMsg
        End Try
    End Function

    Public Function GetName(ByVal table As String, ByVal index As String) As String
        Try
            Return AppObjects.AppUtils.Settings(table)(index).Name
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            Return ErrorMsg
        End Try
    End Function

    Public Function GetPrintDesc(ByVal sender As Object) As String
        Try
            Return AppObjects.AppUtils.Settings(GetTable(sender))(GetTableNdx(sender)).PrintDescription
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            Return ErrorMsg
        End Try
    End Function

    Public Function GetScale(ByVal sender As Object) As String
        Try
            Return AppObjects.AppUtils.Settings(GetTable(sender))(GetTableNdx(sender)).Scale
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            Return ErrorMsg
        End Try
    End Function

    Public Function GetScale(ByVal table As String, ByVal index As String) As String
        Try
            Return AppObjects.AppUtils.Settings(table)(index).Scale
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            Return ErrorMsg
        End Try
    End Function

    Public Function GetStep(ByVal sender As Object) As String
        Try
            Return GetStep(GetTable(sender), GetTableNdx(sender))
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            Return ErrorMsg
        End Try
    End Function

    Public Function GetStep(ByVal table As String, ByVal index As String) As String
        Try
            Return AppObjects.AppUtils.Settings(table)(index).StepVal
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            Return ErrorMsg
        End Try
    End Function

    Public Function GetUnit(ByVal sender As Object) As String
        Try
            Return AppObjects.AppUtils.Settings(GetTable(sender))(GetTableNdx(sender)).Unit
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            Return ErrorMsg
        End Try
    End Function

    ''' <summary>
    ''' Resolves the sender and defers to the table-and-index overload, which reads BestcomsUnit, a
    ''' separate property from the Unit returned by GetUnit.
    ''' </summary>
    Public Function GetBESTCOMSUnit(ByVal sender As Object) As String
        Try
            Return GetBESTCOMSUnit(GetTable(sender), GetTableNdx(sender))
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            Return ErrorMsg
        End Try
    End Function

    Public Function GetBESTCOMSUnit(ByVal table As String, ByVal index As String) As String
        Try
            Return AppObjects.AppUtils.Settings(table)(index).BestcomsUnit
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
            Return ErrorMsg
        End Try
    End Function

#End Region

#Region " Set Attributes on the Settings File "

    ''' <summary>
    ''' Both setters write straight to the live settings in AppObjects.AppUtils.Settings, not to a
    ''' file set, and they log and swallow errors, so the caller cannot tell whether a write
    ''' happened.
    ''' </summary>
    Public Sub SetCurrent(ByVal sender As Object, ByVal value As Object)
        Try
            SetCurrent(GetTable(sender), GetTableNdx(sender), value)
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
        End Try
    End Sub

    ''' <summary>
    ''' The value is assigned as an Object to Current, with no range, step or access check, so the
    ''' caller must validate it beforehand.
    ''' </summary>
    Public Sub SetCurrent(ByVal table As String, ByVal index As String, ByVal value As Object)
        Try
            AppObjects.AppUtils.Settings(table)(index).Current = value
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
        End Try
    End Sub
#End Region
End Class

' Lets the user open and save the application's settings object through file dialogs, or work
' directly on a given path. OpenFile picks or checks a path and hands it to
' DeserializeAllSettings, which loads the object through Persistence and raises SettingsFileOpened
' so a handler can swap the loaded settings in. SaveFile chooses between quick-saving to the last
' path and asking for a new name, then calls SerializeAllSettings, which writes either the
' serialized object or a readable text dump. Both paths update the main window's CurrentFileName
' and report results as strings rather than by throwing.
Option Strict On
Option Explicit On

Imports System.IO
Imports DECSLibrary
Imports DECSLibrary.Setting
Imports DECSLibrary.Settings_Collection.SettingType
Imports DECSLib = DECSLibrary.Utilities

Public Class AppFileIO
    Inherits FileIO

    ''' <summary>
    ''' Serialized Object File Extension
    ''' </summary>
    ''' <remarks></remarks>
    Public Const FILE_EXT As String = ".de4"

    ''' <summary>
    ''' File Name used for Default Layout Configuration
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SINGLE_PSS_DEFAULTS_FILENAME As String = "LogicDefaults\Single DECS-400 with PSS" & FILE_EXT
    ''' <summary>
    ''' Default layout files are relative paths under a LogicDefaults folder, each carrying the same
    ''' extension as saved settings files.
    ''' </summary>
    Public Const SINGLE_DEFAULTS_FILENAME As String = "LogicDefaults\Single DECS-400 without PSS" & FILE_EXT
    Public Const DUAL_PSS_DEFAULTS_FILENAME As String = "LogicDefaults\Dual DECS-400 with PSS" & FILE_EXT
    Public Const DUAL_DEFAULTS_FILENAME As String = "LogicDefaults\Dual DECS-400 without PSS" & FILE_EXT
    Public Const ORIGINAL_DEFAULTS_FILENAME As String = "LogicDefaults\OriginalDefaults" & FILE_EXT

    Public Event RefreshScreens(Index As Integer)


#Region " File IO "

    ''' <summary>
    ''' Open a Serialized Object file and load the contents into memory
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function OpenFile(ByRef mainMDI As System.Windows.Forms.Form, _
                             ByRef settings As AppSettingsFile, _
                             Optional filter As String = "", _
                             Optional fileName As String = "", _
                             Optional displayFileName As Boolean = True) As String

        Dim ofd As New OpenFileDialog
        Dim dResult As DialogResult
        Dim result As String = ""

        ' An empty fileName means the user must pick a file; any other value must name an existing
        ' file. Failures return text starting with "RESULT NOT OK; ", for example "RESULT NOT OK;
        ' Cancel" when the dialog is dismissed.
        Select Case fileName
            Case ""
                If filter <> "" Then ofd.Filter = filter
                ofd.FilterIndex = 1
                ofd.RestoreDirectory = True
                ofd.Title = ml_string(1450, "Open Settings File...")

                dResult = ofd.ShowDialog()

                If dResult = DialogResult.OK Then
                    fileName = ofd.FileName
                Else
                    result = "RESULT NOT OK; " & dResult.ToString
                    Return result
                End If
            Case Else
                If Not File.Exists(fileName) Then
                    result = "RESULT NOT OK; " & ml_string(1434, "File Does Not Exist")
                    Return result
                End If
        End Select

        ' The main window shows a wait cursor only while the file is read and handed on. The text
        ' from DeserializeAllSettings is returned as it stands.
        AppScreens.MainMDI.Cursor = Cursors.WaitCursor
        result = DeserializeAllSettings(fileName, settings, displayFileName)
        AppScreens.MainMDI.Cursor = Cursors.Default

        Return result

    End Function

    ''' <summary>
    ''' Save the contents in memory to a Serialized Object file
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SaveFile(ByRef mainMDI As System.Windows.Forms.Form, _
                             ByRef allSettings As AppSettingsFile, _
                             Optional filter As String = "", _
                             Optional fileNameAndPath As String = "", _
                             Optional promptForQuickSave As Boolean = True) As String

        Dim sfd As New SaveFileDialog
        Dim result As String = ""

        Dim fileName As String = ""

        Dim chooseNewFileName As Boolean = False
        Dim quickSave As Boolean = False

        ' Clears any earlier status so the later save message is not mixed with old text.
        AppScreens.MainMDI.ClearStatusBar()

        ' Quick-save is considered only when a path is supplied that does not contain ".de4x". For
        ' example, "C:\set.de4x" skips straight to the Save As dialog. Because VB's And evaluates
        ' both sides, Contains also runs on an empty path, where it simply returns False.
        If fileNameAndPath <> "" And Not fileNameAndPath.Contains(FILE_EXT & "x") Then
            Dim fInfo As New IO.FileInfo(fileNameAndPath)

            ' For an existing file, the user is asked whether to reuse it, or it is reused
            ' silently when promptForQuickSave is False. A path that no longer exists is reported
            ' and falls through to the Save As dialog.
            If fInfo.Exists Then
                If promptForQuickSave Then
                    Dim dResult As DialogResult = DialogResult.No
                    dResult = MessageBox.Show(ml_string(1431, "Quick-Save the following file?") + _
                                              ControlChars.NewLine + ControlChars.NewLine + fileNameAndPath, _
                                              ml_string(1432, "Quick-Save to Last Used File?"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                    If dResult = DialogResult.Yes Then
                        fileName = fileNameAndPath
                        quickSave = True
                    Else
                        chooseNewFileName = True
                    End If
                Else
                    fileName = fileNameAndPath
                    quickSave = True
                End If
            Else
                MessageBox.Show(ml_string(1451, "Cannot save file.") & " " & _
                                ml_string(1452, "Following file no longer exists:") + _
                                ControlChars.NewLine + ControlChars.NewLine + _
                                fileNameAndPath, ml_string(1434, "File Does Not Exist"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                fInfo = Nothing
                chooseNewFileName = True
            End If

            fInfo = Nothing
        Else
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ''   QUICK-SAVING IS DISABLED & USER MUST CHOOSE NEW SETTINGS FILE NAME
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            chooseNewFileName = True
        End If

        ' Reached on a declined quick-save, a missing file, or no usable path. AddExtension with
        ' DefaultExt appends the extension when the user types a name without one.
        If chooseNewFileName Then
            If filter <> "" Then sfd.Filter = filter
            sfd.DefaultExt = FILE_EXT
            sfd.AddExtension = True
            sfd.FilterIndex = 1
            sfd.RestoreDirectory = True
            sfd.Title = ml_string(1453, "Save Settings File As...")

            If sfd.ShowDialog = DialogResult.OK Then
                fileName = sfd.FileName
            Else
                ' Cancelling returns a plain message rather than the "RESULT NOT OK; " form that
                ' OpenFile uses.
                Return ml_string(1454, "Cancelled Save File or Error Chosing File Name")
            End If

        End If

        ' quickSave is passed on so that a quick-save suppresses the success dialog.
        result = SerializeAllSettings(fileName, allSettings, quickSave)

        Return result

    End Function

#End Region


#Region " Serialize "

    ''' <summary>
    ''' Serialize the Incoming Custom Settings File Object to a File
    ''' </summary>
    ''' <param name="allSettings"></param>
    ''' <param name="filePathAndName"></param>
    ''' <remarks></remarks>
    Public Function SerializeAllSettings(filePathAndName As String, _
                                         ByRef allSettings As AppSettingsFile, _
                                         Optional quickSave As Boolean = False) As String

        ' result starts as the failure text and is passed to Store with the path. Whatever it
        ' holds afterwards is what gets returned.
        Dim result As String = ml_string(1455, "Failed to Store Serialized Object")

        Try
            Dim fileExt As String = Path.GetExtension(filePathAndName)

            ' A ".txt" target gets a human-readable listing from SaveSettingsAsTextFile. Every
            ' other extension gets the serialized AppSettingsFile.
            If fileExt = ".txt" Then
                SaveSettingsAsTextFile(allSettings, filePathAndName)
            Else
                Dim persist As New DECSLibrary.Persistence
                persist.Store(filePathAndName, _
                              allSettings, _
                              GetType(AppSettingsFile), _
                              result)

                persist = Nothing
            End If

            ' The success dialog is skipped on quick-save, but CurrentFileName and the status bar
            ' are updated on every successful write, including text dumps.
            If Not quickSave Then
                MessageBox.Show(ml_string(1456, "The following settings file was saved successfully:") + _
                                ControlChars.NewLine + ControlChars.NewLine + _
                                filePathAndName, ml_string(1457, "File Save Successful!"), _
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            AppScreens.MainMDI.CurrentFileName = filePathAndName
            AppUtils.WriteMessageToStatusBar(AppScreens.MainMDI, ml_string(1458, "File ") & "Successfully Saved!")

        Catch ex As Exception
            ' Any exception is shown to the user and turned into a returned message that includes
            ' the stack trace, so callers never see the exception itself.
            MessageBox.Show(ml_string(1459, "Failed to Store Serialized Object to File:  ") + _
                            ControlChars.NewLine + ControlChars.NewLine + filePathAndName + _
                            ControlChars.NewLine + ControlChars.NewLine + _
                            ml_string(1461, "Reason") & ":  " & ex.Message, ml_string(1462, "Save File Error"), _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)

            result = ml_string(1463, "Failed to Store Serialized Object. " & _
                     ml_string(1461, "Reason") & ": ") & ex.Message & ControlChars.NewLine & _
                     ex.StackTrace
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Save app settings to a text file
    ''' </summary>
    ''' <param name="allSettings"></param>
    ''' <param name="filePathAndName"></param>
    ''' <remarks></remarks>
    Private Sub SaveSettingsAsTextFile(allSettings As AppSettingsFile, filePathAndName As String)
        ' Builds one line per setting, followed by an optional section listing settings that could
        ' not be found.
        Dim str As String = ""
        Dim failed As String = ""

        'For easier insight, save SETTINGS window screen settings to text file.
        Dim settingsCol As Settings_Collection
        settingsCol = allSettings.Settings

        ' The collection enumerates as DictionaryEntry pairs whose keys are setting type names.
        ' Each key is used again to fetch that type's group of settings.
        For Each settingsType As DictionaryEntry In settingsCol

            Dim strType As String = CStr(settingsType.Key)

            ' Settings within a type are looked up by the string keys "1" through Count. A key
            ' with no setting is recorded in failed instead of stopping the dump.
            For Valueindex As Integer = 1 To settingsCol.Item(strType).Count
                Dim strValue = CStr(Valueindex)
                Dim A As Setting = settingsCol.Item(strType).Item(strValue)

                If A IsNot Nothing Then
                    Dim desc As String = AppUtils.AppSettingsUtils.GetDescription(strType, strValue)
                    Dim name As String = "[" + A.Name + "]"

                    ' The description "<<null>>" counts as none. The bracketed setting name is
                    ' printed only when there is no description. For example, type "Gen", key "3",
                    ' Current " 12 " and no description give "Gen.3 = 12  ==> [Name]".
                    If desc = "<<null>>" Then desc = ""
                    If desc <> "" Then name = ""

                    str = str & strType & "." & strValue & " = " & A.Current.Trim & "  ==> " & desc & name & ControlChars.NewLine
                Else
                    failed = failed & strType & "." & strValue & ControlChars.NewLine
                End If
                A = Nothing
            Next
        Next settingsType
        settingsCol = Nothing

        ' The INVALID SETTINGS section is appended only when at least one key was missing.
        If failed <> "" Then
            str = str & ControlChars.NewLine & ControlChars.NewLine & "=========== INVALID SETTINGS ===========" & ControlChars.NewLine
            str = str & failed
        End If

        'Save settings to a text file.
        CreateTextFile(str, filePathAndName)
    End Sub

#End Region


#Region " Deserialize "

    ''' <summary>
    ''' De-Serialize the specified File to the Custom Settings File Object
    ''' </summary>
    ''' <param name="filePathAndName"></param>
    ''' <remarks></remarks>
    Public Function DeserializeAllSettings(filePathAndName As String, ByRef allSettings As AppSettingsFile, _
                                Optional displayFileName As Boolean = True, Optional fromConverter As Boolean = False) As String

        ' result starts as a failure message, and REVERT_TO_DEFAULTS_REQUEST starts False. Both
        ' are handed to Load together with the path and target type.
        Dim result As String = "Failed to Load Deserialized Object."
        Dim persist As New Persistence
        Dim REVERT_TO_DEFAULTS_REQUEST As Boolean = False

        Try

            '''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '  LOAD FROM .DE4 FILE
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''
            Dim obj As Object = persist.Load(filePathAndName, _
                                             GetType(AppSettingsFile), _
                                             REVERT_TO_DEFAULTS_REQUEST, _
                                             result)
            ' CType leaves Nothing as Nothing, so a failed load skips all the handling below. An
            ' object of another type throws InvalidCastException, which the SystemException
            ' handler catches.
            Dim cfg As AppSettingsFile = CType(obj, AppSettingsFile)

            ''''''''''''''''''''''''''''''
            '  SETTINGS FILE OPENED
            ''''''''''''''''''''''''''''''
            If cfg IsNot Nothing Then
                ' In converter mode, the loaded object simply replaces the caller's settings. No
                ' event is raised, no file name is recorded, and no UI is touched.
                If fromConverter Then
                    allSettings = cfg
                    Return result
                End If

                ' Handlers receive the current settings and the loaded ones. Because the
                ' parameters are ByRef, a handler can replace the caller's allSettings.
                RaiseEvent SettingsFileOpened(allSettings, cfg, filePathAndName, displayFileName)

                cfg = Nothing
                ' The window title file name changes only when displayFileName is True, matching
                ' what OpenFile was asked for.
                If displayFileName Then AppScreens.MainMDI.CurrentFileName = filePathAndName

                If REVERT_TO_DEFAULTS_REQUEST Then
                    'Revert-To-Defaults Mode is Activated...so Upgrade 
                    'Default File Settings with Defaults (because 
                    'incoming file may be out-of-date with logic updates).
                    '*** THESE ARE NOT UPDATED IN THE DEFAULTS FILE ***

                End If
            End If

        Catch ex As SystemException
            MessageBox.Show("Failed to Convert Deserialized Object from File:  " + _
                            ControlChars.NewLine + ControlChars.NewLine + filePathAndName + _
                            ControlChars.NewLine + ControlChars.NewLine + _
                            "Reason" & ":  " & ex.Message, "Open File Error", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)

            result = "Failed to Convert Deserialized Object. " & _
                     "Reason" & ": " & ex.Message & ControlChars.NewLine & _
                     ex.StackTrace
        Finally
            ' The Persistence reference is released whether the load succeeded, failed or returned
            ' early.
            persist = Nothing
        End Try

        Return result

    End Function


#End Region


#Region " Defaults "

#End Region


#Region " File Delegates "

    ''' <summary>
    ''' ByRef parameters let a handler assign new settings back into the variable that
    ''' DeserializeAllSettings received from its caller.
    ''' </summary>
    Public Event SettingsFileOpened(ByRef oldSettings As AppSettingsFile, ByRef newSettings As AppSettingsFile, fileName As String, displayFileName As Boolean)

#End Region

End Class

Imports DECSLibrary

''' <summary>
''' PID Calculator.
''' </summary>
''' <remarks></remarks>
Public Class PIDCalculator

#Region "Private Constants"

    ''' <summary>
    ''' Settings Table ID ("GNS").
    ''' </summary>
    ''' <remarks></remarks>
    Private Const _TABLE As String = "GNS"

    ''' <summary>
    ''' Record List Title.
    ''' </summary>
    ''' <remarks></remarks>
    Private Const _RECORD_LIST_TITLE As String = "            Kp     Ki     Kd     Td     Kg       T'do   Te"

    ''' <summary>
    ''' Maximum number of characters for Generator Information.
    ''' </summary>
    ''' <remarks></remarks>
    Private Const _MAX_GEN_INFO_LEN As Integer = 30

    ''' <summary>
    ''' Maximum number of characters for Kp.
    ''' </summary>
    ''' <remarks></remarks>
    Private Const _MAX_KP_LEN As Integer = 6

    ''' <summary>
    ''' Maximum number of characters for Ki.
    ''' </summary>
    ''' <remarks></remarks>
    Private Const _MAX_KI_LEN As Integer = 6

    ''' <summary>
    ''' Maximum number of characters for Kd.
    ''' </summary>
    ''' <remarks></remarks>
    Private Const _MAX_KD_LEN As Integer = 6

    ''' <summary>
    ''' Maximum number of characters for Td.
    ''' </summary>
    ''' <remarks></remarks>
    Private Const _MAX_TD_LEN As Integer = 5

    ''' <summary>
    ''' Maximum number of characters for Kg.
    ''' </summary>
    ''' <remarks></remarks>
    Private Const _MAX_KG_LEN As Integer = 8

    ''' <summary>
    ''' Maximum number of characters for Tdo.
    ''' </summary>
    ''' <remarks></remarks>
    Private Const _MAX_TDO_LEN As Integer = 6

    ''' <summary>
    ''' The default value for Tdo.
    ''' </summary>
    ''' <remarks></remarks>
    Private Const _DEFAULT_TDO As Single = 2.0F

    ''' <summary>
    ''' The default value for Te.
    ''' </summary>
    ''' <remarks></remarks>
    Private Const _DEFAULT_TE As Single = 0.33F

    ''' <summary>
    ''' The format to be applied to the Tdo text or value.
    ''' </summary>
    ''' <remarks></remarks>
    Private Const _TDO_FORMAT As String = "0.00"

    ''' <summary>
    ''' The format to be applied to the Te text or value.
    ''' </summary>
    ''' <remarks></remarks>
    Private Const _TE_FORMAT As String = "0.00"

#End Region

#Region "Private Variables"

    ''' <summary>
    ''' Initial Generator Information.
    ''' </summary>
    ''' <remarks></remarks>
    Private _DEFAULT_GEN_INFO As String

    ''' <summary>
    ''' The old PID settings (before this calculator was opened).
    ''' </summary>
    ''' <remarks></remarks>
    Private _oldSettings As New PidRecord

    ''' <summary>
    ''' The newly calculated PID settings.
    ''' </summary>
    ''' <remarks></remarks>
    Private _newSettings As New PidRecord

#End Region

#Region "Properties"

    ''' <summary>
    ''' The indexes for the PID settings.
    ''' </summary>
    ''' <remarks></remarks>
    Private _params As New SettingsGroupParams

    ''' <summary>
    ''' The type of control being adjusted.
    ''' </summary>
    ''' <remarks></remarks>
    Private _ctlType As DECSLibrary.ApplicationUtilities.ObjectType

#End Region

#Region "PID Records"

    ''' <summary>
    ''' The PIDRecords object.
    ''' </summary>
    ''' <remarks></remarks>
    Private _pidRecords As UserSettings.PidRecords = New UserSettings.PidRecords(vbUserSettings.UserStorageOption.PerUser)

#End Region

#Region "Fields"

    ''' <summary>
    ''' The settings group applicable to this PID record list.
    ''' </summary>
    ''' <remarks></remarks>
    Private _Group As SettingsGroup

    ''' <summary>
    ''' True if the new settings have been applied to the unit; otherwise False.
    ''' </summary>
    ''' <remarks></remarks>
    Private _newSettingsApplied As Boolean = False

#End Region

#Region "PID Record Structure"

    ''' <summary>
    ''' Structure of each PID record.
    ''' </summary>
    ''' <remarks></remarks>
    Public Structure PidRecord

        ''' <summary>
        ''' Generator Information (User identifier to set).
        ''' </summary>
        ''' <remarks></remarks>
        Public GeneratorInfo As String

        ''' <summary>
        ''' The proportional gain, Kp.
        ''' </summary>
        ''' <remarks></remarks>
        Public Kp As Single

        ''' <summary>
        ''' The integral gain, Ki.
        ''' </summary>
        ''' <remarks></remarks>
        Public Ki As Single

        ''' <summary>
        ''' The derivative gain, Kd.
        ''' </summary>
        ''' <remarks></remarks>
        Public Kd As Single

        ''' <summary>
        ''' Derivative Time Constant Td.
        ''' </summary>
        ''' <remarks></remarks>
        Public Td As Single

        ''' <summary>
        ''' Loop Gain Kg.
        ''' </summary>
        ''' <remarks></remarks>
        Public Kg As Single

        ''' <summary>
        ''' Generator time constant (sec). (T'do depends on FieldVoltMonitoring).
        ''' </summary>
        ''' <remarks></remarks>
        Public Tdo As Single

        ''' <summary>
        ''' Exciter time constant (sec). (Zero if using Field Current Regulator).
        ''' </summary>
        ''' <remarks></remarks>
        Public Te As Single

    End Structure

#End Region

#Region "Enumerations"

    ''' <summary>
    ''' Settings groups (primary or secondary)
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum SettingsGroup

        ''' <summary>
        ''' The primary settings group.
        ''' </summary>
        ''' <remarks></remarks>
        Primary

        ''' <summary>
        ''' The secondary settings group.
        ''' </summary>
        ''' <remarks></remarks>
        Secondary

    End Enum

#End Region

#Region "Structures"

    ''' <summary>
    ''' The index parameters to the Gain Settings Parameters table in the database.
    ''' </summary>
    ''' <remarks></remarks>
    Public Structure SettingsGroupParams

        ''' <summary>
        ''' The Proportional gain (Kp) index.
        ''' </summary>
        ''' <remarks></remarks>
        Public KpIndex As Integer

        ''' <summary>
        ''' The Integral gain (Ki) index.
        ''' </summary>
        ''' <remarks></remarks>
        Public KiIndex As Integer

        ''' <summary>
        ''' The Derivative gain (Kd) index.
        ''' </summary>
        ''' <remarks></remarks>
        Public KdIndex As Integer

        ''' <summary>
        ''' The Td index.
        ''' </summary>
        ''' <remarks></remarks>
        Public TdIndex As Integer

        ''' <summary>
        ''' The Kg index.
        ''' </summary>
        ''' <remarks></remarks>
        Public KgIndex As Integer

    End Structure

#End Region

#Region "Constructor"

    ''' <summary>
    ''' Instantiate the class.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        ' Call the InitializeComponent function.
        InitializeComponent()

        ' Set the initial generator information.
        _DEFAULT_GEN_INFO = ml_string(1905, "Default")

        ' Handle language changes (to update localized controls).
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

    End Sub

    ''' <summary>
    ''' Instantiate the class.
    ''' </summary>
    ''' <param name="settingsGroup">The settings group (primary or secondary).</param>
    ''' <param name="kpIndex">The index to the Kp parameter in the Settings Parameters Table in the database.</param>
    ''' <param name="kiIndex">The index to the Ki parameter in the Settings Parameters Table in the database.</param>
    ''' <param name="kdIndex">The index to the Kd parameter in the Settings Parameters Table in the database.</param>
    ''' <param name="tdIndex">The index to the Td parameter in the Settings Parameters Table in the database.</param>
    ''' <param name="kgIndex">The index to the Kg parameter in the Settings Parameters Table in the database.</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal settingsGroup As SettingsGroup, _
                   ByVal kpIndex As Integer, _
                   ByVal kiIndex As Integer, _
                   ByVal kdIndex As Integer, _
                   ByVal tdIndex As Integer, _
                   ByVal kgIndex As Integer)

        ' New supports parameters so that you can initialize setting values.
        InitializeComponent()

        ' Set the initial generator information.
        _DEFAULT_GEN_INFO = ml_string(1905, "Default")

        ' Initialize settings.
        _Group = settingsGroup
        ' Each index is an item key in the "GNS" settings table. Every later read and write goes
        ' through these, so they must name the Kp, Ki, Kd, Td and Kg entries. The parameterless
        ' constructor leaves all of them at 0 and _Group at Primary.
        _params.KpIndex = kpIndex
        _params.KiIndex = kiIndex
        _params.KdIndex = kdIndex
        _params.TdIndex = tdIndex
        _params.KgIndex = kgIndex

    End Sub

#End Region

#Region "Form Load"

    ''' <summary>
    ''' Initialize the form.
    ''' </summary>
    ''' <param name="sender">The object responsible for calling this method.</param>
    ''' <param name="e">The event arguments.</param>
    ''' <remarks></remarks>
    Private Sub PIDCalculator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load

        ' Store a copy of the new unmodified settings.
        SaveNewSettings(True)

        ' Initialize controls.
        InitControls()

        ' Set the control values.
        RefreshParamControls()

        ' Reload the PID records from the application settings.
        RestorePIDRecords()

        ' Create the record list.
        RefreshPIDRecordList()

        ' Save the restored (and updated) PID record list to the application settings.
        SavePIDRecordList()

    End Sub

#End Region

#Region "Control Initialization"

    ''' <summary>
    ''' Initialize controls.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitControls()

        ' Set control tags.
        InitTags()

        ' Initialize EventHandlers
        AppUtils.Control.InitControlEventHandlers(uiTd)
        ' Only Td and Kg are edited by the user. Kp, Ki and Kd are labels filled from the
        ' calculation.
        AppUtils.Control.InitControlEventHandlers(uiKg)

        ' Create tooltips.
        AppUtils.Control.CreateToolTips(ToolTip, Nothing, Me.Controls)

        ' Fill the Tdo dropdown.
        InitTdoValues()

        ' Fill the Te dropdown.
        UpdateTeValues(True)

        ' Set the record list title.
        uiRecordListTitle.Text = ml_string(2138, "Generator Information") + _RECORD_LIST_TITLE

        ' Set generator information.
        uiGenInfo.Text = _DEFAULT_GEN_INFO

        ' See if this is not the exciter.
        If AppUtils.PID.FieldType = PID.FieldTypeValues.Main Then

            ' Disable controls.
            uiTe.Enabled = False
            ' For the Main field type, the Te, Kd and Td inputs are disabled, and UpdatePIDValues
            ' writes zero Kd and Td.
            uiUseDefaultTe.Enabled = False
            uiKd.Enabled = False
            uiTd.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Set the control tags.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitTags()

        ' Set the tags.
        uiKp.Tag = _TABLE + "," + _params.KpIndex.ToString()
        ' Each tag is "GNS,<index>". The validation and refresh helpers find the setting from it,
        ' and an empty tag skips validation.
        uiKi.Tag = _TABLE + "," + _params.KiIndex.ToString()
        uiKd.Tag = _TABLE + "," + _params.KdIndex.ToString()
        uiTd.Tag = _TABLE + "," + _params.TdIndex.ToString()
        uiKg.Tag = _TABLE + "," + _params.KgIndex.ToString()

    End Sub

    ''' <summary>
    ''' Set the Tdo/Te values.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitTdoValues()

        ' Load the Tdo values.
        Dim t As Single = 1.0F

        While t <= 15.0F

            uiTdo.Items.Add(Format(t, _TDO_FORMAT))

            ' Rounding before each step keeps Single drift from accumulating, so every entry
            ' formats to an exact 0.05 step from 1.00 up to 15.00.
            t = CSng(Math.Round(t, 2) + 0.05)

        End While

        ' Set the default value.
        uiTdo.SelectedItem = Format(_DEFAULT_TDO, _TDO_FORMAT)

    End Sub

    ''' <summary>
    ''' Event handler for the Validating event.  Shared by all controls on the screen.
    ''' </summary>
    ''' <param name="sender">The object responsible for calling this method.</param>
    ''' <param name="e">The event arguments.</param>
    ''' <remarks> </remarks>
    Public Sub MasterTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        ' DirectCast throws if this handler is attached to anything other than a TextBox.
        Dim textBox As TextBox = DirectCast(sender, TextBox)

        If textBox.Tag.ToString() = "" Then

            ' Do not validate the control.
            Return

        End If

        Dim ctl As AppControls = AppUtils.Control

        ' Save the control information.
        AppUtils.Control.ValidateControl(sender, False)

        ' Cancelling keeps focus in the box until the value passes validation.
        If ctl.FocusedControl.ValidationError Then

            ' A validation error occurred.  Keep the focus.
            e.Cancel = True

        ElseIf Not (ctl.FocusedControl.ValidationError = True And ctl.FocusedControl.Tag = textBox.Tag.ToString()) Then

            ' Only remove the focus if there is no error on a different control.
            ' Clear the focused control information since no validation error occurred.
            AppUtils.Control.ClearFocusedControlInfo()

        End If

    End Sub

    ''' <summary>
    ''' Event handler for the KeyUp event.  Shared by all controls on the screen.
    ''' </summary>
    ''' <param name="sender">The object responsible for calling this method.</param>
    ''' <param name="e">The event arguments.</param>
    ''' <remarks> </remarks>
    Public Sub MasterTextBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Try

            Dim textBox As TextBox = DirectCast(sender, TextBox)

            If textBox.Tag.ToString() = "" Then

                ' Do not validate the control.
                Return

            End If

            ' Save the control information.
            If e.KeyCode = Windows.Forms.Keys.Enter Then AppUtils.Control.ValidateControl(sender, False)

        Catch ex As Exception

            ' Any failure while validating on Enter is shown in a message box instead of escaping
            ' the key event.
            MessageBox.Show(ex.StackTrace, ex.Message)

        End Try

    End Sub

#End Region

#Region "Closing the Calculator"

    ''' <summary>
    ''' Close out the calculator.
    ''' </summary>
    ''' <param name="sender">The object responsible for calling this method.</param>
    ''' <param name="e">The event arguments.</param>
    ''' <remarks></remarks>
    Private Sub uiClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles uiClose.Click

        ' Save the PID records.
        SavePIDRecordList()

        ' Send the new settings or restore the old settings (if applicable).
        SendNewSettings()

        ' Close the window.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Send the new PID settings or restore the old PID settings (if applicable).
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SendNewSettings()

        ' The flag is set only by answering Yes in uiApply_Click. While it is False,
        ' SaveNewSettings has run only at load, so _newSettings still equals the load-time values
        ' in _oldSettings, and writing it back undoes the calculator's edits to the table.
        If _newSettingsApplied = False Then

            ' Restore the old settings.
            RestoreOldSettings()

        Else

            ' Restore the new settings.
            UpdateNewSettings()

            ' When no unit is connected, only the local settings table is updated.
            If AppUtils.Comm.IsConnected Then

                ' Send new values to meter.
                Dim derivGain As String
                Dim propGain As String
                Dim integGain As String
                Dim timeConstant As String
                Dim loopGain As String

                ' Each gain is rounded to its setting's Format and then multiplied by its Scale to
                ' give the raw value sent. For example, 12.347 with Format "0.00" and Scale 100
                ' becomes "12.35", which is sent as 1235.
                With AppUtils.Settings(_TABLE).Item(_params.KpIndex.ToString())
                    propGain = CStr(CSng(Format(_newSettings.Kp, .Format)) * CInt(.Scale))
                End With

                With AppUtils.Settings(_TABLE).Item(_params.KiIndex.ToString())
                    integGain = CStr(CSng(Format(_newSettings.Ki, .Format)) * CInt(.Scale))
                End With

                With AppUtils.Settings(_TABLE).Item(_params.KdIndex.ToString())
                    derivGain = CStr(CSng(Format(_newSettings.Kd, .Format)) * CInt(.Scale))
                End With

                With AppUtils.Settings(_TABLE).Item(_params.TdIndex.ToString())
                    timeConstant = CStr(CSng(Format(_newSettings.Td, .Format)) * CInt(.Scale))
                End With

                With AppUtils.Settings(_TABLE).Item(_params.KgIndex.ToString())
                    loopGain = CStr(CSng(Format(_newSettings.Kg, .Format)) * CInt(.Scale))
                End With

                ' Only the Kg call passes True, False; the four before it pass False, True. Keep
                ' that pattern when reordering or adding a setting.
                AppUtils.Comm.EditSetting(_TABLE, _params.KpIndex.ToString(), propGain, "", False, True)
                AppUtils.Comm.EditSetting(_TABLE, _params.KiIndex.ToString(), integGain, "", False, True)
                AppUtils.Comm.EditSetting(_TABLE, _params.KdIndex.ToString(), derivGain, "", False, True)
                AppUtils.Comm.EditSetting(_TABLE, _params.TdIndex.ToString(), timeConstant, "", False, True)
                AppUtils.Comm.EditSetting(_TABLE, _params.KgIndex.ToString(), loopGain, "", True, False)

                ' Clear the status bar.
                AppScreens.MainMDI.ClearStatusBar()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Restore the old PID settings.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RestoreOldSettings()

        With AppUtils.Settings(_TABLE).Item(_params.KpIndex.ToString())
            .Current = CStr(CSng(Format(_newSettings.Kp, .Format)) * CInt(.Scale))
        End With

        With AppUtils.Settings(_TABLE).Item(_params.KiIndex.ToString())
            .Current = CStr(CSng(Format(_newSettings.Ki, .Format)) * CInt(.Scale))
        End With

        With AppUtils.Settings(_TABLE).Item(_params.KdIndex.ToString())
            .Current = CStr(CSng(Format(_newSettings.Kd, .Format)) * CInt(.Scale))
        End With

        With AppUtils.Settings(_TABLE).Item(_params.TdIndex.ToString())
            .Current = CStr(CSng(Format(_newSettings.Td, .Format)) * CInt(.Scale))
        End With

        With AppUtils.Settings(_TABLE).Item(_params.KgIndex.ToString())
            .Current = CStr(CSng(Format(_newSettings.Kg, .Format)) * CInt(.Scale))
        End With

    End Sub

    ''' <summary>
    ''' If new PID settings were already applied, update the unit with these new settings.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub UpdateNewSettings()

        With AppUtils.Settings(_TABLE).Item(_params.KpIndex.ToString())
            .Current = CStr(CSng(Format(_newSettings.Kp, .Format)) * CInt(.Scale))
        End With

        With AppUtils.Settings(_TABLE).Item(_params.KiIndex.ToString())
            .Current = CStr(CSng(Format(_newSettings.Ki, .Format)) * CInt(.Scale))
        End With

        With AppUtils.Settings(_TABLE).Item(_params.KdIndex.ToString())
            .Current = CStr(CSng(Format(_newSettings.Kd, .Format)) * CInt(.Scale))
        End With

        With AppUtils.Settings(_TABLE).Item(_params.TdIndex.ToString())
            .Current = CStr(CSng(Format(_newSettings.Td, .Format)) * CInt(.Scale))
        End With

        With AppUtils.Settings(_TABLE).Item(_params.KgIndex.ToString())
            .Current = CStr(CSng(Format(_newSettings.Kg, .Format)) * CInt(.Scale))
        End With

    End Sub

#End Region

#Region "Set the Control Values"

    ''' <summary>
    ''' Store the values of the meter parameters.
    ''' </summary>
    ''' <param name="startUp">True if this is the first time this routine is being called; False if not.</param>
    ''' <remarks></remarks>
    Private Sub SaveNewSettings(Optional ByVal startUp As Boolean = False)

        ' Kp's Scale is used to divide all five values, so the round trip through SendNewSettings
        ' is exact only while Ki, Kd, Td and Kg share Kp's Scale. Load calls this before
        ' InitControls, whose calculation writes new gains into the table, so the startUp capture
        ' holds the values the table had before the calculator changed them.
        Dim scale As Integer = CInt(AppUtils.Settings(_TABLE).Item(_params.KpIndex.ToString()).Scale)

        ' Get the new values.  Add lines as necessary
        With _newSettings
            .Kp = CSng(AppUtils.Settings(_TABLE).Item(_params.KpIndex.ToString()).Current) / scale
            .Ki = CSng(AppUtils.Settings(_TABLE).Item(_params.KiIndex.ToString()).Current) / scale
            .Kd = CSng(AppUtils.Settings(_TABLE).Item(_params.KdIndex.ToString()).Current) / scale
            .Td = CSng(AppUtils.Settings(_TABLE).Item(_params.TdIndex.ToString()).Current) / scale
            .Kg = CSng(AppUtils.Settings(_TABLE).Item(_params.KgIndex.ToString()).Current) / scale

            ' At startup the Tdo and Te dropdowns are still empty, so the fixed defaults (2.00 and
            ' 0.33) and the default generator text are stored instead of control values.
            If startUp Then

                .Tdo = _DEFAULT_TDO
                .Te = _DEFAULT_TE
                .GeneratorInfo = _DEFAULT_GEN_INFO

            Else

                .Tdo = CSng(uiTdo.SelectedItem)
                .Te = CSng(uiTe.SelectedItem)
                .GeneratorInfo = uiGenInfo.Text

            End If

        End With

        ' Save the unmodified PID settings (first time the form is opened).
        If startUp Then _oldSettings = _newSettings

    End Sub

    ''' <summary>
    ''' Set the control values.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RefreshParamControls()

        ' Update values to the appropriate format.
        Dim refresher As New Refresh.RefreshMethods

        ' Format and set the value of each control.
        With refresher
            .HandleControl(uiKp)
            .HandleControl(uiKi)
            .HandleControl(uiKd)
            .HandleControl(uiTd)
            .HandleControl(uiKg)
        End With

    End Sub

    ''' <summary>
    ''' Update the Te values.
    ''' </summary>
    ''' <param name="startUp">True if this is the first time the form is being loaded.</param>
    ''' <remarks></remarks>
    Private Sub UpdateTeValues(Optional ByVal startUp As Boolean = False)

        ' Te limits are derived from the selected Tdo: the minimum is Tdo/51, the maximum is 3.0
        ' (or Tdo/2 below 6), and the default is Tdo/6. For Tdo = 2.00 that gives a minimum of
        ' 0.04, a maximum of 1.00 and a default of 0.33. For Tdo = 10.00 it gives 0.20, 3.00 and
        ' 1.67.
        Dim Tdo As Single = CSng(uiTdo.SelectedItem)

        Dim TeMinimum As Single
        Dim TeDefault As Single = _DEFAULT_TE
        Dim minimumRange As Single
        Dim maximumRange As Single
        Dim defaultRange As Single

        minimumRange = Tdo / 51
        maximumRange = 3.0F
        defaultRange = Tdo / 6

        ' On first load the Te list is empty, so _DEFAULT_TE is used. After that, the user's
        ' current Te is kept if it still fits the new range.
        If startUp = False Then

            TeDefault = CSng(uiTe.SelectedItem)

        End If

        ' At Tdo = 6, Tdo/2 equals 3.0, so the maximum changes continuously across the threshold.
        If Tdo < 6.0F Then

            maximumRange = Tdo / 2

        End If

        ' Clear the Te Dropdown.
        uiTe.Items.Clear()

        TeMinimum = Math.Round(minimumRange, 2)

        ' A previous Te below the new minimum is raised to the minimum.
        If TeDefault < TeMinimum Then

            TeDefault = TeMinimum

        End If

        ' TeMinimum grows by 0.01F each pass without re-rounding, so the entries are built from
        ' the formatted strings. Selection works only by matching those strings exactly.
        While TeMinimum < maximumRange

            uiTe.Items.Add(Format(TeMinimum, _TE_FORMAT))

            TeMinimum += 0.01F

        End While

        If uiUseDefaultTe.Checked Then

            uiTe.SelectedItem = Format(defaultRange, _TE_FORMAT)

        ElseIf maximumRange < TeDefault Then

            ' A previous Te above the new maximum falls back to Tdo/6 instead of the clamped
            ' maximum.
            uiTe.SelectedItem = Format(defaultRange, _TE_FORMAT)

        Else

            ' Set the default value.
            uiTe.SelectedItem = Format(TeDefault, _TE_FORMAT)

        End If

        ' Calculate the PID values.
        If AppUtils.PID.FieldType = PID.FieldTypeValues.Exciter Then
            PIDCalculation()
        Else
            PICalculation()
        End If

    End Sub

#End Region

#Region "PID Records"

    ''' <summary>
    ''' Add a record to the list of PID records.
    ''' </summary>
    ''' <param name="sender">The object responsible for calling this method.</param>
    ''' <param name="e">The event arguments.</param>
    ''' <remarks></remarks>
    Private Sub uiAddRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles uiAddRecord.Click

        ' The record argument is ignored because the control values are used, so Nothing only
        ' supplies a zeroed structure.
        Dim record As String = GetRecordString(Nothing)
        Dim i As Integer

        ' See if this record already exists.
        For i = 0 To uiRecordList.Items.Count - 1

            ' Duplicates are detected by exact string match, so equal values with different
            ' padding or decimal separators count as different records.
            If uiRecordList.Items.Item(i).ToString() = record Then

                ' Yes. Record already exists. Notify user.
                MessageBox.Show(ml_string(1400, "Record already exists in PID Record List.") + _
                    "  " + ml_string(1399, "Record will not be added."), _
                    ml_string(1398, "Record Already Exists"), MessageBoxButtons.OK, MessageBoxIcon.Information)

                Return

            End If

        Next

        ' Otherwise, add the record to the list.
        uiRecordList.Items.Add(record)

        ' Select the added item.
        uiRecordList.SelectedIndex = uiRecordList.Items.Count - 1

    End Sub

    ''' <summary>
    ''' Convert a PID record to a string.
    ''' </summary>
    ''' <param name="record">The PID record to convert.</param>
    ''' <param name="useControlValues">True to use the current  control values; False to generate a record string
    ''' from the specified record.</param>
    ''' <returns>A string reflecting the specified record.</returns>
    ''' <remarks></remarks>
    Private Function GetRecordString(ByVal record As PidRecord, _
                                     Optional ByVal useControlValues As Boolean = True) As String

        ' Fixed-width layout: the name plus ": " padded to 32 characters, then each value plus one
        ' space padded to its maximum width plus one, and Te last. GetSelectedRecordValues parses
        ' by these same widths.
        Dim recordString As String = ""

        If useControlValues Then

            Dim tdo As String = uiTdo.SelectedItem.ToString()
            Dim te As String = uiTe.SelectedItem.ToString()

            ' Space throws ArgumentException when a value is longer than its width, for example
            ' generator information over 30 characters or a Kg over 8.
            recordString = uiGenInfo.Text + ": " + Space(_MAX_GEN_INFO_LEN - uiGenInfo.Text.Length)
            recordString += uiKp.Text + " " + Space(_MAX_KP_LEN - uiKp.Text.Length)
            recordString += uiKi.Text + " " + Space(_MAX_KI_LEN - uiKi.Text.Length)
            recordString += uiKd.Text + " " + Space(_MAX_KD_LEN - uiKd.Text.Length)
            recordString += uiTd.Text + " " + Space(_MAX_TD_LEN - uiTd.Text.Length)
            recordString += uiKg.Text + " " + Space(_MAX_KG_LEN - uiKg.Text.Length)
            recordString += tdo + " " + Space(_MAX_TDO_LEN - tdo.Length)

            recordString += te

        Else

            ' Kp's Format is applied to Kp, Ki, Kd and Kg; only Td uses its own Format.
            Dim valueFormat As String = AppUtils.Settings(_TABLE).Item(_params.KpIndex.ToString()).Format
            Dim tdFormat As String = AppUtils.Settings(_TABLE).Item(_params.TdIndex.ToString()).Format
            Dim genInfo As String = record.GeneratorInfo
            Dim kp As String = Format(record.Kp, valueFormat)
            Dim ki As String = Format(record.Ki, valueFormat)
            Dim kd As String = Format(record.Kd, valueFormat)
            Dim td As String = Format(record.Td, tdFormat)
            Dim kg As String = Format(record.Kg, valueFormat)
            Dim tdo As String = Format(record.Tdo, _TDO_FORMAT)
            Dim te As String = Format(record.Te, _TE_FORMAT)

            recordString = genInfo + ": " + Space(_MAX_GEN_INFO_LEN - genInfo.Length)
            recordString += kp + " " + Space(_MAX_KP_LEN - kp.Length)
            recordString += ki + " " + Space(_MAX_KI_LEN - ki.Length)
            recordString += kd + " " + Space(_MAX_KD_LEN - kd.Length)
            recordString += td + " " + Space(_MAX_TD_LEN - td.Length)
            recordString += kg + " " + Space(_MAX_KG_LEN - kg.Length)
            recordString += tdo + " " + Space(_MAX_TDO_LEN - tdo.Length)

            recordString += te

        End If

        Return recordString

    End Function

    ''' <summary>
    ''' Get the currently selected record in the list.
    ''' </summary>
    ''' <returns>A PIDRecord reflecting the currently selected record in the list.</returns>
    ''' <remarks></remarks>
    Private Function GetSelectedRecordValues() As PidRecord

        Dim rtn As New PidRecord
        ' Callers must ensure an item is selected; the list handler checks SelectedIndex first.
        Dim record As String = uiRecordList.SelectedItem.ToString()

        ' Every colon is removed and the text is trimmed, so a name containing a colon or edge
        ' spaces comes back without them.
        rtn.GeneratorInfo = record.Substring(0, _MAX_GEN_INFO_LEN).Replace(":", "").Trim()
        ' Index 31 is the last padding character after the 30-character name field and ": ", so
        ' the Trim drops it and starts the text at Kp.
        record = record.Substring(_MAX_GEN_INFO_LEN + 1).Trim()

        ' Get Kp.
        rtn.Kp = CSng(record.Substring(0, _MAX_KP_LEN).Trim())
        record = record.Substring(_MAX_KP_LEN).Trim()

        ' Get Ki.
        rtn.Ki = CSng(record.Substring(0, _MAX_KI_LEN).Trim())
        record = record.Substring(_MAX_KI_LEN).Trim()

        ' Get Kd.
        rtn.Kd = CSng(record.Substring(0, _MAX_KD_LEN).Trim())
        record = record.Substring(_MAX_KD_LEN).Trim()

        ' Get Td.
        rtn.Td = CSng(record.Substring(0, _MAX_TD_LEN).Trim())
        record = record.Substring(_MAX_TD_LEN).Trim()

        ' Get Kg.
        rtn.Kg = CSng(record.Substring(0, _MAX_KG_LEN).Trim())
        record = record.Substring(_MAX_KG_LEN).Trim()

        ' Get Tdo.
        rtn.Tdo = CSng(record.Substring(0, _MAX_TDO_LEN).Trim())
        record = record.Substring(_MAX_TDO_LEN).Trim()

        ' Get Te.
        rtn.Te = CSng(record.Trim())

        Return rtn

    End Function

    ''' <summary>
    ''' Get the default PID record values.
    ''' </summary>
    ''' <returns>The default PID record values.</returns>
    ''' <remarks></remarks>
    Private Function GetDefaultRecordValues() As PidRecord

        Dim rtn As New PidRecord

        ' Kp, Ki and Kd come from the labels already filled by the calculation, and Tdo and Te
        ' from the dropdowns.
        rtn.GeneratorInfo = uiGenInfo.Text
        rtn.Tdo = CSng(uiTdo.SelectedItem)
        rtn.Te = CSng(uiTe.SelectedItem)
        rtn.Kp = CSng(uiKp.Text)
        rtn.Ki = CSng(uiKi.Text)
        rtn.Kd = CSng(uiKd.Text)

        ' Td and Kg use the table's default values, not the current ones. For example, a
        ' DefaultVal of 250 with a Scale of 100 gives 2.5.
        With AppUtils.Settings(_TABLE).Item(_params.TdIndex.ToString())
            rtn.Td = CSng(.DefaultVal) / CSng(.Scale)
        End With

        With AppUtils.Settings(_TABLE).Item(_params.KgIndex.ToString())
            rtn.Kg = CSng(.DefaultVal) / CSng(.Scale)
        End With

        Return rtn

    End Function

    ''' <summary>
    ''' Remove the selected record from the list.
    ''' </summary>
    ''' <param name="sender">The object responsible for calling this method.</param>
    ''' <param name="e">The event arguments.</param>
    ''' <remarks></remarks>
    Private Sub uiRemoveRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles uiRemoveRecord.Click

        ' Remove the selected record.
        uiRecordList.Items.Remove(uiRecordList.SelectedItem)

        ' Select the last item in the list.
        If uiRecordList.Items.Count > 0 Then uiRecordList.SelectedIndex = uiRecordList.Items.Count - 1

    End Sub

#End Region

#Region "Apply New Values to the Meter"

    ''' <summary>
    ''' Apply the calculated parameters to the meter.
    ''' </summary>
    ''' <param name="sender">The object responsible for calling this method.</param>
    ''' <param name="e">The event arguments.</param>
    ''' <remarks></remarks>
    Private Sub uiApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles uiApply.Click

        ' Only Yes sets the flag, and nothing clears it. After one Yes, closing always sends the
        ' values stored by the most recent Yes.
        Dim response As DialogResult = MessageBox.Show(ml_string(1401, "Applying calculated parameters will take effect upon closing the PID Calculator.") + vbNewLine + vbNewLine _
                                                       + ml_string(1403, "Are you sure you want to apply these new values and send them to the unit (if connected)" & _
                                                                       " when closing the calculator?"), _
                                                       ml_string(1404, "Apply Calculated PID Values?"), _
                                                       MessageBoxButtons.YesNoCancel, _
                                                       MessageBoxIcon.Question)

        ' Does the user want to apply the new PID settings?
        If response = DialogResult.Yes Then

            ' Yes. Store the new values.
            SaveNewSettings()

            ' Set the apply flag.
            _newSettingsApplied = True

        End If

    End Sub

#End Region

#Region "PID Calculations"

    Private Sub uiUseDefaultTe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles uiUseDefaultTe.CheckedChanged

        ' While the default is in use, UpdateTeValues always selects Tdo/6, so manual Te selection
        ' is disabled.
        uiTe.Enabled = Not uiUseDefaultTe.Checked

        UpdateTeValues()
        PIDCalculation()

    End Sub

    ''' <summary>
    ''' PI-only tuning used when the field type is not Exciter. As a worked example, Tdo = 2.00
    ''' gives DivSqInvMul = 0.75, DivIntTerm = -5.333 and InversionDenominator = -1.067. That yields
    ''' Kp = 20.33, Ki = 59.16 and Kd = 0.
    ''' </summary>
    Private Sub PICalculation()

        ' This assigns PI constant to Main Exciter

        Dim Tdo As Single

        ' Rounds to the two decimals shown in the list; the result is narrowed back to Single.
        Tdo = Math.Round(CSng(uiTdo.SelectedItem), 2)

        Dim Kp As Single
        Dim Ki As Single
        Dim Kd As Single
        Dim IntegratorGain As Single

        '' C Coefficients
        Dim DivSqInvMul As Single
        Dim DivIntTerm As Single
        Dim InversionDenominator As Single

        IntegratorGain = 0.5

        DivSqInvMul = Tdo / (2 * 2 * 2) + IntegratorGain
        DivIntTerm = -4 / DivSqInvMul
        InversionDenominator = DivIntTerm / 5

        Kp = -1 - (2 * Tdo * DivIntTerm)
        Ki = Tdo * (DivIntTerm ^ 2 + InversionDenominator ^ 2)
        Kd = 0.0

        UpdatePIDValues(Kp, Ki, Kd)

    End Sub

    ''' <summary>
    ''' Calculate the proportional (Kp), integral (Ki), and derivative (Kd) gains.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PIDCalculation()

        ' Exciter support
        ' 2 PID loops, one standard FCR loop and the upper layer loop
        ' Upper layer loop designed as a bilinear delay
        ' followed by a delay and saturation

        Dim Tdo As Single
        ' Both time constants are rounded to the two decimals shown in the dropdowns before use.
        Tdo = Math.Round(CSng(uiTdo.SelectedItem), 2)

        Dim Te As Single
        Te = Math.Round(CSng(uiTe.SelectedItem), 2)

        '' Auto calculation of PID Values starts for Exciter

        '' The tuning method assumes that the input to the PID is already
        '' in pu form and that the output of the PID is a Vref required to
        '' obtain the desired Vt.
        '' B, C and D coefficients are for the cubic closed loop transfer function
        '' (C*s^3+D*s^2+B*s-KI)/((s+1/Tdo)*(s+1/Te)*(A*s^2+B*s+KI))
        '' A - Negative Feedback Integrator Gain(Set to 0.05(1/0.05 = 20) to ensure zero steady state 
        ''     error up to 20HZ frequencies while tracking common power system disturbances)
        '' A1, A2, A3, A4 - Quadratic Coefficients of the denomimator of the closed loop transfer function
        '' B1, B2, B3, B4 - Cubic Coefficients of the numerator of the closed loop transfer function
        '' C1, C2, C3, C4 - Cubic Coefficients of the denomimator of the closed loop transfer function
        '' D1, D2, D3, D4, DR - intermediate variables

        Dim B As Single
        Dim C As Single
        Dim D As Single

        Dim IntegratorGain As Single

        '' Coefficients for B, C and D
        Dim A1 As Single
        Dim A2 As Single
        Dim A3 As Single
        Dim A4 As Single
        Dim B1 As Single
        Dim B2 As Single
        Dim B3 As Single
        Dim B4 As Single
        Dim C1 As Single
        Dim C2 As Single
        Dim C3 As Single
        Dim C4 As Single
        Dim D1 As Single
        Dim D2 As Single
        Dim D3 As Single
        Dim D4 As Single
        Dim DR As Single

        ' With IntegratorGain at 0.5 and Tdo = 2.00, the coefficients are A1 = 1.1667, A2 =
        ' -3.4286, A3 = -0.8571 and A4 = -17.1429.
        IntegratorGain = 0.5

        '' Constant Wn of the quadratic denominator
        '' To ensure this, for a PID implementation A has to be set for tdo/3  + 2A, instead of tdo/6 + A
        A1 = Tdo / 3 + IntegratorGain
        ''Set both Constants zeta and Wn equal thus placing 2 poles at the same point
        ''Prevents overshoot in the step response due to high A
        ''2A factors in to the Term 2*Wn*Term to place both the poles at the same point
        A2 = -4 / A1
        A3 = A2 / 4
        A4 = 5 * A2

        '' Constant B - Coeff of S time n-1 ----> Coeff of s0 time n-1
        ''  n-1 ----> order of the quadratic denominator
        D4 = -A2 - (Tdo + Te) * (A2 ^ 2 - A3 ^ 2) - Tdo * Te * (A2 ^ 3 - 3 * A2 * A3 ^ 2)
        D3 = -A3 - 2 * A2 * A3 * (Tdo + Te) - Tdo * Te * (3 * A2 ^ 2 * A3 - A3 ^ 3)
        D2 = -A4 * (1 + Tdo * A4) * (1 + Te * A4)

        '' A*A*A + B*A + C
        DR = -A3 ^ 3 - A3 * A4 ^ 2 - A3 * A2 ^ 2 + 2 * A2 * A3 * A4

        '' Solve the characteristic equation for the parameters B (KP), C (KI) and D (KD)
        B = (-2 * A2 * A3 * D4 + (-A4 ^ 2 + A2 ^ 2 - A3 ^ 2) * D3 + 2 * A2 * A3 * D2) / DR
        C = ((-A3 * A4 ^ 2 + 2 * A2 * A3 * A4) * D4 + (A2 * A4 ^ 2 - A4 * A2 ^ 2 + A4 * A3 ^ 2) * D3 + (-A2 ^ 2 * A3 - A3 ^ 3) * D2) / DR
        D = (A3 * D4 + (-A2 + A4) * D3 - A3 * D2) / DR

        UpdatePIDValues(B, C, D)

    End Sub

    ''' <summary>
    ''' Update the PID values.
    ''' </summary>
    ''' <param name="kp">The proportional gain.</param>
    ''' <param name="ki">The integral gain.</param>
    ''' <param name="kd">The derivative gain.</param>
    ''' <remarks></remarks>
    Private Sub UpdatePIDValues(ByVal kp As Single, ByVal ki As Single, ByVal kd As Single)

        ' The table holds each gain multiplied by its own Scale. RefreshParamControls divides back
        ' for display.
        With AppUtils.Settings(_TABLE).Item(_params.KpIndex.ToString())
            .Current = kp * CInt(.Scale)
        End With

        With AppUtils.Settings(_TABLE).Item(_params.KiIndex.ToString())
            .Current = ki * CInt(.Scale)
        End With

        ' For the Main field type, Kd and Td are forced to zero whatever kd was passed. For an
        ' exciter, Td is left as it is.
        If AppUtils.PID.FieldType = PID.FieldTypeValues.Main Then

            With AppUtils.Settings(_TABLE).Item(_params.KdIndex.ToString())
                .Current = 0 * CInt(.Scale)
            End With

            With AppUtils.Settings(_TABLE).Item(_params.TdIndex.ToString())
                .Current = 0 * CInt(.Scale)
            End With

        Else

            With AppUtils.Settings(_TABLE).Item(_params.KdIndex.ToString())
                .Current = kd * CInt(.Scale)
            End With

        End If

        ' The Kp, Ki and Kd labels read their values from the table through their tags, so this
        ' must follow the writes above.
        RefreshParamControls()

    End Sub

    ''' <summary>
    ''' Change the Tdo value.
    ''' </summary>
    ''' <param name="sender">The object responsible for calling this method.</param>
    ''' <param name="e">The event arguments.</param>
    ''' <remarks></remarks>
    Private Sub uiTdo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles uiTdo.SelectedIndexChanged

        ' For an exciter, a Tdo change rebuilds the Te range, and UpdateTeValues runs
        ' PIDCalculation itself. Other field types have no Te and use the PI calculation.
        If AppUtils.PID.FieldType = PID.FieldTypeValues.Exciter Then

            ' Re-determine Te range.
            UpdateTeValues()

        Else

            ' Re-calculate the PID values.
            PICalculation()

        End If

    End Sub

    ''' <summary>
    ''' Change the Te values.
    ''' </summary>
    ''' <param name="sender">The object responsible for calling this method.</param>
    ''' <param name="e">The event arguments.</param>
    ''' <remarks></remarks>
    Private Sub uiTe_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles uiTe.SelectedIndexChanged

        ' Te changes have no effect on the gains unless the field type is Exciter.
        If AppUtils.PID.FieldType = PID.FieldTypeValues.Exciter Then

            ' Re-calculate the PID values.
            PIDCalculation()

        End If

    End Sub

    ''' <summary>
    ''' Change the selected item in the list.
    ''' </summary>
    ''' <param name="sender">The object responsible for calling this method.</param>
    ''' <param name="e">The event arguments.</param>
    ''' <remarks></remarks>
    Private Sub uiRecordList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles uiRecordList.SelectedIndexChanged

        ' Exit if no items are selected.
        If uiRecordList.SelectedIndex < 0 Then Exit Sub

        ' Cast the select item to a setting.
        Dim selection As PidRecord = GetSelectedRecordValues()

        ' Set the generator information.
        uiGenInfo.Text = selection.GeneratorInfo

        ' Set the Td value.
        With AppUtils.Settings(_TABLE).Item(_params.TdIndex.ToString())
            .Current = selection.Td * CInt(.Scale)
        End With

        ' Set the Kg value.
        With AppUtils.Settings(_TABLE).Item(_params.KgIndex.ToString())
            ' Kp, Ki and Kd are not taken from the record; they come from recalculating with the
            ' record's Tdo and Te below. Tdo must be set before Te because a Tdo change rebuilds
            ' the Te list. Setting a dropdown to the value it already holds raises no change event
            ' and so triggers no recalculation.
            .Current = selection.Kg * CInt(.Scale)
        End With

        ' Show the Td and Kg values.
        RefreshParamControls()

        ' Set the Tdo value.
        uiTdo.SelectedItem = Format(selection.Tdo, _TDO_FORMAT)

        ' Set the Te value.
        uiTe.SelectedItem = Format(selection.Te, _TE_FORMAT)

    End Sub

#End Region

#Region "PID Record Lists"

    ''' <summary>
    ''' Restore the PID records.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RestorePIDRecords()

        Dim restoreError As Boolean = False
        Dim idx As Integer
        Dim restoredList As UserSettings.PidRecords

        ' Restore the setting from the application configuration file.
        Try

            restoredList = DirectCast(_pidRecords.Restore(), UserSettings.PidRecords)

        Catch ex As vbUserSettings.UserSettingsException

            ' Set the error flag.
            restoreError = True

            ' Log the exception.
            AppUtils.FileIO.UpdateLog(ex.Message, "")

            ' Create a new record.
            restoredList = Nothing

        End Try

        If Not restoreError AndAlso restoredList IsNot Nothing AndAlso restoredList.Records1 IsNot Nothing Then

            ' Format(0.5, "0.0") yields the current culture's "0.5", and character 1 of it is the
            ' local decimal separator. Stored records are converted to that separator so CSng can
            ' parse them under the current culture.
            If Format(0.5, "0.0").IndexOf(".") <> -1 Then

                For idx = 0 To restoredList.Records1.Length - 1

                    ' Every "," in the string is replaced, including any inside the generator
                    ' information text.
                    restoredList.Records1(idx) = restoredList.Records1(idx).Replace(",", Format(0.5, "0.0").Substring(1, 1))

                Next

                If restoredList.Records2 IsNot Nothing Then
                    For idx = 0 To restoredList.Records2.Length - 1
                        restoredList.Records2(idx) = restoredList.Records2(idx).Replace(",", Format(0.5, "0.0").Substring(1, 1))
                    Next
                End If

            Else

                For idx = 0 To restoredList.Records1.Length - 1

                    restoredList.Records1(idx) = restoredList.Records1(idx).Replace(".", Format(0.5, "0.0").Substring(1, 1))

                Next

            End If

        End If

        Try

            ' Create a the default record string.
            Dim defaultRecord As String = GetRecordString(GetDefaultRecordValues(), False)

            ' Add the default record to the list.
            Dim defaultList() As String = New String() {defaultRecord}

            ' This writes element 0 of the lists on the instance created at field initialization,
            ' so it needs those arrays to hold at least one slot. Any failure is logged by the
            ' Catch below.
            If restoreError Then

                ' Add the default lists.
                _pidRecords.Records1(0) = defaultRecord
                _pidRecords.Records2(0) = defaultRecord

                ' Log the restore.
                AppUtils.FileIO.UpdateLog("No PID Record List found.  Default list created.", "")

            Else

                ' The identity is used only to name the Windows account in the log entry.
                Dim ident As System.Security.Principal.WindowsIdentity = System.Security.Principal.WindowsIdentity.GetCurrent()

                ' Restore the PID settings.
                _pidRecords = restoredList

                ' Replace the primary list with the default list (if applicable).
                If _pidRecords.Records1 Is Nothing Then

                    ' Both lists may end up referencing the same array. SavePIDRecordList assigns
                    ' a new array, so edits to one list do not reach the other.
                    _pidRecords.Records1 = defaultList

                    ' Log the restore.
                    AppUtils.FileIO.UpdateLog("PID Record List 1 does not exist.  Default list created.", "")

                End If

                If _pidRecords.Records1.Length = 0 Then

                    _pidRecords.Records1 = defaultList

                    ' Log the restore.
                    AppUtils.FileIO.UpdateLog("PID Record List 1 was empty.  Default list created.", "")

                End If

                ' Replace the secondary list with the default list (if applicable).
                If _pidRecords.Records2 Is Nothing Then

                    _pidRecords.Records2 = defaultList

                    ' Log the restore.
                    AppUtils.FileIO.UpdateLog("PID Record List 2 does not exist.  Default list created.", "")

                End If

                If _pidRecords.Records2.Length = 0 Then

                    _pidRecords.Records2 = defaultList

                    ' Log the restore.
                    AppUtils.FileIO.UpdateLog("PID Record List 2 was empty.  Default list created.", "")

                End If

                ' Log the restore.
                AppUtils.FileIO.UpdateLog(ident.Name + " PID Record List Used.", "")

            End If

        Catch ex As Exception

            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & _
                ex.StackTrace, "")

        End Try

    End Sub

    ''' <summary>
    ''' Refresh the list of PID records.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RefreshPIDRecordList()

        Try

            ' Clear the record list.
            uiRecordList.Items.Clear()

            ' Only the list for this form's group is shown. Selecting the last item raises
            ' SelectedIndexChanged, which loads that record into the controls, so Load ends
            ' showing the last record.
            Select Case _Group

                Case SettingsGroup.Primary

                    ' Populate the record list with the primary records.
                    uiRecordList.Items.AddRange(_pidRecords.Records1)

                Case SettingsGroup.Secondary

                    ' Populate the record list with the secondary records.
                    uiRecordList.Items.AddRange(_pidRecords.Records2)

            End Select

            ' Select the last item in the list.
            If uiRecordList.Items.Count > 0 Then uiRecordList.SelectedIndex = uiRecordList.Items.Count - 1

        Catch ex As Exception

            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & _
                ex.StackTrace, "")

        End Try

    End Sub

    ''' <summary>
    ''' Save the PID record list.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SavePIDRecordList()

        Try

            Dim emptyList() As String = New String() {}
            Dim tmp As String()

            ' An empty list gives ReDim tmp(-1), a zero-length array. It is saved as such and
            ' replaced by the default record on the next load.
            ReDim tmp(uiRecordList.Items.Count - 1)

            ' Get the strings.
            Dim i As Integer

            For i = 0 To uiRecordList.Items.Count - 1

                tmp(i) = uiRecordList.Items.Item(i).ToString()

            Next

            ' Only the current group's list is replaced; the other keeps what was restored.
            Select Case _Group

                Case SettingsGroup.Primary

                    ' Store primary records.
                    _pidRecords.Records1 = emptyList
                    _pidRecords.Records1 = tmp

                Case SettingsGroup.Secondary

                    ' Store secondary records.
                    _pidRecords.Records2 = emptyList
                    _pidRecords.Records2 = tmp

            End Select

            ' Save the configuration file.
            _pidRecords.Save()

        Catch ex As Exception

            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & _
                ex.StackTrace, "")

        End Try

    End Sub

#End Region

    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click

    End Sub

#Region "Language Changes"

    ''' <summary>
    ''' Update the form should a language change occur.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ml_UpdateControls()

        ' This runs only on LanguageChanged, which only the parameterless constructor registers.
        ' The initial text comes from the form resources.
        Me.Text = ml_string(138, "PID Calculator")

        Label1.Text = ml_string(465, "Gain Parameters")
        Label10.Text = ml_string(474, "T'do - Gen. Time Constant {sec}")
        Label11.Text = ml_string(1094, "Te - Exciter Time Constant {sec}")
        Label2.Text = ml_string(468, "Td - Derivative Time Constant")
        Label3.Text = ml_string(148, "Kp - Proportional Gain")
        Label4.Text = ml_string(145, "Ki - Integral Gain")
        Label49.Text = ml_string(464, "Excitation Control Data")
        Label6.Text = ml_string(144, "Kd - Derivative Gain")
        Label8.Text = ml_string(153, "Kg - Loop Gain")
        Label9.Text = ml_string(469, "PID Record List")
        lblPTSecondary.Text = ml_string(467, "Generator Information")
        uiAddRecord.Text = ml_string(470, "Add Record")
        uiApply.Text = ml_string(472, "Apply Gain Parameters")
        uiClose.Text = ml_string(1095, "Close")
        ' The 30-character limit stated here matches _MAX_GEN_INFO_LEN, which the record layout
        ' depends on.
        ToolTip.SetToolTip(uiGenInfo, ml_string(466, "Generator Information (Max of 30 Characters)"))
        uiRemoveRecord.Text = ml_string(471, "Remove Record")
        ToolTip.SetToolTip(uiTdo, ml_string(473, "T'do - Gen. Time Constant {sec}"))
        ToolTip.SetToolTip(uiTe, ml_string(475, "Te - Exciter Time Constant {sec}"))
        uiUseDefaultTe.Text = ml_string(476, "Use Default Exciter Time Constant")

    End Sub

#End Region

    Private Sub uiRecordListTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiRecordListTitle.Click

    End Sub
End Class

Imports DECSLibrary

''' <summary>
''' Holds 20 preset PID gain rows per field type, picks them by field time constant, and writes
''' the chosen row into the primary or secondary gain group of the GNS settings table.
''' </summary>
Public Class PID

#Region "Delegates"

    '''<summary>The modes the Refresh Screen Event can be used for</summary>
    Public Delegate Sub RefreshScreenEventHandler(ByVal Index As Integer)

#End Region

#Region "Constants, Enums, and Structures"

    ''' <summary>
    ''' This is the number of preset rows. It matches the 20 time-constant labels, the option
    ''' limit of 20 in UpdatePIDValues, and Custom as option 21.
    ''' </summary>
    Public Const PIDTableSize As Integer = 20
    Public Const TABLE As String = "GNS"

    '''<summary>Enum for the field type</summary>
    Public Enum FieldTypeValues
        Exciter = 0
        Main = 1
    End Enum

    '''<summary>Enum for the Primary/Secondary group</summary>
    Public Enum SettingGroup
        Primary = 0
        Secondary = 1
    End Enum

    '''<summary>Enum for the setting indexes</summary>
    Public Enum Index
        GainOption1 = 26
        Kp1 = 27
        Ki1 = 28
        Kd1 = 29
        Td1 = 48

        GainOption2 = 126
        Kp2 = 127
        Ki2 = 128
        Kd2 = 129
        Td2 = 131
    End Enum

    Public Structure PIDTable
        Dim Kp As Single
        Dim Ki As Single
        Dim Kd As Single
    End Structure

    '''<summary>Time constant arrays</summary>
    Public GenTimeConst As String() =
    {"1.0", "1.5", "2.0", "2.5", "3.0", "3.5", "4.0", "4.5", "5.0", "5.5", _
     "6.0", "6.5", "7.0", "7.5", "8.0", "8.5", "9.0", "9.5", "10.0", "10.5"}
    ''' <summary>
    ''' This must have the same length as GenTimeConst, because the separator loop indexes both
    ''' arrays with GenTimeConst's length.
    ''' </summary>
    Public ExcTimeConst As String() =
    {"0.17", "0.25", "0.33", "0.42", "0.50", "0.58", "0.67", "0.75", "0.83", "0.92", _
     "1.00", "1.08", "1.17", "1.25", "1.33", "1.42", "1.50", "1.58", "1.67", "1.75"}

#End Region

#Region "Member Variables"

    Private Const _tableItemStr1 As String = "T'do="
    Private Const _tableItemStr2 As String = " and Te="

    '''<summary>Refresh screen event</summary>
    Public Event RefreshScreen As RefreshScreenEventHandler

    Private _fieldType As FieldTypeValues
    ''' <summary>
    ''' The upper bound is PIDTableSize - 1, so each table has exactly 20 rows, indexed 0 to 19.
    ''' </summary>
    Private _exciterGainTable(PIDTableSize - 1) As PIDTable
    Private _mainGainTable(PIDTableSize - 1) As PIDTable

    Private _exciterItemDesc(PIDTableSize - 1) As String
    Private _mainItemDesc(PIDTableSize - 1) As String

#End Region

#Region "Properties"

    Public Property FieldType As FieldTypeValues
        Get
            Return _fieldType
        End Get
        Set(value As FieldTypeValues)
            _fieldType = value
        End Set
    End Property

    Public ReadOnly Property ExciterGainTable As PIDTable()
        Get
            Return _exciterGainTable
        End Get
    End Property

    Public ReadOnly Property MainGainTable As PIDTable()
        Get
            Return _mainGainTable
        End Get
    End Property

    Public ReadOnly Property ExciterItemDescriptions As String()
        Get
            Return _exciterItemDesc
        End Get
    End Property

    Public ReadOnly Property MainItemDescriptions As String()
        Get
            Return _mainItemDesc
        End Get
    End Property

#End Region

#Region "Constructor/Initialization Methods"

    '''<summary>
    '''Constructor
    '''</summary>
    Public Sub New()

        ' set-up tables
        InitExciterGainTable()
        ' This must run after InitExciterGainTable. The main descriptions read GenTimeConst,
        ' which is only converted to the culture's separator there.
        InitMainGainTable()
    End Sub

    '''<summary>
    '''Initializes the exciter gain table with time constant values obtained from field
    '''</summary>
    Private Sub InitExciterGainTable()

        ' get the exciter time constants 
        ' if the ',' is used otherwise string arrays remain the same (using '.')
        Dim decimalSeperator As String = 0.5
        ' Converting 0.5 to a String uses the current culture, so it holds "," only where the
        ' culture's decimal separator is a comma. The time-constant labels are then switched
        ' to match before any description is built.
        If decimalSeperator.Contains(",") Then
            For ndx As Integer = 0 To GenTimeConst.Length() - 1
                GenTimeConst(ndx) = GenTimeConst(ndx).Replace(".", ",")
                ExcTimeConst(ndx) = ExcTimeConst(ndx).Replace(".", ",")
            Next ndx
        End If

        InitExciterGainTableItem(0, 42.2, 115.2, 4.4)
        InitExciterGainTableItem(1, 66.5, 150, 8.8)
        InitExciterGainTableItem(2, 87.2, 167.9, 13.7)
        InitExciterGainTableItem(3, 104.8, 175.8, 19)
        InitExciterGainTableItem(4, 119, 177.8, 24.5)
        InitExciterGainTableItem(5, 131.3, 176.4, 30.2)
        InitExciterGainTableItem(6, 141.8, 173.1, 36.1)
        InitExciterGainTableItem(7, 150.9, 168.8, 42)
        InitExciterGainTableItem(8, 158.8, 163.9, 48)
        InitExciterGainTableItem(9, 165.7, 158.7, 54.1)
        InitExciterGainTableItem(10, 171.8, 153.6, 60.2)
        InitExciterGainTableItem(11, 177.2, 148.5, 66.4)
        InitExciterGainTableItem(12, 182.1, 143.6, 72.5)
        InitExciterGainTableItem(13, 186.5, 138.9, 78.8)
        InitExciterGainTableItem(14, 190.5, 134.4, 85)
        InitExciterGainTableItem(15, 194.1, 130.1, 91.2)
        InitExciterGainTableItem(16, 197.4, 125.9, 97.5)
        InitExciterGainTableItem(17, 200.4, 122.1, 103.8)
        InitExciterGainTableItem(18, 203.2, 118.4, 110.1)
        InitExciterGainTableItem(19, 205.7, 114.8, 116.4)
    End Sub

    '''<summary>
    '''Initializes the exciter gain table with time constant values obtained from field
    '''</summary>
    Private Sub InitExciterGainTableItem(ByVal item As Integer, ByVal kp As Single, ByVal ki As Single, ByVal kd As Single)

        _exciterGainTable(item).Kp = kp
        _exciterGainTable(item).Ki = ki
        _exciterGainTable(item).Kd = kd
        ' Row 0 reads "1) T'do=1.0 and Te=0.17". The numbering is 1-based to match the gain
        ' option value.
        _exciterItemDesc(item) = ((item + 1).ToString + ") T'do=" + Me.GenTimeConst(item) + _tableItemStr2 + Me.ExcTimeConst(item))
    End Sub

    '''<summary>
    '''Initializes the main gain table with time constant values obtained from field
    '''</summary>
    Private Sub InitMainGainTable()

        ' Every main-field preset has Kd 0, so applying one always clears the derivative gain.
        InitMainGainTableItem(0, 11.8, 42.6, 0)
        InitMainGainTableItem(1, 16.5, 52.8, 0)
        InitMainGainTableItem(2, 20.3, 59.2, 0)
        InitMainGainTableItem(3, 23.6, 63, 0)
        InitMainGainTableItem(4, 26.4, 65.2, 0)
        InitMainGainTableItem(5, 28.9, 66.3, 0)
        InitMainGainTableItem(6, 31, 66.6, 0)
        InitMainGainTableItem(7, 32.9, 66.3, 0)
        InitMainGainTableItem(8, 34.6, 65.7, 0)
        InitMainGainTableItem(9, 36.1, 64.9, 0)
        InitMainGainTableItem(10, 37.4, 63.9, 0)
        InitMainGainTableItem(11, 38.6, 62.8, 0)
        InitMainGainTableItem(12, 39.7, 61.6, 0)
        InitMainGainTableItem(13, 40.7, 60.4, 0)
        InitMainGainTableItem(14, 41.7, 59.2, 0)
        InitMainGainTableItem(15, 42.5, 57.9, 0)
        InitMainGainTableItem(16, 43.3, 56.7, 0)
        InitMainGainTableItem(17, 44, 55.5, 0)
        InitMainGainTableItem(18, 44.7, 54.3, 0)
        InitMainGainTableItem(19, 45.3, 53.2, 0)
    End Sub

    '''<summary>Initializes the main gain table with time constant values obtained from field</summary>
    Private Sub InitMainGainTableItem(ByVal item As Integer, ByVal kp As Single, ByVal ki As Single, ByVal kd As Single)

        _mainGainTable(item).Kp = kp
        _mainGainTable(item).Ki = ki
        _mainGainTable(item).Kd = kd
        ' Main-field rows show only T'do, with no exciter Te. Row 0 reads "1) T'do=1.0".
        _mainItemDesc(item) = ((item + 1).ToString + ") T'do=" + Me.GenTimeConst(item))
    End Sub

    '''<summary>Initializes the item descriptions for the pre-selected values</summary>
    Public Sub InitPreSettingItemDesc(ByRef control As ComboBox)

        control.Items().Clear()
        ' exciter time constants in seconds from Gen OM pg. 5-12
        Select Case _fieldType
            Case FieldTypeValues.Exciter
                ' If the field type matches neither case, the list holds only the Custom
                ' entry.
                control.Items().AddRange(_exciterItemDesc)
            Case FieldTypeValues.Main
                control.Items().AddRange(_mainItemDesc)
        End Select
        ' Custom is added after the 20 presets, so its index is 20 and its gain option is 21.
        control.Items().Add(MLString.ml_string(1616, "Custom"))

        Dim tableNdx As Integer = SettingsUtilities.GetTableNdx(control)
        With AppObjects.AppUtils.Settings(TABLE)(tableNdx)
            ' A stored gain option of 1 to 21 maps to list index 0 to 20. For example, Current
            ' 5 with Scale 1 selects index 4, and option 21 selects the trailing Custom entry.
            control.SelectedIndex = (CDbl(.Current) / CDbl(.Scale)) - 1
        End With
    End Sub

#End Region

#Region "Authorization Methods"

    ' -----------------------------------------------------------------------------
    ' Applies the selected pre-set values to the unit
    ' -----------------------------------------------------------------------------
    Public Sub UpdatePIDValues(ByVal gainOption As Integer, ByVal group As SettingGroup, Optional ByVal restoreValues As Boolean = False)

        ' With restoreValues, the gain controls are re-enabled and the gains are reread from
        ' the unit first. Any option from 1 to 20 still overwrites them afterwards.
        If restoreValues Then
            Select Case group
                Case SettingGroup.Primary
                    AppObjects.AppScreens.ActiveGainScreen.EnablePrimaryGainSettingsByControl(True)
                Case SettingGroup.Secondary
                    AppObjects.AppScreens.ActiveGainScreen.EnableSecondaryGainSettingsByControl(True)
            End Select
            ReadGainSettingsFromUnit(group)
        End If

        ' verify option number is within range
        If gainOption > PIDTableSize Then
            Exit Sub
        End If

        ' determine the gain setting index possible groups Primary and Secondary
        Dim gnsTableNdx As Integer
        gnsTableNdx = GetGainOptionIndex(group)
        If gnsTableNdx < 0 Then Exit Sub

        ' get the table indexes
        Dim kpNdx, kiNdx, kdNdx As Integer
        ' The Kp, Ki and Kd settings follow the gain option setting: 26 gives 27, 28, 29, and
        ' 126 gives 127, 128, 129, as in the Index enum. Td is not adjacent, so it is not
        ' reached this way.
        kpNdx = gnsTableNdx + 1         ' PID Kp value
        kiNdx = gnsTableNdx + 2         ' PID Ki value
        kdNdx = gnsTableNdx + 3         ' PID Kd value
        Dim kpPreValue As String = "", kiPreValue As String = "", kdPreValue As String = ""

        ' store the gain option applied settings in an array and send these values to the unit
        Dim item As Integer = gainOption - 1
        Select Case _fieldType
            Case FieldTypeValues.Exciter
                ' applied values from selected time constant for an exciter:
                UpdateExciterPIDValues(item, kpNdx, kiNdx, kdNdx, kpPreValue, kiPreValue, kdPreValue)
            Case FieldTypeValues.Main
                ' applied values from selected time constant for an main:
                UpdateMainPIDValues(item, kpNdx, kiNdx, kdNdx, kpPreValue, kiPreValue, kdPreValue)
        End Select

        ' update the Kp, Ki, and Kd screen fields
        RaiseEvent RefreshScreen(Screens.Index.GNS)

        AppObjects.AppUtils.DoDelay(AppObjects.AppScreens.MainMDI, 1000)

        ' disable Kp, Ki, & Kd if not a custom setting
        HandleControlEnableStates(gainOption, group)

        ' set screen status bar to empty
        AppObjects.AppScreens.MainMDI.ClearStatusBar()
    End Sub

    ''' <summary>
    ''' Only gain option 21 (Custom) leaves Kp, Ki and Kd editable. Every preset locks them so
    ''' the table values are not hand-edited.
    ''' </summary>
    Private Sub HandleControlEnableStates(ByVal gainOption As Integer, ByVal group As SettingGroup)
        Dim screen As Screens.IGainScreen = AppObjects.AppScreens.ActiveGainScreen

        Select Case group
            Case SettingGroup.Primary
                Select Case gainOption
                    Case 21
                        screen.EnablePrimaryGainSettingsByControl(True)
                    Case Else
                        screen.EnablePrimaryGainSettingsByControl(False)
                End Select
            Case SettingGroup.Secondary
                Select Case gainOption
                    Case 21
                        screen.EnableSecondaryGainSettingsByControl(True)
                    Case Else
                        screen.EnableSecondaryGainSettingsByControl(False)
                End Select
        End Select
    End Sub

    '''<summary>Read the gain information from the DECS.</summary>
    Private Sub ReadGainSettingsFromUnit(ByVal group As SettingGroup)
        ' Read failures are only logged, not rethrown. The Finally block still refreshes the
        ' screen whenever the link is up.
        Try
            ' make sure comm is connected
            If Not AppObjects.AppUtils.Comm.IsConnected Then Exit Sub

            AppObjects.AppUtils.DoDelay(AppObjects.AppScreens.MainMDI, 100)

            ' read gain settings of the unit
            Select Case group
                Case SettingGroup.Primary
                    AppObjects.AppUtils.Comm.ReadSetting(AppObjects.AppScreens.MainMDI, TABLE, Index.Kp1, False, True)
                    AppObjects.AppUtils.Comm.ReadSetting(AppObjects.AppScreens.MainMDI, TABLE, Index.Ki1, False, True)
                    AppObjects.AppUtils.Comm.ReadSetting(AppObjects.AppScreens.MainMDI, TABLE, Index.Kd1, False, False)
                Case SettingGroup.Secondary
                    AppObjects.AppUtils.Comm.ReadSetting(AppObjects.AppScreens.MainMDI, TABLE, Index.Kp2, False, True)
                    AppObjects.AppUtils.Comm.ReadSetting(AppObjects.AppScreens.MainMDI, TABLE, Index.Ki2, False, True)
                    AppObjects.AppUtils.Comm.ReadSetting(AppObjects.AppScreens.MainMDI, TABLE, Index.Kd2, False, False)
            End Select

            ' world is good
        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " + ex.Message + ControlChars.NewLine + ex.StackTrace, "")
        Finally
            If AppObjects.AppUtils.Comm.IsConnected Then
                ' set screen status bar to empty
                AppObjects.AppScreens.MainMDI.ClearStatusBar()
                RaiseEvent RefreshScreen(Screens.Index.GNS)
                AppObjects.AppUtils.DoDelay(AppObjects.AppScreens.MainMDI, 1000)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns -1 for a group outside the enum. UpdatePIDValues exits on that value.
    ''' </summary>
    Private Function GetGainOptionIndex(ByVal group As SettingGroup) As Integer

        Dim gnsTableNdx As Integer = -1
        Select Case group
            Case SettingGroup.Primary
                gnsTableNdx = Index.GainOption1
            Case SettingGroup.Secondary
                gnsTableNdx = Index.GainOption2
        End Select
        Return gnsTableNdx
    End Function

    '''<summary>Updates the setting values for an exciter pid values</summary>
    Private Sub UpdateExciterPIDValues(item As Integer, kpIndex As Integer, kiIndex As Integer, kdIndex As Integer, _
                                       ByRef kpPreValue As String, ByRef kiPreValue As String, ByRef kdPreValue As String)

        ' applied values from selected time constant for a exciter:
        ' Kp1 (x0.1)
        With AppObjects.AppUtils.Settings(TABLE)(kpIndex)
            ' The old value is kept in display units (Current divided by Scale) before the
            ' preset is written in stored units. For example, Kp 42.2 with Scale 10 is stored
            ' as 422.
            kpPreValue = CDbl(.Current) / CDbl(.Scale)
            .Current = _exciterGainTable(item).Kp * CDbl(.Scale)
        End With

        ' Ki1 (x0.1)
        With AppObjects.AppUtils.Settings(TABLE)(kiIndex)
            kiPreValue = CDbl(.Current) / CDbl(.Scale)
            .Current = _exciterGainTable(item).Ki * CDbl(.Scale)
        End With

        ' Kd1 (x0.1)
        With AppObjects.AppUtils.Settings(TABLE)(kdIndex)
            kdPreValue = CDbl(.Current) / CDbl(.Scale)
            .Current = _exciterGainTable(item).Kd * CDbl(.Scale)
        End With
    End Sub

    '''<summary>Updates the setting values for a main pid values</summary>
    Private Sub UpdateMainPIDValues(item As Integer, kpIndex As Integer, kiIndex As Integer, kdIndex As Integer, _
                                    ByRef kpPreValue As String, ByRef kiPreValue As String, ByRef kdPreValue As String)
        ' applied values from selected time constant for an main:
        ' Kp1 (x0.1)
        With AppObjects.AppUtils.Settings(TABLE)(kpIndex)
            ' The stored value is the display value times Scale, in the same way as the
            ' exciter update.
            kpPreValue = CDbl(.Current) / CDbl(.Scale)
            .Current = _mainGainTable(item).Kp * CDbl(.Scale)
        End With

        ' Ki1 (x0.1)
        With AppObjects.AppUtils.Settings(TABLE)(kiIndex)
            kiPreValue = CDbl(.Current) / CDbl(.Scale)
            .Current = _mainGainTable(item).Ki * CDbl(.Scale)
        End With

        ' Kd1 (x0.1)
        With AppObjects.AppUtils.Settings(TABLE)(kdIndex)
            kdPreValue = CDbl(.Current) / CDbl(.Scale)
            .Current = _mainGainTable(item).Kd * CDbl(.Scale)
        End With
    End Sub

    '''<summary>Applies the selected gain option to the Kp and Ki values</summary>
    Private Sub SendPIDValues(ByVal kpIndex As Integer, ByVal kiIndex As Integer, _
                              ByVal kdIndex As Integer, ByVal kpPreValue As String, _
                              ByVal kiPreValue As String, ByVal kdPreValue As String)

        ' update the Kp, Ki, and Kd screen fields
        RaiseEvent RefreshScreen(Screens.Index.GNS)
    End Sub

    ' -----------------------------------------------------------------------------
    ' Read Kd and Td
    ' -----------------------------------------------------------------------------
    Public Sub ReadKdTd()

        ' ignore if not connected
        With AppObjects.AppUtils.Comm
            ' With no connection nothing is read, but the status bar is still cleared.
            If .IsConnected Then
                ' get Kd and Td
                .ReadSetting(AppObjects.AppScreens.MainMDI, TABLE, Index.Kd1, True, True)
                .ReadSetting(AppObjects.AppScreens.MainMDI, TABLE, Index.Td1, True, True)
                .ReadSetting(AppObjects.AppScreens.MainMDI, TABLE, Index.Kd2, True, True)
                .ReadSetting(AppObjects.AppScreens.MainMDI, TABLE, Index.Td2, False, True)
            End If
        End With

        ' set screen status bar to empty
        AppObjects.AppScreens.MainMDI.ClearStatusBar()
    End Sub

    ' -----------------------------------------------------------------------------
    ' Sets Kd and Td to zero
    ' -----------------------------------------------------------------------------
    Public Sub SetKdTdEqualToZero()
        Dim settings(4) As String

        ' ignore changes if communication being restored
        With AppObjects.AppUtils.Comm
            ' While communication is being restored, nothing is saved, zeroed or sent.
            If .ItemRestored Then Exit Sub

            ' save settings
            settings(0) = AppObjects.AppUtils.Settings(TABLE)(Index.Kd1).Current
            settings(1) = AppObjects.AppUtils.Settings(TABLE)(Index.Td1).Current
            settings(2) = AppObjects.AppUtils.Settings(TABLE)(Index.Kd2).Current
            settings(3) = AppObjects.AppUtils.Settings(TABLE)(Index.Td2).Current
            ' The saved values are converted from stored units to display units by dividing by
            ' each setting's Scale.
            settings(0) = CDbl(settings(0)) / CDbl(AppObjects.AppUtils.Settings(TABLE)(Index.Kd1).Scale)
            settings(1) = CDbl(settings(1)) / CDbl(AppObjects.AppUtils.Settings(TABLE)(Index.Td1).Scale)
            settings(2) = CDbl(settings(2)) / CDbl(AppObjects.AppUtils.Settings(TABLE)(Index.Kd2).Scale)
            settings(3) = CDbl(settings(3)) / CDbl(AppObjects.AppUtils.Settings(TABLE)(Index.Td2).Scale)

            ' set to zero
            AppObjects.AppUtils.Settings(TABLE)(Index.Kd1).Current = "0"
            AppObjects.AppUtils.Settings(TABLE)(Index.Td1).Current = "0"
            AppObjects.AppUtils.Settings(TABLE)(Index.Kd2).Current = "0"
            AppObjects.AppUtils.Settings(TABLE)(Index.Td2).Current = "0"

            ' send settings to the unit
            If .IsConnected Then
                .EditSetting(TABLE, Index.Kd1, settings(0), "", False, True)
                .EditSetting(TABLE, Index.Td1, settings(1), "", False, True)
                .EditSetting(TABLE, Index.Kd2, settings(2), "", False, True)
                .EditSetting(TABLE, Index.Td2, settings(3), "", True, False)
            End If
        End With

        ' update the Kp, Ki, & Kd screen fields
        RaiseEvent RefreshScreen(Screens.Index.GNS)

        ' set screen status bar to empty
        AppObjects.AppScreens.MainMDI.ClearStatusBar()
    End Sub

#End Region

End Class

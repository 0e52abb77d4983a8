Imports DECSLibrary
Imports DECSLogic.DECSSettingsGroup

''' <summary>
''' Abstraction of the back end data structure.
''' </summary>
''' <remarks></remarks>
Public Class UnitStyle
    ' Declare settings table name.
    Public Const TABLE = "UnitStyle"

    ' Declare events.
    Public Event PSSEnableChanged()
    Public Event PowerSupplyChanged()
    Public Event CTRatingChanged()
    Public Event BatteryEnableChanged()

    ' Define enumeration for each member of group
    Public Enum INDEX
        ''' <summary>
        ''' These numbers are the keys Init stores each record under and the keys the setters and
        ''' RefreshFromDatabase look up, so renumbering one makes those lookups miss the record.
        ''' </summary>
        PSSEnable = 0
        PowerSupply = 1
        CTRating = 2
        BatteryEnable = 3
    End Enum

    ' Define enumerations for member possible values
    Public Structure PSSEnableCodeValues
        Dim Count As Int32
        ''' <summary>
        ''' The code string is what gets written to the table as Current; SetPSSEnable treats any
        ''' other value, including Nothing, as disabled.
        ''' </summary>
        Public Const Enabled As String = "1"
        Public Const Disabled As String = "2"
    End Structure

    Public Structure PowerSupplyCodeValues
        Dim Count As Int32
        Public Const Voltage_24_48 As String = "L"
        Public Const Voltage_120_125 As String = "C"
    End Structure

    Public Structure CTRatingCodeValues
        Dim Count As Int32
        ''' <summary>
        ''' These codes must stay numeric text, because HandleCTRatingCode multiplies the code as a
        ''' number and a non-numeric string raises an InvalidCastException there.
        ''' </summary>
        Public Const Amp_5 As String = "5"
        Public Const Amp_1 As String = "1"
    End Structure

    Public Structure BatteryEnableCodeValues
        Dim Count As Int32
        Public Const Enabled As String = "U"
        Public Const Disabled As String = "N"
    End Structure

    Public Structure FLMValue
        Public Const Russian As String = "R"
        Public Const French As String = "F"
    End Structure

    ' Define private variables for each DB field.
    Private _PSSEnableCode As String
    Private _PowerSupplyCode As String
    Private _CTRatingCode As String
    Private _BatteryEnableCode As String
    Private _FLMValue As String

    ' Define private variables for the actual option chosen.
    Private _PSSEnabled As Boolean
    Private _BatteryEnabled As Boolean

    ' Define properties for each DB field and underlying value.
    Public Property PSSEnableCode() As String
        Get
            Return _PSSEnableCode
        End Get
        Set(ByVal Value As String)
            ' The field is set before SetPSSEnable and the event is raised last, so handlers see
            ' both PSSEnableCode and PSSEnabled already updated.
            _PSSEnableCode = Value
            SetPSSEnable(Value)
            RaiseEvent PSSEnableChanged()
        End Set
    End Property

    Public Property PowerSupplyCode() As String
        Get
            Return _PowerSupplyCode
        End Get
        Set(ByVal Value As String)
            _PowerSupplyCode = Value
            ' Power supply and CT codes are stored as given, without being checked against their
            ' code constants; every setter writes into AppUtils.Settings(TABLE), so that table
            ' must already exist.
            AppUtils.Settings(TABLE).Item(INDEX.PowerSupply).Current = Value
            RaiseEvent PowerSupplyChanged()
        End Set
    End Property

    Public Property CTRatingCode() As String
        Get
            Return _CTRatingCode
        End Get
        Set(ByVal Value As String)
            _CTRatingCode = Value
            AppUtils.Settings(TABLE).Item(INDEX.CTRating).Current = Value
            RaiseEvent CTRatingChanged()
        End Set
    End Property

    Public Property BatteryEnableCode() As String
        Get
            Return _BatteryEnableCode
        End Get
        Set(ByVal Value As String)
            _BatteryEnableCode = Value
            SetBatteryEnable(Value)
            RaiseEvent BatteryEnableChanged()
        End Set
    End Property

    Public Property FLM() As String
        Get
            Return _FLMValue
        End Get
        Set(ByVal Value As String)
            ' FLM is only held in memory: it is not written to the table and raises no event.
            _FLMValue = Value
        End Set
    End Property

    Public ReadOnly Property PSSEnabled() As Boolean
        Get
            Return _PSSEnabled
        End Get
    End Property

    Public ReadOnly Property BatteryEnabled() As Boolean
        Get
            Return _BatteryEnabled
        End Get
    End Property

    ''' <summary>
    ''' Handle Code to Unit property transition.  This can
    ''' be accomplished in the property or in this method
    ''' </summary>
    ''' <param name="p_Code"></param>
    ''' <remarks></remarks>
    Private Sub SetPSSEnable(ByVal p_Code As String)
        Select Case p_Code
            Case PSSEnableCodeValues.Enabled
                _PSSEnabled = True
            Case PSSEnableCodeValues.Disabled
                _PSSEnabled = False
            ' An unknown code counts as disabled but is still stored unchanged in the table below.
            Case Else
                _PSSEnabled = False
        End Select

        ' Handle Database Change
        AppUtils.Settings(TABLE).Item(INDEX.PSSEnable).Current = p_Code
    End Sub

    ''' <summary>
    ''' Handles Code to Unit property transition.  This can
    ''' be accomplished in the property or in this method
    ''' </summary>
    ''' <param name="p_Code"></param>
    ''' <remarks></remarks>
    Private Sub SetBatteryEnable(ByVal p_Code As String)
        Select Case p_Code
            Case BatteryEnableCodeValues.Enabled
                _BatteryEnabled = True
            Case BatteryEnableCodeValues.Disabled
                _BatteryEnabled = False
            Case Else
                _BatteryEnabled = False
        End Select

        ' Handle Database Change
        AppUtils.Settings(TABLE).Item(INDEX.BatteryEnable).Current = p_Code
    End Sub

    ''' <summary>
    ''' Initialize Style Settings Table
    '''     added in 5.15.8 for existing units.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Init()
        ' Defaults are PSS enabled, 120/125 V supply, 5 A CT and battery enabled. Any failure is
        ' logged and swallowed, so the caller cannot tell whether the table was added.
        Dim newStyleSettings As New Settings()
        Try
            InitSetting(INDEX.PSSEnable, MLString.ml_string(1918, "PSS Enable Style Code"), PSSEnableCodeValues.Enabled, newStyleSettings)
            InitSetting(INDEX.PowerSupply, MLString.ml_string(1919, "Power Supply Style Code"), PowerSupplyCodeValues.Voltage_120_125, newStyleSettings)
            InitSetting(INDEX.CTRating, MLString.ml_string(1920, "CT Rating Style Code"), CTRatingCodeValues.Amp_5, newStyleSettings)
            InitSetting(INDEX.BatteryEnable, MLString.ml_string(1921, "Battery Enable Style Code"), BatteryEnableCodeValues.Enabled, newStyleSettings)
            AppUtils.Settings.Add(TABLE, newStyleSettings)
            ' This must follow Add, because the setters it calls write back into the table and
            ' raise all four change events.
            RefreshFromDatabase()
        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & ControlChars.NewLine & ex.StackTrace, "")
        End Try
    End Sub

    ''' <summary>
    ''' Initialize a new settings Record
    ''' </summary>
    ''' <param name="p_Index"></param>
    ''' <param name="p_Name"></param>
    ''' <param name="p_Value"></param>
    ''' <param name="p_SettingsGroup"></param>
    ''' <remarks></remarks>
    Private Sub InitSetting(ByVal p_Index As Int32, ByVal p_Name As String, ByVal p_Value As String, ByRef p_SettingsGroup As Settings)
        Dim NewSetting As New Setting()
        NewSetting.Index = p_Index
        NewSetting.Name = p_Name
        NewSetting.Description = p_Name
        NewSetting.DefaultVal = p_Value
        NewSetting.Current = p_Value
        NewSetting.Scale = 1
        NewSetting.Access = "N"
        ' Records are keyed by their INDEX value, which is how Item(INDEX...) finds them later.
        p_SettingsGroup.Add(NewSetting.Index, NewSetting)
    End Sub


    ''' <summary>
    ''' Refresh All Table Data
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RefreshFromDatabase()
        ' Each assignment goes through the property setter, so the same value is written back to
        ' the table and the matching event fires.
        With AppUtils.Settings(TABLE)
            PSSEnableCode = .Item(INDEX.PSSEnable).Current
            PowerSupplyCode = .Item(INDEX.PowerSupply).Current
            CTRatingCode = .Item(INDEX.CTRating).Current
            BatteryEnableCode = .Item(INDEX.BatteryEnable).Current
        End With
    End Sub


    ''' <summary>
    ''' Screen Enable/Disable Function
    ''' </summary>
    ''' <param name="p_Enable"></param>
    ''' <remarks></remarks>
    Public Sub ControlsEnable(ByVal p_Enable As Boolean, ByRef p_Form As SysConfigForm)
        With p_Form
            .cboStylePSSEnable.Enabled = p_Enable
            .cboStylePowerSupply.Enabled = p_Enable
            .cboStyleCTRating.Enabled = p_Enable
            .cboStyleBatteryEnable.Enabled = p_Enable
        End With
    End Sub

    ''' <summary>
    ''' Control Screen Enable
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub HandlePSSStyleCode()
        ' Handle PSS Forms
        Dim found As Boolean = True
        ' Exit if forms not initialized
        If AppScreens.r.Count < 6 Then Exit Sub
        Dim pProtForm As SysConfigForm = DirectCast(AppScreens.r.Item(AppScreens.ScnName(Screens.Index.CFG)), SysConfigForm)

        ' Only reached when at least six screens are registered.
        Dim PssForm As PssForm = AppScreens.r.Item(AppScreens.ScnName(Screens.Index.PSS))
        Select Case _PSSEnabled
            Case Is = False
                ' disable the PSS Button
                AppScreens.MainMDI.sbtnPSS.Enabled = False
                ' Handle Controls AND Treeview and Close Form.
                AppScreens.MainMDI.RemoveTreeNode(AppScreens.ScnName(Screens.Index.PSS))
                ' The PSS form is hidden rather than closed, so it can be shown again when PSS is
                ' re-enabled.
                PssForm.Visible = False
            ' found is always True, so this branch is the enabled case.
            Case Is = found
                ' enable the PSS Button
                AppScreens.MainMDI.sbtnPSS.Enabled = found
                ' Handle Controls AND Treeview.
                AppScreens.MainMDI.InitTreeView()
                ' The flag skips the sensing refresh once and is cleared below in either case, so
                ' it suppresses only one enable.
                If BuildInfo._ignorePSSstyleChange = False Then
                    ' update the Metering combo boxes for the Phase Overvoltage and Overcurrent PSS sources
                    AppUtils.Special.HandleCurrentSensingSelection(pProtForm.cboCurrentSensing.SelectedIndex)
                    AppUtils.Special.HandleVoltageSensingSelection(pProtForm.cboVoltageSensing.SelectedIndex)
                End If
                BuildInfo._ignorePSSstyleChange = False
                AppScreens.RefreshScreen(Screens.Index.PSS)
        End Select

        ' Runs for both branches, but not after the early exit above.
        AppTest.UpdateTestWindow("PSS Enable Style Code = " & _PSSEnabled, "")
    End Sub

    ''' <summary>
    ''' Control Screen Enable
    '''		Changes in 4.5 CT Rating is not entered in the Config, so add into
    '''		handle change.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub HandleCTRatingCode()
        If AppScreens.r.Count < 1 Then Exit Sub
        ' The code text is converted to a number and scaled; for example, code "5" with a Scale of
        ' 1 stores 5 and code "1" stores 1.
        AppUtils.Settings("CFG").Item("55").Current = (_CTRatingCode * AppUtils.Settings("CFG").Item("55").Scale)
        AppUtils.RefreshScreen(Screens.Index.CFG)
    End Sub

End Class

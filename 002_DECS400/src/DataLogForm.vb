' Sets up the data log screen: log setup (sample interval and pre-trigger points), logic triggers,
' level triggers with parameter selection, mode triggers and trending. On load the form fills the
' mode-trigger combo boxes and the parameter lists, hands its panels to AppUtils.DataLog's
' LevelTrig and Trending objects, and starts a background RefreshTask over the tab pages. That
' task reaches the controls through the Invoke-marshalling helpers SetItemChecked, GetSelectedItem
' and SetText. User edits to the trend duration and the trending checkbox go to AppUtils.DataLog
' or straight to the device. Other code calls the public InitControlsByCC/ReInitControlsByCC and
' DisableControlsCC7/EnableControlsCC7 pairs to add or remove combo entries and to reload the
' parameter lists; in every path the parameter combos are filled before the selected-parameter
' arrays are refreshed.
Option Explicit On

Imports System.Threading
Imports CalnoVex
Imports Basler.Utilities.ResourceUtilities ' GetEmbeddedIcon
Imports DECSLibrary
Imports Translations
Imports DECSLogic.AppSettingsUtils

Partial Public Class DataLogForm
    Inherits System.Windows.Forms.Form


#Region "DataLogForm Variables"

    Private Const _THREAD_REFRESH_RATE As Integer = 1000
    ''' <summary>
    ''' The refresh thread gets this name and priority in Load after the task is built and before
    ''' Start is called.
    ''' </summary>
    Private Const _THREAD_NAME As String = "DataLog_THREAD"
    Private Const _THREAD_PRIORITY As System.Threading.ThreadPriority = Threading.ThreadPriority.Lowest
    ''' <summary>
    ''' Declared WithEvents so the UpdateLog and UpdateTestWindow handlers below attach
    ''' automatically; it stays Nothing until Load runs, so the properties that read it fail if they
    ''' are used earlier.
    ''' </summary>
    Private WithEvents _RefreshThread As Refresh.RefreshTask

#End Region

    ''' <summary>
    ''' Set while InitControls fills the controls, so the trend duration handlers ignore the
    ''' SelectedIndexChanged events that setup raises and do not push half-initialised values into
    ''' AppUtils.DataLog.Trending.
    ''' </summary>
    Private _initializingControls As Boolean = False
    Private _chktrend As Boolean = False


    ''' <summary>
    ''' Subscribes to the language change event so ml_UpdateControls re-labels the form whenever the
    ''' runtime language changes; nothing in this form removes that subscription.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    'hides the form instead of passing the close message on
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' The close message is swallowed and the form is only hidden, so the same instance, its
        ' filled controls and its running refresh task are still there the next time it is shown;
        ' every other message goes through the base handler.
        If m.Msg = 16 Then
            Me.Visible = False
        Else
            MyBase.WndProc(m)
        End If
    End Sub


#Region "Refresh Task Functions and Methods"

    ''' <summary>
    ''' Passes straight through to the refresh task's pause flag, so other code can pause polling,
    ''' for example during a bulk operation, without reaching into the task; it needs Load to have
    ''' run first.
    ''' </summary>
    Public Property RefreshThreadPauseTask() As Boolean
        Get
            Return _RefreshThread.PauseTask
        End Get
        Set(ByVal Value As Boolean)
            _RefreshThread.PauseTask = Value
        End Set
    End Property

    ''' <summary>
    ''' Reports the refresh task's own completion flag and offers no way to set it from outside.
    ''' </summary>
    Public ReadOnly Property RefreshThread_TaskComplete() As Boolean
        Get
            Return _RefreshThread.TaskComplete
        End Get
    End Property

#End Region

    Private _trendSecondsPreValue As Single


#Region "Form Event Handlers"

    ''' <summary>
    ''' The order matters: the combos and lists are filled and the panels attached before the
    ''' refresh task starts, so the first refresh pass finds populated controls to update.
    ''' </summary>
    Private Sub frmDataLog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = GetEmbeddedIcon("BaslerIcon_2013.ico")
            InitControls()
            With AppUtils.DataLog
                .LevelTrig.AddControls(Me.pnlLevelTrigControls, AppUtils.Settings)
            End With

            'starts Refresh Task
            _RefreshThread = New Refresh.RefreshTask(Me, Me.tabMain.TabPages, 250)
            ' Name and priority are set on the underlying thread before Start, while they can
            ' still be applied to a thread that has not run; the task receives the form, the tab
            ' pages it walks and the value 250.
            _RefreshThread.Thread.Name = _THREAD_NAME
            _RefreshThread.Thread.Priority = _THREAD_PRIORITY
            _RefreshThread.Start()

        Catch ex As Exception
            ' Any failure during load is only written to the log, so the form can still open with
            ' some controls unfilled or without a running refresh task.
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace(), "")
        End Try
    End Sub

    ''' <summary>
    ''' Fills every selection control once and wires the list box handlers; the flag brackets the
    ''' whole body so the trend handlers stay quiet until the end.
    ''' </summary>
    Private Sub InitControls()
        _initializingControls = True

        'comboboxes need to be populated first for the linklabel handlers to work properly
        LoadParams(Me.CustomComboBox14, "LogParamSelection")
        LoadParams(Me.CustomComboBox15, "LogParamSelection")
        LoadParams(Me.CustomComboBox16, "LogParamSelection")
        LoadParams(Me.CustomComboBox17, "LogParamSelection")
        LoadParams(Me.CustomComboBox18, "LogParamSelection")
        LoadParams(Me.CustomComboBox19, "LogParamSelection")

        ' The six trend combos are filled from the TrendParamSelection settings table, and the six
        ' log combos above from LogParamSelection, each through LoadParams.
        LoadParams(Me.CustomComboBox20, "TrendParamSelection")
        LoadParams(Me.CustomComboBox21, "TrendParamSelection")
        LoadParams(Me.CustomComboBox22, "TrendParamSelection")
        LoadParams(Me.CustomComboBox23, "TrendParamSelection")
        LoadParams(Me.CustomComboBox24, "TrendParamSelection")
        LoadParams(Me.CustomComboBox25, "TrendParamSelection")

        'fill combo boxes with elements for each option
        If InStr(Threading.Thread.CurrentThread.CurrentUICulture.Name, "fr") Then
            'combo box entries in French
            Me.CustomComboBox.Items.Clear()
            ' In both branches every box starts with the NO TRIGGER entry at index 0 and lists the
            ' same entries in the same order, so a selected index means the same trigger in either
            ' language; some French entries are fixed literals instead of lookups.
            Me.CustomComboBox.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.CustomComboBox.Items.Add("Arrêt")
            Me.CustomComboBox.Items.Add(MLString.ml_string(450, "Start"))

            Me.CustomComboBox1.Items.Clear()
            Me.CustomComboBox1.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.CustomComboBox1.Items.Add("Désactivé")
            Me.CustomComboBox1.Items.Add(MLString.ml_string(1931, "Soft Start Mode Active"))

            Me.CustomComboBox2.Items.Clear()
            Me.CustomComboBox2.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.CustomComboBox2.Items.Add(MLString.ml_string(1932, "Inactive"))
            Me.CustomComboBox2.Items.Add(MLString.ml_string(1933, "Active"))

            Me.CustomComboBox3.Items.Clear()
            Me.CustomComboBox3.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.CustomComboBox3.Items.Add(MLString.ml_string(2174, "Manual"))
            Me.CustomComboBox3.Items.Add(MLString.ml_string(141, "AVR"))

            Me.CustomComboBox4.Items.Clear()
            Me.CustomComboBox4.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.CustomComboBox4.Items.Add("Désactivé")
            Me.CustomComboBox4.Items.Add(MLString.ml_string(158, "PF"))
            Me.CustomComboBox4.Items.Add(MLString.ml_string(159, "VAR"))


            ' This box holds 17 entries: NO TRIGGER, off, the single and combined UEL/OEL/SCL
            ' limiter choices at indices 2 to 8, then the eight VARL combinations at indices 9 to
            ' 16.
            Me.CustomComboBox5.Items.Clear()
            Me.CustomComboBox5.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.CustomComboBox5.Items.Add("Désactivé")
            Me.CustomComboBox5.Items.Add(MLString.ml_string(155, "UEL"))
            Me.CustomComboBox5.Items.Add(MLString.ml_string(156, "OEL"))
            Me.CustomComboBox5.Items.Add(MLString.ml_string(1934, "UEL & OEL"))
            Me.CustomComboBox5.Items.Add(MLString.ml_string(157, "SCL"))
            Me.CustomComboBox5.Items.Add(MLString.ml_string(1936, "UEL & SCL"))
            Me.CustomComboBox5.Items.Add(MLString.ml_string(1935, "OEL & SCL"))
            Me.CustomComboBox5.Items.Add(MLString.ml_string(1937, "UEL, OEL, & SCL"))
            Me.CustomComboBox5.Items.Add(MLString.ml_string(3271, "VARL"))
            Me.CustomComboBox5.Items.Add(MLString.ml_string(3313, "VARL & UEL"))
            Me.CustomComboBox5.Items.Add("VARL & OEL")
            Me.CustomComboBox5.Items.Add("VARL, OEL, & UEL")
            Me.CustomComboBox5.Items.Add("VARL & SCL")
            Me.CustomComboBox5.Items.Add("VARL, SCL, & UEL")
            Me.CustomComboBox5.Items.Add("VARL, SCL, & OEL")
            Me.CustomComboBox5.Items.Add("VARL, SCL, OEL, & UEL")

            Me.CustomComboBox6.Items.Clear()
            Me.CustomComboBox6.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.CustomComboBox6.Items.Add("Désactivé")
            Me.CustomComboBox6.Items.Add("Activé")

            Me.CustomComboBox7.Items.Clear()
            Me.CustomComboBox7.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.CustomComboBox7.Items.Add(MLString.ml_string(135, "Primary"))
            Me.CustomComboBox7.Items.Add(MLString.ml_string(149, "Secondary"))

            Me.CustomComboBox8.Items.Clear()
            Me.CustomComboBox8.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.CustomComboBox8.Items.Add(MLString.ml_string(1938, "Disabled"))
            Me.CustomComboBox8.Items.Add(MLString.ml_string(766, "Enabled"))

            Me.CustomComboBox9.Items.Clear()
            Me.CustomComboBox9.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.CustomComboBox9.Items.Add(MLString.ml_string(1938, "Disabled"))
            Me.CustomComboBox9.Items.Add(MLString.ml_string(766, "Enabled"))

            Me.CustomComboBox10.Items.Clear()
            Me.CustomComboBox10.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.CustomComboBox10.Items.Add(MLString.ml_string(1938, "Disabled"))
            Me.CustomComboBox10.Items.Add(MLString.ml_string(766, "Enabled"))

            Me.CustomComboBox11.Items.Clear()
            Me.CustomComboBox11.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.CustomComboBox11.Items.Add(MLString.ml_string(1938, "Disabled"))
            Me.CustomComboBox11.Items.Add(MLString.ml_string(766, "Enabled"))

            Me.CustomComboBox12.Items.Clear()
            Me.CustomComboBox12.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.CustomComboBox12.Items.Add(MLString.ml_string(1938, "Disabled"))
            Me.CustomComboBox12.Items.Add(MLString.ml_string(766, "Enabled"))

            Me.CustomComboBox13.Items.Clear()
            Me.CustomComboBox13.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.CustomComboBox13.Items.Add(MLString.ml_string(2129, "FVR"))
            Me.CustomComboBox13.Items.Add(MLString.ml_string(136, "FCR"))

            Me.ComboBox50.Items.Clear()
            Me.ComboBox50.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.ComboBox50.Items.Add("Désactivé")
            Me.ComboBox50.Items.Add(MLString.ml_string(1939, "Droop"))
            Me.ComboBox50.Items.Add(MLString.ml_string(1940, "Line Drop"))
            Me.ComboBox50.Items.Add(MLString.ml_string(1941, "Cross Current"))

            Me.ComboBox1.Items.Clear()
            Me.ComboBox1.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.ComboBox1.Items.Add(MLString.ml_string(1800, "Maintain"))
            Me.ComboBox1.Items.Add(MLString.ml_string(1801, "Release"))

            Me.ComboBox2.Items.Clear()
            Me.ComboBox2.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.ComboBox2.Items.Add("Désactivé")
            Me.ComboBox2.Items.Add("Activé")

            Me.ComboBox5.Items.Clear()
            Me.ComboBox5.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.ComboBox5.Items.Add(MLString.ml_string(1938, "Disabled"))
            Me.ComboBox5.Items.Add(MLString.ml_string(766, "Enabled"))

            Me.ComboBox3.Items.Clear()
            Me.ComboBox3.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.ComboBox3.Items.Add("Désactivé")
            Me.ComboBox3.Items.Add("Activé")

            Me.ComboBox4.Items.Clear()
            Me.ComboBox4.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.ComboBox4.Items.Add(MLString.ml_string(1938, "Disabled"))
            Me.ComboBox4.Items.Add(MLString.ml_string(766, "Enabled"))
        Else
            'combo box entries in English
            Me.CustomComboBox.Items.Clear()
            ' Same boxes, same entry counts and same order as the French branch, with every entry
            ' taken from MLString.ml_string.
            Me.CustomComboBox.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.CustomComboBox.Items.Add(MLString.ml_string(449, "Stop"))
            Me.CustomComboBox.Items.Add(MLString.ml_string(450, "Start"))

            Me.CustomComboBox1.Items.Clear()
            Me.CustomComboBox1.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.CustomComboBox1.Items.Add(MLString.ml_string(347, "Off"))
            Me.CustomComboBox1.Items.Add(MLString.ml_string(1931, "Soft Start Mode Active"))

            Me.CustomComboBox2.Items.Clear()
            Me.CustomComboBox2.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.CustomComboBox2.Items.Add(MLString.ml_string(1932, "Inactive"))
            Me.CustomComboBox2.Items.Add(MLString.ml_string(1933, "Active"))

            Me.CustomComboBox3.Items.Clear()
            Me.CustomComboBox3.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.CustomComboBox3.Items.Add(MLString.ml_string(2174, "Manual"))
            Me.CustomComboBox3.Items.Add(MLString.ml_string(141, "AVR"))

            Me.CustomComboBox4.Items.Clear()
            Me.CustomComboBox4.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.CustomComboBox4.Items.Add(MLString.ml_string(347, "Off"))
            Me.CustomComboBox4.Items.Add(MLString.ml_string(158, "PF"))
            Me.CustomComboBox4.Items.Add(MLString.ml_string(159, "VAR"))


            ' The eight VARL entries sit at the end (indices 9 to 16), so DisableControlsCC7 can
            ' remove them and EnableControlsCC7 can append them again without shifting the index
            ' of any earlier entry.
            Me.CustomComboBox5.Items.Clear()
            Me.CustomComboBox5.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.CustomComboBox5.Items.Add(MLString.ml_string(347, "Off"))
            Me.CustomComboBox5.Items.Add(MLString.ml_string(155, "UEL"))
            Me.CustomComboBox5.Items.Add(MLString.ml_string(156, "OEL"))
            Me.CustomComboBox5.Items.Add(MLString.ml_string(1934, "UEL & OEL"))
            Me.CustomComboBox5.Items.Add(MLString.ml_string(157, "SCL"))
            Me.CustomComboBox5.Items.Add(MLString.ml_string(1936, "UEL & SCL"))
            Me.CustomComboBox5.Items.Add(MLString.ml_string(1935, "OEL & SCL"))
            Me.CustomComboBox5.Items.Add(MLString.ml_string(1937, "UEL, OEL, & SCL"))
            Me.CustomComboBox5.Items.Add(MLString.ml_string(3271, "VARL"))
            Me.CustomComboBox5.Items.Add(MLString.ml_string(3313, "VARL & UEL"))
            Me.CustomComboBox5.Items.Add(MLString.ml_string(3314, "VARL & OEL"))
            Me.CustomComboBox5.Items.Add(MLString.ml_string(3315, "VARL, OEL, & UEL"))
            Me.CustomComboBox5.Items.Add(MLString.ml_string(3316, "VARL & SCL"))
            Me.CustomComboBox5.Items.Add(MLString.ml_string(3317, "VARL, SCL, & UEL"))
            Me.CustomComboBox5.Items.Add(MLString.ml_string(3318, "VARL, SCL, & OEL"))
            Me.CustomComboBox5.Items.Add(MLString.ml_string(3319, "VARL, SCL, OEL, & UEL"))

            Me.CustomComboBox6.Items.Clear()
            Me.CustomComboBox6.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.CustomComboBox6.Items.Add(MLString.ml_string(347, "Off"))
            Me.CustomComboBox6.Items.Add(MLString.ml_string(1834, "On"))

            Me.CustomComboBox7.Items.Clear()
            Me.CustomComboBox7.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.CustomComboBox7.Items.Add(MLString.ml_string(135, "Primary"))
            Me.CustomComboBox7.Items.Add(MLString.ml_string(149, "Secondary"))

            Me.CustomComboBox8.Items.Clear()
            Me.CustomComboBox8.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.CustomComboBox8.Items.Add(MLString.ml_string(1938, "Disabled"))
            Me.CustomComboBox8.Items.Add(MLString.ml_string(766, "Enabled"))

            Me.CustomComboBox9.Items.Clear()
            Me.CustomComboBox9.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.CustomComboBox9.Items.Add(MLString.ml_string(1938, "Disabled"))
            Me.CustomComboBox9.Items.Add(MLString.ml_string(766, "Enabled"))

            Me.CustomComboBox10.Items.Clear()
            Me.CustomComboBox10.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.CustomComboBox10.Items.Add(MLString.ml_string(1938, "Disabled"))
            Me.CustomComboBox10.Items.Add(MLString.ml_string(766, "Enabled"))

            Me.CustomComboBox11.Items.Clear()
            Me.CustomComboBox11.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.CustomComboBox11.Items.Add(MLString.ml_string(1938, "Disabled"))
            Me.CustomComboBox11.Items.Add(MLString.ml_string(766, "Enabled"))

            Me.CustomComboBox12.Items.Clear()
            Me.CustomComboBox12.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.CustomComboBox12.Items.Add(MLString.ml_string(1938, "Disabled"))
            Me.CustomComboBox12.Items.Add(MLString.ml_string(766, "Enabled"))

            Me.CustomComboBox13.Items.Clear()
            Me.CustomComboBox13.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.CustomComboBox13.Items.Add(MLString.ml_string(2129, "FVR"))
            Me.CustomComboBox13.Items.Add(MLString.ml_string(136, "FCR"))

            Me.ComboBox50.Items.Clear()
            Me.ComboBox50.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.ComboBox50.Items.Add(MLString.ml_string(347, "Off"))
            Me.ComboBox50.Items.Add(MLString.ml_string(1939, "Droop"))
            Me.ComboBox50.Items.Add(MLString.ml_string(1940, "Line Drop"))
            Me.ComboBox50.Items.Add(MLString.ml_string(1941, "Cross Current"))

            Me.ComboBox1.Items.Clear()
            Me.ComboBox1.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.ComboBox1.Items.Add(MLString.ml_string(1800, "Maintain"))
            Me.ComboBox1.Items.Add(MLString.ml_string(1801, "Release"))

            Me.ComboBox2.Items.Clear()
            Me.ComboBox2.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.ComboBox2.Items.Add(MLString.ml_string(347, "Off"))
            Me.ComboBox2.Items.Add(MLString.ml_string(1834, "On"))

            Me.ComboBox5.Items.Clear()
            Me.ComboBox5.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.ComboBox5.Items.Add(MLString.ml_string(1938, "Disabled"))
            Me.ComboBox5.Items.Add(MLString.ml_string(766, "Enabled"))

            Me.ComboBox3.Items.Clear()
            Me.ComboBox3.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.ComboBox3.Items.Add(MLString.ml_string(347, "Off"))
            Me.ComboBox3.Items.Add(MLString.ml_string(1834, "On"))

            Me.ComboBox4.Items.Clear()
            Me.ComboBox4.Items.Add(MLString.ml_string(1930, "NO TRIGGER"))
            Me.ComboBox4.Items.Add(MLString.ml_string(1938, "Disabled"))
            Me.ComboBox4.Items.Add(MLString.ml_string(766, "Enabled"))

        End If

        ' just to be consistant set all the DataLog variables to something proper
        With AppUtils.DataLog
            ' Gives the level trigger and trending objects the panels whose controls they manage,
            ' together with the current settings; Load also attaches the level trigger panel
            ' before calling this method.
            .LevelTrig.AddControls(Me.pnlLevelTrigControls, AppUtils.Settings)
            .Trending.AddControls(Me.pnlTrendingControls, AppUtils.Settings)

            ' Attaches the shared event handlers to every control on the tab pages and builds
            ' their tooltips, so this must follow the combo filling above for the handlers to see
            ' the loaded items.
            AppUtils.Control.InitEventHandlers(Me.tabMain.TabPages, Nothing)
            AppUtils.Control.CreateToolTips(Me.ToolTip, Me.tabMain, Nothing)

            ' Each checked list box is filled from one logic trigger category, selected by the
            ' string passed in.
            .LoadLogicTriggerList(Me.lstAlarmStates, "ALARM")
            .LoadLogicTriggerList(Me.lstContactInputs, "ContactInput")
            .LoadLogicTriggerList(Me.lstRelayOutputs, "RelayOutput")

            Dim table As String = SettingsUtilities.GetTable(Me.cboSampleInterval)
            Dim ndx As String = SettingsUtilities.GetTableNdx(Me.cboSampleInterval)
            ' The stored setting is divided by its scale and rounded with CInt, which rounds
            ' halves to even: a Current of 25 with a Scale of 10 gives 2.5, which becomes 2, while
            ' 35 over 10 gives 3.5, which becomes 4.
            Dim curSampleInterval As Integer = CInt(AppUtils.Settings(table).Item(ndx).Current / AppUtils.Settings(table).Item(ndx).Scale)
            ' The list is loaded with that interval so the matching entry can be selected.
            .LoadSampleIntervalList(Me.cboSampleInterval, curSampleInterval)

            ' The selected-parameter arrays are rebuilt only after all twelve parameter combos are
            ' filled, because the arrays are derived from what those combos now hold.
            .LevelTrig.RefreshSelectedParamsArray(AppUtils.Settings)
            .Trending.RefreshSelectedParamsArray(AppUtils.Settings)

            ' initialize the trending sample rate display
            .InitTrendingSampleRate(Me)

            ' populates handlers for Level Trip checklist boxes
            AddHandler Me.lstAlarmStates.Leave, AddressOf .DeselectListBoxSelectedItem
            AddHandler Me.lstContactInputs.Leave, AddressOf .DeselectListBoxSelectedItem
            AddHandler Me.lstRelayOutputs.Leave, AddressOf .DeselectListBoxSelectedItem

            AddHandler Me.lstAlarmStates.GotFocus, AddressOf .CheckedListBox_Enter
            AddHandler Me.lstContactInputs.GotFocus, AddressOf .CheckedListBox_Enter
            AddHandler Me.lstRelayOutputs.GotFocus, AddressOf .CheckedListBox_Enter

            AddHandler Me.lstAlarmStates.SelectedIndexChanged, AddressOf .CheckedListBox_SelectedIndexChanged
            AddHandler Me.lstRelayOutputs.SelectedIndexChanged, AddressOf .CheckedListBox_SelectedIndexChanged
            AddHandler Me.lstContactInputs.SelectedIndexChanged, AddressOf .CheckedListBox_SelectedIndexChanged
        End With
        ' From here on the trend duration handlers act on user changes again.
        _initializingControls = False
    End Sub

    ''' <summary>
    ''' Only acts while a device is connected: it swaps the Manual entry at index 1 for FCR and
    ''' disables the link label and CustomComboBox13, so the box keeps three entries and index 1 now
    ''' names FCR.
    ''' </summary>
    Public Sub InitControlsByCC()

        If AppUtils.Comm.IsConnected Then

            ' Remove matches by the displayed text and does nothing when no item matches, so the
            ' text must equal what InitControls added in the current language.
            Me.CustomComboBox3.Items.Remove(MLString.ml_string(2174, "Manual"))
            Me.CustomComboBox3.Items.Insert(1, MLString.ml_string(136, "FCR"))
            Me.LinkLabel31.Enabled = False
            Me.CustomComboBox13.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Reverses InitControlsByCC without checking connection; it is meant to follow that call,
    ''' since otherwise a second Manual entry is inserted at index 1.
    ''' </summary>
    Public Sub ReInitControlsByCC()

        Me.CustomComboBox3.Items.Remove(MLString.ml_string(136, "FCR"))
        Me.CustomComboBox3.Items.Insert(1, MLString.ml_string(2174, "Manual"))
        Me.LinkLabel31.Enabled = True
        Me.CustomComboBox13.Enabled = True

    End Sub

    ''' <summary>
    ''' Rebuilds all twelve parameter combos from the current settings (LoadParams filters by
    ''' firmware), then refreshes the selected-parameter arrays from them and asks the screen
    ''' manager to redraw the data log screen.
    ''' </summary>
    Public Sub UpdateLogandTrending()

        LoadParams(Me.CustomComboBox14, "LogParamSelection")
        LoadParams(Me.CustomComboBox15, "LogParamSelection")
        LoadParams(Me.CustomComboBox16, "LogParamSelection")
        LoadParams(Me.CustomComboBox17, "LogParamSelection")
        LoadParams(Me.CustomComboBox18, "LogParamSelection")
        LoadParams(Me.CustomComboBox19, "LogParamSelection")

        LoadParams(Me.CustomComboBox20, "TrendParamSelection")
        LoadParams(Me.CustomComboBox21, "TrendParamSelection")
        LoadParams(Me.CustomComboBox22, "TrendParamSelection")
        LoadParams(Me.CustomComboBox23, "TrendParamSelection")
        LoadParams(Me.CustomComboBox24, "TrendParamSelection")
        LoadParams(Me.CustomComboBox25, "TrendParamSelection")

        With AppUtils.DataLog 'set selecte params array
            .LevelTrig.RefreshSelectedParamsArray(AppUtils.Settings)
            .Trending.RefreshSelectedParamsArray(AppUtils.Settings)
        End With

        AppScreens.RefreshScreen(Screens.Index.DATALOG)

    End Sub

    ''' <summary>
    ''' Refreshes the alarm trigger list and removes the eight VARL entries from CustomComboBox5 by
    ''' their text, leaving indices 0 to 8 in place; EnableControlsCC7 puts them back.
    ''' </summary>
    Public Sub DisableControlsCC7()

        AppUtils.DataLog.UpdateLogicTriggerList(Me.lstAlarmStates, "ALARM")

        Me.CustomComboBox5.Items.Remove(MLString.ml_string(3271, "VARL"))
        Me.CustomComboBox5.Items.Remove(MLString.ml_string(3313, "VARL & UEL"))
        Me.CustomComboBox5.Items.Remove(MLString.ml_string(3314, "VARL & OEL"))
        Me.CustomComboBox5.Items.Remove(MLString.ml_string(3315, "VARL, OEL, & UEL"))
        Me.CustomComboBox5.Items.Remove(MLString.ml_string(3316, "VARL & SCL"))
        Me.CustomComboBox5.Items.Remove(MLString.ml_string(3317, "VARL, SCL, & UEL"))
        Me.CustomComboBox5.Items.Remove(MLString.ml_string(3318, "VARL, SCL, & OEL"))
        Me.CustomComboBox5.Items.Remove(MLString.ml_string(3319, "VARL, SCL, OEL, & UEL"))

    End Sub

    ''' <summary>
    ''' Undoes DisableControlsCC7: re-enables every control in the level trigger panel, appends the
    ''' VARL entries, reloads the parameter combos and alarm list, then rebuilds the
    ''' selected-parameter arrays from the reloaded combos.
    ''' </summary>
    Public Sub EnableControlsCC7()
        Dim ctl As Control
        Dim updateObj As New Refresh.RefreshMethods

        ' Each control is enabled first and then passed to RefreshMethods.HandleControl, so its
        ' displayed value is refreshed in the enabled state.
        For Each ctl In Me.pnlLevelTrigControls.Controls
            ctl.Enabled = True
            updateObj.HandleControl(ctl)
        Next

        ' Appended at the end, which restores the order from InitControls only if they were
        ' removed first; on a box that still holds them they would appear twice.
        Me.CustomComboBox5.Items.Add(MLString.ml_string(3271, "VARL"))
        Me.CustomComboBox5.Items.Add(MLString.ml_string(3313, "VARL & UEL"))
        Me.CustomComboBox5.Items.Add(MLString.ml_string(3314, "VARL & OEL"))
        Me.CustomComboBox5.Items.Add(MLString.ml_string(3315, "VARL, OEL, & UEL"))
        Me.CustomComboBox5.Items.Add(MLString.ml_string(3316, "VARL & SCL"))
        Me.CustomComboBox5.Items.Add(MLString.ml_string(3317, "VARL, SCL, & UEL"))
        Me.CustomComboBox5.Items.Add(MLString.ml_string(3318, "VARL, SCL, & OEL"))
        Me.CustomComboBox5.Items.Add(MLString.ml_string(3319, "VARL, SCL, OEL, & UEL"))

        'comboboxes need to be populated first for the linklabel handlers to work properly
        LoadParams(Me.CustomComboBox14, "LogParamSelection")
        LoadParams(Me.CustomComboBox15, "LogParamSelection")
        LoadParams(Me.CustomComboBox16, "LogParamSelection")
        LoadParams(Me.CustomComboBox17, "LogParamSelection")
        LoadParams(Me.CustomComboBox18, "LogParamSelection")
        LoadParams(Me.CustomComboBox19, "LogParamSelection")

        LoadParams(Me.CustomComboBox20, "TrendParamSelection")
        LoadParams(Me.CustomComboBox21, "TrendParamSelection")
        LoadParams(Me.CustomComboBox22, "TrendParamSelection")
        LoadParams(Me.CustomComboBox23, "TrendParamSelection")
        LoadParams(Me.CustomComboBox24, "TrendParamSelection")
        LoadParams(Me.CustomComboBox25, "TrendParamSelection")

        ' Runs after the combos are reloaded, matching the order used in DisableControlsCC7's
        ' counterpart, so the alarm list reflects the same settings state.
        AppUtils.DataLog.UpdateLogicTriggerList(Me.lstAlarmStates, "ALARM")

        With AppUtils.DataLog 'set selecte params array
            .LevelTrig.RefreshSelectedParamsArray(AppUtils.Settings)
            .Trending.RefreshSelectedParamsArray(AppUtils.Settings)
        End With

    End Sub

    ''' <summary>
    ''' Setting StopTask asks the refresh task to end its loop; the Try catches the case where the
    ''' task was never created because Load failed.
    ''' </summary>
    Private Sub frmDataLog_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            _RefreshThread.StopTask = True
        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace(), "")
        End Try
    End Sub

    ''' <summary>
    ''' Relays log messages raised by the refresh task into the application log file.
    ''' </summary>
    Private Sub UpdateLog_Handler(ByVal Message As String) Handles _RefreshThread.UpdateLog
        AppUtils.FileIO.UpdateLog(Message, "")
    End Sub

    ''' <summary>
    ''' Relays refresh task test messages to the test window.
    ''' </summary>
    Private Sub UpdateTestWindow_Handler(ByVal Message As String) Handles _RefreshThread.UpdateTestWindow
        AppTest.UpdateTestWindow(Message, "")
    End Sub

    ''' <summary>
    ''' Opens the sequence of events view inside the main MDI window.
    ''' </summary>
    Private Sub btnSOE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSOE.Click
        AppUtils.SeqOfEvents.View(AppScreens.MainMDI)
    End Sub

    ''' <summary>
    ''' Opens the data log viewer inside the main MDI window.
    ''' </summary>
    Private Sub btnDataLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDataLog.Click
        AppUtils.DataLog.View(AppScreens.MainMDI)
    End Sub

    ''' <summary>
    ''' Both download buttons share this handler and open the same trending view.
    ''' </summary>
    Private Sub uiViewTrending_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiViewTrending1.Click, uiViewTrending2.Click
        AppUtils.DataLog.ViewTrending()
    End Sub

    Public Delegate Sub CheckListBoxCallback(ByRef ctl As CheckedListBox, ByVal index As Integer, ByVal state As Boolean)
    ''' <summary>
    ''' Safe to call from the refresh thread: if the list box belongs to another thread, the call is
    ''' re-sent through Invoke and runs again on the UI thread, where InvokeRequired is False and
    ''' the item is set directly.
    ''' </summary>
    Public Sub SetItemChecked(ByRef ctl As CheckedListBox, ByVal index As Integer, ByVal state As Boolean)
        If ctl.InvokeRequired Then
            Dim d As New CheckListBoxCallback(AddressOf SetItemChecked)
            Me.Invoke(d, New Object() {ctl, index, state})
        Else
            ctl.SetItemChecked(index, state)
        End If
    End Sub

    Public Delegate Function GetSelectedItemCallback() As Object
    ''' <summary>
    ''' Lets the refresh thread read the selected sample interval: off the UI thread it calls itself
    ''' through Invoke and returns that result, otherwise it reads the combo directly.
    ''' </summary>
    Public Function GetSelectedItem() As Object
        If Me.InvokeRequired Then
            Dim d As New GetSelectedItemCallback(AddressOf GetSelectedItem)
            Return Me.Invoke(d, New Object() {})
        Else
            Return Me.cboSampleInterval.SelectedItem
        End If
    End Function

    Public Delegate Sub SetTextCallback(ByRef ctl As Object, ByVal txt As String)
    ''' <summary>
    ''' Same marshalling pattern as SetItemChecked, for setting the text of any control from a
    ''' background thread.
    ''' </summary>
    Public Sub SetText(ByRef ctl As Control, ByVal txt As String)
        If ctl.InvokeRequired Then
            Dim d As New SetTextCallback(AddressOf SetText)
            Me.Invoke(d, New Object() {ctl, txt})
        Else
            ctl.Text = txt
        End If
    End Sub

    ''' <summary>
    ''' Passes the selected sample interval and the raw pre-trigger text to UpdateSetup, then shows
    ''' the four values UpdateSetup derives; every read and write goes through the marshalling
    ''' helpers, so this may run on either thread.
    ''' </summary>
    Public Sub RefreshSetupParams()  'update pre-trigger points & total points

        With AppUtils.DataLog
            .UpdateSetup(Me.GetSelectedItem, Me.txtPreTrigPoints.Text)
            SetText(lblPreTrigDuration, .PreTrigDuration)
            SetText(lblPostTrigPoints, .PostTrigPoints)
            SetText(lblPostTrigDuration, .PostTrigDuration)
            SetText(lblTotalDuration, .TotalDuration)
        End With
    End Sub
    ''' <summary>
    ''' Runs on every keystroke, so partly typed or empty text reaches UpdateSetup as it stands.
    ''' </summary>
    Private Sub txtPreTrigPoints_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPreTrigPoints.TextChanged
        RefreshSetupParams()
    End Sub
    ''' <summary>
    ''' SelectionChangeCommitted fires only for user changes, not when code sets the selection, so
    ''' loading the list in InitControls does not trigger a recalculation.
    ''' </summary>
    Private Sub cboSampleInterval_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSampleInterval.SelectionChangeCommitted
        RefreshSetupParams()
    End Sub

    ''' <summary>
    ''' The day count is the selected index, and a zero-day duration is kept at a minimum of one
    ''' hour.
    ''' </summary>
    Private Sub uiTrendDays_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiTrendDays.SelectedIndexChanged
        If _initializingControls Then Exit Sub

        With AppUtils.DataLog.Trending

            .Days = uiTrendDays.SelectedIndex
            ' With Days 0 and Hours 0 the hours index is forced to 1, which raises
            ' uiTrendHours_SelectedIndexChanged and stores Hours = 1; if the index is already 1 no
            ' event fires and nothing changes.
            If .Days = 0 And .Hours <= 1 Then uiTrendHours.SelectedIndex = 1

            AppUtils.DataLog.UpdateTrendingSampleRate(Me)
        End With
    End Sub
    ''' <summary>
    ''' Stores the hour count and recalculates the trending sample rate, refusing a total of zero
    ''' days and zero hours.
    ''' </summary>
    Private Sub uiTrendHours_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiTrendHours.SelectedIndexChanged
        If _initializingControls Then Exit Sub

        With AppUtils.DataLog.Trending
            Dim hours As Integer = uiTrendHours.SelectedIndex

            ' With Days 0 and index 0 selected, hours becomes 1 and the index is set to 1; that
            ' re-enters this handler, which passes the check and stores 1, and then the outer call
            ' stores 1 again and recalculates.
            If .Days <= 0 AndAlso hours <= 0 Then
                hours = 1
                uiTrendHours.SelectedIndex = hours
            End If
            .Hours = hours
            AppUtils.DataLog.UpdateTrendingSampleRate(Me)
        End With

    End Sub
    Private Sub uiTrendMinutes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiTrendMinutes.SelectedIndexChanged
        If _initializingControls Then Exit Sub
        ' Minutes step by two: index 3 stores 6 minutes, index 0 stores 0.
        AppUtils.DataLog.Trending.Minutes = uiTrendMinutes.SelectedIndex * 2
        AppUtils.DataLog.UpdateTrendingSampleRate(Me)
    End Sub
    Private Sub uiTrendSeconds_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiTrendSeconds.SelectedIndexChanged
        If _initializingControls Then Exit Sub

        ' Seconds are stored as the index itself, with no scaling.
        AppUtils.DataLog.Trending.Seconds = uiTrendSeconds.SelectedIndex
        AppUtils.DataLog.UpdateTrendingSampleRate(Me)
    End Sub

    ''' <summary>
    ''' Re-labels the form, tabs, labels, link labels and tooltips from MLString.ml_string; the
    ''' combo box entries are not rebuilt here and keep the language they were given in
    ''' InitControls.
    ''' </summary>
    Private Sub ml_UpdateControls()
        Me.Text = MLString.ml_string(819, "Data Log")
        Me.btnDataLog.Text = MLString.ml_string(60, "View / Download Data Log")
        Me.btnSOE.Text = MLString.ml_string(820, "View Sequence Of Events")

        Me.TrendEnablechk.Text = MLString.ml_string(112, "Trending Enabled")
        Me.CustomCheckBox1.Text = MLString.ml_string(58, "Data Logging Enabled")
        Me.GroupBox1.Text = MLString.ml_string(100, "Duration / Rate")
        Me.Label1.Text = MLString.ml_string(67, "Pre-Trigger Points")
        Me.Label10.Text = MLString.ml_string(106, "Minute(s)")
        Me.Label11.Text = MLString.ml_string(105, "Second(s)")
        Me.Label2.Text = MLString.ml_string(66, "Pre-Trigger Duration {sec}")
        Me.Label3.Text = MLString.ml_string(64, "Post-Trigger Duration {sec}")
        Me.Label4.Text = MLString.ml_string(65, "Post-Trigger Points")
        Me.Label5.Text = MLString.ml_string(62, "Total Duration {sec}")
        Me.Label6.Text = MLString.ml_string(63, "Sample Interval {ms}")

        Me.Label7.Text = MLString.ml_string(110, "Day(s),")
        Me.Label9.Text = MLString.ml_string(108, "Hour(s)")

        Me.LinkLabel1.Text = MLString.ml_string(73, "Alarm States")
        Me.LinkLabel10.Text = MLString.ml_string(97, "Load Compensation Mode")
        Me.LinkLabel11.Text = MLString.ml_string(96, "Control Mode")
        Me.LinkLabel12.Text = MLString.ml_string(95, "Voltage Matching Mode")
        Me.LinkLabel13.Text = MLString.ml_string(94, "Operating Mode")
        Me.LinkLabel14.Text = MLString.ml_string(822, "Underfrequency Mode")
        Me.LinkLabel15.Text = MLString.ml_string(92, "Secondary DECS Mode")
        Me.LinkLabel16.Text = MLString.ml_string(91, "Limiter Mode")
        Me.LinkLabel17.Text = MLString.ml_string(90, "Soft Start Mode")
        Me.LinkLabel18.Text = MLString.ml_string(89, "Preposition Mode")
        Me.LinkLabel19.Text = MLString.ml_string(88, "Loss Of Sensing Mode")
        Me.LinkLabel2.Text = MLString.ml_string(823, "Parameter")
        Me.LinkLabel20.Text = MLString.ml_string(87, "Transfer to FCR Mode")
        Me.LinkLabel21.Text = MLString.ml_string(86, "Internal Tracking Mode")
        Me.LinkLabel22.Text = MLString.ml_string(85, "External Tracking Mode")
        Me.LinkLabel23.Text = MLString.ml_string(84, "Droop Mode")
        Me.LinkLabel24.Text = MLString.ml_string(83, "Line Drop Mode")
        Me.LinkLabel25.Text = MLString.ml_string(82, "Cross Current Comp. Mode")
        Me.LinkLabel26.Text = MLString.ml_string(81, "PSS Controller Mode")
        Me.LinkLabel27.Text = MLString.ml_string(80, "Test Mode")
        Me.LinkLabel28.Text = MLString.ml_string(824, "Parameter")
        Me.LinkLabel29.Text = MLString.ml_string(113, "Setup")
        Me.LinkLabel3.Text = MLString.ml_string(77, "Lower Threshold")
        Me.LinkLabel30.Text = MLString.ml_string(102, "Trend Duration (Max = 1 Month, Min = 1 Hour)")
        Me.LinkLabel4.Text = MLString.ml_string(76, "Upper Threshold")
        Me.LinkLabel5.Text = MLString.ml_string(75, "Level Trigger Enable")
        Me.LinkLabel6.Text = MLString.ml_string(68, "Data Log Setup")
        Me.LinkLabel7.Text = MLString.ml_string(72, "Contact Inputs")
        Me.LinkLabel8.Text = MLString.ml_string(825, "Relay Outputs")
        Me.LinkLabel9.Text = MLString.ml_string(98, "Stop/Start Mode")

        Me.ToolTip.SetToolTip(lstContactInputs, MLString.ml_string(70, "Contact Input Logic"))

        Me.TabPage1.Text = MLString.ml_string(57, "Log Setup")
        Me.TabPage2.Text = MLString.ml_string(69, "Logic Triggers")
        Me.TabPage3.Text = MLString.ml_string(74, "Level Triggers / Log Selection")
        Me.TabPage4.Text = MLString.ml_string(79, "Mode Triggers")
        Me.TabPage5.Text = MLString.ml_string(99, "Trending")

        Me.ToolTip.SetToolTip(Me.uiTrendDays, MLString.ml_string(111, "Trending Duration (Days)"))
        Me.ToolTip.SetToolTip(Me.uiTrendHours, MLString.ml_string(109, "Trending Duration (Hours)"))
        Me.ToolTip.SetToolTip(Me.uiTrendMinutes, MLString.ml_string(107, "Trending Duration (Minutes)"))
        Me.ToolTip.SetToolTip(Me.uiTrendSeconds, MLString.ml_string(104, "Trending Duration (Seconds)"))
        Me.uiViewTrending1.Text = MLString.ml_string(826, "Download Trend Log")
        Me.uiViewTrending2.Text = MLString.ml_string(827, "Download Trend Log")
    End Sub

    Private Sub CustomComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomComboBox3.SelectedIndexChanged

    End Sub

    Private Sub CustomComboBox13_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomComboBox13.SelectedIndexChanged

    End Sub

    Private Sub CustomComboBox14_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Blocks switching tabs while the shared control logic reports invalid entered data, so the
    ''' user has to correct the field first.
    ''' </summary>
    Private Sub tabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles tabMain.Selecting
        If AppUtils.Control.InvalidData Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' Sends the trending enable setting to the device when the user checks or clears the box, and
    ''' keeps the local DLG 13 value in step; nothing is sent while disconnected.
    ''' </summary>
    Public Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrendEnablechk.CheckedChanged
        Dim curbox As CheckBox = CType(sender, CheckBox)
        Dim returnedText As String = ""
        ' Read before the connection check, so the value reflects the last known setting; 100
        ' means on and 0 means off in the commands below.
        Dim curIndex As Integer = CInt(AppUtils.Settings.Item("DLG").Item("13").Current)

        If AppUtils.Comm.IsConnected = False Then Exit Sub

        ' Only the checkbox tagged with this table and index is handled.
        If curbox.Tag.ToString = "DLG,13" Then
            If curbox.CheckState = Windows.Forms.CheckState.Checked Then
                ' If the setting is already 100, nothing is sent, so a refresh that ticks the box
                ' to match the device does not re-send the command.
                If curIndex = 100 Then
                    Exit Sub
                Else

                    ' determine if a record is in progress
                    AppUtils.Comm.SendCommandGetResponse("epc DLG 13=100", returnedText, ">", False, 0, -1, False, True)
                    AppUtils.AppSettingsUtils.SetCurrent("DLG", "13", 100)
                    AppUtils.UpdateStatusBar(sender, "", "")

                    If InStr(returnedText, "Log Record In Progress") Then
                        System.Windows.Forms.MessageBox.Show("Log Record In Progress. Trending cannot be enabled.", _
                        "A Record is In Progress", _
                        System.Windows.Forms.MessageBoxButtons.OK, _
                        System.Windows.Forms.MessageBoxIcon.Exclamation)
                        ' Unticking raises this handler again, now with curIndex 100 and the box
                        ' unchecked, so it takes the Else branch, sends DLG 13=0 and stores 0,
                        ' undoing the enable that was just sent.
                        curbox.Checked = Not curbox.Checked   ' toggle checkbox back...
                    End If

                End If
            Else
                ' Sent whenever the box is cleared, whatever the stored value is.
                AppUtils.Comm.SendCommandGetResponse("epc DLG 13=0", returnedText, ">", False, 0, -1, False, True)
                AppUtils.AppSettingsUtils.SetCurrent("DLG", "13", 0)
                AppUtils.UpdateStatusBar(sender, "", "")
            End If
        End If

    End Sub

    Private Sub CheckBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrendEnablechk.Click
    End Sub

    Private Sub CheckBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrendEnablechk.GotFocus
    End Sub

    Private Sub CheckBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TrendEnablechk.MouseDown
    End Sub

    Private Sub TabPage6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage6.Click

    End Sub

    Private Sub CustomComboBox14_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomComboBox14.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Fills a parameter combo with "No Parameter" at index 0, then one entry per parameter whose
    ''' CC field passes BuildInfo.CCCheckOk against the firmware value; skipped parameters leave no
    ''' gap, so a combo index matches the table index only when nothing earlier was filtered.
    ''' </summary>
    Public Sub LoadParams(ByVal sender As Object, ByVal table As String)
        Dim ctl As ComboBox = CType(sender, ComboBox)
        Dim descr As String
        Dim unit As String
        Dim paramCount As Integer
        Dim i As Integer
        With AppUtils.Settings
            ' The table's Count sets the loop bound, and entries are read by the string keys "1"
            ' to Count, so the table is expected to use consecutive numeric keys from 1.
            paramCount = .Item(table).Count
            ctl.Items.Clear()

            ctl.Items.Add(MLString.ml_string(3312, "No Parameter"))
            For i = 1 To paramCount

                descr = AppUtils.AppSettingsUtils.GetDescription(table, i.ToString)
                unit = .Item(table).Item(i.ToString).BestcomsUnit
                ' A unit such as V is shown as "{V}" after the description; "none" or an empty
                ' unit gives an empty string, which leaves a trailing space after the description.
                If unit <> "none" And unit <> "" Then
                    unit = "{" & unit & "}"
                Else
                    unit = ""
                End If

                ' The firmware value is FIRMWARE item 2, and each parameter's own CCField decides
                ' whether this firmware shows it.
                If BuildInfo.CCCheckOk(AppUtils.Settings.Item("FIRMWARE").Item("2").Current, AppUtils.Settings.Item(table).Item(i.ToString).CCField) = True Then
                    ctl.Items.Add(descr & " " & unit)
                End If

            Next
        End With
    End Sub


    Private Sub cboSampleInterval_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSampleInterval.SelectedIndexChanged

    End Sub

    Private Sub lstContactInputs_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstContactInputs.SelectedIndexChanged

    End Sub

#End Region

End Class

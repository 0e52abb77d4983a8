Imports System.IO
Imports DECSLibrary
Imports Basler.Utilities
Imports DECSLogic
Imports Microsoft.Win32
Imports DECS400.Screens

Public Class AppUtilities
    Inherits ApplicationUtilities

#Region "Class Definitions"

#Region "Property Procedures"

    Public WithEvents Setpoints As New Setpoints
    Public WithEvents Comm As New Communications
    Public WithEvents PID As New PID
    Public WithEvents Control As New AppControls
    Public WithEvents FileIO As New AppFileIO
    Public WithEvents UnitStyleCodes As New UnitStyle
    Public WithEvents IOLabels As New IOLabels

#End Region

#Region "Classes"

    'classes not containing frmUtils functionality
    Public UserConfigSettings As New UserConfiguration
    Public Settings As New Settings_Collection
    Public Factory As New Settings_Collection
    Public SettingsUtils As New SettingsUtilities
    Public AppSettingsUtils As New AppSettingsUtilities
    Public SeqOfEvents As New SequenceOfEvents
    Public DataLog As New AppDataLog
    Public Operating As New Operating
    Public ActiveGroup As New ActiveSettingGroup
    Public MeterDrivers As New MeterDrivers
    Public Special As New SpecialCase
    Public PoleRatioCalc As PoleRatioCalculator
    Public Limiter As New AppLimiter
    Public Logic As New Logic
    Public RTMGraphing As New RTMGraphing
    Public RTMFCR As New RTMFCR
    Public Meterform As New MeterForm
    Public CommEthernet As New CommEthernet
    Private CtlType As ObjectType

#End Region

#End Region

#Region "Constants"

    'constants related to app setup and global variables
    Public Const APP_NAME = "BESTCOMS-DECS400"
    'minimum requirement for legal size unit name allowed by patent system; pertains to all devices
    Public Const UNIT_NAME = "DECS-400"
    'dbl quotes because this should be a sentence on the splash screen and the about dialog
    Public Const PROD_DESC = "Digital Excitation Control System"
    Public Const COPYRIGHT = "Copyright © 2004 - 2017, Northfield Controls"
    Public Const COMPANY_ADDR = "100 Example Road" & vbCrLf & "Springfield, State  00000  USA"
    Public Const COMPANY_PHONE = "555-010-0100"
    Public Const COMPANY_FAX = "555-010-0101"
    Public Const CATALOG_NUM = "DECS-400-CD"
    'constants related to saving app settings in the common app data directory
    Public Const COMMON_APP_DATA_DIR = "Northfield Controls\DECS400"
    Public Const IDE_APP_DATA_DIR = "\Data\Common"
    'common key information
    Public Const I_AM_DEVELOPING_KEY = "Software\Northfield Controls\BESTCOMS.NET"
    Public Const I_AM_DEVELOPING_KEY_ITEM = "DevMachine"
    'constants related to the location of data files used by the app
    Private Const _DATABASE_FILENAME As String = "\Data\Decs400 Settings.xml"


#End Region

#Region "Structures"

    ''' <summary>
    ''' Any new flag must also be matched in ParseCommandLineArguments. TEST_MODE is compared
    ''' against an upper-cased argument.
    ''' </summary>
    Public Structure CommandLineArguments
        Public Count As Integer
        'when adding arguements, check the ParseCommandLineArguments, AppUtilities
        Public Const TEST_MODE = "TESTMODE"
    End Structure

#End Region

#Region "Enumerations"

    Public Enum MessageCases
        CommConnectInvalidData
        CommError
        ShutdownException
        GeneralError
    End Enum

    Public Enum VariousStrings
        CLOSING
        CLOSING_COMM
        COMM_CLOSED
        PLEASE_WAIT
        INITIALIZING
        INIT_EVENTLOG
        INIT_SETTINGS
        INIT_MAIN
        INIT_COMPLETE
        STARTUP_ERROR
        GENERAL_ERROR
        UPDATING
        NOT_AVAILABLE
    End Enum

#End Region

#Region "Main Initializations"

    ''' <summary>
    ''' This stays True until every screen and the tree view are initialized. If startup fails, it
    ''' stays True while the process is killed.
    ''' </summary>
    Public ReadOnly Property AppStartingUp() As Boolean
        Get
            Return _startUp
        End Get
    End Property
    Private _startUp As Boolean = True

    'this is the starting point of the app dll
    Public Sub InitMain(ByRef mainMDI As MDIMainForm)

        'declare variables
        Dim MySplash As SplashForm

        Try

            'declare the MySplash variable
            MySplash = New SplashForm
            'initialize the Splash Form
            MySplash.Show()
            MySplash.Refresh()

            'initialize the event log
            MySplash.lblStatus.Text = GetString(VariousStrings.INIT_EVENTLOG)
            MySplash.Refresh()
            ' The log is initialized first so that any later startup failure can be written to it
            ' by the Catch.
            FileIO.InitLog()

            ' Determine if we are running in debug mode.  If so,
            ' we will not show the splash form in the foreground
            ' and we will run the screens in maximized mode
            ParseCommandLineArguments()
            If AppTest.TestMode Then
                MySplash.TopMost = False
            End If

            'initialize screen settings
            MySplash.lblStatus.Text = GetString(VariousStrings.INIT_SETTINGS)
            MySplash.Refresh()
            ' MainMDI is stored before any step that reads AppObjects.AppScreens.MainMDI.
            AppObjects.AppScreens.MainMDI = mainMDI
            ' _DATABASE_FILENAME begins with a backslash because it is appended directly to
            ' StartupPath.
            SettingsUtils.InitSettings(Application.StartupPath & _DATABASE_FILENAME, Settings)

            Logic.LoadDefaults()
            MySplash.lblStatus.Text = ml_string(1483, "Initializing System Status...")
            MySplash.Refresh()
            BuildInfo.InitPCVersion(AppObjects.AppScreens.MainMDI)
            BuildInfo.InitFirmwareVersion(AppObjects.AppScreens.MainMDI)
            Comm.InitCommSettings()
            UnitStyleCodes.Init()
            Operating.RefreshSystemStatus()
            ActiveGroup.Init()

            ' Init main MDI
            AppObjects.AppScreens.MainMDI.InitMainMDI(MySplash)

            ' Init children
            InitChildren(MySplash)

            'init the treeview
            AppObjects.AppScreens.MainMDI.InitTreeView()

            ' App is complete
            _startUp = False

            ' Lets our threads know we're done initializing so they can now start processing
            MySplash.lblStatus.Text = GetString(VariousStrings.INIT_COMPLETE)
            MySplash.Refresh()
            MySplash.Close()
            MySplash = Nothing

            'handle the screen display
            If AppTest.TestMode = True Then
                AppObjects.AppScreens.MainMDI.WindowState = Windows.Forms.FormWindowState.Maximized
            End If
            AppObjects.AppScreens.MainMDI.ClearStatusBar()
            FileIO.UpdateLog("Ready", "")

        Catch ex As Exception
            ' Any exception during startup is shown, logged, and ends the process. The app never
            ' continues half-initialized.
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "BESTCOMS-DECS400 " & GetString(VariousStrings.STARTUP_ERROR), MessageBoxButtons.OK, MessageBoxIcon.Error)
            FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
            KillAllProcesses()
        End Try

    End Sub

    'all child forms are initialized here to insure all forms are opened prior to updating controls
    Private Sub InitChildren(ByRef splash As SplashForm)

        Dim formIndex As Integer
        Dim formText As String

        AppObjects.AppScreens.InitScreens()

        ' Init all the screen forms:  open them all, move them to the top, and call their InitScreen sub.
        'Note, the forms are initialized in order of appearance; in most cases - but not always - this
        'works out to be an index order.  This is important, because a screen may try to reference another 
        'screen, and the code needs to be put in a proper sequence to ensure those references work.  In most
        'cases, a screen referencing another screen should be initialized AFTER the referencing screen.
        'Therefore, be aware that these screens are NOT necessarily in index order

        For formIndex = 1 To AppObjects.AppScreens.r.Count
            ' The collection r is 1-based. Every screen is parented to MainMDI and shown here, so
            ' it exists before any control is refreshed.
            formText = CType(AppObjects.AppScreens.r(formIndex), Form).Text()
            splash.lblStatus.Text = ml_string(1485, "Initializing ") & formText & "..."
            splash.Refresh()
            CType(AppObjects.AppScreens.r(formIndex), Form).MdiParent = AppObjects.AppScreens.MainMDI
            CType(AppObjects.AppScreens.r(formIndex), Form).Show()
        Next

        ' PCTestForm is parented here but not shown. Its output box gets its handle now, on this
        ' thread, so that text other threads write before the window is first opened goes through
        ' Invoke: under Mono, opening a box written into from another thread before it had a
        ' handle can hang.
        AppObjects.AppScreens.PCTestForm.MdiParent = AppObjects.AppScreens.MainMDI
        Dim outputHandle As IntPtr = AppObjects.AppScreens.PCTestForm.txtOutput.Handle

        ' Screen buttons are set up only after every screen is open.
        AppObjects.AppScreens.MainMDI.InitScreenButtons()

        ' Initializations are done; we should now switch to the primary screen, the PC screen.
        CType(AppObjects.AppScreens.r(AppObjects.AppScreens.ScnName(Screens.Index.CFG)), Form).BringToFront()

        ' Version controls are refreshed last, once all screens holding them exist.
        BuildInfo.RefreshVersionControls()

    End Sub

#End Region

#Region "Update Screens and Controls"

    Private _refreshing As Boolean

    Public ReadOnly Property RefreshingScreens() As Boolean
        Get
            Return _refreshing
        End Get
    End Property

    'there is currently no difference between refresh all and just one screen, other than using
    'the screenIndex optional parameter.  Both will result in the screen being redrawn and all
    'controls for that screen being updated
    Public Sub RefreshScreen(ByVal screenIndex As Integer) Handles Setpoints.RefreshScreen, Comm.RefreshScreens, PID.RefreshScreen

        'if refresh all screens, then screenIndex is negative 
        If screenIndex < 0 Then

            ' Index 8 is skipped when refreshing all screens. A single-screen call with index 8
            ' still refreshes it.
            For index As Integer = 1 To AppObjects.AppScreens.r.Count
                'don't refresh test screens when Com closed
                If index = 8 Then

                Else
                    AppObjects.AppScreens.RefreshScreen(index)
                    Control.RefreshNonDatabaseControls(CType(index, Screens.Index))
                End If
            Next

        Else

            AppObjects.AppScreens.RefreshScreen(screenIndex)
            Control.RefreshNonDatabaseControls(CType(screenIndex, Screens.Index))

        End If

        ' The flag is cleared after a single-screen refresh as well as a full refresh.
        _refreshing = False

    End Sub

#End Region

#Region "Messages"


    Private Sub FileIO_RefreshScreens_Handler(ByVal screenIndex As Integer) Handles FileIO.RefreshScreens
        RefreshScreen(screenIndex)
    End Sub

    Public Sub DisplayMessageBox(ByVal p_Case As MessageCases, Optional ByVal p_Exception As Exception = Nothing, Optional ByVal sender As Object = Nothing, Optional ByVal p_Message As String = "")

        Try

            Select Case p_Case
                Case MessageCases.CommConnectInvalidData
                    MessageBox.Show("Invalid connection detected!" & vbCrLf & vbCrLf & "Communications will be closed.Check your communication cables, verify device is in a valid running state and reconnect to the device.", "Please Reconnect to Device.", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                Case MessageCases.CommError
                    DisplayCommErrorMessage(p_Message, p_Exception)

                Case MessageCases.ShutdownException
                    ' p_Exception must be set for ShutdownException. If it is Nothing, this line
                    ' throws, the outer Catch only logs, and the process keeps running.
                    MessageBox.Show(Substitute(ml_string(1499, "%0 has encountered the following exception and will now shutdown:  "), APP_NAME) & vbCrLf & vbCrLf & p_Exception.Message & vbCrLf & vbCrLf & "==>  " & p_Exception.StackTrace & vbCrLf & vbCrLf & _
                                      Substitute(ml_string(1500, "Contact %0 regarding this issue."), Application.CompanyName) & ml_string(1501, "**NOTE:  [TO TAKE A SCREENSHOT OF THIS ERROR DIALOG, PRESS AND HOLD ") & ml_string(1502, "THE <ALT> KEY AND THEN PRESS THE <PRINT SCREEN> KEY.  THE SCREENSHOT ") & ml_string(1503, "CAN THEN BE PASTED INTO MOST WORD PROCESSING OR EMAIL CLIENT ") & ml_string(1504, "APPLICATIONS.  A SCREENSHOT IS A USEFUL TOOL IN CLARIFYING THE ") & ml_string(1505, "PROBLEM FOR TECH SUPPORT.]"), Substitute("%0 Will Now Shutdown - Exception!", APP_NAME), _
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' The log entry is written after the dialog closes and before the process is
                    ' killed. Nothing after KillAllProcesses can be relied on.
                    FileIO.UpdateLog("   ==> " & p_Exception.Message & vbCrLf & p_Exception.StackTrace, "")
                    KillAllProcesses()

                Case MessageCases.GeneralError
                    ' When GeneralError has no exception, no dialog is shown and nothing is
                    ' logged.
                    If p_Exception IsNot Nothing Then
                        MessageBox.Show(p_Exception.Message, "BESTCOMS-DECS400 " & GetString(VariousStrings.GENERAL_ERROR), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        FileIO.UpdateLog("   ==> " & p_Exception.Message & vbCrLf & p_Exception.StackTrace, "")
                    End If

            End Select

        Catch ex As Exception
            FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        End Try

    End Sub
    Private Sub DisplayCommErrorMessage(ByVal errorMessage As String, ByVal errorExcep As Exception)

        Dim message, generalError, dialogText, openDialogText As String
        Dim selection As Windows.Forms.DialogResult


        message = ""
        generalError = String.Empty
        dialogText = ml_string(1507, "Click <OK> to CLOSE communications or <Cancel> to continue.")
        openDialogText = ml_string(1508, "Click <OK> to OPEN communications or <Cancel> to continue.")

        ' errorMessage takes precedence. When it is empty, errorExcep must not be Nothing, or
        ' reading its Message throws to the caller.
        If errorMessage <> "" Then
            message = errorMessage & vbCrLf & vbCrLf & generalError
        Else
            message = errorExcep.Message & vbCrLf & vbCrLf & generalError
        End If

        selection = MessageBox.Show(message, APP_NAME & ml_string(1509, " Communication Error"), MessageBoxButtons.OK, MessageBoxIcon.Warning)

        If selection = DialogResult.Cancel Then
            Exit Sub
        End If

        ' This runs after the dialog closes, and only when the result is not Cancel.
        Comm.Disconnect()

    End Sub
    Public Sub WriteMessageToStatusBar(ByRef MainMDI As MDIMainForm, ByVal p_Text As String)

        Try
            ' Empty text restores the default status bar. Otherwise only panel 0 shows the text
            ' and panels 1 to 3 are blanked.
            If p_Text = "" Then
                AppObjects.AppScreens.MainMDI.ClearStatusBar()
            Else
                AppObjects.AppScreens.MainMDI.staStatus.Panels(0).Text = p_Text
                AppObjects.AppScreens.MainMDI.staStatus.Panels(1).Text = ""
                AppObjects.AppScreens.MainMDI.staStatus.Panels(2).Text = ""
                AppObjects.AppScreens.MainMDI.staStatus.Panels(3).Text = ""
            End If

        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("Error - AppUtils.WriteMessageToStatusBar, " & ex.Message, "")

        End Try

    End Sub

#End Region

#Region "Waitbox"

    Public Sub UpdateStatusBar(ByVal sender As Object, Optional ByVal p_Table As String = "", Optional ByVal p_Index As String = "")

        Dim Table As String = ""
        Dim Ndx As String = ""
        Dim categoryDescription As String

        Try
            ' Do we have valid text from the Tag? If not, clear the status bar and exit the sub.
            If sender.Tag = "" Then
                AppObjects.AppScreens.MainMDI.ClearStatusBar()
                Exit Sub
            End If

            ' Get the table and index values from the routine.
            If p_Table = "" And p_Index = "" Then
                Table = SettingsUtilities.GetTable(sender)
                Ndx = SettingsUtilities.GetTableNdx(sender)
                ' A control with no table or index mapping leaves the status bar as it was.
                If Table = "" And Ndx = "" Then
                    Exit Sub
                End If
            Else
                ' Get the table and index values from the function parameters.
                Table = p_Table
                Ndx = p_Index
            End If

            ' Table and Ndx must both exist in Settings. A missing key throws, and the Catch logs
            ' the Table.Ndx pair and shows the stack trace.
            Dim s As Setting = Settings.Item(Table).Item(Ndx)
            ' Write the description of the control.
            categoryDescription = s.BestcomsUnit
            ' The literal "<<null>>" is treated like an empty unit, so no braces are shown.
            If categoryDescription <> "" And categoryDescription <> "<<null>>" Then
                categoryDescription = "{" & categoryDescription & "}"
            Else
                categoryDescription = ""
            End If
            AppObjects.AppScreens.MainMDI.staStatus.Panels(0).Text = AppSettingsUtils.GetDescription(Table, Ndx) & " " & categoryDescription

            ' Next, display the min / max / step
            Select Case sender.GetType.ToString

                ' CheckBox, ComboBox, Button or CheckListBox
                Case "System.Windows.Forms.CheckBox", "System.Windows.Forms.ComboBox", "System.Windows.Forms.Button", "System.Windows.Forms.CheckedListBox", "CalnoVex.CustomComboBox", "CalnoVex.CustomCheckBox"
                    AppObjects.AppScreens.MainMDI.staStatus.Panels(1).Text = ""
                    AppObjects.AppScreens.MainMDI.staStatus.Panels(2).Text = ""
                    AppObjects.AppScreens.MainMDI.staStatus.Panels(3).Text = ""

                ' TextBox
                Case "System.Windows.Forms.TextBox"
                    If Table = "RTM" Then
                        ' RTM settings show the default range rather than Min and Max. Each raw
                        ' value is divided by Scale before formatting. For example, Min 500 with
                        ' Scale 10 and Format "0.0" shows "Min: 50.0".
                        AppObjects.AppScreens.MainMDI.staStatus.Panels(1).Text = ml_string(1675, "Min") & ": " & Format(CDbl(s.Default_Min / s.Scale), s.Format)
                        AppObjects.AppScreens.MainMDI.staStatus.Panels(2).Text = ml_string(1700, "Max") & ": " & Format(CDbl(s.Default_Max / s.Scale), s.Format)
                        AppObjects.AppScreens.MainMDI.staStatus.Panels(3).Text = ml_string(1701, "Step") & ": " & Format(CDbl(s.StepVal / s.Scale), s.Format)
                    ElseIf Table = "EDM" And Ndx = "31" Then
                        ' EDM index 31 accepts 1 as well as its scaled range, so 1 is listed as an
                        ' extra minimum.
                        AppObjects.AppScreens.MainMDI.staStatus.Panels(1).Text = ml_string(1675, "Min") & ": " & Format(CDbl(s.Min / s.Scale), s.Format) & " or " & Format(1, s.Format)
                        AppObjects.AppScreens.MainMDI.staStatus.Panels(2).Text = ml_string(1700, "Max") & ": " & Format(CDbl(s.Max / s.Scale), s.Format)
                        AppObjects.AppScreens.MainMDI.staStatus.Panels(3).Text = ml_string(1701, "Step") & ": " & Format(CDbl(s.StepVal / s.Scale), s.Format)
                    Else
                        ' provide this message on all sets, unless otherwise told
                        AppObjects.AppScreens.MainMDI.staStatus.Panels(1).Text = ml_string(1675, "Min") & ": " & Format(CDbl(s.Min / s.Scale), s.Format)
                        AppObjects.AppScreens.MainMDI.staStatus.Panels(2).Text = ml_string(1700, "Max") & ": " & Format(CDbl(s.Max / s.Scale), s.Format)
                        AppObjects.AppScreens.MainMDI.staStatus.Panels(3).Text = ml_string(1701, "Step") & ": " & Format(CDbl(s.StepVal / s.Scale), s.Format)
                    End If

                ' Other controls
                Case Else
                    AppObjects.AppScreens.MainMDI.staStatus.Panels(1).Text = ml_string(1675, "Min") & ": " & Format(CDbl(s.Min / s.Scale), s.Format)
                    AppObjects.AppScreens.MainMDI.staStatus.Panels(2).Text = ml_string(1700, "Max") & ": " & Format(CDbl(s.Max / s.Scale), s.Format)
                    AppObjects.AppScreens.MainMDI.staStatus.Panels(3).Text = ml_string(1701, "Step") & ": " & Format(CDbl(s.StepVal / s.Scale), s.Format)

            End Select

            s = Nothing

        Catch ex As Exception
            FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
            FileIO.UpdateLog("   ==> Setting was " & Table & "." & Ndx, "")
            MessageBox.Show(ex.StackTrace, ex.Message)
        End Try

    End Sub

    Public Sub UpdateWaitbox(ByRef MainMDI As MDIMainForm, Optional ByVal p_Task As String = "", Optional ByVal p_DisplayTime As Integer = 0, Optional ByVal p_ProgressBarValue As Integer = -1)

        ' Values above Maximum are clamped to Maximum. The default of -1, or any negative value,
        ' resets the bar to 0.
        If p_ProgressBarValue >= 0 Then
            If p_ProgressBarValue > AppObjects.AppScreens.MainMDI.WaitBox.ProgressBar.Maximum Then
                AppObjects.AppScreens.MainMDI.WaitBox.ProgressBar.Value = AppObjects.AppScreens.MainMDI.WaitBox.ProgressBar.Maximum
            Else
                AppObjects.AppScreens.MainMDI.WaitBox.ProgressBar.Value = p_ProgressBarValue
            End If

        Else
            AppObjects.AppScreens.MainMDI.WaitBox.ProgressBar.Value = 0
        End If

        ' An empty task keeps the text from the previous call.
        If p_Task <> "" Then
            AppObjects.AppScreens.MainMDI.WaitBox.lblTask.Text = p_Task
        End If

        AppObjects.AppScreens.MainMDI.WaitBox.Visible = True
        AppObjects.AppScreens.MainMDI.WaitBox.Refresh()

        ' This sleeps on the calling thread for p_DisplayTime milliseconds, and the window does
        ' not repaint during that time.
        If p_DisplayTime > 0 Then
            System.Threading.Thread.Sleep(p_DisplayTime)
        End If

    End Sub

    Public Sub InitWaitbox(ByRef MainMDI As MDIMainForm, ByVal p_Caption As String, Optional ByVal p_Task As String = "", Optional ByVal p_UseProgressBar As Boolean = False, Optional ByVal p_MaxProgressBarVal As Integer = 0, Optional ByVal p_MinProgressBarVal As Integer = 0)

        AppObjects.AppScreens.MainMDI.WaitBox.Text = p_Caption
        AppObjects.AppScreens.MainMDI.WaitBox.lblTask.Text = p_Task

        ' The range is set even when the bar is hidden, so a later UpdateWaitbox with a progress
        ' value is still clamped against it.
        If p_UseProgressBar = True Then
            AppObjects.AppScreens.MainMDI.WaitBox.ProgressBar.Visible = True
        Else
            AppObjects.AppScreens.MainMDI.WaitBox.ProgressBar.Visible = False
        End If

        AppObjects.AppScreens.MainMDI.WaitBox.ProgressBar.Maximum = p_MaxProgressBarVal
        AppObjects.AppScreens.MainMDI.WaitBox.ProgressBar.Minimum = p_MinProgressBarVal

    End Sub

#End Region

#Region "Delay and Timer Function"

    'make sure the multiple purpose timer (multPurposeTimer) used for all the DoDelay calls has a value
    'for the appropriate interval

    Public Property MultPurposeTimerStopped() As Boolean
        Get
            Return _multPurposeTimerStopped
        End Get
        Set(ByVal value As Boolean)
            _multPurposeTimerStopped = value
        End Set
    End Property
    Private _multPurposeTimerStopped As Boolean
    Public Sub StartMultiPurposeTimer(ByRef MainMDI As MDIMainForm)

        ' Stopping before starting restarts the interval count. The flag is cleared before Start,
        ' so a tick that arrives after Start cannot be overwritten by a late reset.
        AppObjects.AppScreens.MainMDI.tmrMultiPurpose.Stop()
        _multPurposeTimerStopped = False
        AppObjects.AppScreens.MainMDI.tmrMultiPurpose.Start()

    End Sub
    Public Sub DoDelay(ByRef MainMDI As MDIMainForm, ByVal p_DelayTime As Integer)

        ' The Interval is in milliseconds and a Windows Forms timer requires it to be positive, so
        ' a zero or negative delay throws here before any waiting.
        AppObjects.AppScreens.MainMDI.tmrMultiPurpose.Interval = p_DelayTime
        StartMultiPurposeTimer(AppObjects.AppScreens.MainMDI)
        ' This loop pumps messages until MultPurposeTimerStopped becomes True through the
        ' property. This class never sets it True itself. Whatever handles the timer must do it,
        ' or the loop never ends.
        Do
            Application.DoEvents()
        Loop Until _multPurposeTimerStopped = True
    End Sub

#End Region

#Region "Command Line Parsing"
    'parsing the command line parameters
    Private Function GetCommandLineArgs() As String()
        Dim sSplitBy As String = " "
        Dim sArgs As String = Interaction.Command()
        ' Command() excludes the program name. Splitting on single spaces makes repeated spaces
        ' yield empty entries and breaks quoted arguments apart. An empty command line gives one
        ' empty entry.
        Dim sArgv() As String = sArgs.Split(sSplitBy.ToCharArray)
        Return sArgv
    End Function

    ' Searches the command line arguments for special flags
    Public Sub ParseCommandLineArguments()

        Dim sArgv() As String = GetCommandLineArgs()
        Dim argIndex As Integer

        For argIndex = 0 To sArgv.GetUpperBound(0)
            ' Upper-casing makes flags case-insensitive, so the flag constants must be upper-case.
            Dim sCmd As String = UCase(sArgv(argIndex))

            ' TestMode
            If sCmd = CommandLineArguments.TEST_MODE Then
                ' TestMode is only ever set True here, never reset.
                AppTest.TestMode = True
            End If

            ' Additional arguments come here

        Next

    End Sub
#End Region

#Region "Constant Strings"

    Public Function GetString(ByVal id As VariousStrings) As String

        Select Case id
            Case VariousStrings.CLOSING
                Return ml_string(1906, "Closing")
            Case VariousStrings.CLOSING_COMM
                Return ml_string(1907, "Closing Communcations")
            Case VariousStrings.COMM_CLOSED
                Return ml_string(1908, "Communications Closed")
            Case VariousStrings.PLEASE_WAIT
                Return ml_string(793, "Please Wait...")
            Case VariousStrings.INITIALIZING
                Return ml_string(1909, "Initializing")
            Case VariousStrings.INIT_SETTINGS
                Return ml_string(1910, "Initializing Settings...")
            Case VariousStrings.INIT_EVENTLOG
                Return ml_string(1911, "Initializing Event Log...")
            Case VariousStrings.INIT_MAIN
                Return ml_string(1912, "Initializing Main Interface...")
            Case VariousStrings.INIT_COMPLETE
                Return ml_string(1913, "Initialization Complete!")
            Case VariousStrings.STARTUP_ERROR
                Return ml_string(1914, "Startup Error")
            Case VariousStrings.GENERAL_ERROR
                Return ml_string(1915, "Error")
            Case VariousStrings.UPDATING
                Return ml_string(1916, "Updating")
            Case VariousStrings.NOT_AVAILABLE
                Return ml_string(1917, "Function Not Currently Available")
            Case Else
                ' Unknown ids return an empty string rather than throwing.
                Return ""
        End Select

    End Function

#End Region

#Region "Exit Properties"

    Public Sub KillAllProcesses()

        Dim currentProcess As Process

        Try

            currentProcess = Process.GetCurrentProcess
            AppObjects.AppUtils.FileIO.UpdateLog("Exit Successful", "")
            ' Kill ends the process at once, so the success entry has to be logged before this
            ' call. Application.Exit in the Catch is the only fallback when Kill fails.
            currentProcess.Kill()

        Catch ex As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("Exit Unsuccessful", "")
            Application.Exit()            'if all else fails, do this
        End Try


    End Sub

#End Region

#Region "File IO"

    Private Sub UpdateTestWindow_Handler(ByVal Message As String) Handles FileIO.UpdateTestWindow
        AppTest.UpdateTestWindow(Message, "")
    End Sub

    Private Sub OpenNotePad_Handler(ByVal p_Output As String, ByVal p_FileName As String) Handles FileIO.OpenNotepad
        OpenNotepad(p_Output, p_FileName)
    End Sub

    Public Sub OpenNotepad(ByVal p_Output As String, ByVal p_FileName As String)

        ' The text is shown in a new PCTest window, not an external program. Each call opens
        ' another window.
        Dim PCTestForm As New PCTest
        Dim PCTestForm_InstancePtr As PCTest
        PCTestForm_InstancePtr = PCTestForm

        ' Init the form:  Turn on all non-done items.
        With PCTestForm_InstancePtr
            .ToolTip1.RemoveAll()
            .txtOutput.Text = p_Output
            .uiRefreshAll.Visible = False
            .btnClear.Visible = False
            .btnReadAll.Visible = False
            .btnViewLog.Visible = False
            .btnTEST.Visible = False
            .btnClose.Visible = True
            ' A text view sends nothing: Enter closes it, as the test window's did.
            .AcceptButton = .btnClose
            .chkMetering.Visible = False
            .txtOutput.BackColor = Color.White
            .txtOutput.ForeColor = Color.Black
            .txtOutput.WordWrap = False
            .Text = p_FileName
            .MinimizeBox = True
        End With
        FileIO.UpdateLog("Opened File via NotePad:  " & p_FileName, "")
        PCTestForm.Show()
        ' The size is applied after Show.
        PCTestForm.Width = 640
        PCTestForm.Height = 480

        ' Dispose of the object.
        PCTestForm_InstancePtr = Nothing
        ' Release memory.
        PCTestForm = Nothing

    End Sub

    Private Sub FileIO_SettingsFileOpened_Handler(ByRef settings As AppSettingsFile, ByRef newSettings As AppSettingsFile, ByVal fileName As String, ByVal displayFileName As Boolean) Handles FileIO.SettingsFileOpened
        ' The file is added to the recent list only after HandleSettingsFileOpen returns. If that
        ' call throws, the list is not updated.
        AppSettingsUtils.HandleSettingsFileOpen(settings, newSettings, fileName, displayFileName)
        'Add the filename to the Recently Opened Files
        UserConfigSettings.AddFileToList(fileName)
    End Sub


#End Region

#Region "UnitStyleCodes"

    Private Sub PSSStyleCodeChanged() Handles UnitStyleCodes.PSSEnableChanged
        UnitStyleCodes.HandlePSSStyleCode()
    End Sub

    Private Sub UnitStyleCodes_CTRatingChanged() Handles UnitStyleCodes.CTRatingChanged
        UnitStyleCodes.HandleCTRatingCode()
    End Sub

#End Region

#Region "Miscellaneous Functions"

    Public Function ConvertDeviceStringToUnicode(ByVal data As String) As String

        Dim chars() As Char
        Dim idx As Integer
        Dim c As Integer

        ' Get the characters from the string
        chars = data.ToCharArray()

        ' Loop through each element in the array
        For idx = 0 To chars.Length - 1

            ' Get the character value of the current character
            c = AscW(chars(idx))

            ' Do extended ascii table conversion if necessary
            If (c And &H80) <> 0 Then


                'point to the unicode char table
                If data.Contains("HEURE") = False Then
                    ' Characters with the high bit set (0x80 to 0xFF) are shifted up by 848 unless
                    ' the text contains "HEURE". For example, 0xC0 (192) becomes 1040. Characters
                    ' below 0x80 are never changed. When "HEURE" is present, high-bit characters
                    ' are written back with their original value.
                    c = c + 848
                End If
                chars(idx) = ChrW(c)
            End If

        Next

        ' Convert the chars array back to a string
        Return New String(chars)

    End Function

    Public Function IAmDeveloping() As Boolean

        Dim rkOpened As RegistryKey = Nothing
        Dim k_IAmDeveloping As Boolean
        k_IAmDeveloping = False

        Try
            ' The key is opened writable, so an account without write access to HKLM fails here.
            ' The Catch then returns False.
            rkOpened = Registry.LocalMachine.OpenSubKey(I_AM_DEVELOPING_KEY, True)
            If rkOpened IsNot Nothing Then
                ' A missing value converts from Nothing to False. A value that cannot convert to
                ' Boolean throws, is logged, and returns False.
                If CType(rkOpened.GetValue(I_AM_DEVELOPING_KEY_ITEM), Boolean) = True Then
                    k_IAmDeveloping = True
                    FileIO.UpdateLog("IAmDeveloping = True", "")
                End If
            End If
        Catch ex As Exception
            FileIO.UpdateLog("AppUtilities.IAmDebugging Error ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        Finally
            If rkOpened IsNot Nothing Then
                rkOpened.Close()
            End If
        End Try
        IAmDeveloping = k_IAmDeveloping

    End Function

#End Region

End Class

' A gain-settings window that implements Screens.IGainScreen. Other code uses the interface
' methods to enable or disable groups of primary and secondary AVR/FCR gain controls and to get
' the two PID pre-setting combo boxes. On load it wires control events and tooltips, then starts a
' RefreshTask over the tab pages to refresh them with live data, and closing stops that task. The
' two PID calculator buttons open a modal PIDCalculator for the primary or secondary group and
' unpause the refresh task afterwards when there is no connection. A language change rewrites the
' captions and combo item texts through ml_UpdateControls.
Imports System.Threading
Imports System.ComponentModel
Imports CalnoVex
Imports System.Windows.Forms
Imports Basler.Utilities
Imports Refresh = CalnoVex.RefreshControls
Imports DECSLogic
Imports DECSLibrary
Imports MlRuntime

Public Class GainFormPreCC3
    Implements Screens.IGainScreen

#Region ": Data Members "

    'Refresh thread
    Private WithEvents _RefreshThread As Refresh.RefreshTask
    Private Const _THREAD_REFRESH_RATE As Integer = 1000
    ''' <summary>
    ''' Load assigns this name and the priority below to the refresh task's thread, and does so
    ''' before the thread is started.
    ''' </summary>
    Private Const _THREAD_NAME As String = "GainFormPreCC3_THREAD"
    Private Const _THREAD_PRIORITY As ThreadPriority = ThreadPriority.Lowest

#End Region

#Region " :Windows Form Designer generated code "

    ''' <summary>
    ''' Every message except WM_CLOSE goes to the base handler. Clicking the frame's X therefore
    ''' only hides the form, and the Closing handler that stops the refresh task runs only when the
    ''' form is closed explicitly.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        'Ignore the WM_CLOSE system message (user clicks "X" on the window frame) and only close when the form is explicitly closed
        Const WM_CLOSE As Integer = &H10
        If (m.Msg <> WM_CLOSE) Then
            MyBase.WndProc(m)
        Else
            ' Hiding rather than closing keeps this instance and its controls alive, so the same
            ' window can be shown again.
            Me.Visible = False
        End If
    End Sub

#End Region

#Region " :--------------------------------------- "

    ''' <summary>
    ''' The form subscribes to the shared LanguageChanged event, which means the runtime holds a
    ''' reference to this instance through ml_UpdateControls.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

    End Sub

#End Region

#Region " :Functions "
    ''' <summary>
    ''' Toggles the Kd and Td controls of both groups together. uiAvrFcrKd1 and uiAvrFcrKd2 are also
    ''' set by the primary and secondary control methods below, so their final state depends on
    ''' which of these methods was called last.
    ''' </summary>
    Private Sub EnableGainSettingsByFieldType(ByVal state As Boolean) Implements Screens.IGainScreen.EnableGainSettingsByFieldType

        Me.uiAvrFcrKd1.Enabled = state
        Me.uiAvrFcrKd2.Enabled = state
        Me.uiAvrTd1.Enabled = state
        Me.uiAvrTd2.Enabled = state

    End Sub
    ''' <summary>
    ''' Toggles the primary group's Kp, Ki and Kd inputs together with its calculator button, so the
    ''' calculator cannot be opened while those inputs are disabled.
    ''' </summary>
    Private Sub EnablePrimaryGainSettingsByControl(ByVal state As Boolean) Implements Screens.IGainScreen.EnablePrimaryGainSettingsByControl

        Me.uiAvrFcrKp1.Enabled = state
        Me.uiAvrFcrKi1.Enabled = state
        Me.uiAvrFcrKd1.Enabled = state
        Me.btnCalcPID.Enabled = state

    End Sub

    ''' <summary>
    ''' Same as the primary version, but for the secondary group's Kp, Ki and Kd inputs and its
    ''' calculator button.
    ''' </summary>
    Private Sub EnableSecondaryGainSettingsByControl(ByVal state As Boolean) Implements Screens.IGainScreen.EnableSecondaryGainSettingsByControl

        Me.uiAvrFcrKp2.Enabled = state
        Me.uiAvrFcrKi2.Enabled = state
        Me.uiAvrFcrKd2.Enabled = state
        Me.btnCalcPID2.Enabled = state

    End Sub

    ''' <summary>
    ''' Returns the combo box itself rather than its value, so the caller can read or change the
    ''' primary selection and its items directly.
    ''' </summary>
    Private Function GetPrimaryCboPIDPreSettings() As ComboBox Implements Screens.IGainScreen.GetPrimaryCboPIDPreSettings
        Return Me.cboPIDPreSettings

    End Function
    ''' <summary>
    ''' Returns the secondary group's combo box in the same way.
    ''' </summary>
    Private Function GetSecondaryCboPIDPreSettings() As ComboBox Implements Screens.IGainScreen.GetSecondaryCboPIDPreSettings
        Return Me.cboPIDPreSettings2

    End Function


#End Region

#Region " :Properties "


    ''' <summary>
    ''' Forwards to the refresh task. _RefreshThread is Nothing until Load creates it, so using this
    ''' property before Load raises a NullReferenceException.
    ''' </summary>
    Public Property RefreshThreadPauseTask() As Boolean
        Get
            Return _RefreshThread.PauseTask
        End Get
        Set(ByVal value As Boolean)
            _RefreshThread.PauseTask = value
        End Set
    End Property


#End Region

#Region " :Form Event Handlers "

    ''' <summary>
    ''' The steps run in a fixed order: hook events, add tooltips, then create, name and start the
    ''' refresh task over the same tab pages. Any exception is logged and swallowed, so the form
    ''' still shows even if the refresh task never started.
    ''' </summary>
    Private Sub GainFormPreCC3_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            Me.Icon = ResourceUtilities.GetEmbeddedIcon("BaslerIcon_2013.ico")

            'Subscribe to necessary events
            AppObjects.AppUtils.Control.InitEventHandlers(Me.tabMain.TabPages, Nothing)

            'Add tool tips to the controls
            AppObjects.AppUtils.Control.CreateToolTips(Me.ToolTip, Me.tabMain, Nothing)

            'Initialize the thread used to refresh the control with live data
            _RefreshThread = New Refresh.RefreshTask(Me, Me.tabMain.TabPages, 250)

            ' Name and priority are set before Start. The lowest priority lets the refresh thread
            ' yield to the UI thread.
            _RefreshThread.Thread.Name = _THREAD_NAME
            _RefreshThread.Thread.Priority = _THREAD_PRIORITY

            'Start the update thread
            _RefreshThread.Start()

        Catch ex As System.Exception

            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")

        End Try

    End Sub

    ''' <summary>
    ''' If Load failed before the refresh task was created, Stop is called on Nothing, and the catch
    ''' block below logs the resulting exception.
    ''' </summary>
    Private Sub GainFormPreCC3_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing

        Try

            'Release system resources
            _RefreshThread.Stop()

        Catch ex As System.Exception

            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")

        End Try

    End Sub

    ''' <summary>
    ''' Relays log messages raised by the refresh task to the application log file.
    ''' </summary>
    Private Sub UpdateLog_Handler(ByVal Message As String) Handles _RefreshThread.UpdateLog

        AppObjects.AppUtils.FileIO.UpdateLog(Message, "")

    End Sub

    ''' <summary>
    ''' Relays diagnostic messages raised by the refresh task to the application's test window.
    ''' </summary>
    Private Sub UpdateTestWindow_Handler(ByVal Message As String) Handles _RefreshThread.UpdateTestWindow

        AppTest.UpdateTestWindow(Message, "")

    End Sub
    ''' <summary>
    ''' Opens the calculator for the primary settings group with its fixed set of integer arguments.
    ''' ShowDialog blocks until the calculator is closed.
    ''' </summary>
    Private Sub btnCalcPID_Click(sender As Object, e As EventArgs) Handles btnCalcPID.Click

        Dim Calc As PIDCalculator
        Calc = New PIDCalculator(PIDCalculator.SettingsGroup.Primary, 27, 28, 29, 48, 35)

        'Set Calculator Title
        With Calc
            ' Appends the localized group suffix to the calculator's existing title instead of
            ' replacing it.
            .Text += MLString.ml_string(1367, " - Primary Settings Group")
        End With

        Calc.ShowDialog(Me)

        'Continue refresh when disconnected
        If Not AppObjects.AppUtils.Comm.IsConnected Then

            Me.RefreshThreadPauseTask = False

        End If
    End Sub

    ''' <summary>
    ''' Same flow as the primary button, but for the secondary group, with its own integer arguments
    ''' and title suffix.
    ''' </summary>
    Private Sub btnCalcPID2_Click(sender As Object, e As EventArgs) Handles btnCalcPID2.Click

        Dim Calc As PIDCalculator

        Calc = New PIDCalculator(PIDCalculator.SettingsGroup.Secondary, 127, 128, 129, 131, 130)

        'Set Calculator Title
        With Calc
            .Text += MLString.ml_string(1368, " - Secondary Settings Group")
        End With

        Calc.ShowDialog(Me)

        'Continue refresh when disconnected
        If Not AppObjects.AppUtils.Comm.IsConnected Then

            Me.RefreshThreadPauseTask = False

        End If
    End Sub
    Private Sub Label8_Click(sender As Object, e As EventArgs) Handles Label8.Click

    End Sub

    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click

    End Sub

    Private Sub LinkLabel10_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel10.LinkClicked

    End Sub

    ''' <summary>
    ''' Runs on each LanguageChanged event and rewrites the texts in place. Items are addressed by
    ''' fixed index 0 to 20, with 0 to 19 showing "1" to "20" and 20 showing "Custom", so each combo
    ''' box must already hold at least 21 items or an ArgumentOutOfRangeException is raised. Each
    ''' statement targets its own index, so the unsorted order of the assignments has no effect.
    ''' </summary>
    Private Sub ml_UpdateControls()

        Me.Text = MLString.ml_string(842, "Gain Settings")
        Me.ToolTip.SetToolTip(Me, MLString.ml_string(843, "Gain Settings"))
        Me.btnCalcPID.Text = MLString.ml_string(844, "PID Calculator")
        Me.btnCalcPID2.Text = MLString.ml_string(845, "PID Calculator")
        Me.cboPIDPreSettings.Items(0) = MLString.ml_string(2008, "1")
        Me.cboPIDPreSettings.Items(1) = MLString.ml_string(2009, "2")
        Me.cboPIDPreSettings.Items(10) = MLString.ml_string(2018, "11")
        Me.cboPIDPreSettings.Items(11) = MLString.ml_string(2019, "12")
        Me.cboPIDPreSettings.Items(12) = MLString.ml_string(2020, "13")
        Me.cboPIDPreSettings.Items(13) = MLString.ml_string(2021, "14")
        Me.cboPIDPreSettings.Items(14) = MLString.ml_string(2022, "15")
        Me.cboPIDPreSettings.Items(15) = MLString.ml_string(1971, "16")
        Me.cboPIDPreSettings.Items(16) = MLString.ml_string(2023, "17")
        Me.cboPIDPreSettings.Items(17) = MLString.ml_string(2024, "18")
        Me.cboPIDPreSettings.Items(18) = MLString.ml_string(2025, "19")
        Me.cboPIDPreSettings.Items(19) = MLString.ml_string(2026, "20")
        Me.cboPIDPreSettings.Items(2) = MLString.ml_string(2010, "3")
        Me.cboPIDPreSettings.Items(20) = MLString.ml_string(1616, "Custom")
        Me.cboPIDPreSettings.Items(3) = MLString.ml_string(2011, "4")
        Me.cboPIDPreSettings.Items(4) = MLString.ml_string(2012, "5")
        Me.cboPIDPreSettings.Items(5) = MLString.ml_string(2013, "6")
        Me.cboPIDPreSettings.Items(6) = MLString.ml_string(2014, "7")
        Me.cboPIDPreSettings.Items(7) = MLString.ml_string(2015, "8")
        Me.cboPIDPreSettings.Items(8) = MLString.ml_string(2016, "9")
        Me.cboPIDPreSettings.Items(9) = MLString.ml_string(2017, "10")
        ' The secondary combo box gets the same 21 texts from the same string ids, so both lists
        ' stay identical whatever the language.
        Me.cboPIDPreSettings2.Items(0) = MLString.ml_string(2008, "1")
        Me.cboPIDPreSettings2.Items(1) = MLString.ml_string(2009, "2")
        Me.cboPIDPreSettings2.Items(10) = MLString.ml_string(2018, "11")
        Me.cboPIDPreSettings2.Items(11) = MLString.ml_string(2019, "12")
        Me.cboPIDPreSettings2.Items(12) = MLString.ml_string(2020, "13")
        Me.cboPIDPreSettings2.Items(13) = MLString.ml_string(2021, "14")
        Me.cboPIDPreSettings2.Items(14) = MLString.ml_string(2022, "15")
        Me.cboPIDPreSettings2.Items(15) = MLString.ml_string(1971, "16")
        Me.cboPIDPreSettings2.Items(16) = MLString.ml_string(2023, "17")
        Me.cboPIDPreSettings2.Items(17) = MLString.ml_string(2024, "18")
        Me.cboPIDPreSettings2.Items(18) = MLString.ml_string(2025, "19")
        Me.cboPIDPreSettings2.Items(19) = MLString.ml_string(2026, "20")
        Me.cboPIDPreSettings2.Items(2) = MLString.ml_string(2010, "3")
        Me.cboPIDPreSettings2.Items(20) = MLString.ml_string(1616, "Custom")
        Me.cboPIDPreSettings2.Items(3) = MLString.ml_string(2011, "4")
        Me.cboPIDPreSettings2.Items(4) = MLString.ml_string(2012, "5")
        Me.cboPIDPreSettings2.Items(5) = MLString.ml_string(2013, "6")
        Me.cboPIDPreSettings2.Items(6) = MLString.ml_string(2014, "7")
        Me.cboPIDPreSettings2.Items(7) = MLString.ml_string(2015, "8")
        Me.cboPIDPreSettings2.Items(8) = MLString.ml_string(2016, "9")
        Me.cboPIDPreSettings2.Items(9) = MLString.ml_string(2017, "10")
        ' Several labels show the same default text but use distinct string ids, so each can be
        ' translated separately.
        Me.Label1.Text = MLString.ml_string(846, "Ki - Integral Gain")
        Me.Label10.Text = MLString.ml_string(139, "Primary Gain Option")
        Me.Label11.Text = MLString.ml_string(137, "Kg - FCR Loop Gain")
        Me.Label12.Text = MLString.ml_string(847, "AVR/FCR")
        Me.Label13.Text = MLString.ml_string(848, "Kg - Loop Gain")
        Me.Label14.Text = MLString.ml_string(849, "Ki - Integral Gain")
        Me.Label15.Text = MLString.ml_string(850, "Kg - Loop Gain")
        Me.Label16.Text = MLString.ml_string(851, "Ki - Integral Gain")
        Me.Label17.Text = MLString.ml_string(852, "Kg - Loop Gain")
        Me.Label18.Text = MLString.ml_string(853, "Ki - Integral Gain")
        Me.Label19.Text = MLString.ml_string(854, "Kg - Loop Gain")
        Me.Label2.Text = MLString.ml_string(855, "Kd - Derivative Gain")
        Me.Label20.Text = MLString.ml_string(856, "Ki - Integral Gain")
        Me.Label21.Text = MLString.ml_string(857, "Kg - Loop Gain")
        Me.Label22.Text = MLString.ml_string(858, "Ki - Integral Gain")
        Me.Label23.Text = MLString.ml_string(859, "Kg - Loop Gain")
        Me.Label24.Text = MLString.ml_string(150, "Secondary Gain Option")
        Me.Label3.Text = MLString.ml_string(860, "Td - AVR Derivative Time Constant")
        Me.Label33.Text = MLString.ml_string(861, "AVR")
        Me.Label34.Text = MLString.ml_string(862, "AVR")
        Me.Label35.Text = MLString.ml_string(863, "FCR")
        Me.Label4.Text = MLString.ml_string(864, "Kg - AVR Loop Gain")
        Me.Label49.Text = MLString.ml_string(865, "AVR/FCR")
        Me.Label5.Text = MLString.ml_string(142, "Kg - AVR Loop Gain")
        Me.Label6.Text = MLString.ml_string(143, "Td - AVR Derivative Time Constant")
        Me.Label7.Text = MLString.ml_string(866, "Kd - Derivative Gain")
        Me.Label8.Text = MLString.ml_string(867, "Ki - Integral Gain")
        Me.Label9.Text = MLString.ml_string(868, "Kp - Proportional Gain")
        Me.lblPTSecondary.Text = MLString.ml_string(869, "Kp - Proportional Gain")
        Me.LinkLabel1.Text = MLString.ml_string(147, "Primary AVR/FCR Gains")
        Me.LinkLabel10.Text = MLString.ml_string(870, "PID Pre-Settings")
        Me.LinkLabel11.Text = MLString.ml_string(140, "PID Pre-Settings")
        Me.LinkLabel2.Text = MLString.ml_string(151, "Secondary AVR/FCR Gains")
        Me.LinkLabel4.Text = MLString.ml_string(871, "VAR")
        Me.LinkLabel5.Text = MLString.ml_string(872, "PF")
        Me.LinkLabel6.Text = MLString.ml_string(873, "SCL")
        Me.LinkLabel7.Text = MLString.ml_string(874, "OEL")
        Me.LinkLabel8.Text = MLString.ml_string(875, "UEL")
        Me.LinkLabel9.Text = MLString.ml_string(876, "Voltage Matching")
        ' Tab captions are updated last. Each tab page keeps its position, and only its text
        ' changes.
        Me.tabAVR_FCR.Text = MLString.ml_string(134, "AVR/FCR Gain")
        Me.tabOther.Text = MLString.ml_string(152, "Other Gain")
        Me.tabPrimary.Text = MLString.ml_string(877, "Primary")
        Me.tabSecondary.Text = MLString.ml_string(878, "Secondary")
    End Sub

    Private Sub tabOther_Click(sender As Object, e As EventArgs) Handles tabOther.Click

    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged

    End Sub
#End Region

End Class

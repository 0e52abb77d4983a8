Imports System.Threading
Imports System.ComponentModel
Imports DECSLibrary
Imports AppObjects.AppUtils
Imports DECS400.Refresh
Imports MlRuntime.MlRuntime
Imports Basler.Utilities
Public Class GainForm
    Implements Screens.IGainScreen
#Region "Variables"

  Private Const _THREAD_REFRESH_RATE As Integer = 1000
  ''' <summary>
  ''' The name and priority are applied to the refresh task's thread in GainForm_Load, before the
  ''' task is started.
  ''' </summary>
  Private Const _THREAD_NAME As String = "GainForm_THREAD"
  Private Const _THREAD_PRIORITY As ThreadPriority = ThreadPriority.Lowest

  Private chk_enable As Boolean

  ''' <summary>
  ''' Declared WithEvents so the Handles clauses on UpdateLog_Handler and UpdateTestWindow_Handler
  ''' attach to whichever RefreshTask is assigned here. It stays Nothing until GainForm_Load creates
  ''' it.
  ''' </summary>
  Private WithEvents _RefreshThread As RefreshTask

#End Region

  ''' <summary>
  ''' The handler is attached at construction, so ml_UpdateControls runs on every language change
  ''' from then on, even before the form is first shown.
  ''' </summary>
  Public Sub New()
    InitializeComponent()
    'initialize MultiLanguage Event Handler
    AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
  End Sub

  Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
    ' Window message 16 is not passed to the base procedure; the form is only hidden and stays
    ' alive, so it can be shown again later. Every other message goes through the normal
    ' processing.
    If m.Msg = 16 Then
      Visible = False
    Else
      MyBase.WndProc(m)
    End If
  End Sub

  ''' <summary>
  ''' Gets or sets a value indicating if the Refresh Thread task should be paused
  ''' </summary>
  ''' <returns>True or false</returns>
  Public Property RefreshThreadPauseTask() As Boolean
    Get
      ' Both accessors require GainForm_Load to have created the refresh task. Before that,
      ' _RefreshThread is Nothing and reading or writing this property throws a
      ' NullReferenceException.
      Return _RefreshThread.PauseTask
    End Get
    Set(ByVal Value As Boolean)
      _RefreshThread.PauseTask = Value
    End Set
  End Property

#Region " Enable/Disable Controls "


  ''' <summary>
  ''' Enables or disables the Gain setting controls based on the Field Type
  ''' </summary>
  ''' <param name="state">Enable or disable the Gain setting controls based on the Field Type</param>
  Private Sub EnableGainSettingsByFieldType(ByVal state As Boolean) Implements Screens.IGainScreen.EnableGainSettingsByFieldType
    ' uiAvrFcrKd1 and uiAvrFcrKd2 are also switched by the primary and secondary methods below.
    ' When several of these interface methods are called, the last call decides those two
    ' controls.
    uiAvrFcrKd1.Enabled = state
    uiAvrFcrKd2.Enabled = state
    uiAvrTd1.Enabled = state
    uiAvrTd2.Enabled = state
    uiFcrKd1.Enabled = state
    uiFcrTd1.Enabled = state
    uiFvrKd1.Enabled = state
    uiFvrTd1.Enabled = state
  End Sub

  ''' <summary>
  ''' Enables or disables the Primary Gain Settings controls
  ''' </summary>
  ''' <param name="state">Enable or disable the Primary Gain Settings controls</param>
  Private Sub EnablePrimaryGainSettingsByControl(ByVal state As Boolean) Implements Screens.IGainScreen.EnablePrimaryGainSettingsByControl
    ' Changes only the primary-group inputs and its PID calculator button; the combo box returned
    ' by GetPrimaryCboPIDPreSettings is left as it is.
    uiAvrFcrKp1.Enabled = state
    uiAvrFcrKi1.Enabled = state
    uiAvrFcrKd1.Enabled = state
    btnCalcPID.Enabled = state
  End Sub

  ''' <summary>
  ''' Enables or disables the Secondary Gain Settings controls
  ''' </summary>
  ''' <param name="state">Enable or disable the Secondary Gain Settings controls</param>
  Private Sub EnableSecondaryGainSettingsByControl(ByVal state As Boolean) Implements Screens.IGainScreen.EnableSecondaryGainSettingsByControl
    uiAvrFcrKp2.Enabled = state
    uiAvrFcrKi2.Enabled = state
    uiAvrFcrKd2.Enabled = state
    btnCalcPID2.Enabled = state
  End Sub

  ''' <summary>
  ''' Gets the Primary Combo box for pre settings
  ''' </summary>
  ''' <returns>The combo box list</returns>
  Private Function GetPrimaryCboPIDPreSettings() As ComboBox Implements Screens.IGainScreen.GetPrimaryCboPIDPreSettings
    ' Returns the form's own control rather than a copy, so callers can read or change its items
    ' and selection directly.
    Return cboPIDPreSettings
  End Function

  ''' <summary>
  ''' Gets the Secondary Combo box for pre settings
  ''' </summary>
  ''' <returns>The combo box list</returns>
  Private Function GetSecondaryCboPIDPreSettings() As ComboBox Implements Screens.IGainScreen.GetSecondaryCboPIDPreSettings
    Return cboPIDPreSettings2
  End Function

  ''' <summary>
  ''' Enables or turns off the ability to change controls on the GainForm
  ''' </summary>
  ''' <param name="state">"true" or "false" using a boolean type variable</param>
  Public Sub EnableProblematicControls(ByVal state As Boolean)

    ' A new RefreshMethods instance is created on each call and used only inside the loop.
    Dim ctrl As Control
    Dim rm As New RefreshMethods

    ' Only direct children of TabPageFCRGainPrimary are visited; controls nested in containers on
    ' that page are not reached. Each control is enabled or disabled first and then passed to
    ' HandleControl, so HandleControl sees the new Enabled state.
    For Each ctrl In TabPageFCRGainPrimary.Controls
      ctrl.Enabled = state
      rm.HandleControl(ctrl)
    Next

  End Sub

#End Region

  Private Sub GainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    Try
      Icon = ResourceUtilities.GetEmbeddedIcon("BaslerIcon_2013.ico")
      ' Event handlers and tooltips are set up before the refresh task exists, so the controls are
      ' fully wired when the first refresh runs.
      AppUtils.Control.InitEventHandlers(tabMain.TabPages, Nothing)
      AppUtils.Control.CreateToolTips(ToolTip, tabMain, Nothing)

      ' The task receives this form, every tab page, and an interval of 250.
      _RefreshThread = New RefreshTask(Me, tabMain.TabPages, 250)

      ' The thread is named and its priority lowered before Start, so these settings are in place
      ' when it begins running.
      _RefreshThread.Thread.Name = _THREAD_NAME
      _RefreshThread.Thread.Priority = _THREAD_PRIORITY

      _RefreshThread.Start()

    Catch ex As Exception
      AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & ControlChars.CrLf & ex.StackTrace, "")
    End Try

  End Sub

  Private Sub GainForm_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing
    Try
      ' Kept inside Try so a failing Stop, including one on a task that was never created, is
      ' logged rather than stopping the form from closing.
      _RefreshThread.Stop()
    Catch ex As Exception
      AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & ControlChars.CrLf & ex.StackTrace, "")
    End Try

  End Sub

#Region " Enable/Disable Form Controls by Criteria "

  ''' <summary>
  ''' Disables five controls that ReInitControlsByCC turns back on.
  ''' </summary>
  Public Sub InitControlsByCC()
    TextBox1.Enabled = False
    TextBox2.Enabled = False
    Label33.Enabled = False
    Label11.Enabled = False
    LinkLabel13.Enabled = False
  End Sub
  ''' <summary>
  ''' Re-enables the five controls switched off by InitControlsByCC. It also enables the five uiFvr
  ''' inputs, which InitControlsByCC does not change, so the two methods are not exact opposites.
  ''' </summary>
  Public Sub ReInitControlsByCC()
    TextBox1.Enabled = True
    TextBox2.Enabled = True
    Label33.Enabled = True
    Label11.Enabled = True
    LinkLabel13.Enabled = True
    uiFvrKd1.Enabled = True
    uiFvrKg1.Enabled = True
    uiFvrKi1.Enabled = True
    uiFvrKp1.Enabled = True
    uiFvrTd1.Enabled = True

  End Sub
#End Region

#Region " Regluator Gain Y/N Events "

#Region "Gain Y/N - Control Criteria Events"

  ''' <summary>
  ''' Mirror of DisableControlsCC7: the same five controls, turned on.
  ''' </summary>
  Public Sub EnableControlsCC7()
    LinkLabel14.Enabled = True
    Label34.Enabled = True
    Label35.Enabled = True
    txtVARLkg.Enabled = True
    txtVARLki.Enabled = True

  End Sub
  Public Sub DisableControlsCC7()
    LinkLabel14.Enabled = False
    Label34.Enabled = False
    Label35.Enabled = False
    txtVARLkg.Enabled = False
    txtVARLki.Enabled = False

  End Sub
#End Region

#End Region

  ''' <summary>
  ''' Raised by the refresh task. The message is written to the application log unchanged, with an
  ''' empty second argument.
  ''' </summary>
  Private Sub UpdateLog_Handler(ByVal Message As String) Handles _RefreshThread.UpdateLog
    AppUtils.FileIO.UpdateLog(Message, "")
  End Sub

  ''' <summary>
  ''' Handler for updating the test screen
  ''' </summary>
  Private Sub UpdateTestWindow_Handler(ByVal [Message] As String) Handles _RefreshThread.UpdateTestWindow
    ' Forwards the refresh task's message to the test window, again with an empty second argument.
    AppTest.UpdateTestWindow(Message, "")
  End Sub

  Private Sub btnCalcPID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCalcPID.Click
    ' The group and the five numeric arguments are passed to PIDCalculator as they are. The
    ' secondary button uses a different set of numbers with the same layout.
    Dim frm As New PIDCalculator(PIDCalculator.SettingsGroup.Primary, 27, 28, 29, 48, 35)

    frm.Text = frm.Text & MLString.ml_string(1367, " - Primary Settings Group")
    ' ShowDialog blocks until the calculator closes, so the check below runs only after the dialog
    ' is dismissed.
    frm.ShowDialog(Me)

    ' The refresh task is unpaused only when there is no connection; when connected, its pause
    ' state is left as the dialog left it.
    If Not AppUtils.Comm.IsConnected Then RefreshThreadPauseTask = False
  End Sub

  Private Sub btnCalcPID2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCalcPID2.Click
    Dim frm As New PIDCalculator(PIDCalculator.SettingsGroup.Secondary, 127, 128, 129, 131, 130)

    frm.Text = frm.Text & MLString.ml_string(1368, " - Secondary Settings Group")
    frm.ShowDialog(Me)

    ' Same rule as for the primary calculator: unpause only when not connected.
    If Not AppUtils.Comm.IsConnected Then RefreshThreadPauseTask = False
  End Sub

  Private Sub Label8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label8.Click

  End Sub

  Private Sub Label5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label5.Click

  End Sub

  Private Sub LinkLabel10_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel10.LinkClicked

  End Sub

  ''' <summary>
  ''' Changes the form texts based on the selected language
  ''' </summary>
  Private Sub ml_UpdateControls()
    ' Each text comes from MLString.ml_string, called with a numeric id and an English default.
    ' Statement order does not matter because every line writes a separate property or item index.
    Me.Text = MLString.ml_string(842, "Gain Settings")
    ToolTip.SetToolTip(Me, MLString.ml_string(843, "Gain Settings"))
    btnCalcPID.Text = MLString.ml_string(844, "PID Calculator")
    btnCalcPID2.Text = MLString.ml_string(845, "PID Calculator")
    ' Both combo boxes must already hold at least 21 items (indexes 0 to 20), or assigning an item
    ' by index throws ArgumentOutOfRangeException. For example, an 18-item list would fail at
    ' index 18.
    cboPIDPreSettings.Items(0) = MLString.ml_string(2008, "1")
    cboPIDPreSettings.Items(1) = MLString.ml_string(2009, "2")
    cboPIDPreSettings.Items(10) = MLString.ml_string(2018, "11")
    cboPIDPreSettings.Items(11) = MLString.ml_string(2019, "12")
    cboPIDPreSettings.Items(12) = MLString.ml_string(2020, "13")
    cboPIDPreSettings.Items(13) = MLString.ml_string(2021, "14")
    cboPIDPreSettings.Items(14) = MLString.ml_string(2022, "15")
    ' Index 15 uses id 1971 rather than the next id in the 2008 to 2026 run, so changing one of
    ' these ids affects only that entry.
    cboPIDPreSettings.Items(15) = MLString.ml_string(1971, "16")
    cboPIDPreSettings.Items(16) = MLString.ml_string(2023, "17")
    cboPIDPreSettings.Items(17) = MLString.ml_string(2024, "18")
    cboPIDPreSettings.Items(18) = MLString.ml_string(2025, "19")
    cboPIDPreSettings.Items(19) = MLString.ml_string(2026, "20")
    cboPIDPreSettings.Items(2) = MLString.ml_string(2010, "3")
    ' Index 20 is the last entry, "Custom", after the twenty numbered pre-settings.
    cboPIDPreSettings.Items(20) = MLString.ml_string(1616, "Custom")
    cboPIDPreSettings.Items(3) = MLString.ml_string(2011, "4")
    cboPIDPreSettings.Items(4) = MLString.ml_string(2012, "5")
    cboPIDPreSettings.Items(5) = MLString.ml_string(2013, "6")
    cboPIDPreSettings.Items(6) = MLString.ml_string(2014, "7")
    cboPIDPreSettings.Items(7) = MLString.ml_string(2015, "8")
    cboPIDPreSettings.Items(8) = MLString.ml_string(2016, "9")
    cboPIDPreSettings.Items(9) = MLString.ml_string(2017, "10")
    ' The secondary combo box gets the same ids and defaults in the same index positions as the
    ' primary one, so the two lists stay aligned.
    cboPIDPreSettings2.Items(0) = MLString.ml_string(2008, "1")
    cboPIDPreSettings2.Items(1) = MLString.ml_string(2009, "2")
    cboPIDPreSettings2.Items(10) = MLString.ml_string(2018, "11")
    cboPIDPreSettings2.Items(11) = MLString.ml_string(2019, "12")
    cboPIDPreSettings2.Items(12) = MLString.ml_string(2020, "13")
    cboPIDPreSettings2.Items(13) = MLString.ml_string(2021, "14")
    cboPIDPreSettings2.Items(14) = MLString.ml_string(2022, "15")
    cboPIDPreSettings2.Items(15) = MLString.ml_string(1971, "16")
    cboPIDPreSettings2.Items(16) = MLString.ml_string(2023, "17")
    cboPIDPreSettings2.Items(17) = MLString.ml_string(2024, "18")
    cboPIDPreSettings2.Items(18) = MLString.ml_string(2025, "19")
    cboPIDPreSettings2.Items(19) = MLString.ml_string(2026, "20")
    cboPIDPreSettings2.Items(2) = MLString.ml_string(2010, "3")
    cboPIDPreSettings2.Items(20) = MLString.ml_string(1616, "Custom")
    cboPIDPreSettings2.Items(3) = MLString.ml_string(2011, "4")
    cboPIDPreSettings2.Items(4) = MLString.ml_string(2012, "5")
    cboPIDPreSettings2.Items(5) = MLString.ml_string(2013, "6")
    cboPIDPreSettings2.Items(6) = MLString.ml_string(2014, "7")
    cboPIDPreSettings2.Items(7) = MLString.ml_string(2015, "8")
    cboPIDPreSettings2.Items(8) = MLString.ml_string(2016, "9")
    cboPIDPreSettings2.Items(9) = MLString.ml_string(2017, "10")
    Label1.Text = MLString.ml_string(846, "Ki - Integral Gain")
    Label10.Text = MLString.ml_string(139, "Primary Gain Option")
    Label12.Text = MLString.ml_string(847, "AVR/FCR")
    Label13.Text = MLString.ml_string(848, "Kg - Loop Gain")
    Label14.Text = MLString.ml_string(849, "Ki - Integral Gain")
    Label15.Text = MLString.ml_string(850, "Kg - Loop Gain")
    Label16.Text = MLString.ml_string(851, "Ki - Integral Gain")
    Label17.Text = MLString.ml_string(852, "Kg - Loop Gain")
    Label18.Text = MLString.ml_string(853, "Ki - Integral Gain")
    Label19.Text = MLString.ml_string(854, "Kg - Loop Gain")
    Label2.Text = MLString.ml_string(855, "Kd - Derivative Gain")
    Label20.Text = MLString.ml_string(856, "Ki - Integral Gain")
    Label21.Text = MLString.ml_string(857, "Kg - Loop Gain")
    Label22.Text = MLString.ml_string(858, "Ki - Integral Gain")
    Label23.Text = MLString.ml_string(859, "Kg - Loop Gain")
    Label24.Text = MLString.ml_string(150, "Secondary Gain Option")
    Label3.Text = MLString.ml_string(860, "Td - AVR Derivative Time Constant")
    Label4.Text = MLString.ml_string(864, "Kg - AVR Loop Gain")
    Label49.Text = MLString.ml_string(865, "AVR/FCR")
    Label5.Text = MLString.ml_string(142, "Kg - AVR Loop Gain")
    Label6.Text = MLString.ml_string(143, "Td - AVR Derivative Time Constant")
    Label7.Text = MLString.ml_string(866, "Kd - Derivative Gain")
    Label8.Text = MLString.ml_string(867, "Ki - Integral Gain")
    Label9.Text = MLString.ml_string(868, "Kp - Proportional Gain")
    lblPTSecondary.Text = MLString.ml_string(869, "Kp - Proportional Gain")
    LinkLabel1.Text = MLString.ml_string(147, "Primary AVR/FCR Gains")
    LinkLabel10.Text = MLString.ml_string(870, "PID Pre-Settings")
    LinkLabel11.Text = MLString.ml_string(140, "PID Pre-Settings")
    LinkLabel2.Text = MLString.ml_string(151, "Secondary AVR/FCR Gains")
    LinkLabel4.Text = MLString.ml_string(871, "VAR")
    LinkLabel5.Text = MLString.ml_string(872, "PF")
    LinkLabel6.Text = MLString.ml_string(873, "SCL")
    LinkLabel7.Text = MLString.ml_string(874, "OEL")
    LinkLabel8.Text = MLString.ml_string(875, "UEL")
    LinkLabel9.Text = MLString.ml_string(876, "Voltage Matching")
    tabAVR_FCR.Text = MLString.ml_string(134, "AVR/FCR Gain")
    tabOther.Text = MLString.ml_string(152, "Other Gain")
    tabPrimary.Text = MLString.ml_string(877, "Primary")
    tabSecondary.Text = MLString.ml_string(878, "Secondary")

  End Sub

  Private Sub Label32_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label32.Click

  End Sub

  Private Sub tabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabMain.SelectedIndexChanged

  End Sub

  Private Sub cboPIDPreSettings_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPIDPreSettings.SelectedIndexChanged

  End Sub

  Private Sub TabPageFVRGainPrimary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPageFVRGainPrimary.Click

  End Sub

  Private Sub uifvrkd1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiFvrKd1.TextChanged

  End Sub

  Private Sub uiFvrKi1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiFvrKi1.TextChanged

  End Sub

  ''' <summary>
  ''' Selecting fires before the tab changes, so setting Cancel keeps the user on the current tab
  ''' for as long as AppUtils.Control.InvalidData reports invalid input.
  ''' </summary>
  Private Sub tabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles tabMain.Selecting

    If AppUtils.Control.InvalidData Then e.Cancel = True


  End Sub
End Class

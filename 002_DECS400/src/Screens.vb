' Registers the application's MDI child forms in a keyed collection, each keyed by the form's
' Name, which is stored in ScnName at the position given by the Index enum. InitScreens fills the
' names and the collection and makes GNS the active gain screen, so it must run before the other
' methods, which look forms up by those keys. InitScreensByCC reads a compatibility number from
' the connected device's firmware setting. Below the thresholds 3, 4, 8 and 9 it swaps in an older
' gain form, removes tab pages, disables menu items and has forms adjust their controls.
' ReinitializeScreens uses the stored number to re-add those tabs and re-enable those controls
' under the same thresholds.
Imports CalnoVex
Imports ZedGraph
Imports DECSLogic.DECSLogic


'///////////////////////////////////////////////////////////
'// SCREENS OBJECT
'//       DECS400 screens are declared here.
'//       Any new screen is to be declared HERE.
'///////////////////////////////////////////////////////////
Public Class Screens

  ''' <summary>
  ''' Lets callers reach whichever gain form is current, GainForm or GainFormPreCC3, through
  ''' ActiveGainScreen without knowing its concrete type.
  ''' </summary>
  Public Interface IGainScreen

    Sub EnableGainSettingsByFieldType(ByVal state As Boolean)
    Sub EnablePrimaryGainSettingsByControl(ByVal state As Boolean)
    Sub EnableSecondaryGainSettingsByControl(ByVal state As Boolean)
    Function GetPrimaryCboPIDPreSettings() As ComboBox
    Function GetSecondaryCboPIDPreSettings() As ComboBox

  End Interface

  ''' <summary>
  ''' Values start at 1 and are used directly as positions in ScnName, so slot 0 only holds the
  ''' placeholder set in InitScreens.
  ''' </summary>
  Public Enum Index As Integer
    CFG = 1
    SETADJUST = 2
    GNS = 3
    LIMITERS = 4
    PRT = 5
    PSS = 6
    DATALOG = 7
    METER = 8
    RTM = 9

  End Enum

  Public ScnName(9) As String


  Public ActiveGainScreen As Screens.IGainScreen


  ''' <summary>
  ''' Forms keyed by their Name, so every lookup through ScnName depends on InitScreens having
  ''' stored the same strings used as keys here.
  ''' </summary>
  Public r As New Collection

  Private CFG As New SysConfigForm
  Private SetAdjust As New SettingsAdjustForm
  Private GNS As New GainForm
  Private Limiters As New LimiterForm
  Private Protection As New Protection
  Private PSS As New PssForm
  Private DataLog As New DataLogForm
  Private Meter As New MeterForm
  Private RTM As New RTMForm
  Private FCR As New RTMFreqResponseForm  'RTMFrequencyResponse

  ''' <summary>
  ''' A second SysConfigForm instance, separate from CFG; only CFG is added to r, while SysConfig
  ''' only receives the aux-input control calls.
  ''' </summary>
  Private SysConfig As New SysConfigForm
  Private StepRes As New RTMStepResponseForm
  Private TimeRes As New RTMTimeResponseForm
  Private DeviceConfig As New DeviceComConfig  'Device Configuration Screen

  Public PCTestForm As New PCTest

  Public MainMDI As MDIMainForm
  ''' <summary>
  ''' Left at its default of 0 when InitScreensByCC runs without a connection, in which case every
  ''' threshold test in ReinitializeScreens succeeds.
  ''' </summary>
  Private _screenCompatibility As Integer

  Public Sub InitScreensByCC()

    ' Created on every call, but it is only placed in r when the compatibility number is below 3.
    Dim pGainForm As GainFormPreCC3 = New GainFormPreCC3

    'get the firmware compatibility number
    If AppObjects.AppUtils.Comm.IsConnected Then

      ' Takes the fifth dot-separated field of the firmware setting's current value; a value whose
      ' fifth field is "7" gives 7. CInt fails when there are fewer than five fields or the field
      ' is not numeric.
      Dim parse As String() = AppObjects.AppUtils.Settings.Item("FIRMWARE").Item("2").Current.Split(".")
      _screenCompatibility = CInt(parse(4))

      'swap the gain screen if necessary
      If _screenCompatibility < 3 Then
        Dim tmpGNS As GainForm = CType(r.Item(ScnName(Index.GNS)), GainForm)
        tmpGNS.Visible = False
        ' Removing by key and re-adding under the same key keeps lookups by ScnName(Index.GNS)
        ' working, although the form moves to the end of the collection.
        r.Remove(ScnName(Index.GNS)) 'this actually calls the gain screen dispose sub
        r.Add(pGainForm, ScnName(Index.GNS))
        ' Parenting to the main MDI window makes the replacement gain form open inside it like the
        ' other screens.
        pGainForm.MdiParent = CType(AppObjects.AppScreens.MainMDI, System.Windows.Forms.Form)
        ActiveGainScreen = pGainForm
      End If


      ' The GNS field still refers to the original GainForm after the swap above, so the tab and
      ' control changes in this block act on that hidden form.
      If _screenCompatibility < 4 Then
        'disable scopewizard (so disable fvr tab)
        GNS.tabMain.TabPages.Remove(GNS.tabFVR)
        ' Resetting the selection after removing a page leaves the control showing its first
        ' remaining tab.
        GNS.tabMain.SelectedIndex = 0
        'disable PSS Configure Tab
        PSS.tabMain.TabPages.Remove(PSS.tabConfigure)
        PSS.tabMain.SelectedIndex = 0
        'disable the COMM menu
        MainMDI.mnuCOMMEthernetConfigure.Enabled = False
        MainMDI.mnuCOMMNTPSettings.Enabled = False

        Limiters.InitControls()
        SetAdjust.InitConrolsByCC()
        FCR.initFCRcontrols()
        SysConfig.InitAuxInputControls()
        GNS.InitControlsByCC()
        Meter.InitControlsByCC()
        DataLog.InitControlsByCC()
        StepRes.InitControlsByCC()
        TimeRes.InitControlsByCC()
        Protection.InitControlsByCC()
        DeviceConfig.InitControlsByCC()
        PSS.InitControlsByCC()

        'refresh the screens
        RefreshScreen(Index.LIMITERS) 'Limiters
        RefreshScreen(Index.SETADJUST) 'SetAdjust
        RefreshScreen(Index.PSS) 'PSS

      End If

      If _screenCompatibility < 3 Then
        CFG.tabMain.TabPages.Remove(CFG.tabTransBoost)
        CFG.tabMain.SelectedIndex = 0
      End If

      ' The tests are independent, so a compatibility number of 2 runs every block: below 3, 4, 8
      ' and 9.
      If _screenCompatibility < 8 Then
        SetAdjust.DisableControlsCC7()
        PSS.TabControl4.TabPages.Remove(PSS.tabPSSROC)
        PSS.tabMain.SelectedIndex = 0
        'nullify VAR Limiter tab
        Limiters.DisableControlsCC7()
        Limiters.tabMain.TabPages.Remove(Limiters.tabVAR)
        Limiters.tabMain.SelectedIndex = 0
        CFG.DisableControlsCC7()
        GNS.DisableControlsCC7()
        Meter.DisableControlsCC7()
        RTM.DisableControlsCC7()
        DataLog.DisableControlsCC7()
      End If


      If _screenCompatibility < 9 Then
        PSS.InitControlsCC9()
      End If
    End If

  End Sub

  Public Sub ReinitializeScreens()

    If _screenCompatibility < 3 Then
      'remove extra gain screen
      For Each o As Object In r
        r.Remove(1)
      Next
      'reinitialize and activate CFG and GNS
      InitScreens()
      ' InitScreensByCC hid this form when it swapped in the older gain screen, so it is shown
      ' again here.
      GNS.Visible = True
      GNS.RefreshThreadPauseTask = False
      GNS.EnableProblematicControls(True)
      CFG.EnableProblematicControls(True)
      If Not CFG.tabMain.TabPages.Contains(CFG.tabTransBoost) Then
        CFG.tabMain.TabPages.Add(CFG.tabTransBoost)
      End If
      CFG.tabMain.SelectedIndex = 0
      CFG.BringToFront()
    End If

    If _screenCompatibility < 4 Then

      If Not GNS.tabMain.TabPages.Contains(GNS.tabFVR) Then
        ' The Contains checks keep repeated calls from adding a tab twice; the insert positions
        ' put each restored tab back at a fixed place in its control.
        GNS.tabMain.TabPages.Insert(2, GNS.tabFVR)
      End If
      GNS.tabMain.SelectedIndex = 0
      CFG.BringToFront()
      If Not PSS.tabMain.TabPages.Contains(PSS.tabConfigure) Then
        PSS.tabMain.TabPages.Insert(0, PSS.tabConfigure)
      End If
      PSS.tabMain.SelectedIndex = 0
      If Not SetAdjust.tabMain.TabPages.Contains(SetAdjust.tabAVR_FCR) Then
        SetAdjust.tabMain.TabPages.Insert(0, SetAdjust.tabAVR_FCR)
      End If
      SetAdjust.tabMain.SelectedIndex = 0

      Limiters.reInitControls()
      SetAdjust.reInitControlsByCC()
      FCR.reinitFCRcontrols()
      SysConfig.reInitAuxInputControls()
      GNS.ReInitControlsByCC()
      Meter.ReInitControlsByCC()
      StepRes.ReinitControlsByCC()
      TimeRes.ReInitControlsByCC()
      DataLog.ReInitControlsByCC()
      Protection.ReInitControlsByCC()
      DeviceConfig.ReInitControlsByCC()
      PSS.ReInitControlsByCC()

      ' Also called again in the block below, because any number under 4 is also under 8.
      SetAdjust.EnableControlsCC7()

      CFG.BringToFront()
    End If

    If _screenCompatibility < 8 Then

      SetAdjust.EnableControlsCC7()
      If Not PSS.TabControl4.TabPages.Contains(PSS.tabPSSROC) Then
        PSS.TabControl4.TabPages.Insert(1, PSS.tabPSSROC)
        PSS.tabMain.SelectedIndex = 0
      End If

      If Not Limiters.tabMain.TabPages.Contains(Limiters.tabVAR) Then
        Limiters.tabMain.TabPages.Insert(5, Limiters.tabVAR)
        Limiters.tabMain.SelectedIndex = 0
      End If
      Limiters.EnableControlsCC7()
      CFG.EnableControlsCC7()
      GNS.EnableControlsCC7()
      Meter.EnableControlsCC7()
      RTM.EnableControlsCC7()
      DataLog.EnableControlsCC7()
      CFG.BringToFront()
    End If

    If _screenCompatibility < 9 Then
      PSS.ReInitControlsCC9()
      CFG.BringToFront()
    End If

  End Sub

  Public Sub InitScreens()

    ScnName(0) = "<<NULL>>"
    ScnName(Index.CFG) = CFG.Name
    ScnName(Index.SETADJUST) = SetAdjust.Name
    ScnName(Index.GNS) = GNS.Name
    ScnName(Index.LIMITERS) = Limiters.Name
    ScnName(Index.PRT) = Protection.Name
    ScnName(Index.PSS) = PSS.Name
    ScnName(Index.DATALOG) = DataLog.Name
    ScnName(Index.METER) = Meter.Name
    ScnName(Index.RTM) = RTM.Name

    r.Add(CFG, ScnName(Index.CFG))
    r.Add(SetAdjust, ScnName(Index.SETADJUST))
    r.Add(GNS, ScnName(Index.GNS))
    r.Add(Limiters, ScnName(Index.LIMITERS))
    r.Add(Protection, ScnName(Index.PRT))
    r.Add(PSS, ScnName(Index.PSS))
    r.Add(DataLog, ScnName(Index.DATALOG))
    r.Add(Meter, ScnName(Index.METER))
    r.Add(RTM, ScnName(Index.RTM))

    'set the active gain screen
    ActiveGainScreen = GNS

  End Sub

  ''' <summary>
  ''' Looks up a registered form by index and clears its RefreshThreadPauseTask through late
  ''' binding. A form without that member raises MissingMemberException, which is ignored. Other
  ''' failures, such as index 0, whose "&lt;&lt;NULL&gt;&gt;" key is never added to r, are written
  ''' to the log with their stack trace.
  ''' </summary>
  Public Sub RefreshScreen(ByVal screenIndex As Integer)

    Try
      CType(r(ScnName(screenIndex)), Object).RefreshThreadPauseTask = False
    Catch e1 As MissingMemberException
    Catch ex As Exception
      AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace, "")
    End Try

  End Sub

End Class

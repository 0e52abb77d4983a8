' Connects the MDI main window's menus, toolbar buttons and explorer tree to file, communication,
' tool and window actions. The explorer tree is built from the screen list in
' AppObjects.AppScreens.r. Selecting a tree node or a tagged screen button reaches
' DisplayScreenByName, which finds the screen form and, for a tab node, the tab index. OpenFile
' raises both metering flags, reads a settings file, pushes it to a connected device and refreshes
' the screens, and its Finally block lowers the flags again. The handlers share _screenPath,
' _currentFileName, _logicCmdFlag and the _print helper.
Option Explicit On

Imports Communications

Partial Public Class MDIMainForm
  Inherits Form

#Region "Main Menu"

#Region "Main Menu > File"

  ''' <summary>
  ''' User config settings are saved before Close is called, so they are written before the main
  ''' window starts closing.
  ''' </summary>
  Private Sub mnuFileExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFileExit.Click
    AppObjects.AppUtils.UserConfigSettings.SaveSettings()
    Close()
  End Sub

  ''' <summary>
  ''' Form.Validate returns False when the focused control fails validation, and this handler then
  ''' stops without printing; this is the same preview path as the explorer's print button.
  ''' </summary>
  Private Sub mnuPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPrint.Click

    If Not Me.Validate Then Exit Sub

    PrintPreviewSettings()

  End Sub

  Private Sub mnuPrintToFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPrintToFile.Click

    If Not Me.Validate Then Exit Sub

    PrintSettingsToFile()

  End Sub

  ''' <summary>
  ''' Quick save passes False, so SaveFile reuses _currentFileName; Save As below passes True and
  ''' always asks for a new name.
  ''' </summary>
  Private Sub mnuFileSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFileSave.Click

    If Not Me.Validate Then Exit Sub

    SaveFile(False)

  End Sub

  Private Sub mnuFileSaveAs_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFileSaveAs.Click

    If Not Me.Validate Then Exit Sub

    SaveFile(True)

  End Sub

  ''' <summary>
  ''' Opens a text file only for viewing through FileIO; settings files are loaded by OpenFile
  ''' instead.
  ''' </summary>
  Private Sub mnuFileOpenViewing_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFileOpenViewing.Click

    If Not Me.Validate Then Exit Sub

    AppObjects.AppUtils.FileIO.OpenTextFile(Me)

  End Sub

  Private Sub mnuFileOpenSettings_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFileOpenSettings.Click

    If Not Me.Validate Then Exit Sub

    OpenFile()

  End Sub

  ''' <summary>
  ''' WinForms does not dispose a form shown with ShowDialog when it closes, so the dialog is
  ''' disposed explicitly afterwards.
  ''' </summary>
  Private Sub mnuFileOpenDefaultScheme_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFileOpenDefaultScheme.Click

    Dim dialog As New LogicDefaults
    If Not Me.Validate Then Exit Sub

    dialog.ShowDialog(Me)
    dialog.Dispose()

  End Sub

#End Region

#Region "Main Menu > View"

  ''' <summary>
  ''' The window state is left alone while minimized, so this item never restores a minimized
  ''' window; exceptions go to the log with their stack trace.
  ''' </summary>
  Private Sub mnuViewNormal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewNormal.Click

    Try
      If Me.WindowState <> FormWindowState.Minimized Then
        Me.WindowState = FormWindowState.Normal
      End If
    Catch ex As Exception
      AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
    End Try

  End Sub

  Private Sub mnuViewMaximized_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewMaximized.Click

    Try
      If Me.WindowState <> FormWindowState.Minimized Then
        Me.WindowState = FormWindowState.Maximized
      End If
    Catch ex As Exception
      AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
    End Try

  End Sub

  ''' <summary>
  ''' The status bar's visibility and the menu check mark are flipped together, so after each click
  ''' Checked matches staStatus.Visible.
  ''' </summary>
  Private Sub mnuViewStatusBar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuViewStatusBar.Click

    If mnuViewStatusBar.Checked Then
      staStatus.Visible = False
      mnuViewStatusBar.Checked = False
    Else
      staStatus.Visible = True
      mnuViewStatusBar.Checked = True
    End If
    AppObjects.AppUtils.FileIO.UpdateLog("frmMainMDI.mnuViewStatusBar.Click")

  End Sub

  ''' <summary>
  ''' The check mark decides the action; HideExplorer and ShowExplorer set the check mark
  ''' themselves.
  ''' </summary>
  Private Sub mnuViewExplorerBar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuViewExplorerBar.Click

    If mnuViewExplorerBar.Checked Then
      HideExplorer()
    Else
      ShowExplorer()
    End If

  End Sub

  ''' <summary>
  ''' As with the explorer bar, the current check mark decides whether the message panel is hidden
  ''' or shown.
  ''' </summary>
  Private Sub mnuViewMessWin_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuViewMessWin.Click

    If mnuViewMessWin.Checked Then
      HidePanelOther()
    Else
      ShowPanelOther()
    End If

  End Sub

#End Region

#Region "Main Menu > Communication"

  Private Sub mnuCOMM_Connect_Com0_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCOMM_Connect_Com0.Click

    'Prep Com Port Setup Form
    Dim form As New CommConfigure
    ' The configuration dialog is centred on the main window and disposed after it closes; setting
    ' the variable to Nothing only drops the local reference.
    form.StartPosition = FormStartPosition.CenterParent
    form.ShowDialog(Me)
    form.Dispose()
    form = Nothing

  End Sub

  Private Sub mnuCOMM_Configure_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCOMM_Configure.Click

    'Prep Com Port Setup Form
    Dim form As New DeviceComConfig
    form.ShowDialog(Me)
    form.Dispose()
    form = Nothing

  End Sub

  Private Sub mnuCOMM_Close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCOMM_Close.Click

    ' Disconnects the current link through the shared Comm object, whatever connection method is
    ' in use.
    AppObjects.AppUtils.Comm.Disconnect()

  End Sub

  Private Sub mnuCOMMChangePassword_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCOMMChangePassword.Click

    Dim form As New ChangePasswordForm
    ' Show is modeless, so this handler returns at once and the password form stays open on its
    ' own; clearing the local variable does not close it.
    form.Show()
    form = Nothing

  End Sub

  Private Sub mnuCommConnectModem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCommConnectModem.Click

    ' The modem connection uses the serial port name from the current comm settings and the rate
    ' passed as the string "9600"; the second argument is empty.
    AppObjects.AppUtils.Comm.Connect(ICommunicationPort.ConnectionMethod.Modem, "", AppObjects.AppUtils.Comm.CommSettings.PortName, "9600")

  End Sub

  Private Sub mnuCommConnectEthernet_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCommConnectEthernet.Click

    'Prep Ethernet Setup Form
    Dim form As New CommEthernet
    ' The Ethernet dialog is shown modally and only its local reference is cleared afterwards.
    form.ShowDialog(Me)
    form = Nothing

  End Sub

  Private Sub mnuTimePrioritySetup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCOMMNTPSettings.Click

    Try

      Dim form As New NTPSettings
      form.ShowDialog(Me)
      form = Nothing

    Catch ex As Exception

    End Try

  End Sub

  Private Sub mnuEthernetConfigure_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCOMMEthernetConfigure.Click

    'Prep Ethernet Setup Form
    Dim form As New EthernetConfigure
    form.ShowDialog(Me)
    form = Nothing

  End Sub

  Private Sub mnuCOMMNVRAMUpgrade_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCOMMNVRAMUpgrade.Click

    ' The NVRAM upgrade runs only over a serial link; while EthernetFlag is set the user is warned
    ' and nothing else happens.
    If AppObjects.AppUtils.CommEthernet.EthernetFlag Then
      MessageBox.Show("RS-232 serial connection is required to perform the NVRAM upgrade.", "Serial connection required", MessageBoxButtons.OK, MessageBoxIcon.Warning)
      Exit Sub
    End If

    'Prep EEPROM upgrade Form
    Dim form As New NVRAMUpgrade
    form.ShowDialog(Me)
    form.Dispose()
    ' Clearing the My.Forms default instance makes the next access to My.Forms.NVRAMUpgrade create
    ' a new form.
    My.Forms.NVRAMUpgrade = Nothing


  End Sub

#End Region

#Region "Main Menu > Tools"

  Private Sub mnuToolsSOE_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuToolsSOE.Click

    ' Opens the sequence-of-events viewer with the main window as owner.
    AppObjects.AppUtils.SeqOfEvents.View(Me)

  End Sub

  Private Sub mnuToolsEventLogClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuToolsEventLogClear.Click

    'If using a modem com link then alert user that this operation is not available
    If AppObjects.AppUtils.Comm.ModemConnection Then
      ' Over a modem link the device is treated as read-only, so clearing the log is refused;
      ' ml_string takes a numeric string id and fallback text.
      MsgBox(MLString.ml_string(1537, "Settings cannot be changed via Modem Connection."), MsgBoxStyle.Exclamation, MLString.ml_string(1539, "Read Only"))
      Exit Sub
    End If

    ' Only an explicit Yes clears the log; No and Cancel leave it unchanged.
    If MessageBox.Show(MLString.ml_string(1922, "Are you sure you want to clear the entire eventlog?"), MLString.ml_string(1923, "Clear All Logged Events?"), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = DialogResult.Yes Then
      AppObjects.AppUtils.FileIO.ClearLog()
    End If

  End Sub

  Private Sub mnuToolsFirmwareUpgrade_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuToolsFirmwareUpgrade.Click

    ' This tool is not offered; the user only sees the shared not-available string.
    MessageBox.Show(AppObjects.AppUtils.GetString(AppUtilities.VariousStrings.NOT_AVAILABLE))
    Exit Sub

  End Sub

  Private Sub mnuToolsDiagnostics_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuToolsDiagnostics.Click

    MessageBox.Show(AppObjects.AppUtils.GetString(AppUtilities.VariousStrings.NOT_AVAILABLE))
    Exit Sub

  End Sub

  Private Sub mnuToolsResetAlarms_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuToolsResetAlarms.Click

    ' Alarm reset goes through the Operating object with the main window as owner.
    AppObjects.AppUtils.Operating.Reset(Me)

  End Sub

  Private Sub mnuToolsDataLog_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuToolsDataLog.Click

    AppObjects.AppUtils.DataLog.View(Me)

  End Sub

  Private Sub mnuToolsTrending_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuToolsTrending.Click

    AppObjects.AppUtils.DataLog.ViewTrending()

  End Sub

  Private Sub mnuToolsDeviceRealTimeClock_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuToolsDeviceRealTimeClock.Click

    Dim dialog As New RealTimeClockSetupForm
    ' The two log entries bracket the modal dialog's lifetime, and the dialog is disposed before
    ' the second entry.
    AppObjects.AppUtils.FileIO.UpdateLog("Real-Time Clock Setup Thread Created.")
    dialog.ShowDialog(Me)
    dialog.Dispose()
    dialog = Nothing
    AppObjects.AppUtils.FileIO.UpdateLog("Real-Time Clock Setup Thread Destroyed.")

  End Sub

  Private Sub mnuToolsDeviceIDSetup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuToolsDeviceIDSetup.Click

    Dim dialog As New DeviceIDSetupForm
    AppObjects.AppUtils.FileIO.UpdateLog("Device ID Setup Thread Created.")
    dialog.ShowDialog(Me)
    dialog.Dispose()
    dialog = Nothing
    AppObjects.AppUtils.FileIO.UpdateLog("Device ID Setup Thread Destroyed.")

  End Sub

  Private Sub mnuToolsClearLogic_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuToolsClearLogic.Click

    'If using a modem com link then alert user that this operation is not available
    If AppObjects.AppUtils.Comm.ModemConnection Then
      ' The same modem read-only guard as clearing the event log applies before all logic is
      ' reset.
      MsgBox(MLString.ml_string(1537, "Settings cannot be changed via Modem Connection."), MsgBoxStyle.Exclamation, MLString.ml_string(1539, "Read Only"))
      Exit Sub
    End If

    ' ResetAllLogic is called with both of its flags set to True.
    AppObjects.AppUtils.Logic.ResetAllLogic(True, True)

  End Sub

  Private Sub MenuItem23_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFileConverter.Click

    ' The file converter is opened modelessly through its My.Forms default instance, so repeated
    ' clicks reuse one form until it is disposed.
    My.Forms.SettingsFileConverter.Show()

  End Sub

#End Region

#Region "Main Menu > Window"

  Private Sub mnuWin_Cascade_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuWin_Cascade.Click

    CascadeMyWindows()

  End Sub

  Private Sub mnuWin_ArrangeIcons_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuWin_ArrangeIcons.Click

    ArrangeMyWindowsIcons()

  End Sub

  Private Sub mnuWin_Maximize_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuWin_Maximize.Click

    ' Only the active MDI child is maximized; with no child open nothing happens.
    If Not ActiveMdiChild Is Nothing Then
      ActiveMdiChild.WindowState = FormWindowState.Maximized
    End If

  End Sub

  Private Sub mnuWin_Close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuWin_Close.Click

    If ActiveMdiChild IsNot Nothing Then
      ' The active child is hidden rather than closed, so its form object in AppScreens.r stays
      ' alive and BringScreenToFront can show it again.
      ActiveMdiChild.Visible = False
    End If

  End Sub

  Private Sub mnuWTHorizontal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuWTHorizontal.Click

    HorizontallyTileMyWindows()

  End Sub

  Private Sub mnuWTVertical_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuWTVertical.Click

    VerticallyTileMyWindows()

  End Sub

#End Region

#Region "Main Menu > Help"

  Private Sub mnuHelpAbout_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHelpAbout.Click

    Dim frm As New AboutForm
    frm.ShowDialog(Me)
    frm.Dispose()
    frm = Nothing

  End Sub

#End Region

#End Region 'Main Menu

#Region "Screen Controls"

#Region "Show/Hide Explorer View"

  ''' <summary>
  ''' The splitter and tree are hidden together and the menu check is cleared, which keeps
  ''' mnuViewExplorerBar_Click toggling correctly.
  ''' </summary>
  Private Sub HideExplorer()

    splExplorer.Visible = False
    trvExplorer.Visible = False
    mnuViewExplorerBar.Checked = False

    ' The hide is logged only when the main window is not in the Normal state.
    If Not Me.WindowState = FormWindowState.Normal Then
      AppObjects.AppUtils.FileIO.UpdateLog("frmMainMDI.HideExplorer")
    End If

  End Sub

  Private Sub ShowExplorer()

    splExplorer.Visible = True
    trvExplorer.Visible = True
    mnuViewExplorerBar.Checked = True
    AppObjects.AppUtils.FileIO.UpdateLog("frmMainMDI.ShowExplorer")

  End Sub

#End Region 'Show/Hide Explorer View

#Region "Main MDI Explorer Tree"
  ''' <summary>
  ''' Rebuilds the tree with one top-level node per screen in AppScreens.r, which is 1-based, so
  ''' screen i maps to node i - 1. Each screen node gets one child per tab page of the TabControls
  ''' directly on that form, in page order. For example, screen 1 with three tab pages becomes node
  ''' 0 with children at index 0, 1 and 2. BeginUpdate and EndUpdate keep the tree from repainting
  ''' during the rebuild.
  ''' </summary>
  Public Sub InitTreeView()
    Try

      Dim currentForm As Form

      Cursor.Current = Cursors.WaitCursor

      trvExplorer.BeginUpdate()
      trvExplorer.Nodes.Clear()
      For i As Integer = 1 To AppObjects.AppScreens.r.Count
        trvExplorer.Nodes.Add(New TreeNode(AppObjects.AppScreens.ScnName(i)))

        currentForm = AppObjects.AppScreens.r(AppObjects.AppScreens.ScnName(i))

        ' The typed For Each casts every control on the form to TabControl and throws on the first
        ' control of another type; this inner Try ends that form's scan and lets the loop go on to
        ' the next screen.
        Try
          'Iterate through all the tab pages in each form
          For Each currentTabControl As TabControl In currentForm.Controls
            For Each currentTabPage As TabPage In currentTabControl.TabPages
              trvExplorer.Nodes.Item(i - 1).Nodes.Add(New TreeNode(currentTabPage.Text))
            Next
          Next
        Catch ex As Exception
        End Try
      Next
      trvExplorer.EndUpdate()
      Cursor.Current = Cursors.Default
    Catch ex As Exception
      AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
    End Try

  End Sub

  ''' <summary>
  ''' Iterating from the last node down means a removal never shifts the indexes of nodes not yet
  ''' visited; every top-level node whose text matches is removed, duplicates included.
  ''' </summary>
  Public Sub RemoveTreeNode(ByVal screenName As String)
    Try

      Dim tnParent As TreeNode
      Cursor.Current = Cursors.WaitCursor

      trvExplorer.BeginUpdate()
      For i As Integer = Me.trvExplorer.Nodes.Count - 1 To 0 Step -1
        tnParent = Me.trvExplorer.Nodes(i)
        If tnParent.Text = screenName Then
          trvExplorer.Nodes.Remove(tnParent)
        End If
      Next
      trvExplorer.EndUpdate()
      Cursor.Current = Cursors.Default
    Catch ex As Exception
      AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
    End Try

  End Sub

  Private Sub trvExplorer_BeforeSelect(ByVal sender As Object, ByVal e As TreeViewCancelEventArgs) Handles trvExplorer.BeforeSelect
    Try

      ' A top-level node's FullPath equals its own Text, so equality marks a screen node.
      ' _screenPath must be set before DisplayScreenByName runs, because in child mode that method
      ' reads the path from the field and not from its arguments.
      If e.Node.FullPath = e.Node.Text Then

        'Parent Node
        _screenPath = e.Node.Text
        DisplayScreenByName(e.Node.Text)

      Else

        'Child Node
        _screenPath = e.Node.FullPath
        DisplayScreenByName(e.Node.Parent.Text, True)

      End If

    Catch ex As Exception
      AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
    End Try

  End Sub

  Private Sub trvExplorer_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles trvExplorer.LostFocus
    ' Selecting a node that is already selected raises no BeforeSelect; clearing the selection on
    ' focus loss lets the next click on the same node display its screen again.
    trvExplorer.SelectedNode = Nothing
  End Sub

  Private Sub mnuExpandAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuExpandAll.Click

    trvExplorer.ExpandAll()
    AppObjects.AppUtils.FileIO.UpdateLog("frmMainMDI.mnuExpandAll.Click")

  End Sub

  Private Sub mnuCollapseAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCollapseAll.Click

    trvExplorer.CollapseAll()
    AppObjects.AppUtils.FileIO.UpdateLog("frmMainMDI.mnuCollapseAll.Click")

  End Sub

  ''' <summary>
  ''' Returns the child node's position under the first parent whose text matches, which matches the
  ''' tab page index when the form has a single TabControl, because InitTreeView adds pages in
  ''' order. For example, with children "A", "B" and "C", asking for "B" returns 1. Exit For stops
  ''' after the first matching parent, and -1 is returned when parent or child is not found.
  ''' </summary>
  Private Function GetTabIndexFromSelectedTreeNode(ByVal parentNodeName As String, ByVal childNodeName As String) As Integer

    Dim childNode As TreeNode
    Dim parentNode As TreeNode

    For Each parentNode In trvExplorer.Nodes
      If parentNode.Text = parentNodeName Then
        For Each childNode In trvExplorer.Nodes.Item(parentNode.Index).Nodes
          If childNode.Text = childNodeName Then
            Return childNode.Index
          End If
        Next
        Exit For
      End If
    Next
    'The Parent or Child node was not found in the treeview
    Return -1

  End Function
#End Region 'Main MDI Explorer Tree

#Region "Main MDI Explorer Tree Buttons"

  Private Sub btnPrintPrev_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrintPrev.Click

    If Not Me.Validate Then Exit Sub

    PrintPreviewSettings()

  End Sub

  Private Sub btnPrintToText_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrintToText.Click

    If Not Me.Validate Then Exit Sub

    PrintSettingsToFile()

  End Sub

  Private Sub PrintSettingsToFile()

    If Not Me.Validate Then Exit Sub

    ' Lines are built from the current application settings by the shared print helper and written
    ' with a localized header.
    Dim lines() As String = _print.GetText(Me, AppObjects.AppUtils.Settings)
    Dim header As String = MLString.ml_string(1371, "Print Settings To File...")

    _print.PrintToFile(lines, header)

  End Sub

  Private Sub PrintPreviewSettings()

    If Not Me.Validate Then Exit Sub

    Dim lines() As String = _print.GetText(Me, AppObjects.AppUtils.Settings)
    Dim documentName As String = "DECS-400" & MLString.ml_string(1370, " Settings")
    Dim headerText As String = "DECS-400" & MLString.ml_string(1372, " Settings Print Preview")

    ' The wait cursor is set on the main window for the whole preview and reset to the default
    ' afterwards.
    AppObjects.AppScreens.MainMDI.Cursor = Cursors.WaitCursor
    _print.PrintPreview(Me, lines, documentName, headerText)
    AppObjects.AppScreens.MainMDI.Cursor = Cursors.Default

  End Sub

  ''' <summary>
  ''' Holds the settings file path that quick save writes to.
  ''' </summary>
  Public Property CurrentFileName() As String
    Get
      Return _currentFileName
    End Get
    Set(ByVal value As String)
      _currentFileName = value
    End Set
  End Property

  ''' <summary>
  ''' OpenFile sets this to True only while settings are being pushed to the device, and its Finally
  ''' block clears it again.
  ''' </summary>
  Public Property SendLogicCmdFlag() As Boolean
    Get
      Return _logicCmdFlag
    End Get
    Set(ByVal value As Boolean)
      _logicCmdFlag = value
    End Set
  End Property

  Private Sub btnOpen400File_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOpen400File.Click
    If Not Me.Validate Then Exit Sub
    OpenFile()
  End Sub

  Private Sub btnSave400File_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave400File.Click
    If Not Me.Validate Then Exit Sub
    SaveFile(False)
  End Sub


  ''' <summary>
  ''' fileName and displayFileName are passed straight to FileIO.OpenFile; the empty default file
  ''' name is left for FileIO to handle.
  ''' </summary>
  Public Sub OpenFile(Optional ByVal fileName As String = "", Optional ByVal displayFileName As Boolean = True)

    Dim settingsFile As AppSettingsFile

    Try
      Dim result As String = ""
      Dim message As String = ""
      Dim prompt As String

      ' A connected device in START mode must first be put in STOP mode, so the open is refused
      ' before any file is read.
      If AppObjects.AppUtils.Comm.IsConnected And AppObjects.AppUtils.Operating.UnitModeStatus = "START" Then
        MessageBox.Show(MLString.ml_string(1373, "Device is operating in START Mode!  ") & MLString.ml_string(1374, "You must put the device in STOP Mode in order to update the device with your Settings File."), MLString.ml_string(1373, "Device is operating in START Mode!  "), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Exit Sub
      End If

      prompt = MLString.ml_string(1376, "WARNING: Poor system performance or equipment damage may result from improper settings.  Do you want to Continue?")
      Dim response As MsgBoxResult
      ' The user must confirm the settings warning; answering No ends the method, which still runs
      ' the Finally block.
      response = MsgBox(prompt, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, MLString.ml_string(1378, "WARNING"))
      If response = MsgBoxResult.No Then
        Exit Sub
      End If

      ' The file object is given AppUtils.Settings as its settings. Both metering flags are raised
      ' before the read, and Finally lowers them again on every path.
      settingsFile = New AppSettingsFile(BuildInfo.GetPCVersion(Application.ProductVersion))
      settingsFile.Settings = AppObjects.AppUtils.Settings
      AppObjects.AppUtils.Comm.MeteringDisabled = True
      AppObjects.AppUtils.Comm.MasterStopMetering = True

      result = AppObjects.AppUtils.FileIO.OpenFile(Me, settingsFile, _SETTINGS_FILE_FILTER, fileName, displayFileName)

      AppObjects.AppUtils.FileIO.UpdateLog("Open Settings File ==> " & result)

      ' FileIO reports failure as text containing "RESULT NOT OK; "; InStr returns the match
      ' position, and any non-zero position counts as True.
      If InStr(result, "RESULT NOT OK; ") Then
        ' When the result contains the localized "Cancel" text, no error box is shown, so
        ' cancelling the file dialog ends quietly.
        If InStr(result, MLString.ml_string(15, "Cancel")) = 0 Then
          MessageBox.Show(MLString.ml_string(1381, "An error occurred when attempting to Open the file.") & vbCrLf & vbCrLf & MLString.ml_string(1379, "Results:  ") & result, MLString.ml_string(1380, "Open File ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
      Else

        Dim ver() As String
        Dim firmwareVer As String

        'Successful read
        If AppObjects.AppUtils.Comm.IsConnected Then

          ' SendLogicCmdFlag is True only while EditAllSettings sends all settings to the
          ' connected device.
          SendLogicCmdFlag = True

          AppObjects.AppUtils.Comm.EditAllSettings(Me)

          ' Item 2 of the FIRMWARE setting is split on dots, and the fifth field is converted with
          ' CInt; for example "a.b.c.d.6" gives 6, and the extra EDIT command is sent. A version
          ' with fewer than five fields throws here, and the Catch shows the open-error message.
          ver = AppObjects.AppUtils.Settings("FIRMWARE").Item(2).Current.Split("."c)
          firmwareVer = CInt(ver(4))
          If firmwareVer >= 6.0 Then
            AppObjects.AppUtils.Comm.SendCommandGetResponse("EDIT PLC 92000=0", message)
          End If
          SendLogicCmdFlag = False
        End If
        ' Online as offline: the recent files, the V/Hz fields and the screens show the opened file.
        DoStuffAfterOpening()
        ' The screens are refreshed with -1, then the limiters on the system configuration screen
        ' are set, then the UEL curve selection is handled, in that order after the file data is
        ' in place.
        AppObjects.AppUtils.RefreshScreen(-1)

        'Set limiters after reading file
        Dim form As SysConfigForm = CType(AppObjects.AppScreens.r(AppObjects.AppScreens.ScnName(Screens.Index.CFG)), SysConfigForm)
        form.LimiterSettings()

        AppObjects.AppUtils.Special.HandleUELCurveSelectionFromFileOrUpload()
      End If

    Catch ex As Exception
      AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
      MessageBox.Show(MLString.ml_string(1381, "An error occurred when attempting to Open the file.") & vbCrLf & vbCrLf & MLString.ml_string(1382, "Cause:  ") & ex.Message, MLString.ml_string(1380, "Open File ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
    Finally
      ' Exit Sub inside the Try still runs this block, so the START-mode exit and a No answer also
      ' lower MasterStopMetering; metering is turned back on only while a connection exists.
      settingsFile = Nothing
      SendLogicCmdFlag = False
      AppObjects.AppUtils.Comm.MasterStopMetering = False
      If AppObjects.AppUtils.Comm.IsConnected Then
        AppObjects.AppUtils.Comm.MeteringDisabled = False
      End If
    End Try

  End Sub

  ''' <summary>
  ''' With promptForFileName True, an empty name is passed and the user is always prompted.
  ''' Otherwise _currentFileName is used, and promptForQuickSave decides whether FileIO is told to
  ''' prompt. The default call SaveFile(False) therefore passes the current name with the prompt
  ''' flag True.
  ''' </summary>
  Public Sub SaveFile(Optional ByVal promptForFileName As Boolean = False, Optional ByVal promptForQuickSave As Boolean = True)

    Dim settingsFile As AppSettingsFile

    Try
      Dim fileFilter As String = _SETTINGS_FILE_FILTER
      ' In test mode the filter gains XML and text entries after the standard settings filter.
      If AppTest.TestMode Then fileFilter &= "|DECS400 XML Files (*.xml)|*.xml|DECS400 Text Files (*.txt)|*.txt"
      settingsFile = New AppSettingsFile(BuildInfo.GetPCVersion(Application.ProductVersion))
      settingsFile.Settings = AppObjects.AppUtils.Settings
      ' Unlike OpenFile, saving attaches the logic data as well as the settings, so both go into
      ' the file.
      settingsFile.Logic = AppObjects.AppUtils.Logic.LogicData

      Dim result As String = ""

      If promptForFileName Then
        result = AppObjects.AppUtils.FileIO.SaveFile(Me, settingsFile, fileFilter, "", True)
      Else
        If promptForQuickSave = True Then
          result = AppObjects.AppUtils.FileIO.SaveFile(Me, settingsFile, fileFilter, _currentFileName, True)
        Else
          result = AppObjects.AppUtils.FileIO.SaveFile(Me, settingsFile, fileFilter, _currentFileName)
        End If
      End If
      ' The result text from FileIO is logged; it is not checked for failure the way OpenFile
      ' checks its result.
      AppObjects.AppUtils.FileIO.UpdateLog(result)

    Catch ex As Exception
      AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
      MessageBox.Show(MLString.ml_string(1383, "An error occurred when attempting to Save the file.") & vbCrLf & vbCrLf & MLString.ml_string(1382, "Cause:  ") & ex.Message, MLString.ml_string(1384, "Save File ERROR"), MessageBoxButtons.OK, MessageBoxIcon.Error)
    Finally
      settingsFile = Nothing
    End Try

  End Sub

  ''' <summary>
  ''' The selected parameters of the level-triggered data log and of trending are both refreshed
  ''' from the current settings.
  ''' </summary>
  Private Sub DoStuffBeforeSaving()

    With AppObjects.AppUtils.DataLog.LevelTrig
      .UpdateSelectedParams(AppObjects.AppUtils.Settings)
    End With

    With AppObjects.AppUtils.DataLog.Trending
      .UpdateSelectedParams(AppObjects.AppUtils.Settings)
    End With

  End Sub

  Private Sub DoStuffAfterOpening()
    ' The comm follow-up runs first, then the recent-file menu and the corner frequency and V/Hz
    ' fields are updated from the loaded settings.
    AppObjects.AppUtils.Comm.DoStuffAfterReading()
    UpdateRecentFileMenuList()
    UpdateCornerFreqandVhzSettings()
  End Sub

  Private Sub SetWindowStateOptions(ByVal windowStateIsNormal As Boolean)

    ' Static locals remember whether the explorer and message panel were visible when the window
    ' last switched to Normal, so they can be restored later.
    Static wasExplorerVisible As Boolean
    Static wasMsgBarVisible As Boolean

    'Main Menu
    mnuViewNormal.Checked = windowStateIsNormal
    mnuViewMaximized.Checked = Not windowStateIsNormal
    mnuSeparator.Visible = Not windowStateIsNormal
    mnuViewStatusBar.Visible = Not windowStateIsNormal
    mnuViewExplorerBar.Visible = Not windowStateIsNormal
    mnuViewMessWin.Visible = Not windowStateIsNormal
    mnuWin_Cascade.Visible = Not windowStateIsNormal
    mnuWin_ArrangeIcons.Visible = Not windowStateIsNormal
    mnuWTile.Visible = Not windowStateIsNormal

    ' For example, with the explorer visible, switching to Normal stores True and hides it, and
    ' switching back to Maximized shows it again. In Normal state the status bar is always shown
    ' and the active child is maximized.
    If windowStateIsNormal Then
      wasExplorerVisible = trvExplorer.Visible
      wasMsgBarVisible = pnlOther.Visible
      HideExplorer()
      HidePanelOther()
      staStatus.Visible = True
      mnuViewStatusBar.Checked = True

      If Not ActiveMdiChild Is Nothing Then
        ActiveMdiChild.WindowState = FormWindowState.Maximized
      End If
    Else
      ' Panes are restored only when the main window is actually maximized, so a minimized window
      ' leaves them as they are.
      If Me.WindowState = FormWindowState.Maximized Then
        If wasExplorerVisible Then ShowExplorer()
        If wasMsgBarVisible Then ShowPanelOther()

        If Not ActiveMdiChild Is Nothing Then
          ActiveMdiChild.WindowState = FormWindowState.Normal
        End If
      End If
    End If

  End Sub

#End Region 'Main MDI Explorer Tree Buttons

#Region "Initialize Screen Buttons - Main MDI Screen Buttons"

  ''' <summary>
  ''' Buttons are matched by full type name string, and ScreenButton_Click is attached only to
  ''' buttons with a non-empty Tag. Each call adds another handler, so a second call would display a
  ''' screen twice per click.
  ''' </summary>
  Public Sub InitScreenButtons()
    Dim ctrl As Control
    For Each ctrl In MainPanel.Controls
      Select Case ctrl.GetType().ToString
        Case "LumiSoft.UI.Controls.WButton"
          If Not ctrl.Tag.ToString = "" Then
            AddHandler ctrl.Click, AddressOf ScreenButton_Click
          End If
        Case "DevExpress.XtraEditors.SimpleButton"
          If Not ctrl.Tag.ToString = "" Then
            AddHandler ctrl.Click, AddressOf ScreenButton_Click
          End If
      End Select
    Next

  End Sub

  Private Sub HideAllScreens()

    ' AppScreens.r is walked 1-based, and each visible screen form is hidden.
    For i As Integer = 1 To AppObjects.AppScreens.r.Count
      If CType(AppObjects.AppScreens.r.Item(i), Form).Visible Then
        CType(AppObjects.AppScreens.r.Item(i), Form).Visible = False
      End If
    Next
    AppObjects.AppUtils.FileIO.UpdateLog("frmMainMDI.HideAllScreens")

  End Sub

  Private Sub ScreenButton_Click(ByVal sender As Object, ByVal e As EventArgs)

    ' The button's Tag is the screen name, used as the key into AppScreens.r.
    Dim screenName As String = CType(CType(sender, Control).Tag, String)
    DisplayScreenByName(screenName)

  End Sub

  Public Sub DisplayScreenByName(ByVal screenName As String, Optional ByVal childNode As Boolean = False)

    Try
      ' In child mode _screenPath such as "Screen|Tab" is split on "|", so the tree's path
      ' separator must be "|". The screen is shown only when the tab is found; a result of -1
      ' leaves the display unchanged.
      If childNode Then
        Dim searchDelimiter() As Char = {"|"c}

        'Display the correct tab
        Dim pathList() As String = _screenPath.Split(searchDelimiter)
        Dim correctTab As Integer = GetTabIndexFromSelectedTreeNode(pathList(0), pathList(1))
        If correctTab >= 0 Then
          BringScreenToFront(screenName)
          SetSelectedTab(screenName, correctTab)
        End If
      Else
        BringScreenToFront(screenName)
      End If

    Catch ex As Exception
      AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
    End Try

  End Sub

  ''' <summary>
  ''' The form is looked up by name three times: it is made visible, repainted and then brought in
  ''' front of the other MDI children; an unknown name throws to the caller, where
  ''' DisplayScreenByName logs it.
  ''' </summary>
  Private Sub BringScreenToFront(ByVal screenName As String)

    CType(AppObjects.AppScreens.r(screenName), Form).Visible = True
    CType(AppObjects.AppScreens.r(screenName), Form).Refresh()
    CType(AppObjects.AppScreens.r(screenName), Form).BringToFront()

  End Sub

#End Region 'Initialize Screen Buttons - Main MDI Screen Buttons

#End Region 'Screen Controls

End Class

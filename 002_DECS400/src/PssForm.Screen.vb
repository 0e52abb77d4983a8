' Builds the PSS settings screen and keeps its controls in step with the connection and
' configuration. InitControls fills the two-item combo boxes in either fixed French text or
' MLString lookups. The InitControlsByCC/InitControlsCC9 pairs swap text boxes in and out, and the
' ReInit pairs undo those swaps. Load starts a background RefreshTask over the tab pages. Its
' completion events, and those of backgroundWorker1, enable or disable CustomCheckBox1 from the
' sensing settings on the system configuration screen. The screen also opens a single PSS model
' help window, and the close message only hides the form.
Partial Public Class PssForm
    Inherits System.Windows.Forms.Form

#Region " Class Members "

#End Region


#Region " Support Methods "

    ''' <summary>
    ''' Fills the combo boxes with two entries each, index 0 then index 1, so a control's
    ''' SelectedIndex lines up with the order added here. Each box is cleared first, so calling this
    ''' again after a language change does not duplicate entries.
    ''' </summary>
    Public Sub InitControls()
        ' InStr returns the 1-based position or 0, and VB treats any nonzero Integer as True. A
        ' culture such as "fr-CA" gives 1 and takes this branch, while "en-US" gives 0. The match
        ' is a plain substring test, so "fr" anywhere in the name counts.
        If InStr(System.Threading.Thread.CurrentThread.CurrentUICulture.Name, "fr") Then
            Me.CustomComboBox.Items.Clear()
            Me.CustomComboBox.Items.Add("Désactiver")
            Me.CustomComboBox.Items.Add("Activer")
            Me.CustomComboBox10.Items.Clear()
            Me.CustomComboBox10.Items.Add("Désactiver")
            Me.CustomComboBox10.Items.Add("Activer")
            Me.CustomComboBox6.Items.Clear()
            Me.CustomComboBox6.Items.Add("Désactiver")
            Me.CustomComboBox6.Items.Add("Activer")
            Me.CustomComboBox7.Items.Clear()
            Me.CustomComboBox7.Items.Add("Désactiver")
            Me.CustomComboBox7.Items.Add("Activer")
            Me.CustomComboBox16.Items.Clear()
            Me.CustomComboBox16.Items.Add("Désactiver")
            Me.CustomComboBox16.Items.Add("Activer")
            Me.CustomComboBox15.Items.Clear()
            Me.CustomComboBox15.Items.Add("Désactiver")
            Me.CustomComboBox15.Items.Add("Activer")
            Me.CustomComboBox12.Items.Clear()
            Me.CustomComboBox12.Items.Add("Désactiver")
            Me.CustomComboBox12.Items.Add("Activer")
        Else
            ' Each ml_string call passes a numeric key and the English text used as its default.
            ' The same key and default pair is reused wherever the same wording appears.
            Me.CustomComboBox.Items.Clear()
            Me.CustomComboBox.Items.Add(MLString.ml_string(1818, "Disable"))
            Me.CustomComboBox.Items.Add(MLString.ml_string(202, "Enable"))
            Me.CustomComboBox1.Items.Clear()
            Me.CustomComboBox1.Items.Add(MLString.ml_string(1818, "Disable"))
            Me.CustomComboBox1.Items.Add(MLString.ml_string(202, "Enable"))
            Me.CustomComboBox2.Items.Clear()
            Me.CustomComboBox2.Items.Add(MLString.ml_string(630, "Frequency"))
            Me.CustomComboBox2.Items.Add(MLString.ml_string(1830, "Der. Speed"))
            Me.CustomComboBox3.Items.Clear()
            Me.CustomComboBox3.Items.Add(MLString.ml_string(370, "Power"))
            Me.CustomComboBox3.Items.Add(MLString.ml_string(1831, "Der. Freq/Speed"))
            Me.CustomComboBox4.Items.Clear()
            Me.CustomComboBox4.Items.Add(MLString.ml_string(1818, "Disable"))
            Me.CustomComboBox4.Items.Add(MLString.ml_string(202, "Enable"))
            Me.CustomComboBox5.Items.Clear()
            Me.CustomComboBox5.Items.Add(MLString.ml_string(1818, "Disable"))
            Me.CustomComboBox5.Items.Add(MLString.ml_string(202, "Enable"))
            Me.CustomComboBox6.Items.Clear()
            Me.CustomComboBox6.Items.Add(MLString.ml_string(1832, "Exclude"))
            Me.CustomComboBox6.Items.Add(MLString.ml_string(1833, "Include"))
            Me.CustomComboBox7.Items.Clear()
            Me.CustomComboBox7.Items.Add(MLString.ml_string(1832, "Exclude"))
            Me.CustomComboBox7.Items.Add(MLString.ml_string(1833, "Include"))
            Me.CustomComboBox8.Items.Clear()
            Me.CustomComboBox8.Items.Add(MLString.ml_string(1818, "Disable"))
            Me.CustomComboBox8.Items.Add(MLString.ml_string(202, "Enable"))
            Me.CustomComboBox9.Items.Clear()
            Me.CustomComboBox9.Items.Add(MLString.ml_string(1818, "Disable"))
            Me.CustomComboBox9.Items.Add(MLString.ml_string(202, "Enable"))
            Me.CustomComboBox10.Items.Clear()
            Me.CustomComboBox10.Items.Add(MLString.ml_string(347, "Off"))
            Me.CustomComboBox10.Items.Add(MLString.ml_string(1834, "On"))
            Me.CustomComboBox11.Items.Clear()
            Me.CustomComboBox11.Items.Add(MLString.ml_string(1818, "Disable"))
            Me.CustomComboBox11.Items.Add(MLString.ml_string(202, "Enable"))

            ' This second block fills CustomComboBox12 to 21 with the same item sets, in the same
            ' order, as CustomComboBox1 to 11 above.
            Me.CustomComboBox21.Items.Clear()
            Me.CustomComboBox21.Items.Add(MLString.ml_string(1818, "Disable"))
            Me.CustomComboBox21.Items.Add(MLString.ml_string(202, "Enable"))
            Me.CustomComboBox20.Items.Clear()
            Me.CustomComboBox20.Items.Add(MLString.ml_string(630, "Frequency"))
            Me.CustomComboBox20.Items.Add(MLString.ml_string(1830, "Der. Speed"))
            Me.CustomComboBox19.Items.Clear()
            Me.CustomComboBox19.Items.Add(MLString.ml_string(370, "Power"))
            Me.CustomComboBox19.Items.Add(MLString.ml_string(1831, "Der. Freq/Speed"))
            Me.CustomComboBox18.Items.Clear()
            Me.CustomComboBox18.Items.Add(MLString.ml_string(1818, "Disable"))
            Me.CustomComboBox18.Items.Add(MLString.ml_string(202, "Enable"))
            Me.CustomComboBox17.Items.Clear()
            Me.CustomComboBox17.Items.Add(MLString.ml_string(1818, "Disable"))
            Me.CustomComboBox17.Items.Add(MLString.ml_string(202, "Enable"))
            Me.CustomComboBox16.Items.Clear()
            Me.CustomComboBox16.Items.Add(MLString.ml_string(1832, "Exclude"))
            Me.CustomComboBox16.Items.Add(MLString.ml_string(1833, "Include"))
            Me.CustomComboBox15.Items.Clear()
            Me.CustomComboBox15.Items.Add(MLString.ml_string(1832, "Exclude"))
            Me.CustomComboBox15.Items.Add(MLString.ml_string(1833, "Include"))
            Me.CustomComboBox14.Items.Clear()
            Me.CustomComboBox14.Items.Add(MLString.ml_string(1818, "Disable"))
            Me.CustomComboBox14.Items.Add(MLString.ml_string(202, "Enable"))
            Me.CustomComboBox13.Items.Clear()
            Me.CustomComboBox13.Items.Add(MLString.ml_string(1818, "Disable"))
            Me.CustomComboBox13.Items.Add(MLString.ml_string(202, "Enable"))
            Me.CustomComboBox12.Items.Clear()
            Me.CustomComboBox12.Items.Add(MLString.ml_string(347, "Off"))
            Me.CustomComboBox12.Items.Add(MLString.ml_string(1834, "On"))
        End If
    End Sub

    ''' <summary>
    ''' Runs only while AppUtils.Comm reports a connection. It hides TextBox26 and TextBox59 and
    ''' shows TextBox81 and TextBox82 in their places. ReInitControlsByCC reverses the visibility
    ''' but leaves the moved locations as they are.
    ''' </summary>
    Public Sub InitControlsByCC()

        If AppUtils.Comm.IsConnected = True Then
            TextBox81.Enabled = True
            TextBox81.Visible = True

            TextBox82.Visible = True
            TextBox82.Enabled = True

            TextBox26.Enabled = False
            TextBox26.Visible = False

            TextBox59.Visible = False
            TextBox59.Enabled = False
            ' Locations are copied after the originals are hidden, so each replacement takes the
            ' exact spot of the box it stands in for.
            TextBox81.Location = TextBox26.Location
            TextBox82.Location = TextBox59.Location
        End If
    End Sub

    ''' <summary>
    ''' Works without any connection check. It swaps eight pairs, each showing one box, hiding its
    ''' counterpart and moving it to the counterpart's location. The pairs are 83 for 25, 87 for 65,
    ''' 88 for 66, 89 for 67, 90 for 62, 84 for 43, 85 for 42 and 86 for 41.
    ''' </summary>
    Public Sub InitControlsCC9()

        TextBox83.Enabled = True
        TextBox83.Visible = True
        TextBox25.Enabled = False
        TextBox25.Visible = False
        TextBox83.Location = TextBox25.Location


        TextBox87.Enabled = True
        TextBox87.Visible = True
        TextBox65.Enabled = False
        TextBox65.Visible = False
        TextBox87.Location = TextBox65.Location

        TextBox88.Enabled = True
        TextBox88.Visible = True
        TextBox66.Enabled = False
        TextBox66.Visible = False
        TextBox88.Location = TextBox66.Location

        TextBox89.Enabled = True
        TextBox89.Visible = True
        TextBox67.Enabled = False
        TextBox67.Visible = False
        TextBox89.Location = TextBox67.Location

        TextBox90.Enabled = True
        TextBox90.Visible = True
        TextBox62.Enabled = False
        TextBox62.Visible = False
        TextBox90.Location = TextBox62.Location

        TextBox84.Enabled = True
        TextBox84.Visible = True
        TextBox43.Enabled = False
        TextBox43.Visible = False
        TextBox84.Location = TextBox43.Location

        TextBox85.Enabled = True
        TextBox85.Visible = True
        TextBox42.Enabled = False
        TextBox42.Visible = False
        TextBox85.Location = TextBox42.Location

        TextBox86.Enabled = True
        TextBox86.Visible = True
        TextBox41.Enabled = False
        TextBox41.Visible = False
        TextBox86.Location = TextBox41.Location
    End Sub

    ''' <summary>
    ''' Always runs, with no connection check. This lets the original boxes come back even when
    ''' InitControlsByCC skipped its swap.
    ''' </summary>
    Public Sub ReInitControlsByCC()

        TextBox82.Visible = False
        TextBox81.Visible = False
        TextBox59.Visible = True
        TextBox26.Visible = True

        TextBox26.Enabled = True
        TextBox81.Enabled = False
        TextBox82.Enabled = False
        TextBox59.Enabled = True
    End Sub

    ''' <summary>
    ''' Restores the eight original boxes hidden by InitControlsCC9, pair for pair. Locations are
    ''' not reset, so the replacement boxes stay where they were moved.
    ''' </summary>
    Public Sub ReInitControlsCC9()

            TextBox83.Enabled = False
            TextBox83.Visible = False
            TextBox25.Enabled = True
            TextBox25.Visible = True

            TextBox87.Enabled = False
            TextBox87.Visible = False
            TextBox65.Enabled = True
            TextBox65.Visible = True

            TextBox88.Enabled = False
            TextBox88.Visible = False
            TextBox66.Enabled = True
            TextBox66.Visible = True

            TextBox89.Enabled = False
            TextBox89.Visible = False
            TextBox67.Enabled = True
            TextBox67.Visible = True

            TextBox90.Enabled = False
            TextBox90.Visible = False
            TextBox62.Enabled = True
            TextBox62.Visible = True

            TextBox84.Enabled = False
            TextBox84.Visible = False
            TextBox43.Enabled = True
            TextBox43.Visible = True

            TextBox85.Enabled = False
            TextBox85.Visible = False
            TextBox42.Enabled = True
            TextBox42.Visible = True

            TextBox86.Enabled = False
            TextBox86.Visible = False
            TextBox41.Enabled = True
            TextBox41.Visible = True
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        Const WM_CLOSE As Integer = &H10
        ' Only WM_CLOSE (&H10) is intercepted. Every other message still goes to the base handler,
        ' so painting, input and sizing behave normally.
        If m.Msg = WM_CLOSE Then
            'Windows does not repaint the MDI container correctly so the ChildForm gets its title bar erased.
            'This "hack" prevents the ChildForm from being destroyed. (Or erased etc.)
            Me.Visible = False
        Else
            MyBase.WndProc(m)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Passes straight through to the refresh task's PauseTask flag. _refreshThread is created in
    ''' PssForm_Load, so reading or setting this before Load has run, or after Load failed before
    ''' that step, dereferences Nothing.
    ''' </summary>
    Public Property RefreshThreadPauseTask() As Boolean
        Get
            Return Me._refreshThread.PauseTask
        End Get
        Set(ByVal value As Boolean)

            Me._refreshThread.PauseTask = value
        End Set
    End Property

    ''' <summary>
    ''' Runs whenever the refresh task reports completion. It re-checks whether CustomCheckBox1
    ''' should be usable. With PSSEnabled True and current sensing set to 0, the box is disabled;
    ''' with both sensing values nonzero it is enabled.
    ''' </summary>
    Private Sub _RefreshThread_TaskCompleted() Handles _refreshThread.TaskCompleted

        Dim sysConfig As SysConfigForm = CType(AppScreens.r(AppScreens.ScnName(Screens.Index.CFG)), SysConfigForm)

        ' VB's And/Or do not short-circuit, so both GetCurrent calls and both CDbl conversions run
        ' every time. Because of CDbl, a value such as "0.0" also counts as zero here.
        If (AppUtils.UnitStyleCodes.PSSEnabled = True And (CDbl(AppUtils.AppSettingsUtils.GetCurrent(sysConfig.cboCurrentSensing)) = 0 Or CDbl(AppUtils.AppSettingsUtils.GetCurrent(sysConfig.cboVoltageSensing)) = 0)) Then
            SetCheckBox(False)
        Else
            SetCheckBox(True)
        End If

    End Sub

    Private Sub backgroundWorker1_RunWorkerCompleted(
      ByVal sender As Object,
      ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) _
    Handles backgroundWorker1.RunWorkerCompleted


        Dim sysConfig As SysConfigForm = CType(AppScreens.r(AppScreens.ScnName(Screens.Index.CFG)), SysConfigForm)

        ' Same rule as the refresh task handler, but compared as strings. Only the exact text "0"
        ' counts as zero here, without a CDbl conversion.
        If (AppUtils.UnitStyleCodes.PSSEnabled = True And (AppUtils.AppSettingsUtils.GetCurrent(sysConfig.cboCurrentSensing) = "0" Or AppUtils.AppSettingsUtils.GetCurrent(sysConfig.cboVoltageSensing) = "0")) Then
            SetCheckBox(False)
        Else
            SetCheckBox(True)
        End If


    End Sub

    Private Delegate Sub SetCheckboxCallback(ByVal state As Boolean)

    ''' <summary>
    ''' Can be called from any thread. When the checkbox belongs to another thread, it re-enters
    ''' itself through Me.Invoke, which blocks until the form's thread has applied the value. Only
    ''' the Enabled state changes; the checked value is left alone.
    ''' </summary>
    Private Sub SetCheckBox(ByVal state As Boolean)
        If Me.CustomCheckBox1.InvokeRequired Then
            Dim d As New SetCheckboxCallback(AddressOf SetCheckBox)
            Me.Invoke(d, New Object() {state})
        Else
            Me.CustomCheckBox1.Enabled = state
        End If
    End Sub

    Private Sub PssForm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    ''' <summary>
    ''' The steps run in order inside a single Try. If an earlier step throws, the refresh task is
    ''' never created or started, and the error only goes to the log file.
    ''' </summary>
    Private Sub PssForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            'set the window icon
            Me.Icon = Basler.Utilities.ResourceUtilities.GetEmbeddedIcon("BaslerIcon_2013.ico")

            'Set up the event handlers for all the custom controls
            AppUtils.Control.InitEventHandlers(Me.tabMain.TabPages, Nothing)

            'create the tool tips for all controls on the metering form
            AppUtils.Control.CreateToolTips(Me.ToolTip, Me.tabMain, Nothing)

            ' The refresh task receives this form, the tab pages it will walk and the number 250.
            ' Its thread's name and priority are set before Start, so they apply from the first
            ' run.
            _refreshThread = New Refresh.RefreshTask(Me, Me.tabMain.TabPages, 250)
            _refreshThread.Thread.Name = _THREAD_NAME
            _refreshThread.Thread.Priority = Threading.ThreadPriority.Lowest  'reduce the priority of this thread so the main UI thread doesn't get starved
            _refreshThread.Start()

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        End Try

    End Sub

    ''' <summary>
    ''' Only sets the StopTask flag and does not wait for the thread to end. The Try absorbs the
    ''' error that occurs when Load failed before _refreshThread was assigned.
    ''' </summary>
    Private Sub PssForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        Try
            _refreshThread.StopTask = True
        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        End Try

    End Sub

    Private Sub UpdateLog_Handler(ByVal message As String) Handles _refreshThread.UpdateLog
        '...send the message to this class's log file
        AppUtils.FileIO.UpdateLog(message, "")
    End Sub

    ''' <summary>
    ''' Passes refresh-task messages to the test window, with an empty second argument as in the log
    ''' handler.
    ''' </summary>
    Private Sub UpdateTestWindow_Handler(ByVal message As String) Handles _refreshThread.UpdateTestWindow
        AppTest.UpdateTestWindow(message, "")
    End Sub

    ''' <summary>
    ''' Opens at most one help window. Later clicks do nothing while _pssModelHelp is set, and
    ''' HelpInfoWithImage_Closed clears it so the next click builds a fresh window.
    ''' </summary>
    Private Sub llPSSModelInfo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llPSSModelInfo.LinkClicked

        If _pssModelHelp Is Nothing Then

            Dim defaultPALsize As Size

            defaultPALsize = New Size

            _pssModelHelp = New HelpInfoWithImage

            ' Uses the same substring culture check as InitControls, with Russian tested before
            ' French. The Russian and French pictures get 1646 by 1934, and all others get the
            ' English file at 812 by 1020.
            If InStr(System.Threading.Thread.CurrentThread.CurrentUICulture.Name, "ru") Then
                'RUSSIAN IMAGE
                defaultPALsize.Width = 1646
                defaultPALsize.Height = 1934
                ' Image.FromFile throws if the file is missing. Nothing here catches it, and
                ' _pssModelHelp has already been assigned. The path is built with the system's
                ' separator: the image is opened by the drawing library, which MONO_IOMAP does not reach.
                _pssModelHelp.uiImageHolder.Image = System.Drawing.Image.FromFile(IO.Path.Combine(Application.StartupPath, "Data", "PssModelRu.png"))
            ElseIf InStr(System.Threading.Thread.CurrentThread.CurrentUICulture.Name, "fr") Then
                'FRENCH IMAGE
                defaultPALsize.Width = 1646
                defaultPALsize.Height = 1934
                _pssModelHelp.uiImageHolder.Image = System.Drawing.Image.FromFile(IO.Path.Combine(Application.StartupPath, "Data", "PssModelFr.png"))
            Else
                'ENGLISH IMAGE
                defaultPALsize.Width = 812
                defaultPALsize.Height = 1020
                _pssModelHelp.uiImageHolder.Image = System.Drawing.Image.FromFile(IO.Path.Combine(Application.StartupPath, "Data", "PssModel.wmf"))
            End If
            ' StretchImage scales whatever image was loaded to exactly defaultPALsize, so the
            ' picture box size comes from these numbers, not from the file.
            _pssModelHelp.uiImageHolder.Size = defaultPALsize
            _pssModelHelp.uiImageHolder.SizeMode = PictureBoxSizeMode.StretchImage

            ' Copies the picture box's background onto the window so any area the image does not
            ' cover matches it.
            _pssModelHelp.BackColor = _pssModelHelp.uiImageHolder.BackColor

            _pssModelHelp.Text = MLString.ml_string(1617, "PSS Model")
            _pssModelHelp.Show()
        End If

    End Sub

    ''' <summary>
    ''' Fires when the help window closes. Clearing the field here is what lets llPSSModelInfo open
    ''' a new window later.
    ''' </summary>
    Private Sub HelpInfoWithImage_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _pssModelHelp.Closed

        'reset the pointer to the help form
        _pssModelHelp = Nothing

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub Label44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label44.Click

    End Sub
End Class

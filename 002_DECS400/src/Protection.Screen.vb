' Provides the protection settings window, which fills its drop-down lists with localized choices
' and keeps its tab pages refreshed from a background refresh task. Load creates the shared
' pole-ratio calculator and starts the refresh task over the pages of tabMain with an interval
' argument of 250. The task's UpdateLog and UpdateTestWindow events are forwarded to the
' application log and the test window. Closing sets the task's stop flag. The system close message
' only hides the window, so the form and its refresh task stay in place between uses.
Option Strict On
Option Explicit On

Imports System.Threading
Imports System.ComponentModel
Imports CalnoVex
Imports DECSLibrary
Imports DECSLibrary.DECSAnalogOutput
Imports DECSLogic
Imports DECSLibrary.Meter
Imports DECSLibrary.Setup
Imports DECSLibrary.Control_Settings
Imports DECSLibrary.Protection_Functions
Imports Basler.Utilities

Partial Public Class Protection
    Inherits System.Windows.Forms.Form

#Region "   Data:"

#End Region
    ''' <summary>
    ''' Name given to the refresh task's thread in Load, so that thread can be identified among the
    ''' application's threads.
    ''' </summary>
    Const _THREAD_NAME As String = "Protection_THREAD"
#Region "   Properties:"

    ''' <summary>
    ''' The close message is handled here, before the base handler sees it. Because WinForms raises
    ''' the Closing event from that message, the Closing handler and its StopTask step do not run
    ''' when the window is closed this way.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        '***********************************************************************
        '*
        '*     Name:           Me.WndProc
        '*
        '*     Description:    Listens & handles Windows messages
        '*
        '*     Parameters:     m - message received
        '*
        '***********************************************************************

        Const WM_CLOSE As Integer = &H10

        ' Listen for operating system messages. Ignore the Close message
        ' so ALT+F4 won't close the window
        If (m.Msg = WM_CLOSE) Then
            ' The window is only hidden, so its controls, settings and running refresh task stay
            ' as they are until it is shown again.
            Me.Visible = False
        Else
            ' All other messages go to the base form, so painting, input and resizing work as
            ' usual.
            MyBase.WndProc(m)
        End If

    End Sub 'WndProc
#End Region

#Region "   Methods:"

    ''' <summary>
    ''' Each list is cleared before it is filled, so calling this again does not duplicate items.
    ''' The item order sets the selected index. For the Disable/Enable lists, 0 is Disable and 1 is
    ''' Enable. For the contact lists, 0 is Normally Closed and 1 is Normally Open. For the mode
    ''' lists, 0 is Momentary, 1 is Maintained and 2 is Latched, even though their string ids run
    ''' 1822, 1821, 1823.
    ''' </summary>
    Sub InitControls()
        CustomComboBox.Items.Clear()
        CustomComboBox.Items.Add(ml_string(1818, "Disable"))
        CustomComboBox.Items.Add(ml_string(202, "Enable"))

        CustomComboBox1.Items.Clear()
        CustomComboBox1.Items.Add(ml_string(1818, "Disable"))
        CustomComboBox1.Items.Add(ml_string(202, "Enable"))

        CustomComboBox2.Items.Clear()
        CustomComboBox2.Items.Add(ml_string(1818, "Disable"))
        CustomComboBox2.Items.Add(ml_string(202, "Enable"))

        CustomComboBox3.Items.Clear()
        CustomComboBox3.Items.Add(ml_string(1818, "Disable"))
        CustomComboBox3.Items.Add(ml_string(202, "Enable"))

        CustomComboBox4.Items.Clear()
        CustomComboBox4.Items.Add(ml_string(1818, "Disable"))
        CustomComboBox4.Items.Add(ml_string(202, "Enable"))

        CustomComboBox5.Items.Clear()
        CustomComboBox5.Items.Add(ml_string(1818, "Disable"))
        CustomComboBox5.Items.Add(ml_string(202, "Enable"))

        CustomComboBox6.Items.Clear()
        CustomComboBox6.Items.Add(ml_string(1818, "Disable"))
        CustomComboBox6.Items.Add(ml_string(202, "Enable"))

        CustomComboBox7.Items.Clear()
        CustomComboBox7.Items.Add(ml_string(1818, "Disable"))
        CustomComboBox7.Items.Add(ml_string(202, "Enable"))

        CustomComboBox8.Items.Clear()
        CustomComboBox8.Items.Add(ml_string(1818, "Disable"))
        CustomComboBox8.Items.Add(ml_string(202, "Enable"))

        CustomComboBox9.Items.Clear()
        CustomComboBox9.Items.Add(ml_string(1818, "Disable"))
        CustomComboBox9.Items.Add(ml_string(202, "Enable"))

        CustomComboBox10.Items.Clear()
        CustomComboBox10.Items.Add(ml_string(1818, "Disable"))
        CustomComboBox10.Items.Add(ml_string(202, "Enable"))

        CustomComboBox11.Items.Clear()
        CustomComboBox11.Items.Add(ml_string(1818, "Disable"))
        CustomComboBox11.Items.Add(ml_string(202, "Enable"))

        CustomComboBox12.Items.Clear()
        CustomComboBox12.Items.Add(ml_string(1818, "Disable"))
        CustomComboBox12.Items.Add(ml_string(202, "Enable"))

        CustomComboBox13.Items.Clear()
        CustomComboBox13.Items.Add(ml_string(1819, "Normally Closed"))
        CustomComboBox13.Items.Add(ml_string(1820, "Normally Open"))

        CustomComboBox14.Items.Clear()
        CustomComboBox14.Items.Add(ml_string(1819, "Normally Closed"))
        CustomComboBox14.Items.Add(ml_string(1820, "Normally Open"))

        CustomComboBox15.Items.Clear()
        CustomComboBox15.Items.Add(ml_string(1819, "Normally Closed"))
        CustomComboBox15.Items.Add(ml_string(1820, "Normally Open"))

        CustomComboBox16.Items.Clear()
        CustomComboBox16.Items.Add(ml_string(1819, "Normally Closed"))
        CustomComboBox16.Items.Add(ml_string(1820, "Normally Open"))

        CustomComboBox17.Items.Clear()
        CustomComboBox17.Items.Add(ml_string(1819, "Normally Closed"))
        CustomComboBox17.Items.Add(ml_string(1820, "Normally Open"))

        CustomComboBox18.Items.Clear()
        CustomComboBox18.Items.Add(ml_string(1819, "Normally Closed"))
        CustomComboBox18.Items.Add(ml_string(1820, "Normally Open"))

        CustomComboBox19.Items.Clear()
        CustomComboBox19.Items.Add(ml_string(1822, "Momentary"))
        CustomComboBox19.Items.Add(ml_string(1821, "Maintained"))
        CustomComboBox19.Items.Add(ml_string(1823, "Latched"))

        CustomComboBox20.Items.Clear()
        CustomComboBox20.Items.Add(ml_string(1822, "Momentary"))
        CustomComboBox20.Items.Add(ml_string(1821, "Maintained"))
        CustomComboBox20.Items.Add(ml_string(1823, "Latched"))

        CustomComboBox21.Items.Clear()
        CustomComboBox21.Items.Add(ml_string(1822, "Momentary"))
        CustomComboBox21.Items.Add(ml_string(1821, "Maintained"))
        CustomComboBox21.Items.Add(ml_string(1823, "Latched"))

        CustomComboBox22.Items.Clear()
        CustomComboBox22.Items.Add(ml_string(1822, "Momentary"))
        CustomComboBox22.Items.Add(ml_string(1821, "Maintained"))
        CustomComboBox22.Items.Add(ml_string(1823, "Latched"))

        CustomComboBox23.Items.Clear()
        CustomComboBox23.Items.Add(ml_string(1822, "Momentary"))
        CustomComboBox23.Items.Add(ml_string(1821, "Maintained"))
        CustomComboBox23.Items.Add(ml_string(1823, "Latched"))

        CustomComboBox24.Items.Clear()
        CustomComboBox24.Items.Add(ml_string(1822, "Momentary"))
        CustomComboBox24.Items.Add(ml_string(1821, "Maintained"))
        CustomComboBox24.Items.Add(ml_string(1823, "Latched"))

        'fix for different format in Lithuanian local
        Dim cc As String = CStr(0.5)
        ' CStr formats with the current culture. Where the decimal separator is a comma, 0.5
        ' becomes "0,5", and the list is rebuilt with that spelling. Where it is a period, the
        ' items CustomComboBox25 already holds are left unchanged.
        If cc.Contains(",") Then
            CustomComboBox25.Items.Clear()
            CustomComboBox25.Items.Add("0,5")
            CustomComboBox25.Items.Add("1")
            CustomComboBox25.Items.Add("2")
        End If

        ' CustomComboBox26 to CustomComboBox31 return to the Disable/Enable pattern.
        ' CustomComboBox25 is the only list in this method that is not given those items.
        CustomComboBox26.Items.Clear()
        CustomComboBox26.Items.Add(ml_string(1818, "Disable"))
        CustomComboBox26.Items.Add(ml_string(202, "Enable"))

        CustomComboBox27.Items.Clear()
        CustomComboBox27.Items.Add(ml_string(1818, "Disable"))
        CustomComboBox27.Items.Add(ml_string(202, "Enable"))

        CustomComboBox28.Items.Clear()
        CustomComboBox28.Items.Add(ml_string(1818, "Disable"))
        CustomComboBox28.Items.Add(ml_string(202, "Enable"))

        CustomComboBox29.Items.Clear()
        CustomComboBox29.Items.Add(ml_string(1818, "Disable"))
        CustomComboBox29.Items.Add(ml_string(202, "Enable"))

        CustomComboBox30.Items.Clear()
        CustomComboBox30.Items.Add(ml_string(1818, "Disable"))
        CustomComboBox30.Items.Add(ml_string(202, "Enable"))

        CustomComboBox31.Items.Clear()
        CustomComboBox31.Items.Add(ml_string(1818, "Disable"))
        CustomComboBox31.Items.Add(ml_string(202, "Enable"))


    End Sub

    ''' <summary>
    ''' Changes the labels only while a connection is open. If there is none, the labels stay as
    ''' they were. Label11 is moved to a fixed position each time it is shown.
    ''' </summary>
    Sub InitControlsByCC()
        If AppUtils.Comm.IsConnected Then
            Label3.Visible = False
            Label11.Visible = True
            Label11.Location = New Point(264, 192)

        End If
    End Sub

    ''' <summary>
    ''' Restores the labels whatever the connection state, undoing InitControlsByCC. Label11's
    ''' position is not reset, but the label is hidden.
    ''' </summary>
    Sub ReInitControlsByCC()
        Label3.Visible = True
        Label11.Visible = False
    End Sub

    ''' <summary>
    ''' Passes through to the refresh task's pause flag. It can only be used after Load has created
    ''' _RefreshThread; before that, either accessor would hit a null reference.
    ''' </summary>
    Public Property RefreshThreadPauseTask() As Boolean
        Get
            Return _RefreshThread.PauseTask
        End Get
        Set(value As Boolean)
            _RefreshThread.PauseTask = value
        End Set
    End Property

    ''' <summary>
    ''' Sets Enabled only on the direct children of uiEDMGroupBox. In WinForms, controls nested
    ''' inside a disabled child container are also shown and treated as disabled.
    ''' </summary>
    Sub EnableEDMSettings(ByVal state As Boolean)
        For Each c As Control In uiEDMGroupBox.Controls
            c.Enabled = state
        Next
    End Sub

#End Region

#Region "   Event Handlers:"
    ''' <summary>
    ''' Handles a form load event
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmProtection_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If any step fails, the message and stack trace are logged and the remaining steps are
        ' skipped. _RefreshThread is then left unset.
        Try
            Me.Icon = ResourceUtilities.GetEmbeddedIcon("BaslerIcon_2013.ico")

            AppUtils.Control.InitEventHandlers(tabMain.TabPages, Nothing)

            'load tooltips
            AppUtils.Control.CreateToolTips(Me.ToolTip, tabMain, Nothing)

            ' The calculator instance is shared through AppUtils, and uiCalculator_Click shows
            ' this same instance.
            AppUtils.PoleRatioCalc = New PoleRatioCalculator

            'start controls refresh 
            _RefreshThread = New Refresh.RefreshTask(Me, tabMain.TabPages, 250)
            ' Name and priority are set before Start. Lowest priority keeps the periodic refresh
            ' from competing with the user interface and other work.
            _RefreshThread.Thread.Name = _THREAD_NAME
            _RefreshThread.Thread.Priority = Threading.ThreadPriority.Lowest

            _RefreshThread.Start()


        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        End Try
    End Sub

    ''' <summary>
    ''' Handles the closing event
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmProtection_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing
        Try
            ' Only the stop flag is set. The handler does not wait for the refresh thread to end
            ' before the form closes.
            _RefreshThread.StopTask = True

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        End Try
    End Sub

    ''' <summary>
    ''' Adds message to communications Log
    ''' </summary>
    ''' <param name="Message"></param>
    ''' <remarks></remarks>
    Private Sub UpdateLog_Handler(ByVal Message As String) Handles _RefreshThread.UpdateLog
        ' Forwards log text raised by the refresh task to the application log, passing an empty
        ' second argument.
        AppUtils.FileIO.UpdateLog(Message, "")
    End Sub

    Private Sub UpdateTestWindow_Handler(ByVal Message As String) Handles _RefreshThread.UpdateTestWindow
        ' Forwards test messages raised by the refresh task to the test window, passing an empty
        ' second argument.
        AppTest.UpdateTestWindow(Message, "")
    End Sub
#End Region

    Private Sub uiCalculator_Click(sender As Object, e As EventArgs) Handles uiCalculator.Click
        ' Shows the calculator created in Load. Repeated clicks reuse that one instance rather
        ' than creating new ones.
        AppUtils.PoleRatioCalc.Visible = True
    End Sub

    Private Sub LinkLabel17_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel17.LinkClicked

    End Sub

    Private Sub Label84_Click(sender As Object, e As EventArgs) Handles Label84.Click

    End Sub

End Class

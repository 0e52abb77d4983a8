Option Explicit On

Imports System.IO
Imports ML = CalnoVex.MeasurementLabel
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors

Imports DECSLibrary

Partial Public Class RTMForm
  Inherits System.Windows.Forms.Form

#Region " Definitions "
#Region " Constants "

#End Region

#Region " Enumerations "

  Public Enum RTMTestStatusEnum
    StartTest
    StopTest
  End Enum

  ''' <summary>Form operating mode (view data / real time)</summary>
  Private Enum RTMFormModeEnum
    ViewData
    RealTimeMode
  End Enum

#End Region

#Region " Structures "

  ''' <summary>
  ''' This holds running state for each graph. Setup must run before ResetPrevValues, because the
  ''' arrays are Nothing until then.
  ''' </summary>
  Private Structure GraphDataInfoType
    Dim DataPointsInChart As Integer

    ''' <summary>
    ''' At one point per second, 1800 points hold 30 minutes of data.
    ''' </summary>
    Const MaxNumberOfPoints As Integer = 1800               '30 minutes, 1 point per second
    'RTM data collections 

    Dim PreviousPointValues() As Single      'For skipping points if they are the same
    Dim FilterTimeConstants1() As Single
    Dim FilterTimeConstants2() As Single
    Dim DataErrors As Integer

    Sub Setup()
      ' ReDim (3) gives four elements, indexes 0 to 3.
      ReDim PreviousPointValues(3)
      ReDim FilterTimeConstants1(3)
      ReDim FilterTimeConstants2(3)
    End Sub

    ''' <summary>
    ''' This zeroes the stored values and the error count but does not resize the arrays.
    ''' </summary>
    Sub ResetPrevValues()
      PreviousPointValues(0) = 0
      PreviousPointValues(1) = 0
      PreviousPointValues(2) = 0
      PreviousPointValues(3) = 0
      DataErrors = 0
    End Sub

  End Structure

  Public Structure FRTestResultType
    Dim TestFrequency As String
    Dim Magnitude As String
    Dim Phase As String

  End Structure

#End Region

#Region " Delegates "

  Public Delegate Sub SetTextCallback(ByRef ctl As System.Windows.Forms.Control, ByVal txt As String)

#End Region

#End Region

#Region " Variables "

  'Frequency Response form

  'Time Response Form

  'Step Response Form

  'Help

  'It is important for this form to complete initialization and drawing prior to initializing the TEstTimeResponse - 
  'because the initialization of the Test Time Response causes a polling of the unit which disables transmission/reception 
  'from the unit until it responds!  If the response is not received within 1 second, the polls will keep piling up and the unit
  'will no longer respond!!!!
  '- processing test time response or step response data

  '- communications channel is currently being used


#End Region

#Region " Controls "

#End Region

#Region " Subs & Functions "
  Private Sub uiGraph1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiGraph1.Load

  End Sub

  Private Sub uiGraph1YMin_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiGraph1YMin.TextChanged

  End Sub

  Private Sub uiGraph1Parameter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiGraph1Parameter.SelectedIndexChanged
    'saving previous setting of uiGraph1Parameter.SelectedIndex during initialization for drawing of the form
    'was causing the unit to be polled for a listing of PTest inputs.  If the polls get backed up and the max
    'allowed pending transactions is reached, the unit will stop responding.
    Dim CurrentIndex1 As Integer
    Dim CurrentIndex2 As Integer
    Dim y1Format As String
    Dim y2Format As String
    Dim YMaxText As String
    Dim YMinText As String

    'use this subroutine to handle Point PTEST selection (value of #31 selected)
    'If the change was another point, then no action in time response subroutine is necessary
    If Me.uiGraph1Parameter.SelectedIndex + 1 = PTESTNDX Then
      _PTestTimeResponse1 = True
    Else
      _PTestTimeResponse1 = False
    End If

    'Update the min and max values and set the labels with the current label values
    Call AppUtils.RTMGraphing.UpdateMinMax(Me.uiGraph1Parameter.SelectedIndex + 1, _
      RTMGraphing.Graph.One, _
      True, True, True)

    y1Format = AppUtils.Settings(TABLE)(3).Format
    y2Format = AppUtils.Settings(TABLE)(2).Format

    CurrentIndex1 = AppUtils.Settings(TABLE)(3).Scale
    CurrentIndex2 = AppUtils.Settings(TABLE)(2).Scale

    ' Stored values are scaled integers. For example, a Current of 1250 with a Scale of 10 shows
    ' as 125.0 before formatting. Graph one reads its maximum from row 2 and its minimum from row
    ' 3.
    YMaxText = Format(CSng(CInt(AppUtils.Settings(TABLE)(2).Current) / CurrentIndex2), y2Format)
    YMinText = Format(CSng(CInt(AppUtils.Settings(TABLE)(3).Current) / CurrentIndex1), y1Format)
    Me.uiGraph1YMax.Text = YMaxText
    Me.uiGraph1YMin.Text = YMinText
    Call SetGraphsMinMax()
  End Sub

  Private Sub uiGraph2Parameter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiGraph2Parameter.SelectedIndexChanged
    'saving previous setting of uiGraph1Parameter.SelectedIndex during initialization for drawing of the form
    'was causing the unit to be polled for a listing of PTest inputs.  If the polls get backed up and the max
    'allowed pending transactions is reached, the unit will stop responding.
    Dim CurrentIndex1 As Integer
    Dim CurrentIndex2 As Integer

    Dim y1Format As String
    Dim y2Format As String
    Dim YMaxText As String
    Dim YMinText As String

    'use this subroutine to handle Point PTEST selection (value of #31 selected)
    'If the change was another point, then no action in time response subroutine is necessary
    If Me.uiGraph2Parameter.SelectedIndex + 1 = PTESTNDX Then
      _PTestTimeResponse2 = True
    Else
      _PTestTimeResponse2 = False
    End If

    'Update the min and max values and set the labels with the current label values
    Call AppUtils.RTMGraphing.UpdateMinMax(Me.uiGraph2Parameter.SelectedIndex + 1, RTMGraphing.Graph.Two, _
      True, True, True)

    y1Format = AppUtils.Settings(TABLE)(6).Format
    y2Format = AppUtils.Settings(TABLE)(5).Format

    CurrentIndex1 = AppUtils.Settings(TABLE)(6).Scale
    CurrentIndex2 = AppUtils.Settings(TABLE)(5).Scale

    ' This uses the same scaling as graph one, but reads rows 5 (maximum) and 6 (minimum).
    YMaxText = Format(CSng(CInt(AppUtils.Settings(TABLE)(5).Current) / CurrentIndex2), y2Format)
    YMinText = Format(CSng(CInt(AppUtils.Settings(TABLE)(6).Current) / CurrentIndex1), y1Format)
    Me.uiGraph2YMax.Text = YMaxText
    Me.uiGraph2YMin.Text = YMinText
    Call SetGraphsMinMax()
  End Sub


  Private Sub uiGraph1YMax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiGraph1YMax.TextChanged


  End Sub
  Private Sub lblGraph1YMax_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGraph1YMax.LostFocus

  End Sub


#Region " Toolbar Events "

  ''' <summary>Open the RTM settings file</summary>
  Private Sub btnOpen_ItemClick_1(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnOpen.ItemClick
    'open the settings file
    Me.OpenGraphFile()
  End Sub

  ''' <summary>Save the RTM settings file</summary>
  Private Sub btnSave_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSave.ItemClick
    'save the setting file
    Call SaveGraphFile()
  End Sub


  Private Sub btnPrint_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrint.ItemClick
    Dim PrintableOjbects As New AppPrinting

    Dim TmpFileName As String
    Dim CustomImageObject As CustomImage
    Dim Description As String
    Dim IndexCounter As Integer
    ' There are three slots (0 to 2). Images fill from slot 0, and any slot that is not used stays
    ' Nothing.
    Dim CustomImageList(2) As CustomImage
    Dim RectPane As RectangleF
    Dim TempGraphPane As ZedGraph.GraphPane
    Dim Reader As FileStream

    IndexCounter = 0

    'Graph rect
    RectPane.Height = 400
    RectPane.Width = 700
    ' One temporary file name is reused for both graphs. Each image is written, read back and
    ' deleted before the next one.
    TmpFileName = Path.GetTempFileName

    If btnGraph1.Checked Then
      ' A clone is changed for printing, so the on-screen pane keeps its size and border.
      TempGraphPane = uiGraph1.GraphPane.Clone()
      CustomImageObject = New CustomImage()
      TempGraphPane.BaseDimension = 3
      TempGraphPane.Rect = RectPane
      TempGraphPane.Border.IsVisible = False

      Using PaneImage As Drawing.Image = TempGraphPane.GetImage
        PaneImage.Save(TmpFileName, System.Drawing.Imaging.ImageFormat.Bmp)
      End Using

      Reader = New FileStream(TmpFileName, FileMode.Open)

      Using StreamImage As Drawing.Image = Drawing.Image.FromStream(Reader)
        CustomImageObject.Image = New Drawing.Bitmap(StreamImage)
      End Using

      CustomImageObject.Description = uiGraph1Parameter.Text
      CustomImageList(IndexCounter) = CustomImageObject
      IndexCounter = IndexCounter + 1

      Reader.Close()
      Kill(TmpFileName)
    End If


    ' Graph two takes slot 0 when graph one is unchecked, and slot 1 otherwise.
    If btnGraph2.Checked Then
      TempGraphPane = uiGraph2.GraphPane.Clone()
      CustomImageObject = New CustomImage()
      TempGraphPane.BaseDimension = 3
      TempGraphPane.Rect = RectPane
      'X-axis range is ok
      Using PaneImage As Drawing.Image = TempGraphPane.GetImage
        PaneImage.Save(TmpFileName, System.Drawing.Imaging.ImageFormat.Bmp)
      End Using

      Reader = New FileStream(TmpFileName, FileMode.Open)

      Using StreamImage As Drawing.Image = Drawing.Image.FromStream(Reader)
        CustomImageObject.Image = New Drawing.Bitmap(StreamImage)
      End Using

      CustomImageObject.Description = uiGraph2Parameter.Text
      CustomImageList(IndexCounter) = CustomImageObject
      IndexCounter = IndexCounter + 1

      Reader.Close()
      Kill(TmpFileName)
    End If

    CustomImageObject = Nothing
    Description = MLString.ml_string(1660, " Analysis (Real-Time Monitor) Graph Printout ")

    PrintableOjbects.PrintPreviewForImages(Me.Owner, _
      CustomImageList, _
      Description, _
      MLString.ml_string(1661, " Analysis (Real-Time Monitor) Graph Print Preview "))

    CustomImageList = Nothing
  End Sub

  Private Sub btnFreqResponse_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)


  End Sub

  Private Sub btnTimeResponse_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)


  End Sub

  Private Sub btnStepResponse_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)


  End Sub

  Private Sub btnScrollGraph_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)


  End Sub

  Private Sub btnMaximize_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)


  End Sub

  Private Sub btnGraphHelp_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)


  End Sub

  Private Sub btnExit_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnExit.ItemClick
    ' In monitor mode a stop request is sent first. The form then waits one refresh period (1000
    ' ms) before closing.
    If _Communications IsNot Nothing AndAlso _Communications.CommMode = RTMComms.RTMCommMode.RTMMonitor Then
      Call ProcessStartButton(RTMTestStatusEnum.StopTest)
      Threading.Thread.Sleep(_THREAD_REFRESH_RATE)
    End If
    Me.Close()
  End Sub


  Private Sub BarCheckItem1_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnGraph1.CheckedChanged
    Call SetupVisibleGraphs()
  End Sub

  Private Sub btnGraph2_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnGraph2.CheckedChanged
    Call SetupVisibleGraphs()

    ' This keeps the scroll window above the form after the graph layout changes.
    If Not XAxisForm Is Nothing Then
      XAxisForm.TopMost = True
    End If
  End Sub

  Private Sub btnGraph3_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnGraph3.CheckedChanged
    Call SetupVisibleGraphs()
  End Sub

  Private Sub btnGraph4_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnGraph4.CheckedChanged
    Call SetupVisibleGraphs()
  End Sub

  Private Sub btnScrollGraph_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnScrollGraph.CheckedChanged
    Dim ScrollFormLocation As Point
    If btnScrollGraph.Checked Then
      XAxisForm = New GraphXAxisScroll
      XAxisForm.TopMost = True
      ScrollFormLocation.X = Me.Left
      ' The scroll window opens at this form's left edge, 150 pixels below its top.
      ScrollFormLocation.Y = Me.Top + 150
      XAxisForm.Location = ScrollFormLocation

      ' The scroll range is set before the window is shown.
      Call SetupScrollingForm()
      XAxisForm.Show()
    Else
      XAxisForm.Close()
      XAxisForm = Nothing
    End If
  End Sub


  '-----------------
  'FREQUENCY RESPONSE GRAPH
  '------------
  Private Sub btnFreqResponse_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFreqResponse.CheckedChanged

    ' A running monitor is stopped before a test window opens. The check compares against the
    ' localized "Stop" caption.
    If btnStart.Caption = MLString.ml_string(1659, "Stop") Then
      ProcessStartButton(RTMTestStatusEnum.StopTest)
    End If

    '- temporarily disable the corresponding start
    If btnFreqResponse.Checked Then
      FRForm = New RTMFreqResponseForm
      FRForm.Owner = Me
      FRForm.CommunicationActive = _CommunicationActive
      FRForm.Show()
      ' Frequency and time response tests exclude each other. While one window is open, the other
      ' test's button is disabled.
      btnTimeResponse.Enabled = False

    Else
      FRForm.Close()
      FRForm = Nothing
      btnTimeResponse.Enabled = True

    End If

  End Sub


  Private Sub btnTimeResponse_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTimeResponse.CheckedChanged

    If btnStart.Caption = MLString.ml_string(1659, "Stop") Then
      ProcessStartButton(RTMTestStatusEnum.StopTest)
    End If
    '- temporarily disable the corresponding start
    If btnTimeResponse.Checked Then
      TRForm = New RTMTimeResponseForm
      TRForm.Owner = Me
      TRForm.CommunicationActive = _CommunicationActive
      TRForm.Show()

      btnFreqResponse.Enabled = False


    Else
      TRForm.Close()
      TRForm = Nothing

      btnFreqResponse.Enabled = True



    End If
  End Sub


  Private Sub btnStepResponse_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStepResponse.CheckedChanged

    If btnStart.Caption = MLString.ml_string(1659, "Stop") Then
      ProcessStartButton(RTMTestStatusEnum.StopTest)
    End If

    If btnStepResponse.Checked Then
      STForm = New RTMStepResponseForm
      STForm.CommControl = _Communications
      STForm.CommunicationActive = _CommunicationActive
      ' ShowDialog blocks until the step response window closes, so the form is closed and
      ' released right after it returns.
      STForm.ShowDialog(Me)


      STForm.Close()
      STForm = Nothing

    End If
  End Sub

  Private Sub btnMaximize_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnMaximize.CheckedChanged


    ' The caption names the action the next click takes, which is the opposite of the current
    ' window state.
    If Me.WindowState = FormWindowState.Maximized Then
      btnMaximize.Caption = MLString.ml_string(1655, "Maximize")
      Me.WindowState = FormWindowState.Normal
    Else
      btnMaximize.Caption = MLString.ml_string(1654, "Restore")
      Me.WindowState = FormWindowState.Maximized

    End If
  End Sub

  Private Sub btnGraphHelp_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnGraphHelp.CheckedChanged

    If btnGraphHelp.Checked Then
      GraphHelpForm = New RTMGraphHelp
      GraphHelpForm.TopMost = True
      GraphHelpForm.Show()
    ElseIf GraphHelpForm IsNot Nothing Then
      GraphHelpForm.Close()
    End If

  End Sub


  Private Sub btnStartTest_CheckedChanged(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
    Dim Response As String = ""

    If btnStartTest.Name = "btnStartTest" Then
      If btnStartTest.Checked Then
        btnStartTest.Caption = MLString.ml_string(1663, "Stop Test")
        RTMFormMode = RTMFormModeEnum.RealTimeMode
        _Communications.CommMode = RTMComms.RTMCommMode.Standard
        _Communications.Mainform = Me
        Call ClearGraphs()
        Me.Refresh()

        'set up the system test values on the unit
        Response = _Communications.SendCommand("edit systest 2=100")
        Threading.Thread.Sleep(100)
        Response = _Communications.SendCommand("edit systest 7=200")
        Threading.Thread.Sleep(100)
        Response = _Communications.SendCommand("edit systest 3=100")
        Threading.Thread.Sleep(100)
        Response = _Communications.SendCommand("edit systest 50=1000")
        Threading.Thread.Sleep(100)
        Response = _Communications.SendCommand("edit systest 51=49999000")
        Threading.Thread.Sleep(100)
        Response = _Communications.SendCommand("edit systest 52=1000")
        Threading.Thread.Sleep(100)
        Response = _Communications.SendCommand("edit systest 13=3100")
        Threading.Thread.Sleep(100)
        Response = _Communications.SendCommand("edit systest 14=3100")
        Threading.Thread.Sleep(100)
        Response = _Communications.SendCommand("edit systest 61=1000")
        Threading.Thread.Sleep(100)
        Response = _Communications.SendCommand("edit systest 1=100")
        Threading.Thread.Sleep(100)

        ' The form changes to monitor mode before the "R-A=EN" request, so every systest write
        ' above was sent in standard mode.
        _Communications.CommMode = RTMComms.RTMCommMode.RTMMonitor
        AppUtils.Comm.SendCommandGetResponse("R-A=EN", Response, ">", False, 0, -1, False, True)
      Else
        btnStartTest.Caption = "Start Test"
        RTMFormMode = RTMFormModeEnum.ViewData
        Me.Refresh()

        'leave the monitoring mode and reset the system test values
        AppUtils.Comm.SendCommandGetResponse(Chr(27), Response, ">", False, 0, -1, False, True)
        AppUtils.Comm.SendCommandGetResponse(Chr(27), Response, ">", False, 0, -1, False, True)
        _Communications.CommMode = RTMComms.RTMCommMode.Standard
        Threading.Thread.Sleep(100)
        ' On stop only entries 2 and 1 are set back to 0, in that order. The other values written
        ' at start are left on the unit.
        Response = _Communications.SendCommand("edit systest 2=0")
        Threading.Thread.Sleep(100)
        Response = _Communications.SendCommand("edit systest 1=0")
        Threading.Thread.Sleep(100)
      End If
    End If
  End Sub

  Private Sub GraphHelpForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles GraphHelpForm.FormClosing
    'If during close of form at FormClosing event, GraphHelpForm is set to nothing, then the Event error results below
    'during the loop after RTMGraphing.GraphHelpForm was set to Nothing is that a RemoteException error is generated
    'Calling the "Closed" even sets the toolbar to not checked which then causees a loop, as btnGraphHelp_CheckChanged
    '  event reset the class variable
    If btnGraphHelp.Checked Then 'could be a problem still when forms are still open when ending program
      btnGraphHelp.Checked = False
      GraphHelpForm.Close()
      GraphHelpForm = Nothing
    End If
  End Sub

  Private Sub STForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles STForm.FormClosing
    If btnStepResponse.Checked Then 'could be a problem still when forms are still open when ending program
      ' This clears the step toggle when its dialog closes, so the next click opens it again.
      btnStepResponse.PerformClick()
    End If
  End Sub


  Private Sub btnStart_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStart.ItemClick
    ' Any caption other than the localized "Start" is treated as a stop request.
    If btnStart.Caption = MLString.ml_string(2203, "Start") Then
      Call ProcessStartButton(RTMTestStatusEnum.StartTest)
    Else
      Call ProcessStartButton(RTMTestStatusEnum.StopTest)
    End If
  End Sub


  Private Sub btnClear_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnClear.ItemClick
    Call ClearGraphs()

  End Sub

  Private Sub RTMForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
    ' Tooltips are rebuilt with localized text on each Shown event. Clearing first prevents
    ' duplicate lines.
    btnOpen.SuperTip.Items.Clear()
    btnOpen.SuperTip.Items.Add(MLString.ml_string(1743, "Open Graph File"))
    btnSave.SuperTip.Items.Clear()
    btnSave.SuperTip.Items.Add(MLString.ml_string(1745, "Save Graph File"))
    btnPrint.SuperTip.Items.Clear()
    btnPrint.SuperTip.Items.Add(MLString.ml_string(1747, "Print Graphs"))
  End Sub
#End Region

#End Region

#Region " Interface "
  Private Sub uiGraph1Yvalue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiGraph1Yvalue.Click

  End Sub
#End Region

End Class

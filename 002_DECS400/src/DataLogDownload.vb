' A Windows form that shows a device data log by sending "rr" commands through the shared
' AppUtils.DataLog object and filling a report summary box, a record list and the selected
' record's detail boxes from that object's properties. Load and Refresh both run
' UpdateReportSummary, which sends the query, shows the summary and rebuilds the list. Rebuilding
' selects the first item, which raises the selection handler; that handler parses the record
' number, asks the data log for that record's details and copies them into text boxes. Print and
' save buttons take text from the data log and pass it to a Printing object, whose log messages go
' to the application log. Captions are re-translated on each language change.
Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports DECSLibrary

Public Class DataLogDownload
    Private _Commands As AppDataLog.DataCommands
    ''' <summary>
    ''' Declared WithEvents so that UpdateLog_Handler's Handles clause can receive this printer's
    ''' UpdateLog messages.
    ''' </summary>
    Private WithEvents _Print As DECSLibrary.Printing = New Printing

    ''' <summary>
    ''' Subscribes to a shared language-change event, so the handler is removed in the Disposed
    ''' handler; otherwise the shared event would keep a reference to a closed form.
    ''' </summary>
    Public Sub New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

        AddHandler MLRuntime.MLRuntime.LanguageChanged, AddressOf ml_UpdateControls

    End Sub

    Private Sub frmDataLogDownload_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Load needs the form to have an owner: the owner's cursor shows a wait state during the
        ' device query and is put back in Finally.
        Try

            Me.Owner.Cursor = Cursors.WaitCursor

            Me.lblRecordListTitle.Text = AppUtils.DataLog.RECORD_LIST_TITLE

            UpdateReportSummary()

        Catch ex As Exception

            ' Any failure while loading writes the message and stack trace to the application log
            ' and closes the form instead of showing partial data.
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message + ControlChars.CrLf + ex.StackTrace, "")

            Me.Close()

        Finally

            Me.Owner.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub frmDataLogDownload_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing

    End Sub

    Private Sub frmDataLogDownload_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed

        RemoveHandler MLRuntime.MLRuntime.LanguageChanged, AddressOf ml_UpdateControls

    End Sub

    ''' <summary>
    ''' Sends the "rr" command first and only then reads ReportSummary, then rebuilds the record
    ''' list from the same data log object.
    ''' </summary>
    Private Sub UpdateReportSummary()

        Dim app_data_log As AppDataLog = AppUtils.DataLog

        Me.UpdateStatusBar(app_data_log.UPDATING_REPORT_MESSAGE)

        AppUtils.DataLog.SendDataLogCommand("rr")

        Me.txtReportSummary.Text = app_data_log.ReportSummary

        UpdateRecordList()

        ' Only clears this local reference; the shared AppUtils.DataLog object is not affected.
        app_data_log = Nothing

    End Sub

    ''' <summary>
    ''' Rebuilds the list box from RecordList and makes sure the detail fields match the new list,
    ''' either through the selection event or by clearing them directly.
    ''' </summary>
    Private Sub UpdateRecordList()

        Dim i As Integer

        Dim app_data_log As AppDataLog = AppUtils.DataLog

        Me.UpdateStatusBar(app_data_log.UPDATING_RECORD_LIST_MESSAGE)

        Me.lstRecordList.Items.Clear()

        ' With an empty RecordList the copy loop is skipped and the list stays empty.
        If (app_data_log.RecordList.Length > 0) Then

            For i = 0 To app_data_log.RecordList.Length - 1

                Me.lstRecordList.Items.Add(app_data_log.RecordList(i))

            Next

        End If

        If (Me.lstRecordList.Items.Count > 0) Then

            ' The list was just cleared, so moving the index from -1 to 0 raises
            ' SelectedIndexChanged, and that handler loads the first record's details.
            Me.lstRecordList.SelectedIndex = 0

        Else

            ' No selection event will fill the detail boxes here, so the selected record is reset
            ' to 0 with an empty summary and the boxes are refreshed by hand.
            Me.lstRecordList.ClearSelected()

            app_data_log.ClearSelectedRecordInfo()

            app_data_log.SelRecord = 0
            app_data_log.SelRecordSummary = ""
            Me.RefreshSelRecordInfo()

        End If

        Me.UpdateStatusBar("")

        app_data_log = Nothing

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        UpdateReportSummary()

    End Sub

    Private Sub btnTriggerRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTriggerRecord.Click

        ' Unlike stop and the counter resets, triggering does not refresh the summary; the new
        ' record shows up only after Refresh.
        AppUtils.DataLog.SendDataLogCommand("rr=trig")

    End Sub

    Private Sub btnStopRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStopRecord.Click

        AppUtils.DataLog.SendDataLogCommand("rr=stop")

        UpdateReportSummary()

    End Sub

    Private Sub btnResetNewRecordCounter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetNewRecordCounter.Click

        AppUtils.DataLog.SendDataLogCommand("rr=0")

        UpdateReportSummary()

    End Sub

    Private Sub btnResetTotalRecordCounter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetTotalRecordCounter.Click

        AppUtils.DataLog.SendDataLogCommand("rr=reset")

        UpdateReportSummary()

    End Sub

    Private Sub btnPrintRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintRecord.Click

        PrintOrSaveRecord(True)

    End Sub

    Private Sub btnSaveRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveRecord.Click

        PrintOrSaveRecord(False)

    End Sub

    ''' <summary>
    ''' True opens a print preview and False prints to file. Both paths first fetch the selected
    ''' record's information with the second argument set to True, whereas the selection handler
    ''' passes False.
    ''' </summary>
    Private Sub PrintOrSaveRecord(Optional ByVal p_Print As Boolean = True)

        Dim preview_header As String

        Try

            Dim app_data_log As AppDataLog = AppUtils.DataLog

            Me.UpdateStatusBar(app_data_log.UPDATING_SEL_RECORD_MESSAGE)

            AppUtils.DataLog.UpdateSelectedRecordInfo(Me, True)

            Me.UpdateStatusBar("")

            Dim PrintOption As String = AppDataLog.PrintOptions.RECORD.ToString
            Dim ReportText() As String = AppUtils.DataLog.GetText(AppDataLog.PrintOptions.RECORD)
            ' With the default strings and PrintOptions.RECORD, whose ToString is the enum name,
            ' the header becomes "DECS-400 Data Log RECORD".
            Dim PrintHeader As String = "DECS-400" + MLRuntime.MLString.ml_string(1595, " Data Log ") + PrintOption
            Dim ReportHeader As String

            ' The record count is checked only after the record information has been fetched; an
            ' empty list shows an information box and nothing is printed.
            If (Me.lstRecordList.Items.Count > 0) Then

                If (p_Print) Then

                    preview_header = PrintHeader + MLRuntime.MLString.ml_string(1335, " Print Preview...")

                    _Print.PrintPreview(Me.Owner, ReportText, PrintHeader, "Print Preview")

                Else

                    ReportHeader = PrintHeader + MLRuntime.MLString.ml_string(1336, " Print To File...")

                    _Print.PrintToFile(ReportText, ReportHeader)

                End If

            Else

                MessageBox.Show(MLRuntime.MLString.ml_string(1337, "There are no records available."), MLRuntime.MLString.ml_string(1338, "Data Log - No Records Available"), MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

            app_data_log = Nothing

        Catch ex As Exception

            ' Errors are logged and swallowed, so the user gets no message when printing or saving
            ' fails.
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message + ControlChars.CrLf + ex.StackTrace, "")

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Same header logic as PrintOrSaveRecord, but for PrintOptions.REPORT. There is no
    ''' record-count check and no Try block, so exceptions propagate to the button's click handler.
    ''' </summary>
    Private Sub PrintOrSaveReport(Optional ByVal p_Print As Boolean = True)

        Dim preview_header As String

        Dim PrintOption As String = AppDataLog.PrintOptions.REPORT.ToString
        Dim ReportText() As String = AppUtils.DataLog.GetText(AppDataLog.PrintOptions.REPORT)
        Dim PrintHeader As String = "DECS-400" + MLRuntime.MLString.ml_string(1595, " Data Log ") + PrintOption
        Dim ReportHeader As String

        If (Not p_Print) Then

            ReportHeader = PrintHeader + MLRuntime.MLString.ml_string(1336, " Print To File...")

            _Print.PrintToFile(ReportText, ReportHeader)

        Else
            If (p_Print = True) Then

                preview_header = PrintHeader + MLRuntime.MLString.ml_string(1335, " Print Preview...")

                _Print.PrintPreview(Me.Owner, ReportText, PrintHeader, "Print Preview")

            End If

        End If

    End Sub

    Private Sub btnPrintReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintReport.Click

        PrintOrSaveReport(True)

    End Sub

    Private Sub btnSaveReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveReport.Click

        PrintOrSaveReport(False)

    End Sub

    ''' <summary>
    ''' Forwards each message that the Printing object raises to the application log file.
    ''' </summary>
    Private Sub UpdateLog_Handler(ByVal Message As String) Handles _Print.UpdateLog

        AppUtils.FileIO.UpdateLog(Message, "")

    End Sub

    Private Sub btnDownloadRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownloadRecord.Click

        Dim msg As String

        ' Modem connections are refused before any download dialog is created.
        If (AppUtils.Comm.ModemConnection) Then

            msg = MLRuntime.MLString.ml_string(1339, "Record download currently not supported for modem connections.")
            MessageBox.Show(msg, MLRuntime.MLString.ml_string(1340, "X-Modem Downloads Currently Not Supported"), MessageBoxButtons.OK, MessageBoxIcon.Information)

            Exit Sub

        End If

        ' ComtradeDownload is given the selected item's full text as RecordInfo and shown modally.
        ' It is disposed after either branch, because a form shown with ShowDialog is not disposed
        ' automatically when it closes.
        Dim RecordDownload As New ComtradeDownload

        If (Me.lstRecordList.Items.Count > 0) Then

            RecordDownload.RecordInfo = Me.lstRecordList.SelectedItem.ToString

            RecordDownload.ShowDialog(Me)

        Else

            msg = MLRuntime.MLString.ml_string(1341, "There are no records to download.")
            MessageBox.Show(msg, MLRuntime.MLString.ml_string(1342, "No Records"), MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
        RecordDownload.Dispose()

    End Sub

    ''' <summary>
    ''' Keeps SelRecord and the detail boxes in step with the list selection. The handler also runs
    ''' during programmatic changes, such as the initial select in UpdateRecordList.
    ''' </summary>
    Private Sub lstRecordList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstRecordList.SelectedIndexChanged

        Dim SelectedItem As String

        Dim app_data_log As AppDataLog = AppUtils.DataLog

        ' Clearing the list box raises this event with nothing selected while RecordList still
        ' holds the records, so the selection is tested too.
        If (app_data_log.RecordList.Length > 0) AndAlso (Me.lstRecordList.SelectedItem IsNot Nothing) Then

            SelectedItem = Me.lstRecordList.SelectedItem.ToString

            ' The record number is the first three characters of the trimmed item text, so " 005
            ' ..." gives 5. An item shorter than three characters, or one whose prefix is not
            ' numeric, makes this line throw.
            app_data_log.SelRecord = CInt(SelectedItem.Trim.Substring(0, 3))

        Else

            app_data_log.SelRecord = 0
            app_data_log.ClearSelectedRecordInfo()

        End If

        Me.UpdateStatusBar(app_data_log.UPDATING_SEL_RECORD_MESSAGE)

        ' Runs in both branches, so a cleared selection also requests record information, with
        ' SelRecord set to 0.
        AppUtils.DataLog.UpdateSelectedRecordInfo(Me, False)

        RefreshSelRecordInfo()

        Me.UpdateStatusBar("")

        app_data_log = Nothing

    End Sub

    ''' <summary>
    ''' Copies the data log's cached SelRecord values into the read-only detail boxes. It must run
    ''' after anything that changes the selected record, or the boxes will show stale values.
    ''' </summary>
    Private Sub RefreshSelRecordInfo()

        Dim app_data_log As AppDataLog = AppUtils.DataLog

        Me.txtTriggerSource.Text = app_data_log.SelRecordTrigSource

        Me.txtPreTrigPoints.Text = app_data_log.SelRecordPreTrigPoints
        Me.txtPostTrigPoints.Text = app_data_log.SelRecordPostTrigPoints
        Me.txtTotalPoints.Text = app_data_log.SelRecordTotalPoints
        Me.txtSampleRate.Text = app_data_log.SelRecordSampleRate
        Me.txtNumOfParams.Text = app_data_log.SelRecordNumOfParams

        app_data_log = Nothing

    End Sub

    Private Sub UpdateStatusBar(ByVal p_Text As String)

        Me.StatusBar.Text = p_Text

    End Sub

    ''' <summary>
    ''' Each caption comes from ml_string, given a string id and the default text to fall back on.
    ''' The method runs when LanguageChanged fires; neither the constructor nor Load calls it.
    ''' </summary>
    Private Sub ml_UpdateControls()

        Me.Text = MLRuntime.MLString.ml_string(34, "Data Log Viewer")

        Me.btnClose.Text = MLRuntime.MLString.ml_string(817, "&Close")
        Me.btnDownloadRecord.Text = MLRuntime.MLString.ml_string(47, "Download Selected Record")
        Me.btnPrintRecord.Text = MLRuntime.MLString.ml_string(43, "Print Record")
        Me.btnPrintReport.Text = MLRuntime.MLString.ml_string(39, "Print Report")
        Me.btnRefresh.Text = MLRuntime.MLString.ml_string(48, "Refresh Summary / List")
        Me.btnResetNewRecordCounter.Text = MLRuntime.MLString.ml_string(38, "Reset New Record Counter")
        Me.btnResetTotalRecordCounter.Text = MLRuntime.MLString.ml_string(44, "Reset Total Record Counter")
        Me.btnSaveRecord.Text = MLRuntime.MLString.ml_string(42, "Save Record")
        Me.btnSaveReport.Text = MLRuntime.MLString.ml_string(40, "Save Report")
        Me.btnStopRecord.Text = MLRuntime.MLString.ml_string(46, "Stop Record")
        Me.btnTriggerRecord.Text = MLRuntime.MLString.ml_string(45, "Trigger Record")
        Me.Label1.Text = MLRuntime.MLString.ml_string(818, "Report Summary")
        Me.Label2.Text = MLRuntime.MLString.ml_string(37, "Record List")
        Me.Label3.Text = MLRuntime.MLString.ml_string(41, "Selected Record Information")
        Me.Label4.Text = MLRuntime.MLString.ml_string(50, "Pre-Trig Points")
        Me.Label5.Text = MLRuntime.MLString.ml_string(51, "Post-Trig Points")
        Me.Label6.Text = MLRuntime.MLString.ml_string(52, "Total Points")
        Me.Label7.Text = MLRuntime.MLString.ml_string(53, "Sample Interval {sec}")
        Me.Label8.Text = MLRuntime.MLString.ml_string(54, "Number Of Parameters")
        Me.Label9.Text = MLRuntime.MLString.ml_string(55, "Trigger Source")

    End Sub

End Class

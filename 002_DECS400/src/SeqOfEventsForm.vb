' Shows the device's sequence-of-events report: a combo box chooses which event set to request,
' and the form shows the returned event list and report summary and can print or save that set.
' Each request passes through SendEventDisplayCommand, which sends a command through
' AppObjects.AppUtils.SeqOfEvents and then reads that object's EventList and ReportSummary back
' into the text boxes. The combo's selected index is cast straight to
' SequenceOfEvents.EventDisplayList, so the order of its items must match that enum's numeric
' values. Labels are re-translated whenever the language changes, through a handler that is
' attached in the constructor and detached on dispose.
Imports System.ComponentModel
Imports DECSLibrary
Public Class SeqOfEventsForm
    Private _SOECommands As SequenceOfEvents.DataCommands

    ''' <summary>
    ''' Declared WithEvents so that the printer's UpdateLog event can be routed to the application
    ''' log by UpdateLog_Handler.
    ''' </summary>
    Private WithEvents _print As New DECSLibrary.Printing
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The items are added in enum order, because each index is later cast to EventDisplayList,
        ' so index 0 ("New") must match the first enum value, and so on.
        cboEventDisplay.Items.Clear()
        cboEventDisplay.Items.Add(MLString.ml_string(1960, "New"))
        cboEventDisplay.Items.Add(MLString.ml_string(1961, "Most Recent"))
        cboEventDisplay.Items.Add(MLString.ml_string(1962, "Alarm"))
        cboEventDisplay.Items.Add(MLString.ml_string(1963, "I/O"))
        cboEventDisplay.Items.Add(MLString.ml_string(682, "Mode"))

        ' This handler is removed in frmSeqOfEvents_Disposed, so the language event does not keep
        ' a reference to a closed form.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

#Region " Form_Load Logic "
    Private Sub frmSeqOfEvents_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Uses the owner's cursor, so the form must be shown with an owner set.
            Me.Owner.Cursor = System.Windows.Forms.Cursors.WaitCursor

            ' The index starts at -1 after Items.Clear, so setting it to 0 raises
            ' SelectedIndexChanged, which sends the first display command.
            cboEventDisplay.SelectedIndex = 0

        Catch thisEx As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & thisEx.Message & vbCrLf & thisEx.StackTrace, "")
            Me.Close()
        Finally
            Me.Owner.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub
#End Region

#Region " Closing Function "
    Private Sub frmSeqOfEvents_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

    End Sub

    Private Sub frmSeqOfEvents_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub
#End Region

#Region " Begin Form Logic "
    Private Sub UpdateReportSummary()
        ' The "rs" command refreshes the device report before ReportSummary is read.
        AppObjects.AppUtils.SeqOfEvents.SendSOECommand("rs")
        Me.txtSeqHeader.Text = AppObjects.AppUtils.SeqOfEvents.ReportSummary
    End Sub

    Private Sub UpdateEventList()
        Me.txtSeqEvents.Text = AppObjects.AppUtils.SeqOfEvents.EventList
    End Sub

    Public Sub SendEventDisplayCommand(ByVal p_Event As SequenceOfEvents.EventDisplayList)
        ' The status text is built from the combo's current item, not from p_Event, so the two can
        ' differ when this is called directly.
        StatusBar.Text = AppObjects.AppUtils.GetString(AppUtilities.VariousStrings.UPDATING) & " " & cboEventDisplay.SelectedItem.ToString & " " & MLString.ml_string(1728, "Event(s), ") & AppObjects.AppUtils.GetString(AppUtilities.VariousStrings.PLEASE_WAIT)

        With AppObjects.AppUtils.SeqOfEvents
            ' An unmatched value sends no command, but the list and summary are still refreshed
            ' from what SeqOfEvents last held.
            Select Case p_Event
                Case SequenceOfEvents.EventDisplayList.MOST_RECENT_EVENT
                    .SendSOECommand("rs-1")
                Case SequenceOfEvents.EventDisplayList.NEW_EVENTS
                    .SendSOECommand("rs-new")
                Case SequenceOfEvents.EventDisplayList.NEW_ALARM
                    .SendSOECommand("rs-alm")
                Case SequenceOfEvents.EventDisplayList.NEW_IO
                    .SendSOECommand("rs-io")
                Case SequenceOfEvents.EventDisplayList.NEW_MODE
                    .SendSOECommand("rs-mode")
            End Select
            ' The event list is read before UpdateReportSummary sends its own "rs" command.
            UpdateEventList()
            UpdateReportSummary()
        End With
        StatusBar.Text = ""
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub cboEventDisplay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEventDisplay.SelectedIndexChanged
        Try
            ' An invalid index, such as -1, still gets cast; any exception is logged, not shown.
            SendEventDisplayCommand(CType(cboEventDisplay.SelectedIndex, SequenceOfEvents.EventDisplayList))
        Catch thisEx As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & thisEx.Message & vbCrLf & thisEx.StackTrace, "")
        End Try
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        PrintPreview(cboEventDisplay.SelectedItem.ToString)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        PrintToFile(cboEventDisplay.SelectedItem.ToString)
    End Sub
#End Region

#Region " Various Form Logic "
    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        Try
            StatusBar.Text = MLString.ml_string(1729, "Resetting New Events, ") & AppObjects.AppUtils.GetString(AppUtilities.VariousStrings.PLEASE_WAIT)
            ' Clears the device's new-event set, then refreshes the summary so its counts show the
            ' reset.
            AppObjects.AppUtils.SeqOfEvents.SendSOECommand("rs-new=0")

            UpdateReportSummary()

            ' Setting SelectedIndex to the value it already has raises no change event, so when
            ' "New" is already selected the command is sent directly. Otherwise, changing the
            ' index to 0 triggers the handler.
            If cboEventDisplay.SelectedIndex <> 0 Then
                cboEventDisplay.SelectedIndex = 0
            Else
                SendEventDisplayCommand(CType(cboEventDisplay.SelectedIndex, SequenceOfEvents.EventDisplayList))
            End If
        Catch thisEx As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & thisEx.Message & vbCrLf & thisEx.StackTrace, "")
        Finally
            StatusBar.Text = ""
        End Try
    End Sub

#End Region

#Region " Print "
    Private Sub PrintToFile(ByVal eventsToDisplay As String)
        ' Passes the combo's displayed text to GetText, so the event set that gets saved depends
        ' on that label.
        Dim txtToPrint() As String = AppObjects.AppUtils.SeqOfEvents.GetText(eventsToDisplay)
        Dim docName As String = MLString.ml_string(1731, "Print Sequence Of Events To File...")
        _print.PrintToFile(txtToPrint, docName)
    End Sub
    Private Sub PrintPreview(ByVal eventsToDisplay As String)
        Dim txtToPrint() As String
        Dim theDocument As String
        Dim previewName As String

        Try

            txtToPrint = AppObjects.AppUtils.SeqOfEvents.GetText(eventsToDisplay)
            theDocument = "DECS-400" & MLString.ml_string(1730, " Sequence Of Events")
            previewName = "DECS-400" & MLString.ml_string(1732, " Sequence Of Events Print Preview")

            ' The preview is parented to the owner form, not to this one.
            _print.PrintPreview(Me.Owner, txtToPrint, theDocument, previewName)
        Catch thisEx As Exception
            AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & thisEx.Message & vbCrLf & thisEx.StackTrace, "")
        End Try
    End Sub
#End Region

#Region " Event Handlers "
    Private Sub UpdateLog_Handler(ByVal message As String) Handles _print.UpdateLog
        Call AppObjects.AppUtils.FileIO.UpdateLog(message, "")
    End Sub
#End Region

    Private Sub ml_UpdateControls()
        MyBase.Text = MLString.ml_string(677, "Sequence Of Events Reporting")

        btnClose.Text = MLString.ml_string(1253, "&Close")
        btnPrint.Text = MLString.ml_string(680, "&Print")
        btnReset.Text = MLString.ml_string(679, "&Reset New Event List")
        btnSave.Text = MLString.ml_string(8, "&Save")

        ' Items are replaced by index, which relies on the five entries added in the constructor
        ' still being present.
        cboEventDisplay.Items(0) = MLString.ml_string(1960, "New")
        cboEventDisplay.Items(1) = MLString.ml_string(1961, "Most Recent")
        cboEventDisplay.Items(2) = MLString.ml_string(2041, "New Alarm")
        cboEventDisplay.Items(3) = MLString.ml_string(2042, "New I/O")
        cboEventDisplay.Items(4) = MLString.ml_string(2043, "New Mode")

        Label1.Text = MLString.ml_string(36, "Report Summary")
        Label2.Text = MLString.ml_string(678, "Event List")
        Label4.Text = MLString.ml_string(681, "Events To Display")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Re-sends the command for the current selection to refresh the display.
        SendEventDisplayCommand(CType(cboEventDisplay.SelectedIndex, SequenceOfEvents.EventDisplayList))
    End Sub
End Class

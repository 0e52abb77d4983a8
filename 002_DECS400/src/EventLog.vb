Option Strict Off
Option Explicit On

Imports DECSLibrary
Imports DECSLibrary.FileIO

Public Class EventLog
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

    End Sub

    Private Sub EventLog_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

#Region " Form Events"
    Private Sub frmEventLog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadEvents()
    End Sub
#End Region

#Region " Private Procedures"
    ''' <summary>
    ''' Loads event information into the screen.
    ''' </summary>
    Private Sub LoadEvents()

        Dim strEvents As String
        Dim nNewFile As Integer
        Dim ALog As LogEntries = AppObjects.AppUtils.FileIO.EventLog

        ' An empty log clears the box, so an earlier list never stays on screen.
        If ALog.Count <= 0 Then
            txtEvents.Text = ""
            Return
        Else
            strEvents = ""

            For nNewFile = 1 To ALog.Count
                ' The loop counter runs from 1 but the log is indexed from 0, so each entry is
                ' read at nNewFile - 1.
                With ALog(nNewFile - 1)
                    ' Each entry becomes one line: date, space, time, " : ", message, then CRLF.
                    strEvents = strEvents & .DateStamp & " " & .TimeStamp & " : " & .Message & vbCrLf
                End With
            Next nNewFile

            'with date and time of event, and description of what the event is
            txtEvents.Text = strEvents
            ' Leaves no text selected after the box is filled.
            txtEvents.SelectionLength = 0
        End If

        Return
    End Sub

    Private Sub mnuRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefresh.Click
        LoadEvents()
    End Sub

#End Region

#Region " MultiLanguage Support "
    ''' <summary>
    ''' Update the text displayed in the controls on this window.
    ''' </summary>
    Private Sub ml_UpdateControls()
        Me.Text = MLString.ml_string(839, "Event Log")
        Me.mnuRefresh.Text = MLString.ml_string(130, "Refresh")
    End Sub
#End Region

End Class

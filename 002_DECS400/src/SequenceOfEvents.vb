' Sends sequence-of-events report commands to the connected device and keeps the cleaned reply,
' either as a report summary or as an event list starting at a known column header. GetText then
' merges both stored strings into a line array for display, so ParseData must have filled both of
' them first. Splitting a string that was never set fails. View opens the events dialog only while
' the link is open, and otherwise shows a comm error message.
Imports CalnoVex
Public Class SequenceOfEvents

  ''' <summary>
  ''' The constants are the command strings sent to the device; ParseData matches the same literals
  ''' directly in its Select Case.
  ''' </summary>
  Public Structure DataCommands
    Public Const REPORT_SUMMARY As String = "rs"
    Public Const NEW_EVENTS As String = "rs-new"
    Public Const MOST_RECENT_EVENT As String = "rs-1"
    Public Const NEW_ALARM As String = "rs-alm"
    Public Const NEW_IO As String = "rs-io"
    Public Const NEW_MODE As String = "rs-mode"
    Public Const RESET_NEW As String = "rs-new=0"

    Public Count As Integer 'number of items in the structure
  End Structure

  Public Enum EventDisplayList
    NEW_EVENTS
    MOST_RECENT_EVENT
    NEW_ALARM
    NEW_IO
    NEW_MODE
  End Enum

  ''' <summary>
  ''' ParseData looks for these headers in this order: the English header through the localisation
  ''' lookup, then the fixed French and Russian ones.
  ''' </summary>
  Public EVENT_LIST_TITLE As String = MLString.ml_string(1964, "--DATE--  ----TIME----  --------POINT DESCRIPTION--------")
  Public EVENT_LIST_TITLE_FR As String = "--DATE--  ----TEMPS----  --------DESCRIPTION POINT-------- --STATUT -- "
  Public EVENT_LIST_TITLE_RUS As String = "--ДАТА--  ----ВРЕМЯ---  ------------ОПИСАНИЕ------------ --СТАТУС-- "
  Public NO_EVENTS_TO_REPORT As String = MLString.ml_string(1965, "NO EVENTS TO REPORT")

  Private _ReportSummary As String
  Private _EventList As String
  Private _Command As String
  Private _soe_flag As Boolean


  Public Sub SendSOECommand(ByVal p_Command As String)
    Dim response As String = ""
    ' Blocks until the device reply ending in the ">" prompt arrives, then stores it by command.
    AppObjects.AppUtils.Comm.SendCommandGetResponse(p_Command, response, ">", True, 0, 15000, False, True)
    ParseData(response, p_Command)
  End Sub


  Public Property ReportSummary() As String
    Get
      Return _ReportSummary
    End Get
    Set(ByVal Value As String)
      _ReportSummary = Value
    End Set
  End Property

  Public Property EventList() As String
    Get
      Return _EventList
    End Get
    Set(ByVal Value As String)
      _EventList = Value
    End Set
  End Property

  Public ReadOnly Property Command() As String
    Get
      Return _Command
    End Get
  End Property


  Public Sub View(ByRef MainMDI As MDIMainForm)

    'this needs to be on the parent thread
    If AppObjects.AppUtils.Comm.IsConnected Then
      Dim SOEform As New SeqOfEventsForm
      SOEform.ShowDialog(AppObjects.AppScreens.MainMDI)
      SOEform.Dispose()
    Else
      AppObjects.AppUtils.DisplayMessageBox(AppUtilities.MessageCases.CommError, Nothing, Nothing, MLString.ml_string(1422, "Comm is not open."))
    End If

  End Sub

  Public Sub ParseData(ByVal p_Data As String, ByVal command As String)

    Dim temp As String
    Dim temp2 As String
    ' Drops every ">" in the text and the upper-case echo of the command where the text starts
    ' with it (a case-sensitive match).
    temp = p_Data.Replace(">", "").Trim
    If temp.StartsWith(UCase(command), StringComparison.Ordinal) Then temp = temp.Substring(command.Length).Trim

    temp2 = AppObjects.AppUtils.ConvertDeviceStringToUnicode(temp)
    ' Commands not listed here leave both stored strings unchanged.
    Select Case command

      Case "rs"
        _ReportSummary = temp2

      Case "rs-new", "rs-alm", "rs-io", "rs-mode", "rs-1", "rs-new=0"

        ' InStr returns 0 when the header is absent, which converts to False; when it is found,
        ' any text before the header is dropped from the list.
        If InStr(temp2, EVENT_LIST_TITLE) Then
          _EventList = temp2.Substring(temp2.IndexOf(EVENT_LIST_TITLE))
        ElseIf InStr(temp2, EVENT_LIST_TITLE_FR) Then
          _EventList = temp2.Substring(temp2.IndexOf(EVENT_LIST_TITLE_FR))
        ElseIf InStr(temp2, EVENT_LIST_TITLE_RUS) Then
          _EventList = temp2.Substring(temp2.IndexOf(EVENT_LIST_TITLE_RUS))
        Else
          _EventList = NO_EVENTS_TO_REPORT
        End If
    End Select

  End Sub

  ''' <summary>
  ''' Builds the display lines: the summary lines, then one blank line, then a heading made from the
  ''' upper-cased argument plus " EVENTS:", then the event lines. Text is split on CR, and LF
  ''' characters are stripped from each line.
  ''' </summary>
  Public Function GetText(ByVal p_EventsToDisplay As String) As String()

    Dim sep(0) As Char
    sep(0) = CType(vbCr, Char)
    Dim aryEvent As String() = _ReportSummary.Split(sep)
    Dim aryEventList As String() = _EventList.Split(sep)
    Dim ctr As Integer
    ' The declared upper bound gives one element more than is filled. With 3 summary lines and 4
    ' event lines: 0–2 summary, 3 blank, 4 heading, 5–8 events, and 9 stays Nothing.
    Dim events(aryEvent.Length + 2 + aryEventList.Length) As String
    Dim n As Integer = aryEvent.Length

    For ctr = 0 To n - 1
      events(ctr) = aryEvent(ctr).Replace(vbLf, "")
    Next

    events(n) = ""
    events(n + 1) = UCase(p_EventsToDisplay) & MLString.ml_string(1727, " EVENTS:")
    For ctr = 0 To aryEventList.Length - 1
      events(n + ctr + 2) = aryEventList(ctr).Replace(vbLf, "")
    Next
    Return events
  End Function


End Class

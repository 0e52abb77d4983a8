Imports DECSLibrary

''' <summary>
''' Connections are keyed by destination code and timer lines by source code, so each can be stored
''' once. SortedList keeps entries in key order, and GetCommandAsString indexes in that order.
''' </summary>
<Serializable()> _
Public Class PLCCommandClass
    Inherits SortedList
    Public Const REDEFINED_MESSAGE = "Input already defined"
    Private _version As String = "1.00.00.00"
    ''' <summary>
    ''' Holds the last timer mode read by the text overload. While it is "0", timer value lines are
    ''' dropped, so a mode line must be read before its T1 and T2 lines.
    ''' </summary>
    Private _timerMode As String = "0"

    Public ReadOnly Property Version() As String
        Get
            Return _version
        End Get
    End Property

    ''' <summary>
    ''' Handles save operations for timers as there are 3 lines for each timer. 
    ''' In the PLC Logic has source only without a destination. Timers are ONLY 
    ''' allowed as sources.  
    ''' </summary>
    ''' <param name="Source"></param>
    ''' <param name="Destination"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SaveCommand(ByRef Source As PLCData, ByRef Destination As PLCData) As Boolean
        Dim SaveSuccessful As Boolean = True
        Dim key As String = Source.ConvertToString
        Dim cmd As New Command

        Try
            ' add timer. Length must be increased to fit all 3 lines.
            If Source.reference = 4 Then
                ' Reference 4 marks a timer. It is stored as three entries with no destination:
                ' the mode at the given element and T1 and T2 at the next two, each keyed by its
                ' own code.
                cmd.source = Source
                key = Source.ConvertToString
                If Contains(key) Then
                    MessageBox.Show(PLCGlobal.AppUtils.Apputils.Substitute(ml_string(133, "SOURCE '%0' will not be saved."), _
                                                 PLCGlobal.AppUtils.PLCPrinting.GetDescription(Source, True, False, False)), REDEFINED_MESSAGE, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return False ' do not save if input is already defined
                End If
                Add(key, cmd)   ' for mode
                ' add t1 and t2 nodes
                For i As Integer = Source.element + 1 To Source.element + 2
                    Dim cmd2 As New Command
                    Dim SourceIn2 As New PLCData
                    Source.CopyTo(SourceIn2)
                    SourceIn2.element = i.ToString.PadLeft(2, "0")
                    key = SourceIn2.ConvertToString
                    cmd2.source = SourceIn2
                    Add(key, cmd2)
                    cmd2 = Nothing
                Next

                ' Leaves the Try, so timers skip the connection checks and return True.
                Exit Try
            End If

            ' add connection
            Dim DestinationString As String = Destination.ConvertToString
            ' InStr matching finds the source code anywhere in any stored command text, on either
            ' side of "=" or inside a longer code.
            If ContainsPartialValue(key) >= 0 Then
                MessageBox.Show(PLCGlobal.AppUtils.Apputils.Substitute(ml_string(134, "SOURCE '%0' will not be saved."), _
                                                 PLCGlobal.AppUtils.PLCPrinting.GetDescription(Source, True, False, False)), REDEFINED_MESSAGE, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False ' do not save if input is already defined
            End If
            ' One source per destination: a destination code already present as a key is rejected.
            If Contains(DestinationString) Then
                MessageBox.Show(PLCGlobal.AppUtils.Apputils.Substitute(ml_string(135, "DESTINATION '%0' will not be saved."), PLCGlobal.AppUtils.PLCPrinting.GetDescription(Destination, False, True, False)), REDEFINED_MESSAGE, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False ' do not save if input is already defined
            End If
            cmd.source = Source
            cmd.destination = Destination
            Add(DestinationString, cmd)

        Catch ex As Exception
            ' This also catches the ArgumentException that SortedList.Add throws for a duplicate
            ' key.
            MessageBox.Show(ex.Message, ml_string(136, "Error Saving Logic"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        cmd = Nothing
        Return SaveSuccessful
    End Function

    ''' <summary>
    ''' Adds data to the logic.
    ''' This function is usually called from FileLogic to save data
    ''' coming from a textFile. The input format will be differet
    ''' from the saveCommand call because the timer data MUST go on
    ''' one line as (number.numbernumber=number) vs (number.number,
    ''' number.number, number.number, number.number). The only time 
    ''' this function should be called is when loading data from a
    ''' text file. This is how uploads work. Normal operations 
    ''' use the other save function.
    ''' </summary>
    ''' <param name="CommandString"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SaveCommand(ByVal CommandString As String, Optional ByVal flagFilterInputsAlreadyDefined As Boolean = True) As Boolean
        Dim SaveSuccessful As Boolean = True
        ' Lines look like "source=destination" or "timer node=value". Text with more than one "="
        ' leaves both sides empty and is rejected below.
        Dim data() As String = CommandString.Split("=")
        Dim Source As New PLCData
        Dim Destination As New PLCData
        Dim SourceString As String = ""
        Dim DestinationString As String = ""
        Dim cmd As New Command

        If data.Length = 2 Then
            SourceString = data(0).Trim
            DestinationString = data(1).Trim
        ElseIf data.Length = 1 Then
            ' A line without "=" is a source with no destination.
            SourceString = data(0).Trim
        End If
        If SourceString = "" And DestinationString = "" Then
            Return False    ' no data given
        End If
        ' get timer modes
        Source.ConvertFromString(SourceString)
        ' Timer lines carry a value instead of a destination: elements 1 and 11 hold the mode, 2
        ' and 12 T1, 3 and 13 T2. The value must be numeric text; this overload has no Try, so a
        ' failed conversion reaches the caller. Other reference 4 elements match no case and are
        ' stored without a value.
        If Source.reference = 4 Then
            Select Case Source.element
                Case 1, 11  ' t
                    ' Stored before the check so the following T1 and T2 lines see it.
                    _timerMode = DestinationString
                    If _timerMode.Equals("0") Then
                        Return True ' no timers
                    End If
                    Source.timer_mode = DestinationString
                Case 2, 12
                    If _timerMode.Equals("0") Then
                        Return True ' no timers
                    End If
                    Source.timer_1 = DestinationString
                Case 3, 13
                    If _timerMode.Equals("0") Then
                        Return True ' no timers
                    End If
                    Source.timer_2 = DestinationString

            End Select
            cmd.source = Source
            If flagFilterInputsAlreadyDefined = True Then
                ' Keys are the trimmed text as read, not ConvertToString output, so "4001" and
                ' "04001" are different keys although they parse the same.
                If Contains(SourceString) Then
                    MessageBox.Show(PLCGlobal.AppUtils.Apputils.Substitute(ml_string(137, "SOURCE '%0' will not be saved."), _
                                                 PLCGlobal.AppUtils.PLCPrinting.GetDescription(Source, True, False, False)), REDEFINED_MESSAGE, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return False ' do not save if input is already defined
                End If
            End If

            ' add timer modes or timer values as they are the key
            Add(SourceString, cmd)
            Return SaveSuccessful
        End If

        ' "0" as destination means unconnected; nothing is stored and the line counts as loaded.
        If DestinationString.Equals("0") Then
            Return True
        End If
        Destination.ConvertFromString(DestinationString)
        ' With the flag off, duplicates are not filtered, and an existing destination key makes
        ' Add throw to the caller.
        If flagFilterInputsAlreadyDefined = True Then
            If ContainsPartialValue(SourceString) >= 0 Then
                MessageBox.Show(PLCGlobal.AppUtils.Apputils.Substitute(ml_string(138, "SOURCE '%0' will not be saved."), _
                                             PLCGlobal.AppUtils.PLCPrinting.GetDescription(Source, True, False, False)), REDEFINED_MESSAGE, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False ' do not save if input is already defined
            End If
            If Contains(DestinationString) Then
                MessageBox.Show(PLCGlobal.AppUtils.Apputils.Substitute(ml_string(139, "DESTINATION '%0' will not be saved."), PLCGlobal.AppUtils.PLCPrinting.GetDescription(Destination, False, True, False)), REDEFINED_MESSAGE, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False ' do not save if input is already defined
            End If
        End If

        cmd.source = Source
        cmd.destination = Destination
        Add(DestinationString, cmd)
        cmd = Nothing
        Return SaveSuccessful
    End Function

    ''' <summary>
    ''' Returns a command as a string
    ''' </summary>
    ''' <param name="Index"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetCommandAsString(ByVal Index As Integer) As String
        Dim commandString As String = ""
        ' Index is a position in key order, not insertion order.
        Dim commandList As IList = GetValueList()
        Dim cmd As New Command
        cmd = commandList.Item(Index)

        ' show timer modes or timer values as they are the key
        If cmd.source.reference = 4 Then
            ' Timer entries print their stored value after "=", e.g. mode 2 at "04001" gives
            ' "04001=2". A reference 4 element outside 1-3 and 11-13 gives an empty string.
            Select Case cmd.source.element
                Case 1, 11  ' t
                    commandString = cmd.source.ConvertToString & "=" & cmd.source.timer_mode
                Case 2, 12
                    commandString = cmd.source.ConvertToString & "=" & cmd.source.timer_1
                Case 3, 13
                    commandString = cmd.source.ConvertToString & "=" & cmd.source.timer_2
            End Select
        Else
            ' regular command
            commandString = cmd.source.ConvertToString & "=" & cmd.destination.ConvertToString
        End If

        cmd = Nothing
        Return commandString
    End Function

    ''' <summary>
    ''' tests if the command contains the source or destination. returns index else -1 if not found
    ''' </summary>
    ''' <param name="partialValue"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ContainsPartialValue(ByVal partialValue As String) As Integer
        Dim commandString As String
        ' Every command's text is rebuilt on each call, so cost grows with Count.
        For i As Integer = 0 To Count - 1
            commandString = GetCommandAsString(i)
            ' InStr returns a 1-based position or 0, so any match is true. An empty partialValue
            ' matches at once, giving 0 whenever the list is not empty.
            If InStr(commandString, partialValue) Then
                Return i
            End If
        Next i
        Return -1
    End Function

End Class

''' <summary>
''' Destination stays a default PLCData for timer entries.
''' </summary>
<Serializable()> _
Public Class Command
    Public source As New PLCData
    Public destination As New PLCData
    Public Sub New()
    End Sub
End Class

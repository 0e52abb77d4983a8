' Polls a DECS device on a background thread and copies its metering, alarm, status-bit and
' setpoint values into the AppUtils.Settings tables. The nested MeterTask first works out the
' exact reply length it expects for each section from the HiData, LoAData and LoBData tables.
' DoTask then cycles through pcmt1, pcmt2, pcsc and five "rpc SPT" reads. Every reply goes through
' ParseData_METER, which routes it to the hex-field parsers, the change-flag parser or the
' setpoint parser. The StopTask and PauseTask flags, which DoTask checks between steps, both start
' True, so polling waits until Start runs and PauseTask is cleared.
Option Strict Off
Imports System.Threading
Imports System.Timers
Imports DECSLibrary
Imports DECSLibrary.CustomThreading

Public Class Meter
    ''' <summary>
    ''' Runs the metering loop on the thread supplied by ThreadWrapperBase and owns the timer and
    ''' counters shared by the send and parse methods below.
    ''' </summary>
    Public Class MeterTask
        Inherits ThreadWrapperBase
        Implements IDisposable

        ''' <summary>
        ''' Bit numbers count from the right-hand end of the binary alarm string: AlarmsMasked reads
        ''' bit n at character numBits - n, so bit 1 is the last character and RESERVE4 is the first
        ''' of a 32-character string.
        ''' </summary>
        Public Enum AlarmBits
            FieldOvervoltage = 1
            FieldOvercurrent = 2
            GenUndervoltage = 3
            GenOvervoltage = 4
            UnderfreqLimiter = 5
            Oel = 6
            Uel = 7
            FcrMode = 8
            LosVoltage = 9
            SetpointLowerLimit = 10
            SetpointUpperLimit = 11
            FailedToBuildUp = 12
            SystemBelow10Hz = 13
            FieldOvertemp = 14
            EdmOpenDiodeFailed = 15
            EdmShortedDiodeFailed = 16
            Lof = 17
            Scl = 18
            ExcessiveVoltsPerHz = 19
            LofIsoTransducer = 20
            PowerSupplyLow = 21
            PssVoltUnbalanced = 22
            PssCurrUnbalanced = 23
            PssPowerBelowThresh = 24
            PssSpeedFailure = 25
            PssVoltLimit = 26
            ClockReset = 27
            LossOfIrig = 28
            RESERVE1 = 29
            RESERVE2 = 30
            RESERVE3 = 31
            RESERVE4 = 32
        End Enum

        ''' <summary>
        ''' Milliseconds; this is the timer interval when the link is not a modem connection.
        ''' </summary>
        Public Const MAX_METER_TIMEOUT As Integer = 1250
        Public meterthread As MeterTask
        ''' <summary>
        ''' Hex-text framing pieces; their character lengths are added to the expected LoA and LoB
        ''' reply lengths, and SendPCMT builds its request text from them.
        ''' </summary>
        Const _CR_LF_CARROT_SPACE_HEX As String = "0D0A3E20"
        Const _CR_LF_HEX As String = "0D0A"
        Const _PCMT_HEX As String = "50434D54"
        Const _PCMT1_HEX As String = "50434D5431"
        Const _PCMT2_HEX As String = "50434D5432"
        ''' <summary>
        ''' Command names that ParseData_METER compares against to choose the LoA or the LoB parser
        ''' for the rest of a pcmt reply.
        ''' </summary>
        Const _PCMT1 As String = "pcmt1"
        Const _PCMT2 As String = "pcmt2"

        ''' <summary>
        ''' The Elapsed handler stops the timer on its first firing, so it behaves as a one-shot
        ''' timeout flag rather than a repeating tick.
        ''' </summary>
        Private WithEvents _MeterTimer As New System.Timers.Timer(MAX_METER_TIMEOUT)

        Private _MainMDI As MDIMainForm
        ''' <summary>
        ''' Loop-control flags read by DoTask between steps; the constructor sets both to True.
        ''' </summary>
        Private _StopTask As Boolean
        Private _PauseTask As Boolean
        ''' <summary>
        ''' Set True by every send method; DoTask resets it to False only when the loop starts.
        ''' </summary>
        Private _ReadingMeterData As Boolean
        Private _MeterRate As Integer
        Private _NumOfExceptions As Integer
        Private _AsciiData As String
        Private _MeterTimerStopped As Boolean
        ''' <summary>
        ''' Expected hex character counts for each reply section, filled in by the Init*PriorityData
        ''' methods; the parsers require an exact match and drop the whole section otherwise.
        ''' </summary>
        Private _TotalHiChars As Integer
        Private _TotalLoAChars As Integer
        Private _TotalLoBChars As Integer
        ''' <summary>
        ''' Per-command timeout in ms, fixed at 250 by the constructor; DoTask also sleeps this long
        ''' for each skipped step while paused.
        ''' </summary>
        Private _WaitTime As Integer
        Private _Alarm As Boolean
        Private _UnitDataChanged As Boolean
        ''' <summary>
        ''' Consecutive failed sends, shared by SendPCMT and SendPCSC, so a success in either one
        ''' resets the count for both.
        ''' </summary>
        Private _retries As Integer
        ''' <summary>
        ''' Number of LoAData and LoBData entries actually parsed, which can be fewer than the table
        ''' counts on older firmware; the parsers loop to these and not to Count.
        ''' </summary>
        Private _NumOfLoAIndexes As Integer
        Private _NumOfLoBIndexes As Integer

        ''' <summary>
        ''' Resets all three sections to defaults and recomputes the expected lengths; the
        ''' constructor calls this, so the settings tables must already be loaded.
        ''' </summary>
        Public Sub ClearPCMTData()
            InitHiPriorityData()
            InitLoAPriorityData()
            InitLoBPriorityData()
        End Sub

        Private Sub InitHiPriorityData()
            Const c_table As String = "HiData"
            Dim index As Integer
            Dim total As Integer = 0

            ' Each HiData entry points through Group and Address at the real setting, which is
            ' reset to its default. StepVal is a byte count that takes two hex characters per
            ' byte, so StepVal 2 adds 4 to the total.
            For index = 1 To AppUtils.Settings(c_table).Count
                With AppUtils.Settings(c_table).Item(CStr(index))
                    With AppUtils.Settings(.Group).Item(.Address)
                        .Current = .DefaultVal
                    End With
                    total += CDbl(.StepVal) * 2
                End With
            Next

            ' No framing length is added here, unlike LoA and LoB, because ParseData_METER takes
            ' exactly this many leading characters as the Hi section.
            _TotalHiChars = total
        End Sub


        Private Sub InitLoAPriorityData()
            Const c_table As String = "LoAData"
            Dim i_RelayOutputs As Integer = 26
            Dim total As Integer = 0
            Dim index As Integer
            Dim group As String
            Dim numOfIndexes As Integer
            Dim framing As String
            Dim firmVer As Integer
            Dim ver() As String

            numOfIndexes = AppUtils.Settings(c_table).Count

            ' The version is the fifth dot-separated field of FIRMWARE item 2; a value with fewer
            ' than five fields throws, and the exception reaches the constructor's handler.
            ver = AppUtils.Settings("FIRMWARE").Item(2).Current.Split("."c)
            firmVer = CInt(ver(4))

            ' For example, a fifth field of 3 is below 4, so only the first 26 LoAData entries are
            ' counted and parsed, however many the table holds.
            If firmVer < 4 Then
                numOfIndexes = i_RelayOutputs
            End If
            _NumOfLoAIndexes = numOfIndexes

            For index = 1 To numOfIndexes
                group = AppUtils.Settings(c_table).Item(CStr(index)).Group

                ' METER and OPG entries reset only their one target setting. The five named bit
                ' groups reset their whole group. Any other group resets nothing but is still
                ' counted in the length.
                Select Case group
                    Case Is = "METER", "OPG"
                        With AppUtils.Settings(c_table).Item(CStr(index))
                            With AppUtils.Settings(.Group).Item(.Address)
                                .Current = .DefaultVal
                            End With
                            total += CDbl(.StepVal) * 2
                        End With
                    Case Else
                        Select Case group
                            Case Is = "ALARM"
                                InitGroupData("ALARM")
                            Case Is = "FrontPanelLED"
                                InitGroupData("FrontPanelLED")
                            Case Is = "ContactInput"
                                InitGroupData("ContactInput")
                            Case Is = "RelayOutput"
                                InitGroupData("RelayOutput")
                            Case Is = "ActiveGroup2"
                                InitGroupData("ActiveGroup2")
                        End Select
                        ' Every entry's bytes count toward the expected length whatever its group,
                        ' because ParseLoAData consumes every field by position.
                        total += CDbl(AppUtils.Settings(c_table).Item(CStr(index)).StepVal) * 2
                End Select
            Next

            framing = _CR_LF_HEX & _PCMT1_HEX & _CR_LF_CARROT_SPACE_HEX
            ' Only the framing's character count matters here. For example, 10 entries of StepVal
            ' 4 give 80 characters, plus the length of the framing string.
            _TotalLoAChars = CInt(total + framing.Length)
        End Sub

        Private Sub InitLoBPriorityData()
            Const c_table As String = "LoBData"
            Dim i_NumOfIndexes As Integer = 19
            Dim sPT As Integer = 0
            Dim index As Integer
            Dim framing As String
            Dim numOfIndexes As Integer
            Dim firmVer As Integer
            Dim ver() As String

            numOfIndexes = AppUtils.Settings(c_table).Count

            ver = AppUtils.Settings("FIRMWARE").Item(2).Current.Split("."c)
            firmVer = CInt(ver(4))

            ' A firmware field below 8 limits the LoB section to its first 19 entries.
            If firmVer < 8 Then
                numOfIndexes = i_NumOfIndexes
            End If
            _NumOfLoBIndexes = numOfIndexes

            For index = 1 To numOfIndexes
                With AppUtils.Settings(c_table).Item(CStr(index))
                    With AppUtils.Settings(.Group).Item(.Address)
                        .Current = .DefaultVal
                    End With
                    sPT += CDbl(.StepVal) * 2
                End With
            Next

            framing = _CR_LF_HEX & _PCMT2_HEX & _CR_LF_CARROT_SPACE_HEX
            _TotalLoBChars = CInt(sPT + framing.Length)
        End Sub

        ''' <summary>
        ''' A p_Group of 0 or less sends plain pcmt, and 1 or 2 send pcmt1 or pcmt2. The name is
        ''' passed to ParseData_METER as the command and the hex request text as waitFor, so a reply
        ''' is parsed only if it contains that request text.
        ''' </summary>
        Private Sub SendPCMT(ByVal p_Group As Integer)
            Try
                _ReadingMeterData = True

                Dim pcmt As String
                Dim command As String
                Dim response As String
                Dim timeout As String

                If p_Group <= 0 Then
                    pcmt = "pcmt"
                    timeout = CStr(_WaitTime)
                    command = _PCMT_HEX & _CR_LF_CARROT_SPACE_HEX
                Else
                    pcmt = "pcmt" & p_Group.ToString
                    timeout = CStr(_WaitTime)
                    command = _PCMT_HEX & "3" & p_Group.ToString & _CR_LF_CARROT_SPACE_HEX
                End If

                response = ""
                ' Only SendOK counts as success; any other status, timeouts included, adds to the
                ' shared retry count.
                If AppUtils.Comm.SendCommandGetResponse(pcmt, response, command, False, CInt(timeout), -1, True, True) = Global.Communications.DECS.DecsASCIIProtocol.SendStatus.SendOK Then
                    ParseData_METER(response, pcmt, command)
                    _retries = 0
                Else
                    _retries += 1
                End If

                ' After six consecutive failures (count above 5) while connected, the user is
                ' prompted. Cancel pauses polling; Retry only resets the count, so six more
                ' failures are needed before the next prompt. The box is shown from the polling
                ' thread and holds the loop until it is answered.
                If _retries > 5 And AppUtils.Comm.IsConnected Then
                    Dim response1 As MsgBoxResult = MsgBox(ml_string(1533, "Timeout Waiting for Data!"), MsgBoxStyle.RetryCancel)
                    If response1 = MsgBoxResult.Cancel Then
                        PauseTask = True
                    End If
                    _retries = 0
                End If
            Catch ex As Exception
                ' Errors are only written to the test window, so one bad cycle does not end
                ' DoTask's loop.
                UpdateTestWindow("Send PCMT" & ex.Message, "")
            End Try
        End Sub

        Private Sub ParseHiData(ByVal p_Data As String)
            Dim table As String
            Dim index As Integer
            Dim position As Integer
            Try
                table = "HiData"
                position = 1
                ' A reply section of the wrong length leaves every Hi value at its last state
                ' instead of parsing misaligned fields.
                If p_Data.Length <> _TotalHiChars Then
                    Exit Sub
                End If

                For index = 1 To AppUtils.Settings(table).Count
                    With AppUtils.Settings(table).Item(CStr(index))
                        ' position is 1-based and Substring is 0-based, hence the -1. Fields of 2
                        ' and 4 bytes read characters 0–3 and then 4–11. Each value is written to
                        ' both the table entry and its target setting.
                        .Current = CStr(AppUtils.HexToDec(p_Data.Substring(position - 1, CInt(CDbl(.StepVal) * 2))))
                        AppUtils.Settings(.Group).Item(.Address).Current = .Current
                        position += CDbl(.StepVal) * 2
                    End With
                Next
            Catch ex As Exception
                UpdateTestWindow("Parse Hi Data" & ex.Message, "")
            End Try
        End Sub

        Private Sub ParseLoAData(ByVal p_Data As String)
            Dim table As String
            Dim index As Integer
            Dim position As Integer
            Dim group As String
            Dim stepVal As String
            Dim hexStr As String
            Dim setting2 As Setting
            Dim binaryData As String

            Try
                table = "LoAData"
                position = 1
                If p_Data.Length <> _TotalLoAChars Then
                    Exit Sub
                End If

                ' Iterates only _NumOfLoAIndexes, the same count used to compute _TotalLoAChars,
                ' so the fields line up with the length check.
                For index = 1 To _NumOfLoAIndexes

                    group = AppUtils.Settings(table).Item(CStr(index)).Group
                    stepVal = AppUtils.Settings(table).Item(CStr(index)).StepVal
                    hexStr = p_Data.Substring(position - 1, CInt(CDbl(stepVal) * 2))
                    Select Case group
                        Case Is = "METER"
                            setting2 = AppUtils.Settings(table).Item(CStr(index))
                            ' METER entries with Address 10 or below are converted with HexToInt32
                            ' and higher addresses with HexToDec.
                            If CInt(setting2.Address) <= 10 Then
                                setting2.Current = CStr(AppUtils.HexToInt32(hexStr))
                            Else
                                setting2.Current = CStr(AppUtils.HexToDec(hexStr))
                            End If
                            AppUtils.Settings(setting2.Group).Item(setting2.Address).Current = setting2.Current
                        ' SPT fields are skipped, but position still advances past them; setpoints
                        ' are read separately by the rpc commands.
                        Case Is = "SPT"
                        Case Is = "OPG", "PSS"
                            ' OPG and PSS store the raw value in the table entry and the
                            ' Scale-multiplied value on the target setting.
                            UpdateValueInt32(table, index, hexStr)
                        Case Else
                            ' Every remaining group is treated as a bit field: converted to a
                            ' binary string and passed to ParseBinary with StepVal as its byte
                            ' count.
                            binaryData = ApplicationUtilities.HexToBinary(hexStr)
                            ParseBinary(binaryData, group, stepVal)
                    End Select

                    ' Advancing after every field, including skipped ones, keeps later fields
                    ' aligned.
                    position += CDbl(stepVal) * 2
                Next
            Catch ex As Exception
                UpdateTestWindow("Parse LoA Data" & ex.Message, "")
            End Try
        End Sub

        Private Sub ParseLoBData(ByVal p_Data As String)
            Dim table As String
            Dim index As Integer
            Dim position As Integer
            Dim hexStr As String

            Try
                table = "LoBData"
                position = 1
                If p_Data.Length <> _TotalLoBChars Then
                    Exit Sub
                End If

                ' All LoB fields are plain HexToDec values written to both the table entry and the
                ' target setting, with no scaling.
                For index = 1 To _NumOfLoBIndexes
                    With AppUtils.Settings(table).Item(CStr(index))
                        hexStr = p_Data.Substring(position - 1, CInt(CDbl(.StepVal) * 2))
                        .Current = CStr(AppUtils.HexToDec(hexStr))
                        AppUtils.Settings(.Group).Item(.Address).Current = .Current

                        position += CDbl(.StepVal) * 2
                    End With
                Next
            Catch ex As Exception
                UpdateTestWindow("Parse LoB Data" & ex.Message, "")
            End Try
        End Sub

        Public Property StopTask() As Boolean
            Get
                Return _StopTask
            End Get
            Set(ByVal Value As Boolean)
                _StopTask = Value
            End Set
        End Property

        Public Property Alarm() As Boolean
            Get
                Return _Alarm
            End Get
            Set(ByVal Value As Boolean)
                _Alarm = Value
            End Set
        End Property

        Public Property UnitDataChanged() As Boolean
            Get
                Return _UnitDataChanged
            End Get
            Set(ByVal Value As Boolean)
                _UnitDataChanged = Value
            End Set
        End Property

        ''' <summary>
        ''' Cleared by other code to start polling; SendPCMT and SendPCSC set it when the user
        ''' cancels the timeout prompt.
        ''' </summary>
        Public Property PauseTask() As Boolean
            Get
                Return _PauseTask
            End Get
            Set(ByVal Value As Boolean)

                _PauseTask = Value
            End Set
        End Property

        Public Property MeterTimerStopped() As Boolean
            Get
                Return _MeterTimerStopped
            End Get
            Set(ByVal Value As Boolean)
                _MeterTimerStopped = Value
            End Set
        End Property

        Public ReadOnly Property WaitTime() As Integer
            Get
                Return _WaitTime
            End Get
        End Property

        Public ReadOnly Property ReadingMeterData() As Boolean
            Get
                Return _ReadingMeterData
            End Get
        End Property

        ''' <summary>
        ''' ClearPCMTData must run before the wait estimate below, because it fills in the section
        ''' totals that the estimate is based on.
        ''' </summary>
        Public Sub New(Optional ByVal p_MeterRate As Integer = 150)
            Try
                _MeterRate = p_MeterRate
                _StopTask = True
                _PauseTask = True
                ClearPCMTData()
                _WaitTime = 250
                Dim estimatedWaitTime As Integer
                ' The longer of the two reply shapes, Hi+LoA or Hi+LoB, sizes the estimate, and
                ' p_MeterRate is added to it.
                estimatedWaitTime = AppUtils.Comm.GetWaitTime(System.Math.Max(_TotalHiChars + _TotalLoAChars, _TotalHiChars + _TotalLoBChars)) + p_MeterRate
                UpdateTestWindow("Estimated Meter WaitTime = " & CStr(_WaitTime) & "ms", "")
                ' Modem connections use the communications layer's MAX_TIMEOUT as the timer
                ' interval.
                If AppUtils.Comm.ModemConnection Then
                    _MeterTimer.Interval = AppUtils.Comm.MAX_TIMEOUT
                Else
                    _MeterTimer.Interval = MAX_METER_TIMEOUT
                End If
            Catch ex As Exception
                HandleMeterException(ex)
            End Try
        End Sub

        ''' <summary>
        ''' Resets every item of a group; the items must be keyed "1" through Count.
        ''' </summary>
        Private Sub InitGroupData(ByVal p_Group As String)
            Dim index As Integer
            For index = 1 To AppUtils.Settings(p_Group).Count
                With AppUtils.Settings(p_Group).Item(CStr(index))
                    .Current = .DefaultVal
                End With
            Next
        End Sub

        ''' <summary>
        ''' The raw value is stored in the table entry and the scaled value on the target. A hex
        ''' field giving 1234 with Scale 0.1 stores "1234" and "123.4".
        ''' </summary>
        Private Sub UpdateValueInt32(ByVal p_Table As String, ByVal p_Index As Integer, ByVal p_HexData As String)
            With AppUtils.Settings(p_Table).Item(CStr(p_Index))
                .Current = CStr(AppUtils.HexToInt32(p_HexData))
                AppUtils.Settings(.Group).Item(.Address).Current = CStr(CDbl(.Current) * CDbl(AppUtils.Settings(.Group).Item(.Address).Scale))
            End With
        End Sub

        ''' <summary>
        ''' Same as UpdateValueInt32 but converts with HexToDec.
        ''' </summary>
        Private Sub UpdateValueDecimal(ByVal p_Table As String, ByVal p_Index As Integer, ByVal p_HexData As String)
            With AppUtils.Settings(p_Table).Item(CStr(p_Index))
                .Current = CStr(AppUtils.HexToDec(p_HexData))
                AppUtils.Settings(.Group).Item(.Address).Current = CStr(CDbl(.Current) * CDbl(AppUtils.Settings(.Group).Item(.Address).Scale))
            End With
        End Sub

        ''' <summary>
        ''' Only the first line of the reply is used, and it must be numeric. It is turned into a
        ''' binary string whose length must equal the number of PCSCFlags items, then parsed as 4
        ''' bytes, which is 32 bits.
        ''' </summary>
        Private Sub ParsePCChanges(ByVal p_Data As String)
            Try
                Dim Separator As Char() = {vbLf}
                Dim Words As String()
                Dim ret As String = ""
                Dim Setting2 As String
                Words = p_Data.Split(Separator)
                ret = Words(0).Trim
                If Not IsNumeric(ret) Then
                    UpdateTestWindow("ParsePCChanges Error:  Return Not Numeric", "")
                    Exit Sub
                End If
                ret = ApplicationUtilities.UInt32ToBinary(ret)
                Setting2 = "PCSCFlags"
                If ret.Length <> AppUtils.Settings(Setting2).Count Then
                    UpdateTestWindow("ParsePCChanges Error:  Packet Size Mismatch", "")
                    Exit Sub
                End If
                ParseBinary(ret, Setting2, 4)
            Catch ex As Exception
                UpdateTestWindow("Parse PC Changes" & ex.Message, "")
            End Try
        End Sub

        ''' <summary>
        ''' numOfBytes arrives as text (a StepVal) and is converted with CInt. ALARM also sets
        ''' _Alarm, and PCSCFlags also sets _UnitDataChanged. The four listed groups only update
        ''' bits, and unknown groups return before UpdateBits.
        ''' </summary>
        Private Sub ParseBinary(ByVal value As String, ByVal group As String, ByVal numOfBytes As String)
            Try
                Select Case group
                    Case Is = "ALARM"
                        _Alarm = AlarmsMasked(value, CInt(numOfBytes))
                    Case Is = "PCSCFlags"
                        ' InStr returns a position, and under Option Strict Off any nonzero
                        ' position counts as True.
                        If InStr(value, "1") Then
                            _UnitDataChanged = True
                        Else
                            _UnitDataChanged = False
                        End If

                    Case Is = "FrontPanelLED", "ContactInput", "RelayOutput", "ActiveGroup2"

                    Case Else
                        UpdateTestWindow("Parse Binary Problem", "")
                        Exit Sub
                End Select
                UpdateBits(value, group, numOfBytes)
            Catch ex As Exception
                AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace, "")
            End Try
        End Sub

        ''' <summary>
        ''' Bit index n is read from character numBits - n, so bit 1 is the rightmost. For 1 byte,
        ''' "00000101" sets items 1 and 3 to "1". A string shorter than numBits throws, and
        ''' ParseBinary logs the exception.
        ''' </summary>
        Private Sub UpdateBits(ByVal value As String, ByVal group As String, ByVal numOfBytes As String)
            Dim index As Integer
            Dim numBits As Integer
            Dim Setting As Setting

            numBits = CInt(numOfBytes) * 8

            Setting = Nothing
            Select Case group
                ' ContactInput items are matched by Address instead of by key, and bits with no
                ' matching item are skipped.
                Case Is = "ContactInput"
                    For index = 1 To numBits
                        Setting = GetSwitchInputSetting(index, numBits)
                        If Not (Setting Is Nothing) Then
                            Setting.Current = value.Substring(numBits - index, 1)
                            Setting = Nothing
                        End If
                    Next
                Case Else
                    For index = 1 To numBits
                        Setting = AppUtils.Settings(group).Item(CStr(index))
                        Setting.Current = value.Substring(numBits - index, 1)

                        Setting = Nothing
                    Next
            End Select

        End Sub

        ''' <summary>
        ''' Linear search of the first numOfBits items for one whose Address equals the bit number;
        ''' returns Nothing when none matches.
        ''' </summary>
        Private Function GetSwitchInputSetting(ByVal bit As Integer, ByVal numOfBits As Integer) As Setting
            Dim index As Integer
            Dim setting As Setting
            setting = Nothing
            Const c_table As String = "ContactInput"

            For index = 1 To numOfBits
                If AppUtils.Settings(c_table).Item(index.ToString).Address = bit.ToString Then
                    setting = AppUtils.Settings(c_table).Item(index.ToString)
                    Exit For
                End If
            Next
            Return setting

        End Function

        ''' <summary>
        ''' Returns True only if some bit outside the excluded set is 1. With 4 bytes, a string
        ''' whose only 1 is FcrMode (bit 8) gives False, while Oel (bit 6) gives True. The loop
        ''' stops at the first alarm bit found.
        ''' </summary>
        Private Function AlarmsMasked(ByVal alarms As String, ByVal numOfBytes As Integer) As Boolean
            Dim ret As Boolean = False
            ' Quick exit when the string contains no 1 at all.
            If InStr(alarms, "1") Then
                Dim isAlarm As Boolean, numBits As Integer, b As Integer
                Dim bit As AlarmBits
                numBits = numOfBytes * 8
                isAlarm = False
                For bit = CType(1, AlarmBits) To CType(numBits, AlarmBits)
                    b = CInt(alarms.Substring(numBits - bit, 1))
                    Select Case bit
                        Case Is = AlarmBits.FcrMode, AlarmBits.SetpointLowerLimit, AlarmBits.SetpointUpperLimit, AlarmBits.RESERVE1, AlarmBits.RESERVE2 _
                        , AlarmBits.RESERVE3, AlarmBits.RESERVE4
                            'do not consider these bits as alarm states
                        Case Else
                            If b > 0 Then isAlarm = True : Exit For
                    End Select
                Next
                If isAlarm Then ret = True
            Else
                ret = False
            End If

            Return ret
        End Function

#Region "Methods"

        ''' <summary>
        ''' Releases the timer; the thread is left to the base class.
        ''' </summary>
        Public Sub Dispose() Implements System.IDisposable.Dispose
            _MeterTimer.Dispose()
            System.GC.SuppressFinalize(Me)
        End Sub

        Public Sub Start(ByRef MainMDI As MDIMainForm)
            Try
                _StopTask = False
                ' The main form is taken from AppScreens.MainMDI, not from the argument.
                _MainMDI = AppScreens.MainMDI
                ' _StopTask is cleared first, because DoTask's loop exits as soon as it sees it
                ' True.
                Thread.Start()
            Catch ex As Exception
                AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace, "")
            End Try
        End Sub

        ''' <summary>
        ''' One pass sends pcmt1, pcmt2, pcsc and then five setpoint reads. _PauseTask is checked
        ''' before each of the four steps, so a pause takes effect within one step. A fully paused
        ''' pass sleeps four times _WaitTime, about 1 s. Loop Until tests after the pass, so at
        ''' least one pass always runs.
        ''' </summary>
        Protected Overrides Sub DoTask()
            Try
                ' Reset so that HandleMeterException's threshold counts only exceptions since this
                ' start.
                _NumOfExceptions = 0
                _ReadingMeterData = False
                UpdateTestWindow("Do-Task Starting Metering", "")
                Do
                    If Not _PauseTask Then
                        SendPCMT(1)
                    Else
                        System.Threading.Thread.Sleep(_WaitTime)
                    End If

                    If Not _PauseTask Then
                        SendPCMT(2)
                    Else
                        System.Threading.Thread.Sleep(_WaitTime)
                    End If

                    If Not _PauseTask Then
                        SendPCSC()
                    Else
                        System.Threading.Thread.Sleep(_WaitTime)
                    End If

                    If Not _PauseTask Then
                        ReadSetpointCommands("rpc SPT 101=")
                        ReadSetpointCommands("rpc SPT 102=")
                        ReadSetpointCommands("rpc SPT 103=")
                        ReadSetpointCommands("rpc SPT 104=")
                        ReadSetpointCommands("rpc SPT 151=")
                    Else
                        System.Threading.Thread.Sleep(_WaitTime)
                    End If
                Loop Until _StopTask
            Catch tae As Threading.ThreadAbortException
            Catch ex As Exception
                HandleMeterException(ex)
            End Try
        End Sub

        ''' <summary>
        ''' pcsc waits for "&gt;", and ParseData_METER routes its reply to ParsePCChanges by the
        ''' command name.
        ''' </summary>
        Private Sub SendPCSC()
            Try
                _ReadingMeterData = True
                Dim command As String = "pcsc"
                Dim response As String
                Dim timeout As String = CStr(_WaitTime)

                response = ""
                If AppUtils.Comm.SendCommandGetResponse(command, response, ">", False, CInt(timeout), -1, False, True) = Global.Communications.DECS.DecsASCIIProtocol.SendStatus.SendOK Then
                    ParseData_METER(response, command, ">")
                    _retries = 0
                Else
                    _retries += 1
                End If

                If _retries > 5 And AppUtils.Comm.IsConnected Then
                    Dim response1 As MsgBoxResult = MsgBox(ml_string(1533, "Timeout Waiting for Data!"), MsgBoxStyle.RetryCancel)
                    If response1 = MsgBoxResult.Cancel Then
                        PauseTask = True
                    End If
                    _retries = 0
                End If
            Catch ex As Exception
                UpdateTestWindow("Send PCSC" & ex.Message, "")
            End Try
        End Sub

        ''' <summary>
        ''' Setpoint reads leave _retries untouched, so their failures never raise the timeout
        ''' prompt; a failed read just leaves the setting unchanged.
        ''' </summary>
        Private Sub ReadSetpointCommands(ByVal command As String)
            Try
                _ReadingMeterData = True
                Dim response As String
                Dim waitfor As String
                Dim timeout As String = CStr(_WaitTime)
                waitfor = ">"

                response = ""
                If AppUtils.Comm.SendCommandGetResponse(command, response, waitfor, False, CInt(timeout), -1, False, True) = Global.Communications.DECS.DecsASCIIProtocol.SendStatus.SendOK Then
                    ParseData_METER(response, command, waitfor)
                End If
            Catch ex As Exception
                UpdateTestWindow("ReadSetpoint Commands" & ex.Message, "")
            End Try
        End Sub

        '----------------------------------------------------
        '   Meter Controls
        '----------------------------------------------------
        Private Sub RefreshSpecialControls()
        End Sub

        '----------------------------------------------------
        '   Operating Controls
        '----------------------------------------------------
        Private Sub RefreshOperatingControls()
            Try
                ' Refreshes the unit mode first, then the control mode, passing the METER screen
                ' entry of AppScreens.r converted to Boolean.
                AppUtils.Operating.RefreshUnitMode()
                AppUtils.Operating.RefreshControlMode(CBool(AppScreens.r(AppScreens.ScnName(Screens.Index.METER))))
            Catch ex As Exception
                UpdateTestWindow("RefreshOperatingControls" & ex.Message, "")
            End Try
        End Sub

        ''' <summary>
        ''' Routes by command: pcsc goes to ParsePCChanges, any command containing SPT goes to
        ''' ParseSetpoints, and everything else is split into a Hi head and a LoA or LoB tail. A
        ''' reply that lacks waitFor is only logged.
        ''' </summary>
        Private Sub ParseData_METER(ByVal p_Data As String, ByVal command As String, ByVal waitFor As String)
            Try
                If InStr(p_Data, waitFor) Then
                    Dim Temp As String
                    Temp = p_Data.Trim

                    If command = "pcsc" Then
                        ParsePCChanges(Temp)
                        Exit Sub
                    End If

                    If InStr(command, "SPT") Then
                        ' While AppUtils.Control.SetpointWait is True, the polled setpoint reply
                        ' is discarded.
                        If Not AppUtils.Control.SetpointWait Then
                            ParseSetpoints(p_Data.Trim, command)
                        End If
                        Exit Sub
                    End If

                    ' The Hi/Lo split needs a positive Hi length; zero means the HiData table
                    ' yielded no fields.
                    If _TotalHiChars <= 0 Then
                        UpdateTestWindow("Cannot Parse Meter Data:  TotalHiChars <= 0", "")
                        Exit Sub
                    End If
                    Dim HiStr As String, LoStr As String
                    ' A trimmed reply shorter than _TotalHiChars throws here and is logged; the Lo
                    ' tail is then checked against its own total by the parsers.
                    HiStr = Temp.Substring(0, _TotalHiChars)
                    LoStr = Temp.Substring(_TotalHiChars)

                    If command = _PCMT1 Then
                        ParseHiData(HiStr)
                        ParseLoAData(LoStr)
                    ElseIf command = _PCMT2 Then
                        ParseHiData(HiStr)
                        ParseLoBData(LoStr)
                    Else
                        UpdateTestWindow("ParseDataMeter: Not a PCMT command", "")
                    End If

                Else
                    Dim msg As String
                    msg =
                        "ParseData_METER:  Data Does not include WaitFor" & vbNewLine &
                        command & vbNewLine &
                        "Return:  " & p_Data
                    AppUtils.FileIO.UpdateLog(msg, "")
                End If

            Catch tae As Threading.ThreadAbortException

            Catch ex As Exception
                AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace, "")
            End Try
        End Sub

        ''' <summary>
        ''' The reply must contain a line feed followed by "&gt;", and its trimmed first line is the
        ''' value. Commands 101–104 map to SPT items 51–54, and 151 maps to item 101.
        ''' </summary>
        Private Sub ParseSetpoints(ByVal p_Data As String, ByVal command As String)
            Try
                If InStr(p_Data, vbLf & ">") Then
                    Dim Separator As Char() = {vbLf}
                    Dim Words As String()
                    Words = p_Data.Split(Separator)
                    Words(0) = Words(0).Trim()
                    Dim Setting As String = Words(0)
                    If InStr(command, "101") Then
                        AppUtils.Settings("SPT").Item("51").Current = Setting
                    ElseIf InStr(command, "102") Then
                        AppUtils.Settings("SPT").Item("52").Current = Setting
                    ElseIf InStr(command, "103") Then
                        AppUtils.Settings("SPT").Item("53").Current = Setting
                    ElseIf InStr(command, "104") Then
                        AppUtils.Settings("SPT").Item("54").Current = Setting
                    ElseIf InStr(command, "151") Then
                        AppUtils.Settings("SPT").Item("101").Current = Setting
                    End If
                End If

            Catch ex As Exception
                UpdateTestWindow("Parse Setpoints" & ex.Message, "")
            End Try
        End Sub

        Private Sub HandleMeterException(ByVal ex As Exception)
            ' The first 11 exceptions (counter 0 through 10) are logged with their stack traces;
            ' every later one shows the shutdown message instead.
            If _NumOfExceptions > 10 Then
                AppUtils.DisplayMessageBox(AppUtilities.MessageCases.ShutdownException, ex, Nothing, "")
            Else
                AppUtils.FileIO.UpdateLog("Meter Exception #" & _NumOfExceptions & vbNewLine &
                                       ex.StackTrace & vbNewLine &
                                       "   ==> " & ex.Message, "")
                _NumOfExceptions += 1
            End If
        End Sub

        Private Sub MeterTimer_Elapsed(ByVal source As Object, ByVal e As System.Timers.ElapsedEventArgs) _
         Handles _MeterTimer.Elapsed

            ' Stopping inside the handler makes each Start produce a single Elapsed.
            _MeterTimer.Stop()
            _MeterTimerStopped = True
        End Sub

        Private Sub StartMeterTimer()
            _MeterTimer.Start()
            ' The flag is cleared after Start, so it reads False while a timeout is pending.
            _MeterTimerStopped = False
        End Sub

        Private Sub StopMeterTimer()
            _MeterTimer.Stop()
            _MeterTimerStopped = True
        End Sub

#End Region
    End Class

End Class

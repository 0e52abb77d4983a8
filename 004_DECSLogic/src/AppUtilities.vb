' Holds the shared PLC command object, the printing and file I/O helpers, and the localized name
' tables for logic layers, timer parameters and timer modes. The constructor fills those tables
' through ml_string, each call with an id and a default text. Log text from the printing helper
' and from this class goes out through the UpdateLog event. When the file I/O helper reports an
' opened logic file, its version is compared with the current data's version. The user confirms
' any mismatch, and then the caller's reference is replaced with the loaded data.
Imports System.Windows.Forms
Imports DECSLibrary

Public Class AppUtilities
    Public Event UpdateLog(ByVal message As String)

    Public PlCCommand As New PLCCommandClass

    Public WithEvents PLCPrinting As New AppPrinting

    Public WithEvents PLCFileIO As New AppFileIO

    Public Apputils As New DECSLibrary.ApplicationUtilities

    ''' <summary>
    ''' Values 0 to 6 index LayerNames directly, so OutputBuffer (6) is the array's upper bound.
    ''' </summary>
    Public Enum LayerType
        InputBuffer
        Layer1
        Layer2
        Layer3
        Layer4
        Layer5
        OutputBuffer
    End Enum

    Public Enum TimerOffsets
        Timer1 = 0
        Timer2 = 10
    End Enum

    ''' <summary>
    ''' These start at 1, so TimerParamNames is indexed with the value minus 1: Mode at 0 through
    ''' T2TimeDelay at 2.
    ''' </summary>
    Public Enum TimerParams
        Mode = 1
        T1TimeDelay = 2
        T2TimeDelay = 3
    End Enum

    Public Enum Timers
        Timer1 = 1
        Timer2 = 2
    End Enum

    ''' <summary>
    ''' These start at 0 and index TimerModeNames directly, so Oscillator (4) is that array's upper
    ''' bound.
    ''' </summary>
    Public Enum TimerModes
        Disabled = 0
        PickupDropout
        OneShotNonRetriggerable
        OneShotRetriggerable
        Oscillator
    End Enum

    ''' <summary>
    ''' VB array bounds are inclusive, so these hold 7, 3 and 5 names, one for each value of
    ''' LayerType, TimerParams and TimerModes.
    ''' </summary>
    Public LayerNames(6) As String
    Public TimerParamNames(2) As String
    Public TimerModeNames(4) As String

    Public Enum GateType As Integer
        MUX_GATE = 1
        AND_GATE
        OR_GATE
        NOT_GATE
        TIMER_GATE

        ''' <summary>
        ''' MUX_GATE is 1 and each member after it is one higher, so this equals 5, the number of
        ''' gate types.
        ''' </summary>
        NUM_GATE_TYPES = TIMER_GATE  'Adjust this constant to match the highest index
    End Enum

    Public Enum ReferenceType As Integer
        INPUT = 1
        OUTPUT
        ADDRESS
        PARAMETERS

        ''' <summary>
        ''' INPUT starts at 1, so this equals 4, the number of reference types.
        ''' </summary>
        NUM_REFERENCE_TYPES = PARAMETERS  'Adjust this constant to match the highest index
    End Enum


    ''' <summary>
    ''' Per-gate input and output counts plus MaxCount; the AND, NOT, MUX and timer enums below
    ''' repeat the same three members with their own numbers.
    ''' </summary>
    Public Enum OrIO
        NumOfInputs = 4
        NumOfOutputs = 1
        MaxCount = 16
    End Enum

    Public Enum AndIO
        NumOfInputs = 4
        NumOfOutputs = 1
        MaxCount = 16
    End Enum

    Public Enum NotIO
        NumOfInputs = 1
        NumOfOutputs = 1
        MaxCount = 16
    End Enum

    Public Enum MuxIO
        NumOfInputs = 1
        NumOfOutputs = 4
        MaxCount = 4
    End Enum

    Public Enum TimerIO
        NumOfInputs = 2
        NumOfOutputs = 1
        MaxCount = 2
    End Enum

    ''' <summary>
    ''' Fills the three name tables, passing ml_string a string id and the default text for each
    ''' entry.
    ''' </summary>
    Public Sub New()
        LayerNames(LayerType.InputBuffer) = _
            ml_string(163, "InputBuffer")
        LayerNames(LayerType.Layer1) = _
            ml_string(161, "Layer1")
        LayerNames(LayerType.Layer2) = _
            ml_string(162, "Layer2")
        LayerNames(LayerType.Layer3) = _
            ml_string(160, "Layer3")
        LayerNames(LayerType.Layer4) = _
            ml_string(159, "Layer4")
        LayerNames(LayerType.Layer5) = _
            ml_string(158, "Layer5")
        LayerNames(LayerType.OutputBuffer) = _
            ml_string(157, "OutputBuffer")

        TimerParamNames(TimerParams.Mode - 1) = _
             ml_string(164, "Mode")
        TimerParamNames(TimerParams.T1TimeDelay - 1) = _
             ml_string(165, "T1TimeDelay")
        TimerParamNames(TimerParams.T2TimeDelay - 1) = _
             ml_string(166, "T2TimeDelay")

        TimerModeNames(TimerModes.Disabled) = _
            ml_string(109, "Disabled")
        TimerModeNames(TimerModes.PickupDropout) = _
             ml_string(167, "PickupDropout")
        TimerModeNames(TimerModes.OneShotNonRetriggerable) = _
             ml_string(168, "OneShotNonRetriggerable")
        TimerModeNames(TimerModes.OneShotRetriggerable) = _
             ml_string(169, "OneShotRetriggerable")
        TimerModeNames(TimerModes.Oscillator) = _
            ml_string(105, "Oscillator")
    End Sub

    ''' <summary>
    ''' Forwards the printing helper's log lines, so listeners only need to handle this class's
    ''' UpdateLog.
    ''' </summary>
    Private Sub PLCPrinting_UpdateLog(ByVal message As String) Handles PLCPrinting.UpdateLog
        RaiseEvent UpdateLog(message)
    End Sub

    ''' <summary>
    ''' Writes the full logic array (GetLogicArrayString with Nothing) into the viewer's text box
    ''' and brings the viewer forward. A failure is not rethrown: it is shown in a dialog and logged
    ''' with its stack trace.
    ''' </summary>
    Public Sub UpdateLogicViewer()
        Try
            PLCPrinting.Viewer.uiLogic.Text = PLCPrinting.GetLogicArrayString(Nothing)
            PLCPrinting.Viewer.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ml_string(77, "Error Updating Logic Viewer"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            RaiseEvent UpdateLog("   ==> " + ex.Message + vbCrLf + ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Runs when the file I/O helper raises LogicFileOpened. The parameters are ByRef, so when
    ''' oldData is replaced further down, the replacement reaches the event's raiser.
    ''' </summary>
    Private Sub LogicFileOpen_Handler(ByRef oldData As PLCCommandClass, _
                     ByRef newData As PLCCommandClass, ByVal fileName As String) Handles PLCFileIO.LogicFileOpened

        HandleSettingsFileOpen(oldData, newData, fileName)

    End Sub

    ''' <summary>
    ''' Compares versions and asks the user to confirm an older or newer file before swapping in the
    ''' new data. Any answer but Yes (No, Cancel or closing the box) logs the cancel and leaves
    ''' oldData as it was. Equal versions go straight to the swap.
    ''' </summary>
    Public Sub HandleSettingsFileOpen(ByRef oldData As PLCCommandClass, _
                     ByRef newData As PLCCommandClass, ByVal fileName As String)

        Try
            Dim fileComp As AppFileIO.FileCompareResults
            Dim df As DialogResult

            fileComp = CompareFileVerWithObjectVer(oldData, newData)
            If (fileComp = AppFileIO.FileCompareResults.IsOlder) Then
                df = MessageBox.Show(ml_string(78, "This logic file was saved with an older version of DECS Logic.") + vbCrLf + vbCrLf + _
                  ml_string(79, "Do you want to continue?"), ml_string(80, "Import Old Logic?"), _
                  MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation)
                If (df <> Windows.Forms.DialogResult.Yes) Then
                    RaiseEvent UpdateLog(ml_string(81, "User Canceled Opening File:  ") + fileName)
                    'Canceled, Press No, or Click X = User canceled open
                    Exit Sub
                End If
                HandleOldLogicFile(oldData, newData)
            ElseIf (fileComp = AppFileIO.FileCompareResults.IsNewer) Then
                df = MessageBox.Show(ml_string(82, "This logic file was saved with a newer version of DECS Logic.") + vbCrLf + vbCrLf + _
                  ml_string(79, "Do you want to continue?") + vbCrLf + vbCrLf + _
                  ml_string(83, "WARNING:  CONTINUING MAY CAUSE UNEXPECTED RESULTS!!"), _
                  ml_string(84, "Attempt To Disregard Unknown Logic?"), _
                  MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation)
                If (df <> Windows.Forms.DialogResult.Yes) Then
                    RaiseEvent UpdateLog(ml_string(81, "User Canceled Opening File:  ") + fileName)
                    'Canceled, Press No, or Click X = User canceled open
                    Exit Sub
                End If
            End If

            ' Reached only for equal versions or after the user confirmed a mismatch.
            HandleLogicFile(oldData, newData, fileName)

            RaiseEvent UpdateLog(ml_string(85, "Logic File opened successfully:  ") + fileName)
        Catch ex As Exception
            ' The error is logged before the dialog is shown, and the dialog caption carries the
            ' exception message after the fixed prefix.
            RaiseEvent UpdateLog("   ==> " + ex.Message + vbCrLf + ex.StackTrace)
            MessageBox.Show(ml_string(86, "There was an error when attempting to open the following logic file:") + _
              vbCrLf + vbCrLf + fileName, ml_string(87, "File Open Error:  ") + _
              ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Compares the Version strings of the loaded data (newData) and the current data (oldData).
    ''' Because they are strings, they are compared character by character, not as numbers. For
    ''' example, "1.10" sorts before "1.9", so it counts as older.
    ''' </summary>
    Private Function CompareFileVerWithObjectVer(ByRef oldData As PLCCommandClass, _
                     ByRef newData As PLCCommandClass) As AppFileIO.FileCompareResults
        Dim fileVer, logicVer As String
        Dim ReturnVal As AppFileIO.FileCompareResults
        fileVer = newData.Version
        logicVer = oldData.Version
        If fileVer < logicVer Then
            ReturnVal = AppFileIO.FileCompareResults.IsOlder
        ElseIf fileVer > logicVer Then
            ReturnVal = AppFileIO.FileCompareResults.IsNewer
        Else
            ' Equal versions return here, so only a mismatch is logged, e.g. "File ver 2.0 IsNewer
            ' Than Object ver 1.5".
            Return AppFileIO.FileCompareResults.IsEqual
        End If
        RaiseEvent UpdateLog("File ver " + fileVer + " " + ReturnVal.ToString() + " Than Object ver " + logicVer)
        Return ReturnVal
    End Function

    Private Sub HandleOldLogicFile(ByRef oldData As PLCCommandClass, _
                     ByRef newData As PLCCommandClass)
        Dim fileVer, logicVer As String
        fileVer = newData.Version
        logicVer = oldData.Version
    End Sub

    Private Sub HandleLogicFile(ByRef oldData As PLCCommandClass, _
                     ByRef newData As PLCCommandClass, ByVal fileName As String)
        ' oldData is ByRef, so this points the caller's variable at the loaded object; it does not
        ' copy the object's contents.
        oldData = newData
    End Sub

End Class

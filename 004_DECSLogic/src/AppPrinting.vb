Imports System
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Resources
Imports System.Text
Imports System.Windows.Forms

''' <summary>
''' Turns a PLCCommandClass into readable "source ---&gt; destination" lines, grouped by layer.
''' These lines serve print preview, the LogicViewer text and status-bar messages. Element numbers
''' become names through the "INPUT.n" and "OUTPUT.n" resource strings of its own AppFileIO, with
''' numeric fallbacks when a name is missing.
''' </summary>
Public Class AppPrinting
    Inherits DECSLibrary.Printing

    ''' <summary>
    ''' WithEvents lets Viewer_VisibleChanged refill the viewer's text on every visibility change,
    ''' whether the viewer is shown or hidden.
    ''' </summary>
    Public WithEvents Viewer As New LogicViewer
    ''' <summary>
    ''' Constructing this AppFileIO loads the resource assembly, so each AppPrinting instance holds
    ''' its own resource manager.
    ''' </summary>
    Private _fileResources As New AppFileIO

    ''' <summary>
    ''' Printed before the layer name each time GetLogicArray starts a new layer group.
    ''' </summary>
    Public SECTION_HEADING_PREFIX As String = ml_string(170, "=====> DESTINATION:  ")

    '*************************************************
    Public Function GetLogicArray(Optional ByVal logicData As PLCCommandClass = Nothing) As String()

        Dim retVal As String() = Nothing
        Dim sb As New StringBuilder

        sb.Append(Windows.Forms.Application.ProductName & vbCr)
        sb.Append(ml_string(31, "Date:  ") & Now.ToShortDateString & vbCr)
        sb.Append(ml_string(32, "Time:  ") & Now.ToLongTimeString & vbCr)
        sb.Append(vbCr)
        sb.Append(ml_string(33, "{ SOURCE ---> DESTINATION }") & vbCr)

        Dim data As PLCCommandClass

        If Not IsNothing(logicData) Then

            data = logicData

        ElseIf Not IsNothing(PLCGlobal.AppUtils.PlCCommand) Then

            data = PLCGlobal.AppUtils.PlCCommand

        Else

            Return sb.ToString.Split(vbCr.ToCharArray)

        End If


        If data.Count > 0 Then
            Dim previousLayer As Integer = -1
            Dim layer As Integer
            Dim i As Integer

            For i = 0 To data.Count - 1

                Dim c As Command = data.GetByIndex(i)
                Dim src As PLCData = c.source
                Dim dest As PLCData = c.destination
                ' Feeds the source's own string form back into it, so its fields are re-derived
                ' from that string before layer, element and gate type are read below.
                src.ConvertFromString(src.ConvertToString)

                Dim description As String = ""
                Dim timerParamValue As String = ""
                ' A timer-parameter command carries a value instead of a destination, so its line
                ' reads "description = value" and its grouping layer comes from the source.
                Dim isTimerAction As Boolean = IsTimerParameter(src)

                If isTimerAction Then

                    Dim sep As Char() = New Char() {"="c}
                    ' Splits the command string on "=". parts(1) is the text after the first "=",
                    ' and GetTimerParamValue receives it with the source element, so a timer mode
                    ' number is printed by name.
                    Dim parts As String() = data.GetCommandAsString(i).Trim.Split(sep)

                    layer = src.layer
                    timerParamValue = GetTimerParamValue(src.element, parts(1).Trim)
                    description = GetDescription(src, True, True, False)

                Else

                    description = GetDescription(src, True, True)
                    dest.ConvertFromString(dest.ConvertToString())

                    ' Ordinary commands are grouped by their destination's layer.
                    layer = dest.layer

                End If

                ' previousLayer starts at -1, so the first command always gets a heading. After
                ' that a heading appears only when the layer changes, so commands of one layer
                ' form a single group only if they are consecutive in data.
                If previousLayer <> layer Then

                    sb.Append(vbCr)
                    sb.Append(SECTION_HEADING_PREFIX & GetLayerDescription(layer) & vbCr)
                    sb.Append(vbCr)
                End If
                previousLayer = layer
                If isTimerAction Then
                    sb.Append(description & " = " & timerParamValue & vbCr)

                Else
                    sb.Append(description & " ---> " & GetDescription(dest, False) & vbCr)
                End If

            Next

        End If

        retVal = sb.ToString.Split(vbCr.ToCharArray)
        sb = Nothing
        data = Nothing
        Return retVal
    End Function

    ''' <summary>
    ''' Rejoins GetLogicArray's lines with vbCrLf for multiline text. Every element gets a line
    ''' break, the empty last one included.
    ''' </summary>
    Public Function GetLogicArrayString(Optional ByVal logicData As PLCCommandClass = Nothing) As String

        Dim arr As String() = Me.GetLogicArray(logicData)
        Dim sb As New StringBuilder
        For i = 0 To arr.Length - 1

            sb.Append(arr(i) & vbCrLf)

        Next

        Return sb.ToString

    End Function

    ''' <summary>
    ''' True only for a timer gate that references PARAMETERS. Both conditions are evaluated, since
    ''' And does not short-circuit.
    ''' </summary>
    Public Function IsTimerParameter(data As PLCData) As Boolean
        Dim result As Boolean = False
        If data.gate_type = AppUtilities.GateType.TIMER_GATE And data.reference = AppUtilities.ReferenceType.PARAMETERS Then

            result = True
        End If
        Return result
    End Function

    '*************************************************
    Public Function GetDescription(data As PLCData, Optional ByVal source As Boolean = True, Optional ByVal showLayer As Boolean = False, Optional isTimerParam As Boolean = False) As String

        Dim description As String = ""
        Dim layer As AppUtilities.LayerType = data.layer
        Dim PLCCode As String = data.ConvertToString.Trim

        If isTimerParam = False AndAlso PLCCode.Length <> 5 Then Return PLCCode


        If showLayer Then

            description = GetLayerDescription(data.layer) & "."

        End If

        ' A timer parameter described as a destination shows its raw code, which drops the layer
        ' prefix built above.
        If isTimerParam = True And source = False Then

            Return PLCCode

        End If

        Select Case layer

            Case AppUtilities.LayerType.InputBuffer

                description = description & GetInputBufferElementDescription(data.element)

            Case AppUtilities.LayerType.Layer1, AppUtilities.LayerType.Layer2, AppUtilities.LayerType.Layer3, AppUtilities.LayerType.Layer4, AppUtilities.LayerType.Layer5

                description = description & GetGateDescription(data)

            Case AppUtilities.LayerType.OutputBuffer

                description = description & GetOutputBufferElementDescription(data.element)

        End Select

        Return description

    End Function

    ''' <summary>
    ''' Indexes the global LayerNames table directly by the enum value.
    ''' </summary>
    Private Function GetLayerDescription(layer As AppUtilities.LayerType) As String

        Dim layerName As String
        layerName = PLCGlobal.AppUtils.LayerNames(layer)
        Return layerName

    End Function
    '*************************************************
    Private Function GetGateDescription(data As PLCData) As String

        Dim gateType As AppUtilities.GateType = data.gate_type

        Dim description As String = ""

        Select Case gateType

            Case AppUtilities.GateType.AND_GATE

                description = ml_string(34, "And") & GetAndElementDescription(data)

            Case AppUtilities.GateType.OR_GATE

                description = ml_string(35, "Or") & GetOrElementDescription(data)

            Case AppUtilities.GateType.NOT_GATE

                description = ml_string(36, "Not") & GetNotElementDescription(data)

            Case AppUtilities.GateType.MUX_GATE

                description = ml_string(69, "Mux") & GetMuxElementDescription(data)

            Case AppUtilities.GateType.TIMER_GATE

                description = ml_string(70, "Timer") & GetTimerElementDescription(data)
            Case Else

                description = ""

        End Select

        Return description


    End Function

    '*************************************************
    'this function should be updated to match the same function in Pin class's update method.
    Private Function GetInputBufferElementDescription(element As Integer) As String

        Dim description As String = ""
        Dim resourceName As String = GetInputBufferResource(element)

        Select Case element
            Case 1 To 66        'General Inputs
                If resourceName <> "" Then
                    description = resourceName
                Else
                    description = element.ToString
                End If


            Case 67 To 69      'Open Collector Pins
                If resourceName <> "" Then
                    description = resourceName
                Else
                    description = element.ToString
                End If


            Case 70 To 73      'LED's Info pins
                If resourceName <> "" Then
                    description = resourceName
                Else
                    description = element.ToString
                End If

            Case 700 To 709
                If resourceName <> "" Then
                    description = resourceName
                Else
                    description = ml_string(71, "Fixed '1'.") & (element - 700).ToString
                End If

            Case 800 To 809
                If resourceName <> "" Then
                    description = resourceName
                Else
                    description = ml_string(72, "Fixed '0'.") & (element - 800).ToString
                End If
        End Select


        Return description


    End Function

    ''' <summary>
    ''' A missing resource comes back as Nothing, which the callers' &lt;&gt; "" tests treat as
    ''' empty.
    ''' </summary>
    Public Function GetInputBufferResource(element As Integer) As String
        Return _fileResources.GetResourceString(String.Format("INPUT.{0}", element.ToString))

    End Function

    ''' <summary>
    ''' Follows the same pattern with "OUTPUT.n". Elements 101 to 108 fall back to "RelayOutput"
    ''' plus the element minus 100, so 105 gives "RelayOutput5". Elements outside the listed ranges
    ''' give "".
    ''' </summary>
    Private Function GetOutputBufferElementDescription(element As Integer) As String

        Dim description As String = ""
        Dim resourceName As String = GetOutputBufferResource(element)

        Select Case element
            Case 1 To 74
                If resourceName <> "" Then
                    description = resourceName
                Else
                    description = element.ToString
                End If


            Case 75 To 76
                If resourceName <> "" Then
                    description = resourceName
                Else
                    description = element.ToString
                End If

            Case 77 To 81
                If resourceName <> "" Then
                    description = resourceName
                Else
                    description = element.ToString
                End If

            Case 101 To 108
                If resourceName <> "" Then
                    description = resourceName
                Else
                    description = ml_string(74, "RelayOutput") & (element - 100).ToString
                End If



        End Select


        Return description


    End Function
    Public Function GetOutputBufferResource(element As Integer) As String
        Return _fileResources.GetResourceString(String.Format("OUTPUT.{0}", element.ToString))

    End Function

    ''' <summary>
    ''' INPUT elements are numbered continuously across gates with four pins each, so element 8
    ''' reads "2.Input4". ADDRESS elements already are the gate number whose output is used.
    ''' </summary>
    Private Function GetAndElementDescription(data As PLCData) As String

        Dim referenceType As AppUtilities.ReferenceType = data.reference, description As String = ""

        Select Case referenceType

            Case AppUtilities.ReferenceType.INPUT
                Dim gateNumber As Integer = GetGateNumber(data.element, 4)
                description = gateNumber.ToString & ml_string(76, ".Input") & (GetInputOutputNumber(data.element, 4))

            Case AppUtilities.ReferenceType.ADDRESS

                description = (data.element.ToString & ml_string(127, ".Output"))

        End Select

        Return description

    End Function

    Private Function GetOrElementDescription(data As PLCData) As String

        Dim referenceType As AppUtilities.ReferenceType = data.reference, description As String = ""

        Select Case referenceType

            Case AppUtilities.ReferenceType.INPUT
                Dim gateNumber As Integer = GetGateNumber(data.element, 4) 'VALREFEN utilizes only 4 inputs per gate
                description = gateNumber.ToString & ml_string(76, ".Input") & (GetInputOutputNumber(data.element, 4))

            Case AppUtilities.ReferenceType.ADDRESS

                description = (data.element.ToString & ml_string(127, ".Output"))

        End Select

        Return description

    End Function

    ''' <summary>
    ''' NOT elements show their raw number for both inputs and outputs, with no split into gate and
    ''' pin.
    ''' </summary>
    Private Function GetNotElementDescription(data As PLCData) As String
        Dim referenceType As AppUtilities.ReferenceType = data.reference, description As String = ""

        Select Case referenceType

            Case AppUtilities.ReferenceType.INPUT

                description = (data.element.ToString & ml_string(76, ".Input"))

            Case AppUtilities.ReferenceType.ADDRESS

                description = (data.element.ToString & ml_string(127, ".Output"))

        End Select

        Return description


    End Function

    ''' <summary>
    ''' Here the gate-and-pin split applies to outputs: ADDRESS element 5 with four per gate reads
    ''' "2.Output1", while inputs use the raw number.
    ''' </summary>
    Private Function GetMuxElementDescription(data As PLCData) As String

        Dim referenceType As AppUtilities.ReferenceType = data.reference, description As String = ""

        Select Case referenceType

            Case AppUtilities.ReferenceType.INPUT
                description = (data.element.ToString & ml_string(76, ".Input"))

            Case AppUtilities.ReferenceType.ADDRESS
                Dim gateNumber As Integer = GetGateNumber(data.element, 4) 'VALREFEN utilizes only 4 inputs per gate
                description = gateNumber.ToString & ml_string(127, ".Output") & GetInputOutputNumber(data.element, 4)

        End Select

        Return description


    End Function

    ''' <summary>
    ''' Timer inputs come two per gate, so element 3 gives gate 2, pin 1, shown as "2." plus
    ''' TIMER_INPUT1_DESC. PARAMETERS elements go to GetTimerParamDescription.
    ''' </summary>
    Private Function GetTimerElementDescription(data As PLCData) As String

        Dim referenceType As AppUtilities.ReferenceType = data.reference, description As String = ""

        Select Case referenceType

            Case AppUtilities.ReferenceType.INPUT

                Dim gateNumber As Integer = GetGateNumber(data.element, 2)
                description = gateNumber.ToString & "." & GetTimerInputDescription(GetInputOutputNumber(data.element, 2))

            Case AppUtilities.ReferenceType.ADDRESS

                description = (data.element.ToString & ml_string(127, ".Output"))

            Case AppUtilities.ReferenceType.PARAMETERS

                description = GetTimerParamDescription(data)

        End Select

        Return description


    End Function

    ''' <summary>
    ''' Any pin number other than 1 or 2 gives "".
    ''' </summary>
    Private Function GetTimerInputDescription(inputNumber As Integer) As String
        Dim desc As String = ""

        Select Case inputNumber
            Case 1
                desc = TIMER_INPUT1_DESC
            Case 2
                desc = TIMER_INPUT2_DECS
            Case Else

        End Select

        Return desc
    End Function

    ''' <summary>
    ''' These instance fields are initialised during construction, before any method can read them,
    ''' even though they are declared below their first use.
    ''' </summary>
    Public TIMER_INPUT1_DESC As String = ml_string(171, "Input_INI")
    Public TIMER_INPUT2_DECS As String = ml_string(172, "Input_BLK")

    ''' <summary>
    ''' Elements up to 10 belong to the first timer and 11 to 20 to the second; above 20,
    ''' timer_index keeps its zero default. Subtracting the timer's offset gives a one-based
    ''' parameter number, hence the -1 when indexing TimerParamNames. Joining the enum with &amp;
    ''' writes its numeric value.
    ''' </summary>
    Private Function GetTimerParamDescription(data As PLCData) As String

        Dim desc As String = ""

        Dim param_index As AppUtilities.TimerParams
        Dim timer_index As AppUtilities.Timers
        If data.element <= 10 Then

            timer_index = AppUtilities.Timers.Timer1

        ElseIf data.element <= 20 Then

            timer_index = AppUtilities.Timers.Timer2

        End If

        Select Case timer_index

            Case AppUtilities.Timers.Timer1
                param_index = data.element - AppUtilities.TimerOffsets.Timer1
            Case AppUtilities.Timers.Timer2
                param_index = data.element - AppUtilities.TimerOffsets.Timer2
            Case Else

                Return ""

        End Select

        desc = timer_index & "." & PLCGlobal.AppUtils.TimerParamNames(param_index - 1)

        Return desc


    End Function

    ''' <summary>
    ''' Uses the same timer and offset split as GetTimerParamDescription and returns "?" when no
    ''' timer case matches. Only the Mode parameter is translated, by converting the text with CInt
    ''' and indexing TimerModeNames. Every other parameter returns its text unchanged.
    ''' </summary>
    Private Function GetTimerParamValue(paramNumber As Integer, paramValue As String) As String

        Dim param_index As AppUtilities.TimerParams
        Dim timer_index As AppUtilities.Timers
        Dim desc As String = ""
        If paramNumber <= 10 Then

            timer_index = AppUtilities.Timers.Timer1

        ElseIf paramNumber <= 20 Then

            timer_index = AppUtilities.Timers.Timer2

        End If

        Select Case timer_index

            Case AppUtilities.Timers.Timer1
                param_index = paramNumber - AppUtilities.TimerOffsets.Timer1
            Case AppUtilities.Timers.Timer2
                param_index = paramNumber - AppUtilities.TimerOffsets.Timer2
            Case Else

                Return "?"

        End Select

        Select Case param_index

            Case AppUtilities.TimerParams.Mode

                ' CInt raises an exception for text that is not a number, and no caller in this
                ' class catches it.
                Dim mode As AppUtilities.TimerModes = CInt(paramValue)
                desc = PLCGlobal.AppUtils.TimerModeNames(mode)

            Case Else

                desc = paramValue

        End Select

        Return desc


    End Function

    ''' <summary>
    ''' Returns the one-based pin within a gate: the remainder, with 0 mapped to maxPerGate. With
    ''' four per gate, elements 5 to 8 give 1 to 4.
    ''' </summary>
    Private Function GetInputOutputNumber(element As Integer, maxPerGate As Integer) As Integer

        'VALREFEN allows 4 inputs (center pin, right pin, top pin, and bottom pin) per gate.
        Dim remainder As Integer
        Dim quotient As Integer
        quotient = Math.DivRem(element, maxPerGate, remainder)
        If remainder = 0 Then
            remainder = maxPerGate
        End If
        'i.e. Input 4 of gate 1 is gate 1, input 4.  Input 4 of gate 2 is gate 2, input 4.
        Return remainder

    End Function

    ''' <summary>
    ''' Returns the one-based gate: the quotient, rounded up when there is a remainder. With four
    ''' per gate, elements 5 to 8 all give 2, and element 0 gives 0.
    ''' </summary>
    Private Function GetGateNumber(element As Integer, maxPerGate As Integer) As Integer

        'VALREFEN allows 4 inputs (center pin, right pin, top pin, and bottom pin) per gate.
        Dim remainder As Integer
        Dim quotient As Integer
        quotient = Math.DivRem(element, maxPerGate, remainder)
        If remainder > 0 Then
            quotient = quotient + 1
        End If
        Return quotient

    End Function

    Private Sub Viewer_VisibleChanged(sender As Object, e As System.EventArgs) Handles Viewer.VisibleChanged

        ' Called without an argument, so the text is rebuilt from the global command data each
        ' time.
        Me.Viewer.uiLogic.Text = Me.GetLogicArrayString
    End Sub

    '*************************************************
    Public Sub PrintPreviewLogic(owner As Form)


        ' Prints the same lines the viewer shows, with a title made from the product name and the
        ' "Logic" string.
        MyBase.PrintPreview(owner, Me.GetLogicArray, Application.ProductName & " " & ml_string(148, "Logic"), "Print Preview")

    End Sub

    '*************************************************
    Public Sub UpdateStatusBarWithLogicMapping(source As PLCData, destination As PLCData)
        Dim sto As String
        Dim myTimerParam As Boolean = PLCGlobal.AppUtils.PLCPrinting.IsTimerParameter(source)
        Dim desc As String = PLCGlobal.AppUtils.PLCPrinting.GetDescription(source, True, True, myTimerParam)

        sto = ""
        If Not myTimerParam Then

            sto = " ---> " & PLCGlobal.AppUtils.PLCPrinting.GetDescription(destination, False, True)

        Else

            sto = " = " & PLCGlobal.AppUtils.TimerModeNames(source.timer_mode) & " ..."

        End If

        PLCGlobal.WriteMessageToStatusBar(desc & sto)


    End Sub

    Public Sub UpdateStatusBarWithSourceClear(source As PLCData)

        Dim myTimerParam As Boolean = PLCGlobal.AppUtils.PLCPrinting.IsTimerParameter(source)
        Dim desc As String = PLCGlobal.AppUtils.PLCPrinting.GetDescription(source, True, True, myTimerParam)
        Dim extraData As String = ""
        If myTimerParam Then

            extraData = " " & ml_string(149, "(etc.)")

        End If

        ' Substitute receives the template with its %0 and %1 markers, then the description, then
        ' the extra text, which is " (etc.)" for timer parameters and "" otherwise.
        PLCGlobal.WriteMessageToStatusBar(PLCGlobal.AppUtils.Apputils.Substitute(ml_string(150, "Source %0%1 Cleared!"), desc, extraData))


    End Sub


End Class

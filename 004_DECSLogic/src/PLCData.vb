''' <summary>
''' Fields are held as text and exposed as Integer. Reading a property whose text is not numeric
''' throws, and writing one drops leading zeros, e.g. element "005" reads back as 5.
''' </summary>
<Serializable()> _
Public Class PLCData
    Private _layer As Integer
    Private _gate_type As String
    Private _reference As String
    Private _element As String
    Private _timer_mode As String
    Private _timer_1 As String
    Private _timer_2 As String
    Public Structure LayerValues
        Dim Count As Integer
        Public Const LAYER_0 As Integer = &H0S
        Public Const LAYER_6 As Integer = &H6S
    End Structure

    ''' <summary>
    ''' Gate types as the editor stores them: layers 0 and 6 carry none (0), a protection gate
    ''' spreads one input over four outputs like a MUX, and a contact conversion gate joins four
    ''' inputs into one output like an OR.
    ''' </summary>
    Public Enum FUNCTION_TYPE
        GT_Interlock = 0
        GT_Protection = 1
        GT_ContactConversion = 3
    End Enum

    ''' <summary>
    ''' References as the editor stores them: 1 for a gate input (destination), 3 for an output
    ''' (source), 0 for an element of layer 6.
    ''' </summary>
    Public Enum ELEMENT_TYPE
        enumInputAssignment = 0
        enumFunctionStatus = 1
        enumOutputAssignment = 3
    End Enum

    Public Property layer() As Integer
        Get
            Return _layer
        End Get
        Set(ByVal Value As Integer)
            _layer = Value
        End Set
    End Property

    Public Property gate_type() As Integer
        Get
            Return CType(_gate_type, Integer)
        End Get
        Set(ByVal Value As Integer)
            _gate_type = CType(Value, [String])
        End Set
    End Property

    Public Property reference() As Integer
        Get
            Return CType(_reference, Integer)
        End Get
        Set(ByVal Value As Integer)
            _reference = CType(Value, [String])
        End Set
    End Property

    Public Property element() As Integer
        Get
            Return CType(_element, Integer)
        End Get
        Set(ByVal Value As Integer)
            _element = CType(Value, [String])
        End Set
    End Property

    Public Property timer_mode() As Integer
        Get
            Return CType(_timer_mode, Integer)
        End Get
        Set(ByVal Value As Integer)
            _timer_mode = CType(Value, [String])
        End Set
    End Property

    Public Property timer_1() As Integer
        Get
            Return CType(_timer_1, Integer)
        End Get
        Set(ByVal Value As Integer)
            _timer_1 = CType(Value, [String])
        End Set
    End Property

    Public Property timer_2() As Integer
        Get
            Return CType(_timer_2, Integer)
        End Get
        Set(ByVal Value As Integer)
            _timer_2 = CType(Value, [String])
        End Set
    End Property


    ''' <summary>
    ''' Populates the current instance from a NodeString.
    ''' Leading zeroes may be stripped out of the string in order to save space.
    ''' </summary>
    ''' <param name="NodeString">String to be converted to PLCData instance</param>
    ''' <remarks>Conversion is based on string position.  Example: String must be at least 
    ''' four characters long and may never be longer than six characters.</remarks>
    Public Sub ConvertFromString(ByVal NodeString As String)
        Dim Position As Integer = 0

        ' Empty text leaves the instance unchanged.
        If NodeString = "" Then
            Exit Sub
        End If

        Try
            ' Codes shorter than five characters have no layer digit and are read as layer 0, e.g.
            ' "4001" gives reference 4 and element "001".
            If NodeString.Length < 5 Then
                _layer = 0
            Else
                ' Determine layer
                _layer = CType(CStr(NodeString.Chars(Position)), Integer)
                Position += 1
            End If

            ' Assign true node number
            If _layer = PLCData.LayerValues.LAYER_0 Or _
               _layer = PLCData.LayerValues.LAYER_6 Then
                ' Layers 0 and 6 have no gate type: one reference digit, then a three-digit
                ' element. Below four characters the element becomes "0"; a sixth character is
                ' ignored.
                _reference = CType(NodeString.Chars(Position), String)
                Position += 1
                If Not NodeString.Length < 4 Then
                    _element = NodeString.Substring(Position, 3)
                Else
                    _element = "0"
                End If
            Else
                ' Only reached with five or more characters. Example: "31402" gives layer 3, gate
                ' type 1, reference 4, element "02".
                _gate_type = CType(NodeString.Chars(Position), String)
                Position += 1
                _reference = CType(NodeString.Chars(Position), String)
                Position += 1
                _element = NodeString.Substring(Position, 2)
            End If

        Catch e As Exception
            Dim eMsg As String = e.Message & vbCrLf & vbCrLf & _
                                 e.StackTrace

            MessageBox.Show(eMsg, _
                          PLCGlobal.AppUtils.Apputils.Substitute( _
                                ml_string(140, "Error Converting Node %0 to Data Instance"), NodeString), _
                         MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub ' Convert From String

    ''' <summary>
    ''' Returns the current instance represented in string form.
    ''' </summary>
    ''' <returns>Current instance as a string</returns>
    ''' <remarks>Conversion is based on string position.  Example: String will be at 
    ''' least four characters long and may never be longer than six characters.</remarks>
    Public Function ConvertToString() As String
        Dim NodeString As String = ""
        Try

            Dim NumberOfDigitsToList As Integer = 0
            ' The layer digit is always written, so layer 0 codes come out five characters long,
            ' e.g. reference 4 and element 1 give "04001".
            NodeString += _layer.ToString

            Select Case _layer
                ' Layers 1 to 5 carry a gate type and a two-digit element; every other layer gets
                ' a three-digit element and no gate type.
                Case 1, 2, 3, 4, 5
                    NodeString += _gate_type
                    NumberOfDigitsToList = 2
                Case Else
                    NumberOfDigitsToList = 3
            End Select

            NodeString += _reference
            ' PadLeft restores zeros dropped by the Integer properties. If element was never set
            ' this throws; the catch shows the error and returns the text built so far.
            NodeString += _element.PadLeft(NumberOfDigitsToList, "0")
        Catch e As Exception
            MessageBox.Show(e.Message & vbCrLf & vbCrLf & e.StackTrace, ml_string(141, "Error Converting To Node"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return NodeString
    End Function

    ''' <summary>
    ''' Returns true if the given node and the current instance are the same.
    ''' </summary>
    ''' <param name="node">Node to compare to</param>
    ''' <returns>True if equals, false if not</returns>
    ''' <remarks></remarks>
    Public Function EqualTo(ByVal node As PLCData) As Boolean
        ' Reference is not compared, and gate type 5 matches regardless of element.
        EqualTo = False
        If _layer = node.layer Then
            If CType(_gate_type, Double) = node.gate_type Then
                If CType(_gate_type, Double) = 5 Then
                    EqualTo = True
                Else
                    If CType(_element, Double) = node.element Then
                        EqualTo = True
                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Copies the data of the current instance to node
    ''' </summary>
    ''' <param name="node">PLCData instance that the current instance will be copied to</param>
    ''' <remarks></remarks>
    Public Sub CopyTo(ByVal node As PLCData)
        ' Every field passes through the Integer properties, so "005" is copied as "5";
        ' ConvertToString pads it back.
        node.layer = _layer
        node.gate_type = CType(_gate_type, Integer)
        node.reference = CType(_reference, Integer)
        node.element = CType(_element, Integer)
        node.timer_mode = CType(_timer_mode, Integer)
        node.timer_1 = CType(_timer_1, Integer)
        node.timer_2 = CType(_timer_2, Integer)
    End Sub

End Class

Friend Module PLCGlobal
    Event UpdateLog(ByVal message As String)
    Public WithEvents AppUtils As AppUtilities

    ''' <summary>
    ''' Relays log messages from AppUtils. WithEvents hooks each new AppUtils created by
    ''' InitApplication.
    ''' </summary>
    Private Sub UpdateLog_Handler(ByVal message As String) Handles AppUtils.UpdateLog
        RaiseEvent UpdateLog(message)
    End Sub

    Private _statusBar As StatusBar

    ''' <summary>
    ''' Must run before the status bar methods, which write panel 0 of the bar given here. Passing
    ''' Nothing keeps the PlCCommand the new AppUtilities starts with.
    ''' </summary>
    Public Sub InitApplication(ByVal data As PLCCommandClass, ByRef statusBar As StatusBar)
        AppUtils = New AppUtilities
        If Not data Is Nothing Then
            AppUtils.PlCCommand = data
        End If
        _statusBar = statusBar
        ClearStatusBar()
    End Sub

    ''' <summary>
    ''' Afterwards AppUtils is Nothing until InitApplication runs again.
    ''' </summary>
    Public Sub DisposeApplication()
        AppUtils.PLCPrinting.Viewer.Close()
        AppUtils = Nothing
    End Sub

    Public Sub WriteMessageToStatusBar(ByVal message As String)
        _statusBar.Panels.Item(0).Text = message
    End Sub

    Public Sub ClearStatusBar()
        _statusBar.Panels.Item(0).Text = ""
    End Sub
End Module

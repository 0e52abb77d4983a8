Imports DECSLibrary
Imports System.IO
Imports DECSLogic

''' <summary>
''' Turns a loaded settings text file into a settings collection plus a set of logic commands, and
''' passes both to the shared save routine. The open button stores the file's lines. The convert
''' button rebuilds _decs400settings from an XML template and a defaults logic file, walks the lines
''' header by header, and routes each value through SaveSetting or through the logic helpers. All
''' helpers write into the one _decs400settings object, so they only make sense between the rebuild
''' at the start of a conversion and the save at its end.
''' </summary>
Public Class SettingsFileConverter
    ''' <summary>
    ''' Settings and Logic on this object are replaced on each conversion.
    ''' </summary>
    Private _decs400settings As New AppSettingsFile()
    Private _decs300Settings As Object
    ''' <summary>
    ''' Lines of the opened file, one element per line, or Nothing until the open button has read a
    ''' file. The convert handler reads it by position with a single cursor. The LogicTrig section
    ''' writes remapped values back into it before saving them, so after a conversion some elements
    ''' no longer hold the text that was read.
    ''' </summary>
    Private _decs300SettingData As String()
    Private WithEvents _fileIO As New AppFileIO()
    ''' <summary>
    ''' Output-assignment element numbers used by Setup400Logic, kept as strings and converted when
    ''' assigned to element.
    ''' </summary>
    Private Const FCR As String = "23"
    ''' <summary>
    ''' These values are element numbers, not positions. FCR is declared first, but Setup400Logic
    ''' wires it eighth, to layer 3 input 4. The order of declaration here has no effect; only the
    ''' call order in Setup400Logic decides which relay word drives which function.
    ''' </summary>
    Private Const FIELD_OVER_VOLTAGE As String = "37"
    Private Const FIELD_OVER_CURRENT As String = "38"
    Private Const FIELD_OVER_TEMP As String = "39"
    ''' <summary>
    ''' GEN_OVER_VOLTAGE is declared above GEN_UNDER_VOLTAGE but wired after it, so under-voltage is
    ''' relay word 3 and over-voltage is relay word 4.
    ''' </summary>
    Private Const GEN_OVER_VOLTAGE As String = "35"
    Private Const GEN_UNDER_VOLTAGE As String = "36"
    ''' <summary>
    ''' UNDER_FREQ_LIMIT is the fifth function wired and the first on layer 3, so relay word 5
    ''' drives it.
    ''' </summary>
    Private Const UNDER_FREQ_LIMIT As String = "48"
    Private Const OVER_EXCITATION As String = "46"
    Private Const UNDER_EXCITATION As String = "47"
    Private Const LOSS_OF_SENSING As String = "41"
    Private Const SETPOINT_LOW As String = "51"
    Private Const SETPOINT_HIGH As String = "52"
    Private Const BELOW_10HZ As String = "42"
    ''' <summary>
    ''' LOSS_OF_FIELD is wired fourteenth, to layer 5 input 2, so relay word 14 reaches it.
    ''' </summary>
    Private Const LOSS_OF_FIELD As String = "40"
    Private Const SCL As String = "50"
    ''' <summary>
    ''' Relative to whichever base folder LoadDefaults picks; the backslash makes it a file inside a
    ''' subfolder of that base.
    ''' </summary>
    Private Const _LOGIC_DEFAULTS_FILENAME As String = "LogicDefaults\LogicDefaults.del"
    ''' <summary>
    ''' New data-log channel numbers, which GetLogParameterValue multiplies by 100. The gaps are
    ''' part of the numbering, so the values must stay as written.
    ''' </summary>
    Private Enum datalogValues
        ''' <summary>
        ''' GetLogParameterValue maps old codes 1 to 22 one-to-one onto these 22 members, so each
        ''' member is reached by exactly one old code. The old order differs from this one: old code
        ''' 4 gives GenAvg (8), and old code 12 gives BusVoltage (4).
        ''' </summary>
        Vab = 1
        Vbc = 2
        Vca = 3
        BusVoltage = 4
        GenCurrentIb = 6
        GenAvg = 8
        Crosscurrent = 10
        ExciterVoltage = 11
        ExciterCurrent = 12
        AuxInput = 13
        PhaseAngle = 17
        GenRealPower = 20
        GenKvar = 21
        GenPower = 22
        GenPF = 23
        GenHz = 28
        BusHz = 29
        ''' <summary>
        ''' Old codes 19 and 20 give ControlOut and PID. ErrorSignal is reached from old code 22 and
        ''' varPFOutput from old code 15, so the new numbers do not follow the old ones.
        ''' </summary>
        ControlOut = 56
        PID = 57
        ErrorSignal = 58
        varPFOutput = 59
        ''' <summary>
        ''' AutoTracking comes from old code 21, so a stored old value of 2100 becomes 6300.
        ''' </summary>
        AutoTracking = 63
    End Enum
    ''' <summary>
    ''' Only reads the file; nothing is parsed until the convert button is pressed. A second
    ''' successful open replaces both the stored lines and the shown file name with those of the new
    ''' file.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim openFile As New OpenFileDialog
        openFile.Title = ml_string(3291, "Open DECS-300 Settings File...")
        ' FilterIndex is one-based, so 1 selects the single description and pattern pair set on
        ' the Filter line.
        openFile.FilterIndex = 1
        ' RestoreDirectory puts the process's current directory back after the dialog closes, so
        ' browsing to another folder does not change it for later relative paths.
        openFile.RestoreDirectory = True
        openFile.Filter = "DECS-300 data files (*.DE3) |*.DE3||"

        Dim answer As System.Windows.Forms.DialogResult = openFile.ShowDialog
        ' Cancelling, or choosing a file that does not exist, leaves any previously loaded data
        ' and file name unchanged.
        If (answer = Windows.Forms.DialogResult.Cancel) OrElse (Not IO.File.Exists(openFile.FileName)) Then Exit Sub
        ' One array element per line; section headers and values are both read from this array
        ' later.
        _decs300SettingData = IO.File.ReadAllLines(openFile.FileName)
        ' The text box is for display only. Conversion reads the stored lines, so editing the box
        ' has no effect on what is converted.
        txtFileName.Text = openFile.FileName
    End Sub
    ''' <summary>
    ''' Copies an object graph by serializing it and deserializing it with BinaryFormatter. Every
    ''' object in the graph must be serializable, or Serialize throws SerializationException.
    ''' </summary>
    Public Function DeepCopy(ByVal ObjectToCopy As Object) As Object
        ' The Using block disposes the stream whether Serialize and Deserialize finish or throw.
        Using ms = New System.IO.MemoryStream()
            Dim bf = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
            ' BinaryFormatter writes type information along with the data, so the copy is rebuilt
            ' as the same concrete types as the input graph.
            bf.Serialize(ms, ObjectToCopy)
            ms.Seek(0, System.IO.SeekOrigin.Begin) 'reset the streams position to the beginning
            ' Deserialize rebuilds new objects from the bytes and returns them as Object; callers
            ' cast the result back to the type they passed in.
            Return bf.Deserialize(ms)
        End Using
    End Function

    ''' <summary>
    ''' Writes one value into the setting at the given tag and index; the entry is looked up, so it
    ''' must already exist in the collection. Relay values are stored times 100, so 5 becomes "500".
    ''' Several callers pass the raw text line; Visual Basic converts it to Integer at the call and
    ''' rounds any fraction.
    ''' </summary>
    Private Sub SaveSetting(ByVal tag As String, ByVal decs400Ndx As Integer, ByVal decs300Val As Integer, Optional ByVal isRelay As Boolean = False)
        ' With isRelay the multiply is done in Integer, so any value above 21474836
        ' (Integer.MaxValue divided by 100) throws OverflowException. During a conversion that
        ' exception ends the run in the convert handler's Catch, and nothing is saved.
        If isRelay Then
            _decs400settings.Settings(tag)(decs400Ndx).Current = CStr(CInt(decs300Val * 100))
        Else
            ' CStr of an Integer gives plain decimal digits, with a leading minus for negatives.
            ' Both branches therefore hand Current a whole-number string such as "-5" or "0".
            _decs400settings.Settings(tag)(decs400Ndx).Current = CStr(CInt(decs300Val))
        End If
    End Sub

    ''' <summary>
    ''' Looks for the defaults file next to the executable first, then under the common application
    ''' data folder. If neither exists, opening the stream throws FileNotFoundException.
    ''' </summary>
    Public Sub LoadDefaults()
        ' First candidate: the relative defaults path joined to the folder that holds the running
        ' executable.
        Dim filelocation = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), _LOGIC_DEFAULTS_FILENAME)

        'Check to see if file exists in app directory
        If (Not File.Exists(filelocation)) Then
            'Load file from common app data
            filelocation = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "NordaLin\DECS400", _LOGIC_DEFAULTS_FILENAME)
        End If

        ' This instance is only a placeholder. The deserialized object replaces it inside the
        ' Using block, or the method throws before Logic is touched, so a failed load leaves the
        ' previous Logic in place.
        Dim defaultLogic As New PLCCommandClass
        ' The Using block closes the file whether deserialization succeeds or throws.
        Using defaultsFile As New System.IO.FileStream(filelocation, System.IO.FileMode.Open)
            Dim deserializer As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
            ' The file must hold a serialized PLCCommandClass; any other type fails the CType with
            ' InvalidCastException.
            defaultLogic = CType(deserializer.Deserialize(defaultsFile), PLCCommandClass)
        End Using
        ' The whole Logic object is swapped, not merged. Any commands it held are dropped, and
        ' every later SaveCommand call in a conversion adds to this deserialized object.
        _decs400settings.Logic = defaultLogic

    End Sub
    ''' <summary>
    ''' Connects each protection and limit output (layer 0 interlock) to an input of the protection
    ''' gate on layers 2 to 5, four inputs per layer and three on layer 5. The order here must match
    ''' the relay word order handled by AddToLogic: the first call is relay word 1, the fifth is
    ''' word 5, and so on up to word 15 for SCL.
    ''' </summary>
    Private Sub Setup400Logic()
        Dim datain As New PLCData
        Dim dataout As New PLCData
        ' Each command pairs a source with a destination. The source names a layer-0 interlock
        ' output by the element number held in one of the string constants; the destination names
        ' an input position on that layer's protection gate.
        datain.element = FIELD_OVER_VOLTAGE : datain.gate_type = PLCData.FUNCTION_TYPE.GT_Interlock : datain.layer = 0 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
        dataout.layer = 2 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_Protection : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 1
        _decs400settings.Logic.SaveCommand(datain, dataout)
        ' Fresh PLCData objects for each command keep the following assignments from reaching the
        ' pair already handed to SaveCommand, whatever SaveCommand keeps of it.
        datain = New PLCData : dataout = New PLCData
        datain.element = FIELD_OVER_CURRENT : datain.gate_type = PLCData.FUNCTION_TYPE.GT_Interlock : datain.layer = 0 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
        dataout.layer = 2 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_Protection : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 2
        _decs400settings.Logic.SaveCommand(datain, dataout)
        datain = New PLCData : dataout = New PLCData
        datain.element = GEN_UNDER_VOLTAGE : datain.gate_type = PLCData.FUNCTION_TYPE.GT_Interlock : datain.layer = 0 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
        dataout.layer = 2 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_Protection : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 3
        _decs400settings.Logic.SaveCommand(datain, dataout)
        datain = New PLCData : dataout = New PLCData
        datain.element = GEN_OVER_VOLTAGE : datain.gate_type = PLCData.FUNCTION_TYPE.GT_Interlock : datain.layer = 0 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
        dataout.layer = 2 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_Protection : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 4
        _decs400settings.Logic.SaveCommand(datain, dataout)
        datain = New PLCData : dataout = New PLCData
        ' Layer 3 starts here at input 1. This makes under-frequency limit the fifth command, and
        ' so the function driven by relay word 5.
        datain.element = UNDER_FREQ_LIMIT : datain.gate_type = PLCData.FUNCTION_TYPE.GT_Interlock : datain.layer = 0 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
        dataout.layer = 3 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_Protection : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 1
        _decs400settings.Logic.SaveCommand(datain, dataout)
        datain = New PLCData : dataout = New PLCData
        datain.element = OVER_EXCITATION : datain.gate_type = PLCData.FUNCTION_TYPE.GT_Interlock : datain.layer = 0 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
        dataout.layer = 3 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_Protection : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 2
        _decs400settings.Logic.SaveCommand(datain, dataout)
        datain = New PLCData : dataout = New PLCData
        datain.element = UNDER_EXCITATION : datain.gate_type = PLCData.FUNCTION_TYPE.GT_Interlock : datain.layer = 0 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
        dataout.layer = 3 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_Protection : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 3
        _decs400settings.Logic.SaveCommand(datain, dataout)
        datain = New PLCData : dataout = New PLCData
        datain.element = FCR : datain.gate_type = PLCData.FUNCTION_TYPE.GT_Interlock : datain.layer = 0 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
        dataout.layer = 3 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_Protection : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 4
        _decs400settings.Logic.SaveCommand(datain, dataout)
        datain = New PLCData : dataout = New PLCData
        ' Layer 4 takes commands nine to twelve: LOSS_OF_SENSING, SETPOINT_LOW, SETPOINT_HIGH and
        ' BELOW_10HZ, matching relay words 9 to 12.
        datain.element = LOSS_OF_SENSING : datain.gate_type = PLCData.FUNCTION_TYPE.GT_Interlock : datain.layer = 0 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
        dataout.layer = 4 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_Protection : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 1
        _decs400settings.Logic.SaveCommand(datain, dataout)
        datain = New PLCData : dataout = New PLCData
        datain.element = SETPOINT_LOW : datain.gate_type = PLCData.FUNCTION_TYPE.GT_Interlock : datain.layer = 0 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
        dataout.layer = 4 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_Protection : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 2
        _decs400settings.Logic.SaveCommand(datain, dataout)
        datain = New PLCData : dataout = New PLCData
        datain.element = SETPOINT_HIGH : datain.gate_type = PLCData.FUNCTION_TYPE.GT_Interlock : datain.layer = 0 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
        dataout.layer = 4 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_Protection : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 3
        _decs400settings.Logic.SaveCommand(datain, dataout)
        datain = New PLCData : dataout = New PLCData
        datain.element = BELOW_10HZ : datain.gate_type = PLCData.FUNCTION_TYPE.GT_Interlock : datain.layer = 0 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
        dataout.layer = 4 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_Protection : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 4
        _decs400settings.Logic.SaveCommand(datain, dataout)
        datain = New PLCData : dataout = New PLCData
        ' Layer 5 holds only FIELD_OVER_TEMP, LOSS_OF_FIELD and SCL, which AddToLogic reaches as
        ' relay words 13, 14 and 15. There is no fourth input on this layer.
        datain.element = FIELD_OVER_TEMP : datain.gate_type = PLCData.FUNCTION_TYPE.GT_Interlock : datain.layer = 0 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
        dataout.layer = 5 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_Protection : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 1
        _decs400settings.Logic.SaveCommand(datain, dataout)
        datain = New PLCData : dataout = New PLCData
        datain.element = LOSS_OF_FIELD : datain.gate_type = PLCData.FUNCTION_TYPE.GT_Interlock : datain.layer = 0 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
        dataout.layer = 5 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_Protection : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 2
        _decs400settings.Logic.SaveCommand(datain, dataout)
        datain = New PLCData : dataout = New PLCData
        datain.element = SCL : datain.gate_type = PLCData.FUNCTION_TYPE.GT_Interlock : datain.layer = 0 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
        dataout.layer = 5 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_Protection : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 3
        _decs400settings.Logic.SaveCommand(datain, dataout)
    End Sub
    ''' <summary>
    ''' Wires one protection function to one relay's contact-conversion gate. The input reads output
    ''' element rlyOutput + 4*(E-1) of the protection gate on layer L, where L and E are the layer
    ''' and input position that Setup400Logic gave the same function. The ndx-th relay word
    ''' therefore drives the ndx-th function wired there. Example: relay 3 with ndx 6 reads element
    ''' 7 of layer 3 (over-excitation) and lands on element 6 of the gate on layer 4.
    ''' </summary>
    Private Sub AddToLogic(ByVal decs300Logic As Integer, ByVal rlyOutput As Integer, ByVal rlyndx As Integer)
        Dim datain As New PLCData
        Dim dataout As New PLCData
        ' A zero word adds nothing. Any other value, negative included, adds exactly one command
        ' when rlyndx is 1 to 15; only whether the word is zero matters, not its size.
        If decs300Logic = 0 Then Exit Sub
        ' An rlyndx outside 1 to 15 matches no Case, so the call adds nothing and raises no error.
        Select Case rlyndx
            Case 1
                ' Words 1 to 4 read layer 2, with rlyOutput offset by 0, 4, 8 and 12 in turn.
                ' Example: relay 2, word 4 reads element 14 of layer 2.
                datain.element = rlyOutput : datain.gate_type = PLCData.FUNCTION_TYPE.GT_Protection : datain.layer = 2 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
                ' The destination is relay rlyOutput's own contact-conversion gate on layer
                ' rlyOutput + 1, so relays 1 to 4 use layers 2 to 5. These share layer numbers
                ' with the protection gates but differ by gate type. The destination element
                ' always equals the word number, here 1.
                dataout.layer = rlyOutput + 1 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_ContactConversion : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 1
                _decs400settings.Logic.SaveCommand(datain, dataout)
            Case 2
                datain.element = rlyOutput + 4 : datain.gate_type = PLCData.FUNCTION_TYPE.GT_Protection : datain.layer = 2 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
                dataout.layer = rlyOutput + 1 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_ContactConversion : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 2
                _decs400settings.Logic.SaveCommand(datain, dataout)
            Case 3
                datain.element = rlyOutput + 8 : datain.gate_type = PLCData.FUNCTION_TYPE.GT_Protection : datain.layer = 2 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
                dataout.layer = rlyOutput + 1 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_ContactConversion : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 3
                _decs400settings.Logic.SaveCommand(datain, dataout)
            Case 4
                datain.element = rlyOutput + 12 : datain.gate_type = PLCData.FUNCTION_TYPE.GT_Protection : datain.layer = 2 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
                dataout.layer = rlyOutput + 1 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_ContactConversion : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 4
                _decs400settings.Logic.SaveCommand(datain, dataout)
            Case 5
                ' Words 5 to 8 move the source to layer 3 and restart the offset at 0. Example:
                ' relay 4, word 5 reads element 4 of layer 3 and lands on element 5 of the gate on
                ' layer 5.
                datain.element = rlyOutput : datain.gate_type = PLCData.FUNCTION_TYPE.GT_Protection : datain.layer = 3 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
                dataout.layer = rlyOutput + 1 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_ContactConversion : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 5
                _decs400settings.Logic.SaveCommand(datain, dataout)
            Case 6
                datain.element = rlyOutput + 4 : datain.gate_type = PLCData.FUNCTION_TYPE.GT_Protection : datain.layer = 3 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
                dataout.layer = rlyOutput + 1 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_ContactConversion : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 6
                _decs400settings.Logic.SaveCommand(datain, dataout)
            Case 7
                datain.element = rlyOutput + 8 : datain.gate_type = PLCData.FUNCTION_TYPE.GT_Protection : datain.layer = 3 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
                dataout.layer = rlyOutput + 1 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_ContactConversion : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 7
                _decs400settings.Logic.SaveCommand(datain, dataout)
            Case 8
                datain.element = rlyOutput + 12 : datain.gate_type = PLCData.FUNCTION_TYPE.GT_Protection : datain.layer = 3 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
                dataout.layer = rlyOutput + 1 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_ContactConversion : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 8
                _decs400settings.Logic.SaveCommand(datain, dataout)
            Case 9
                ' Words 9 to 12 read the layer-4 protection gate with the same four offsets.
                ' Example: relay 1, word 12 reads element 13 of layer 4.
                datain.element = rlyOutput : datain.gate_type = PLCData.FUNCTION_TYPE.GT_Protection : datain.layer = 4 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
                dataout.layer = rlyOutput + 1 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_ContactConversion : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 9
                _decs400settings.Logic.SaveCommand(datain, dataout)
            Case 10
                datain.element = rlyOutput + 4 : datain.gate_type = PLCData.FUNCTION_TYPE.GT_Protection : datain.layer = 4 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
                dataout.layer = rlyOutput + 1 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_ContactConversion : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 10
                _decs400settings.Logic.SaveCommand(datain, dataout)
            Case 11
                datain.element = rlyOutput + 8 : datain.gate_type = PLCData.FUNCTION_TYPE.GT_Protection : datain.layer = 4 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
                dataout.layer = rlyOutput + 1 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_ContactConversion : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 11
                _decs400settings.Logic.SaveCommand(datain, dataout)
            Case 12
                datain.element = rlyOutput + 12 : datain.gate_type = PLCData.FUNCTION_TYPE.GT_Protection : datain.layer = 4 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
                dataout.layer = rlyOutput + 1 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_ContactConversion : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 12
                _decs400settings.Logic.SaveCommand(datain, dataout)
            Case 13
                ' Words 13 to 15 read layer 5, which Setup400Logic filled with only three inputs,
                ' so no case uses offset 12 on that layer.
                datain.element = rlyOutput : datain.gate_type = PLCData.FUNCTION_TYPE.GT_Protection : datain.layer = 5 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
                dataout.layer = rlyOutput + 1 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_ContactConversion : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 13
                _decs400settings.Logic.SaveCommand(datain, dataout)
            Case 14
                datain.element = rlyOutput + 4 : datain.gate_type = PLCData.FUNCTION_TYPE.GT_Protection : datain.layer = 5 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
                dataout.layer = rlyOutput + 1 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_ContactConversion : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 14
                _decs400settings.Logic.SaveCommand(datain, dataout)
            Case 15
                ' Word 15 is the last. Relay 3, for example, reads element 11 of layer 5 here and
                ' lands on element 15 of its gate on layer 4.
                datain.element = rlyOutput + 8 : datain.gate_type = PLCData.FUNCTION_TYPE.GT_Protection : datain.layer = 5 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
                dataout.layer = rlyOutput + 1 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_ContactConversion : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 15
                _decs400settings.Logic.SaveCommand(datain, dataout)
        End Select

    End Sub
    ''' <summary>
    ''' Completes one relay's contact-conversion gate on layer OutputVal + 1. Outputs 1 to 4 loop
    ''' back into its own elements 17 to 20, and output 5 goes to layer 6 interlock element 102 +
    ''' OutputVal, so relay 1 ends on 103 and relay 4 on 106. Call it with the same relay number
    ''' that was passed to AddToLogic.
    ''' </summary>
    Private Sub SetLogicToRelayOutput(ByVal OutputVal As Integer)
        Dim datain As New PLCData
        Dim dataout As New PLCData
        ' Source elements 1 to 5 are the outputs of relay OutputVal's contact-conversion gate. The
        ' first four loop back onto inputs 17 to 20 of the same gate, each 16 higher than its
        ' source.
        datain.element = 1 : datain.gate_type = PLCData.FUNCTION_TYPE.GT_ContactConversion : datain.layer = OutputVal + 1 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
        dataout.layer = OutputVal + 1 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_ContactConversion : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 17
        _decs400settings.Logic.SaveCommand(datain, dataout)
        datain = New PLCData : dataout = New PLCData
        datain.element = 2 : datain.gate_type = PLCData.FUNCTION_TYPE.GT_ContactConversion : datain.layer = OutputVal + 1 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
        dataout.layer = OutputVal + 1 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_ContactConversion : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 18
        _decs400settings.Logic.SaveCommand(datain, dataout)
        datain = New PLCData : dataout = New PLCData
        datain.element = 3 : datain.gate_type = PLCData.FUNCTION_TYPE.GT_ContactConversion : datain.layer = OutputVal + 1 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
        dataout.layer = OutputVal + 1 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_ContactConversion : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 19
        _decs400settings.Logic.SaveCommand(datain, dataout)
        datain = New PLCData : dataout = New PLCData
        datain.element = 4 : datain.gate_type = PLCData.FUNCTION_TYPE.GT_ContactConversion : datain.layer = OutputVal + 1 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
        dataout.layer = OutputVal + 1 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_ContactConversion : dataout.reference = PLCData.ELEMENT_TYPE.enumFunctionStatus : dataout.element = 20
        _decs400settings.Logic.SaveCommand(datain, dataout)
        datain = New PLCData : dataout = New PLCData
        datain.element = 5 : datain.gate_type = PLCData.FUNCTION_TYPE.GT_ContactConversion : datain.layer = OutputVal + 1 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
        ' Only this command leaves the relay's own gate. Layer 6 is shared by all four relays,
        ' which are kept apart by element number. Its destination reference is an output
        ' assignment rather than function status.
        dataout.layer = 6 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_Interlock : dataout.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment : dataout.element = 102 + OutputVal
        _decs400settings.Logic.SaveCommand(datain, dataout)
    End Sub
    ''' <summary>
    ''' Runs the whole conversion: it rebuilds settings and logic, walks the loaded lines with the
    ''' cursor cNdx, and dispatches on each header. Every section reads values by moving cNdx
    ''' forward one line at a time, checking IsNumeric, and writing each value to a tag and index
    ''' fixed by its position after the header. Any exception stops the walk, shows its message and
    ''' skips the save; success and failure both end with the form closed.
    ''' </summary>
    Private Sub btnConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The single line cursor shared by all sections. It starts at 0, the first line of the
        ' file, and moves backward only by the one-step retreat taken before an early section
        ' exit.
        Dim cNdx As Integer
        Dim lineData As String
        ' One double-quote character, used as the trim set for each line tested as a header.
        Dim Data() As Char = {""""c}
        ' Nothing happens until a file has been read with Button1.
        If _decs300SettingData Is Nothing Then Exit Sub
        _decs400settings.Settings = New Settings_Collection()
        ' This Logic object only lives until LoadDefaults replaces it a few lines below.
        _decs400settings.Logic = New PLCCommandClass
        ' Settings and logic are rebuilt on every conversion. SaveSetting looks entries up by tag
        ' and index in this collection, so it has to be filled before the parsing loop starts.
        AppObjects.AppUtils.SettingsUtils.InitSettings(Application.StartupPath & "\Data\Decs400 Settings.xml", _decs400settings.Settings)

        ' LoadDefaults replaces the whole Logic object from the defaults file. It must run before
        ' Setup400Logic and before any section adds commands, or those commands would be lost.
        LoadDefaults()
        ' Adds the fifteen protection-wiring commands on top of the defaults before any section
        ' runs, so they precede every relay command added during the walk.
        Setup400Logic()
        ' Destination index within the current tag. Each section sets its own start value, and it
        ' is reset to 1 after every line the outer loop handles.
        Dim ndx As Integer = 1
        ' Holds the intermediate product for CFG 63 only.
        Dim parsedVal As Double
        Try
            ' Stops one short of the last line, so the final line is never tested as a header. A
            ' section that reads past the end raises IndexOutOfRangeException, which the Catch
            ' below reports as a conversion error.
            While cNdx < _decs300SettingData.Length - 1
                ' Headers sit in double quotes in the file; trimming the quotes lets the plain
                ' names below match.
                lineData = _decs300SettingData(cNdx).Trim(Data)
                ' Only quote characters are trimmed, so a header with leading or trailing spaces
                ' matches no case. Matching is exact and case-sensitive under Visual Basic's
                ' default binary string comparison. A line that matches nothing, including a stray
                ' value line, is passed over.
                Select Case lineData
                    Case "Sysconfig"
                        ndx = 1
                        ' CFG 1 to 10 take the first ten lines after the header, in order.
                        While ndx <= 10
                            cNdx = cNdx + 1
                            ' On a non-numeric line the cursor steps back one, so the increment at
                            ' the end of the outer loop lands on that line again and it is tested
                            ' as a section header. Every early exit in the parser keeps this rule.
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit Select
                            ' IsNumeric accepts decimals, and CInt rounds them half to even, so
                            ' "2.5" is stored as 2 and "3.5" as 4.
                            SaveSetting("CFG", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                        ' The line after CFG 10 goes to CFG 51; CFG 11 to 50 keep the values
                        ' InitSettings loaded.
                        ndx = 51
                        ' CFG 51 to 79 follow in file order; only CFG 63 is computed rather than
                        ' copied.
                        While ndx <= 79
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit Select
                            If ndx = 63 Then
                                ' Because the loop copies in file order, cNdx - 1 is the line just
                                ' saved as CFG 62. Example: a CFG 62 line of 480 and a current
                                ' line of 1000 give 1000 × (1.732 × 480) / 1000 = 831.38. Dividing
                                ' by 100 gives 8.31, which is stored as 8.
                                parsedVal = CDbl(_decs300SettingData(cNdx)) * (Math.Sqrt(3) * CDbl(_decs300SettingData(cNdx - 1))) / 1000
                                SaveSetting("CFG", ndx, CInt(parsedVal / 100))
                            Else
                                SaveSetting("CFG", ndx, CInt(_decs300SettingData(cNdx)))
                            End If
                            ndx = ndx + 1
                        End While
                        ' CFG 80 is the last Sysconfig value and is read from the single line
                        ' after CFG 79.
                        ndx = 80
                        cNdx = cNdx + 1
                        If Not IsNumeric(_decs300SettingData(cNdx)) Then
                            cNdx = cNdx - 1
                            Exit Select
                        End If
                        ' The value is stored in tenths. Example: 1.25 becomes 12.5, and CInt
                        ' stores 12 because it rounds halves to the even number.
                        SaveSetting("CFG", ndx, CInt(CDbl(_decs300SettingData(cNdx)) * 10))
                    Case "Operating"
                        ndx = 1
                        ' Operating positions 1 to 26 are read in order. Most go to the OPG index
                        ' of the same number, but several are redirected below, and a redirected
                        ' position leaves its own index at the template value.
                        While ndx <= 26
                            cNdx = cNdx + 1
                            ' Exit While ends the section the same way Exit Select does, because
                            ' nothing follows the loop.
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit While
                            ' Position 9 takes two lines, a skipped count and the value, yet still
                            ' advances ndx by only one. Every later position therefore sits one
                            ' line further from the header than its number.
                            If ndx = 9 Then
                                cNdx = cNdx + 1  'skip the number of menu items in decs-300 non-editable by default
                                If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit While
                                ' The word is a sum of 100, 200 and 400, and each part present
                                ' sets one target to 100: 100 sets OPG 44, 200 sets OPG 43 and 400
                                ' sets OPG 45. Example: 500 sets 44 and 45. Zero, or any value not
                                ' listed, sets nothing, and OPG 9 itself is never written.
                                If CDbl(_decs300SettingData(cNdx)) = 0 Then
                                ElseIf CDbl(_decs300SettingData(cNdx)) = 100 Then
                                    SaveSetting("OPG", 44, 100)
                                ElseIf CDbl(_decs300SettingData(cNdx)) = 200 Then
                                    SaveSetting("OPG", 43, 100)
                                ElseIf CDbl(_decs300SettingData(cNdx)) = 300 Then
                                    SaveSetting("OPG", 43, 100)
                                    SaveSetting("OPG", 44, 100)
                                ElseIf CDbl(_decs300SettingData(cNdx)) = 400 Then
                                    SaveSetting("OPG", 45, 100)
                                ElseIf CDbl(_decs300SettingData(cNdx)) = 500 Then
                                    SaveSetting("OPG", 44, 100)
                                    SaveSetting("OPG", 45, 100)
                                ElseIf CDbl(_decs300SettingData(cNdx)) = 600 Then
                                    SaveSetting("OPG", 43, 100)
                                    SaveSetting("OPG", 45, 100)
                                ElseIf CDbl(_decs300SettingData(cNdx)) = 700 Then
                                    SaveSetting("OPG", 43, 100)
                                    SaveSetting("OPG", 44, 100)
                                    SaveSetting("OPG", 45, 100)
                                End If
                            ElseIf ndx = 2 And CDbl(_decs300SettingData(cNdx)) = 0 Then
                                ' Position 2 with value 0 is stored as 200; position 2 with any
                                ' other value falls through to the Else branch and is copied as
                                ' read. And evaluates both of its sides, so the CDbl conversion
                                ' runs for every position that reaches this test.
                                SaveSetting("OPG", ndx, CInt(CDbl(_decs300SettingData(cNdx)) + 200))
                            ElseIf ndx = 23 Then
                                ' Position 23 is stored in OPG 36 and position 24 in OPG 39, so
                                ' neither OPG 23 nor OPG 24 is written by this section.
                                SaveSetting("OPG", 36, _decs300SettingData(cNdx))
                            ElseIf ndx = 24 Then
                                SaveSetting("OPG", 39, _decs300SettingData(cNdx))
                            ElseIf ndx = 10 Then
                                ' Position 10 fills two settings, OPG 10 and OPG 42, with the same
                                ' value.
                                SaveSetting("OPG", ndx, _decs300SettingData(cNdx))
                                SaveSetting("OPG", 42, _decs300SettingData(cNdx))
                            ElseIf ndx = 14 Then
                                ' OPG 5 was already written from position 5. This later write from
                                ' position 14 replaces it, so the position-14 line is what ends up
                                ' in OPG 5, and OPG 14 is not written.
                                SaveSetting("OPG", 5, _decs300SettingData(cNdx))
                            ElseIf ndx = 21 Then
                                SaveSetting("OPG", 21, _decs300SettingData(cNdx))
                            Else
                                SaveSetting("OPG", ndx, _decs300SettingData(cNdx))
                            End If
                            ndx = ndx + 1
                        End While
                    Case "Setpoint"
                        ' Setpoint order in the file is SPT 51 to 95, then 1 to 8, then 96 to 99.
                        ndx = 51
                        ' SPT 51 to 95 take the first 45 lines after the header.
                        While ndx <= 95
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit Select
                            SaveSetting("SPT", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                        ndx = 1
                        ' SPT 1 to 8 follow directly; SPT 9 to 50 are not written by this section.
                        While ndx <= 8
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit Select
                            SaveSetting("SPT", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                        ndx = 96
                        While ndx <= 99
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit While
                            SaveSetting("SPT", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                    Case "Startup"
                        ' STP 21 to 23 take the first three lines after the header.
                        ndx = 21
                        While ndx <= 23
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit Select
                            SaveSetting("STP", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                        ndx = 34
                        cNdx = cNdx + 1
                        If Not IsNumeric(_decs300SettingData(cNdx)) Then
                            cNdx = cNdx - 1
                            Exit Select
                        End If
                        SaveSetting("STP", ndx, CInt(_decs300SettingData(cNdx)))
                        ' Startup order in the file is STP 21 to 23, then 34, then 27 to 32.
                        ndx = 27
                        While ndx <= 32
                            ' One extra line is skipped before STP 31.
                            If ndx = 31 Then
                                cNdx = cNdx + 1
                                If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit While
                            End If
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit While
                            SaveSetting("STP", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                    Case "Limiter"
                        ' Limiter values arrive in file order and are written to scattered LMT
                        ' indices; the order of these blocks is the file layout and must not be
                        ' rearranged.
                        ndx = 11
                        ' The first Limiter line goes to LMT 11 and the second to LMT 9. The
                        ' following lines go to LMT 13, 8, 15, 56, 10, 16 and 17, each read from
                        ' the next line in turn.
                        cNdx = cNdx + 1
                        If Not IsNumeric(_decs300SettingData(cNdx)) Then
                            cNdx = cNdx - 1
                            Exit Select
                        End If
                        SaveSetting("LMT", ndx, CInt(_decs300SettingData(cNdx)))
                        ndx = 9
                        cNdx = cNdx + 1
                        If Not IsNumeric(_decs300SettingData(cNdx)) Then
                            cNdx = cNdx - 1
                            Exit Select
                        End If
                        SaveSetting("LMT", ndx, CInt(_decs300SettingData(cNdx)))
                        ndx = 13
                        cNdx = cNdx + 1
                        If Not IsNumeric(_decs300SettingData(cNdx)) Then
                            cNdx = cNdx - 1
                            Exit Select
                        End If
                        SaveSetting("LMT", ndx, CInt(_decs300SettingData(cNdx)))
                        ndx = 8
                        cNdx = cNdx + 1
                        If Not IsNumeric(_decs300SettingData(cNdx)) Then
                            cNdx = cNdx - 1
                            Exit Select
                        End If
                        SaveSetting("LMT", ndx, CInt(_decs300SettingData(cNdx)))
                        ndx = 15
                        cNdx = cNdx + 1
                        If Not IsNumeric(_decs300SettingData(cNdx)) Then
                            cNdx = cNdx - 1
                            Exit Select
                        End If
                        SaveSetting("LMT", ndx, CInt(_decs300SettingData(cNdx)))
                        ndx = 56
                        cNdx = cNdx + 1
                        If Not IsNumeric(_decs300SettingData(cNdx)) Then
                            cNdx = cNdx - 1
                            Exit Select
                        End If
                        SaveSetting("LMT", ndx, CInt(_decs300SettingData(cNdx)))
                        ndx = 10
                        ' LMT 10 uses two lines: this one is checked for being numeric and then
                        ' passed over, and the following line is the one stored.
                        cNdx = cNdx + 1
                        If Not IsNumeric(_decs300SettingData(cNdx)) Then
                            cNdx = cNdx - 1
                            Exit Select
                        End If
                        cNdx = cNdx + 1  'skip the number of menu items in decs-300 non-editable by default
                        If Not IsNumeric(_decs300SettingData(cNdx)) Then
                            cNdx = cNdx - 1
                            Exit Select
                        End If
                        SaveSetting("LMT", ndx, CInt(_decs300SettingData(cNdx)))
                        ndx = 16
                        cNdx = cNdx + 1
                        If Not IsNumeric(_decs300SettingData(cNdx)) Then
                            cNdx = cNdx - 1
                            Exit Select
                        End If
                        SaveSetting("LMT", ndx, CInt(_decs300SettingData(cNdx)))
                        ndx = 17
                        cNdx = cNdx + 1
                        If Not IsNumeric(_decs300SettingData(cNdx)) Then
                            cNdx = cNdx - 1
                            Exit Select
                        End If
                        SaveSetting("LMT", ndx, CInt(_decs300SettingData(cNdx)))
                        ndx = 46
                        ' LMT 46 to 55 take the next ten lines in order.
                        While ndx <= 55
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit Select
                            SaveSetting("LMT", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                        ndx = 81
                        ' Runs once, for LMT 81 only.
                        While ndx <= 81
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit Select
                            SaveSetting("LMT", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                        ' LMT 92, then LMT 85, each come from one line before the final run of LMT
                        ' 19 to 24.
                        ndx = 92
                        cNdx = cNdx + 1
                        If Not IsNumeric(_decs300SettingData(cNdx)) Then
                            cNdx = cNdx - 1
                            Exit Select
                        End If
                        SaveSetting("LMT", ndx, CInt(_decs300SettingData(cNdx)))
                        ndx = 85
                        cNdx = cNdx + 1
                        If Not IsNumeric(_decs300SettingData(cNdx)) Then
                            cNdx = cNdx - 1
                            Exit Select
                        End If
                        SaveSetting("LMT", ndx, CInt(_decs300SettingData(cNdx)))
                        ndx = 19
                        While ndx <= 24
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit While
                            SaveSetting("LMT", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                    Case "Gain"
                        ' GNS 26 to 48 take the next 23 lines. The four positions listed below are
                        ' each written twice, so their extra indices hold the same value as their
                        ' source positions.
                        ndx = 26
                        While ndx <= 48
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit Select
                            SaveSetting("GNS", ndx, CInt(_decs300SettingData(cNdx)))
                            ' GNS 27, 28, 29 and 48 are also copied to GNS 52, 53, 54 and 55.
                            If ndx = 27 Then
                                SaveSetting("GNS", 52, CInt(_decs300SettingData(cNdx)))
                            End If
                            If ndx = 28 Then
                                SaveSetting("GNS", 53, CInt(_decs300SettingData(cNdx)))
                            End If
                            If ndx = 29 Then
                                SaveSetting("GNS", 54, CInt(_decs300SettingData(cNdx)))
                            End If
                            If ndx = 48 Then
                                SaveSetting("GNS", 55, CInt(_decs300SettingData(cNdx)))
                            End If
                            ndx = ndx + 1
                        End While
                        ndx = 126
                        ' GNS 126 to 131 follow, then a single line for GNS 1, then GNS 49 to 51.
                        While ndx <= 131
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit Select
                            SaveSetting("GNS", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                        ndx = 1
                        cNdx = cNdx + 1
                        If Not IsNumeric(_decs300SettingData(cNdx)) Then
                            cNdx = cNdx - 1
                            Exit Select
                        End If
                        SaveSetting("GNS", ndx, CInt(_decs300SettingData(cNdx)))
                        ndx = 49
                        While ndx <= 51
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit While
                            SaveSetting("GNS", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                    Case "Protect"
                        ' PRT 26 to 33 take the first eight lines, then PRT 1 to 4 take the next
                        ' four.
                        ndx = 26
                        While ndx <= 33
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit Select
                            SaveSetting("PRT", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                        ndx = 1
                        While ndx <= 4
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit Select
                            SaveSetting("PRT", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                        ' The next two lines are checked but not saved; only the third goes to PRT
                        ' 5.
                        cNdx = cNdx + 1
                        If Not IsNumeric(_decs300SettingData(cNdx)) Then
                            cNdx = cNdx - 1
                            Exit Select
                        End If
                        cNdx = cNdx + 1
                        If Not IsNumeric(_decs300SettingData(cNdx)) Then
                            cNdx = cNdx - 1
                            Exit Select
                        End If
                        cNdx = cNdx + 1
                        If Not IsNumeric(_decs300SettingData(cNdx)) Then
                            cNdx = cNdx - 1
                            Exit Select
                        End If
                        ndx = 5
                        SaveSetting("PRT", ndx, CInt(_decs300SettingData(cNdx)))
                        ' PRT 34 and 35 come next, then PRT 6 from one line, then PRT 36 and 37
                        ' close the section.
                        ndx = 34
                        While ndx <= 35
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit Select
                            SaveSetting("PRT", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                        ndx = 6
                        cNdx = cNdx + 1
                        If Not IsNumeric(_decs300SettingData(cNdx)) Then
                            cNdx = cNdx - 1
                            Exit Select
                        End If
                        SaveSetting("PRT", ndx, CInt(_decs300SettingData(cNdx)))
                        ndx = 36
                        While ndx <= 37
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit While
                            SaveSetting("PRT", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                    Case "Relay"
                        ' Each of the four relay blocks reads 13 logic words from the cursor and
                        ' adds words 14 and 15 from fixed array indexes. It then completes the
                        ' gate with SetLogicToRelayOutput, skips three lines and stores four relay
                        ' settings. The blocks differ only in the relay number passed on and in
                        ' the RLY base index: 1, 51, 101 and 151.
                        ndx = 1
                        While ndx <= 13
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit Select
                            ' Word ndx of relay 1 is passed as the third argument, so the word's
                            ' position in the file picks which protection function the relay uses.
                            AddToLogic(CInt(_decs300SettingData(cNdx)), 1, ndx)
                            ndx = ndx + 1
                        End While
                        ' The 14th and 15th words for this relay come from fixed line numbers
                        ' rather than from the cNdx cursor, so cNdx does not move past them. Each
                        ' relay's pair sits 20 lines after the previous relay's: 333/334, 353/354,
                        ' 373/374 and 393/394.
                        If _decs300SettingData.Length > 333 Then
                            If Not IsNumeric(_decs300SettingData(333)) Then
                                cNdx = cNdx - 1
                                Exit Select
                            End If
                            AddToLogic(CInt(_decs300SettingData(333)), 1, 14)
                        End If
                        If _decs300SettingData.Length > 334 Then
                            If Not IsNumeric(_decs300SettingData(334)) Then
                                cNdx = cNdx - 1
                                Exit Select
                            End If
                            AddToLogic(CInt(_decs300SettingData(334)), 1, 15)
                        End If
                        ' Runs even when every word was zero, so each relay block that completes
                        ' its words adds its five output commands.
                        SetLogicToRelayOutput(1)
                        ' The four relay settings go to RLY 1 to 4 here, then to 51, 101 and 151
                        ' onward for relays 2 to 4.
                        ndx = 1
                        cNdx += 3 'advance past invert time pickup dropout
                        While ndx <= 4
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then
                                cNdx = cNdx - 1
                                Exit Select
                            End If
                            ' The relay flag multiplies by 100, so a line of 12 is stored as
                            ' "1200".
                            SaveSetting("RLY", ndx, CInt(_decs300SettingData(cNdx)), True)
                            ndx = ndx + 1
                        End While
                        ndx = 1
                        While ndx <= 13
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then
                                cNdx = cNdx - 1
                                Exit Select
                            End If
                            ' Relay 2 uses rlyOutput 2, so its words land on the
                            ' contact-conversion gate of layer 3, and its fixed words come from
                            ' indexes 353 and 354.
                            AddToLogic(CInt(_decs300SettingData(cNdx)), 2, ndx)
                            ndx = ndx + 1
                        End While
                        If _decs300SettingData.Length > 353 Then
                            If Not IsNumeric(_decs300SettingData(353)) Then
                                cNdx = cNdx - 1
                                Exit Select
                            End If
                            AddToLogic(CInt(_decs300SettingData(353)), 2, 14)
                        End If
                        If _decs300SettingData.Length > 354 Then
                            If Not IsNumeric(_decs300SettingData(354)) Then
                                cNdx = cNdx - 1
                                Exit Select
                            End If
                            AddToLogic(CInt(_decs300SettingData(354)), 2, 15)
                        End If
                        SetLogicToRelayOutput(2)
                        ndx = 51
                        cNdx += 3 'advance past invert time pickup dropout
                        While ndx <= 54
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then
                                cNdx = cNdx - 1
                                Exit Select
                            End If
                            ' Relay 2's four settings go to RLY 51 to 54, again times 100.
                            SaveSetting("RLY", ndx, CInt(_decs300SettingData(cNdx)), True)
                            ndx = ndx + 1
                        End While
                        ndx = 1
                        While ndx <= 13
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then
                                cNdx = cNdx - 1
                                Exit Select
                            End If
                            AddToLogic(CInt(_decs300SettingData(cNdx)), 3, ndx)
                            ndx = ndx + 1
                        End While
                        If _decs300SettingData.Length > 373 Then
                            If Not IsNumeric(_decs300SettingData(373)) Then
                                cNdx = cNdx - 1
                                Exit Select
                            End If
                            AddToLogic(CInt(_decs300SettingData(373)), 3, 14)
                        End If
                        If _decs300SettingData.Length > 374 Then
                            If Not IsNumeric(_decs300SettingData(374)) Then
                                cNdx = cNdx - 1
                                Exit Select
                            End If
                            AddToLogic(CInt(_decs300SettingData(374)), 3, 15)
                        End If
                        SetLogicToRelayOutput(3)
                        ndx = 101
                        cNdx += 3 'advance past invert time pickup dropout
                        While ndx <= 104
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then
                                cNdx = cNdx - 1
                                Exit Select
                            End If
                            SaveSetting("RLY", ndx, CInt(_decs300SettingData(cNdx)), True)
                            ndx = ndx + 1
                        End While
                        ndx = 1
                        While ndx <= 13
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then
                                cNdx = cNdx - 1
                                Exit Select
                            End If
                            ' Relay 4 is the last block; its gate is on layer 5, and its fifth
                            ' output reaches layer-6 element 106.
                            AddToLogic(CInt(_decs300SettingData(cNdx)), 4, ndx)
                            ndx = ndx + 1
                        End While
                        If _decs300SettingData.Length > 393 Then
                            If Not IsNumeric(_decs300SettingData(393)) Then
                                cNdx = cNdx - 1
                                Exit Select
                            End If
                            AddToLogic(CInt(_decs300SettingData(393)), 4, 14)
                        End If
                        If _decs300SettingData.Length > 394 Then
                            If Not IsNumeric(_decs300SettingData(394)) Then
                                cNdx = cNdx - 1
                                Exit Select
                            End If
                            AddToLogic(CInt(_decs300SettingData(394)), 4, 15)
                        End If
                        SetLogicToRelayOutput(4)
                        ndx = 151
                        cNdx += 3 'advance past invert time pickup dropout
                        While ndx <= 154
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then
                                cNdx = cNdx - 1
                                Exit While
                            End If
                            ' RLY 151 to 154 close the Relay section.
                            SaveSetting("RLY", ndx, CInt(_decs300SettingData(cNdx)), True)
                            ndx = ndx + 1
                        End While
                    Case "DataLog"
                        ndx = 1
                        ' DLG 1 to 12 take the next twelve lines in order.
                        While ndx <= 12
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit While
                            ' Only positions 2 to 7 hold channel codes that need remapping;
                            ' position 1 and positions 8 to 12 are copied as read.
                            If ndx <> 1 And ndx < 8 Then
                                ' The line is converted to Integer at the call. Example: "800"
                                ' gives quotient 8, which is GenKvar (21), so DLG stores 2100.
                                ' "250" gives 2.5, which matches nothing, so 0 is stored.
                                SaveSetting("DLG", ndx, GetLogParameterValue(_decs300SettingData(cNdx)))
                            Else
                                ' Position 1 and positions 8 to 12 keep their old values
                                ' unchanged.
                                SaveSetting("DLG", ndx, _decs300SettingData(cNdx))
                            End If
                            ndx = ndx + 1
                        End While
                    Case "LogicTrig"
                        ndx = 1
                        ' LGT 1 to 13 are read in order; positions 2 and 3 are remapped first, and
                        ' position 10 is redirected.
                        While ndx <= 13
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit While
                            If ndx = 2 Then
                                ' The remapped value replaces the source line in the array before
                                ' it is saved.
                                _decs300SettingData(cNdx) = RemapContactInputs(_decs300SettingData(cNdx))
                                ' The Integer result is written into the string array as decimal
                                ' text, and SaveSetting converts that text back to Integer.
                                SaveSetting("LGT", ndx, _decs300SettingData(cNdx))
                            ElseIf ndx = 3 Then
                                ' AddLogicTriggerLogic also adds commands to Logic, so this branch
                                ' changes the logic as well as LGT 3.
                                _decs300SettingData(cNdx) = AddLogicTriggerLogic(_decs300SettingData(cNdx))
                                SaveSetting("LGT", ndx, _decs300SettingData(cNdx))
                            ElseIf ndx = 10 Then
                                ' Position 10 is stored in LGT 19; LGT 10 is not written.
                                SaveSetting("LGT", 19, _decs300SettingData(cNdx))
                            Else
                                ' All other positions, namely 1, 4 to 9 and 11 to 13, are copied
                                ' as read.
                                SaveSetting("LGT", ndx, _decs300SettingData(cNdx))
                            End If
                            ndx = ndx + 1
                        End While
                    Case "LevelTrig"
                        ' The section has 22 groups of three values. They land on LVT bases in a
                        ' fixed file order (1, 11, 21, 71, 51, 211, 191 and so on), so a group's
                        ' place in the file, not its index, decides where its values go. Each
                        ' group stores at base, base + 1 and base + 2. Example: the second group's
                        ' first value is at header + 11, after three values and seven skipped
                        ' lines.
                        ndx = 1
                        While ndx <= 3
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then
                                cNdx = cNdx - 1
                                Exit Select
                            End If
                            SaveSetting("LVT", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                        ' Each level-trigger group is three values followed by seven skipped
                        ' lines, so groups start ten lines apart; the first group has no leading
                        ' skip.
                        cNdx = cNdx + 7
                        ndx = 11
                        While ndx <= 13
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit Select
                            SaveSetting("LVT", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                        cNdx = cNdx + 7
                        ndx = 21
                        While ndx <= 23
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit Select
                            SaveSetting("LVT", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                        cNdx = cNdx + 7
                        ndx = 71
                        While ndx <= 73
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit Select
                            SaveSetting("LVT", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                        cNdx = cNdx + 7
                        ndx = 51
                        While ndx <= 53
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit Select
                            SaveSetting("LVT", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                        cNdx = cNdx + 7
                        ndx = 211
                        While ndx <= 213
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit Select
                            SaveSetting("LVT", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                        cNdx = cNdx + 7
                        ndx = 191
                        While ndx <= 193
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit Select
                            SaveSetting("LVT", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                        ' From here on, ndx is set before the seven-line skip rather than after
                        ' it. The order makes no difference because the skip does not use ndx.
                        ndx = 201
                        cNdx = cNdx + 7
                        While ndx <= 203
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit Select
                            SaveSetting("LVT", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                        ndx = 221
                        cNdx = cNdx + 7
                        While ndx <= 223
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit Select
                            SaveSetting("LVT", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                        ndx = 271
                        cNdx = cNdx + 7
                        While ndx <= 273
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit Select
                            SaveSetting("LVT", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                        ndx = 281
                        cNdx = cNdx + 7
                        While ndx <= 283
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit Select
                            SaveSetting("LVT", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                        ndx = 31
                        cNdx = cNdx + 7
                        While ndx <= 33
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit Select
                            SaveSetting("LVT", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                        ndx = 101
                        cNdx = cNdx + 7
                        While ndx <= 103
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit Select
                            SaveSetting("LVT", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                        ndx = 111
                        cNdx = cNdx + 7
                        While ndx <= 113
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit Select
                            SaveSetting("LVT", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                        ndx = 581
                        cNdx = cNdx + 7
                        While ndx <= 583
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit Select
                            SaveSetting("LVT", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                        ndx = 161
                        cNdx = cNdx + 7
                        While ndx <= 163
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit Select
                            SaveSetting("LVT", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                        ndx = 121
                        cNdx = cNdx + 7
                        While ndx <= 123
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit Select
                            SaveSetting("LVT", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                        ndx = 91
                        cNdx = cNdx + 7
                        While ndx <= 93
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit Select
                            SaveSetting("LVT", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                        ndx = 551
                        cNdx = cNdx + 7
                        While ndx <= 553
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit Select
                            SaveSetting("LVT", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                        ndx = 561
                        cNdx = cNdx + 7
                        While ndx <= 563
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit Select
                            SaveSetting("LVT", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                        ndx = 621
                        cNdx = cNdx + 7
                        While ndx <= 623
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit Select
                            SaveSetting("LVT", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                        ndx = 571
                        cNdx = cNdx + 7
                        ' LVT 571 to 573 is the 22nd and last group. With every line present, the
                        ' section spans 22 × 3 + 21 × 7 = 213 lines after its header.
                        While ndx <= 573
                            cNdx = cNdx + 1
                            If Not IsNumeric(_decs300SettingData(cNdx)) Then cNdx = cNdx - 1 : Exit While
                            SaveSetting("LVT", ndx, CInt(_decs300SettingData(cNdx)))
                            ndx = ndx + 1
                        End While
                End Select
                ndx = 1
                ' Moves to the line after the last one a section consumed; lines that match no
                ' header are skipped one at a time.
                cNdx = cNdx + 1
            End While
            ' The success message is shown before SaveFile runs.
            MessageBox.Show(ml_string(3292, "The DECS-300 file was converted successfully!"), ml_string(3293, "File Conversion Successful!  "), MessageBoxButtons.OK, MessageBoxIcon.Information)

            Dim DECS400SettingsFileName As String = ""
            ' SaveFile receives this form and the rebuilt settings object. An exception thrown
            ' inside it is also caught below and shown as a conversion error, after the success
            ' message has already appeared.
            AppObjects.AppUtils.FileIO.SaveFile(Me, _decs400settings, "", "", True)

        Catch ex As Exception
            ' The second argument of MessageBox.Show is the caption, so the exception text appears
            ' in the title bar after the caption text, not in the message body.
            MessageBox.Show(ml_string(3294, "There was an error converting the DECS-300 file!"), ml_string(3295, "File Conversion Error:  ") & ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' The form closes after both success and error.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Moves the old contact-input bits to their new positions. Two separate char arrays are used
    ''' so every read takes an original bit, not one already moved. Positions 0 to 15 keep the old
    ''' bits. Indexes up to 31 are used, so the binary string must be 32 characters long.
    ''' </summary>
    Private Function RemapContactInputs(ByVal decs300Val As Integer) As Integer
        Dim cval As String = ApplicationUtilities.UInt32ToBinary(decs300Val)
        Dim DECS300Array As Array = cval.ToCharArray()
        Dim DECS400Array As Array = cval.ToCharArray()
        'Internal Oscillator = Input A
        DECS400Array(31) = DECS300Array(30) 'A
        ' Old positions 30 and 31 swap places: 30 goes to new 31 and 31 goes to new 30.
        DECS400Array(30) = DECS300Array(31) 'B
        DECS400Array(29) = DECS300Array(27) 'C
        DECS400Array(28) = DECS300Array(24) 'D
        ' Old positions 0 to 4 do not stay at their own indexes. They are copied up to new
        ' positions 27, 26, 20, 17 and 16, while new positions 0 to 4 keep whatever the old value
        ' had there.
        DECS400Array(27) = DECS300Array(0) 'E
        DECS400Array(26) = DECS300Array(1) 'F
        DECS400Array(25) = DECS300Array(19) 'H
        DECS400Array(24) = DECS300Array(28) 'J
        DECS400Array(23) = DECS300Array(29) 'K
        DECS400Array(22) = DECS300Array(23) 'L
        ' New position 21 takes old position 25.
        DECS400Array(21) = DECS300Array(25)
        DECS400Array(20) = DECS300Array(2) 'O
        DECS400Array(19) = DECS300Array(21) 'P
        DECS400Array(18) = DECS300Array(20) 'Q
        DECS400Array(17) = DECS300Array(3) 'R
        DECS400Array(16) = DECS300Array(4) 'S
        ' New String over the char array joins the 32 rearranged characters back into one binary
        ' string.
        Dim newVal As String = New String(DECS400Array)
        Dim ct As New CheckedListBoxUtilities
        Dim lbox As New Object
        ' The rebuilt bit string is turned back into an integer, then passed through
        ' ConvertPCToUnitVal for LGT setting 2.
        decs300Val = ApplicationUtilities.BinaryToDec(newVal)
        ' The settings collection passed here was filled by InitSettings at the start of the
        ' conversion, before any section was parsed.
        decs300Val = ct.ConvertPCToUnitVal(lbox, "LGT", "2", decs300Val, _decs400settings.Settings)

        Return decs300Val
    End Function

    ''' <summary>
    ''' Remaps the logic-trigger bits the same way as RemapContactInputs and, for two of them, also
    ''' adds logic commands. Old bit 26 is copied to both positions 31 and 25, and positions 0 to 23
    ''' keep the old bits.
    ''' </summary>
    Private Function AddLogicTriggerLogic(ByVal decs300Val As Integer) As Integer
        Dim datain As New PLCData
        Dim dataout As New PLCData

        Dim cval As String = ApplicationUtilities.UInt32ToBinary(decs300Val)
        Dim DECS300Array As Array = cval.ToCharArray()
        Dim DECS400Array As Array = cval.ToCharArray()
        ' Old position 26 is read twice, once for new position 31 and once for new position 25.
        DECS400Array(31) = DECS300Array(26) 'VarSelect1
        DECS400Array(30) = DECS300Array(28)
        DECS400Array(29) = DECS300Array(24)
        ' Old positions 29 to 31 are written in reverse to new positions 26 to 28: 31 goes to 28,
        ' 30 to 27 and 29 to 26.
        DECS400Array(28) = DECS300Array(31) 'Input A
        DECS400Array(27) = DECS300Array(30) 'B
        DECS400Array(26) = DECS300Array(29) 'C
        DECS400Array(25) = DECS300Array(26) 'charOscilocope Trace Enable
        DECS400Array(24) = DECS300Array(25) 'charOscilocope Trace Trigger
        ' The char is compared with 1 after Visual Basic converts the text to a number, so only
        ' "1" matches. On a match, interlock output 31 is wired to layer 6 input element 107.
        Select Case DECS400Array(25).ToString()
            Case 1
                ' New position 25 holds old position 26, so a 1 in that old position adds this
                ' command.
                datain.element = 31 : datain.gate_type = PLCData.FUNCTION_TYPE.GT_Interlock : datain.layer = 0 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
                dataout.layer = 6 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_Interlock : dataout.reference = PLCData.ELEMENT_TYPE.enumInputAssignment : dataout.element = 107
                _decs400settings.Logic.SaveCommand(datain, dataout)
        End Select
        ' Same test for position 24; on a match, interlock output 32 goes to layer 6 input element
        ' 108.
        Select Case DECS400Array(24).ToString()
            ' New position 24 holds old position 25, so that old position alone decides whether
            ' the element-108 command is added. Both commands can be added in one call.
            Case 1
                ' New objects for the second command leave the first pair untouched, as in
                ' Setup400Logic.
                datain = New PLCData()
                dataout = New PLCData()
                datain.element = 32 : datain.gate_type = PLCData.FUNCTION_TYPE.GT_Interlock : datain.layer = 0 : datain.reference = PLCData.ELEMENT_TYPE.enumOutputAssignment
                dataout.layer = 6 : dataout.gate_type = PLCData.FUNCTION_TYPE.GT_Interlock : dataout.reference = PLCData.ELEMENT_TYPE.enumInputAssignment : dataout.element = 108
                _decs400settings.Logic.SaveCommand(datain, dataout)
        End Select
        Dim newVal As String = New String(DECS400Array)
        Dim ct As New CheckedListBoxUtilities
        Dim lbox As New Object
        decs300Val = ApplicationUtilities.BinaryToDec(newVal)
        ' The result is converted for LGT setting 3 before it is returned.
        decs300Val = ct.ConvertPCToUnitVal(lbox, "LGT", "3", decs300Val, _decs400settings.Settings)
        Return decs300Val
    End Function

    ''' <summary>
    ''' Old data-log codes are multiples of 100; the quotient picks a new channel, which is again
    ''' stored times 100. Example: 500 gives 5, which maps to GenCurrentIb (6), so 600 is returned.
    ''' A code that is not an exact multiple of 100, or that falls outside 100 to 2200, returns 0.
    ''' </summary>
    Private Function GetLogParameterValue(ByVal decs300logval As Integer) As Integer
        ' Starts at 0 and keeps that value when no branch below matches.
        Dim decs400logval As Integer
        Dim DECS400Factor As Integer = 100
        ' The / operator divides as Double, so 250 gives 2.5 and matches none of the whole numbers
        ' tested below. Negative codes such as -100 give -1 and also match nothing.
        Dim remainder As Double = decs300logval / DECS400Factor
        If remainder = 1 Then
            decs400logval = datalogValues.Vab
        ElseIf remainder = 2 Then
            decs400logval = datalogValues.Vbc
        ElseIf remainder = 3 Then
            decs400logval = datalogValues.Vca
        ElseIf remainder = 4 Then
            ' Old code 4 maps to GenAvg (8), so 400 becomes 800.
            decs400logval = datalogValues.GenAvg
        ElseIf remainder = 5 Then
            decs400logval = datalogValues.GenCurrentIb
        ElseIf remainder = 6 Then
            decs400logval = datalogValues.GenPower
        ElseIf remainder = 7 Then
            decs400logval = datalogValues.GenRealPower
        ElseIf remainder = 8 Then
            decs400logval = datalogValues.GenKvar
        ElseIf remainder = 9 Then
            decs400logval = datalogValues.GenPF
        ElseIf remainder = 10 Then
            decs400logval = datalogValues.GenHz
        ElseIf remainder = 11 Then
            decs400logval = datalogValues.BusHz
        ElseIf remainder = 12 Then
            decs400logval = datalogValues.BusVoltage
        ElseIf remainder = 13 Then
            decs400logval = datalogValues.ExciterVoltage
        ElseIf remainder = 14 Then
            decs400logval = datalogValues.ExciterCurrent
        ElseIf remainder = 15 Then
            ' Old code 15 maps to varPFOutput (59), so 1500 becomes 5900.
            decs400logval = datalogValues.varPFOutput
        ElseIf remainder = 16 Then
            decs400logval = datalogValues.PhaseAngle
        ElseIf remainder = 17 Then
            decs400logval = datalogValues.AuxInput
        ElseIf remainder = 18 Then
            decs400logval = datalogValues.Crosscurrent
        ElseIf remainder = 19 Then
            decs400logval = datalogValues.ControlOut
        ElseIf remainder = 20 Then
            decs400logval = datalogValues.PID
        ElseIf remainder = 21 Then
            decs400logval = datalogValues.AutoTracking
        ElseIf remainder = 22 Then
            decs400logval = datalogValues.ErrorSignal
        End If
        ' Multiplying back by 100 keeps the stored form in hundreds. For example, 1700 gives
        ' AuxInput (13) and returns 1300, and an unmatched code returns 0 × 100 = 0.
        GetLogParameterValue = decs400logval * DECS400Factor
    End Function

End Class

' Keeps the two graph parameter selectors and their Y-axis limits in step with a parameter table.
' LoadParamList fills a combo box with the "RTMParams" entries that pass the firmware check and
' selects the stored default for that graph from the "RTM" table. It then calls UpdateMinMax,
' which uses UpdateValues to copy the chosen parameter's scale, step, format, limits and unit into
' that graph's Min and Max items in "RTM". Last, it writes the scaled Current values into the
' form's Y min and max boxes. Index gives the "RTM" item keys for each graph, while "RTMParams"
' items are looked up by 1-based keys.
Option Explicit On

Imports DECSLibrary ' Define Types: Setting, Settings
Public Class RTMGraphing

#Region " Constants"

    Public Enum Graph
        One
        Two
    End Enum
    ''' <summary>
    ''' Index number of display settings for each of the RTM graphs 
    ''' </summary>
    Public Enum Index
        ''' <summary>
        ''' Graph one uses "RTM" items 1 to 3 and graph two uses 5 to 7. The numbers are used as
        ''' string keys after implicit conversion.
        ''' </summary>
        Param1 = 1       ' Index to first RTM graph parameter
        Max1 = 2
        Min1 = 3
        Max2 = 5
        Min2 = 6
        Param2 = 7
    End Enum

    Public Const TABLE As String = "RTM"
    Public Const RTMTABLE As String = "RTMParams"

#End Region

#Region "Loading Parameter ComboBoxes"


    ''' <summary>
    ''' Loads the COMBOBOXes for the RTM Graph parameter selections
    ''' </summary>
    Public Sub UpdateParamList()
        ' Fills both graph selectors on the RTM screen. Each call also updates that graph's limits
        ' through LoadParamList.
        Dim rtmScreen As RTMForm = AppScreens.r(AppScreens.ScnName(Screens.Index.RTM))
        AppUtils.RTMGraphing.LoadParamList(rtmScreen.uiGraph1Parameter, Graph.One)
        AppUtils.RTMGraphing.LoadParamList(rtmScreen.uiGraph2Parameter, Graph.Two)
    End Sub

    ''' <summary>
    ''' Loads the COMBOBOX for the RTM Graph parameter selection
    ''' </summary>
    ''' <param name="sender">The COMBOBOX</param>
    Public Sub LoadParamList(ByVal sender As Object, ByVal graph As Graph)

        Dim paramPrevous As Integer

        Try
            Dim cmb As ComboBox = sender
            Dim Index As String = ""
            Dim settings As Settings = AppUtils.Settings(RTMTABLE)

            Dim unit As String = ""
            Dim description As String = ""
            Dim parameterScale As Integer
            cmb.Items.Clear()
            ' Entries that fail CCCheckOk against FIRMWARE item 2 are skipped, so a combo position
            ' can differ from its "RTMParams" key. For example, if item 2 is skipped, item 3 shows
            ' at combo index 1.
            For i As Integer = 0 To settings.Count - 1
                If BuildInfo.CCCheckOk(AppUtils.Settings("FIRMWARE").Item(2).current, settings.Item(i + 1).CCField) Then
                    unit = settings.Item(i + 1).BestcomsUnit
                    description = AppUtils.AppSettingsUtils.GetDescription(RTMTABLE, (i + 1).ToString)
                    If unit <> "none" And unit <> "" Then
                        unit = "{" & unit & "}"
                    Else
                        unit = ""
                    End If
                    cmb.Items.Add(description & " " & unit)
                End If
            Next

            ' Index takes the enum's number as text, "1" or "7", and is used as the key into
            ' "RTM".
            Select Case graph
                Case Graph.One
                    Index = RTMGraphing.Index.Param1
                Case Graph.Two
                    Index = RTMGraphing.Index.Param2
            End Select


            parameterScale = AppUtils.Settings(TABLE).Item(Index).Scale

            ' DefaultVal divided by Scale gives the combo index, and assigning the Double result
            ' to Integer rounds it. For example, 30 / 10 = 3 selects the fourth entry, and 25 / 10
            ' = 2.5 rounds to 2. An index past the last entry makes the SelectedIndex assignment
            ' throw, which skips UpdateMinMax and logs the error.
            paramPrevous = CInt(AppUtils.Settings(TABLE).Item(Index).DefaultVal) / parameterScale
            If cmb.Items.Count > 0 Then
                cmb.SelectedIndex = paramPrevous
            End If
            ' Adding 1 turns the zero-based combo index into the 1-based "RTMParams" key that
            ' UpdateMinMax expects.
            UpdateMinMax(paramPrevous + 1, graph, True, True)

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        End Try

    End Sub

    ''' <summary>
    ''' Turns a graph's stored selection back into a zero-based index by dividing the "RTM" item's
    ''' Current by its Scale. It returns -1 for a graph value that is neither One nor Two.
    ''' </summary>
    Private Function GetSelectedParamIndex(ByVal graph As Graph) As Integer
        Dim paramIndex As Integer = -1
        Dim parameterScale As Integer = 1
        Select Case graph
            Case Graph.One
                parameterScale = AppUtils.Settings(TABLE).Item(Index.Param1).Scale
                paramIndex = CDbl(AppUtils.Settings(TABLE).Item(Index.Param1).Current) / parameterScale
            Case Graph.Two
                parameterScale = AppUtils.Settings(TABLE).Item(Index.Param2).Scale
                paramIndex = CDbl(AppUtils.Settings(TABLE).Item(Index.Param2).Current) / parameterScale
        End Select
        Return paramIndex
    End Function

    ''' <summary>
    ''' Get the parameter scale
    ''' </summary>
    ''' <returns>Parameter Scale</returns>
    Private Function GetParamScale(ByVal parameter As Integer, ByVal graph As Graph) As Integer
        Dim ParamScale As Integer = 1
        Select Case graph
            Case Graph.One
                ParamScale = AppUtils.Settings(RTMTABLE).Item(parameter).Scale
            Case Graph.Two
                ParamScale = AppUtils.Settings(RTMTABLE).Item(parameter).Scale
        End Select
        Return ParamScale
    End Function

    ''' <summary>
    ''' Step size of the parameter; 1 when the graph value matches neither case.
    ''' </summary>
    Private Function GetParamStep(ByVal parameter As Integer, ByVal graph As Graph) As Integer
        Dim ParamStep As Integer = 1
        Select Case graph
            Case Graph.One
                ParamStep = AppUtils.Settings(RTMTABLE).Item(parameter).StepVal
            Case Graph.Two
                ParamStep = AppUtils.Settings(RTMTABLE).Item(parameter).StepVal

        End Select
        Return ParamStep
    End Function

    ''' <summary>
    ''' Display format of the parameter; "#,##0" is used only when the graph value matches neither
    ''' case.
    ''' </summary>
    Private Function GetParamFormat(ByVal parameter As Integer, ByVal graph As Graph) As String
        Dim ParamFormat As String = "#,##0"
        Select Case graph
            Case Graph.One
                ParamFormat = AppUtils.Settings(RTMTABLE).Item(parameter).Format
            Case Graph.Two
                ParamFormat = AppUtils.Settings(RTMTABLE).Item(parameter).Format
        End Select
        Return ParamFormat
    End Function

    ''' <summary>
    ''' Lower limit of the parameter, converted to Integer by rounding.
    ''' </summary>
    Private Function GetMinValue(ByVal parameter As Integer, ByVal graph As Graph) As Integer
        Dim ParamMin As Integer = 1
        Select Case graph
            Case Graph.One
                ParamMin = AppUtils.Settings(RTMTABLE).Item(parameter).Min
            Case Graph.Two
                ParamMin = AppUtils.Settings(RTMTABLE).Item(parameter).Min
        End Select
        Return ParamMin
    End Function
    ''' <summary>
    ''' Upper limit of the parameter, converted to Integer by rounding.
    ''' </summary>
    Private Function GetMaxValue(ByVal parameter As Integer, ByVal graph As Graph) As Integer
        Dim ParamMax As Integer = 1
        Select Case graph
            Case Graph.One
                ParamMax = AppUtils.Settings(RTMTABLE).Item(parameter).Max
            Case Graph.Two
                ParamMax = AppUtils.Settings(RTMTABLE).Item(parameter).Max
        End Select
        Return ParamMax
    End Function
    ''' <summary>
    ''' Default of the parameter, converted to Integer by rounding; UpdateValues stores it as text
    ''' in DefaultSetting.
    ''' </summary>
    Private Function GetDefaultValue(ByVal parameter As Integer, ByVal graph As Graph) As Integer
        Dim ParamDefault As Integer = 1
        Select Case graph
            Case Graph.One
                ParamDefault = AppUtils.Settings(RTMTABLE).Item(parameter).DefaultVal
            Case Graph.Two
                ParamDefault = AppUtils.Settings(RTMTABLE).Item(parameter).DefaultVal
        End Select
        Return ParamDefault
    End Function

    ''' <summary>
    ''' Copies one "RTMParams" entry into both limit items of the chosen graph: updatingMin is True
    ''' for the Min item and False for the Max item. It then redraws the two text boxes. When
    ''' resetToDefaults is False, the stored Current limits are kept and shown at the new
    ''' parameter's scale.
    ''' </summary>
    Public Sub UpdateMinMax(ByVal param As Integer, ByVal graph As Graph, Optional ByVal sendValues As Boolean = True, Optional ByVal refreshControls As Boolean = True, Optional ByVal resetToDefaults As Boolean = False)
        Dim minParameter As String = ""
        Dim maxParameter As String = ""

        Select Case graph
            Case Graph.One
                minParameter = Index.Min1
                maxParameter = Index.Max1
            Case Graph.Two
                minParameter = Index.Min2
                maxParameter = Index.Max2
        End Select


        Dim previousMinValue As String = ""
        Dim previousMaxValue As String = ""
        UpdateValues(param.ToString, graph, minParameter, previousMinValue, True, resetToDefaults)
        UpdateValues(param.ToString, graph, maxParameter, previousMaxValue, False, resetToDefaults)
        MinimumValueValidated(graph)
        MaximumValueValidated(graph)
        RefreshMinMaxControls(graph)

    End Sub

    ''' <summary>
    ''' Updates the "RTM" item named by settingIndex from "RTMParams" item paramIndex and returns
    ''' the item's prior Current through preValue. The item's final DefaultVal is the parameter's
    ''' Min when updatingMin is True and its Max otherwise. For example, with Min -100 and Max 100
    ''' and resetToDefaults True, the Min item's Current becomes -100 and the Max item's becomes
    ''' 100.
    ''' </summary>
    Public Sub UpdateValues(ByVal paramIndex As String, ByVal graph As Graph, ByVal settingIndex As String, ByRef preValue As String, ByVal updatingMin As Boolean, Optional ByVal resetToDefaults As Boolean = False)
        Dim DefaultSetting As String
        Dim rtmScreen As RTMForm
        Dim paramFormat As String

        Dim settings As Settings = AppUtils.Settings(RTMTABLE)
        Dim parameterScale As Integer
        Dim parameterStep As Integer = GetParamStep(paramIndex, graph)
        parameterScale = GetParamScale(paramIndex, graph)
        paramFormat = GetParamFormat(paramIndex, graph)
        DefaultSetting = GetDefaultValue(paramIndex, graph)

        rtmScreen = AppScreens.r(AppScreens.ScnName(Screens.Index.RTM))
        Dim activeControlFormat As String
        ' Changes the shared "RTM" item in place, so any later reader of it sees the new scale,
        ' format and limits.
        With AppUtils.Settings(TABLE).Item(settingIndex)
            preValue = .Current
            .Scale = parameterScale
            .StepVal = parameterStep
            .DefaultVal = DefaultSetting
            .Min = CInt(settings.Item(paramIndex).Min())
            .Max = CInt(settings.Item(paramIndex).Max())
            .Default_Min = CInt(settings.Item(paramIndex).Default_Min)
            .Default_Max = CInt(settings.Item(paramIndex).Default_Max)
            activeControlFormat = paramFormat
            .Format = paramFormat
            If updatingMin Then
                .DefaultVal = .Min
            Else
                .DefaultVal = .Max
            End If
            .BestcomsUnit = settings.Item(paramIndex).BestcomsUnit
            ' Current changes only on reset; otherwise the raw stored limit is kept even if the
            ' new parameter's range leaves it out of bounds.
            If resetToDefaults Then
                .Current = .DefaultVal
            End If
        End With

    End Sub
    ''' <summary>
    ''' Divides both raw limits by the Min item's Scale and formats them with its Format;
    ''' UpdateValues gave both items the same values. For example, Current 1500 with Scale 10 and
    ''' format "#,##0.0" shows "150.0".
    ''' </summary>
    Private Sub RefreshMinMaxControls(ByVal graph As Graph)
        Dim rtmScreen As RTMForm = AppScreens.r(AppScreens.ScnName(Screens.Index.RTM))
        Dim maxParameter As String
        Dim minParameter As String
        Dim maxValue As Single
        Dim minValue As Single
        Dim minParamStr As String = ""
        Dim maxParamStr As String = ""
        Select Case graph
            Case Graph.One
                minParamStr = Index.Min1
                maxParamStr = Index.Max1
            Case Graph.Two
                minParamStr = Index.Min2
                maxParamStr = Index.Max2
        End Select

        maxParameter = CStr(maxParamStr)
            minParameter = CStr(minParamStr)

            Dim parameterScale As Integer = AppUtils.Settings(RTMGraphing.TABLE).Item(minParamStr).Scale
            Dim activeControlFormat As String = AppUtils.Settings(RTMGraphing.TABLE).Item(minParamStr).Format
            ' CInt of the raw text comes before the division, so a fractional Current is rounded
            ' before scaling.
            minValue = CInt(AppUtils.Settings(RTMGraphing.TABLE).Item(minParamStr).Current) / parameterScale
            maxValue = CInt(AppUtils.Settings(RTMGraphing.TABLE).Item(maxParamStr).Current) / parameterScale
        Select Case graph
            Case Graph.One
                rtmScreen.uiGraph1YMin.Text = Format(minValue, activeControlFormat)
                rtmScreen.uiGraph1YMax.Text = Format(maxValue, activeControlFormat)
            Case Graph.Two
                rtmScreen.uiGraph2YMax.Text = Format(maxValue, activeControlFormat)
                rtmScreen.uiGraph2YMin.Text = Format(minValue, activeControlFormat)
        End Select


    End Sub

    Public Sub MaximumValueValidated(ByVal graph As Graph)
        Dim maxParameter As String
        Dim minParameter As String


        Dim maxParamStr As String = ""
        Dim minParamStr As String = ""

        Select Case graph
            Case Graph.One
                maxParamStr = Index.Max1
                minParamStr = Index.Min1
            Case Graph.Two
                maxParamStr = Index.Max2
                minParamStr = Index.Min2
        End Select


        Dim currentMaximumValue As Int64
        maxParameter = CStr(maxParamStr)
        minParameter = CStr(minParamStr)

        Dim stepValue As Integer = AppUtils.Settings(TABLE).Item(maxParameter).StepVal
        currentMaximumValue = CLng(AppUtils.Settings(TABLE).Item(maxParameter).Current)


    End Sub

    Public Sub MinimumValueValidated(ByVal graph As Graph)
        Dim minParameter As String
        Dim maxParameter As String

        Dim minParamStr As String = ""
        Dim maxParamStr As String = ""
        Select Case graph
            Case Graph.One
                minParamStr = Index.Min1
                maxParamStr = Index.Max1
            Case Graph.Two
                minParamStr = Index.Min2
                maxParamStr = Index.Max2
        End Select

        Dim currentMinimumValue As Int64
        Dim paramStep As Integer
        minParameter = CStr(minParamStr)
        maxParameter = CStr(maxParamStr)
        paramStep = AppUtils.Settings(TABLE).Item(maxParameter).StepVal
        currentMinimumValue = CLng(AppUtils.Settings(TABLE).Item(minParameter).Current)

    End Sub
#End Region

End Class

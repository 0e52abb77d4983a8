Imports DECSLibrary
Imports DECSLibrary.ApplicationUtilities

''' <summary>
''' Turns the program's state into an array of print lines: seven header lines, then version, system
''' status, active settings groups and every open screen. Lines of the form "label: value" are
''' aligned into two columns.
''' </summary>
Public Class AppPrinting
    Inherits DECSLibrary.Printing

    ''' <summary>
    ''' Lines that start with either heading prefix skip the label/value alignment in GetText, so
    ''' every heading must begin with one of them.
    ''' </summary>
    Private Const _SECTION_HEADING_PREFIX As String = "===============> "
    Private Const _TAB_HEADING_PREFIX As String = "==> "
    Private Const _ITEM_UNCHECKED_PREFIX As String = "[ ] "
    Private Const _ITEM_CHECKED_PREFIX As String = "[x] "
    ''' <summary>
    ''' A screen whose Tag equals this value is left out of the report.
    ''' </summary>
    Private _DO_NOT_PRINT As String = "NO_PRINT"
    Private _SYS_STATUS As String = "SYSTEM STATUS"
    Private _ACTIVE_GROUPS As String = "ACTIVE SETTINGS GROUPS"
    Private _VERSION_INFO As String = "VERSION INFORMATION"
    Private _TITLE As String = "TITLE"
    Private _SERIAL_NUMBER As String = "SERIAL NUMBER"
    Private _COMMENTS As String = "COMMENTS"
    Private _ctlType As ObjectType
    ''' <summary>
    ''' Counts every entry added to allData. GetText sizes its output array from this count, so each
    ''' allData.Add must be paired with an increment.
    ''' </summary>
    Private _lineCount As Integer

    ''' <summary>
    ''' Get Text to print
    ''' </summary>
    ''' <returns>Array of strings that contain the data for printing</returns>
    ''' <remarks></remarks>
    Public Overloads Function GetText(ByRef mainMDI As MDIMainForm, ByRef settings As DECSLibrary.Settings_Collection) As String()
        'local declarations
        Dim allData As New ArrayList
        Dim textLines() As String
        Dim counter As Integer
        Dim tabCounter As Integer
        Dim maxLineWidth As Integer = 0

        ' The count is an instance field, so it must restart for each report.
        _lineCount = 0
        ' These three sections always print first, in this order, before any screen.
        GetVersionMessages(allData)
        GetSystemStatusMessages(allData)
        GetActiveGroupMessages(allData)

        'get version information
        'get system status information
        'get active settings group information
        'get actual Screen setting information from each open window
        For counter = 0 To AppScreens.MainMDI.MdiChildren.Length - 1
            'open windows will consist of:
            '   Screen with Tab control
            '   Screen without Tab control (will be treated as a tab without header)
            Dim screen As Form
            Dim control As Control
            Dim tab As TabPage
            Dim tabControl As TabControl
            Dim hasTabControl As Integer
            ' Screens are visited in MdiChildren order.
            screen = AppScreens.MainMDI.MdiChildren(counter)
            hasTabControl = 0
            If screen.Tag <> _DO_NOT_PRINT Then 'added the not for printing check to allow exclusion of screens from printing
                allData.Add(_SECTION_HEADING_PREFIX & screen.Text.ToUpper)
                _lineCount = _lineCount + 1
                allData.Add("")
                _lineCount = _lineCount + 1

                'check for a tab control: 
                '   handle case where a screen may consist of both a tab control and other non-tab controls
                '   assumption: tab control is on the same level as other non-tab controls
                For Each control In screen.Controls
                    ' Only TabControls placed directly on the screen are found. When the screen
                    ' has at least one, only its tab pages are printed and the screen's other
                    ' top-level controls are not visited.
                    If TypeOf control Is TabControl Then
                        tabControl = control
                        hasTabControl = hasTabControl + 1
                        For Each tab In tabControl.TabPages
                            'get screen data from each tab
                            GetScreenDataFromTab(allData, tab, maxLineWidth, settings)
                        Next
                    End If
                Next

                'if screen did not have a tab control, process with screen as a tab with no header (tab heading)
                If hasTabControl = 0 Then
                    ' Keyed by TabIndex, so entries print in tab order rather than in the order of
                    ' the Controls collection.
                    Dim screenData As New SortedList
                    'get all the controls from the screen
                    For Each control In screen.Controls
                        GetScreenData(control, screenData, maxLineWidth, settings, allData)
                    Next
                    ' A CheckedListBox writes its own lines to allData; the other controls are
                    ' added here.
                    AddScreenDataToAllData(screenData, allData)
                End If

            End If
        Next

        'determine size of textLines list
        'get printing information before creating array because user may return from information screen
        'minus the custom list added and prefix plus header information
        Dim prefixLineCount As Integer = 7
        ReDim textLines(_lineCount + prefixLineCount)
        Dim frmPrintInfo As New frmPrintHeader
        textLines(0) = "BESTCOMS-DECS400"
        textLines(1) = MLString.ml_string(1467, "Date") & ":  " & Now().ToShortDateString
        textLines(2) = MLString.ml_string(1468, "Time") & ":  " & Now().ToLongTimeString

        'show print information form
        If frmPrintInfo.ShowDialog() = Windows.Forms.DialogResult.OK Then
            textLines(3) = _TITLE & ":  " & frmPrintInfo.uiTitle.Text.Trim
            textLines(4) = _SERIAL_NUMBER & ":  " & frmPrintInfo.uiSerialNumber.Text.Trim
            textLines(5) = _COMMENTS & ":  " & frmPrintInfo.uiComments.Text.Trim
            textLines(6) = ""
            'print
            readprintflag = False
        Else
            'do not print
            readprintflag = True
        End If
        frmPrintInfo.Dispose()

        '======================================================================
        'screen-by-screen
        '======================================================================
        'counter keeps track of current location in array where text data is stored to print, 
        'because there is a variable number of lines to print
        counter = prefixLineCount
        ' counter starts at 7, so entry n of allData lands at index n + 7.
        For Each lineText As String In allData
            'depending where from, strings from allData may start with _SECTION_HEADING_PREFIX, or _TAB_HEADING_PREFIX, or empty (or a colon)
            If lineText.StartsWith(_SECTION_HEADING_PREFIX) Or lineText.StartsWith(_TAB_HEADING_PREFIX) Or lineText = "" Or InStr(lineText, ":") <= 0 Then
                'add line without processing
                textLines(counter) = lineText
            Else
                ' Only the culture name exactly "en" gets 60. "en-US" and every other culture get
                ' 80. The width gathered while reading the screens is replaced here.
                If System.Threading.Thread.CurrentThread.CurrentUICulture.Name <> "en" Then
                    maxLineWidth = 80
                Else
                    maxLineWidth = 60
                End If
                Dim aseparator() As Char = New Char(0) {":"c}
                Dim astringencoded() As String
                Dim arightText As Integer
                Dim arighttext_string As String
                Dim aleftText As String
                ' A count of 2 splits at the first colon only, so "Time: 12:30:00" gives "Time"
                ' and " 12:30:00".
                astringencoded = lineText.Split(aseparator, 2)
                arightText = maxLineWidth - 3
                'need to only display 60 or 80 chars since printing will break it
                If (maxLineWidth < astringencoded(0).Length) Then
                    arighttext_string = Space(1)
                    textLines(counter) = astringencoded(0).Remove(arightText, astringencoded(0).Length - arightText) & "..." & CStr(aseparator(0)) & arighttext_string & astringencoded(1).Trim
                Else
                    'pad right aligns text
                    aleftText = Space(maxLineWidth - astringencoded(0).Length)
                    ' Trim also drops the trailing space left when a unit is empty.
                    textLines(counter) = astringencoded(0) & CStr(aseparator(0)) & aleftText & astringencoded(1).Trim
                End If
            End If
            counter = counter + 1
        Next

        Return textLines

    End Function

    ''' <summary>
    ''' Adds the heading, a blank line, one line per status message and a closing blank line. On an
    ''' exception a message box is shown, and lines already added stay in the report.
    ''' </summary>
    Private Sub GetSystemStatusMessages(ByRef allData As ArrayList)
        'local declarations
        Dim systemStatusMsg As String

        Try
            'system status information
            allData.Add(_SECTION_HEADING_PREFIX & _SYS_STATUS)
            _lineCount = _lineCount + 1
            allData.Add("")
            _lineCount = _lineCount + 1
            For Each systemStatusMsg In AppUtils.Operating.SystemStatusMessages
                allData.Add(systemStatusMsg.Trim)
                _lineCount = _lineCount + 1
            Next
            allData.Add("")
            _lineCount = _lineCount + 1

        Catch ex As Exception
            MessageBox.Show(ex.Message, _SYS_STATUS & MLString.ml_string(1465, " Print Error"))
        End Try
    End Sub

    ''' <summary>
    ''' Same layout as the status section. Any exception is ignored, and lines added before it stay.
    ''' </summary>
    Private Sub GetActiveGroupMessages(ByRef allData As ArrayList)
        'local declarations
        Dim activeGroupDataMsg As String

        Try
            'active group information
            allData.Add(_SECTION_HEADING_PREFIX & _ACTIVE_GROUPS)
            _lineCount = _lineCount + 1
            allData.Add("")
            _lineCount = _lineCount + 1
            For Each activeGroupDataMsg In AppUtils.ActiveGroup.GroupLabelsAndValuesArray
                allData.Add(activeGroupDataMsg.Trim)
                _lineCount = _lineCount + 1
            Next
            allData.Add("")
            _lineCount = _lineCount + 1
        Catch ex As Exception
            'don't want to throw an error if label is not in file

        End Try
    End Sub

    ''' <summary>
    ''' Same layout as the status section, fed from BuildInfo. Errors are reported in a message box.
    ''' </summary>
    Private Sub GetVersionMessages(ByRef allData As ArrayList)
        Dim versionMsg As String

        Try
            'version information
            allData.Add(_SECTION_HEADING_PREFIX & _VERSION_INFO)
            _lineCount = _lineCount + 1
            allData.Add("")
            _lineCount = _lineCount + 1
            For Each versionMsg In BuildInfo.GetVersionLabelsAndValues
                allData.Add(versionMsg.Trim)
                _lineCount = _lineCount + 1
            Next
            allData.Add("")
            _lineCount = _lineCount + 1

        Catch ex As Exception
            MessageBox.Show(ex.Message, _VERSION_INFO & MLString.ml_string(1465, " Print Error"))
        End Try
    End Sub

    ''' <summary>
    ''' Prints one tab under its own heading. Each tab gets a fresh SortedList, so TabIndex ordering
    ''' and duplicate checks apply per tab.
    ''' </summary>
    Private Sub GetScreenDataFromTab(ByRef allData As ArrayList, ByRef tab As TabPage, ByRef maxLineWidth As Integer, ByRef settings As DECSLibrary.Settings_Collection)
        Dim control As Control
        Dim screenData As New System.Collections.SortedList

        ' Starts with _TAB_HEADING_PREFIX, so GetText copies it unchanged even if the tab text
        ' holds a colon.
        allData.Add("==> [" & tab.Text & "]")
        _lineCount = _lineCount + 1
        allData.Add("")
        _lineCount = _lineCount + 1

        ' search for tabs and controls on tabs
        ' get all the controls from the tab
        For Each control In tab.Controls
            SearchForTabs(control, screenData, maxLineWidth, settings, allData)
        Next

        ' screen data is filled if there were not tabs on the tab
        ' add data to all data
        AddScreenDataToAllData(screenData, allData)

    End Sub

    ''' <summary>
    ''' Flattens TabControls nested in a tab. The pages' controls go into the outer tab's list with
    ''' no sub-headings, so equal TabIndex values on different inner pages collide and only the
    ''' first is kept. Only one nesting level is searched.
    ''' </summary>
    Private Sub SearchForTabs(ByRef control As Control, ByRef screenData As SortedList, ByRef maxLineWidth As Integer, ByRef settings As DECSLibrary.Settings_Collection, ByRef allData As ArrayList)
        Dim subControl As Control
        Dim ControlStr As String = control.GetType.ToString

        'search for tabs within tabs
        'process each tab
        If ControlStr = "System.Windows.Forms.TabControl" Then
            Dim tabControl As TabControl = control
            For Each subTab As TabPage In tabControl.TabPages
                For Each subControl In subTab.Controls
                    'search each control on the tab
                    SearchForControl(subControl, screenData, maxLineWidth, settings, allData)
                Next
            Next
        Else
            SearchForControl(control, screenData, maxLineWidth, settings, allData)
        End If

    End Sub

    ''' <summary>
    ''' Search in controls for controls
    ''' </summary>
    ''' <param name="control"></param>          control on the form
    ''' <param name="screenData"></param>       data on the form
    ''' <param name="maxLineWidth"></param>     width of characters for the column
    ''' <param name="settings"></param>         settings_collection
    ''' <remarks></remarks>
    Private Sub SearchForControl(ByRef control As Control, ByRef screenData As SortedList, ByRef maxLineWidth As Integer, ByRef settings As DECSLibrary.Settings_Collection, ByRef allData As ArrayList)
        'local declarations
        Dim ctl As Control
        Dim ControlStr As String = control.GetType.ToString

        ' Only GroupBox and Panel of exactly these types are opened, and only one level deep.
        ' Containers inside them reach GetScreenData as single controls.
        If ControlStr = "System.Windows.Forms.GroupBox" OrElse ControlStr = "System.Windows.Forms.Panel" Then
            For Each ctl In control.Controls()
                'get the data of each control in the container
                GetScreenData(ctl, screenData, maxLineWidth, settings, allData)
            Next
        Else
            GetScreenData(control, screenData, maxLineWidth, settings, allData)
        End If
    End Sub

    ''' <summary>
    ''' Get Screen Data for control and adds the text to screenData list
    ''' </summary>
    ''' <param name="ctl"></param>              control
    ''' <param name="screenData"></param>       screen data for this form
    ''' <param name="maxLineWidth"></param>     string padding for lining up text
    ''' <param name="settings"></param>         settings_collection from DECS
    ''' <remarks></remarks>
    Private Sub GetScreenData(ByRef ctl As Control, ByRef screenData As SortedList, ByRef maxLineWidth As Integer, ByRef settings As DECSLibrary.Settings_Collection, ByRef allData As ArrayList)
        'local variables
        Dim Data As String
        Dim Description As String
        Dim PrintTag As String = ""

        ' Controls without a non-empty Tag are never printed.
        If ctl.Tag Is Nothing Then
            ' In most scenarios, controls are added to the list ONLY if the Tag exists.
            Return
        Else
            PrintTag = ctl.Tag
            If PrintTag = "" Then Return
        End If
        If Not ctl.Enabled Then
            'this excludes the controls that are out of scope for the current device
            'should be handled in forms.vb but
            'form should not have to handle this
            Return
        End If

        ' Matching is on the full type name, so subclasses of these types fall through to Case
        ' Else.
        Select Case ctl.GetType.ToString
            'get data for each control type
            'need to handle checkbox, combobox, radiobuttons

            Case "System.Windows.Forms.ComboBox"
                GetScreenDataComboBox(ctl, screenData, maxLineWidth, settings)
            Case "CalnoVex.CustomComboBox"
                GetScreenDataCustomComboBox(ctl, screenData, maxLineWidth, settings)
            Case "System.Windows.Forms.CheckBox"
                GetScreenDataCheckBox(ctl, screenData, maxLineWidth, settings)
            Case "CalnoVex.CustomCheckBox"
                GetScreenDataCustomCheckBox(ctl, screenData, maxLineWidth, settings)
            Case "CalnoVex.ToggleCheckBox"
                GetScreenDataCustomToggleCheckBox(ctl, screenData, maxLineWidth, settings)
            Case "CalnoVex.LED"
                GetScreenDataLED(ctl, screenData, maxLineWidth, settings)
            Case "System.Windows.Forms.CheckedListBox"
                GetScreenDataCheckedListBox(ctl, screenData, maxLineWidth, settings, allData)
                ' The box's lines go straight into allData, so they appear before the controls
                ' collected in screenData.
            Case "System.Windows.Forms.Button"
                'do not add
            Case Else
                Data = ctl.Text
                Description = ""
                ' Numeric text is formatted with the setting's unit. Other text prints as shown,
                ' with a CustomLabel supplying its own description.
                If IsNumeric(Data) Then
                    GetScreenDataNumeric(Data, ctl, screenData, maxLineWidth, settings)
                Else
                    'assume CustomLabel then get description
                    If TypeOf ctl Is CalnoVex.CustomLabel Then
                        Dim cusLbl As CalnoVex.CustomLabel = ctl
                        Description = cusLbl.PrintDescription
                    End If
                    UpdateScreenDataList(ctl, screenData, maxLineWidth, Data, settings, Description)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Uses its own list keyed 0 to n, because item positions would clash with TabIndex keys, and
    ''' flushes it at once.
    ''' </summary>
    Private Sub GetScreenDataCheckedListBox(ByRef ctl As Control, ByRef screenData As SortedList, ByRef maxLineWidth As Integer, ByRef settings As DECSLibrary.Settings_Collection, ByRef allData As ArrayList)
        'local declarations
        Dim Index As String
        Dim Table As String
        Dim LocalscreenData As SortedList

        'initialize the CheckedListBox control
        Table = SettingsUtilities.GetTable(ctl)
        Index = SettingsUtilities.GetTableNdx(ctl)
        LocalscreenData = New SortedList

        ' A box not bound to a settings table prints nothing.
        If Table = "" Or Index = "" Then Exit Sub

        'get the control value(s)
        UpdateScreenDataListCheckedListBox(ctl, LocalscreenData, maxLineWidth, "", settings)

        'add the data to the print file
        AddScreenDataToAllData(LocalscreenData, allData)
        LocalscreenData = Nothing
    End Sub
    ''' <summary>
    ''' Get Screen data and put into screenData list
    ''' </summary>
    ''' <param name="ctl"></param>              control
    ''' <param name="screenData"></param>       screen data for this form
    ''' <param name="maxLineWidth"></param>     string padding for lining up text
    ''' <param name="settings"></param>         settings_collection from DECS
    ''' <remarks></remarks>
    Private Sub GetScreenDataComboBox(ByRef ctl As Control, ByRef screenData As SortedList, ByRef maxLineWidth As Integer, ByRef settings As DECSLibrary.Settings_Collection)
        'local declarations
        Dim Data As String = "" 'format is text and units
        Dim combo As Windows.Forms.ComboBox
        Dim index As String
        Dim table As String

        combo = ctl
        'initializes ComboBox control
        table = SettingsUtilities.GetTable(ctl)
        index = SettingsUtilities.GetTableNdx(ctl)
        If table = "" Or index = "" Then Exit Sub

        ' The value is the shown text, a space, then the unit from the settings entry.
        Data = combo.Text & " " & settings.Item(table).Item(index).BestcomsUnit
        UpdateScreenDataList(ctl, screenData, maxLineWidth, Data, settings)
    End Sub

    Private Sub GetScreenDataCustomComboBox(ByRef ctl As Control, ByRef screenData As SortedList, ByRef maxLineWidth As Integer, ByRef settings As DECSLibrary.Settings_Collection)
        'local declarations
        Dim Data As String = "" 'format is text and units
        Dim unit As String = ""
        Dim combo As CalnoVex.CustomComboBox
        Dim index As String
        Dim table As String
        Dim printTag As String = ""
        Dim printTxt As String = ""

        combo = ctl
        'initializes ComboBox control
        If combo.Tag IsNot Nothing Then printTag = combo.Tag
        ' Tag "PRINT_VALUE" marks a control not bound to a settings table. No unit is looked up,
        ' and PrintDescription supplies the label.
        If printTag <> "PRINT_VALUE" Then
            table = SettingsUtilities.GetTable(combo)
            index = SettingsUtilities.GetTableNdx(combo)
            unit = settings.Item(table).Item(index).BestcomsUnit
        Else
            printTxt = combo.PrintDescription
        End If
        Data = combo.Text & " " & unit
        UpdateScreenDataList(ctl, screenData, maxLineWidth, Data, settings, printTxt)
    End Sub

    Private Sub GetScreenDataLED(ByRef ctl As Control, ByRef screenData As SortedList, ByRef maxLineWidth As Integer, ByRef settings As DECSLibrary.Settings_Collection)
        'local declarations
        Dim Data As String
        Dim Table As String
        Dim ndx As String

        Table = SettingsUtilities.GetTable(ctl)
        ndx = SettingsUtilities.GetTableNdx(ctl)
        If Table = "" Or ndx = "" Then Exit Sub
        ' The stored Current value prints as "True" or "False".
        Data = CBool(settings.Item(Table).Item(ndx).Current).ToString
        UpdateScreenDataList(ctl, screenData, maxLineWidth, Data, settings)
    End Sub

    Private Sub GetScreenDataNumeric(ByVal current As String, ByRef ctl As Control, ByRef screenData As SortedList, ByRef maxLineWidth As Integer, ByRef settings As DECSLibrary.Settings_Collection)
        'local declarations
        Dim Data As String
        Dim dblData As Double
        Dim unit As String = ""
        Dim formatString As String = ""
        Dim index As String = ""
        Dim table As String = ""
        Dim printTag As String = ""
        Dim description As String = ""
        Dim _cusLbl As CalnoVex.CustomLabel
        Data = ""
        dblData = 0
        If Not ctl.Tag Is Nothing Then printTag = ctl.Tag
        If TypeOf ctl Is CalnoVex.CustomLabel Then _cusLbl = ctl Else _cusLbl = Nothing
        ' PRINT_VALUE controls skip the settings lookup, so unit and format stay empty. Their
        ' description comes from PrintDescription or the control's own text.
        If printTag <> "PRINT_VALUE" Then
            table = SettingsUtilities.GetTable(ctl)
            index = SettingsUtilities.GetTableNdx(ctl)
            unit = settings.Item(table).Item(index).BestcomsUnit
            dblData = CDbl(current)
            formatString = settings.Item(table).Item(index).Format
        ElseIf Not _cusLbl Is Nothing Then
            'get description if you can
            description = _cusLbl.PrintDescription
        Else
            description = ctl.Text
        End If
        ' Labels keep their shown text. Other controls have the value reformatted with the
        ' setting's Format string, so the printed digits follow that format rather than the text
        ' on screen.
        If TypeOf ctl Is Windows.Forms.Label Then
            Data = ctl.Text & " " & unit
        ElseIf TypeOf ctl Is CalnoVex.CustomLabel Then
            Data = ctl.Text
        Else
            Data = CStr(Format(dblData, formatString)) & " " & unit
        End If
        UpdateScreenDataList(ctl, screenData, maxLineWidth, Data, settings, description)
    End Sub

    Private Sub GetScreenDataCheckBox(ByRef ctl As Control, ByRef screenData As SortedList, ByRef maxLineWidth As Integer, ByRef settings As DECSLibrary.Settings_Collection)
        'local declarations
        Dim Data As String
        Dim chkbox As Windows.Forms.CheckBox
        Dim Index As String
        Dim Table As String

        Table = SettingsUtilities.GetTable(ctl)
        Index = SettingsUtilities.GetTableNdx(ctl)
        If Table = "" Or Index = "" Then Exit Sub
        Data = ""
        chkbox = ctl
        ' Indeterminate prints as "Unchecked".
        If chkbox.CheckState = CheckState.Checked Then Data = "Checked" Else Data = "Unchecked"
        Data = Data & " " & settings.Item(Table).Item(Index).BestcomsUnit
        UpdateScreenDataList(ctl, screenData, maxLineWidth, Data, settings)
    End Sub

    Private Sub GetScreenDataCustomCheckBox(ByRef ctl As Control, ByRef screenData As SortedList, ByRef maxLineWidth As Integer, ByRef settings As DECSLibrary.Settings_Collection)
        Dim Data As String      ' Checked or Unchecked
        Dim CbOx As CalnoVex.CustomCheckBox
        Dim Index As String
        Dim Table As String
        Dim printTag As String = ""
        Dim unit As String = ""
        Dim printTxt As String = ""
        Dim chkState As String = ""

        CbOx = ctl
        If CbOx.Tag IsNot Nothing Then printTag = CbOx.Tag
        If printTag <> "PRINT_VALUE" Then
            Table = SettingsUtilities.GetTable(CbOx)
            Index = SettingsUtilities.GetTableNdx(CbOx)
        Else
            'get description if not data table related
            printTxt = CbOx.PrintDescription
        End If
        'get value
        chkState = CbOx.CheckState.ToString
        UpdateScreenDataList(ctl, screenData, maxLineWidth, chkState, settings, printTxt)
    End Sub

    Private Sub GetScreenDataCustomToggleCheckBox(ByRef ctl As Control, ByRef screenData As SortedList, ByRef maxLineWidth As Integer, ByRef settings As DECSLibrary.Settings_Collection)
        Dim Data As String ' True or False 
        Dim CbOx As CalnoVex.ToggleCheckBox
        Dim Index As String
        Dim Table As String
        Dim printTag As String = ""
        Dim unit As String = ""
        Dim printTxt As String = ""
        Dim chkState As String = ""

        CbOx = ctl
        If CbOx.Tag IsNot Nothing Then printTag = CbOx.Tag
        Table = SettingsUtilities.GetTable(CbOx)
        Index = SettingsUtilities.GetTableNdx(CbOx)
        'get value
        chkState = CbOx.CheckState.ToString
        UpdateScreenDataList(ctl, screenData, maxLineWidth, chkState, settings, printTxt)
    End Sub

    ''' <summary>
    ''' Builds "description: value" and stores it under the control's TabIndex. GetText later splits
    ''' label from value at the first colon, so a colon inside a description moves that split.
    ''' </summary>
    Private Sub UpdateScreenDataList(ByRef ctl As Control, ByRef screenData As SortedList, ByRef maxLineWidth As Integer, ByVal data As String, ByRef settings As DECSLibrary.Settings_Collection, Optional ByVal ctlDescription As String = "")
        'local declarations
        Dim Description As String
        Dim Index As String = ""
        Dim Table As String = ""
        Dim Key As String
        Dim printTag As String = ""

        ' push the data out the printer from the honking big screen
        If ctl.Tag IsNot Nothing Then printTag = ctl.Tag
        If printTag <> "PRINT_VALUE" Then
            Table = SettingsUtilities.GetTable(ctl)
            Index = SettingsUtilities.GetTableNdx(ctl)
        End If
        Description = ""
        Key = ""
        If ctlDescription <> "" Then
            Description = ctlDescription
        Else
            Description = AppUtils.AppSettingsUtils.GetDescription(Table, Index)
        End If
        Description = Description.Trim & ": "
        ' Tracks the widest label, including the ": ".
        If maxLineWidth < Description.Length Then maxLineWidth = Description.Length
        Key = Description & data
        Try
            ' A control whose TabIndex is already in the list is not printed; the first one added
            ' wins.
            screenData.Add(ctl.TabIndex, Key)
        Catch ex As Exception
            'dup key, dont add
        End Try

    End Sub

    ''' <summary>
    ''' Key 0 holds the description without a colon, so it prints as a plain line. Items follow as
    ''' "[x] " or "[ ] " lines keyed 1 to n in list order.
    ''' </summary>
    Private Sub UpdateScreenDataListCheckedListBox(ByRef ctl As Control, ByRef screenData As SortedList, ByRef maxLineWidth As Integer, ByVal Data As String, ByRef settings As DECSLibrary.Settings_Collection)
        'local declarations
        Dim Description As String
        Dim Index As String
        Dim Table As String

        ' push the data out the printer from the screen
        Index = SettingsUtilities.GetTableNdx(ctl)
        Table = SettingsUtilities.GetTable(ctl)
        If Table = "" Or Index = "" Then Exit Sub
        Description = AppUtils.AppSettingsUtils.GetDescription(Table, Index).Trim

        Try
            'setup local variables
            Dim clb As System.Windows.Forms.CheckedListBox = ctl
            Dim i As Integer
            Dim stat As String = ""
            Dim itm As String

            screenData.Add(0, Description)

            For i = 0 To clb.Items.Count - 1
                itm = clb.Items(i).ToString
                If clb.GetItemChecked(i) = True Then
                    stat = _ITEM_CHECKED_PREFIX & itm
                Else
                    stat = _ITEM_UNCHECKED_PREFIX & itm
                End If
                screenData.Add(i + 1, stat)
            Next

        Catch exc As System.Exception
            MessageBox.Show(exc.Message, Description & MLString.ml_string(1465, " Print Error"))
        End Try

    End Sub

    ''' <summary>
    ''' Appends entries in ascending key order, counting each, then a blank line unless addBlankLine
    ''' is False. Because screenData is ByRef, setting it to Nothing also clears the caller's
    ''' variable.
    ''' </summary>
    Private Sub AddScreenDataToAllData(ByRef screenData As SortedList, ByRef allData As ArrayList, Optional ByVal addBlankLine As Boolean = True)
        'local declarations
        Dim current As DictionaryEntry

        'add elements from sortedlist to printlist
        For Each current In screenData
            allData.Add(current.Value)
            _lineCount = _lineCount + 1
        Next
        If addBlankLine Then
            allData.Add("")
            _lineCount = _lineCount + 1
        End If
        screenData = Nothing
    End Sub


End Class

Imports MlRuntime
Imports DECSLibrary
Imports Basler.Utilities

''' <summary>
''' Editor for the logic scheme held in AppUtils.PlCCommand. Source and destination selections from
''' the two ucInputOutput controls are turned into PLCData pairs and saved as commands.
''' </summary>
Public Class frmPLC

#Region " Class Variables, Constants, Enumerations, Properties & call to InitializeComponent() "

    ''' <summary>
    ''' True only until the first Activated event, so BringToFront runs once.
    ''' </summary>
    Private _startUp As Boolean = True

    ''' <summary>
    ''' Carries save and open status text and error details with stack traces to whoever listens.
    ''' </summary>
    Public Event UpdateLog(ByVal message As String)
    ''' <summary>
    ''' Raised on every close that is not cancelled, just before DisposeApplication.
    ''' </summary>
    Public Event SendLogicData()

    ''' <summary>
    ''' Constant defining the default title for the application.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TITLE As String = "DECS Logic"

    ''' <summary>
    ''' Constant defining the file filter for the PLC command files.
    ''' </summary>
    ''' <remarks></remarks>
    Private Const _FILE_FILTER As String = "DECSLogic Files (*.del)|*.del"
    Private Const _XML_FILE_FILTER As String = "DECSLogic XML Files (*.xml)|*.xml"
    Private Const _TEXT_FILE_FILTER As String = "DECSLogic Text Files (*.txt)|*.txt"

    ''' <summary>
    ''' Gets the logic data for the form object
    ''' </summary>
    ''' <value>Single structure of collections which define PLC commands</value>
    ''' <returns>Single structure of collections which define PLC commands</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property LogicData() As PLCCommandClass
        Get
            Return AppUtils.PlCCommand
        End Get
    End Property

    ''' <summary>
    ''' Returns the printable formatted string for the current logic scheme in memory.
    ''' </summary>
    ''' <value></value>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property LogicDataPrint() As String
        Get
            Return AppUtils.PLCPrinting.GetLogicArrayString(Nothing)
        End Get
    End Property

    ''' <summary>
    ''' Returns whether or not the logic data has changed
    ''' </summary>
    ''' <value></value>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property DataChanged() As Boolean
        Get
            Return _dataChanged
        End Get
    End Property
    ''' <summary>
    ''' In this class it is only ever set to True: on a close with unsaved changes and after an open
    ''' without the failure marker.
    ''' </summary>
    Private _dataChanged As Boolean = False

    ''' <summary>
    ''' Called to initialize objects on the form.  This was added as part of conversion
    ''' to .NET by Microsoft
    ''' 
    ''' 
    ''' InitializeComponent makes PLCCommand unusable to other classes in the project
    ''' Don't use it
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New(ByVal data As PLCCommandClass)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Must follow InitializeComponent because StatusBar is created there.
        InitApplication(data, StatusBar)

        ' We don't do this in DEBUG mode because Visual Studio throws a nice invalid thread exception
        ' if we try to alter the GUI from any thread other than the main GUI thread (this one).
        If Debugger.IsAttached Then
        End If

        ' Setup Language Change Event Watcher then initialize the display language
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
        ' Run once now so the first display is in the current language. Later language changes
        ' reach it through the handler above.
        ml_UpdateControls()
    End Sub

    Private Sub frmPLC_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub


#End Region


    Private Sub frmPLC_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If _startUp Then
            ' Fix issue where initial focus is lost at startup
            _startUp = False
            ' Runs on the first activation only, to recover the focus lost at startup.
            BringToFront()
        End If

    End Sub
#Region " Control Event Handlers & Functions "

    Public Sub GateChanged() Handles UcSource.GateChange
        ' INPUT: All source gates are visible
        ' OUTPUT: When a new gate is selected show or hide inputs related to destination outputs
        UcDestination.Visible = True
        uiClearSource.Enabled = True
    End Sub

    Public Sub SetSourceMuxData() Handles UcSource.MuxGateSelected
        ' MUX:  The number of bits input from the source need to be 4
        Dim iCnt As Short


        ' Four mux source bits, matching the "(gate - 1) * 4" step in GetSourceData.
        For iCnt = 1 To 4
            UcSource.ctlElement.Add(CStr(iCnt), iCnt)
        Next

        UcDestination.Visible = True
    End Sub

    Public Sub SetDestinationMuxData() Handles UcDestination.MuxGateSelected
        ' A destination mux offers a single bit. GetDestinationData leaves the element as the gate
        ' number for mux gates.
        UcDestination.ctlElement.Add("1", 1)
    End Sub

    Public Sub SetSourceAndOrData() Handles UcSource.AndOrGateSelected
        ' AND/OR:  The number of bits available when using and/or is only 1
        UcSource.ctlElement.Clear()
        ' One bit only. GetSourceData keeps the gate number as the element for and/or gates.
        UcSource.ctlElement.Add("1", 1)
    End Sub

    Public Sub SetDestinationAndOrData() Handles UcDestination.AndOrGateSelected
        Dim iCnt As Short

        ' AND/OR: The destination bits available for selection is limited to 4
        UcDestination.ctlElement.Clear()
        For iCnt = 1 To 4
            ' Four destination bits, matching the "(gate - 1) * 4" step in GetDestinationData for
            ' and/or gates.
            UcDestination.ctlElement.Add(CStr(iCnt), iCnt)
        Next


    End Sub

    Public Sub SetSourceTimerData() Handles UcSource.ReferenceSelected
        ' Timer: Dealing with this one is quite complicated
        '
        ' If the source reference is the timer constants then:
        '     1. The destination can only be level, not the gate since the 4 constants
        '	     are grouped together
        '	  2. Also the Timer frame needs to be visible so that the values of T1 and
        '	     T2 can be entered and will appear after the 4 constants in the status bar
        If UcSource.ctlReference.GetSelectedValue() = enumTimerMode.timerParameters Then
            ' Timer Parameter access
            UcDestination.Visible = False
            ' Hiding the destination makes SaveLogic skip destination checks and save an empty
            ' destination. The timer frame's T1 and T2 are saved with the source instead.
            UcSource.ctlTimer.Visible = True

        Else
            UcDestination.Visible = True
            ' Timer frame visibility also decides whether GetSourceData reads the timer mode and
            ' constants.
            UcSource.ctlTimer.Visible = False

        End If
    End Sub


    Public Sub SetupElementData() Handles UcDestination.TimerGateSelected
        ' 1. When the timer gate has been selected then only the outputs (i.e. 1 & 2) are visible (from xxx.ctlElement.Add)
        ' 2. Both the outputs are available, hence the for loop is not necessary
        Dim iCnt As Short


        UcDestination.ctlElement.Visible = True
        UcDestination.ctlElement.Clear()
        For iCnt = 1 To 2
            ' Two timer outputs, matching the "(gate - 1) * 2" step in GetDestinationData.
            UcDestination.ctlElement.Add(CStr(iCnt), iCnt)
        Next
    End Sub


    Public Sub SetupReferenceData() Handles UcSource.TimerGateSelected
        ' 1. When the timer gate has been selected then pick up both the source and timer parameters
        ' 2. Add them into the control
        UcSource.ctlReference.Visible = True
        UcSource.ctlReference.Clear()
        ' Item values are enumTimerMode members, which SetSourceTimerData and ClearSource compare
        ' against.
        UcSource.ctlReference.Add(ml_string(151, "Source"), enumTimerMode.source)
        UcSource.ctlReference.Add(ml_string(153, "Timer Parameters"), enumTimerMode.timerParameters)
        ' Stays hidden until "Timer Parameters" is chosen in the reference list.
        UcSource.ctlTimer.Visible = False
    End Sub


    Public Sub SetSourceElementData() Handles UcSource.IOLayerSelected
        ' INPUT:  Setup a filter for the selected layer so that if a for some reason the layer has been changed
        '         the list is cleared properly.
        ' Check specifically for logic elements 1 ~ 73
        Dim iCnt As Short
        Dim sText As String

        For iCnt = 1 To 73
            ' A label comes from the resource string when one exists, otherwise the number is
            ' shown. The item value is always the numeric id, so GetSelectedValue returns the id
            ' whatever the label is.
            sText = AppUtils.PLCFileIO.GetResourceString("INPUT." & CStr(iCnt))
            If sText Is Nothing Or sText = "" Then
                UcSource.ctlElement.Add(CStr(iCnt), iCnt)
            Else
                UcSource.ctlElement.Add(sText, iCnt)
            End If
        Next

        ' Check for the special bits (TRUE 0 ~ 9)
        For iCnt = 0 To 9
            ' Special ids 700 to 709. For example, iCnt = 4 gives id 704.
            sText = AppUtils.PLCFileIO.GetResourceString("INPUT." & CStr(700 + iCnt))
            If sText Is Nothing Or sText = "" Then
                UcSource.ctlElement.Add(ml_string(154, "TRUE") & CStr(iCnt), 700 + iCnt)
            Else
                UcSource.ctlElement.Add(sText, 700 + iCnt)
            End If
        Next

        ' Check for the special bits (FALSE 0 ~ 9)
        For iCnt = 0 To 9
            ' Special ids 800 to 809, built the same way with an offset of 800.
            sText = AppUtils.PLCFileIO.GetResourceString("INPUT." & CStr(800 + iCnt))
            If sText Is Nothing Or sText = "" Then
                UcSource.ctlElement.Add("FALSE" & CStr(iCnt), 800 + iCnt)
            Else
                UcSource.ctlElement.Add(sText, 800 + iCnt)
            End If
        Next

        ' Once we enter a new source we should have the ability to clear it from the logic
        If UcSource.ctlLayer.cboIO.SelectedIndex = menuLayer.fault Or UcSource.ctlLayer.cboIO.SelectedIndex = menuLayer.terminal Then uiClearSource.Enabled = True


    End Sub

    Public Sub SetDestinationElementData() Handles UcDestination.IOLayerSelected
        'OUTPUT:  Setup location for output bits
        Dim iCnt As Short
        Dim sText As String

        'Standard output bits
        For iCnt = 1 To 80
            ' Standard outputs 1 to 80, labelled like the inputs: resource text when present,
            ' otherwise the number.
            sText = AppUtils.PLCFileIO.GetResourceString("OUTPUT." & CStr(iCnt))
            If sText Is Nothing Or sText = "" Then
                UcDestination.ctlElement.Add(CStr(iCnt), iCnt)
            Else
                UcDestination.ctlElement.Add(sText, iCnt)
            End If
        Next

        ' Special outputs 103 - 108...103 is 'Enable PSS Input', control through DECS control of the PSS/E enable
        '                             104 - 108 connect to the supervisior timer.  The supervisor timer turns off the field
        '                             flash command after a predetermined as setup at the DECS
        For iCnt = 3 To 8
            ' The loop runs 3 to 8, so with the offset of 100 the ids are 103 to 108.
            sText = AppUtils.PLCFileIO.GetResourceString("OUTPUT." & CStr(iCnt + 100))
            If sText Is Nothing Or sText = "" Then
                UcDestination.ctlElement.Add(CStr(iCnt + 100), iCnt + 100)
            Else
                UcDestination.ctlElement.Add(sText, iCnt + 100)
            End If
        Next


    End Sub

#End Region


#Region " Form Events & Form Functions "

    Private Sub frmPLC_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Set the icon
        Icon = ResourceUtilities.GetEmbeddedIcon("BaslerIcon_2013.ico")


        UcSource.fraIOData.Text = ml_string(151, "Source")
        UcDestination.fraIOData.Text = ml_string(152, "Destination")
        ' Layer lists are filled on Load. Element lists are filled later by the layer and gate
        ' selection events.
        UcSource.PopulateInputLayer()
        UcDestination.PopulateOutputLayer()

    End Sub

    Private Sub DisplaySaveError()
        ' Missing input data so we cannot save to the collection of PLC commands yet.
        MsgBox(ml_string(147, "All fields must be completed before PLC Command can be saved"))
    End Sub

    Private Function ApplicationClosing() As Boolean
        Dim iResult As DialogResult

        ' The unsaved state is read from the caption's trailing "*" set by UpdateMainCaption, so
        ' any code that rewrites Me.Text changes whether this prompt appears.
        If Text.Substring(Text.Length - 1, 1) = "*" Then
            ' When the user tries to close the application we need to verify whether or not the user 
            ' wants to save the CFG setup data first.
            _dataChanged = True ' set to true so will force file save prompt
            iResult = MessageBox.Show(ml_string(37, "Do you want to save your new Logic to a file before closing?"), ml_string(38, "Save Logic To File?"), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If iResult = Windows.Forms.DialogResult.Yes Then
                ' Closing stops when the save is cancelled or fails.
                If Not SaveFile() Then Return False
            ElseIf iResult = Windows.Forms.DialogResult.Cancel Then
                Return False
            End If
        End If

        ' Listeners get the logic data before DisposeApplication runs.
        RaiseEvent SendLogicData()

        DisposeApplication()

        Return True


    End Function

    Private Sub frmPLC_Closing(ByVal eventSender As Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If Not ApplicationClosing() Then
            ' Keeps the form open when the user picked Cancel in the save prompt.
            eventArgs.Cancel = True
            Return
        End If
    End Sub

    Private Function SaveLogic() As Boolean

        If Not ValidSourceValues() Then
            Return False
        End If

        Dim Source As PLCData = GetSourceData()
        Dim theDestination As New PLCData

        ' A hidden destination (timer parameters) leaves theDestination as a fresh PLCData.
        If UcDestination.Visible = True Then
            ' Only execute if the destination is visible
            '  -> 	Enable PSS/E Input to DECS is controlled through DECS 
            '       control of the PSS/E Enable...103 (source = Layer 6, 
            '       Gate A, Input #1: Analog Setpoint has Hi Limit Tripped) 
            '       by command on input 3 of Layer 3, Gate F.  This is to 
            '       be used in the event of an ARS lockup condition.  The 
            '       supervisor timer is also controlled: 
            '		   104 - 108 (source = Layer 6, Gates B-E, Inputs #1-2: 
            '       Generator Current Phases A or B Above Max Limit (from 
            '       DECS 100)) by a command on inputs 4-8 (respectively) 
            '       of Layer 3, Gate F.  Once the set time limit has been 
            '       exceeded the supervisor timer turns off the field flash 
            '		   command.

            ' I believe from the above comment that it is using the Master Mode Overcurrent Limiters.  The field is
            ' to be flashed only when the current is allowed to exceed the setpoint

            ' Only execute if the destination pass the error routine
            If Not ValidDestinationValues() Then Return False

            ' Addition of a routine which verifies the cleared source here.
            theDestination = GetDestinationData()

        End If
        ' When SaveCommand fails, the controls are not reset, so the user's selections stay on
        ' screen. The status bar and viewer only change after a successful save.
        If AppUtils.PlCCommand.SaveCommand(Source, theDestination) Then
            ' Update status bar
            AppUtils.PLCPrinting.UpdateStatusBarWithLogicMapping(Source, theDestination)
            ResetControls()
        Else
            Return False
        End If

        ' Update Logic Viewer
        AppUtils.UpdateLogicViewer()
        ' Flag change to data
        UpdateMainCaption(False)
        Return True

    End Function

    Private Sub ClearAllLogic()
        Dim Result As DialogResult
        ' Verify we want to delete all logic
        Result = MessageBox.Show(ml_string(39, "Are you sure you want to remove all Logic Data and start with a new file?"), ml_string(40, "Remove All Logic Data?"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Result = Windows.Forms.DialogResult.Yes Then
            ' After clearing, SaveFile(True) asks for a new file name, so the empty scheme is
            ' written to that file.
            AppUtils.PlCCommand.Clear()
            ' Update Status Screen
            SaveFile(True)
            ' Update Logic Viewer
            AppUtils.UpdateLogicViewer()
        End If
    End Sub

    Private Sub MenuFileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFileExit.Click
        ' Close goes through frmPLC_Closing, which may prompt to save or cancel.
        Me.Close()
    End Sub

    Private Sub MenuFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFileSave.Click
        SaveFile()


    End Sub

    Private Sub MenuFileSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFileSaveAs.Click
        SaveFile(True)
    End Sub

    Private Sub MenuFilePrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFilePrintPreview.Click
        AppUtils.PLCPrinting.PrintPreviewLogic(Me)
    End Sub

    Private Sub MenuFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFileOpen.Click
        OpenFile()
    End Sub

    Private Sub uiClearSource_Click(sender As Object, e As EventArgs) Handles uiClearSource.Click
        ClearSource()
    End Sub

    Private Sub ClearSource()
        Dim lLocation As Integer
        Dim theSource As PLCData
        Dim sSearchString As String
        Dim sDescription As String

        Try
            If Not ValidSourceValues() Then
                Exit Sub
            End If

            ' Addition of a routine which verifies the cleared source here.
            theSource = GetSourceData()
            ' The trimmed text of the source is the search key for the stored commands.
            sSearchString = theSource.ConvertToString.Trim
            ' the search criteria returns the match or
            ' The search always starts at OUTPUT (i.e. lower case), so the (I.%) is not needed during the search
            lLocation = AppUtils.PlCCommand.ContainsPartialValue(sSearchString)

            ' A negative location means no stored command matches the source.
            If lLocation >= 0 Then


                ' Source was mapped, so remove it and also and related information 
                ' For example:  if the es were timers then when they are removed 
                ' the constants associated with them have to be removed as well.
                AppUtils.PlCCommand.RemoveAt(lLocation)
                ' A timer-parameter source is followed by two more commands holding its constants.
                ' Each one is looked up with the key's leading number plus one. Val reads only the
                ' leading numeric part, so a key starting with "40" gives "41", then "42".
                If theSource.reference = enumTimerMode.timerParameters Then
                    ' Remove the timer constants 
                    ' Preferred to sSearchString += 1 ??
                    sSearchString = CStr(Val(sSearchString) + 1)
                    ' Use the next string search value to do a reverse lookup
                    lLocation = AppUtils.PlCCommand.ContainsPartialValue(sSearchString)
                    AppUtils.PlCCommand.RemoveAt(lLocation)
                    ' Preferred to sSearchString += 1 ??      
                    sSearchString = CStr(Val(sSearchString) + 1)
                    lLocation = AppUtils.PlCCommand.ContainsPartialValue(sSearchString)
                    AppUtils.PlCCommand.RemoveAt(lLocation)
                End If
                ' Adjust location for removed Source
                AppUtils.PLCPrinting.UpdateStatusBarWithSourceClear(theSource)
                ' Remove the source from the screen
                ResetControls()
                ' Update Logic Viewer
                AppUtils.UpdateLogicViewer()
                ' Flag change to data
                UpdateMainCaption(False)

            Else
                sDescription = ""
                ' Timer parameters use the extra description flag so the message names them as
                ' such.
                If AppUtils.PLCPrinting.IsTimerParameter(theSource) Then
                    sDescription = AppUtils.PLCPrinting.GetDescription(theSource, True, True, True)
                Else
                    sDescription = AppUtils.PLCPrinting.GetDescription(theSource, True, True, False)
                End If
                MessageBox.Show(AppUtils.Apputils.Substitute(MLString.ml_string(129, "Source '%0' is not currently mapped."), sDescription), MLString.ml_string(44, "Source Not Mapped"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, MLString.ml_string(43, "Error Clearing Source"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The log gets the full stack trace, while the message box shows only the message.
            RaiseEvent UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace)
        End Try

    End Sub

    Private Function SaveFile(Optional ByVal saveAsNewFile As Boolean = False) As Boolean
        Dim sStatus As String
        Dim sFilter As String = _FILE_FILTER

        sStatus = ""

        ' The last argument is False when there is no current file or a new name is asked for, and
        ' True when saving over the current file.
        If AppUtils.PLCFileIO.CurrentFileNameAndPath = "" Or saveAsNewFile Then
            sStatus = AppUtils.PLCFileIO.SaveFile(Me, AppUtils.PlCCommand, sFilter, False)
        Else
            sStatus = AppUtils.PLCFileIO.SaveFile(Me, AppUtils.PlCCommand, sFilter, True)
        End If

        If Not sStatus = "" Then
            RaiseEvent UpdateLog(sStatus)
        End If

        ' Success is detected only by this text inside the returned status, so changing that
        ' wording in PLCFileIO stops the caption from losing its "*". InStr returns 0 when the
        ' text is absent.
        If InStr(sStatus, "Successfully Saved") Then
            UpdateMainCaption()
            Return True
        Else
            ' A failed or cancelled save leaves the "*" in the caption, so the close prompt still
            ' appears.
            UpdateMainCaption(False)
        End If

        Return False

    End Function

    Private Sub UpdateMainCaption(Optional ByVal savedToFile As Boolean = True)
        If AppUtils.PLCFileIO.CurrentFileNameAndPath = "" Then
            ' With no file name, the caption always ends in "*", whatever savedToFile is.
            Me.Text = TITLE & "*"
        Else
            If savedToFile Then
                Me.Text = TITLE & " - " & AppUtils.PLCFileIO.CurrentShortFileNameAndPath
            Else
                Me.Text = TITLE & " - " & AppUtils.PLCFileIO.CurrentShortFileNameAndPath & "*"
            End If
        End If
    End Sub


    Private Sub OpenFile()
        Dim sStatus As String = ""

        sStatus = AppUtils.PLCFileIO.OpenFile(Me, AppUtils.PlCCommand, _FILE_FILTER)
        ' The caption is updated before the status is checked, so it shows the current file name
        ' even when the open failed.
        UpdateMainCaption()
        ' InStr = 0 means the failure marker is absent from the status.
        If InStr(sStatus, "RESULT NOT OK; ") = 0 Then
            ' Indicate the data was changed as part of this opening since the changes were not 
            ' recorded in the status bars...need to redefine the error codes in the open file
            ' to be more indicative to the actual error
            _dataChanged = True
        End If

        With AppUtils.PLCPrinting
            ' The viewer is refreshed from whatever is in memory after the open attempt.
            .Viewer.uiLogic.Text = .GetLogicArrayString(Nothing)
        End With
        ClearStatusBar()

        If Not sStatus = "" Then
            RaiseEvent UpdateLog(sStatus)
        End If
    End Sub


    Private Sub ResetControls()
        ' Reset all controls on the form
        UcSource.InitControls()
        UcDestination.InitControls()
        ' Undoes the hiding done when "Timer Parameters" is chosen.
        UcDestination.Visible = True
        'Source is an output...disable clear button
        uiClearSource.Enabled = False

    End Sub

    Private Function ValidSourceValues() As Boolean
        Dim valid As Boolean = True

        With UcSource
            'Is a source layer defined?
            If .ctlLayer.cboIO.SelectedIndex = -1 Then : MessageBox.Show(ml_string(45, "Please select Source Layer."), ml_string(46, "Source Layer Unknown?"), MessageBoxButtons.OK, MessageBoxIcon.Warning) : Return False : End If
            'Source gate visible, and gate type defined?
            If .ctlGateType.Visible AndAlso .ctlGateType.cboIO.SelectedIndex = -1 Then : MessageBox.Show(ml_string(47, "Please select Source Gate."), ml_string(48, "Source Gate Unknown?"), MessageBoxButtons.OK, MessageBoxIcon.Warning) : Return False : End If
            'Source gate number visible and defined?
            If .ctlGateNumber.Visible Then
                'Is it a timer and have we chosen source or timer parameters?
                If .ctlReference.Visible AndAlso .ctlReference.cboIO.SelectedIndex = -1 Then : MessageBox.Show(ml_string(49, "Please select Source Reference."), ml_string(50, "Source Reference Unknown?"), MessageBoxButtons.OK, MessageBoxIcon.Warning) : Return False : End If
                'Is a gate number defined?
                If .ctlGateNumber.cboIO.SelectedIndex = -1 Then : MessageBox.Show(ml_string(51, "Please select Source Gate Number."), ml_string(52, "Source Gate Number Unknown?"), MessageBoxButtons.OK, MessageBoxIcon.Warning) : Return False : End If
            End If
            'Source element visible and defined?
            If .ctlElement.Visible AndAlso .ctlElement.cboIO.SelectedIndex = -1 Then : MessageBox.Show(ml_string(53, "Please select Source Element."), ml_string(54, "Source Element Unknown?"), MessageBoxButtons.OK, MessageBoxIcon.Warning) : Return False : End If
            'Source timer visible and in timer mode defined?
            If .ctlTimer.Visible AndAlso .ctlTimer.cboMode.SelectedIndex = -1 Then : MessageBox.Show(ml_string(55, "Please select Source Timer Mode."), ml_string(56, "Source Timer Mode Unknown?"), MessageBoxButtons.OK, MessageBoxIcon.Warning) : Return False : End If
        End With

        ' Each failed check shows its warning and returns False at once, so the order of checks
        ' decides which message appears first. valid is never changed.
        Return valid
    End Function

    Private Function ValidDestinationValues() As Boolean
        Dim valid As Boolean = True

        With UcDestination
            'Is a destination layer defined?
            If .ctlLayer.cboIO.SelectedIndex = -1 Then : MessageBox.Show(ml_string(57, "Please select Destination Layer."), ml_string(58, "Destination Layer Unknown?"), MessageBoxButtons.OK, MessageBoxIcon.Warning) : Return False : End If
            'Destination gate visible, and gate type defined?
            If .ctlGateType.Visible AndAlso .ctlGateType.cboIO.SelectedIndex = -1 Then : MessageBox.Show(ml_string(59, "Please select Destination Gate."), ml_string(60, "Destination Gate Unknown?"), MessageBoxButtons.OK, MessageBoxIcon.Warning) : Return False : End If
            'Destination gate number visible and defined?
            If .ctlGateNumber.Visible Then
                'Is it a timer and have we chosen destinationor timer parameters?
                If .ctlReference.Visible AndAlso .ctlReference.cboIO.SelectedIndex = -1 Then : MessageBox.Show(ml_string(66, "Please select Destination Reference."), ml_string(65, "Destination Reference Unknown?"), MessageBoxButtons.OK, MessageBoxIcon.Warning) : Return False : End If
                'Is a gate number defined?
                If .ctlGateNumber.cboIO.SelectedIndex = -1 Then : MessageBox.Show(ml_string(64, "Please select Destination Gate Number."), ml_string(63, "Destination Gate Number Unknown?"), MessageBoxButtons.OK, MessageBoxIcon.Warning) : Return False : End If
            End If
            'Destination element visible and defined?
            If .ctlElement.Visible AndAlso .ctlElement.cboIO.SelectedIndex = -1 Then : MessageBox.Show(ml_string(62, "Please select Destination Element."), ml_string(61, "Destination Element Unknown?"), MessageBoxButtons.OK, MessageBoxIcon.Warning) : Return False : End If
        End With

        Return valid
    End Function

    Private Function GetSourceData() As PLCData
        Dim theSourceData As New PLCData

        ' Layer value, not list index. Gate type, gate number and element may overwrite the
        ' defaults set here.
        Dim layer As Integer = UcSource.ctlLayer.GetSelectedValue

        If layer = Logic.enumLayer.l0_fpga Then
            ' Special...the source is hardcoded to be a Layer 0, Gate A, Bit 1
            ' or 1. To handle this a gate needs to be
            theSourceData.layer = Logic.enumLayer.l0_fpga
            ' Gate type 0 is only the default. The next step replaces it when the gate type
            ' control is visible.
            theSourceData.gate_type = 0
            theSourceData.reference = 3
        Else
            ' Source will be referenced to input
            theSourceData.layer = UcSource.ctlLayer.GetSelectedValue
            ' Reference 3 marks a source. Destinations use 1, Layer 6 uses 0 and timer parameters
            ' use 4.
            theSourceData.reference = 3
        End If

        If UcSource.ctlGateType.Visible Then theSourceData.gate_type = UcSource.ctlGateType.GetSelectedValue
        ' The element first holds the gate number. The element step below turns it into a flat bit
        ' index, so it must run after this line.
        If UcSource.ctlGateNumber.Visible Then theSourceData.element = UcSource.ctlGateNumber.GetSelectedValue
        If UcSource.ctlElement.Visible Then
            ' The gate type is read from its control even when that control is hidden.
            Select Case UcSource.ctlGateType.GetSelectedValue
                Case enumGateType.gateMux
                    ' Example: gate 3, bit 2 gives (3 - 1) * 4 + 2 = 10.
                    theSourceData.element = (theSourceData.element - 1) * 4 + UcSource.ctlElement.GetSelectedValue

                Case enumGateType.gateAndOr, enumGateType.gateRightAndOr, enumGateType.gateRightLatch
                    ' No processing
                Case Else
                    theSourceData.element = UcSource.ctlElement.GetSelectedValue
            End Select
        End If

        If UcSource.ctlTimer.Visible Then
            ' Stores the combo index, not an enum value.
            theSourceData.timer_mode = UcSource.ctlTimer.cboMode.SelectedIndex
            theSourceData.timer_1 = UcSource.ctlTimer.txtT1.Text
            theSourceData.timer_2 = UcSource.ctlTimer.txtT2.Text
            ' Overrides the reference 3 set above, so this must stay after that assignment.
            theSourceData.reference = 4
            'Timers 1 and 2 constant are at elements 11 and 12 but will be working with 10 and 11
            'This section deals with setting the correct value (10 instead of 11) of either T1 or T2
            If theSourceData.element = 2 Then theSourceData.element = 11
        End If

        Return theSourceData
    End Function

    Private Function GetDestinationData() As PLCData
        Dim theDestinationData As New PLCData

        Dim layer As Integer = UcDestination.ctlLayer.GetSelectedValue
        ' Each early return shows the save error and still hands back a PLCData with only the
        ' fields filled so far.
        If layer = enumLayer.l_invalid_bit Then
            ' Destination not properly set
            DisplaySaveError()
            Return theDestinationData
        End If

        If layer = enumLayer.l6_external_signal Then
            ' Special...the target address is an output at Layer 6 by itself.
            theDestinationData.layer = enumLayer.l6_external_signal
            theDestinationData.gate_type = 0
            ' Layer 6 is a lone output with gate type 0 and reference 0.
            theDestinationData.reference = 0
        Else
            ' Target will be referenced as an Output
            theDestinationData.layer = UcDestination.ctlLayer.GetSelectedValue
            theDestinationData.reference = 1
        End If

        If UcDestination.ctlGateType.Visible Then
            If UcDestination.ctlGateType.GetSelectedValue = -1 Then
                ' Destination not properly set
                DisplaySaveError()
                Return theDestinationData
            Else
                theDestinationData.gate_type = UcDestination.ctlGateType.GetSelectedValue
            End If
        End If
        If UcDestination.ctlGateNumber.Visible Then
            If UcDestination.ctlGateNumber.GetSelectedValue = -1 Then
                ' Destination not properly set
                DisplaySaveError()
                Return theDestinationData
            Else
                ' Holds the gate number until the element step below turns it into a flat index.
                theDestinationData.element = UcDestination.ctlGateNumber.GetSelectedValue
            End If
        End If

        If UcDestination.ctlElement.Visible Then
            Select Case UcDestination.ctlGateType.GetSelectedValue
                Case -1
                    ' Invalid bit value, return
                    DisplaySaveError()
                    Return theDestinationData
                Case enumGateType.gateAndOr, enumGateType.gateRightAndOr
                    ' Example: gate 2, bit 3 gives (2 - 1) * 4 + 3 = 7.
                    theDestinationData.element = (theDestinationData.element - 1) * 4 + UcDestination.ctlElement.GetSelectedValue

                Case enumGateType.gateMux, enumGateType.gateRightLatch
                    ' No processing
                Case enumGateType.gateTimer
                    ' Example: gate 3, output 2 gives (3 - 1) * 2 + 2 = 6.
                    theDestinationData.element = (theDestinationData.element - 1) * 2 + UcDestination.ctlElement.GetSelectedValue
                Case Else
                    ' Output type gates; 
                    theDestinationData.element = UcDestination.ctlElement.GetSelectedValue
            End Select
        End If

        Return theDestinationData
    End Function

    Private Sub uiAddLogic_Click(sender As Object, e As EventArgs) Handles uiAddLogic.Click
        SaveLogic()

    End Sub

    ''' <summary>
    ''' Updates component text strings to the currently selected language
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ml_UpdateControls()
        ' This function is called by the MlRuntime in the event of a language change so make sure that we remember to enter in code for all objects which need to be updated.

        ' Update form text
        Me.Text = ml_string(1, TITLE)
        ' Toolbar text
        bExit.Caption = ml_string(9, "Exit")
        bOpen.Caption = ml_string(2, "Open")
        bPrint.Caption = ml_string(6, "Print")
        bSave.Caption = ml_string(4, "Save")
        bSaveAs.Caption = ml_string(5, "Save As...")
        ' Status Bar
        StatusMessage.Text = ml_string(12, "This is the Status Bar...")
        StatusMessage.ToolTipText = ml_string(11, "DECS Logic Status")
        ' Buttons
        uiAddLogic.Text = ml_string(14, "Add Logic")
        uiClearSource.Text = ml_string(13, "Remove Source")

        ' Bar Controls
        bbFile.Caption = ml_string(173, "File")
        bbOpenFile.Caption = ml_string(2, "Open")
        bbSaveFile.Caption = ml_string(4, "Save")
        bbPrintFile.Caption = ml_string(6, "Print")
        bbRemoveLogic.Caption = ml_string(179, "Remove all Logic")
        bbViewLogic.Caption = ml_string(182, "View Logic")

    End Sub

    Private Sub BarButtonItem5_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)

    End Sub

    Private Sub bbOpenFile_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbOpenFile.ItemClick
        OpenFile()
    End Sub

    Private Sub bbSaveFile_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbSaveFile.ItemClick
        SaveFile()
    End Sub

    Private Sub bbPrintFile_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbPrintFile.ItemClick
        AppUtils.PLCPrinting.PrintPreviewLogic(Me)
    End Sub

    Private Sub bbRemoveLogic_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbRemoveLogic.ItemClick
        ClearAllLogic()
    End Sub

    Private Sub bbViewLogic_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbViewLogic.ItemClick
        ' The viewer is refreshed before it is made visible, so it opens on current data.
        AppUtils.UpdateLogicViewer()
        AppUtils.PLCPrinting.Viewer.Visible = True

    End Sub

    Private Sub bOpen_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bOpen.ItemClick
        OpenFile()
    End Sub

    Private Sub bSave_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bSave.ItemClick
        SaveFile()
    End Sub

    Private Sub bSaveAs_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bSaveAs.ItemClick
        SaveFile(True)
    End Sub

    Private Sub bPrintPreview_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bPrint.ItemClick
        AppUtils.PLCPrinting.PrintPreviewLogic(Me)
    End Sub

    Private Sub bbViewLogic_ItemClick_1(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbViewLogic.ItemClick

    End Sub

    Private Sub bExit_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bExit.ItemClick
        Me.Close()
    End Sub

    Private Sub frmPLC_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' ml_UpdateControls does not touch these tips, so they take the language in use when the
        ' form is shown.
        bbOpenFile.SuperTip.Items.Clear()
        bbOpenFile.SuperTip.Items.Add(ml_string(174, "Open Logic From File"))
        bbSaveFile.SuperTip.Items.Clear()
        bbSaveFile.SuperTip.Items.Add(ml_string(175, "Save Logic To File"))
        bbPrintFile.SuperTip.Items.Clear()
        bbPrintFile.SuperTip.Items.Add(ml_string(176, "Print Logic Scheme"))
        bbRemoveLogic.SuperTip.Items.Clear()
        bbRemoveLogic.SuperTip.Items.Add(ml_string(180, "Delete Logic Scheme / Start New File"))
        bbViewLogic.SuperTip.Items.Clear()
        bbViewLogic.SuperTip.Items.Add(ml_string(183, "View Logic Scheme"))
    End Sub


#End Region

End Class

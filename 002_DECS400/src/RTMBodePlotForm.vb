' Shows measured frequency-response results as magnitude and phase Bode curves, and overlays a red
' curve computed from eight time constants typed into text boxes. The owner passes the results in
' through TestResults before loading the form. PlotData, the save, print and calculation handlers
' all read that shared 1-based Collection, and opening a CSV file replaces its contents. On load
' the constants are restored from user settings and formatted, and both graphs get a logarithmic
' 0.1 to 10 Hz axis. Close saves the constants and raises FormClosing; Apply sends each constant,
' scaled by 1000, to the PSS settings table.
Option Explicit On

Imports DECS400.AppObjects
Imports DECS400.UserSettings
Imports DECSLibrary
Imports ZedGraph

Public Class RTMBodePlotForm

    ' Constants
    Private Const PSS_TABLE As String = "PSS"

    ' Member variables
    Private _testResults As Collection
    ''' <summary>
    ''' RestorePhaseConstants reads the persisted constants through this object on load, and
    ''' SavePhaseConstants writes the eight text box values back through it on Close.
    ''' </summary>
    Private _phaseTimeConstants As New UserSettings.PhaseTimeConstants

    ''' <summary>
    ''' Raised by the Close button after the constants are saved; the form neither closes nor hides
    ''' itself, so the handler decides what happens next.
    ''' </summary>
    Public Event FormClosing()

    ''' <summary>
    ''' Subscribes to the language-change event so captions are refreshed through ml_UpdateControls;
    ''' the matching RemoveHandler runs on Disposed.
    ''' </summary>
    Public Sub New()

        ' This call is required by Windows Forms Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

    End Sub

    Private Sub RTMBodePlotForm_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Detaching here keeps the language event from calling into a disposed form.
        RemoveHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
    End Sub

    ''' <summary>
    ''' Must be set before the form loads, because PlotData, the save and open handlers and the
    ''' phase calculation all read Count on it; the form keeps the caller's Collection, so Clear and
    ''' Add in uiOpen change the caller's results too.
    ''' </summary>
    Public WriteOnly Property TestResults() As Collection
        Set(ByVal Value As Collection)
            _testResults = Value
        End Set
    End Property

    ' override ControlBox
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Alt+F4 and Shift+Alt+F4 are reported as handled, so the keyboard cannot close the form
        ' past uiClose, which saves the constants.
        If keyData = (Keys.Alt Or Keys.F4) Or keyData = (Keys.Shift Or Keys.Alt Or Keys.F4) Then
            Return True
        Else
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If
    End Function

    Private Sub RTMBodePlotForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Order matters: the text boxes must hold the restored constants before InitializeGraphs
        ' reformats each one as a number, so "0.5" becomes "0.500".
        RestorePhaseConstants()
        InitControls()
        InitializeGraphs()
    End Sub

    Private Sub InitControls()

        AppUtils.Control.InitControlEventHandlers(uiT1Phase)
        AppUtils.Control.InitControlEventHandlers(uiT2Phase)
        AppUtils.Control.InitControlEventHandlers(uiT3Phase)
        AppUtils.Control.InitControlEventHandlers(uiT4Phase)
        AppUtils.Control.InitControlEventHandlers(uiT5Phase)
        AppUtils.Control.InitControlEventHandlers(uiT6Phase)
        AppUtils.Control.InitControlEventHandlers(uiT7Phase)
        AppUtils.Control.InitControlEventHandlers(uiT8Phase)
    End Sub

    ''' <summary>
    ''' Saving comes before the event, so the owner finds the constants already stored when it
    ''' reacts.
    ''' </summary>
    Private Sub uiClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiClose.Click
        SavePhaseConstants()
        RaiseEvent FormClosing()
    End Sub

    Private Sub uiPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiPrint.Click


        Dim printer As New AppPrinting
        Dim img As CustomImage
        ' Holds the rendered graph images with their captions for the print preview.
        Dim imageFilenames(2) As CustomImage
        Dim imageIndex As Integer = 0
        ' One temp file is reused for both graphs: each bitmap is written, read back into a
        ' CustomImage through a stream, and the file is deleted before the next graph.
        Dim tmpFilename As String = System.IO.Path.GetTempFileName
        Dim gp As GraphPane
        Dim rect As RectangleF

        ' Each exported image is drawn at 700 by 400 from a cloned pane, so setting the border,
        ' BaseDimension and Rect never alters the graphs on screen.
        rect.Height = 400
        rect.Width = 700

        gp = uiMagnitudeGraph.GraphPane.Clone
        gp.Border.IsVisible = False
        img = New CustomImage
        gp.BaseDimension = 3.0
        gp.Rect = rect
        gp.GetImage.Save(tmpFilename, System.Drawing.Imaging.ImageFormat.Bmp) 'tmp will be .bmp
        Dim FS As New System.IO.FileStream(tmpFilename, System.IO.FileMode.Open)
        img.Image = System.Drawing.Image.FromStream(FS)
        img.Description = ml_string(1640, "Magnitude (dB)")
        imageFilenames(imageIndex) = img

        imageIndex += 1
        ' The stream is closed before Kill; an open handle on the temp file would block its
        ' deletion.
        FS.Close()
        Kill(tmpFilename)

        gp = uiPhaseGraph.GraphPane.Clone
        gp.Border.IsVisible = False
        img = New CustomImage
        gp.BaseDimension = 3.0
        gp.Rect = rect
        gp.GetImage.Save(tmpFilename, System.Drawing.Imaging.ImageFormat.Bmp) 'tmp will be .bmp
        FS = New System.IO.FileStream(tmpFilename, System.IO.FileMode.Open)
        img.Image = System.Drawing.Image.FromStream(FS)
        img.Description = ml_string(1641, "Phase (Degrees)")
        imageFilenames(imageIndex) = img

        imageIndex += 1
        FS.Close()
        Kill(tmpFilename)
        img = Nothing

        ' Both this form and its owner stay hidden while the preview is up, which requires Owner
        ' to be set.
        Me.Hide()
        Me.Owner.Hide()

        Dim header As String = ml_string(1642, " Analysis (Real-Time Monitor) Bode Plot Printout ")
        Dim title As String = ml_string(1643, " Analysis (Real-Time Monitor) Bode Plot Print Preview ")
        printer.PrintPreviewForImages(Me.Owner, imageFilenames, header, title)

        Me.Show()
        Me.Owner.Show()
        ' The owner is sent back after both reappear, so this form stays in front of it.
        Me.Owner.SendToBack()
        imageFilenames = Nothing
    End Sub

    ''' <summary>
    ''' Asks which of the three outputs to write, then shows a separate save dialog for each checked
    ''' option; cancelling one dialog skips only that output.
    ''' </summary>
    Private Sub uiSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiSave.Click
        Dim dlg As New RTMBodeSaveOptionsForm
        Dim filename As String
        Dim gp As GraphPane
        Dim rect As RectangleF

        rect.Height = 400
        rect.Width = 700

        ' ShowDialog returns when the options form hides itself, so its checkbox states can still
        ' be read here; the form is closed at the end.
        dlg.ShowDialog(Me)
        If dlg.SaveMagnitudeImage Then
            Dim d As New SaveFileDialog
            d.Filter = "GIF (*.gif)|*.gif"
            d.FilterIndex = 1
            d.RestoreDirectory = True
            d.Title = ml_string(1644, "Save Magnitude Graph File As...")
            If d.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim fi As New System.IO.FileInfo(d.FileName)
                ' The extension is compared case-insensitively, and any other extension gets .gif
                ' appended, so "plot.png" is saved as "plot.png.gif".
                If fi.Extension.ToUpper <> ".GIF" Then
                    filename = d.FileName & ".gif"
                Else
                    filename = d.FileName
                End If
                gp = uiMagnitudeGraph.GraphPane.Clone
                gp.Border.IsVisible = False
                gp.BaseDimension = 3.0
                gp.Rect = rect
                gp.GetImage.Save(filename, System.Drawing.Imaging.ImageFormat.Gif)
            End If
        End If

        If dlg.SavePhaseImage Then
            Dim d As New SaveFileDialog
            d.Filter = "GIF (*.gif)|*.gif"
            d.FilterIndex = 1
            d.RestoreDirectory = True
            d.Title = ml_string(1645, "Save Phase Graph File As...")
            If d.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim fi As New System.IO.FileInfo(d.FileName)
                If fi.Extension.ToUpper <> ".GIF" Then
                    filename = d.FileName & ".gif"
                Else
                    filename = d.FileName
                End If
                gp = uiPhaseGraph.GraphPane.Clone
                gp.Border.IsVisible = False
                gp.BaseDimension = 3.0
                gp.Rect = rect
                gp.GetImage.Save(filename, System.Drawing.Imaging.ImageFormat.Gif)
            End If
        End If

        If dlg.SaveData Then
            Dim D As New SaveFileDialog
            D.Filter = "CSV (Comma delimited) (*.csv)|*.csv"
            D.FilterIndex = 1
            D.RestoreDirectory = True
            D.Title = ml_string(1646, "Save Graph Data File As...")
            If D.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim i As Long
                Dim fi As New System.IO.FileInfo(D.FileName)
                If fi.Extension.ToUpper <> ".CSV" Then
                    filename = D.FileName & ".csv"
                Else
                    filename = D.FileName
                End If
                ' Any existing file is deleted first, so the export replaces it rather than adding
                ' to it.
                If System.IO.File.Exists(filename) Then
                    System.IO.File.Delete(filename)
                End If
                Dim fs As System.IO.StreamWriter = System.IO.File.CreateText(filename)
                Dim quote As String = String.Empty
                ' Values are quoted only when the current culture's decimal separator is not a
                ' period, as they then hold commas. The loader reads both forms.
                If (0.5).ToString("0.0").IndexOf(".") = -1 Then
                    quote = Chr(34)
                End If
                ' The header row uses localized column names; uiOpen reads the first line only to
                ' skip it, so it accepts any header.
                fs.WriteLine(ml_string(1648, "TestFrequency") & "," & _
                           ml_string(1649, "Magnitude") & "," & _
                           ml_string(1650, "Phase"))
                ' _testResults is a 1-based Collection, so the loop runs from 1 to Count; each row
                ' is written as frequency, magnitude and phase, the order uiOpen reads them back
                ' in.
                For i = 1 To _testResults.Count
                    Dim item As RTMForm.FRTestResultType = CType(_testResults(i), RTMForm.FRTestResultType)
                    fs.WriteLine(quote & item.TestFrequency & quote & "," & _
                                 quote & item.Magnitude & quote & "," & _
                                 quote & item.Phase & quote)
                Next
                fs.Flush()
                fs.Close()
                System.IO.File.SetLastWriteTime(filename, Date.Now)
                System.IO.File.SetLastAccessTime(filename, Date.Now)
            End If
        End If

        ' Closing releases the options form, which its OK button only hid.
        dlg.Close()
        dlg = Nothing
    End Sub

    ''' <summary>
    ''' Loads results from a CSV with frequency, magnitude and phase columns, such as one written by
    ''' uiSave, replaces the shared results and replots them.
    ''' </summary>
    Private Sub uiOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiOpen.Click

        Dim f As New OpenFileDialog
        Dim rslt As DialogResult
        Dim filename As String
        Dim fields() As String

        f.Title = "Open FR Results"
        f.InitialDirectory = "C:\My Documents\"
        f.Filter = "CSV files|*.csv"
        rslt = f.ShowDialog

        If rslt = Windows.Forms.DialogResult.Cancel Then Exit Sub

        If Not System.IO.File.Exists(f.FileName) Then Exit Sub

        Dim s As New System.IO.StreamReader(f.FileName)
        ' The first line is the header and is read only so it can be skipped.
        fields = s.ReadLine().Split(",".ToCharArray)
        filename = s.ReadToEnd
        s.Close()
        ' The lines are split at their line feeds with any carriage returns dropped, so a file
        ' written with either line end (WriteLine gives CrLf on Windows, Lf under Mono) is read.
        ' The last element holds whatever follows the final line end, and the loop skips it by
        ' stopping at Length - 2.
        Dim lines() As String = filename.Replace(vbCr, "").Split(vbLf)
        Dim i As Integer
        Dim item() As String
        Dim FR As RTMForm.FRTestResultType

        ' The rows are read before the existing results are cleared, so a malformed row leaves
        ' the results and the graph as they were.
        Dim rows As New List(Of RTMForm.FRTestResultType)
        Try
            For i = 0 To lines.Length - 2
                ' A quoted value keeps its commas (the decimal commas of some cultures).
                Using parser As New Microsoft.VisualBasic.FileIO.TextFieldParser(New System.IO.StringReader(lines(i)))
                    parser.SetDelimiters(",")
                    item = parser.ReadFields()
                End Using
                ' Quote characters left in a field are removed. The values are stored as text and
                ' converted only when they are plotted or compared.
                FR.TestFrequency = item(0).Replace("""", "")
                FR.Magnitude = item(1).Trim(Chr(34))
                FR.Phase = item(2).Trim(Chr(34))
                ' if phase is positive, subtract 360 to get equivalent negative angle
                ' SSX needs the negative angle, firmware needs positive angle
                If CDbl(FR.Phase) > 0.0 Then
                    FR.Phase = CStr(CDbl(FR.Phase) - 360.0#)
                End If
                rows.Add(FR)
            Next
        Catch ex As Exception
            ' The error is shown and the method returns before Clear, so the current results and
            ' graph are left as they were.
            MessageBox.Show(ex.Message, ml_string(1669, "Graph File Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        _testResults.Clear()
        For Each FR In rows
            _testResults.Add(FR)
        Next

        PlotData()

    End Sub

    ''' <summary>
    ''' Replots the measured results as one blue curve per graph, replacing every curve on both
    ''' panes, including any red calculated curve.
    ''' </summary>
    Public Sub PlotData()

        Dim item As RTMForm.FRTestResultType
        Dim magPts As New PointPairList
        Dim phasePts As New PointPairList
        Dim i As Integer

        ' An empty collection leaves both graphs as they are.
        If _testResults.Count > 0 Then

            Try
                ' Points are built before the curve lists are cleared, so a value CSng cannot
                ' convert falls into the empty Catch and the previous curves stay on screen.
                For i = 1 To _testResults.Count
                    item = CType(_testResults(i), RTMForm.FRTestResultType)
                    magPts.Add(CSng(item.TestFrequency), CSng(item.Magnitude))
                    phasePts.Add(CSng(item.TestFrequency), CSng(item.Phase))

                Next

                uiMagnitudeGraph.GraphPane.CurveList.Clear()
                uiPhaseGraph.GraphPane.CurveList.Clear()

                ' The measured curve is the first one added and so sits at index 0;
                ' btnPhaseCalculation relies on this when it removes only the curve at index 1.
                uiMagnitudeGraph.GraphPane.AddCurve("", magPts, Color.Blue, SymbolType.Circle)
                uiPhaseGraph.GraphPane.AddCurve("", phasePts, Color.Blue, SymbolType.Circle)

                ' AxisChange recomputes the axis ranges for the new points before Refresh redraws.
                uiMagnitudeGraph.AxisChange()
                uiPhaseGraph.AxisChange()
                uiMagnitudeGraph.Refresh()
                uiPhaseGraph.Refresh()

            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Both panes get a logarithmic X axis from 0.1 to 10 Hz with major grids; turning MaxAuto off
    ''' keeps the maximum at 10 when AxisChange later rescales for plotted data.
    ''' </summary>
    Private Sub InitializeGraphs()

        Dim gpPhase As GraphPane = uiPhaseGraph.GraphPane
        Dim gpMag As GraphPane = uiMagnitudeGraph.GraphPane

        ' general parameters
        gpPhase.TitleGap = 10.0F
        gpMag.TitleGap = 10.0F
        gpMag.IsFontsScaled = False

        ' adjust graph settings
        gpMag.XAxis.Title.FontSpec.Size = 12
        gpMag.YAxis.Title.FontSpec.Size = 12
        gpMag.XAxis.Title.FontSpec.Size = 12
        gpMag.XAxis.Title.FontSpec.IsBold = False
        gpMag.XAxis.Type = AxisType.Log
        gpMag.XAxis.Scale.Min = 0.1
        gpMag.XAxis.Scale.Max = 10.0#
        gpMag.YAxis.Title.FontSpec.Size = 12
        gpMag.YAxis.Title.FontSpec.IsBold = False
        gpPhase.IsFontsScaled = False
        gpPhase.XAxis.Scale.FontSpec.Size = 12
        gpPhase.YAxis.Scale.FontSpec.Size = 12
        gpPhase.XAxis.Title.FontSpec.Size = 12
        gpPhase.XAxis.Title.FontSpec.IsBold = False
        gpPhase.XAxis.Type = AxisType.Log
        gpPhase.XAxis.Scale.Min = 0.1
        gpPhase.XAxis.Scale.Max = 10.0#
        gpPhase.YAxis.Title.FontSpec.Size = 12
        gpPhase.YAxis.Title.FontSpec.IsBold = False

        gpMag.Title.IsVisible = False
        gpMag.XAxis.Title.Text = ml_string(2155, "Test Frequency (Hz)")
        gpMag.YAxis.Title.Text = ml_string(635, "Magnitude (dB)")
        gpMag.XAxis.MajorGrid.IsVisible = True
        gpMag.YAxis.MajorGrid.IsVisible = True

        gpPhase.Title.Text = ""
        gpPhase.XAxis.Title.Text = ml_string(2155, "Test Frequency (Hz)")
        gpPhase.YAxis.Title.Text = ml_string(634, "Phase (Degrees)")
        gpPhase.XAxis.MajorGrid.IsVisible = True
        gpPhase.YAxis.MajorGrid.IsVisible = True

        gpMag.XAxis.Scale.MaxAuto = False
        gpPhase.XAxis.Scale.MaxAuto = False

        gpPhase.AxisChange()
        gpMag.AxisChange()

        ' Rewrites the constants to three decimals in the current culture; text that CSng cannot
        ' read throws out of the Load handler.
        Me.uiT1Phase.Text = CSng(Me.uiT1Phase.Text).ToString("0.000")
        Me.uiT2Phase.Text = CSng(Me.uiT2Phase.Text).ToString("0.000")
        Me.uiT3Phase.Text = CSng(Me.uiT3Phase.Text).ToString("0.000")
        Me.uiT4Phase.Text = CSng(Me.uiT4Phase.Text).ToString("0.000")
        Me.uiT5Phase.Text = CSng(Me.uiT5Phase.Text).ToString("0.000")
        Me.uiT6Phase.Text = CSng(Me.uiT6Phase.Text).ToString("0.000")
        Me.uiT7Phase.Text = CSng(Me.uiT7Phase.Text).ToString("0.000")
        Me.uiT8Phase.Text = CSng(Me.uiT8Phase.Text).ToString("0.000")

    End Sub

    ''' <summary>
    ''' Untagged boxes are skipped. After ValidateControl, an error on the focused control cancels
    ''' the focus change so the entry must be corrected; otherwise the helper's focused-control
    ''' record is cleared.
    ''' </summary>
    Public Sub MasterTextBox_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim tb As Windows.Forms.TextBox = CType(sender, TextBox)

        If tb.Tag.ToString = "" Then Exit Sub

        With AppUtils.Control

            ' Send the control to be validated
            AppUtils.Control.ValidateControl(sender, False)

            If .FocusedControl.ValidationError Then

                e.Cancel = True

            ElseIf .FocusedControl.ValidationError And .FocusedControl.Tag = tb.Tag.ToString Then

                ' No operation

            Else

                AppUtils.Control.ClearFocusedControlInfo()

            End If

        End With
    End Sub

    ''' <summary>
    ''' Enter triggers the same validation as leaving the box, without moving focus; any exception
    ''' is shown with its stack trace instead of being passed on.
    ''' </summary>
    Public Sub MasterTextBox_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try

            Dim tb As Windows.Forms.TextBox = CType(sender, TextBox)

            If tb.Tag.ToString = "" Then Exit Sub

            ' If Enter key, then have user's data validated
            If e.KeyCode = Keys.Enter Then
                AppUtils.Control.ValidateControl(sender, False)
            End If

        Catch excep As Exception
            MessageBox.Show(excep.StackTrace, excep.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the eight text boxes from saved settings. Only a UserSettingsException is caught, and
    ''' it is logged and replaced by fixed defaults; any other exception leaves the method.
    ''' </summary>
    Private Sub RestorePhaseConstants()

        Dim readError As Boolean = False
        Dim phaseConst As UserSettings.PhaseTimeConstants
        Dim i As Integer

        Try
            phaseConst = CType(_phaseTimeConstants.Restore, UserSettings.PhaseTimeConstants)
        Catch ex As vbUserSettings.UserSettingsException
            readError = True
            AppUtils.FileIO.UpdateLog(ex.Message, "")
            phaseConst = Nothing
        End Try

        If Not readError Then
            ' (0.5).ToString("0.0") gives "0.5" or "0,5" depending on the culture, so the
            ' character at index 1 is the decimal separator that replaces periods in the stored
            ' text.
            If (0.5).ToString("0.0").IndexOf(".") <> -1 Then
                For i = 0 To phaseConst.TimeConstants.Length - 1
                    phaseConst.TimeConstants(i) = phaseConst.TimeConstants(i).Replace(".", (0.5).ToString("0.0").Substring(1, 1))
                Next
            End If
            ' Each box is filled from the slot its Index value names, so the stored array needs
            ' all eight entries.
            uiT1Phase.Text = phaseConst.TimeConstants(PhaseTimeConstants.Index.One)
            uiT2Phase.Text = phaseConst.TimeConstants(PhaseTimeConstants.Index.Two)
            uiT3Phase.Text = phaseConst.TimeConstants(PhaseTimeConstants.Index.Three)
            uiT4Phase.Text = phaseConst.TimeConstants(PhaseTimeConstants.Index.Four)
            uiT5Phase.Text = phaseConst.TimeConstants(PhaseTimeConstants.Index.Five)
            uiT6Phase.Text = phaseConst.TimeConstants(PhaseTimeConstants.Index.Six)
            uiT7Phase.Text = phaseConst.TimeConstants(PhaseTimeConstants.Index.Seven)
            uiT8Phase.Text = phaseConst.TimeConstants(PhaseTimeConstants.Index.Eight)
        End If

        ' These defaults are formatted to three decimals afterwards by InitializeGraphs.
        If readError Then
            uiT1Phase.Text = "0.5"
            uiT2Phase.Text = "0.01"
            uiT3Phase.Text = "0.2"
            uiT4Phase.Text = "0.01"
            uiT5Phase.Text = "0.01"
            uiT6Phase.Text = "0.01"
            uiT7Phase.Text = "0.01"
            uiT8Phase.Text = "0.01"
        End If
    End Sub

    ''' <summary>
    ''' Plots the response computed from the eight constants as a red curve. When results exist it
    ''' is evaluated at each measured frequency beside the blue curve; otherwise it is evaluated at
    ''' the thirteen frequencies in CrossOverValues and shown alone.
    ''' </summary>
    Private Sub btnPhaseCalculation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPhaseCalculation.Click

        ' The numeric literals become strings here and are converted back with CSng and CDbl; all
        ' thirteen lie within the 0.1 to 10 Hz axis.
        Dim CrossOverValues() As String = New String(12) {10, 5, 3.33, 2.5, 2, 1.67, 1.25, 1, 0.77, 0.67, 0.5, 0.2, 0.1}
        Dim pointMag As New PointPairList
        Dim pointPhase As New PointPairList
        ' Reused for every frequency, because DoPhaseCalculation overwrites its Magnitude and
        ' Phase through ByRef each time.
        Dim PhaseValue As RTMForm.FRTestResultType = Nothing
        Dim i As Integer

        If Me._testResults.Count > 0 Then

            ' A constant or frequency that cannot be converted throws inside the loop, and the
            ' empty Catch then leaves both graphs unchanged, since no curve is removed until all
            ' points are built.
            Try
                For i = 1 To _testResults.Count
                    DoPhaseCalculation(PhaseValue, CStr(_testResults.Item(i).TestFrequency))
                    pointMag.Add(CSng(_testResults(i).TestFrequency), CSng(PhaseValue.Magnitude))
                    pointPhase.Add(CSng(_testResults(i).TestFrequency), CSng(PhaseValue.Phase))
                Next

                ' Index 0 holds the measured curve from PlotData, so only an earlier calculated
                ' curve at index 1 is removed before the new one is added.
                If uiMagnitudeGraph.GraphPane.CurveList.Count >= 2 Then
                    uiMagnitudeGraph.GraphPane.CurveList.Remove(uiMagnitudeGraph.GraphPane.CurveList.Item(1))
                End If

                If uiPhaseGraph.GraphPane.CurveList.Count >= 2 Then
                    uiPhaseGraph.GraphPane.CurveList.Remove(uiPhaseGraph.GraphPane.CurveList.Item(1))
                End If

                uiMagnitudeGraph.GraphPane.AddCurve("", pointMag, Color.Red, SymbolType.Circle)
                uiPhaseGraph.GraphPane.AddCurve("", pointPhase, Color.Red, SymbolType.Circle)

                uiMagnitudeGraph.AxisChange()
                uiPhaseGraph.AxisChange()

                uiMagnitudeGraph.Refresh()
                uiPhaseGraph.Refresh()

            Catch ex As Exception
            End Try

        Else

            ' Without results the red curve stands alone; the curve at index 0 is removed first,
            ' so repeated clicks replace it instead of stacking curves.
            For i = 0 To CrossOverValues.Length - 1
                DoPhaseCalculation(PhaseValue, CrossOverValues(i))
                pointMag.Add(CSng(CrossOverValues(i)), CSng(PhaseValue.Magnitude))
                pointPhase.Add(CSng(CrossOverValues(i)), CSng(PhaseValue.Phase))
            Next

            If uiMagnitudeGraph.GraphPane.CurveList.Count >= 1 Then
                uiMagnitudeGraph.GraphPane.CurveList.Remove(uiMagnitudeGraph.GraphPane.CurveList.Item(0))
            End If

            If uiPhaseGraph.GraphPane.CurveList.Count >= 1 Then
                uiPhaseGraph.GraphPane.CurveList.Remove(uiPhaseGraph.GraphPane.CurveList.Item(0))
            End If

            uiMagnitudeGraph.GraphPane.AddCurve("", pointMag, Color.Red, SymbolType.Circle)
            uiPhaseGraph.GraphPane.AddCurve("", pointPhase, Color.Red, SymbolType.Circle)

            uiMagnitudeGraph.AxisChange()
            uiPhaseGraph.AxisChange()

            uiMagnitudeGraph.Refresh()
            uiPhaseGraph.Refresh()
        End If

    End Sub


    ''' <summary>
    ''' Computes the combined response of four stages, each a numerator and denominator pair of
    ''' constants in text-box order (T1/T2, T3/T4, T5/T6, T7/T8). Each stage gives
    ''' 20·log10(√(Tn²ω²+1)/√(Td²ω²+1)) dB and atan(Tn·ω) − atan(Td·ω) radians, and the four stage
    ''' results are summed.
    ''' </summary>
    Private Sub DoPhaseCalculation(ByRef phaseResult As RTMForm.FRTestResultType, ByVal freq As String)

        Dim MagTotalWithoutGain As Double
        Dim MagTotalWithGain As Double
        Dim PhaseLimitWithoutGain As Double
        Dim PhaseLimitWithGain As Double

        Dim t1InString As String = uiT1Phase.Text
        Dim t2InString As String = uiT2Phase.Text
        Dim t3InString As String = uiT3Phase.Text
        Dim t4InString As String = uiT4Phase.Text
        Dim t5InString As String = uiT5Phase.Text
        Dim t6InString As String = uiT6Phase.Text
        Dim t7InString As String = uiT7Phase.Text
        Dim t8InString As String = uiT8Phase.Text

        Dim FreqValue As String

        Dim t1 As Double
        Dim t2 As Double
        Dim t3 As Double
        Dim t4 As Double
        Dim w As Double

        FreqValue = freq
        ' Angular frequency in rad/s: at 1 Hz, w = 2π ≈ 6.283.
        w = 2 * Math.PI * CDbl(FreqValue)

        ' calculating the total magnitude
        t1 = Math.Sqrt(CDbl(t1InString) * CDbl(t1InString) * w * w + 1) / Math.Sqrt(CDbl(t2InString) * CDbl(t2InString) * w * w + 1)
        ' Worked example at 1 Hz with T1 = 0.5 and T2 = 0.01: √(9.87+1)/√(0.0039+1) ≈ 3.297/1.002
        ' ≈ 3.29, about 10.3 dB.
        t1 = 20 * Math.Log10(t1)

        ' calculating the total phase
        PhaseLimitWithoutGain = Math.Atan(CDbl(t1InString) * w) - Math.Atan(CDbl(t2InString) * w)

        ' calculating the total magnitude
        t2 = Math.Sqrt(CDbl(t3InString) * CDbl(t3InString) * w * w + 1) / Math.Sqrt(CDbl(t4InString) * CDbl(t4InString) * w * w + 1)
        t2 = 20 * Math.Log10(t2)

        ' calculating the total phase
        PhaseLimitWithGain = Math.Atan(CDbl(t3InString) * w) - Math.Atan(CDbl(t4InString) * w)

        ' calculating the total magnitude
        t3 = Math.Sqrt(CDbl(t5InString) * CDbl(t5InString) * w * w + 1) / Math.Sqrt(CDbl(t6InString) * CDbl(t6InString) * w * w + 1)
        t3 = 20 * Math.Log10(t3)

        ' calculating the total phase
        MagTotalWithoutGain = Math.Atan(CDbl(t5InString) * w) - Math.Atan(CDbl(t6InString) * w)

        ' calculating the total magnitude
        t4 = Math.Sqrt(CDbl(t7InString) * CDbl(t7InString) * w * w + 1) / Math.Sqrt(CDbl(t8InString) * CDbl(t8InString) * w * w + 1)
        t4 = 20 * Math.Log10(t4)

        ' calculating the total phase
        MagTotalWithGain = Math.Atan(CDbl(t7InString) * w) - Math.Atan(CDbl(t8InString) * w)

        ' Storing values of Bode Phase (Output) in the result to be displayed in the graph
        phaseResult.Magnitude = (t1 + t2 + t3 + t4).ToString
        ' The summed radians are converted to degrees and negated, so a net 1.2 rad (68.8 degrees)
        ' is plotted as about -68.8.
        phaseResult.Phase = (-(PhaseLimitWithoutGain + PhaseLimitWithGain + MagTotalWithoutGain + MagTotalWithGain) * 360 / (2 * Math.PI)).ToString

    End Sub

    ''' <summary>
    ''' Sends the eight constants to PSS settings "55" through "62" in text-box order, then
    ''' refreshes the PSS screen so it shows them.
    ''' </summary>
    Private Sub uiApplyPhase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiApplyPhase.Click

        SendUpdatedValueToUnit("55", CStr(uiT1Phase.Text))
        SendUpdatedValueToUnit("56", CStr(uiT2Phase.Text))
        SendUpdatedValueToUnit("57", CStr(uiT3Phase.Text))
        SendUpdatedValueToUnit("58", CStr(uiT4Phase.Text))
        SendUpdatedValueToUnit("59", CStr(uiT5Phase.Text))
        SendUpdatedValueToUnit("60", CStr(uiT6Phase.Text))
        SendUpdatedValueToUnit("61", CStr(uiT7Phase.Text))
        SendUpdatedValueToUnit("62", CStr(uiT8Phase.Text))

        AppUtils.RefreshScreen(Screens.Index.PSS)

    End Sub

    Private Sub SendUpdatedValueToUnit(ByVal index As String, ByVal value As String)

        ' SendUpdatedValueToUnit sends one value to the unit
        ' Validate the value
        ' 0 to 6 msec
        If CDbl(value) <= 6 And CDbl(value) > 0 Then
            ' An accepted value is scaled by 1000, so "0.5" becomes 500; values out of range,
            ' including 0, are skipped without a message.
            AppUtils.AppSettingsUtils.SetCurrent(PSS_TABLE, index, CDbl(value) * 1000)
            ' The local current setting is updated in any case; the unit receives the change only
            ' while connected.
            If AppUtils.Comm.IsConnected Then
                AppUtils.Comm.EditSetting(PSS_TABLE, index, "", CStr(CDbl(value) * 1000), True, False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies the eight text box strings unchanged into the settings object and persists them;
    ''' RestorePhaseConstants reads them back on the next load.
    ''' </summary>
    Private Sub SavePhaseConstants()
        Dim definedPhaseConst() As String = {uiT1Phase.Text, uiT2Phase.Text, uiT3Phase.Text, uiT4Phase.Text, _
                                             uiT5Phase.Text, uiT6Phase.Text, uiT7Phase.Text, uiT8Phase.Text}
        _phaseTimeConstants.TimeConstants = definedPhaseConst
        _phaseTimeConstants.Save()

    End Sub

    ''' <summary>
    ''' Exports the constants as a title line followed by one value per line from T1 to T8, quoted
    ''' when the culture's decimal separator is not a period; uiOpenPhase reads this layout back.
    ''' </summary>
    Private Sub uiSavePhase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiSavePhase.Click

        Dim d As New SaveFileDialog
        Dim filename As String


        d.Filter = "CSV (Comma delimited) (*.csv)|*.csv"
        d.FilterIndex = 1
        d.RestoreDirectory = True
        d.Title = ml_string(1646, "Save Graph Data File As...")

        If d.ShowDialog = Windows.Forms.DialogResult.OK Then

            Dim fi As New System.IO.FileInfo(d.FileName)
            If fi.Extension.ToUpper <> ".CSV" Then
                filename = d.FileName & ".csv"
            Else
                filename = d.FileName
            End If

            If System.IO.File.Exists(filename) Then
                System.IO.File.Delete(filename)
            End If

            Dim fs As System.IO.StreamWriter = System.IO.File.CreateText(filename)
            Dim quote As String = String.Empty
            If (0.5).ToString("0.0").IndexOf(".") = -1 Then
                quote = Chr(34)
            End If
            fs.WriteLine(ml_string(3479, "Phase Time Constants"))

            fs.WriteLine(quote & uiT1Phase.Text & quote)
            fs.WriteLine(quote & uiT2Phase.Text & quote)
            fs.WriteLine(quote & uiT3Phase.Text & quote)
            fs.WriteLine(quote & uiT4Phase.Text & quote)
            fs.WriteLine(quote & uiT5Phase.Text & quote)
            fs.WriteLine(quote & uiT6Phase.Text & quote)
            fs.WriteLine(quote & uiT7Phase.Text & quote)
            fs.WriteLine(quote & uiT8Phase.Text & quote)

            fs.Flush()
            fs.Close()
            System.IO.File.SetLastWriteTime(filename, Date.Now)
            System.IO.File.SetLastAccessTime(filename, Date.Now)

        End If

    End Sub

    ''' <summary>
    ''' Loads constants written by uiSavePhase; if the first line lacks the English text "Phase Time
    ''' Constants", the file is closed and nothing changes.
    ''' </summary>
    Private Sub uiOpenPhase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiOpenPhase.Click

        Dim f As New OpenFileDialog
        Dim rslt As DialogResult
        Dim filename As String
        Dim fields As String

        f.Title = ml_string(3480, "Open Phase Time Constants")
        f.InitialDirectory = "C:\My Documents\"
        f.Filter = "CSV files|*.csv"
        rslt = f.ShowDialog

        If rslt = Windows.Forms.DialogResult.Cancel Then Exit Sub

        If Not System.IO.File.Exists(f.FileName) Then Exit Sub

        Dim s As New System.IO.StreamReader(f.FileName)
        fields = s.ReadLine()

        If Not fields.Contains("Phase Time Constants") Then
            s.Close()
            Exit Sub
        End If

        filename = s.ReadToEnd
        s.Close()
        ' Same line split as the results file. At least eight lines must follow the header or
        ' indexing throws. Values are taken as they are, without reformatting or validation.
        Dim lines() As String = filename.Replace(vbCr, "").Split(vbLf)

        uiT1Phase.Text = lines(0).Replace("""", "")
        uiT2Phase.Text = lines(1).Replace("""", "")
        uiT3Phase.Text = lines(2).Replace("""", "")
        uiT4Phase.Text = lines(3).Replace("""", "")
        uiT5Phase.Text = lines(4).Replace("""", "")
        uiT6Phase.Text = lines(5).Replace("""", "")
        uiT7Phase.Text = lines(6).Replace("""", "")
        uiT8Phase.Text = lines(7).Replace("""", "")

    End Sub

    ''' <summary>
    ''' Runs on each language change and refreshes the form title and three button captions.
    ''' </summary>
    Private Sub ml_UpdateControls()

        Me.Text = ml_string(611, "Analysis (Bode Plot)")
        uiClose.Text = ml_string(22, "Close")
        uiPrint.Text = ml_string(613, "Print")
        uiSave.Text = ml_string(612, "Save")

    End Sub

    ''' <summary>
    ''' Modal options dialog for uiSave with one checkbox per output; it has no control box, so the
    ''' OK button, which is also triggered by Enter through AcceptButton, dismisses it.
    ''' </summary>
    Private Class RTMBodeSaveOptionsForm
        Inherits System.Windows.Forms.Form

        Friend WithEvents uiOK As System.Windows.Forms.Button
        Friend WithEvents uiSaveData As System.Windows.Forms.CheckBox
        Friend WithEvents uiSaveMagnitudeImage As System.Windows.Forms.CheckBox
		Friend WithEvents uiSavePhaseImage As System.Windows.Forms.CheckBox
#Region " Windows Form Designer generated code "

        Public Sub New()
            MyBase.New()

            'This call is required by the Windows Form Designer.
            InitializeComponent()

            'Add any initialization after the InitializeComponent() call
        End Sub

        'Form overrides dispose to clean up the component list.
        Protected Overrides Overloads Sub Dispose(ByVal disposing As Boolean)
            ' The designer components are released only on a disposing call; the base class then
            ' frees the window.
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer

		'NOTE: The following procedure is required by the Windows Form Designer
		'It can be modified using the Windows Form Designer.  
		'Do not modify it using the code editor.
		<System.Diagnostics.DebuggerStepThrough()> _
		Private Sub InitializeComponent()
			Me.uiSaveMagnitudeImage = New System.Windows.Forms.CheckBox()
			Me.uiSaveData = New System.Windows.Forms.CheckBox()
			Me.uiOK = New System.Windows.Forms.Button()
			Me.uiSavePhaseImage = New System.Windows.Forms.CheckBox()
			Me.SuspendLayout()
			'
			'uiSaveMagnitudeImage
			'
			Me.uiSaveMagnitudeImage.Location = New System.Drawing.Point(16, 8)
			Me.uiSaveMagnitudeImage.Name = "uiSaveMagnitudeImage"
			Me.uiSaveMagnitudeImage.Size = New System.Drawing.Size(188, 28)
			Me.uiSaveMagnitudeImage.TabIndex = 0
			Me.uiSaveMagnitudeImage.Text = ml_string(1898, "Save Image of Magnitude Graph")
			'
			'uiSaveData
			'
			Me.uiSaveData.Location = New System.Drawing.Point(16, 64)
			Me.uiSaveData.Name = "uiSaveData"
			Me.uiSaveData.Size = New System.Drawing.Size(144, 28)
			Me.uiSaveData.TabIndex = 1
			Me.uiSaveData.Text = ml_string(1651, "Save Graph Data to File")
			'
			'uiOK
			'
			Me.uiOK.Location = New System.Drawing.Point(72, 100)
			Me.uiOK.Name = "uiOK"
			Me.uiOK.TabIndex = 3
			Me.uiOK.Text = ml_string(1, "OK")
			'
			'uiSavePhaseImage
			'
			Me.uiSavePhaseImage.Location = New System.Drawing.Point(16, 36)
			Me.uiSavePhaseImage.Name = "uiSavePhaseImage"
			Me.uiSavePhaseImage.Size = New System.Drawing.Size(188, 28)
			Me.uiSavePhaseImage.TabIndex = 4
			Me.uiSavePhaseImage.Text = ml_string(1652, "Save Image of Phase Graph")
			'
			'RTMBodeSaveOptionsForm
			'
			Me.AcceptButton = Me.uiOK
			Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
			Me.ClientSize = New System.Drawing.Size(218, 136)
			Me.ControlBox = False
			Me.Controls.Add(Me.uiSavePhaseImage)
			Me.Controls.Add(Me.uiOK)
			Me.Controls.Add(Me.uiSaveData)
			Me.Controls.Add(Me.uiSaveMagnitudeImage)
			Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
			Me.Name = "RTMBodeSaveOptions"
			Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
			Me.Text = ml_string(1653, "Bode Plot Save Options")
			Me.ResumeLayout(False)

		End Sub
		
#End Region

        ' override ControlBox
        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
            ' Alt+F4 and Shift+Alt+F4 are swallowed here as in the outer form.
            If keyData = (Keys.Alt Or Keys.F4) Or keyData = (Keys.Shift Or Keys.Alt Or Keys.F4) Then
                ProcessCmdKey = True
            End If
        End Function

        ''' <summary>
        ''' Read by uiSave after the dialog returns; checked means the results are written to CSV.
        ''' </summary>
        Public ReadOnly Property SaveData() As Boolean
            Get
                ' return state of chk box
                Return uiSaveData.Checked
            End Get
        End Property

        ''' <summary>
        ''' Checked means uiSave asks for a GIF path and saves the magnitude graph.
        ''' </summary>
        Public ReadOnly Property SaveMagnitudeImage() As Boolean
            Get
                ' return state of chk box
                Return uiSaveMagnitudeImage.Checked
            End Get
        End Property

        ''' <summary>
        ''' Checked means uiSave asks for a GIF path and saves the phase graph.
        ''' </summary>
        Public ReadOnly Property SavePhaseImage() As Boolean
            Get
                ' return state of chk box
                Return uiSavePhaseImage.Checked
            End Get
        End Property

        ''' <summary>
        ''' Hiding a form shown with ShowDialog ends the modal loop and returns control to uiSave,
        ''' while the checkbox states stay readable until it calls Close.
        ''' </summary>
        Private Sub uiOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiOK.Click
            Me.Hide()
        End Sub
    End Class

End Class

''' <summary>
''' Connects the limiter settings held in the shared settings tables to the limiter screen.
''' AppTakeoverOEL and AppUEL extend library limiter classes: they read their parameters from the
''' LMT table, keep dependent ranges consistent and draw the resulting curves into ZedGraph panes.
''' AppVoltsPerHertz keeps a high/low pair in the STP table ordered. Settings are stored as raw
''' numbers with a per-setting Scale, so display reads divide Current by Scale, while range and
''' clamp rules compare raw values. Each setter captures the prior scaled text before overwriting
''' Current, and passes it to EditSetting only while the communication link reports a connection.
''' </summary>
Public Class AppLimiter

#Region " Helper Methods "

    ''' <summary>
    ''' Force a refresh on the Limiter screen graphs.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub RefreshAllGraphs()

        ' Finds the limiter screen in the screen registry by its LIMITERS name and casts it to
        ' LimiterForm, so an entry holding a different form type throws here. Inside the block
        ' both groups are replotted, primary before secondary, first for the takeover OEL and then
        ' for the UEL.
        With CType(AppObjects.AppScreens.r(AppObjects.AppScreens.ScnName(Screens.Index.LIMITERS)), LimiterForm)

            .TakeoverOEL.PlotTakeoverOELData(DECSLibrary.Limiter.TakeoverOEL.Group.Primary)
            .TakeoverOEL.PlotTakeoverOELData(DECSLibrary.Limiter.TakeoverOEL.Group.Secondary)
            .UEL.PlotUELData(DECSLibrary.Limiter.UEL.Group.Primary)
            .UEL.PlotUELData(DECSLibrary.Limiter.UEL.Group.Secondary)

        End With

    End Sub

#End Region

#Region " Enumerations "

    Public Enum UelStyle
        SummingPoint
        Takeover
    End Enum

    Public Enum OelStyle
        SummingPoint
        Takeover
    End Enum

#End Region

#Region " AppTakeoverOEL class "

    ''' <summary>
    ''' Takeover OEL limiter bound to the LMT table. It reads Imax, Imin and time for an offline and
    ''' an online curve in each of a primary and a secondary group, and passes them to the base
    ''' class curve calculation. RefreshSeries draws the series, and each Imax is kept inside a band
    ''' derived from its Imin.
    ''' </summary>
    Public Class AppTakeoverOEL
        Inherits DECSLibrary.Limiter.TakeoverOEL

#Region " Class Data "

        ' ** Takeover OEL Member Variables **
        Public Const TABLE As String = "LMT"
        Public Const OFFLINE As String = "Offline"
        Public Const ONLINE As String = "Online"

        Public Event zoomevent As ZedGraph.ZedGraphControl.ZoomEventHandler
        ''' <summary>
        ''' Upper cap for every Max range set by the range methods below, for example a requested
        ''' Max of 1500000 becomes 1199900 while 2427 is kept.
        ''' </summary>
        Public Const MAX_OEL_HI As Integer = 1199900
        ''' <summary>
        ''' MAX_MOP / MIN_MOP = 2.5 / 1.03 ≈ 2.427 is the factor that turns an Imin into the highest
        ''' allowed Imax; an unscaled Imin of 1000 gives 1000 × 2.427 = 2427.18, stored as the
        ''' Integer 2427.
        ''' </summary>
        Public Const MAX_MOP As Single = 2.5
        Public Const MIN_MOP As Single = 1.03

        ' ** Takeover OEL // Auto-Property: Event Notification **
        Private _PLOTTING_DATA As String

        ''' <summary>
        ''' Raised with the group whose offline or online Imax was moved by
        ''' UpdateHighCurrentValueOffline or UpdateHighCurrentValueOnline, so handlers can reread
        ''' that group's values.
        ''' </summary>
        Public Event RefreshIMaxControls(ByVal group As DECSLibrary.Limiter.TakeoverOEL.Group)

        ' Takeover OEL // Plot Group 1 
        Private _DisplayOffline As Boolean
        ''' <summary>
        ''' Offline and online display flags for the primary group, with _DisplayOffline2 and
        ''' _DisplayOnline2 holding the same for the secondary group. GetOffline and GetOnline map a
        ''' group to one of these, and the pair selects the branch taken in PlotTakeoverOELData and
        ''' RefreshSeries.
        ''' </summary>
        Private _DisplayOnline As Boolean

        ' Display OElatioin // Plot Group 2 
        Private _DisplayOffline2 As Boolean
        Private _DisplayOnline2 As Boolean

        ' ** Takeover OEL // Enum **
        Public Enum Index
            ''' <summary>
            ''' Setting indices inside the LMT table. Group 1 uses one block and group 2 another,
            ''' each ordered Imax, Imin, time for offline and then for online. Every getter and
            ''' setter below picks its index from this enum by group.
            ''' </summary>
            IMAX_OFF_1 = 19
            IMIN_OFF_1 = 20
            ITIME_OFF_1 = 21
            IMAX_ON_1 = 22
            IMIN_ON_1 = 23
            ITIME_ON_1 = 24
            IMAX_OFF_2 = 229
            IMIN_OFF_2 = 230
            ITIME_OFF_2 = 231
            IMAX_ON_2 = 232
            IMIN_ON_2 = 233
            ITIME_ON_2 = 234
        End Enum

#End Region

#Region " Constructors "

        ''' <summary>
        ''' Default Constructor.
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()

            ' Initialize local members.
            _PLOTTING_DATA = MLString.ml_string(1924, "Updating Takeover OEL Curve (Please Wait...)")

        End Sub

        ''' <summary>
        ''' Construct an object based upon specified data.
        ''' </summary>
        ''' <param name="Offline">Flag specifying whether to display offline curve.</param>
        ''' <param name="Online">Flag specifying whether to display online curve.</param>
        ''' <param name="Offline2">Flag specifying whether to display secondary offline curve.</param>
        ''' <param name="Online2">Flag specifying whether to display secondary online curve.</param>
        ''' <remarks></remarks>
        Public Sub New(ByVal Offline As Boolean, ByVal Online As Boolean,
                       ByVal Offline2 As Boolean, ByVal Online2 As Boolean)

            ' Initialize local members.
            _PLOTTING_DATA = MLString.ml_string(1924, "Updating Takeover OEL Curve (Please Wait...)")
            ' The four flags come straight from the arguments. The parameterless constructor
            ' leaves them all False, which sends PlotTakeoverOELData down its ClearAll branch
            ' until a Display property is set.
            _DisplayOffline = Offline
            _DisplayOnline = Online
            _DisplayOffline2 = Offline2
            _DisplayOnline2 = Online2

        End Sub

#End Region

#Region " Properties "

        ''' <summary>
        ''' The four Display properties are plain accessors over the flags. Setting one does not
        ''' replot, so a caller must call PlotTakeoverOELData afterwards for the chart to follow.
        ''' </summary>
        Public Property DisplayOffline() As Boolean
            Get
                Return _DisplayOffline
            End Get
            Set(ByVal Value As Boolean)
                _DisplayOffline = Value
            End Set
        End Property

        Public Property DisplayOnline() As Boolean
            Get
                Return _DisplayOnline
            End Get
            Set(ByVal Value As Boolean)
                _DisplayOnline = Value
            End Set
        End Property

        Public Property DisplayOffline2() As Boolean
            Get
                Return _DisplayOffline2
            End Get
            Set(ByVal Value As Boolean)
                _DisplayOffline2 = Value
            End Set
        End Property

        Public Property DisplayOnline2() As Boolean
            Get
                Return _DisplayOnline2
            End Get
            Set(ByVal Value As Boolean)
                _DisplayOnline2 = Value
            End Set
        End Property

#End Region

#Region " Methods "

        ''' <summary>
        ''' Maps a group to its offline flag. A group other than Primary or Secondary matches no
        ''' case and returns False, the Boolean default.
        ''' </summary>
        Private Function GetOffline(ByVal group As DECSLibrary.Limiter.TakeoverOEL.Group) As Boolean

            Dim Output As Boolean

            Select Case group
                Case DECSLibrary.Limiter.TakeoverOEL.Group.Primary
                    Output = _DisplayOffline
                Case DECSLibrary.Limiter.TakeoverOEL.Group.Secondary
                    Output = _DisplayOffline2
            End Select

            Return Output

        End Function

        ''' <summary>
        ''' Same mapping as GetOffline, but for the online flag, with the same False result for an
        ''' unmatched group.
        ''' </summary>
        Private Function GetOnline(ByVal group As DECSLibrary.Limiter.TakeoverOEL.Group) As Boolean

            Dim Output As Boolean

            Select Case group
                Case DECSLibrary.Limiter.TakeoverOEL.Group.Primary
                    Output = _DisplayOnline
                Case DECSLibrary.Limiter.TakeoverOEL.Group.Secondary
                    Output = _DisplayOnline2
            End Select

            Return Output

        End Function

        ''' <summary>
        ''' Plot x/y values contained by this object.
        ''' </summary>
        ''' <remarks>Populates Takeover OEL screen chart with data.</remarks>
        Public Sub PlotTakeoverOELData(ByVal group As DECSLibrary.Limiter.TakeoverOEL.Group)

            ' The plotting text stays in the status bar while the calculation runs and is cleared
            ' at the end. There is no Try block, so an exception in between leaves the message
            ' showing.
            AppObjects.AppUtils.WriteMessageToStatusBar(AppObjects.AppScreens.MainMDI, _PLOTTING_DATA)

            Dim offline As Boolean = GetOffline(group)
            Dim online As Boolean = GetOnline(group)

            ' Both times are read even when a curve is not drawn. Every value passed on is scaled,
            ' so a raw Imax of 1500 with Scale 100 arrives as 15.
            Dim offlineTime As Single = GetTimeOffline(group)
            Dim onlineTime As Single = GetTimeOnline(group)

            ' The two flags select one of four cases. With both set, the offline curve is
            ' calculated before the online one, the same order RefreshSeries expects for its two
            ' series (see the clearing there).
            If offline And online Then
                ' Calculate X / Y data points. Online and offline.
                CalculateCurveParams(GetIMaxOffline(group, True), GetIMinOffline(group, True), offlineTime, DECSLibrary.Limiter.TakeoverOEL.CurveOption.PlotOffline, group)
                CalculateCurveParams(GetIMaxOnline(group, True), GetIMinOnline(group, True), onlineTime, DECSLibrary.Limiter.TakeoverOEL.CurveOption.PlotOnline, group)
            ElseIf offline Then
                ' Calculate X / Y data points. Offline.
                CalculateCurveParams(GetIMaxOffline(group, True), GetIMinOffline(group, True), offlineTime, DECSLibrary.Limiter.TakeoverOEL.CurveOption.PlotOffline, group)
            ElseIf online Then
                ' Calculate X / Y data points. Online.
                CalculateCurveParams(GetIMaxOnline(group, True), GetIMinOnline(group, True), onlineTime, DECSLibrary.Limiter.TakeoverOEL.CurveOption.PlotOnline, group)
            Else
                ' Calculate X / Y data points. Neither online nor offline.
                CalculateCurveParams(0, 0, 0.1, DECSLibrary.Limiter.TakeoverOEL.CurveOption.ClearAll, group)
            End If

            ' Clear screen message.
            AppObjects.AppScreens.MainMDI.ClearStatusBar()

        End Sub

        ''' <summary>
        ''' Plot data contained by this object into specified chart and series.
        ''' </summary>
        ''' <param name="chart">Reference to chart object to be populated with data.</param>
        ''' <param name="chartSeries">Chart series to be plotted in the chart.</param>
        ''' <param name="XData">X-Values/Points to be plotted in the chart.</param>
        ''' <param name="YData">Y-Values/Points to be plotted in the chart.</param>
        ''' <remarks>Populates chart with data from Takeover OEL.</remarks>
        Public Sub RefreshSeries(ByRef chart As ZedGraph.GraphPane, ByVal group As DECSLibrary.Limiter.TakeoverOEL.Group,
                                 ByVal chartSeries As DECSLibrary.Limiter.TakeoverOEL.Series, ByVal XData() As Double, ByVal YData() As Double)

            ' Determine whether data is being obtained from online,
            ' offline, or both online and offline data.
            Dim fMinImn As Single
            Dim fMaxImx As Single

            ' Draws one series per call. The Y range is taken from the group's settings, not from
            ' XData/YData, so when both curves are shown the axis covers both.
            Dim offline As Boolean = GetOffline(group)
            Dim online As Boolean = GetOnline(group)

            ' Display horizontal grid lines to facilitate viewing
            ' of manual-offset takeover OEL settings. 
            Dim pl As ZedGraph.PointPairList = New ZedGraph.PointPairList

            ' Grid and Y-scale styling is applied whenever at least one curve is shown; ClearChart
            ' hides the Y grid again when neither is.
            If online Or offline Then
                ' Display horizontal grid lines as temporary solution
                chart.XAxis.Scale.MajorStepAuto = True
                chart.YAxis.MajorGrid.IsVisible = True
                chart.YAxis.MajorTic.IsOutside = True
                chart.YAxis.Scale.IsVisible = True
            End If

            ' Chooses the Y bounds. With both curves they are the larger Imax and the smaller
            ' Imin, so offline 10/2 and online 12/3 give 12 and 2. With one curve the pane's curve
            ' list is emptied first, so only this series remains. With neither, the chart is
            ' cleared and nothing is plotted.
            If offline And online Then
                fMaxImx = GetIMaxOffline(group, True)
                fMinImn = GetIMinOffline(group, True)
                fMaxImx = Math.Max(fMaxImx, GetIMaxOnline(group, True))
                fMinImn = Math.Min(fMinImn, GetIMinOnline(group, True))
            ElseIf offline Then
                fMaxImx = GetIMaxOffline(group, True)
                fMinImn = GetIMinOffline(group, True)
                chart.CurveList.Clear()
            ElseIf online Then
                fMaxImx = GetIMaxOnline(group, True)
                fMinImn = GetIMinOnline(group, True)
                chart.CurveList.Clear()
            Else
                ClearChart(chart)
                Exit Sub
            End If

            ' Update the scaling for the Y axis based on Max Imx / Imn
            ' with 5% margin at top and at bottom.
            fMaxImx = (fMaxImx * 1.05)

            ' Update the scaling for the Y axis based on Max Imx / Imn
            ' with 5% margin at top and at bottom.
            If (fMaxImx > fMinImn) Then
                ' Example: a bound of 12 becomes 12.6 after the 5% step above and Imin 2 stays the
                ' bottom, giving a 2 to 12.6 axis; the minimum receives no margin.
                chart.YAxis.Scale.Max = fMaxImx
                chart.YAxis.Scale.Min = fMinImn
            Else
                ' Reached when the widened maximum is not above the minimum, for example both
                ' zero. Only the minimum changes, taken from the first Y value, so YData must hold
                ' at least one element, and the axis maximum keeps its previous value.
                chart.YAxis.Scale.Min = YData.GetValue(0)
            End If

            ' Add the curve and set the curve properties.
            Select Case chartSeries
                ' When both curves are shown, the offline series clears the pane and the online
                ' series only appends, so offline must be refreshed first for both to remain. Each
                ' series becomes a width-2 line with default symbols and an empty label, blue for
                ' offline and green for online.
                Case DECSLibrary.Limiter.TakeoverOEL.Series.Offline
                    If offline And online Then
                        chart.CurveList.Clear()
                        pl.Add(XData, YData)
                        Dim DisplayOfflineCurve As ZedGraph.LineItem = chart.AddCurve("", pl, Drawing.Color.Blue,
                                                                                               ZedGraph.SymbolType.Default)
                        DisplayOfflineCurve.Line.Width = 2.0F
                    Else
                        pl.Add(XData, YData)
                        Dim DisplayOfflineCurve As ZedGraph.LineItem = chart.AddCurve("", pl, Drawing.Color.Blue,
                                                                                               ZedGraph.SymbolType.Default)
                        DisplayOfflineCurve.Line.Width = 2.0F
                    End If

                Case DECSLibrary.Limiter.TakeoverOEL.Series.Online
                    pl.Add(XData, YData)
                    Dim displayOnlineCurve As ZedGraph.LineItem = chart.AddCurve("", pl, Drawing.Color.Green,
                                                                                          ZedGraph.SymbolType.Default)
                    displayOnlineCurve.Line.Width = 2.0F

            End Select

            ' Determine maximum value for X-Axis; with both curves shown, the online curve (drawn
            ' second) keeps the end of the offline curve in view.
            If offline And online And chartSeries = DECSLibrary.Limiter.TakeoverOEL.Series.Online Then
                ' XData must have at least 106 elements because index 105 is read as the right
                ' edge. Example: offline ends at 40 and online at 25, so the axis stays at 40. Any
                ' other call sets the edge from this series alone.
                chart.XAxis.Scale.Max = Math.Max(chart.XAxis.Scale.Max, XData(105))
            Else
                chart.XAxis.Scale.Max = XData.GetValue(105)
            End If

        End Sub

        ''' <summary>
        ''' Clear the chart.
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub ClearChart(ByRef chart As ZedGraph.GraphPane)

            Dim aYIndices As Integer() = {0}
            Dim aXIndices As Integer() = {0}
            Dim iMnSeriesIndex As DECSLibrary.Limiter.TakeoverOEL.Series = DECSLibrary.Limiter.TakeoverOEL.Series.Offline

            ' Removes every curve, sets the X maximum to 2 with a major step of 1 and hides the Y
            ' grid that RefreshSeries turns on. The result is the empty view used when neither
            ' curve is displayed.
            chart.CurveList.Clear()
            Dim iMxSeriesIndex As DECSLibrary.Limiter.TakeoverOEL.Series = DECSLibrary.Limiter.TakeoverOEL.Series.Online
            chart.CurveList.Clear()
            chart.XAxis.Scale.Max = 2
            chart.XAxis.Scale.MajorStep = 1
            chart.YAxis.MajorGrid.IsVisible = False

        End Sub

        ''' <summary>
        ''' Plot Imn/Imx invalid ratio in a MessageBox.
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub CalculateCurveParamError_Handler(ByVal MaxMinRatio As Single) Handles MyBase.CalculateCurveParamError

            ' Handles the base class CalculateCurveParamError event by passing the ratio to
            ' Substitute together with the message text, then showing the result in a message box.
            MessageBox.Show(AppObjects.AppUtils.Substitute(MLString.ml_string(1974, "The ratio of Imax to Imin must be less than %0."), MaxMinRatio))

        End Sub

        Public Sub ChartResetZoom(ByRef chart As ZedGraph.GraphPane)

            ' Uses the TakeoverOEL1 control on the default LimiterForm instance from My.Forms, not
            ' the form found through the screen registry in RefreshAllGraphs.
            My.Forms.LimiterForm.TakeoverOEL1.ZoomOutAll(chart)

        End Sub

        Public Sub CursorInterval(ByRef chart As ZedGraph.GraphPane, Optional ByVal interval As Double = 0)

            With chart
                System.Windows.Forms.Cursor.Position.X.ToString(interval)
                System.Windows.Forms.Cursor.Position.Y.ToString(interval)
            End With

        End Sub
        Public Sub CursorEnable(ByRef chart As ZedGraph.GraphPane, Optional ByVal enable As Boolean = True)

            With chart
                System.Windows.Forms.Cursor.Position.X.ToString(enable)
                System.Windows.Forms.Cursor.Position.Y.ToString(enable)
            End With

        End Sub

        ''' <summary>
        ''' Return the Ioffmax value.
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks>Accesses directly the local settings collection and returns appropriate value.</remarks>
        Public Function GetIMaxOffline(ByVal group As DECSLibrary.Limiter.TakeoverOEL.Group, Optional ByVal scaled As Boolean = True) As Single

            ' With scaled True the raw Current is divided by Scale for display, for example 1500 /
            ' 100 = 15. With False the raw Current is returned, which is what the range and clamp
            ' methods compare. An unmatched group leaves the index at 0.
            Dim Output As Single

            Dim localSettings As AppSettingsUtilities = AppUtils.AppSettingsUtils
            Dim IMAX_IDX As Integer

            Select Case group
                Case DECSLibrary.Limiter.TakeoverOEL.Group.Primary
                    IMAX_IDX = Index.IMAX_OFF_1
                Case DECSLibrary.Limiter.TakeoverOEL.Group.Secondary
                    IMAX_IDX = Index.IMAX_OFF_2
            End Select

            If scaled Then
                Output = localSettings.GetCurrent(TABLE, IMAX_IDX) / localSettings.GetScale(TABLE, IMAX_IDX)
            Else
                Output = localSettings.GetCurrent(TABLE, IMAX_IDX)
            End If

            localSettings = Nothing

            Return Output

        End Function

        ''' <summary>
        ''' Return the Ioffmin value.
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks>Accesses directly the local settings collection and returns appropriate value.</remarks>
        Public Function GetIMinOffline(ByVal group As DECSLibrary.Limiter.TakeoverOEL.Group, Optional ByVal scaled As Boolean = True) As Single

            ' Same pattern as GetIMaxOffline, for the offline Imin. The range logic reads this
            ' value unscaled as the base of the Imax band.
            Dim Output As Single

            Dim localSettings As AppSettingsUtilities = AppUtils.AppSettingsUtils
            Dim IMIN_IDX As Integer

            Select Case group
                Case DECSLibrary.Limiter.TakeoverOEL.Group.Primary
                    IMIN_IDX = Index.IMIN_OFF_1
                Case DECSLibrary.Limiter.TakeoverOEL.Group.Secondary
                    IMIN_IDX = Index.IMIN_OFF_2
            End Select

            If scaled Then
                Output = CSng(localSettings.GetCurrent(TABLE, IMIN_IDX) / localSettings.GetScale(TABLE, IMIN_IDX))
            Else
                Output = localSettings.GetCurrent(TABLE, IMIN_IDX)
            End If

            localSettings = Nothing

            Return Output

        End Function

        ''' <summary>
        ''' Always scaled, with no raw option. An unmatched group matches no case and returns 0.
        ''' </summary>
        Public Function GetTimeOffline(ByVal group As DECSLibrary.Limiter.TakeoverOEL.Group) As Single

            Dim Output As Single

            Dim localSettings As AppSettingsUtilities = AppUtils.AppSettingsUtils

            Select Case group
                Case DECSLibrary.Limiter.TakeoverOEL.Group.Primary
                    Output = CSng(localSettings.GetCurrent(TABLE, Index.ITIME_OFF_1) / localSettings.GetScale(TABLE, Index.ITIME_OFF_1))
                Case DECSLibrary.Limiter.TakeoverOEL.Group.Secondary
                    Output = CSng(localSettings.GetCurrent(TABLE, Index.ITIME_OFF_2) / localSettings.GetScale(TABLE, Index.ITIME_OFF_2))
            End Select

            localSettings = Nothing

            Return Output

        End Function

        ''' <summary>
        ''' Return the Ionmax value.
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks>Accesses directly the local settings collection and returns appropriate value.</remarks>
        Public Function GetIMaxOnline(ByVal group As DECSLibrary.Limiter.TakeoverOEL.Group, Optional ByVal scaled As Boolean = True) As Single

            ' Online counterpart of GetIMaxOffline, using the IMAX_ON index of the group.
            Dim Output As Single

            Dim localSettings As AppSettingsUtilities = AppUtils.AppSettingsUtils
            Dim IMAX_IDX As Integer

            Select Case group
                Case DECSLibrary.Limiter.TakeoverOEL.Group.Primary
                    IMAX_IDX = Index.IMAX_ON_1
                Case DECSLibrary.Limiter.TakeoverOEL.Group.Secondary
                    IMAX_IDX = Index.IMAX_ON_2
            End Select

            If scaled Then
                Output = localSettings.GetCurrent(TABLE, IMAX_IDX) / localSettings.GetScale(TABLE, IMAX_IDX)
            Else
                Output = localSettings.GetCurrent(TABLE, IMAX_IDX)
            End If

            localSettings = Nothing

            Return Output

        End Function

        ''' <summary>
        ''' Return the Ionmin value.
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks>Accesses directly the local settings collection and returns appropriate value.</remarks>
        Public Function GetIMinOnline(ByVal group As DECSLibrary.Limiter.TakeoverOEL.Group, Optional ByVal scaled As Boolean = True) As Single

            ' Online counterpart of GetIMinOffline. UpdateHighCurrentValueOnline reads it unscaled
            ' as the base of the online Imax band.
            Dim Output As Single

            Dim localSettings As AppSettingsUtilities = AppUtils.AppSettingsUtils
            Dim IMIN_IDX As Integer

            Select Case group
                Case DECSLibrary.Limiter.TakeoverOEL.Group.Primary
                    IMIN_IDX = Index.IMIN_ON_1
                Case DECSLibrary.Limiter.TakeoverOEL.Group.Secondary
                    IMIN_IDX = Index.IMIN_ON_2
            End Select

            If scaled Then
                Output = localSettings.GetCurrent(TABLE, IMIN_IDX) / localSettings.GetScale(TABLE, IMIN_IDX)
            Else
                Output = localSettings.GetCurrent(TABLE, IMIN_IDX)
            End If

            localSettings = Nothing

            Return Output

        End Function

        ''' <summary>
        ''' Online counterpart of GetTimeOffline: always scaled, and 0 for an unmatched group.
        ''' </summary>
        Public Function GetTimeOnline(ByVal group As DECSLibrary.Limiter.TakeoverOEL.Group) As Single

            Dim Output As Single

            Dim localSettings As AppSettingsUtilities = AppUtils.AppSettingsUtils

            Select Case group
                Case DECSLibrary.Limiter.TakeoverOEL.Group.Primary
                    Output = localSettings.GetCurrent(TABLE, Index.ITIME_ON_1) / localSettings.GetScale(TABLE, Index.ITIME_ON_1)
                Case DECSLibrary.Limiter.TakeoverOEL.Group.Secondary
                    Output = localSettings.GetCurrent(TABLE, Index.ITIME_ON_2) / localSettings.GetScale(TABLE, Index.ITIME_ON_2)
            End Select

            localSettings = Nothing

            Return Output

        End Function

        '
        '       Set Offline Ranges
        '

        ''' <summary>
        ''' Set the Offline settings value ranges.
        ''' </summary>
        ''' <param name="maxValue"></param>
        ''' <param name="minValue"></param>
        ''' <remarks></remarks>
        Private Sub SetIMaxOfflineRanges(ByVal group As DECSLibrary.Limiter.TakeoverOEL.Group, ByVal maxValue As Integer, ByVal minValue As Integer)

            ' Sets the allowed range of the offline Imax. The Max is capped at MAX_OEL_HI and the
            ' Min is taken as given. If the stored Current is above the new Max, it is pulled down
            ' to it through SetIMaxOfflineValue. A Current below the new Min is not moved here.
            ' Exceptions are logged with their stack trace and not rethrown, so the method returns
            ' normally.
            Try

                Dim IMAX_OFF_IDX As Integer
                Dim localSettings As DECSLibrary.Settings_Collection = AppUtils.Settings

                Select Case group
                    Case DECSLibrary.Limiter.TakeoverOEL.Group.Primary
                        IMAX_OFF_IDX = Index.IMAX_OFF_1
                    Case DECSLibrary.Limiter.TakeoverOEL.Group.Secondary
                        IMAX_OFF_IDX = Index.IMAX_OFF_2
                End Select

                ' Maximum...
                If (maxValue > MAX_OEL_HI) Then
                    localSettings(TABLE).Item(IMAX_OFF_IDX).Max = MAX_OEL_HI
                Else
                    localSettings(TABLE).Item(IMAX_OFF_IDX).Max = maxValue
                End If

                ' Minimum...
                localSettings(TABLE).Item(IMAX_OFF_IDX).Min = minValue

                ' If Current Value exceeds High Value, reset it to appropriate Maximum value...
                If CurrentValueOutOfRange(IMAX_OFF_IDX) Then
                    SetIMaxOfflineValue(group, localSettings(TABLE).Item(IMAX_OFF_IDX).Max)
                End If

                localSettings = Nothing

            Catch ex As Exception
                AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & ControlChars.NewLine & ex.StackTrace)
            End Try

        End Sub

        ''' <summary>
        ''' Set the Offline settings value.
        ''' </summary>
        ''' <param name="value"></param>
        ''' <remarks></remarks>
        Private Sub SetIMaxOfflineValue(ByVal group As DECSLibrary.Limiter.TakeoverOEL.Group, ByVal value As Integer)

            ' The scaled prior value is captured before Current is overwritten, so
            ' SendUpdatedValueToUnit receives the old value's text; an old raw 2500 with Scale 100
            ' gives "25". The new raw value is stored locally whether or not a link is open.
            Try

                Dim localSettings As DECSLibrary.Settings_Collection = AppUtils.Settings

                Dim IMAX_OFF_IDX As Integer

                Select Case group
                    Case DECSLibrary.Limiter.TakeoverOEL.Group.Primary
                        IMAX_OFF_IDX = Index.IMAX_OFF_1
                    Case DECSLibrary.Limiter.TakeoverOEL.Group.Secondary
                        IMAX_OFF_IDX = Index.IMAX_OFF_2
                End Select

                Dim preValue As String = GetPreValue(IMAX_OFF_IDX)

                ' Update local value.
                localSettings(TABLE).Item(IMAX_OFF_IDX).Current = value

                ' Send to target, as necessary
                SendUpdatedValueToUnit(IMAX_OFF_IDX, preValue)

                localSettings = Nothing

            Catch ex As Exception
                AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & ControlChars.NewLine & ex.StackTrace)
            End Try

        End Sub

        '
        '       Set Online Ranges
        '

        ''' <summary>
        ''' Set the Online settings value ranges.
        ''' </summary>
        ''' <param name="maxValue"></param>
        ''' <param name="minValue"></param>
        ''' <remarks></remarks>
        Private Sub SetIMaxOnlineRanges(ByVal group As DECSLibrary.Limiter.TakeoverOEL.Group, ByVal maxValue As Integer, ByVal minValue As Integer)

            ' Online counterpart of SetIMaxOfflineRanges using the IMAX_ON indices, with the same
            ' cap, Min and pull-down rule.
            Try

                Dim IMAX_ON_IDX As Integer
                Dim localSettings As DECSLibrary.Settings_Collection = AppUtils.Settings
                Select Case group
                    Case DECSLibrary.Limiter.TakeoverOEL.Group.Primary
                        IMAX_ON_IDX = Index.IMAX_ON_1
                    Case DECSLibrary.Limiter.TakeoverOEL.Group.Secondary
                        IMAX_ON_IDX = Index.IMAX_ON_2
                End Select


                ' Maximum...
                If (maxValue > MAX_OEL_HI) Then
                    localSettings(TABLE).Item(IMAX_ON_IDX).Max = MAX_OEL_HI
                Else
                    localSettings(TABLE).Item(IMAX_ON_IDX).Max = maxValue
                End If

                ' Minimum...
                localSettings(TABLE).Item(IMAX_ON_IDX).Min = minValue

                ' If Current Value exceeds High Value, reset it to appropriate Maximum value...
                If CurrentValueOutOfRange(IMAX_ON_IDX) Then
                    SetIMaxOnlineValue(group, localSettings(TABLE).Item(IMAX_ON_IDX).Max)
                End If

                localSettings = Nothing

            Catch ex As Exception
                AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & ControlChars.NewLine & ex.StackTrace)
            End Try

        End Sub

        ''' <summary>
        ''' Set the Online settings value.
        ''' </summary>
        ''' <param name="value"></param>
        ''' <remarks></remarks>
        Private Sub SetIMaxOnlineValue(ByVal group As DECSLibrary.Limiter.TakeoverOEL.Group, ByVal value As Integer)

            ' Online counterpart of SetIMaxOfflineValue: the old text is captured first, then the
            ' local store, then the conditional send.
            Try

                Dim localSettings As DECSLibrary.Settings_Collection = AppUtils.Settings

                Dim IMAX_ON_IDX As Integer

                Select Case group
                    Case DECSLibrary.Limiter.TakeoverOEL.Group.Primary
                        IMAX_ON_IDX = Index.IMAX_ON_1
                    Case DECSLibrary.Limiter.TakeoverOEL.Group.Secondary
                        IMAX_ON_IDX = Index.IMAX_ON_2
                End Select

                Dim preValue As String = GetPreValue(IMAX_ON_IDX)

                ' Update local value.
                localSettings(TABLE).Item(IMAX_ON_IDX).Current = value

                ' Send to target, as necessary
                SendUpdatedValueToUnit(IMAX_ON_IDX, preValue)

                localSettings = Nothing

            Catch ex As Exception
                AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & ControlChars.NewLine & ex.StackTrace)
            End Try

        End Sub

        '
        '       Set Offline Min Ranges
        '

        Private Sub SetIMinOfflineMaxValue(ByVal group As DECSLibrary.Limiter.TakeoverOEL.Group, ByVal maxValue As Integer)

            ' Changes only the Max of the offline Imin and leaves its Min alone, capping it at
            ' MAX_OEL_HI like the Imax ranges. If the current Imin is above the new Max, it is
            ' lowered to that Max. A lowered Imin narrows the band UpdateHighCurrentValues later
            ' derives for Imax.
            Try

                Dim localSettings As DECSLibrary.Settings_Collection = AppUtils.Settings

                Dim IMIN_OFF_IDX As Integer

                Select Case group
                    Case DECSLibrary.Limiter.TakeoverOEL.Group.Primary
                        IMIN_OFF_IDX = Index.IMIN_OFF_1
                    Case DECSLibrary.Limiter.TakeoverOEL.Group.Secondary
                        IMIN_OFF_IDX = Index.IMIN_OFF_2
                End Select

                ' Maximum...
                If (maxValue > MAX_OEL_HI) Then
                    localSettings(TABLE).Item(IMIN_OFF_IDX).Max = MAX_OEL_HI
                Else
                    localSettings(TABLE).Item(IMIN_OFF_IDX).Max = maxValue
                End If

                ' If Current Value exceeds High Value, reset it to appropriate Maximum value...
                If CurrentValueOutOfRange(IMIN_OFF_IDX) Then
                    SetIMinOfflineValue(group, localSettings(TABLE).Item(IMIN_OFF_IDX).Max)
                End If

                localSettings = Nothing

            Catch ex As Exception
                AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & ControlChars.NewLine & ex.StackTrace)
            End Try

        End Sub

        ''' <summary>
        ''' Set the Offline settings value.
        ''' </summary>
        ''' <param name="value"></param>
        ''' <remarks></remarks>
        Private Sub SetIMinOfflineValue(ByVal group As DECSLibrary.Limiter.TakeoverOEL.Group, ByVal value As Integer)

            ' Stores a new offline Imin, capturing the old text first so the send carries the
            ' prior value.
            Try

                Dim localSettings As DECSLibrary.Settings_Collection = AppUtils.Settings

                Dim IMIN_OFF_IDX As Integer

                Select Case group
                    Case DECSLibrary.Limiter.TakeoverOEL.Group.Primary
                        IMIN_OFF_IDX = Index.IMIN_OFF_1
                    Case DECSLibrary.Limiter.TakeoverOEL.Group.Secondary
                        IMIN_OFF_IDX = Index.IMIN_OFF_2
                End Select

                Dim preValue As String = GetPreValue(IMIN_OFF_IDX)

                ' Update local value.
                localSettings(TABLE).Item(IMIN_OFF_IDX).Current = value

                ' Send to target, as necessary
                SendUpdatedValueToUnit(IMIN_OFF_IDX, preValue)

                localSettings = Nothing

            Catch ex As Exception
                AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & ControlChars.NewLine & ex.StackTrace)
            End Try

        End Sub

        '
        '       Set Online Min Ranges
        '

        Private Sub SetIMinOnlineMaxValue(ByVal group As DECSLibrary.Limiter.TakeoverOEL.Group, ByVal maxValue As Integer)

            ' Online counterpart of SetIMinOfflineMaxValue, with the same cap and pull-down.
            Try

                Dim localSettings As DECSLibrary.Settings_Collection = AppUtils.Settings

                Dim IMIN_ON_IDX As Integer

                Select Case group
                    Case DECSLibrary.Limiter.TakeoverOEL.Group.Primary
                        IMIN_ON_IDX = Index.IMIN_ON_1
                    Case DECSLibrary.Limiter.TakeoverOEL.Group.Secondary
                        IMIN_ON_IDX = Index.IMIN_ON_2
                End Select

                ' Maximum...
                If (maxValue > MAX_OEL_HI) Then
                    localSettings(TABLE).Item(IMIN_ON_IDX).Max = MAX_OEL_HI
                Else
                    localSettings(TABLE).Item(IMIN_ON_IDX).Max = maxValue
                End If

                ' If Current Value exceeds High Value, reset it to appropriate Maximum value...
                If CurrentValueOutOfRange(IMIN_ON_IDX) Then
                    SetIMinOnlineValue(group, localSettings(TABLE).Item(IMIN_ON_IDX).Max)
                End If

                localSettings = Nothing

            Catch ex As Exception
                AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & ControlChars.NewLine & ex.StackTrace)
            End Try

        End Sub

        ''' <summary>
        ''' Set the Online settings value.
        ''' </summary>
        ''' <param name="value"></param>
        ''' <remarks></remarks>
        Private Sub SetIMinOnlineValue(ByVal group As DECSLibrary.Limiter.TakeoverOEL.Group, ByVal value As Integer)

            ' Online counterpart of SetIMinOfflineValue.
            Try

                Dim localSettings As DECSLibrary.Settings_Collection = AppUtils.Settings

                Dim IMIN_ON_IDX As Integer

                Select Case group
                    Case DECSLibrary.Limiter.TakeoverOEL.Group.Primary
                        IMIN_ON_IDX = Index.IMIN_ON_1
                    Case DECSLibrary.Limiter.TakeoverOEL.Group.Secondary
                        IMIN_ON_IDX = Index.IMIN_ON_2
                End Select

                Dim preValue As String = GetPreValue(IMIN_ON_IDX)

                ' Update local value.
                localSettings(TABLE).Item(IMIN_ON_IDX).Current = value

                ' Send to target, as necessary
                SendUpdatedValueToUnit(IMIN_ON_IDX, preValue)

                localSettings = Nothing

            Catch ex As Exception
                AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & ControlChars.NewLine & ex.StackTrace)
            End Try

        End Sub

        ''' <summary>
        ''' Forwards a change only while AppUtils.Comm reports a connection; otherwise the edit
        ''' stays in the local settings. Integer indices passed in become their decimal text through
        ''' the String parameter. The call passes the table, the index, the prior value, an empty
        ''' string, logging on and WITHOUT_PASSWORD False.
        ''' </summary>
        Private Sub SendUpdatedValueToUnit(ByVal index As String, ByVal preValue As String)

            Const LOG_DATA_VALUES As Boolean = True
            Const WITHOUT_PASSWORD As Boolean = False

            With AppUtils.Comm

                If (.IsConnected) Then
                    .EditSetting(TABLE, index, preValue, "", LOG_DATA_VALUES, WITHOUT_PASSWORD)
                End If

            End With

        End Sub

        ''' <summary>
        ''' True only when the raw Current is strictly above Max, which is converted with CInt
        ''' before the comparison. A Current equal to Max or below Min returns False.
        ''' </summary>
        Private Function CurrentValueOutOfRange(ByVal index As String) As Boolean

            Dim Output As Boolean = False

            Dim Current As Integer
            Dim localSettings As DECSLibrary.Settings_Collection = AppUtils.Settings
            Current = localSettings(TABLE).Item(index).Current
            If (Current > CInt(localSettings(TABLE).Item(index).Max)) Then
                Output = True
            End If

            localSettings = Nothing

            Return Output

        End Function

        ''' <summary>
        ''' VB's / operator divides as Double even with Integer operands, so 1234 / 100 gives 12.34.
        ''' CStr formats that with the current culture, giving "12,34" under a comma-decimal
        ''' culture. A Scale of 0 yields Infinity or NaN text rather than an exception.
        ''' </summary>
        Private Function GetPreValue(ByVal index As String) As String

            Dim Output As String = ""

            Dim Current, Scale As Integer

            Dim localSettings As DECSLibrary.Settings_Collection = AppUtils.Settings
            Current = localSettings(TABLE).Item(index).Current
            Scale = localSettings(TABLE).Item(index).Scale
            Output = CStr(Current / Scale)
            localSettings = Nothing

            Return Output

        End Function

        ''' <summary>
        ''' Recomputes the allowed range of each Imax from its unscaled Imin. A positive Imin of
        ''' 1000 gives an Imax range of 1000 to 2427. An Imin of 0 or less makes the Max MAX_OEL_HI
        ''' and the Min that Imin. Offline runs before online, and each can pull its Current down to
        ''' the new Max.
        ''' </summary>
        Public Sub UpdateHighCurrentValueRanges(ByVal group As DECSLibrary.Limiter.TakeoverOEL.Group)

            ' Offline Imx...
            Dim tmpImn As Integer = GetIMinOffline(group, False)
            If (tmpImn > 0) Then
                ' The Single product is converted to Integer by rounding to nearest, with .5 going
                ' to the even neighbour, so 1000 × 2.4272 = 2427.18 becomes 2427.
                Dim tmpImx As Integer = tmpImn * (MAX_MOP / MIN_MOP)
                SetIMaxOfflineRanges(group, tmpImx, tmpImn)
            Else
                SetIMaxOfflineRanges(group, MAX_OEL_HI, tmpImn)
            End If

            ' Online Imx...
            tmpImn = GetIMinOnline(group, False)
            If (tmpImn > 0) Then
                Dim tmpImx1 As Integer = tmpImn * (MAX_MOP / MIN_MOP)
                SetIMaxOnlineRanges(group, tmpImx1, tmpImn)
            Else
                SetIMaxOnlineRanges(group, MAX_OEL_HI, tmpImn)
            End If

        End Sub

        ''' <summary>
        ''' Applies the new upper limit to all four Imin settings first, and only then re-clamps the
        ''' Imax values of both groups, because each Imax band comes from an Imin that may just have
        ''' been lowered.
        ''' </summary>
        Public Sub UpdateAllLowCurrentValueMaxRanges(ByVal maxValue As Integer)

            SetIMinOfflineMaxValue(DECSLibrary.Limiter.TakeoverOEL.Group.Primary, maxValue)
            SetIMinOfflineMaxValue(DECSLibrary.Limiter.TakeoverOEL.Group.Secondary, maxValue)

            SetIMinOnlineMaxValue(DECSLibrary.Limiter.TakeoverOEL.Group.Primary, maxValue)
            SetIMinOnlineMaxValue(DECSLibrary.Limiter.TakeoverOEL.Group.Secondary, maxValue)

            UpdateHighCurrentValues(DECSLibrary.Limiter.TakeoverOEL.Group.Primary)
            UpdateHighCurrentValues(DECSLibrary.Limiter.TakeoverOEL.Group.Secondary)

        End Sub

        ''' <summary>
        ''' Offline before online. Each side raises RefreshIMaxControls on its own, so one group can
        ''' be notified twice.
        ''' </summary>
        Public Sub UpdateHighCurrentValues(ByVal group As DECSLibrary.Limiter.TakeoverOEL.Group)
            UpdateHighCurrentValueOffline(group)
            UpdateHighCurrentValueOnline(group)
        End Sub

        ''' <summary>
        ''' Forces the offline Imax into the raw band from Imin to Imin × 2.427. With Imin 1000 the
        ''' top is 2427: an Imax of 3000 is set to 2427, 800 is set to 1000, and 2000 is left alone
        ''' with no event. Imax is read again after the first fix, so the second test sees the value
        ''' just stored.
        ''' </summary>
        Public Sub UpdateHighCurrentValueOffline(ByVal group As DECSLibrary.Limiter.TakeoverOEL.Group)

            Dim Imn As Integer
            Dim Imx As Integer
            Dim current As Integer

            Dim flagAdjustedMax As Boolean = False

            Imn = Me.GetIMinOffline(group, False)
            Imx = Me.GetIMinOffline(group, False) * (MAX_MOP / MIN_MOP)

            If (Me.GetIMaxOffline(group, False) > Imx) Then
                Me.SetIMaxOfflineValue(group, Imx)
                flagAdjustedMax = True
            End If

            current = Me.GetIMaxOffline(group, False)
            If (current < Imn) Then
                Me.SetIMaxOfflineValue(group, Imn)
                flagAdjustedMax = True
            End If

            If flagAdjustedMax Then
                RaiseEvent RefreshIMaxControls(group)
            End If

        End Sub

        ''' <summary>
        ''' Online counterpart of UpdateHighCurrentValueOffline, with the same bounds, order and
        ''' single event per call.
        ''' </summary>
        Public Sub UpdateHighCurrentValueOnline(ByVal group As DECSLibrary.Limiter.TakeoverOEL.Group)

            Dim Imn As Integer
            Dim Imx As Integer
            Dim current As Integer

            Dim flagAdjustedMax As Boolean = False

            Imn = Me.GetIMinOnline(group, False)
            Imx = Me.GetIMinOnline(group, False) * (MAX_MOP / MIN_MOP)

            current = Me.GetIMaxOnline(group, False)
            If (current > Imx) Then
                Me.SetIMaxOnlineValue(group, Imx)
                flagAdjustedMax = True
            End If

            current = Me.GetIMaxOnline(group, False)
            If (current < Imn) Then
                Me.SetIMaxOnlineValue(group, Imn)
                flagAdjustedMax = True
            End If

            If flagAdjustedMax Then
                RaiseEvent RefreshIMaxControls(group)
            End If

        End Sub

        ''' <summary>
        ''' The given value becomes the Max of every Imin in both groups, then each Imax is
        ''' re-clamped against its possibly lowered Imin.
        ''' </summary>
        Public Sub HandleFcrSetpointChange(ByVal fcrSetpointMaxValue As Integer)
            UpdateAllLowCurrentValueMaxRanges(fcrSetpointMaxValue)
        End Sub

#End Region

#Region " Event Handlers "

        ''' <summary>
        ''' Update high values.
        ''' </summary>
        ''' <param name="sender"></param>
        ''' <param name="e"></param>
        ''' <remarks></remarks>
        Public Sub IMax1_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
            ' Refreshes the primary group's Imax ranges from its current Imin values; sender and e
            ' are not used.
            UpdateHighCurrentValueRanges(DECSLibrary.Limiter.TakeoverOEL.Group.Primary)
        End Sub

        ''' <summary>
        ''' Update high values.
        ''' </summary>
        ''' <param name="sender"></param>
        ''' <param name="e"></param>
        ''' <remarks></remarks>
        Public Sub IMax2_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
            ' Same as IMax1_Enter, for the secondary group.
            UpdateHighCurrentValueRanges(DECSLibrary.Limiter.TakeoverOEL.Group.Secondary)
        End Sub

        ''' <summary>
        ''' Forwards to PlotTakeoverOELData; sender is ignored.
        ''' </summary>
        Public Sub PlotTakeoverOEL(sender As Object, ByVal group As DECSLibrary.Limiter.TakeoverOEL.Group)
            PlotTakeoverOELData(group)
        End Sub

#End Region

    End Class

#End Region

#Region " AppUEL class "

    ''' <summary>
    ''' UEL limiter bound to the LMT table. Five kW/kVAR points per group, stored at consecutive X
    ''' and Y indices, form a custom curve. Otherwise an internal curve is built from the first kVAR
    ''' value and the rated kVA read from the CFG table. Both the axes and the point limits follow
    ''' MaxVal, which is 1.5 times that rated kVA.
    ''' </summary>
    Public Class AppUEL
        Inherits DECSLibrary.Limiter.UEL

#Region " Class Data "

        Public Const TABLE As String = "LMT"

        ' ** Event Notification Members **
        Private Const _PLOTTING_DATA As String = "Updating UEL Curve (Please Wait...)"
        Private Const _SPECIAL As String = "SPECIAL"
        ''' <summary>
        ''' Table from which UpdateMaxValues and ReadRatedkVA take the rated kVA; the point settings
        ''' live in TABLE.
        ''' </summary>
        Private Const _CFG As String = "CFG"

        ''' <summary>
        ''' Scaled rated kVA cached by UpdateMaxValues. It stays 0 until that runs, and
        ''' PlotUELInternalData passes it to the internal curve calculation.
        ''' </summary>
        Private _ratedKVA As Single


        ' ** Enumerations **
        Public Enum Index
            ''' <summary>
            ''' X1..X5 and Y1..Y5 must stay consecutive within each group, because GetCurrentValues
            ''' and UpdateMaxValuesForGroup reach point i as the first index plus i. RatedKVA is
            ''' read from the CFG table, not LMT.
            ''' </summary>
            RatedKVA = 63
            X1_1 = 46
            X2_1 = 47
            X3_1 = 48
            X4_1 = 49
            X5_1 = 50
            Y1_1 = 51
            Y2_1 = 52
            Y3_1 = 53
            Y4_1 = 54
            Y5_1 = 55
            CurveSel_1 = 56
            X1_2 = 256
            X2_2 = 257
            X3_2 = 258
            X4_2 = 259
            X5_2 = 260
            Y1_2 = 261
            Y2_2 = 262
            Y3_2 = 263
            Y4_2 = 264
            Y5_2 = 265
            CurveSel_2 = 266
        End Enum

#End Region

#Region " Constructors "

        ''' <summary>
        ''' Default Constructor.
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New(ByVal curveOption1 As CurveOptions, ByVal curveoption2 As CurveOptions)

            ' Set the curve plotting modes...
            Me.CurveOption1 = curveOption1
            ' UpdateMaxValues runs at once, so construction already reads the CFG and LMT
            ' settings, changes the point limits and plots both groups. Those plots write to the
            ' status bar and the limiter screen, which must therefore be available before this
            ' object is created.
            Me.CurveOption2 = curveoption2

            UpdateMaxValues()

        End Sub

#End Region

#Region " Properties "

        Public ReadOnly Property RatedKVA() As Single
            Get
                Return _ratedKVA
            End Get
        End Property

#End Region

#Region " Methods "

#Region " Plotting "

        ''' <summary>
        ''' Refresh specified chart with specified data.
        ''' </summary>
        ''' <param name="chart">Reference to chart to be refreshed.</param>
        ''' <remarks>Refreshes specified chart with data from this object.</remarks>
        Public Sub RefreshSeries(ByRef chart As ZedGraph.GraphPane, ByVal group As DECSLibrary.Limiter.UEL.Group, ByVal series As DECSLibrary.Limiter.UEL.Series,
                                 ByVal curveOption As DECSLibrary.Limiter.UEL.CurveOptions, ByVal xData() As Double, ByVal yData() As Double)

            ' Removing before adding keeps exactly one copy of each formatter on the axes when the
            ' same pane is refreshed repeatedly; RemoveHandler does nothing when the handler is
            ' not attached.
            RemoveHandler chart.XAxis.ScaleFormatEvent, AddressOf Me.XScaleFormatEvent
            RemoveHandler chart.YAxis.ScaleFormatEvent, AddressOf Me.YScaleFormatEvent
            AddHandler chart.XAxis.ScaleFormatEvent, AddressOf Me.XScaleFormatEvent
            AddHandler chart.YAxis.ScaleFormatEvent, AddressOf Me.YScaleFormatEvent

            Dim pl As ZedGraph.PointPairList
            Dim maxValue As Single
            Dim minValue As Single
            Dim padValue As Single

            ' Initialize.
            maxValue = Me.MaxVal
            minValue = 0
            pl = New ZedGraph.PointPairList
            padValue = 0
            ClearChart(chart)

            ' Make sure that we have valid bounds before trying to set axis values.
            If (maxValue > minValue) Then

                ' Update the scaling for the Y axis.
                chart.YAxis.Scale.Max = maxValue
                chart.YAxis.Scale.Min = minValue
                chart.XAxis.Scale.Max = maxValue
                chart.XAxis.Scale.Min = minValue

                ' Also set the scale for the X2 axis.
                chart.X2Axis.Scale.Max = maxValue
                chart.X2Axis.Scale.Min = minValue
            End If

            ' Which curve option should we display?
            Select Case curveOption
                Case DECSLibrary.Limiter.UEL.CurveOptions.Custom

                Case DECSLibrary.Limiter.UEL.CurveOptions.Internal

            End Select

            ' xData and yData become one blue, width-3 curve with default symbols and no legend
            ' label.
            pl.Add(xData, yData)
            Dim uelCurve As ZedGraph.LineItem = chart.AddCurve("", pl, Drawing.Color.Blue,
                                                                    ZedGraph.SymbolType.Default)
            uelCurve.Line.Width = 3.0F

            ' Update the scaling for the Y axis.
            chart.YAxis.Scale.MajorStep = maxValue / 5
            ' Five major steps span the Y and X2 axes, so MaxVal 300 gives a step of 60; the X
            ' axis step is not set here.
            chart.X2Axis.Scale.MajorStep = maxValue / 5

        End Sub

        ''' <summary>
        ''' Both formatters label ticks with one decimal place in the current culture, so 60 becomes
        ''' "60.0". The pane, axis and index arguments are not used.
        ''' </summary>
        Public Function XScaleFormatEvent(ByVal chart As ZedGraph.GraphPane, ByVal x2axis As ZedGraph.Axis, ByVal val As Double, ByVal index As Integer) As String
            Return val.ToString("f1")
        End Function

        Public Function YScaleFormatEvent(ByVal chart As ZedGraph.GraphPane, ByVal yaxis As ZedGraph.Axis, ByVal val As Double, ByVal index As Integer) As String
            Return val.ToString("f1")
        End Function


        ''' <summary>
        ''' Removes the curves only; unlike the OEL ClearChart it leaves the axes and grid as they
        ''' are.
        ''' </summary>
        Private Sub ClearChart(ByRef chart As ZedGraph.GraphPane)

            Dim aYIndices As Integer() = {0}
            Dim aXIndices As Integer() = {0}
            Dim iMnSeriesIndex As DECSLibrary.Limiter.UEL.Group = DECSLibrary.Limiter.UEL.Group.Primary
            Dim iMnSeries As DECSLibrary.Limiter.UEL.Series = DECSLibrary.Limiter.UEL.Series.UEL

            chart.CurveList.Clear()
            Dim iMxSeriesIndex As DECSLibrary.Limiter.UEL.Group = DECSLibrary.Limiter.UEL.Group.Secondary
            Dim iMxSeries As DECSLibrary.Limiter.UEL.Series = DECSLibrary.Limiter.UEL.Series.UEL
            chart.CurveList.Clear()

        End Sub

        Public Sub CursorInterval(ByRef chart As ZedGraph.GraphPane, Optional ByVal interval As Double = 0)

            With chart
                System.Windows.Forms.Cursor.Position.X.ToString(interval)
                System.Windows.Forms.Cursor.Position.Y.ToString(interval)
            End With

        End Sub
        Public Sub CursorEnable(ByRef chart As ZedGraph.GraphPane, Optional ByVal enable As Boolean = True)

            With chart
                System.Windows.Forms.Cursor.Position.X.ToString(enable)
                System.Windows.Forms.Cursor.Position.Y.ToString(enable)
            End With

        End Sub

        ''' <summary>
        ''' Plot this curve's data.
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub PlotUELDataWithOption(ByVal group As DECSLibrary.Limiter.UEL.Group, ByVal curveOption As DECSLibrary.Limiter.UEL.CurveOptions)

            ' Exceptions from plotting are shown to the user with their stack trace and logged,
            ' then the status bar is cleared either way. A curve option other than Custom or
            ' Internal plots nothing.
            AppObjects.AppUtils.WriteMessageToStatusBar(AppObjects.AppScreens.MainMDI, _PLOTTING_DATA)

            Try

                ' Which plot option should be used to display UEL data?
                Select Case curveOption
                    Case DECSLibrary.Limiter.UEL.CurveOptions.Custom
                        PlotUELCustomData(group)
                    Case DECSLibrary.Limiter.UEL.CurveOptions.Internal
                        PlotUELInternalData(group)
                End Select

            Catch ex As Exception
                MessageBox.Show(ex.StackTrace, ex.Message)
                AppObjects.AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & ControlChars.NewLine & ex.StackTrace)
            End Try

            ' Clear screen message.
            AppObjects.AppScreens.MainMDI.ClearStatusBar()

        End Sub

        ''' <summary>
        ''' Plot Custom UEL data.
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub PlotUELCustomData(ByVal group As DECSLibrary.Limiter.UEL.Group)

            ' Reads the five points, updates which point controls are shown, and asks the base
            ' class for the custom curve. If CalculateCustomCurveParams reports a point out of
            ' bounds, the internal curve is plotted instead.
            Dim theCurrentValues() As DECSLibrary.Limiter.UEL.UELPoint
            Dim flagWasOutOfBounds As Boolean
            Dim numOfValidPoints As Integer

            theCurrentValues = GetCurrentValues(group)
            flagWasOutOfBounds = False

            ' Enable/Disable the correct pairs of kW/kVAR controls and
            ' obtain the number of valid points so that we can plot
            ' the curve.
            numOfValidPoints = GetNumOfValidPoints(theCurrentValues)
            EnableValidControls(group, numOfValidPoints)

            ' Calculate x/y data for Custom data points.
            flagWasOutOfBounds = CalculateCustomCurveParams(theCurrentValues, group)

            If (flagWasOutOfBounds) Then
                PlotUELInternalData(group)
            End If

        End Sub

        ''' <summary>
        ''' Return values contained by settings table for UEL
        ''' </summary>
        ''' <returns>Array of values contained by UEL settings.</returns>
        ''' <remarks></remarks>
        Private Function GetCurrentValues(ByVal group As DECSLibrary.Limiter.UEL.Group) As DECSLibrary.Limiter.UEL.UELPoint()

            ' Returns five points, since Output(4) has indices 0 to 4. Point i takes kW from X1 +
            ' i and kVAR from Y1 + i, each as Current / Scale in Double, so raw 1500 with Scale 10
            ' gives 150. An unmatched group leaves both start indices at 0.
            Dim theXIndex As Integer
            Dim theYIndex As Integer
            Dim Output(4) As DECSLibrary.Limiter.UEL.UELPoint
            Dim i As Integer

            Select Case group
                Case DECSLibrary.Limiter.UEL.Group.Primary
                    theXIndex = Index.X1_1
                    theYIndex = Index.Y1_1
                Case DECSLibrary.Limiter.UEL.Group.Secondary
                    theXIndex = Index.X1_2
                    theYIndex = Index.Y1_2
            End Select

            For i = 0 To 4
                With AppUtils.Settings(TABLE).Item(theXIndex + i)
                    Output(i).kW = CDbl(.Current) / CDbl(.Scale)
                End With

                With AppUtils.Settings(TABLE).Item(theYIndex + i)
                    Output(i).kVAR = CDbl(.Current) / CDbl(.Scale)
                End With
            Next

            Return Output

        End Function

        ''' <summary>
        ''' Plot internally-generated UEL curve data.
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub PlotUELInternalData(ByVal group As DECSLibrary.Limiter.UEL.Group)

            ' The internal curve needs only the first kVAR value and the cached rated kVA. The
            ' five points are still read so that the visible controls match the group's curve
            ' option.
            Dim currentValues() As DECSLibrary.Limiter.UEL.UELPoint
            Dim maxVArValue As Single
            Dim numOfValidPoints As Integer

            currentValues = GetCurrentValues(group)
            maxVArValue = GetY1Value(group)

            ' Enable/Disable the correct pairs of kW/kVAR controls and
            ' obtain the number of valid points so that we can plot
            ' the curve.
            numOfValidPoints = GetNumOfValidPoints(currentValues)
            EnableValidControls(group, numOfValidPoints)

            ' Calculate X / Y data points.
            CalculateInternalCurveParams(maxVArValue, _ratedKVA, group)

        End Sub

        ''' <summary>
        ''' 51 and 261 equal Index.Y1_1 and Index.Y1_2, so this reads the same first kVAR as
        ''' GetCurrentValues, returned as Single. An unmatched group reads index 0.
        ''' </summary>
        Private Function GetY1Value(ByVal group As DECSLibrary.Limiter.UEL.Group) As Single

            Dim Y1IDX As Integer
            Dim Output As Single = 0

            Select Case group
                Case DECSLibrary.Limiter.UEL.Group.Primary
                    Y1IDX = 51
                Case DECSLibrary.Limiter.UEL.Group.Secondary
                    Y1IDX = 261
            End Select

            With AppUtils.Settings.Item(TABLE)(Y1IDX.ToString)
                Output = CSng(.Current / .Scale)
            End With

            Return Output

        End Function


#End Region

#Region " Updating "

        Public Sub UpdateMaxValues()

            Dim iXIndex As Integer
            Dim iYIndex As Integer
            ' Rated kVA is Current / Scale from the CFG table, for example 2000 / 10 = 200, and
            ' MaxVal becomes 1.5 times that, 300. MaxVal drives both the point limits and the
            ' chart range, so each group's limits are updated before that group is replotted.
            With AppUtils.Settings.Item(_CFG)(CStr(Index.RatedKVA))
                _ratedKVA = .Current / .Scale
            End With

            _ratedKVA = _ratedKVA

            ' Set the maximum value allowed based upon the rated kVA.
            Me.MaxVal = _ratedKVA * 1.5

            ' Replot UEL data.
            iXIndex = 46
            ' 46/51 and 256/261 are the X1 and Y1 indices of the primary and secondary groups in
            ' Index.
            iYIndex = 51
            UpdateMaxValuesForGroup(iXIndex, iYIndex)
            PlotUELData(DECSLibrary.Limiter.UEL.Group.Primary)

            ' Replot UEL data.
            iXIndex = 256
            iYIndex = 261
            UpdateMaxValuesForGroup(iXIndex, iYIndex)
            PlotUELData(DECSLibrary.Limiter.UEL.Group.Secondary)

        End Sub

        ''' <summary>
        ''' Sets the Max of all five kW and all five kVAR settings to the whole part of MaxVal in
        ''' raw units. Fix drops the fraction, then multiplying by Scale converts back, so MaxVal
        ''' 300.75 with Scale 10 gives 3000.
        ''' </summary>
        Private Sub UpdateMaxValuesForGroup(ByVal indexXOffset As Integer, ByVal indexYOffset As Integer)

            For i As Integer = 0 To 4

                With AppUtils.Settings(TABLE).Item(indexXOffset + i)
                    .Max = Fix(Me.MaxVal) * CDbl(.Scale)
                End With

                With AppUtils.Settings(TABLE).Item(indexYOffset + i)
                    .Max = Fix(Me.MaxVal) * CDbl(.Scale)
                End With

            Next i

        End Sub

#End Region

#End Region

#Region " Event Handlers "

        ''' <summary>
        ''' Handles the base class event by re-applying control visibility for the reported group.
        ''' </summary>
        Private Sub EnableControlsForValidPoints_Handler(ByVal group As DECSLibrary.Limiter.UEL.Group, ByVal numOfValidPoints As Integer) Handles MyBase.EnableControlsForValidPoints
            EnableValidControls(group, numOfValidPoints)
        End Sub

        ''' <summary>
        ''' Shown when the base class raises ValidPointsError; the caption joins the product name
        ''' and the curve-data title.
        ''' </summary>
        Private Sub ValidPointsError_handler() Handles MyBase.ValidPointsError

            MessageBox.Show(MLString.ml_string(1973, "The Real Power (kW) values should be entered in increasing order to view the correct custom UEL Curve used by the unit."),
                Application.ProductName & " " & MLString.ml_string(1975, "Custom UEL Curve Data"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Sub

        ''' <summary>
        ''' Decides how many kW/kVAR pairs to show from the group's curve option. Custom shows 3
        ''' pairs when that group's 3-point box is checked and 5 otherwise. Any other option keeps
        ''' the starting count of 1. The group also decides which set of controls, _1 or _2, is
        ''' changed.
        ''' </summary>
        Public Sub EnableValidControls(ByVal group As DECSLibrary.Limiter.UEL.Group, ByVal numOfValidPoints As Integer)

            Dim uelCurve As DECSLibrary.Limiter.UEL.CurveOptions
            Dim i As Integer
            Dim limiterScreen As LimiterForm = CType(AppObjects.AppScreens.r(AppObjects.AppScreens.ScnName(Screens.Index.LIMITERS)), LimiterForm)
            Dim flagEnableControl(4) As Boolean
            Dim numOfInvalidPairs As Integer = 1  ' Counter minus one to enable data point.

            ' Determine which curve we are using currently.
            Select Case group
                Case DECSLibrary.Limiter.UEL.Group.Primary
                    uelCurve = CurveOption1
                Case DECSLibrary.Limiter.UEL.Group.Secondary
                    uelCurve = CurveOption2
            End Select

            ' If we have a UEL curve for which we need to process
            ' the number of valid and invalid data points...
            If (uelCurve = DECSLibrary.Limiter.UEL.CurveOptions.Custom) Then
                ' Enable/Disable the correct pairs of kW/kVAR controls and
                ' obtain the number of valid points so that we can plot
                ' the curve.
                Select Case group
                    Case DECSLibrary.Limiter.UEL.Group.Primary
                        With limiterScreen
                            If (.ui3PointCurve1.Checked) Then
                                numOfInvalidPairs = 3
                            Else
                                numOfInvalidPairs = 5
                            End If
                        End With
                    Case DECSLibrary.Limiter.UEL.Group.Secondary
                        With limiterScreen
                            If (.ui3PointCurve2.Checked) Then
                                numOfInvalidPairs = 3
                            Else
                                numOfInvalidPairs = 5
                            End If
                        End With
                End Select

            End If

            ' Initialize flag array for user interface
            For i = 0 To numOfInvalidPairs - 1
                ' Pairs 0 to count − 1 are marked visible; with a count of 5 nothing is cleared
                ' below.
                flagEnableControl(i) = True
            Next i

            ' If we have invalid entries, disable corresponding controls.
            If (numOfInvalidPairs < 5) Then
                ' With 3 pairs, indices 3 and 4 become False, which hides pairs 4 and 5 together
                ' with their labels.
                For i = numOfInvalidPairs To 4
                    flagEnableControl(i) = False
                Next i

                ' However, since we hide invalid controls on the Custom
                ' UEL curve entry screen, we won't need to disable them.
            End If

            ' As described above, we will disable invalid controls on 
            ' the Custom UEL curve entry screen; otherwise, we will 
            ' just hide them.
            With limiterScreen
                Select Case group

                    Case DECSLibrary.Limiter.UEL.Group.Primary
                        ' In the single-pair case the first kW box is disabled while its kVAR box
                        ' stays visible; with 3 or 5 pairs it is enabled. Labels are toggled only
                        ' for pairs 4 and 5.
                        If (numOfInvalidPairs = 1) Then
                            .uiKw1_1.Enabled = Not (flagEnableControl(0))
                        Else
                            .uiKw1_1.Enabled = flagEnableControl(0)
                        End If

                        .uiKVar1_1.Visible = flagEnableControl(0)
                        .uiKw2_1.Visible = flagEnableControl(1)
                        .uiKVar2_1.Visible = flagEnableControl(1)
                        .uiKw3_1.Visible = flagEnableControl(2)
                        .uiKVar3_1.Visible = flagEnableControl(2)
                        .uiKw4_1.Visible = flagEnableControl(3)
                        .uiKVar4_1.Visible = flagEnableControl(3)
                        .lblKW4_1.Visible = flagEnableControl(3)
                        .lblKVAR4_1.Visible = flagEnableControl(3)
                        .uiKw5_1.Visible = flagEnableControl(4)
                        .uiKVar5_1.Visible = flagEnableControl(4)
                        .lblKW5_1.Visible = flagEnableControl(4)
                        .lblKVAR5_1.Visible = flagEnableControl(4)

                    Case DECSLibrary.Limiter.UEL.Group.Secondary
                        ' Mirrors the primary case using the _2 controls.
                        If (numOfInvalidPairs = 1) Then
                            .uiKw1_2.Enabled = Not (flagEnableControl(0))
                        Else
                            .uiKw1_2.Enabled = flagEnableControl(0)
                        End If

                        .uiKVar1_2.Visible = flagEnableControl(0)
                        .uiKw2_2.Visible = flagEnableControl(1)
                        .uiKVar2_2.Visible = flagEnableControl(1)
                        .uiKw3_2.Visible = flagEnableControl(2)
                        .uiKVar3_2.Visible = flagEnableControl(2)
                        .uiKw4_2.Visible = flagEnableControl(3)
                        .uiKVar4_2.Visible = flagEnableControl(3)
                        .lblKW4_2.Visible = flagEnableControl(3)
                        .lblKVAR4_2.Visible = flagEnableControl(3)
                        .uiKw5_2.Visible = flagEnableControl(4)
                        .uiKVar5_2.Visible = flagEnableControl(4)
                        .lblKW5_2.Visible = flagEnableControl(4)
                        .lblKVAR5_2.Visible = flagEnableControl(4)
                End Select
            End With

        End Sub

        ''' <summary>
        ''' Uses CurveOption1 for the primary group and CurveOption2 for the secondary, so a change
        ''' to either property takes effect at the next call.
        ''' </summary>
        Public Sub PlotUELData(ByVal group As DECSLibrary.Limiter.UEL.Group)

            Select Case group
                Case DECSLibrary.Limiter.UEL.Group.Primary
                    PlotUELDataWithOption(DECSLibrary.Limiter.UEL.Group.Primary, CurveOption1)
                Case DECSLibrary.Limiter.UEL.Group.Secondary
                    PlotUELDataWithOption(DECSLibrary.Limiter.UEL.Group.Secondary, CurveOption2)
            End Select

        End Sub

        Public Sub ReadRatedkVA()

            ' Requests the rated kVA from CFG only while connected. This method does not touch
            ' _ratedKVA; UpdateMaxValues reads the stored setting afterwards.
            If (AppUtils.Comm.IsConnected) Then
                AppUtils.Comm.ReadSetting(AppScreens.MainMDI, _CFG, Index.RatedKVA, True, True)
            End If

        End Sub

#End Region

    End Class

#End Region

#Region " AppVoltsPerHertz class "

    ''' <summary>
    ''' Keeps the high level of a pair in the STP table at or above the low level, comparing raw
    ''' values. The high setting's Min follows the low value, and UpdateHighValue raises the high
    ''' Current when it has fallen below.
    ''' </summary>
    Public Class AppVoltsPerHertz

#Region " Class Data "

        ' ** Volts Per Hertz Member Variables **
        Public Const TABLE As String = "STP"

        ''' <summary>
        ''' Raised only when UpdateHighValue had to change the high value.
        ''' </summary>
        Public Event RefreshControls()

        Public Enum Index
            HighLevel = 24
            LowLevel = 25
        End Enum

#End Region

#Region " Constructors "

#End Region

#Region " Methods "

#Region " Update Values "

        ''' <summary>
        ''' Update high values.
        ''' </summary>
        ''' <param name="sender"></param>
        ''' <param name="e"></param>
        ''' <remarks></remarks>
        Public Sub HighValue_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
            ' Resets the high setting's Min to the current low value; sender and e are ignored.
            UpdateHighValueRanges()
        End Sub

        Private Sub UpdateHighValueRanges()
            ' GetLowValue defaults to unscaled, so the Min is a raw value like the other ranges.
            ' Its Single result is rounded to Integer on the way in.
            SetHighValueRanges(GetLowValue())
        End Sub

        Private Sub SetHighValueRanges(ByVal minValue As Integer)

            Dim settingIndex As Integer

            Try
                With AppUtils.Settings
                    settingIndex = Index.HighLevel

                    ' Only Min changes here; the existing high Current is not checked against it.
                    .Item(TABLE).Item(settingIndex).Min = minValue
                End With
            Catch ex As Exception
                AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & ControlChars.NewLine & ex.StackTrace)
            End Try

        End Sub

        ''' <summary>
        ''' Example: low 110 and high 100 set the high value to 110, send it when connected and
        ''' raise RefreshControls. Equal or larger high values leave everything unchanged.
        ''' </summary>
        Public Sub UpdateHighValue()

            Dim flagAdjustedMax As Boolean = False
            Dim lowValue As Integer = GetLowValue()
            Dim highValue As Integer = GetHighValue()

            If (highValue < lowValue) Then
                SetHighValue(lowValue)
                flagAdjustedMax = True
            End If

            If (flagAdjustedMax) Then
                RaiseEvent RefreshControls()
            End If

        End Sub

        ''' <summary>
        ''' Return the Iofflevel value.
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks>Accesses directly the local settings collection and returns appropriate value.</remarks>
        Public Function GetHighValue(Optional ByVal flagScaled As Boolean = False) As Single

            ' Unscaled by default, unlike the OEL getters, whose scaled argument defaults to True.
            Dim Output As Single

            Dim localSettings As AppSettingsUtilities = AppUtils.AppSettingsUtils
            Dim settingIndex As Integer = Index.HighLevel

            If flagScaled Then
                Output = localSettings.GetCurrent(TABLE, settingIndex) / localSettings.GetScale(TABLE, settingIndex)
            Else
                Output = localSettings.GetCurrent(TABLE, settingIndex)
            End If

            localSettings = Nothing

            Return Output

        End Function

        ''' <summary>
        ''' Return the Ionlevel value.
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks>Accesses directly the local settings collection and returns appropriate value.</remarks>
        Public Function GetLowValue(Optional ByVal flagScaled As Boolean = False) As Single

            ' Same pattern as GetHighValue, for the low-level setting.
            Dim Output As Single

            Dim localSettings As AppSettingsUtilities = AppUtils.AppSettingsUtils
            Dim settingIndex As Integer = Index.LowLevel

            If flagScaled Then
                Output = localSettings.GetCurrent(TABLE, settingIndex) / localSettings.GetScale(TABLE, settingIndex)
            Else
                Output = localSettings.GetCurrent(TABLE, settingIndex)
            End If

            localSettings = Nothing

            Return Output

        End Function

        ''' <summary>
        ''' Produces the same prior-value text as the OEL GetPreValue, including the
        ''' culture-dependent formatting, but reads the STP table.
        ''' </summary>
        Private Function GetPreValue(ByVal index As String) As String

            Dim Output As String = ""

            Dim Current, Scale As Integer

            Dim localSettings As DECSLibrary.Settings_Collection = AppUtils.Settings
            Current = localSettings(TABLE).Item(index).Current
            Scale = localSettings(TABLE).Item(index).Scale
            Output = CStr(Current / Scale)
            localSettings = Nothing

            Return Output

        End Function

        ''' <summary>
        ''' Forwards only while connected, with the same arguments as the OEL version but table STP.
        ''' </summary>
        Private Sub SendUpdatedValueToUnit(ByVal index As String, ByVal preValue As String)

            Const LOG_DATA_VALUES As Boolean = True
            Const WITHOUT_PASSWORD As Boolean = False

            With AppUtils.Comm

                If (.IsConnected) Then
                    .EditSetting(TABLE, index, preValue, "", LOG_DATA_VALUES, WITHOUT_PASSWORD)
                End If

            End With

        End Sub

        ''' <summary>
        ''' Captures the old high value's text, stores the new raw value, then sends. Failures are
        ''' logged and swallowed, so UpdateHighValue still raises RefreshControls afterwards.
        ''' </summary>
        Private Sub SetHighValue(ByVal value As Integer)

            Dim preValue As String
            Dim settingIndex As Integer

            Try
                With AppUtils.Settings
                    settingIndex = Index.HighLevel

                    preValue = GetPreValue(CStr(settingIndex))

                    .Item(TABLE).Item(settingIndex).Current = value

                    ' Send updated value to unit if necessary.
                    SendUpdatedValueToUnit(CStr(settingIndex), preValue)
                End With
            Catch ex As Exception
                AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & ControlChars.NewLine & ex.StackTrace)
            End Try

        End Sub

#End Region

#End Region

#Region " Event Handlers "

#End Region

    End Class

#End Region

End Class

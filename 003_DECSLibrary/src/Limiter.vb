' Builds limiter curves as arrays of X and Y values and hands them to listeners through the
' RefreshCurve events, without drawing anything itself. TakeoverOEL turns IMax, IMin and a time
' dial into an inverse-time curve that is clamped to IMax before TMin and to IMin after TMax. If
' the IMax/IMin ratio is too large, it raises CalculateCurveParamError instead. UEL either builds
' a 152-point internal curve from kVAR values or a seven-point custom curve from five user points.
' For the custom curve it first counts and checks the points, raising ValidPointsError or
' EnableControlsForValidPoints. Each class sets its Plotting flag while its RefreshCurve event is
' being raised.
Imports System.Math
Imports System.Windows.Forms

Public Class Limiter
    ''' <summary>
    ''' Works from the time equation t = A*TimeDial / (B + Sqrt(C + D*M)), where M is an output
    ''' level divided by IMin/1.03; CalculateCurveParams is the public entry and ends by raising
    ''' RefreshCurve.
    ''' </summary>
    Public Class TakeoverOEL
        Public Delegate Sub UpdateLogEventHandler(ByVal Message As String)
        Public Event UpdateLog As UpdateLogEventHandler

        Public Delegate Sub CalculateCurveParamErrorEventHandler(ByVal MaxMinRatio As Single)
        Public Event CalculateCurveParamError As CalculateCurveParamErrorEventHandler

        Public Structure CurveConstants
            Public Count As Integer
            Public Const A_TERM As Single = -95.908
            Public Const B_TERM As Single = -17.165
            Public Const C_TERM As Single = 490.864
            Public Const D_TERM As Single = -191.816
            Public Const ASYMPT As Single = 1.03
            Public Const DELTA As Single = 20
            ''' <summary>
            ''' The square root stays real only while C_TERM + D_TERM*M &gt; 0, that is M below
            ''' about 2.559; since M = 1.03*IMax/IMin at TMin, rejecting ratios at or above 2.48
            ''' keeps M under about 2.554.
            ''' </summary>
            Public Const MAX_IMAX_IMIN_RATIO As Single = 2.48
        End Structure
        Private _CurveConstants As CurveConstants

        Public Enum Series As Integer
            Offline
            Online
        End Enum

        Public Enum CurveOption As Integer
            ClearAll
            PlotOnline
            PlotOffline
        End Enum

        Public Enum Group As Integer
            Primary
            Secondary
        End Enum

        Public Delegate Sub RefreshCurveEventHandler(ByVal p_Group As Group, ByVal p_Series As Series, ByVal XData() As Double, ByVal YData() As Double)
        Public Event RefreshCurve As RefreshCurveEventHandler

        ''' <summary>
        ''' True only while PlotOELCurves is raising RefreshCurve and running FixXAxis, so a handler
        ''' can tell the call came from a calculated plot.
        ''' </summary>
        Private _Plotting As Boolean
        Public ReadOnly Property Plotting() As Boolean
            Get
                Return Me._Plotting
            End Get
        End Property


        Private Sub PlotOELCurves(ByVal XData() As Double, ByVal YData() As Double, ByVal p_Option As CurveOption, ByVal p_Group As Group)
            _Plotting = True

            ' Drivers should listen the event and paint a OEL curve.
            Select Case p_Option
                Case CurveOption.PlotOnline
                    RaiseEvent RefreshCurve(p_Group, Series.Online, XData, YData)
                Case CurveOption.PlotOffline
                    RaiseEvent RefreshCurve(p_Group, Series.Offline, XData, YData)
                ' ClearAll lands here and is sent as the Offline series, the same as PlotOffline.
                Case Else
                    RaiseEvent RefreshCurve(p_Group, Series.Offline, XData, YData)
            End Select

            FixXAxis(p_Group, XData)

            ' Turn it off so that CustomOEL can be handled.
            _Plotting = False
        End Sub

        Private Sub FixXAxis(ByVal p_Group As Group, ByVal XData() As Double)
            Select Case p_Group
                Case Group.Primary
                Case Group.Secondary
            End Select
        End Sub

        ''' <summary>
        ''' Rejects a too-large IMax/IMin ratio, then samples the curve at 106 points from time 0 to
        ''' 1.05*TMax and plots it; errors are shown and logged instead of thrown.
        ''' </summary>
        Public Sub CalculateCurveParams(ByVal p_IMax As Single _
                                        , ByVal p_IMin As Single _
                                        , ByVal p_TimeDial As Single _
                                        , ByVal p_Option As CurveOption _
                                        , ByVal p_Group As Group)
            Try
                ' 1.03 is for asymptote.
                Dim AsymtValue As Single = p_IMin / CurveConstants.ASYMPT

                If p_IMin <> 0 Then
                    ' A zero IMin skips this check; AsymtValue being zero handles that case below.
                    If p_IMax / p_IMin >= CurveConstants.MAX_IMAX_IMIN_RATIO Then
                        RaiseEvent CalculateCurveParamError(CurveConstants.MAX_IMAX_IMIN_RATIO)
                        Exit Sub
                    End If
                End If

                Dim TMax As Single
                ' TMax is the time at which M equals ASYMPT, where the curve output is exactly
                ' IMin; with these constants the denominator is about -0.0392, so TMax is roughly
                ' 2450 times the time dial.
                TMax = CurveConstants.A_TERM * p_TimeDial / (CurveConstants.B_TERM + Sqrt(CurveConstants.C_TERM + CurveConstants.D_TERM * (CurveConstants.ASYMPT)))

                ' The X step. TMax * 1.05 / (0.01 * TMax) is 105 for any nonzero TMax, which
                ' gives arrays of 106 points.
                Dim Delta As Single = 0.01 * TMax

                ' A zero time dial makes TMax and Delta zero, so this is 0/0, whose conversion to
                ' Integer throws and ends in the Catch block with no plot.
                Dim count As Integer = TMax * 1.05 / Delta
                Dim XData(count) As Double
                Dim YData(count) As Double

                ' During the starting time, i.e. when t < TMin,
                ' the output limit is IMAX.
                Dim TMin As Single
                ' With IMin zero, every Y becomes x * 0, TMin stays 0 and points past TMax take
                ' IMin, so the whole curve is zero.
                If AsymtValue = 0 Then
                    TMin = 0
                    YData(0) = 0
                Else
                    ' At TMin the computed curve value equals IMax, so clamping to IMax before it
                    ' leaves no step.
                    TMin = CurveConstants.A_TERM * p_TimeDial / (CurveConstants.B_TERM + Sqrt(CurveConstants.C_TERM + CurveConstants.D_TERM * (p_IMax / AsymtValue)))
                    YData(0) = p_IMax
                End If

                Dim iTime As Integer
                For iTime = 1 To count
                    ' X runs from Delta to 1.05 * TMax in steps of Delta.
                    XData(iTime) = iTime * Delta

                    ' Solves the time equation for M at this sample time; scaling by AsymtValue
                    ' then turns M = 1.03 at TMax into exactly IMin.
                    Dim x As Single = (CurveConstants.C_TERM - (CurveConstants.A_TERM * p_TimeDial / XData(iTime) - CurveConstants.B_TERM) ^ 2) / _
                            -CurveConstants.D_TERM
                    YData(iTime) = x * AsymtValue

                    ' Samples before TMin are held at IMax and those after TMax at IMin; only
                    ' samples in between keep the computed value.
                    If XData(iTime) < TMin Then
                        YData(iTime) = p_IMax
                    ElseIf XData(iTime) > TMax Then
                        YData(iTime) = p_IMin
                    End If
                Next

                PlotOELCurves(XData, YData, p_Option, p_Group)
            Catch ex As Exception
                ' The exception is shown with its stack trace and also logged through UpdateLog;
                ' the method then returns normally.
                MessageBox.Show(ex.StackTrace, ex.Message)
                RaiseEvent UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace)
            End Try

        End Sub

    End Class

    Public Class UEL
        ' CONSTANTS FOR ACTIVE POWER LIMITER
        Public Const NUM_OF_POINTS As Integer = 5

        Public Structure CurveConstants
            Public Count As Integer
            Public Const AUTO_MAX_POINTS As Integer = 150
            Public Const AUTO_COEF As Single = 0.49
            Public Const AUTO_OFFSET As Integer = 0
        End Structure
        Private _constants As CurveConstants

        Public Structure UELPoint
            Public kW As Single
            Public kVAR As Single
        End Structure

#Region "Events"
        Public Delegate Sub UpdateLogEventHandler(ByVal message As String)
        Public Event UpdateLog As UpdateLogEventHandler

        Public Delegate Sub EnableControlsForValidPointsEventHandler(ByVal group As Group, ByVal numOfValidPoints As Integer)
        Public Event EnableControlsForValidPoints As EnableControlsForValidPointsEventHandler

        Public Delegate Sub ValidPointsErrorEventHandler()
        Public Event ValidPointsError As ValidPointsErrorEventHandler

#End Region

        Public Enum Series As Integer
            UEL
        End Enum

        Public Enum CurveOptions As Integer
            Custom
            Internal
        End Enum

        Public Enum Group As Integer
            Primary
            Secondary
        End Enum

        Public Delegate Sub RefreshCurveEventHandler(ByVal group As Group, ByVal series As Series, ByVal curveOption As CurveOptions, ByVal xData() As Double, ByVal yData() As Double)
        Public Event RefreshCurve As RefreshCurveEventHandler

        Private _plotting As Boolean
        Public ReadOnly Property Plotting() As Boolean
            Get
                Return Me._plotting
            End Get
        End Property

        Private _maxdata As Single
        Public Property MaxVal() As Single
            Get
                Return Me._maxdata
            End Get
            Set(ByVal value As Single)
                Me._maxdata = value
            End Set
        End Property

        Private _curveOption1 As CurveOptions
        Public Property CurveOption1() As CurveOptions
            Get
                Return Me._curveOption1
            End Get
            Set(ByVal value As CurveOptions)
                Me._curveOption1 = value
            End Set
        End Property

        Private _curveOption2 As CurveOptions
        Public Property CurveOption2() As CurveOptions
            Get
                Return Me._curveOption2
            End Get
            Set(ByVal value As CurveOptions)
                Me._curveOption2 = value
            End Set
        End Property


        Private Sub PlotUELCurve(ByVal xData() As Double, ByVal yData() As Double, ByVal curveOption As CurveOptions, ByVal group As Group)
            _plotting = True
            ' Drivers should listen the event and paint a UEL curve.
            RaiseEvent RefreshCurve(group, Series.UEL, curveOption, xData, yData)

            _plotting = False
        End Sub

        ''' <summary>
        ''' Builds 152 points whose X falls from 1.5*kVarMax to 0 and whose Y is kVarValue*(1 -
        ''' 0.49*f^2) floored at zero, f being the step factor, and plots them as the Internal
        ''' option.
        ''' </summary>
        Public Sub CalculateInternalCurveParams(ByVal kVarValue As Single, ByVal kVarMax As Single, ByVal group As Group)

            Dim CCAutoX(CurveConstants.AUTO_MAX_POINTS + 1) As Double
            Dim CCAutoY(CurveConstants.AUTO_MAX_POINTS + 1) As Double
            Dim i As Integer

            'good idea to initialize curve to zeros before starting...
            For i = 0 To CurveConstants.AUTO_MAX_POINTS + 1
                CCAutoX(i) = 0
                CCAutoY(i) = 0
            Next

            CCAutoX(0) = kVarValue

            For i = 1 To CurveConstants.AUTO_MAX_POINTS
                ' f goes from 1.50 at i = 1 down to 0.01 at i = 150; with kVarMax 1000, X runs
                ' 1500, 1490, and so on down to 10.
                CCAutoX(i) = kVarMax * CSng((CurveConstants.AUTO_MAX_POINTS - (i - 1)) / 100)
                Dim x As Single = kVarValue * CSng((CurveConstants.AUTO_MAX_POINTS - (i - 1)) / 100) '-- y = mx + b (b set to zero)
                If kVarValue = 0 Then
                    CCAutoY(i) = 0
                Else
                    Dim kVAR_OEL_ratio As Single = x / kVarValue
                    ' The ratio equals f, so with kVarValue 100, f = 1 gives 51, f = 1.5 gives
                    ' -10.25, which is floored to 0, and Y is zero for every f at or above about
                    ' 1.43.
                    CCAutoY(i) = -((CurveConstants.AUTO_COEF * CSng((kVAR_OEL_ratio) ^ 2)) - 1) * kVarValue
                    If CCAutoY(i) < 0 Then
                        CCAutoY(i) = 0
                    End If
                End If
            Next

            '--move first point to beginning of curve and move last two points up one for plotting
            CCAutoX(0) = CCAutoX(1)
            ' Afterwards indices 0 and 1 both sit at X = 1.5*kVarMax, and indices 150 and 151 both
            ' sit at X = 0 with the Y of index 149 (f = 0.02).
            CCAutoY(0) = CCAutoY(1)
            CCAutoX(CurveConstants.AUTO_MAX_POINTS) = 0
            CCAutoY(CurveConstants.AUTO_MAX_POINTS) = CCAutoY(CurveConstants.AUTO_MAX_POINTS - 1)
            CCAutoY(CurveConstants.AUTO_MAX_POINTS + 1) = CCAutoY(CurveConstants.AUTO_MAX_POINTS) + 0

            PlotUELCurve(CCAutoX, CCAutoY, CurveOptions.Internal, group)
        End Sub
        ''' <summary>
        ''' Returns True when the points were rejected and False after plotting. Padding writes into
        ''' the caller's array, since arrays are references. Example: kW 0, 10, 20, 0, 0 with kVAR
        ''' 50, 40, 30, 0, 0 gives three valid points and plots (0,50), (0,50), (10,40), (20,30),
        ''' (20,0), (20,0), (20,0).
        ''' </summary>
        Public Function CalculateCustomCurveParams(ByVal points() As UELPoint, ByVal group As Group) As Boolean
            Dim xdata(6) As Double
            Dim ydata(6) As Double

            Dim numOfValidPoints As Integer = GetNumOfValidPoints(points)

            Dim retCode As Boolean = False
            If CheckValidPoints(points, numOfValidPoints) = True Then
                ' Error in valid points. User is informed. So we can get out from here.
                retCode = True
                Return retCode
            End If

            RaiseEvent EnableControlsForValidPoints(group, numOfValidPoints)

            If (numOfValidPoints < NUM_OF_POINTS) Then
                For i1 As Integer = numOfValidPoints To 4
                    points(i1).kW = points(numOfValidPoints - 1).kW
                    points(i1).kVAR = 0 'postpone until next power flow start
                Next
            End If

            Dim finalPoints() As UELPoint = GetFinalPoints(points, numOfValidPoints)

            For i2 As Integer = 0 To 6
                xdata(i2) = finalPoints(i2).kW
                ydata(i2) = finalPoints(i2).kVAR
            Next
            PlotUELCurve(xdata, ydata, CurveOptions.Custom, group)
            Return retCode
        End Function

        ''' <summary>
        ''' Adds a point at kW 0 carrying the first point's kVAR and one at the last valid kW with
        ''' kVAR 0, so the curve starts on the kVAR axis and ends on the kW axis.
        ''' </summary>
        Private Function GetFinalPoints(ByVal points() As UELPoint, ByVal numOfValidPoints As Integer) As UELPoint()
            ' len is always 7.
            Dim finalPoints(6) As UELPoint

            finalPoints(0).kW = 0
            finalPoints(0).kVAR = points(0).kVAR

            For i As Integer = 0 To 4
                finalPoints(i + 1).kW = points(i).kW
                finalPoints(i + 1).kVAR = points(i).kVAR
            Next
            finalPoints(6).kW = points(numOfValidPoints - 1).kW
            finalPoints(6).kVAR = 0

            Return finalPoints
        End Function

        ' Returns number of valid points in a given curve
        Public Function GetNumOfValidPoints(ByVal points() As UELPoint) As Integer

            ' Neither KW nor KVAR can be negative
            Dim numOfValidPoints As Integer = 1
            ' Point 0 always counts; the scan stops at the first later point whose kW and kVAR are
            ' both zero or negative, so positive points after it are ignored, and a full set
            ' returns 5.
            For i As Integer = 1 To NUM_OF_POINTS - 1
                If points(i).kW <= 0 And points(i).kVAR <= 0 Then
                    numOfValidPoints = i
                    Exit For
                End If
                numOfValidPoints += 1
            Next

            Return numOfValidPoints
        End Function

        ' Returns boolean 
        Private Function CheckValidPoints(ByVal points() As UELPoint, ByVal numOfValidPoints As Integer) As Boolean
            ' True means failure: a single valid point returns True without raising
            ' ValidPointsError, while a kW that drops between consecutive valid points raises it;
            ' equal kW passes.
            Dim success As Boolean = False

            ' Only origin point is valid. Nothing else.
            If numOfValidPoints = 1 Then
                success = True
                Return success
            End If

            For i As Integer = 1 To numOfValidPoints - 1
                If points(i).kW < points(i - 1).kW Then
                    RaiseEvent ValidPointsError()
                    success = True
                    Return success
                End If
            Next

            Return success
        End Function

        ' REFRESH CURVE EVENT
        Private Sub UEL_RefreshCurve(ByVal group As Group, ByVal series As Series, ByVal curveOption As CurveOptions, ByVal xData() As Double, ByVal yData() As Double) Handles Me.RefreshCurve
            ' This is just a place holder.
        End Sub
    End Class
End Class

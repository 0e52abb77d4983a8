Imports System.IO
Imports System.Threading
Imports DECSLibrary

''' <summary>
''' Covers settings loading, the takeover OEL and UEL curve arithmetic, event-log writes from
''' several threads, and how settings files are stored and loaded.
''' </summary>
Public Class DECSLibraryTests

    <Fact>
    Public Sub InitSettingsLoadsRowsSkipsSpareAndIndexZeroAndDefaultsAbsentColumns()
        ' The first SPT row fills every column, and row 13 has only Index and Name. The Index 0
        ' row and the row named Spare are expected to be skipped. The CFG group's only row has
        ' Index 0, so that group must end up empty.
        Dim xml As String =
            "<UnitSettings>" &
            "<SPT><Index>12</Index><Group>SPT</Group><Address>VREF</Address><Name>Voltage Setpoint</Name>" &
            "<Default>100</Default><Min>70</Min><Max>120</Max><Step>0.1</Step><Scale>10</Scale><Unit>%</Unit>" &
            "<BESTComs_Unit>NONE</BESTComs_Unit><CC_Field>1+</CC_Field><Modbus_ID>3</Modbus_ID><Modbus_Register>40001</Modbus_Register>" &
            "<Modbus_Description>Vref</Modbus_Description><Modbus_DataType>Float</Modbus_DataType><Modbus_Range_Check>Yes</Modbus_Range_Check>" &
            "<Access>RW</Access><Format>#0.0</Format><Current> 1000 </Current><Description>Setpoint</Description><Print_Description>Vref</Print_Description></SPT>" &
            "<SPT><Index>13</Index><Name>Only Name</Name></SPT>" &
            "<SPT><Index>0</Index><Name>Converted</Name></SPT>" &
            "<SPT><Index>14</Index><Name>Spare</Name></SPT>" &
            "<CFG><Index>0</Index><Name>Nothing Valid</Name></CFG>" &
            "</UnitSettings>"
        Dim file As String = Path.GetTempFileName()
        Try
            IO.File.WriteAllText(file, xml)
            Dim settings As New Settings_Collection
            Dim utilities As New SettingsUtilities
            utilities.InitSettings(file, settings)

            ' CFG must still be reachable as a group with no rows, even though its only row was
            ' skipped.
            Assert.Equal(0, settings("CFG").Count)
            Dim spt As Settings = settings("SPT")
            Assert.Equal(2, spt.Count)
            ' Rows are keyed by their Index text, so "12" finds the full row.
            Dim full As Setting = spt("12")
            Assert.Equal("VREF", full.Address)
            Assert.Equal("0.1", full.StepVal)
            ' BESTComs_Unit NONE is expected to read as "", and Current " 1000 " to come back
            ' trimmed to "1000".
            Assert.Equal("", full.BestcomsUnit)
            Assert.Equal("1000", full.Current)
            Assert.Equal("#0.0", full.Format)

            ' Expected defaults for absent columns: Group, Address and Print_Description become
            ' SettingsUtilities.NULL; Default, Min, Max and Current become "0"; Step and Scale
            ' become "1"; CC_Field becomes "0+"; Format becomes "#0"; BESTComs_Unit becomes "".
            Dim bare As Setting = spt("13")
            Assert.Equal("Only Name", bare.Name)
            Assert.Equal(SettingsUtilities.NULL, bare.Group)
            Assert.Equal(SettingsUtilities.NULL, bare.Address)
            Assert.Equal("0", bare.DefaultVal)
            Assert.Equal("0", bare.Min)
            Assert.Equal("0", bare.Max)
            Assert.Equal("1", bare.StepVal)
            Assert.Equal("1", bare.Scale)
            Assert.Equal("", bare.BestcomsUnit)
            Assert.Equal("0+", bare.CCField)
            Assert.Equal("#0", bare.Format)
            Assert.Equal("0", bare.Current)
            Assert.Equal(SettingsUtilities.NULL, bare.PrintDescription)
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    ''' <summary>
    ''' An independent copy of the curve formula the limiter is expected to follow. With time dial
    ''' 0.5 and IMin 1, x = 100 gives (490.864 - 16.685^2) / 191.816 / 1.03 ≈ 1.075. The value falls
    ''' to 1 near x = 1223, which is the TMax the test comments name.
    ''' </summary>
    Private Shared Function OelY(ByVal x As Double, ByVal timeDial As Double, ByVal iMin As Double) As Double
        Const A As Double = -95.908, B As Double = -17.165, C As Double = 490.864, D As Double = -191.816
        Return (C - (A * timeDial / x - B) ^ 2) / -D * (iMin / 1.03)
    End Function

    <Fact>
    Public Sub TakeoverOelCurveHoldsIMaxBeforeTMinFollowsTheCurveAndSettlesAtIMin()
        Dim oel As New Limiter.TakeoverOEL
        Dim xs() As Double = Nothing, ys() As Double = Nothing
        Dim series As Limiter.TakeoverOEL.Series = CType(-1, Limiter.TakeoverOEL.Series)
        AddHandler oel.RefreshCurve, Sub(g, s, x, y)
                                         series = s : xs = x : ys = y
                                     End Sub

        ' Time dial 0.5: TMax is about 1223; X runs in 105 steps of TMax / 100, so the points past
        ' TMax sit at IMin.
        oel.CalculateCurveParams(2.0F, 1.0F, 0.5F, Limiter.TakeoverOEL.CurveOption.PlotOnline, Limiter.TakeoverOEL.Group.Primary)
        Assert.Equal(Limiter.TakeoverOEL.Series.Online, series)
        ' The curve has 106 points. Point 0 is the start at IMax (2.0), and the rest are 105 equal
        ' steps of xs(1), about 12.23 here, so xs(105) is near 1284.
        Assert.Equal(106, xs.Length)
        Assert.Equal(2.0, ys(0))
        For i As Integer = 1 To 105
            Assert.Equal(i * xs(1), xs(i), 0.01)
            ' Past 1230 the curve must sit exactly at IMin, and below 1210 it must match OelY to 3
            ' decimals. The band around TMax is left unchecked. Every point must be no higher than
            ' the one before, within 1e-6.
            If xs(i) > 1230 Then
                Assert.Equal(1.0, ys(i), 4)
            ElseIf xs(i) < 1210 Then
                Assert.Equal(OelY(xs(i), 0.5, 1.0), ys(i), 3)
            End If
            Assert.True(ys(i) <= ys(i - 1) + 0.000001)
        Next

        ' Time dial 3 with IMax/IMin 2.4: TMax is about 7343, so X ends near 7710.
        oel.CalculateCurveParams(2.4F, 1.0F, 3.0F, Limiter.TakeoverOEL.CurveOption.PlotOffline, Limiter.TakeoverOEL.Group.Secondary)
        Assert.Equal(Limiter.TakeoverOEL.Series.Offline, series)
        Assert.Equal(2.4, ys(0), 5)
        Assert.InRange(xs(105), 7650.0, 7770.0)
        Assert.Equal(OelY(xs(1), 3.0, 1.0), ys(1), 3)
    End Sub

    <Fact>
    Public Sub TakeoverOelRatioOfMaxToMinAt248IsRefused()
        Dim oel As New Limiter.TakeoverOEL
        Dim plotted As Boolean = False
        Dim refusedAt As Single = 0
        AddHandler oel.RefreshCurve, Sub(g, s, x, y) plotted = True
        AddHandler oel.CalculateCurveParamError, Sub(r) refusedAt = r
        ' With the 2.4 ratio accepted above, this IMax/IMin ratio of 2.48 must be refused: no
        ' curve is plotted, and the error event reports the ratio itself.
        oel.CalculateCurveParams(2.48F, 1.0F, 1.0F, Limiter.TakeoverOEL.CurveOption.PlotOnline, Limiter.TakeoverOEL.Group.Primary)
        Assert.False(plotted)
        Assert.Equal(2.48F, refusedAt)
    End Sub

    ''' <summary>
    ''' Always returns five points. The kW/kVAR pairs fill it from the front, later points stay
    ''' zero, and an odd trailing value is ignored. Assigning through p(i) works only because
    ''' UELPoint is a structure.
    ''' </summary>
    Private Shared Function Points(ByVal ParamArray kwKvar() As Single) As Limiter.UEL.UELPoint()
        Dim p(4) As Limiter.UEL.UELPoint
        For i As Integer = 0 To kwKvar.Length \ 2 - 1
            p(i).kW = kwKvar(2 * i)
            p(i).kVAR = kwKvar(2 * i + 1)
        Next
        Return p
    End Function

    <Fact>
    Public Sub UelCustomCurvePadsValidPointsToSevenAndRefusesBadOnes()
        Dim uel As New Limiter.UEL
        Dim xs() As Double = Nothing, ys() As Double = Nothing
        Dim validCount As Integer = -1, errors As Integer = 0
        AddHandler uel.RefreshCurve, Sub(g, s, o, x, y)
                                         xs = x : ys = y
                                     End Sub
        AddHandler uel.EnableControlsForValidPoints, Sub(g, n) validCount = n
        AddHandler uel.ValidPointsError, Sub() errors += 1

        ' A valid input returns False. The 7-point curve repeats the first point, then holds the
        ' last valid kW (20) with 0 kVAR until it is full.
        Assert.False(uel.CalculateCustomCurveParams(Points(0, 30, 10, 25, 20, 15), Limiter.UEL.Group.Primary))
        Assert.Equal(3, validCount)
        Assert.Equal(New Double() {0, 0, 10, 20, 20, 20, 20}, xs)
        Assert.Equal(New Double() {30, 30, 25, 15, 0, 0, 0}, ys)

        ' Cleared so the final Null assertion proves neither refused input redrew the curve.
        xs = Nothing
        ' kW falling from 10 to 5 is refused with ValidPointsError; a lone origin point silently.
        Assert.True(uel.CalculateCustomCurveParams(Points(0, 30, 10, 25, 5, 15), Limiter.UEL.Group.Primary))
        Assert.Equal(1, errors)
        Assert.True(uel.CalculateCustomCurveParams(Points(0, 30), Limiter.UEL.Group.Primary))
        Assert.Equal(1, errors)
        Assert.Null(xs)
    End Sub

    <Fact>
    Public Sub UelInternalCurveFollowsKvarFactorAndEndsAtZeroKw()
        Dim uel As New Limiter.UEL
        Dim xs() As Double = Nothing, ys() As Double = Nothing
        Dim kind As Limiter.UEL.CurveOptions = Limiter.UEL.CurveOptions.Custom
        AddHandler uel.RefreshCurve, Sub(g, s, o, x, y)
                                         kind = o : xs = x : ys = y
                                     End Sub
        uel.CalculateInternalCurveParams(100, 200, Limiter.UEL.Group.Secondary)

        Assert.Equal(Limiter.UEL.CurveOptions.Internal, kind)
        ' Expected: 152 points, starting at 300 kW with kVAR floored to 0. Point 51 must be 200 kW
        ' with 0.51 × 100 = 51 kVAR. The last two points must both be at 0 kW with (1 - 0.000196)
        ' × 100 ≈ 99.98 kVAR.
        Assert.Equal(152, xs.Length)
        ' Factor 1.5 gives 1 - 0.49 * 2.25 < 0, floored at 0; factor 1 gives 0.51.
        Assert.Equal(300.0, xs(0), 3)
        Assert.Equal(0.0, ys(0))
        Assert.Equal(200.0, xs(51), 3)
        Assert.Equal(51.0, ys(51), 3)
        Assert.Equal(0.0, xs(150))
        Assert.Equal(0.0, xs(151))
        Assert.Equal((1 - 0.49 * 0.02 ^ 2) * 100, ys(150), 3)
        Assert.Equal(ys(150), ys(151))
    End Sub

    ' The program's meter and refresh threads write to the event log while the window does.
    <Fact>
    Public Sub EventLogKeepsEveryEntryWrittenFromTwoThreadsAtOnce()
        ' Two threads each write 300 entries at once. A count of 600 shows that no concurrent
        ' UpdateLog call lost an entry.
        Dim log As New FileIO()
        Dim writer As ThreadStart = Sub()
                                        For i As Integer = 1 To 300
                                            log.UpdateLog("entry " & i)
                                        Next
                                    End Sub
        Dim threads() As Thread = {New Thread(writer), New Thread(writer)}
        For Each t As Thread In threads
            t.Start()
        Next
        For Each t As Thread In threads
            t.Join()
        Next
        Assert.Equal(600, log.EventLog.Count)
    End Sub

    ' The settings files' store and load (jobs 3 and 4): a store that fails (a value that cannot be
    ' serialized) leaves the file as it was, and a file that holds another type is refused before
    ' an object of that type is made.
    <Fact>
    Public Sub PersistenceKeepsTheFileWhenAStoreFailsAndRefusesAFileOfAnotherType()
        ' A fresh GUID name, so the path cannot clash with another run or test.
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".de4")
        Dim persist As New Persistence()
        Dim results As String = ""
        Try
            persist.Store(file, New Hashtable From {{"bus", 1}}, GetType(Hashtable), results)
            ' The bytes from the first good store, kept to show that the failed store below leaves
            ' them untouched.
            Dim saved() As Byte = IO.File.ReadAllBytes(file)
            ' A Control inside the table cannot be serialized, so this store must fail with a
            ' "Failed to serialize" result and the file must stay byte for byte as before.
            JobTests.Answering(Sub() persist.Store(file, New Hashtable From {{"bus", New Control()}}, GetType(Hashtable), results), "OK")
            Assert.StartsWith("Failed to serialize", results)
            Assert.Equal(saved, IO.File.ReadAllBytes(file))

            ' The file is overwritten with a serialized DECSLogicTests.Stranger. Built is reset
            ' only afterwards, because constructing the object here to write it may set the flag.
            Using stream As New FileStream(file, FileMode.Create)
                Call New Runtime.Serialization.Formatters.Binary.BinaryFormatter().Serialize(stream, New DECSLogicTests.Stranger())
            End Using
            DECSLogicTests.Stranger.Built = False
            Dim loaded As Object = Nothing
            JobTests.Answering(Sub() loaded = persist.Load(file, GetType(Hashtable), False, results), "OK")
            ' Loading while expecting a Hashtable must give Nothing, and Built must stay False, so
            ' the type is refused before any Stranger is built.
            Assert.Null(loaded)
            Assert.False(DECSLogicTests.Stranger.Built)
        Finally
            IO.File.Delete(file)
        End Try
    End Sub
End Class

Imports System.IO
Imports System.Windows.Forms
Imports DECS400

' The screens' refresh (Refresh.RefreshMethods) against a window that a modal dialog has disabled,
' as Mono disables every other window while a dialog is shown.
<Collection("Device port 2101")>
Public Class RefreshTests

    Private Shared ReadOnly Loaded As Boolean = LoadDatabase()

    ' One row of a table of its own, and the FIRMWARE table
    ' the refresh checks each setting's compatibility code against.
    Private Shared Function LoadDatabase() As Boolean
        Dim file As String = Path.Combine(Path.GetTempPath(), "RefreshTests Settings.xml")
        IO.File.WriteAllText(file, "<Settings><RefreshTests><Index>1</Index><Name>Meter1</Name><Group>RefreshTests</Group>" &
            "<Address>1</Address><Default>0</Default><Min>0</Min><Max>1000</Max><Default_Min>0</Default_Min>" &
            "<Default_Max>1000</Default_Max><Step>1</Step><Scale>10</Scale><Unit></Unit><BESTComs_Unit></BESTComs_Unit>" &
            "<CC_Field>0+</CC_Field><Modbus_ID>0</Modbus_ID><Modbus_Register>0</Modbus_Register><Modbus_Description>" &
            "</Modbus_Description><Modbus_DataType></Modbus_DataType><Modbus_Range_Check></Modbus_Range_Check>" &
            "<Access>R</Access><Format>0.0</Format><Current>125</Current><Description>Meter1</Description>" &
            "<Print_Description>Meter1</Print_Description></RefreshTests></Settings>")
        AppObjects.AppUtils.SettingsUtils.InitSettings(file, AppObjects.AppUtils.Settings)
        If AppObjects.AppUtils.Settings("FIRMWARE") Is Nothing Then
            GetType(AppObjects).Assembly.GetType("DECS400.BuildInfo").GetMethod("InitFirmwareVersion").Invoke(Nothing, New Object() {Nothing})
        End If
        Return True
    End Function

    <Fact>
    Public Sub ARefreshWhileADialogDisablesTheWindowLeavesTheControlEnabled()
        Assert.True(Loaded)
        Using owner As New Form(), value As New Label()
            value.Tag = "RefreshTests,1"
            owner.Controls.Add(value)
            Dim refresh As New Refresh.RefreshMethods()

            owner.Enabled = False
            refresh.HandleControl(value)
            owner.Enabled = True
            Assert.True(value.Enabled)
        End Using
    End Sub

    ' A pass that fails every time (here: no form to refresh) is tried again only after the
    ' refresh rate, by the meter's and the setting screens' refresh alike.
    <Fact>
    Public Sub AFailingRefreshPassWaitsTheRefreshRateBeforeTheNext()
        Dim meter As New Refresh.MeterRefreshTask(Nothing, Nothing, 200)
        Dim screen As New Refresh.SettingFormRefreshTask(Nothing, Nothing, 200)
        Dim failures As Integer
        AddHandler meter.UpdateTestWindow, Sub(message) Threading.Interlocked.Increment(failures)
        AddHandler screen.UpdateTestWindow, Sub(message) Threading.Interlocked.Increment(failures)
        meter.Start()
        screen.Start()
        Threading.Thread.Sleep(1000)
        meter.StopTask = True
        screen.StopTask = True
        Assert.True(meter.Thread.Join(2000) AndAlso screen.Thread.Join(2000))
        Assert.InRange(failures, 2, 14)
    End Sub

End Class

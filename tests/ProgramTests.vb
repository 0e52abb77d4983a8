Imports System.IO
Imports DECS400

' The program's settings access through AppObjects.AppUtils, with a small settings database
' written here and loaded by the program's own loader.
Public Class ProgramTests

    Private Shared ReadOnly Loaded As Boolean = LoadDatabase()

    ' Two GNS rows: a gain shown in tenths (Scale 10, Format 0.0, 0 .. 1000 raw in steps of 5) and a
    ' plain one; every column of SettingsUtilities.XML_Parameters appears in the table.
    Private Shared Function LoadDatabase() As Boolean
        Dim row As String = "<GNS><Index>{0}</Index><Name>{1}</Name><Group>GNS</Group><Address>{0}</Address>" &
            "<Default>0</Default><Min>0</Min><Max>1000</Max><Default_Min>0</Default_Min><Default_Max>1000</Default_Max>" &
            "<Step>{2}</Step><Scale>{3}</Scale><Unit></Unit><BESTComs_Unit></BESTComs_Unit><CC_Field>0</CC_Field>" &
            "<Modbus_ID>0</Modbus_ID><Modbus_Register>0</Modbus_Register><Modbus_Description></Modbus_Description>" &
            "<Modbus_DataType></Modbus_DataType><Modbus_Range_Check></Modbus_Range_Check><Access>S</Access>" &
            "<Format>{4}</Format><Current>{5}</Current><Description>{1}</Description><Print_Description>{1}</Print_Description></GNS>"
        Dim file As String = Path.Combine(Path.GetTempPath(), "ProgramTests Settings.xml")
        IO.File.WriteAllText(file, "<Settings>" &
            String.Format(row, 1, "GainPri.Kp", 5, 10, "0.0", 125) &
            String.Format(row, 2, "GainPri.Kg", 1, 1, "0", 7) & "</Settings>")
        AppObjects.AppUtils.SettingsUtils.InitSettings(file, AppObjects.AppUtils.Settings)
        Return True
    End Function

    <Fact>
    Public Sub SettingIsReadScaledAndFormattedAndWritten()
        Assert.True(Loaded)
        Dim utils As AppSettingsUtilities = AppObjects.AppUtils.AppSettingsUtils
        Assert.Equal("10", utils.GetScale("GNS", "1"))
        Assert.Equal("0.0", utils.GetFormat("GNS", "1"))
        Assert.Equal("125", utils.GetCurrent("GNS", "1"))
        ' What a screen shows: Current / Scale in Format.
        Assert.Equal((12.5).ToString("0.0"), Format(utils.GetCurrent("GNS", "1") / utils.GetScale("GNS", "1"), utils.GetFormat("GNS", "1")))
        utils.SetCurrent("GNS", "2", 42)
        Assert.Equal("42", utils.GetCurrent("GNS", "2"))
        Assert.Equal("125", utils.GetCurrent("GNS", "1"))
    End Sub

    <Fact>
    Public Sub RangeCheckRefusesValuesOutsideMinMaxOrOffStep()
        Assert.True(Loaded)
        Dim control As AppControls = AppObjects.AppUtils.Control
        ' CheckValue returns True for an invalid (raw) value and sets InvalidData to match.
        Assert.False(control.CheckValue("GNS", "1", 500))
        Assert.False(control.InvalidData)
        Assert.True(control.CheckValue("GNS", "1", 1005))
        Assert.True(control.InvalidData)
        Assert.True(control.CheckValue("GNS", "1", -5))
        ' 123 is inside the range but not a multiple of the step 5.
        Assert.True(control.CheckValue("GNS", "1", 123))
        Assert.False(control.CheckValue("GNS", "2", 1000))
        Assert.True(control.CheckValue("GNS", "2", 1001))
        ' A step of a half with scale 10: 7.5 is a multiple of it, 7.3 is not.
        Assert.True(control.CheckForValueWithinRange("7.5", "0", "10", "0.5", "10", "GainPri.Kp"))
        Assert.False(control.CheckForValueWithinRange("7.3", "0", "10", "0.5", "10", "GainPri.Kp"))
    End Sub

End Class

' Loads a settings XML file into a collection of per-table setting groups, filling empty columns
' with fixed defaults, and reads table names and indexes out of Windows Forms control Tag text.
' InitSettings reads every table of the file into a DataSet, builds one Settings per table, keeps
' only rows that have a name and a positive index, and hands each kept row to
' InitSettingsCheckForNull to copy the remaining columns. GetTable, GetTableNdx and GetTag parse a
' Tag of the form "table,index" that may start with a prefix ending in a pipe. GetTagIgnoreString
' finds that prefix only when Controls.GetCustomEvent reports a positive value for the control.
' The file name lives in the shared XML_Params, so the latest InitSettings call sets it for every
' instance.
Imports System.Windows.Forms
Imports System.Xml
Imports System.Data
Imports System.Configuration

Public Class SettingsUtilities

    '*****************************************************************************************************
    '*****************************************************************************************************
    '*****************************************************************************************************
    '*****************************************************************************************************
    '**********                 CONSTANT SECTION                                                **********
    '*****************************************************************************************************
    '*****************************************************************************************************
    '*****************************************************************************************************
    '*****************************************************************************************************
    '*****************************************************************************************************
    ' UnitSettings.xml constants
    Public Structure XML_Parameters
        ''' <summary>
        ''' Set by InitSettings on the shared XML_Params just before the file is read, so it holds
        ''' the path of the most recently loaded file.
        ''' </summary>
        Public DataFileName As String

        ''' <summary>
        ''' Column names looked up in each DataRow; they must match the element names in the XML
        ''' file exactly, because DataRow.IsNull throws ArgumentException for a column the table
        ''' does not have, and that ends the load.
        ''' </summary>
        Public Const INDEX = "Index"
        Public Const GROUP = "Group"
        Public Const ADDRESS = "Address"
        Public Const NAME = "Name"
        Public Const DEFAULT_VAL = "Default"
        Public Const MIN = "Min"
        Public Const MAX = "Max"
        Public Const DEFAULT_MIN = "Default_Min"
        Public Const DEFAULT_MAX = "Default_Max"
        Public Const STEP_VAL = "Step"
        Public Const SCALE = "Scale"
        Public Const UNIT = "Unit"
        Public Const BESTCOMS_UNIT = "BESTComs_Unit"
        Public Const CCFIELD = "CC_Field"
        Public Const MODBUS_ID = "Modbus_ID"
        Public Const MODBUS_REGISTER = "Modbus_Register"
        Public Const MODBUS_DESCRIPTION = "Modbus_Description"
        Public Const MODBUS_DATATYPE = "Modbus_DataType"
        Public Const MODBUS_RANGECHECK = "Modbus_Range_Check"
        Public Const ACCESS = "Access"
        Public Const FORMAT = "Format"
        Public Const CURRENT = "Current"
        Public Const DESCRIPTION = "Description"
        Public Const PRINT_DESCRIPTION = "Print_Description"
    End Structure


    ''' <summary>
    ''' Table names; InitSettingsCheckForNull compares a setting's Group against RTM and RTM_Params
    ''' to decide whether the Default_Min and Default_Max columns are read.
    ''' </summary>
    Public Structure XML_DataTables
        Public Count As String
        Public Const DATABASE_VER = "DatabaseVersion"
        Public Const SYSCONFIG = "CFG"
        Public Const PSS = "PSS"
        Public Const PLC = "PLC"
        Public Const VOLTS_PER_HZ = "VPH"
        Public Const OPERATING = "OPG"
        Public Const SETPOINT = "SPT"
        Public Const STARTUP = "STP"
        Public Const CONTROL = "CTL"
        Public Const LIMITER = "LMT"
        Public Const GAIN = "GNS"
        Public Const PROTECT = "PRT"
        Public Const EDM = "EDM"
        Public Const RELAY = "RLY"
        Public Const DATALOG = "DLG"
        Public Const LOGICTRIG = "LGT"
        Public Const LEVELTRIG = "LVT"
        Public Const SYSTEST = "TST"
        Public Const METER = "METER"
        Public Const GENERAL = "GENERAL"
        Public Const SPECIAL = "SPECIAL"
        Public Const FP_LED = "FrontPanelLED"
        Public Const CONTACT_IN = "ContactInput"
        Public Const RELAY_OUT = "RelayOutput"
        Public Const ALARM = "ALARM"
        Public Const HI_DATA = "HiData"
        Public Const LO_A_DATA = "LoAData"
        Public Const LO_B_DATA = "LoBData"
        Public Const PCSC_FLAGS = "PCSCFlags"
        Public Const ACTIVE_GROUP2 = "ActiveGroup2"
        Public Const LOG_PARAM = "LogParamSelection"
        Public Const TREND_PARAM = "TrendParamSelection"
        ''' <summary>
        ''' Holds the same text as SYSTEST, so both names select the same table.
        ''' </summary>
        Public Const TST = "TST" ' Testing settings - This table contains Meter's settings.
        Public Const METER_DRIVER_PARAM = "MeterDriverParams" ' for the meter driver
        Public Const MDV = "MDV" ' Meter on D-Series - field monitor   
        Public Const CLB = "CLB" ' Calibration
        Public Const RLB = "RLB" ' Real Time Meter Calibration
        Public Const RTM = "RTM"   ' RealTimeMeter
        Public Const RTM_Params = "RTMParams"   ' RealTimeMeter
        Public Const RTMFCRSelection = "RTMFCRSelection"   ' RealTimeMeter
        Public Const SignalLocationParams = "SignalLocationParams"
        Public Const NET = "NET"
        Public Const SG_IP = "SG-IP" ' SmartGridProtocolPort for EDCOMS
        Public Const SG_NTP = "SG-NTP" ' SmartGridProtocolPort for EDCOMS - D25 only
    End Structure
    'special case
    Public Enum SpecialCases As Integer
        GEN_RATED_KVA = 1
    End Enum

    ''' <summary>
    ''' Names of tables that IsXMLTable reports as not read from the XML file; FACTORY is not in
    ''' that check, so "CALIB" is reported as an XML table.
    ''' </summary>
    Public Structure NonXML_DataTables
        Public Count As Integer

        Public Const AppTest = "AppTest"
        Public Const PC = "PC"
        Public Const FIRMWARE = "FIRMWARE"
        Public Const ACTIVE_SETTING_GROUP = "ActiveSettingGroup"
        Public Const UNIT_STYLE = "UnitStyle"
        Public Const FACTORY = "CALIB"
    End Structure

    '***************************************************************************
    '***************************************************************************
    '***************************************************************************
    '***************************************************************************
    '****************               VARIABLE SECTION            ****************
    '***************************************************************************
    '***************************************************************************
    '***************************************************************************
    '***************************************************************************

    Public Shared XML_Params As SettingsUtilities.XML_Parameters
    Public XML_Tables As SettingsUtilities.XML_DataTables
    Public Shared NonXML_Tables As SettingsUtilities.NonXML_DataTables

    ''' <summary>
    ''' Marker text stored in string fields whose column is empty, so callers test for
    ''' "&lt;&lt;null&gt;&gt;" rather than Nothing or "".
    ''' </summary>
    Public Const NULL As String = "<<null>>"
    Public Const RESERVE As String = "RESERVE"
    ''' <summary>
    ''' Given as the name when the Name column is empty; InitSettings then drops that row.
    ''' </summary>
    Public Const SPARE As String = "Spare"
    ''' <summary>
    ''' Compared case-insensitively with the BESTComs_Unit column, so "none", "None" or "NONE" all
    ''' become "".
    ''' </summary>
    Public Const NONE As String = "none"


#Region "Initiatization"

    ''' <summary>
    ''' Each DataTable becomes one entry in settings keyed by its TableName, even when no row passes
    ''' the filter, in which case an empty Settings is added. Rows are keyed by their index as text,
    ''' so settings must already exist because only Add is called on it.
    ''' </summary>
    Public Sub InitSettings(ByVal xmlFileName As String, ByRef settings As Settings_Collection)
        'Parse Unit Settings.xml and initialize Settings_Collection object
        Dim ds As DataSet = New DataSet()
        Dim dr As DataRow
        Dim dt As DataTable
        Dim thisSettings As Settings
        Dim thisSetting As Setting

        Try
            XML_Params.DataFileName = xmlFileName

            ' ReadXml infers one DataTable per repeating element and one column per child element;
            ' a column that appears in some rows of a table but not others reads as null in the
            ' rows that lack it.
            ds.ReadXml(XML_Params.DataFileName)
            For Each dt In ds.Tables
                thisSettings = New Settings

                For Each dr In dt.Rows
                    thisSetting = New Setting

                    ' A missing index becomes 0, which the filter below rejects; CInt("7") gives
                    ' 7, while non-numeric text throws and ends the load.
                    If dr.IsNull(SettingsUtilities.XML_Params.INDEX) Then
                        thisSetting.Index = 0
                    Else
                        thisSetting.Index = CInt(dr(SettingsUtilities.XML_Params.INDEX))
                    End If
                    If dr.IsNull(SettingsUtilities.XML_Params.NAME) Then
                        thisSetting.Name = SPARE
                    Else
                        thisSetting.Name = CStr(dr(SettingsUtilities.XML_Params.NAME))
                    End If

                    'don't include spare and index=0 settings
                    'so not to confuse other programs (e.g. ETS)
                    'they check if Setting_Assignment.Index = 0 -> means it is a spare setting
                    'this will not add spare settings
                    'also will not add setting index=0 -> this only happens maybe with some conversion error - loading Unit Settings.xml
                    If (thisSetting.Name <> SPARE) And (thisSetting.Index > 0) Then
                        'this will add settings with valid index and not spare
                        InitSettingsCheckForNull(thisSetting, dr)
                        ' The key is the index as text, e.g. Index 12 is stored under "12".
                        thisSettings.Add(thisSetting.Index.ToString, thisSetting)
                    End If
                    ' A fresh Setting is created for each row, so every entry in the collection
                    ' holds its own object.
                    thisSetting = Nothing
                Next
                settings.Add(dt.TableName, thisSettings)
                thisSettings = Nothing
            Next
        Catch oE As Exception
            ' Any failure goes to the caller; tables added before the failing one stay in
            ' settings.
            Throw oE
        End Try
    End Sub
    ''' <summary>
    ''' Index and Name are set by the caller; this fills every other field. Empty text columns get
    ''' the NULL marker, numeric ones "0", StepVal and Scale "1", Format "#0" and CCField "0+".
    ''' </summary>
    Private Sub InitSettingsCheckForNull(ByRef thisSetting As Setting, ByVal dtRow As DataRow)
        '***** Inner routine
        ' This method checks for null values set in dataset (UnitSettings.xml)
        ' Parses null values and assigns default scaler value
        With thisSetting
            If dtRow.IsNull(SettingsUtilities.XML_Params.GROUP) Then
                .Group = NULL
            Else
                .Group = CStr(dtRow(SettingsUtilities.XML_Params.GROUP))
            End If

            If dtRow.IsNull(SettingsUtilities.XML_Params.ADDRESS) Then
                .Address = NULL
            Else
                .Address = CStr(dtRow(SettingsUtilities.XML_Params.ADDRESS))
            End If

            If dtRow.IsNull(SettingsUtilities.XML_Params.DEFAULT_VAL) Then
                .DefaultVal = "0"
            Else
                .DefaultVal = CStr(dtRow(SettingsUtilities.XML_Params.DEFAULT_VAL))
            End If

            If dtRow.IsNull(SettingsUtilities.XML_Params.MIN) Then
                .Min = "0"
            Else
                .Min = CStr(dtRow(SettingsUtilities.XML_Params.MIN))
            End If

            If dtRow.IsNull(SettingsUtilities.XML_Params.MAX) Then
                .Max = "0"
            Else
                .Max = CStr(dtRow(SettingsUtilities.XML_Params.MAX))
            End If

            ' only applicable to RTM params
            If (thisSetting.Group = SettingsUtilities.XML_DataTables.RTM) Or (thisSetting.Group = SettingsUtilities.XML_DataTables.RTM_Params) Then
                If dtRow.IsNull(SettingsUtilities.XML_Params.DEFAULT_MIN) Then
                    .Default_Min = "0"
                Else
                    .Default_Min = CStr(dtRow(SettingsUtilities.XML_Params.DEFAULT_MIN))
                End If

                If dtRow.IsNull(SettingsUtilities.XML_Params.DEFAULT_MAX) Then
                    .Default_Max = "0"
                Else
                    .Default_Max = CStr(dtRow(SettingsUtilities.XML_Params.DEFAULT_MAX))
                End If
            End If

            If dtRow.IsNull(SettingsUtilities.XML_Params.STEP_VAL) Then
                .StepVal = "1"
            Else
                .StepVal = CStr(dtRow(SettingsUtilities.XML_Params.STEP_VAL))
            End If

            If dtRow.IsNull(SettingsUtilities.XML_Params.SCALE) Then
                .Scale = "1"
            Else
                .Scale = CStr(dtRow(SettingsUtilities.XML_Params.SCALE))
            End If

            If dtRow.IsNull(SettingsUtilities.XML_Params.UNIT) Then
                .Unit = NULL
            Else
                .Unit = CStr(dtRow(SettingsUtilities.XML_Params.UNIT))
            End If


            ' Both a missing column and the word "none" leave BestcomsUnit as "", so after loading
            ' an empty value does not tell the two cases apart.
            Dim bestcomsUnit As String

            If dtRow.IsNull(SettingsUtilities.XML_Params.BESTCOMS_UNIT) Then
                'current set to blank to indicate error in Unit Setting.xml if not set properly
                .BestcomsUnit = ""
            Else
                bestcomsUnit = CStr(dtRow(SettingsUtilities.XML_Params.BESTCOMS_UNIT))
                If UCase(bestcomsUnit) = UCase(SettingsUtilities.NONE) Then
                    bestcomsUnit = ""
                End If

                .BestcomsUnit = bestcomsUnit
            End If

            If dtRow.IsNull(SettingsUtilities.XML_Params.CCFIELD) Then
                ' Default used when the CC_Field column is empty.
                .CCField = "0+"
            Else
                .CCField = CStr(dtRow(SettingsUtilities.XML_Params.CCFIELD))
            End If


            If dtRow.IsNull(SettingsUtilities.XML_Params.MODBUS_ID) Then
                .ModbusID = NULL
            Else
                .ModbusID = CStr(dtRow(SettingsUtilities.XML_Params.MODBUS_ID))
            End If

            If dtRow.IsNull(SettingsUtilities.XML_Params.MODBUS_REGISTER) Then
                .ModbusRegister = NULL
            Else
                .ModbusRegister = CStr(dtRow(SettingsUtilities.XML_Params.MODBUS_REGISTER))
            End If


            If dtRow.IsNull(SettingsUtilities.XML_Params.MODBUS_DESCRIPTION) Then
                .ModbusDescription = NULL
            Else
                .ModbusDescription = CStr(dtRow(SettingsUtilities.XML_Params.MODBUS_DESCRIPTION))
            End If

            If dtRow.IsNull(SettingsUtilities.XML_Params.MODBUS_DATATYPE) Then
                .ModbusDataType = NULL
            Else
                .ModbusDataType = CStr(dtRow(SettingsUtilities.XML_Params.MODBUS_DATATYPE))
            End If

            If dtRow.IsNull(SettingsUtilities.XML_Params.MODBUS_RANGECHECK) Then
                .ModbusRangeCheck = NULL
            Else
                .ModbusRangeCheck = CStr(dtRow(SettingsUtilities.XML_Params.MODBUS_RANGECHECK))
            End If

            If dtRow.IsNull(SettingsUtilities.XML_Params.ACCESS) Then
                .Access = NULL
            Else
                .Access = CStr(dtRow(SettingsUtilities.XML_Params.ACCESS))
            End If

            If dtRow.IsNull(SettingsUtilities.XML_Params.FORMAT) Then
                ' "#0" is a .NET custom numeric format that prints a whole number with at least
                ' one digit, e.g. 3.6 becomes "4" and 0.2 becomes "0".
                .Format = "#0"
            Else
                .Format = CStr(dtRow(SettingsUtilities.XML_Params.FORMAT))
            End If

            If dtRow.IsNull(SettingsUtilities.XML_Params.CURRENT) Then
                .Current = "0"
            Else
                ' Remove white spaces. 
                '.Current always converts value to a string anyway.
                .Current = CStr(dtRow(SettingsUtilities.XML_Params.CURRENT)).Trim
            End If

            If dtRow.IsNull(SettingsUtilities.XML_Params.DESCRIPTION) Then
                .Description = NULL
            Else
                .Description = CStr(dtRow(SettingsUtilities.XML_Params.DESCRIPTION))
            End If

            If dtRow.IsNull(SettingsUtilities.XML_Params.PRINT_DESCRIPTION) Then
                .PrintDescription = NULL
            Else
                .PrintDescription = CStr(dtRow(SettingsUtilities.XML_Params.PRINT_DESCRIPTION))
            End If

        End With
    End Sub


#End Region
#Region "Functions"

    ''' <summary>
    ''' Example: Tag "CTL,15" gives "CTL". With Tag "X|CTL,15", the result is "CTL" only when
    ''' GetTagIgnoreString finds a custom event; otherwise it is "X|CTL". A Tag of exactly
    ''' "PRINT_VALUE" is stripped to "" and returns "". A sender that is not a Control fails the
    ''' cast, which shows a message box and returns "".
    ''' </summary>
    Public Shared Function GetTable(ByVal sender As Object) As String
        '************************************************************
        'DESCRIPTION
        '   This function returns the string Table to the Tag property
        '   of sender.Tag controls.  
        'PARAMETERS
        '   ByVal sender - type of controls that have low level events on
        'RETURNS
        '   String - table name.
        '************************************************************
        Dim Table As String = ""
        Dim Temp As String = ""
        Dim stripstring As String = ""
        Dim Parms() As String
        Dim delimiters() As Char
        Dim oTemp As System.Windows.Forms.Control

        ' the next line will be invalid if the stuff on the tags changes...
        Try
            If sender Is Nothing Then
                Return ""
            End If
            oTemp = CType(sender, System.Windows.Forms.Control)
            If oTemp.Tag Is Nothing Then
                Return ""
            End If
            ' Replace removes every occurrence of the prefix text in the Tag, not only the leading
            ' one.
            stripstring = GetTagIgnoreString(sender)

            If stripstring = "" Then
                Temp = oTemp.Tag.ToString
            Else
                Temp = oTemp.Tag.ToString.Replace(stripstring, "")
            End If
            delimiters = New Char() {","c}
            If Temp <> "" Then
                Parms = Temp.Split(delimiters)
                ' With no comma in the Tag, Split returns one element and the whole remaining text
                ' is taken as the table name.
                Table = Parms(0)
            End If
        Catch oExcept As Exception
            MessageBox.Show(oExcept.StackTrace, oExcept.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return Table

    End Function
    ''' <summary>
    ''' Unlike GetTable, the cast happens before the Try, so a sender that is not a Control raises
    ''' InvalidCastException to the caller.
    ''' </summary>
    Public Shared Function GetTableNdx(ByVal sender As Object) As String
        '************************************************************
        'DESCRIPTION
        '   This function returns the string Index value
        '   from the Tag property.
        'PARAMETERS
        '   ByVal sender - type object that has defined a tag property
        'RETURNS
        '   String - index value
        '************************************************************
        Dim Table As String = ""
        Dim Temp As String = ""
        Dim Parms() As String
        Dim delimiters() As Char
        Dim oTemp As Control
        Dim stripstring As String
        oTemp = CType(sender, Control)
        ' the next line will be invalid if the stuff on the tags changes...
        Try
            stripstring = GetTagIgnoreString(sender)
            If oTemp.Tag Is Nothing Then
                Return ""
            End If
            If stripstring = "" Then
                Temp = oTemp.Tag.ToString
            Else
                Temp = oTemp.Tag.ToString.Replace(stripstring, "")
            End If

            If Temp = "" Then
                Return ""
            End If
            delimiters = New Char() {","c}
            Parms = Temp.Split(delimiters)
            ' Takes the second comma-separated field: "CTL,15" gives "15" and "CTL,15,x" also
            ' gives "15". A Tag with no comma makes Parms(1) throw IndexOutOfRangeException; the
            ' Catch shows the Tag and stack trace, and "" is returned.
            Table = Parms(1)
            Return Table
        Catch oExcept As Exception
            MessageBox.Show(CStr(oTemp.Tag.ToString & oExcept.StackTrace), oExcept.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return Table
    End Function
    ''' <summary>
    ''' Returns the text up to and including the first pipe, and only when GetCustomEvent returns a
    ''' value above zero; without that the pipe prefix is left in place for GetTable and
    ''' GetTableNdx. "PRINT_VALUE" is returned whole so those callers strip the entire Tag.
    ''' </summary>
    Private Shared Function GetTagIgnoreString(ByVal sender As Object) As String
        ' Returns everything from tag control 
        ' if it has a |.  Otherwise returns "".
        ' this should be | whatever |
        ' assumes there are 2 of them and the second is more important than the 1st.

        Dim oTemp As Control
        Dim CustomEventVal As Controls.CustomEventHandlers
        Dim retVal As String = ""

        oTemp = CType(sender, Control)
        Dim IndexOfPipe As Integer
        Dim Temp As String = ""
        If oTemp.Tag Is Nothing Then
            Return ""
        End If
        Temp = oTemp.Tag.ToString
        If Temp = "PRINT_VALUE" Then
            Return "PRINT_VALUE"
        End If
        If InStr(Temp, "|") = 0 Then
            ' the pipe is not there
            ' no problem - this is not a custom control then.
            Return ""
        End If
        ' Checked only after a pipe is found, so controls without a pipe never reach this call.
        CustomEventVal = Controls.GetCustomEvent(CType(sender, Control))
        If CustomEventVal <= 0 Then
            ' not present
            Return ""
        End If
        IndexOfPipe = Temp.IndexOf("|")

        ' Length is IndexOfPipe + 1 so the pipe itself is included: "ABC|CTL,15" has the pipe at 3
        ' and gives "ABC|".
        retVal = Temp.Substring(0, IndexOfPipe + 1)
        Return retVal
    End Function
    ''' <summary>
    ''' Returns the Tag as text, without any prefix up to the first pipe, or "" when the control has
    ''' no Tag.
    ''' </summary>
    Public Shared Function GetTag(ByVal sender As Object) As String
        '************************************************************
        'DESCRIPTION
        '   This function returns the string Tag to the Tag property
        '   of sender.Tag controls.  
        'PARAMETERS
        '   ByVal sender - type of controls that have low level events on
        'RETURNS
        '   String - tag value.
        '************************************************************
        Dim TAG As String = ""
        Try
            Dim oTemp As Control = CType(sender, Control)
            If oTemp.Tag Is Nothing Then
                Return ""
            End If
            TAG = oTemp.Tag.ToString
            If InStr(TAG, "|") > 0 Then
                ' Unlike GetTable, this strips the prefix whether or not a custom event exists and
                ' keeps the text after the first pipe: "ABC|CTL,15" gives "CTL,15" and "A|B|C"
                ' gives "B|C".
                TAG = TAG.Substring(TAG.IndexOf("|") + 1)
            End If
            Return TAG
        Catch oExcept As Exception
            MessageBox.Show(oExcept.StackTrace, oExcept.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
        Return TAG

    End Function

    ''' <summary>
    ''' Returns False only for the five names listed; any other name, including unknown ones and
    ''' "CALIB", returns True.
    ''' </summary>
    Public Function IsXMLTable(ByVal tableName As String) As Boolean
        Select Case tableName
            Case SettingsUtilities.NonXML_Tables.AppTest, SettingsUtilities.NonXML_Tables.PC, _
                    SettingsUtilities.NonXML_Tables.UNIT_STYLE, SettingsUtilities.NonXML_Tables.FIRMWARE, _
                    SettingsUtilities.NonXML_Tables.ACTIVE_SETTING_GROUP
                Return False
        End Select
        Return True
    End Function

#End Region

End Class

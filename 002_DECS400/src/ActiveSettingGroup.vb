' Builds the labels and current values of the device's active setting groups, both as CrLf-joined
' strings and as arrays. Init must run first: it adds eight no-access Setting entries to a
' Settings collection, registers that collection under TABLE in AppUtils.Settings, and builds the
' label string that the other methods read. RefreshActiveSettingGroups reads each group's raw
' value through AppSettingsUtils, turns it into Primary or Secondary text, and stores that text in
' the collection and in _ActiveGroups. When connected and the fifth dot-separated field of the
' FIRMWARE setting's item 2 is below 8, the label and value lists both stop at seven groups. The
' array properties split the two strings on CrLf and pair the pieces by position.
Option Explicit On
Imports DECSLibrary

Public Class ActiveSettingGroup

#Region "   Members"

  'Private daa members
  Public Const TABLE As String = "ActiveSettingGroup"
  ''' <summary>
  ''' Shown once per group in place of each value when RefreshActiveSettingGroups gets
  ''' connectionState False.
  ''' </summary>
  Private Const _OFFLINE_MESSAGE As String = "-----"

  ''' <summary>
  ''' Group labels in collection index order, joined by CrLf with no trailing CrLf.
  ''' </summary>
  Private _GroupLabels As String
  ''' <summary>
  ''' Values in the same order as _GroupLabels. It stays Nothing until RefreshActiveSettingGroups
  ''' succeeds, so GroupValuesArray needs that call first.
  ''' </summary>
  Private _ActiveGroups As String
  Private GroupStrings As Groups
  Private ValueStrings As Values

#End Region

#Region "   Constructors"
#End Region

#Region "   Properties"

  Public ReadOnly Property GroupLabels() As String
    Get
      Return _GroupLabels
    End Get
  End Property

  Public ReadOnly Property GroupValues() As String
    Get
      Return _ActiveGroups
    End Get
  End Property

  Public ReadOnly Property GroupLabelsArray() As String()
    Get
      Return GetGroupLabels()
    End Get
  End Property

  Public ReadOnly Property GroupValuesArray() As String()
    Get
      Return GetGroupValues()
    End Get
  End Property

  Public ReadOnly Property GroupLabelsAndValuesArray() As String()
    Get
      Return GetGroupLabelsAndValues()
    End Get
  End Property

#End Region

#Region "   Methods"

  Public Sub Init()

    Dim settings As New Settings

    Try

      'Initialize the labels
      With GroupStrings
        .PROTECT = ml_string(1764, "Active Protection Group")
        .OEL = ml_string(1765, "Active OEL Group")
        .UEL = ml_string(1766, "Active UEL Group")
        .SCL = ml_string(1767, "Active SCL Group")
        .PSS = ml_string(1768, "Active PSS Group")
        .SOFT_START = ml_string(1769, "Active Soft Start Group")
        .GAINS = ml_string(1770, "Active Gains Group")
        .VARL = ml_string(3311, "Active VARL Group")
      End With

      'Initialize the strings
      With ValueStrings
        .Group1 = ml_string(135, "Primary")
        .Group2 = ml_string(149, "Secondary")
      End With

      ' Initialize the settings collection
      InitSetting(0, GroupStrings.SOFT_START, settings)
      InitSetting(1, GroupStrings.OEL, settings)
      InitSetting(2, GroupStrings.UEL, settings)
      InitSetting(3, GroupStrings.SCL, settings)
      InitSetting(4, GroupStrings.GAINS, settings)
      InitSetting(5, GroupStrings.PROTECT, settings)
      InitSetting(6, GroupStrings.PSS, settings)
      ' VARL gets the last index, 7, so the seven-group count for older firmware leaves out only
      ' VARL.
      InitSetting(7, GroupStrings.VARL, settings)

      'Add the settings to the collection
      AppUtils.Settings.Add(TABLE, settings)

      'Initialize the labels
      InitActiveGroupLabels()

    Catch ex As Exception
      AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace)
    End Try
  End Sub

  ''' <summary>
  ''' Description is set equal to the name because the label builders read Description, not Name.
  ''' </summary>
  Private Sub InitSetting(ByVal p_Index As Integer, ByVal p_Name As String, ByRef p_SettingsGroup As Settings)

    Dim setting As New Setting

    setting.Index = p_Index
    setting.Name = p_Name
    setting.Description = p_Name
    setting.Access = "N" 'No access

    p_SettingsGroup.Add(setting.Index, setting)

  End Sub

  Private Sub InitActiveGroupLabels()

    Dim count As Integer
    Dim i As Integer
    Dim version As Integer
    Dim firmware() As String
    Dim lastBuildNumber As Integer = 7

    count = AppUtils.Settings(TABLE).Count

    'Filter based on the firmware version
    If AppUtils.Comm.IsConnected = True Then
      ' A FIRMWARE value with fewer than five dot-separated fields throws here. The exception
      ' reaches Init's handler, and _GroupLabels is not built.
      firmware = AppUtils.Settings.Item("FIRMWARE").Item(2).Current.Split("."c)
      version = CInt(firmware(4))
      If version < 8 Then
        count = lastBuildNumber
      End If
    End If

    'Build the active groups string
    _GroupLabels = ""
    For i = 0 To count - 1
      _GroupLabels = _GroupLabels & AppUtils.Settings.Item(TABLE).Item(i).Description & vbCrLf
    Next i
    ' Removes the trailing CrLf. If count is zero, the length would be -2 and Substring would
    ' throw.
    _GroupLabels = _GroupLabels.Substring(0, _GroupLabels.Length - vbCrLf.Length)

  End Sub

  ''' <summary>
  ''' Rebuilds _GroupLabels with the same filtering as InitActiveGroupLabels, then shows the result
  ''' in the given text box.
  ''' </summary>
  Public Sub RefreshActiveGroupLabels(ByRef p_Control As TextBox)

    Dim count As Integer
    Dim i As Integer
    Dim version As Integer
    Dim firmware() As String
    Dim lastBuildNumber As Integer = 7

    count = AppUtils.Settings.Item(TABLE).Count

    'Filter based on the firmware version
    If AppUtils.Comm.IsConnected = True Then
      firmware = AppUtils.Settings.Item("FIRMWARE").Item(2).Current.Split("."c)
      version = CInt(firmware(4))
      If version < 8 Then
        count = lastBuildNumber
      End If
    End If

    'Build the active groups string
    _GroupLabels = ""
    For i = 0 To count - 1
      _GroupLabels = _GroupLabels & AppUtils.Settings.Item(TABLE).Item(i).Description & vbCrLf
    Next i
    _GroupLabels = _GroupLabels.Substring(0, _GroupLabels.Length - vbCrLf.Length)

    ' The meter's refresh thread calls this: the box is written on its own thread.
    Dim cr As New Refresh.ControlRefresh(p_Control)
    ' The box is emptied before the new text is written, so no old label text stays in it.
    cr.ReplaceText("")
    cr.ReplaceText(_GroupLabels)

  End Sub

  Public Sub RefreshActiveSettingGroups(ByVal connectionState As Boolean)

    Dim count As Integer
    Dim version As Integer
    Dim firmware() As String
    Dim lastBuildNumber As Integer = 7
    Dim index As String
    Dim stg As String
    Dim grp As Integer
    Dim groupStarts As Integer

    Try

      stg = ""

      'Filter based on the firmware version
      count = AppUtils.Settings(TABLE).Count
      If connectionState = True Then
        firmware = AppUtils.Settings.Item("FIRMWARE").Item(2).Current.Split("."c)
        version = CInt(firmware(4))
        If version < 8 Then
          count = lastBuildNumber
        End If
      End If


      'Loop for each setting group
      With AppUtils.AppSettingsUtils
        index = "ActiveGroup2"

        ' Each group reads item grp+1 under ActiveGroup2, so group 0 uses key "1". The value is
        ' the current value divided by the scale and then rounded by CInt. For example, current 2
        ' with scale 2 gives 1, which is Secondary. Current 0 gives 0, which is Primary. Any other
        ' result, such as 3 with scale 2 (1.5 rounds to 2), is also Primary.
        For grp = 0 To count - 1
          ' get active group from device & translate1 to text
          groupStarts = CInt(CDbl(.GetCurrent(index, CStr(grp + 1))) / _
                              CDbl(.GetScale(index, CStr(grp + 1))))

          Select Case groupStarts

            Case 1
              ' The collection item is looked up by the string key grp.ToString.
              AppUtils.Settings(TABLE)(grp.ToString).Current = ValueStrings.Group2
            Case Else
              AppUtils.Settings(TABLE)(grp.ToString).Current = ValueStrings.Group1
          End Select

          ' The Current value is updated even when offline. Only the text added to the string is
          ' replaced with the offline marker.
          If connectionState Then
            stg = stg & AppUtils.Settings(TABLE)(grp.ToString).Current & vbCrLf
          Else
            stg &= _OFFLINE_MESSAGE & vbCrLf
          End If
        Next
      End With

      'Build the active groups string
      stg = stg.Substring(0, stg.Length - vbCrLf.Length)
      ' If count is zero, the Substring above throws, the handler logs it, and _ActiveGroups keeps
      ' its old value.
      _ActiveGroups = stg

    Catch ex As Exception
      AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace)
    End Try
  End Sub

  Private Function GetGroupLabels() As String()

    Dim temp() As String = {vbCrLf}
    Dim labels() As String = _GroupLabels.Split(temp, StringSplitOptions.None)

    Return labels

  End Function

  Private Function GetGroupValues() As String()

    Dim temp() As String = {vbCrLf}
    Dim values() As String = _ActiveGroups.Split(temp, StringSplitOptions.None)

    Return values

  End Function

  ''' <summary>
  ''' Joins labels and values by position. values must have at least as many elements as labels, or
  ''' the loop throws. For example, "Active OEL Group" and "Primary" become "Active OEL
  ''' Group:Primary".
  ''' </summary>
  Private Function GetGroupLabelsAndValues() As String()

    Dim labels() As String = GetGroupLabels()
    Dim values() As String = GetGroupValues()
    Dim labelsValues(labels.Length - 1) As String

    For i As Integer = 0 To labels.Length - 1
      labelsValues(i) = labels(i) & ":" & values(i)
    Next i

    Return labelsValues

  End Function

#End Region

#Region "DataStructures"

  ''' <summary>
  ''' Holds the localized label text for each group, filled in by Init.
  ''' </summary>
  Public Structure Groups

    Dim Count As Integer
    Dim PROTECT As String
    Dim OEL As String
    Dim UEL As String
    Dim SCL As String
    Dim PSS As String
    Dim SOFT_START As String
    Dim GAINS As String
    Dim VARL As String

  End Structure

  ''' <summary>
  ''' Holds the two localized value texts: Group1 for Primary and Group2 for Secondary.
  ''' </summary>
  Public Structure Values
    Dim Count As Integer
    Dim Group1 As String
    Dim Group2 As String
  End Structure

#End Region

End Class

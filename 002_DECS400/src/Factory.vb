' Builds the in-memory calibration settings table. Init fills a fresh group through InitSetting,
' one zero-valued entry per index across five fixed index ranges, then swaps it into the shared
' AppUtils.Settings collection in place of any existing CALIB table; Remove drops that table
' again.
Option Explicit On

Public Class Factory

    Public Const TABLE As String = "CALIB"

    Public Sub Init()
        Dim newGroup As New DECSLibrary.Settings

        Try

            ' The ranges do not overlap, so each entry gets its own key: 12 bias, 6 angle, 12
            ' gain, 4 meter driver and 4 style entries, 38 in all.
            For i As Integer = 1 To 12
                InitSetting(i, "Calibration Bias Values", TABLE, "0", newGroup)
            Next

            For i As Integer = 101 To 106
                InitSetting(i, "Calibration Angles", TABLE, "0", newGroup)
            Next

            For i As Integer = 151 To 162
                InitSetting(i, "Calibration Gains", TABLE, "0", newGroup)
            Next

            For i As Integer = 201 To 204
                InitSetting(i, "Calibration Meter Driver Parameters", TABLE, "0", newGroup)
            Next

            For i As Integer = 700 To 703
                InitSetting(i, "Calibration Style Options", TABLE, "0", newGroup)
            Next

            ' The old table is removed before the new one is added. If anything above throws,
            ' control jumps to the log, so the old table stays in place.
            AppUtils.Settings.Remove(TABLE)
            AppUtils.Settings.Add(TABLE, newGroup)

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbNewLine & ex.StackTrace)
        End Try
    End Sub

    Public Sub Remove()
        AppUtils.Settings.Remove(TABLE)
    End Sub

    Private Sub InitSetting(ByVal p_Index As Integer, ByVal p_Name As String, ByVal p_Group As String, ByVal p_Value As String, ByRef p_SettingsGroup As DECSLibrary.Settings)
        Dim Setting As New DECSLibrary.Setting
        Setting.Index = p_Index
        ' The index doubles as the device address.
        Setting.Address = p_Index
        Setting.Group = p_Group
        Setting.Name = p_Name
        Setting.Description = p_Name
        Setting.DefaultVal = p_Value
        Setting.Current = p_Value
        ' A scale of 1 means stored values are used unscaled.
        Setting.Scale = 1
        Setting.Access = "RW"
        p_SettingsGroup.Add(Setting.Index, Setting)
    End Sub

End Class

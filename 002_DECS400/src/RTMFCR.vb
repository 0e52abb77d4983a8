' Fills parameter combo boxes from two settings tables. Each entry is labelled with its
' description and its unit in braces. The entry whose stored Current value equals a value from the
' "TST" settings is preselected. LoadParamList uses "RTMFCRSelection" and chooses TST item "21" or
' "22" by the combo box name. LoadSignalParamList uses "SignalLocationParams" and TST item "20",
' but only while the link is connected; both log any exception and return.
Imports DECSLibrary
Public Class RTMFCR


#Region " Constants"

    Public Enum Graph
        One = 0
    End Enum
    ''' <summary>
    ''' Index number of display settings for each of the RTM graphs 
    ''' </summary>
    Public Enum Index
        Param1 = 1       ' Index to first RTM graph parameter
    End Enum

    ''' <summary>
    ''' Keys of the settings tables read by the two loaders.
    ''' </summary>
    Public Const RTMTABLE As String = "RTMFCRSelection"
    Public Const TABLE As String = "SignalLocationParams"

#End Region

#Region "Loading Parameter ComboBoxes"

    ''' <summary>
    ''' Entries are added for table items 1 to Count in order, so combo index i - 1 holds table item
    ''' i. The selection loop relies on this when it sets SelectedIndex to i - 1. If no item from 1
    ''' to 34 matches, this method selects nothing.
    ''' </summary>
    Public Sub LoadParamList(ByVal sender As Object, ByVal graph As Graph)

        Try
            Dim paramPrevous As Integer
            Dim cmb As ComboBox = sender
            Dim Index As String = ""
            Dim settings As Settings = AppUtils.Settings(RTMTABLE)

            Dim unit As String = ""
            Dim description As String = ""

            cmb.Items.Clear()
            For i As Integer = 0 To settings.Count - 1
                unit = settings.Item(i + 1).BestcomsUnit
                description = AppUtils.AppSettingsUtils.GetDescription(RTMTABLE, (i + 1).ToString)
                ' "none" or an empty unit gives no suffix. For example, unit "V" yields
                ' "Description {V}", while no unit yields "Description " with a trailing space.
                If unit <> "none" And unit <> "" Then
                    unit = "{" & unit & "}"
                Else
                    unit = ""
                End If
                cmb.Items.Add(description & " " & unit)
            Next

            Select Case graph
                Case Graph.One
                    Index = 1
            End Select

            paramPrevous = CInt(AppUtils.Settings("TST").Item("21").Current) / CInt(AppUtils.Settings("TST").Item("21").Scale)

            ' Only the box named "cboInputSignal" matches TST item "21"; every other box matches
            ' "22". The TST value goes through CInt first, so "2.5" becomes 2 by banker's rounding
            ' before it is compared with the item's Current as a Double.
            If cmb.Name = "cboInputSignal" Then
            For i As Integer = 1 To 34
                If CDbl(AppUtils.Settings(RTMTABLE).Item(i.ToString).Current) = CInt(AppUtils.Settings("TST").Item("21").Current) Then
                    cmb.SelectedIndex = i - 1
                    Exit For
                End If
            Next
            Else
                For i As Integer = 1 To 34
                    If CDbl(AppUtils.Settings(RTMTABLE).Item(i.ToString).Current) = CInt(AppUtils.Settings("TST").Item("22").Current) Then
                        cmb.SelectedIndex = i - 1
                        Exit For
                    End If
                Next
            End If

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        End Try
    End Sub
    ''' <summary>
    ''' Same labelling as LoadParamList but over "SignalLocationParams". When connected it scans
    ''' items 1 to 5 for a match with TST item "20". When not connected it selects the first entry,
    ''' and an empty list makes that assignment throw, which the catch logs.
    ''' </summary>
    Public Sub LoadSignalParamList(ByVal sender As Object, ByVal graph As Graph)

        Try
            Dim paramPrevous As Integer
            Dim cmb As ComboBox = sender
            Dim Index As String = ""
            Dim settings As Settings = AppUtils.Settings(TABLE)

            Dim unit As String = ""
            Dim description As String = ""

            cmb.Items.Clear()
            For i As Integer = 0 To settings.Count - 1
                unit = settings.Item(i + 1).BestcomsUnit
                description = AppUtils.AppSettingsUtils.GetDescription(TABLE, (i + 1).ToString)
                If unit <> "none" And unit <> "" Then
                    unit = "{" & unit & "}"
                Else
                    unit = ""
                End If
                cmb.Items.Add(description & " " & unit)
            Next

            Select Case graph
                Case Graph.One
                    Index = 1
            End Select

            paramPrevous = CInt(AppUtils.Settings(TABLE).Item(Index).Current)

            If AppUtils.Comm.IsConnected Then

                For i As Integer = 1 To 5
                    If CDbl(AppUtils.Settings(TABLE).Item(i.ToString).Current) = CInt(AppUtils.Settings("TST").Item("20").Current) Then
                        cmb.SelectedIndex = i - 1
                        Exit For
                    End If
                Next

            Else
                cmb.SelectedIndex = 0
            End If

        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & vbCrLf & ex.StackTrace, "")
        End Try
    End Sub

#End Region


End Class

Partial Public Class SettingsAdjustForm

    ''' <summary>
    ''' Wires the tagged controls of every tab to the shared handlers and gives them their tooltips,
    ''' before Load starts the refresh tasks.
    ''' </summary>
    Private Sub InitControls()
        AppObjects.AppUtils.Control.InitEventHandlers(tabMain.TabPages, Nothing)
        AppObjects.AppUtils.Control.CreateToolTips(ToolTip1, tabMain, Nothing)
    End Sub

End Class

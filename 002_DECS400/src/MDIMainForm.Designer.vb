Partial Class MDIMainForm
    Inherits System.Windows.Forms.Form

    Public WithEvents tmrMultiPurpose As System.Windows.Forms.Timer
    Public WithEvents tmrMeter As System.Windows.Forms.Timer
    Friend WithEvents mnuToolsSOE As System.Windows.Forms.MenuItem
    Friend WithEvents LinkLabel19 As System.Windows.Forms.LinkLabel
    Friend WithEvents mnuToolsDiagnostics As System.Windows.Forms.MenuItem
    Friend WithEvents mnuToolsFirmwareUpgrade As System.Windows.Forms.MenuItem
    Friend WithEvents LinkLabel13 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtSystemAlarms As System.Windows.Forms.TextBox
    Friend WithEvents mnuToolsResetAlarms As System.Windows.Forms.MenuItem
    Friend WithEvents mnuToolsDataLog As System.Windows.Forms.MenuItem
    Friend WithEvents mnuToolsTrending As System.Windows.Forms.MenuItem
    Friend WithEvents txtSystemStatusValues As System.Windows.Forms.TextBox
    Friend WithEvents txtSystemStatusLabels As System.Windows.Forms.TextBox
    Friend WithEvents mnuCommConnectModem As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuToolsDeviceRealTimeClock As System.Windows.Forms.MenuItem
    Friend WithEvents mnuToolsDeviceIDSetup As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtActiveGroupValues As System.Windows.Forms.TextBox
    Friend WithEvents txtActiveGroupLabels As System.Windows.Forms.TextBox
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuToolsClearLogic As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileSave As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileOpenDefaultScheme As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecentFiles As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
End Class

Partial Class Form2
    Inherits System.Windows.Forms.Form

    Public WithEvents uiKVar5_2 As System.Windows.Forms.TextBox
    Public WithEvents uiKw5_2 As System.Windows.Forms.TextBox
    Public WithEvents uiKVar4_2 As System.Windows.Forms.TextBox
    Public WithEvents uiKw4_2 As System.Windows.Forms.TextBox
    Public WithEvents uiKVar3_2 As System.Windows.Forms.TextBox
    Public WithEvents uiKw3_2 As System.Windows.Forms.TextBox
    Public WithEvents uiKVar2_2 As System.Windows.Forms.TextBox
    Public WithEvents uiKVar1_2 As System.Windows.Forms.TextBox
    Public WithEvents uiKw2_2 As System.Windows.Forms.TextBox
    Public WithEvents uiKw1_2 As System.Windows.Forms.TextBox
    Public WithEvents txtOnlineITime As System.Windows.Forms.TextBox
    Public WithEvents txtOfflineITime As System.Windows.Forms.TextBox
    Public WithEvents txtOnlineIMin As System.Windows.Forms.TextBox
    Public WithEvents txtOnlineIMax As System.Windows.Forms.TextBox
    Public WithEvents txtOfflineIMin As System.Windows.Forms.TextBox
    Public WithEvents txtOfflineIMax As System.Windows.Forms.TextBox
    Public WithEvents txtOnlineITime2 As System.Windows.Forms.TextBox
    Public WithEvents txtOnlineIMin2 As System.Windows.Forms.TextBox
    Public WithEvents txtOnlineIMax2 As System.Windows.Forms.TextBox
    Public WithEvents txtOfflineITime2 As System.Windows.Forms.TextBox
    Public WithEvents txtOfflineIMin2 As System.Windows.Forms.TextBox
    Public WithEvents txtOfflineIMax2 As System.Windows.Forms.TextBox
    Public WithEvents TextBox21 As System.Windows.Forms.TextBox
    Public WithEvents TextBox58 As System.Windows.Forms.TextBox
    Public WithEvents TextBox56 As System.Windows.Forms.TextBox
    Public WithEvents TextBox57 As System.Windows.Forms.TextBox
    Public WithEvents TextBox22 As System.Windows.Forms.TextBox
    Public WithEvents TextBox59 As System.Windows.Forms.TextBox
    Public WithEvents TextBox60 As System.Windows.Forms.TextBox
    Public WithEvents TextBox61 As System.Windows.Forms.TextBox
    Public WithEvents TextBox15 As System.Windows.Forms.TextBox
    Public WithEvents TextBox16 As System.Windows.Forms.TextBox
    Public WithEvents TextBox17 As System.Windows.Forms.TextBox
    Public WithEvents TextBox18 As System.Windows.Forms.TextBox
    Public WithEvents TextBox19 As System.Windows.Forms.TextBox
    Public WithEvents TextBox20 As System.Windows.Forms.TextBox
    Public WithEvents TextBox7 As System.Windows.Forms.TextBox
    Public WithEvents TextBox8 As System.Windows.Forms.TextBox
    Public WithEvents TextBox9 As System.Windows.Forms.TextBox
    Public WithEvents TextBox10 As System.Windows.Forms.TextBox
End Class

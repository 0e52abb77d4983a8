Partial Class Form2
    Inherits System.Windows.Forms.Form

    Public WithEvents TextBox2 As System.Windows.Forms.TextBox
    Public WithEvents TextBox1 As System.Windows.Forms.TextBox
    Public WithEvents TextBox3 As System.Windows.Forms.TextBox
    Public WithEvents TextBox4 As System.Windows.Forms.TextBox
    Public WithEvents TextBox5 As System.Windows.Forms.TextBox
    Public WithEvents TextBox6 As System.Windows.Forms.TextBox
    Public WithEvents TextBox39 As System.Windows.Forms.TextBox
    Public WithEvents TextBox37 As System.Windows.Forms.TextBox
    Public WithEvents TextBox38 As System.Windows.Forms.TextBox
    Public WithEvents TextBox36 As System.Windows.Forms.TextBox
    Public WithEvents TextBox34 As System.Windows.Forms.TextBox
    Public WithEvents TextBox35 As System.Windows.Forms.TextBox
    Public WithEvents TextBox32 As System.Windows.Forms.TextBox
    Public WithEvents TextBox33 As System.Windows.Forms.TextBox
    Public WithEvents TextBox68 As System.Windows.Forms.TextBox
    Public WithEvents TextBox69 As System.Windows.Forms.TextBox
    Public WithEvents TextBox70 As System.Windows.Forms.TextBox
    Public WithEvents TextBox71 As System.Windows.Forms.TextBox
    Public WithEvents TextBox72 As System.Windows.Forms.TextBox
    Public WithEvents TextBox73 As System.Windows.Forms.TextBox
    Public WithEvents TextBox74 As System.Windows.Forms.TextBox
    Public WithEvents TextBox75 As System.Windows.Forms.TextBox
    Public WithEvents uiKVar5_1 As System.Windows.Forms.TextBox
    Public WithEvents uiKw5_1 As System.Windows.Forms.TextBox
    Public WithEvents uiKVar4_1 As System.Windows.Forms.TextBox
    Public WithEvents uiKw4_1 As System.Windows.Forms.TextBox
    Public WithEvents uiKVar3_1 As System.Windows.Forms.TextBox
    Public WithEvents uiKw3_1 As System.Windows.Forms.TextBox
    Public WithEvents uiKVar2_1 As System.Windows.Forms.TextBox
    Public WithEvents uiKVar1_1 As System.Windows.Forms.TextBox
    Public WithEvents uiKw2_1 As System.Windows.Forms.TextBox
    Public WithEvents uiKw1_1 As System.Windows.Forms.TextBox

End Class

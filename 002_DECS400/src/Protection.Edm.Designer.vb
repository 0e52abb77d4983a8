Partial Class Protection
    Inherits System.Windows.Forms.Form

    Friend WithEvents CustomComboBox18 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox19 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox20 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox21 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox22 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox23 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox24 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox25 As CalnoVex.CustomComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents uiCalculator As System.Windows.Forms.Button
    Friend WithEvents LinkLabel17 As System.Windows.Forms.LinkLabel
    Friend WithEvents uiPoleRatioEdit As System.Windows.Forms.TextBox
    Friend WithEvents CustomComboBox11 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox10 As CalnoVex.CustomComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Public WithEvents TextBox12 As System.Windows.Forms.TextBox
    Public WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Public WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents uiEDMGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents CustomComboBox2 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox1 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox3 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox6 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox7 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox4 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox5 As CalnoVex.CustomComboBox
    Friend WithEvents LinkLabel18 As System.Windows.Forms.LinkLabel
    Friend WithEvents CustomComboBox26 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox27 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox28 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox29 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox30 As CalnoVex.CustomComboBox
    Friend WithEvents CustomComboBox31 As CalnoVex.CustomComboBox
End Class

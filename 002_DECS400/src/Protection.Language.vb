' Puts display text on the Protection form from the MLString.ml_string lookup, and guards tab
' changes on that form. ml_UpdateControls sets the caption first. It then overwrites existing
' combo-box entries in place by index, and finally sets labels, link labels, tab page headers and
' the EDM group controls. Each of those calls pairs a numeric string id with English text. Because
' entries are assigned by index and never added, each combo box must already hold every index this
' method writes before it runs; tabMain_Selecting reads the shared
' AppObjects.AppUtils.Control.InvalidData flag and cancels a tab switch while it is set.
Option Explicit On

Imports System.Math
Imports DECSLibrary.SetpointData

Partial Public Class Protection
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Changes only Text properties and combo-box item values and never the number of items, so
    ''' calling it again just reapplies the same lookups. Each combo box is cast to ComboBox so its
    ''' Items collection can be written. The cast succeeds only when the control's runtime object is
    ''' a ComboBox or derives from one. Otherwise an InvalidCastException stops the method at that
    ''' line, and every control after it keeps its old text.
    ''' </summary>
    Private Sub ml_UpdateControls()
        ' The caption is set first, so if any later assignment throws, the caption is already
        ' updated while the controls after the failing line are not.
        Me.Text = MLString.ml_string(296, "Protection")

        '------------------------
        '   COMBO BOXES
        '------------------------
        CType(Me.CustomComboBox, System.Windows.Forms.ComboBox).Items.Item(0) = MLString.ml_string(1818, "Disable")
        ' Disable sits at index 0 and Enable at index 1 here and in every other Disable/Enable box
        ' below: the unnumbered CustomComboBox, boxes 1 to 12 and boxes 26 to 31. An index of 1
        ' therefore reads as Enable in all of them. Writing Items.Item(i) replaces the entry in
        ' place, keeping count and order, so any index other code holds keeps the same meaning. An
        ' index past the box's current entries throws ArgumentOutOfRangeException.
        CType(Me.CustomComboBox, System.Windows.Forms.ComboBox).Items.Item(1) = MLString.ml_string(202, "Enable")
        CType(Me.CustomComboBox1, System.Windows.Forms.ComboBox).Items.Item(0) = MLString.ml_string(1818, "Disable")
        CType(Me.CustomComboBox1, System.Windows.Forms.ComboBox).Items.Item(1) = MLString.ml_string(202, "Enable")
        CType(Me.CustomComboBox10, System.Windows.Forms.ComboBox).Items.Item(0) = MLString.ml_string(1818, "Disable")
        CType(Me.CustomComboBox10, System.Windows.Forms.ComboBox).Items.Item(1) = MLString.ml_string(202, "Enable")
        CType(Me.CustomComboBox11, System.Windows.Forms.ComboBox).Items.Item(0) = MLString.ml_string(1818, "Disable")
        CType(Me.CustomComboBox11, System.Windows.Forms.ComboBox).Items.Item(1) = MLString.ml_string(202, "Enable")
        CType(Me.CustomComboBox12, System.Windows.Forms.ComboBox).Items.Item(0) = MLString.ml_string(1818, "Disable")
        CType(Me.CustomComboBox12, System.Windows.Forms.ComboBox).Items.Item(1) = MLString.ml_string(202, "Enable")
        ' Boxes 13 through 18 use a different two-entry list: index 0 is Normally Closed and index
        ' 1 is Normally Open. The order is the same in all six, so a 0 or 1 in any of them shows
        ' the same contact wording.
        CType(Me.CustomComboBox13, System.Windows.Forms.ComboBox).Items.Item(0) = MLString.ml_string(1819, "Normally Closed")
        CType(Me.CustomComboBox13, System.Windows.Forms.ComboBox).Items.Item(1) = MLString.ml_string(1820, "Normally Open")
        CType(Me.CustomComboBox14, System.Windows.Forms.ComboBox).Items.Item(0) = MLString.ml_string(1819, "Normally Closed")
        CType(Me.CustomComboBox14, System.Windows.Forms.ComboBox).Items.Item(1) = MLString.ml_string(1820, "Normally Open")
        CType(Me.CustomComboBox15, System.Windows.Forms.ComboBox).Items.Item(0) = MLString.ml_string(1819, "Normally Closed")
        CType(Me.CustomComboBox15, System.Windows.Forms.ComboBox).Items.Item(1) = MLString.ml_string(1820, "Normally Open")
        CType(Me.CustomComboBox16, System.Windows.Forms.ComboBox).Items.Item(0) = MLString.ml_string(1819, "Normally Closed")
        CType(Me.CustomComboBox16, System.Windows.Forms.ComboBox).Items.Item(1) = MLString.ml_string(1820, "Normally Open")
        CType(Me.CustomComboBox17, System.Windows.Forms.ComboBox).Items.Item(0) = MLString.ml_string(1819, "Normally Closed")
        CType(Me.CustomComboBox17, System.Windows.Forms.ComboBox).Items.Item(1) = MLString.ml_string(1820, "Normally Open")
        CType(Me.CustomComboBox18, System.Windows.Forms.ComboBox).Items.Item(0) = MLString.ml_string(1819, "Normally Closed")
        CType(Me.CustomComboBox18, System.Windows.Forms.ComboBox).Items.Item(1) = MLString.ml_string(1820, "Normally Open")
        ' Boxes 19 through 24 take three entries, so each must already contain at least three
        ' items. Index 0 is Momentary, 1 is Maintained and 2 is Latched. The ids run 1822, 1821,
        ' 1823, out of numeric order. The item index, not the id, fixes which word appears at
        ' which position, so swapping two of these lines would swap the words shown without
        ' changing the selected index.
        CType(Me.CustomComboBox19, System.Windows.Forms.ComboBox).Items.Item(0) = MLString.ml_string(1822, "Momentary")
        CType(Me.CustomComboBox19, System.Windows.Forms.ComboBox).Items.Item(1) = MLString.ml_string(1821, "Maintained")
        CType(Me.CustomComboBox19, System.Windows.Forms.ComboBox).Items.Item(2) = MLString.ml_string(1823, "Latched")
        ' Control names are sorted as text, which is why CustomComboBox2 falls between 19 and 20
        ' and CustomComboBox3 after 29. Each assignment stands alone, so this order does not
        ' affect the result.
        CType(Me.CustomComboBox2, System.Windows.Forms.ComboBox).Items.Item(0) = MLString.ml_string(1818, "Disable")
        CType(Me.CustomComboBox2, System.Windows.Forms.ComboBox).Items.Item(1) = MLString.ml_string(202, "Enable")
        CType(Me.CustomComboBox20, System.Windows.Forms.ComboBox).Items.Item(0) = MLString.ml_string(1822, "Momentary")
        CType(Me.CustomComboBox20, System.Windows.Forms.ComboBox).Items.Item(1) = MLString.ml_string(1821, "Maintained")
        CType(Me.CustomComboBox20, System.Windows.Forms.ComboBox).Items.Item(2) = MLString.ml_string(1823, "Latched")
        CType(Me.CustomComboBox21, System.Windows.Forms.ComboBox).Items.Item(0) = MLString.ml_string(1822, "Momentary")
        CType(Me.CustomComboBox21, System.Windows.Forms.ComboBox).Items.Item(1) = MLString.ml_string(1821, "Maintained")
        CType(Me.CustomComboBox21, System.Windows.Forms.ComboBox).Items.Item(2) = MLString.ml_string(1823, "Latched")
        CType(Me.CustomComboBox22, System.Windows.Forms.ComboBox).Items.Item(0) = MLString.ml_string(1822, "Momentary")
        CType(Me.CustomComboBox22, System.Windows.Forms.ComboBox).Items.Item(1) = MLString.ml_string(1821, "Maintained")
        CType(Me.CustomComboBox22, System.Windows.Forms.ComboBox).Items.Item(2) = MLString.ml_string(1823, "Latched")
        CType(Me.CustomComboBox23, System.Windows.Forms.ComboBox).Items.Item(0) = MLString.ml_string(1822, "Momentary")
        CType(Me.CustomComboBox23, System.Windows.Forms.ComboBox).Items.Item(1) = MLString.ml_string(1821, "Maintained")
        CType(Me.CustomComboBox23, System.Windows.Forms.ComboBox).Items.Item(2) = MLString.ml_string(1823, "Latched")
        CType(Me.CustomComboBox24, System.Windows.Forms.ComboBox).Items.Item(0) = MLString.ml_string(1822, "Momentary")
        CType(Me.CustomComboBox24, System.Windows.Forms.ComboBox).Items.Item(1) = MLString.ml_string(1821, "Maintained")
        CType(Me.CustomComboBox24, System.Windows.Forms.ComboBox).Items.Item(2) = MLString.ml_string(1823, "Latched")
        ' Even the numeric choices 0.5, 1 and 2 go through the lookup, with ids 2028, 2008 and
        ' 2009. The text shown may therefore be whatever the lookup returns for those ids, and
        ' reading the selection by index does not depend on that text.
        CType(Me.CustomComboBox25, System.Windows.Forms.ComboBox).Items.Item(0) = MLString.ml_string(2028, "0.5")
        CType(Me.CustomComboBox25, System.Windows.Forms.ComboBox).Items.Item(1) = MLString.ml_string(2008, "1")
        CType(Me.CustomComboBox25, System.Windows.Forms.ComboBox).Items.Item(2) = MLString.ml_string(2009, "2")
        ' Boxes 26 through 31 go back to the Disable/Enable pair, at indexes 0 and 1 as in the
        ' earlier boxes.
        CType(Me.CustomComboBox26, System.Windows.Forms.ComboBox).Items.Item(0) = MLString.ml_string(1818, "Disable")
        CType(Me.CustomComboBox26, System.Windows.Forms.ComboBox).Items.Item(1) = MLString.ml_string(202, "Enable")
        CType(Me.CustomComboBox27, System.Windows.Forms.ComboBox).Items.Item(0) = MLString.ml_string(1818, "Disable")
        CType(Me.CustomComboBox27, System.Windows.Forms.ComboBox).Items.Item(1) = MLString.ml_string(202, "Enable")
        CType(Me.CustomComboBox28, System.Windows.Forms.ComboBox).Items.Item(0) = MLString.ml_string(1818, "Disable")
        CType(Me.CustomComboBox28, System.Windows.Forms.ComboBox).Items.Item(1) = MLString.ml_string(202, "Enable")
        CType(Me.CustomComboBox29, System.Windows.Forms.ComboBox).Items.Item(0) = MLString.ml_string(1818, "Disable")
        CType(Me.CustomComboBox29, System.Windows.Forms.ComboBox).Items.Item(1) = MLString.ml_string(202, "Enable")
        CType(Me.CustomComboBox3, System.Windows.Forms.ComboBox).Items.Item(0) = MLString.ml_string(1818, "Disable")
        CType(Me.CustomComboBox3, System.Windows.Forms.ComboBox).Items.Item(1) = MLString.ml_string(202, "Enable")
        CType(Me.CustomComboBox30, System.Windows.Forms.ComboBox).Items.Item(0) = MLString.ml_string(1818, "Disable")
        CType(Me.CustomComboBox30, System.Windows.Forms.ComboBox).Items.Item(1) = MLString.ml_string(202, "Enable")
        CType(Me.CustomComboBox31, System.Windows.Forms.ComboBox).Items.Item(0) = MLString.ml_string(1818, "Disable")
        CType(Me.CustomComboBox31, System.Windows.Forms.ComboBox).Items.Item(1) = MLString.ml_string(202, "Enable")
        CType(Me.CustomComboBox4, System.Windows.Forms.ComboBox).Items.Item(0) = MLString.ml_string(1818, "Disable")
        CType(Me.CustomComboBox4, System.Windows.Forms.ComboBox).Items.Item(1) = MLString.ml_string(202, "Enable")
        CType(Me.CustomComboBox5, System.Windows.Forms.ComboBox).Items.Item(0) = MLString.ml_string(1818, "Disable")
        CType(Me.CustomComboBox5, System.Windows.Forms.ComboBox).Items.Item(1) = MLString.ml_string(202, "Enable")
        CType(Me.CustomComboBox6, System.Windows.Forms.ComboBox).Items.Item(0) = MLString.ml_string(1818, "Disable")
        CType(Me.CustomComboBox6, System.Windows.Forms.ComboBox).Items.Item(1) = MLString.ml_string(202, "Enable")
        CType(Me.CustomComboBox7, System.Windows.Forms.ComboBox).Items.Item(0) = MLString.ml_string(1818, "Disable")
        CType(Me.CustomComboBox7, System.Windows.Forms.ComboBox).Items.Item(1) = MLString.ml_string(202, "Enable")
        CType(Me.CustomComboBox8, System.Windows.Forms.ComboBox).Items.Item(0) = MLString.ml_string(1818, "Disable")
        CType(Me.CustomComboBox8, System.Windows.Forms.ComboBox).Items.Item(1) = MLString.ml_string(202, "Enable")
        CType(Me.CustomComboBox9, System.Windows.Forms.ComboBox).Items.Item(0) = MLString.ml_string(1818, "Disable")
        ' This is the last combo-box write. After it only Text properties of labels, link labels,
        ' tab pages and EDM controls are set, so item counts matter no further in this method.
        CType(Me.CustomComboBox9, System.Windows.Forms.ComboBox).Items.Item(1) = MLString.ml_string(202, "Enable")


        '----------------
        ' LABELS
        '----------------
        'Label1: Delay
        Label1.Text = MLString.ml_string(1098, "Delay")
        'Label10: Unbalanced Level
        Label10.Text = MLString.ml_string(509, "Unbalanced Level")
        'Label11: Transfer To FCR
        Label11.Text = MLString.ml_string(508, "Transfer To FCR")
        'Label12: Inverse Time Pickup Time Dial
        Label12.Text = MLString.ml_string(503, "Inverse Time Pickup Time Dial")
        'Label13: Option
        Label13.Text = MLString.ml_string(1099, "Option")
        'Label14: Inverse Time Pickup Setpoint
        Label14.Text = MLString.ml_string(506, "Inverse Time Pickup Setpoint")
        'Label15: Pickup Level
        Label15.Text = MLString.ml_string(1100, "Pickup Level")
        'Label16: Pickup Level
        Label16.Text = MLString.ml_string(1101, "Pickup Level")
        'Label17: Pickup Level
        Label17.Text = MLString.ml_string(1102, "Pickup Level")
        'Label18: Pickup Level
        Label18.Text = MLString.ml_string(1103, "Pickup Level")
        'Label19: Pickup Level
        Label19.Text = MLString.ml_string(1104, "Pickup Level")
        'Label2: Delay
        Label2.Text = MLString.ml_string(1105, "Delay")
        'Label20: Disable Level
        Label20.Text = MLString.ml_string(515, "Disable Level")
        'Label21: Delay
        Label21.Text = MLString.ml_string(1106, "Delay")
        'Label22: Option
        Label22.Text = MLString.ml_string(1107, "Option")
        'Label23: Delay
        Label23.Text = MLString.ml_string(1108, "Delay")
        'Label24: Option
        Label24.Text = MLString.ml_string(1109, "Option")
        'Label25: Pickup Level
        Label25.Text = MLString.ml_string(1110, "Pickup Level")
        'Label26: Delay
        Label26.Text = MLString.ml_string(1111, "Delay")
        'Label28: Delay
        Label28.Text = MLString.ml_string(1113, "Delay")
        'Label29: Inverse Time Curve Exponent
        Label29.Text = MLString.ml_string(497, "Inverse Time Curve Exponent")
        'Label30: Dial
        Label30.Text = MLString.ml_string(1114, "Dial")
        'Label31: Delay
        Label31.Text = MLString.ml_string(1115, "Delay")
        'Label32: Delay
        Label32.Text = MLString.ml_string(1116, "Delay")
        'Label33: Momentary Time
        Label33.Text = MLString.ml_string(1117, "Momentary Time")
        'Label34: Contact Status
        Label34.Text = MLString.ml_string(1118, "Contact Status")
        'Label35: Contact Type
        Label35.Text = MLString.ml_string(1119, "Contact Type")
        'Label36: Contact Type
        Label36.Text = MLString.ml_string(1120, "Contact Type")
        'Label37: Momentary Time
        Label37.Text = MLString.ml_string(1121, "Momentary Time")
        'Label38: Contact Status
        Label38.Text = MLString.ml_string(1122, "Contact Status")
        'Label39: Contact Type
        Label39.Text = MLString.ml_string(1123, "Contact Type")
        'Label4: Pickup Level
        Label4.Text = MLString.ml_string(1124, "Pickup Level")
        'Label40: Momentary Time
        Label40.Text = MLString.ml_string(1125, "Momentary Time")
        'Label41: Contact Status
        Label41.Text = MLString.ml_string(1126, "Contact Status")
        'Label42: Contact Type
        Label42.Text = MLString.ml_string(1127, "Contact Type")
        'Label43: Momentary Time
        Label43.Text = MLString.ml_string(1128, "Momentary Time")
        'Label44: Contact Status
        Label44.Text = MLString.ml_string(1129, "Contact Status")
        'Label45: Contact Type
        Label45.Text = MLString.ml_string(1130, "Contact Type")
        'Label46: Momentary Time
        Label46.Text = MLString.ml_string(1131, "Momentary Time")
        'Label47: Contact Status
        Label47.Text = MLString.ml_string(1132, "Contact Status")
        'Label48: Contact Type
        Label48.Text = MLString.ml_string(519, "Contact Type")
        'Label49: Momentary Time
        Label49.Text = MLString.ml_string(520, "Momentary Time")
        'Label5: Pickup Level
        Label5.Text = MLString.ml_string(1133, "Pickup Level")
        'Label50: Contact Status
        Label50.Text = MLString.ml_string(521, "Contact Status")
        'Label54: Pickup Level
        Label54.Text = MLString.ml_string(1134, "Pickup Level")
        'Label58: Delay
        Label58.Text = MLString.ml_string(1135, "Delay")
        'Label60: Pickup Level
        Label60.Text = MLString.ml_string(1136, "Pickup Level")
        'Label61: Delay
        Label61.Text = MLString.ml_string(1137, "Delay")
        'Label63: Pickup Level
        Label63.Text = MLString.ml_string(1138, "Pickup Level")
        'Label64: Delay
        Label64.Text = MLString.ml_string(1139, "Delay")
        'Label65: Dial
        Label65.Text = MLString.ml_string(495, "Dial")
        'Label67: Pickup Level
        Label67.Text = MLString.ml_string(1140, "Pickup Level")
        'Label68: Delay
        Label68.Text = MLString.ml_string(1141, "Delay")
        'Label7: Balanced Level
        Label7.Text = MLString.ml_string(510, "Balanced Level")
        'Label72: Pickup Level
        Label72.Text = MLString.ml_string(1143, "Pickup Level")
        'Label73: Pickup Level
        Label73.Text = MLString.ml_string(494, "Pickup Level")
        'Label8: Option
        Label8.Text = MLString.ml_string(504, "Option")
        'Label83: Reset Time Dial
        Label83.Text = MLString.ml_string(502, "Reset Time Dial")
        'Label84: Definite Time Pickup #1
        Label84.Text = MLString.ml_string(501, "Definite Time Pickup #1")
        'Label85: Definite Time Delay #1
        Label85.Text = MLString.ml_string(500, "Definite Time Delay #1")
        'Label86: Definite Time Pickup #2
        Label86.Text = MLString.ml_string(499, "Definite Time Pickup #2")
        'Label87: Definite Time Delay #2
        Label87.Text = MLString.ml_string(498, "Definite Time Delay #2")
        'Label9: Delay
        Label9.Text = MLString.ml_string(1145, "Delay")
        'Label90: Delay
        Label90.Text = MLString.ml_string(1146, "Delay")


        '-----------------------------
        'LINK LABELS
        '-----------------------------
        'LinkLabel1: SD - Shorted Diode
        LinkLabel1.Text = MLString.ml_string(516, "Shorted Diode (SD)")
        'LinkLabel10: Field Overvoltage
        LinkLabel10.Text = MLString.ml_string(1147, "Field Overvoltage")
        'LinkLabel11: Relay #1
        LinkLabel11.Text = MLString.ml_string(527, "Relay #1")
        'LinkLabel12: Relay #2
        LinkLabel12.Text = MLString.ml_string(526, "Relay #2")
        'LinkLabel13: Relay #3
        LinkLabel13.Text = MLString.ml_string(525, "Relay #3")
        'LinkLabel14: Relay #4
        LinkLabel14.Text = MLString.ml_string(524, "Relay #4")
        'LinkLabel15: Relay #5
        LinkLabel15.Text = MLString.ml_string(523, "Relay #5")
        'LinkLabel16: Relay #6
        LinkLabel16.Text = MLString.ml_string(522, "Relay #6")
        'LinkLabel17: Pole Ratio
        LinkLabel17.Text = MLString.ml_string(514, "Pole Ratio")
        'LinkLabel18: Power Supply Low
        LinkLabel18.Text = MLString.ml_string(399, "Power Supply Low")
        'LinkLabel19: Generator Undervoltage
        LinkLabel19.Text = MLString.ml_string(1148, "Generator Undervoltage")
        'LinkLabel2: Generator Overvoltage
        LinkLabel2.Text = MLString.ml_string(1149, "Generator Overvoltage")
        'LinkLabel20: Generator Overvoltage
        LinkLabel20.Text = MLString.ml_string(420, "Generator Overvoltage")
        'LinkLabel21: Loss Of Field
        LinkLabel21.Text = MLString.ml_string(1150, "Loss Of Field")
        'LinkLabel22: Field Overtemperature
        LinkLabel22.Text = MLString.ml_string(1151, "Field Overtemperature")
        'LinkLabel23: Field Overcurrent
        LinkLabel23.Text = MLString.ml_string(1152, "Field Overcurrent")
        'LinkLabel24: Field Overvoltage
        LinkLabel24.Text = MLString.ml_string(413, "Field Overvoltage")
        'LinkLabel26: Loss Of Field Iso. Transducer
        LinkLabel26.Text = MLString.ml_string(493, "Loss Of Field Iso. Transducer")
        'LinkLabel3: OD - Open Diode
        LinkLabel3.Text = MLString.ml_string(517, "Open Diode (OD)")
        'LinkLabel4: Generator Undervoltage
        LinkLabel4.Text = MLString.ml_string(419, "Generator Undervoltage")
        'LinkLabel5: Loss Of Sensing Voltage
        LinkLabel5.Text = MLString.ml_string(416, "Loss Of Sensing Voltage")
        'LinkLabel6: 24 Volts/Hertz
        LinkLabel6.Text = MLString.ml_string(505, "24 Volts/Hertz")
        'LinkLabel7: Loss Of Field
        LinkLabel7.Text = MLString.ml_string(417, "Loss Of Field")
        'LinkLabel8: Field Overtemperature
        LinkLabel8.Text = MLString.ml_string(411, "Field Overtemperature")
        'LinkLabel9: Field Overcurrent
        LinkLabel9.Text = MLString.ml_string(412, "Field Overcurrent")

        '-------------------------------------
        ' TAB PAGES
        '-------------------------------------
        'tab24VoltsPerHz: Volts Per Hz Protection
        tab24VoltsPerHz.Text = MLString.ml_string(496, "24 Volts/Hz")
        'tabLOS: Loss Of Sensing
        tabLOS.Text = MLString.ml_string(507, "Loss Of Sensing")
        'TabPage1: EDM
        TabPage1.Text = MLString.ml_string(511, "EDM")
        ' Labels and link labels with the same English text, such as Pickup Level, Delay or Field
        ' Overvoltage, each get their own id. The combo boxes instead share one id per choice
        ' across boxes. The Primary and Secondary tab headers follow the label pattern with ids
        ' 1153 and 1154, so changing one entry affects only that control.
        tabPrimary.Text = MLString.ml_string(1153, "Primary")
        'tabProtect1: General Protection
        tabProtect1.Text = MLString.ml_string(488, "General Protection")
        'tabRelaySetup
        tabRelaySetup.Text = MLString.ml_string(518, "Relay Setup")
        ' Setting a tab page's Text only renames its header; the pages, their contents and their
        ' order in tabMain stay as they are.
        tabSecondary.Text = MLString.ml_string(1154, "Secondary")

        '---------------------
        ' EDM Tab Page
        '---------------------
        'uiCalculator: Calculator
        uiCalculator.Text = MLString.ml_string(513, "Calculator")
        'uiEDMGroupBox: EDM (Exciter Diode Monitor) For Brushless Exciters
        uiEDMGroupBox.Text = MLString.ml_string(512, "EDM (Exciter Diode Monitor) for Brushless Exciters")
    End Sub

    ''' <summary>
    ''' Raised before tabMain changes its selected page, both for user clicks and for code that sets
    ''' SelectedIndex or SelectedTab, so a switch made in code is blocked too while the flag is set.
    ''' The flag lives in AppObjects.AppUtils.Control and is only read here. Whatever sets or clears
    ''' it decides when the current page may be left.
    ''' </summary>
    Private Sub tabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles tabMain.Selecting
        ' The flag is checked again on every attempt, so once it is cleared elsewhere the next tab
        ' click goes through without further action here.
        If AppObjects.AppUtils.Control.InvalidData Then
            ' Cancelling keeps the current page selected and the new page is not shown. When the
            ' flag is false, e.Cancel keeps its default of False and the switch proceeds.
            e.Cancel = True
        End If
    End Sub

    Private Sub CustomComboBox25_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CustomComboBox25.SelectedIndexChanged

    End Sub
End Class

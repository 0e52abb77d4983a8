<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IOLabelsForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IOLabelsForm))
        Me.uiSwitchInput1 = New System.Windows.Forms.TextBox()
        Me.uiSwitchInput2 = New System.Windows.Forms.TextBox()
        Me.uiSwitchInput3 = New System.Windows.Forms.TextBox()
        Me.uiSwitchInput4 = New System.Windows.Forms.TextBox()
        Me.uiSwitchInput5 = New System.Windows.Forms.TextBox()
        Me.uiSwitchInput6 = New System.Windows.Forms.TextBox()
        Me.uiSwitchInput7 = New System.Windows.Forms.TextBox()
        Me.uiSwitchInput8 = New System.Windows.Forms.TextBox()
        Me.uiSwitchInput9 = New System.Windows.Forms.TextBox()
        Me.uiSwitchInput10 = New System.Windows.Forms.TextBox()
        Me.uiSwitchInput11 = New System.Windows.Forms.TextBox()
        Me.uiSwitchInput12 = New System.Windows.Forms.TextBox()
        Me.uiSwitchInput13 = New System.Windows.Forms.TextBox()
        Me.uiSwitchInput14 = New System.Windows.Forms.TextBox()
        Me.uiSwitchInput15 = New System.Windows.Forms.TextBox()
        Me.uiSwitchInput16 = New System.Windows.Forms.TextBox()
        Me.LinkLabel11 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.uiClose = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'uiSwitchInput1
        '
        Me.uiSwitchInput1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiSwitchInput1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.uiSwitchInput1, "uiSwitchInput1")
        Me.uiSwitchInput1.Name = "uiSwitchInput1"
        Me.uiSwitchInput1.Tag = "CLB,1"
        '
        'uiSwitchInput2
        '
        Me.uiSwitchInput2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiSwitchInput2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.uiSwitchInput2, "uiSwitchInput2")
        Me.uiSwitchInput2.Name = "uiSwitchInput2"
        Me.uiSwitchInput2.Tag = "CLB,2"
        '
        'uiSwitchInput3
        '
        Me.uiSwitchInput3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiSwitchInput3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.uiSwitchInput3, "uiSwitchInput3")
        Me.uiSwitchInput3.Name = "uiSwitchInput3"
        Me.uiSwitchInput3.Tag = "CLB,3"
        '
        'uiSwitchInput4
        '
        Me.uiSwitchInput4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiSwitchInput4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.uiSwitchInput4, "uiSwitchInput4")
        Me.uiSwitchInput4.Name = "uiSwitchInput4"
        Me.uiSwitchInput4.Tag = "CLB,4"
        '
        'uiSwitchInput5
        '
        Me.uiSwitchInput5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiSwitchInput5.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.uiSwitchInput5, "uiSwitchInput5")
        Me.uiSwitchInput5.Name = "uiSwitchInput5"
        Me.uiSwitchInput5.Tag = "CLB,5"
        '
        'uiSwitchInput6
        '
        Me.uiSwitchInput6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiSwitchInput6.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.uiSwitchInput6, "uiSwitchInput6")
        Me.uiSwitchInput6.Name = "uiSwitchInput6"
        Me.uiSwitchInput6.Tag = "CLB,6"
        '
        'uiSwitchInput7
        '
        Me.uiSwitchInput7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiSwitchInput7.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.uiSwitchInput7, "uiSwitchInput7")
        Me.uiSwitchInput7.Name = "uiSwitchInput7"
        Me.uiSwitchInput7.Tag = "CLB,7"
        '
        'uiSwitchInput8
        '
        Me.uiSwitchInput8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiSwitchInput8.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.uiSwitchInput8, "uiSwitchInput8")
        Me.uiSwitchInput8.Name = "uiSwitchInput8"
        Me.uiSwitchInput8.Tag = "CLB,8"
        '
        'uiSwitchInput9
        '
        Me.uiSwitchInput9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiSwitchInput9.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.uiSwitchInput9, "uiSwitchInput9")
        Me.uiSwitchInput9.Name = "uiSwitchInput9"
        Me.uiSwitchInput9.Tag = "CLB,9"
        '
        'uiSwitchInput10
        '
        Me.uiSwitchInput10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiSwitchInput10.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.uiSwitchInput10, "uiSwitchInput10")
        Me.uiSwitchInput10.Name = "uiSwitchInput10"
        Me.uiSwitchInput10.Tag = "CLB,10"
        '
        'uiSwitchInput11
        '
        Me.uiSwitchInput11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiSwitchInput11.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.uiSwitchInput11, "uiSwitchInput11")
        Me.uiSwitchInput11.Name = "uiSwitchInput11"
        Me.uiSwitchInput11.Tag = "CLB,11"
        '
        'uiSwitchInput12
        '
        Me.uiSwitchInput12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiSwitchInput12.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.uiSwitchInput12, "uiSwitchInput12")
        Me.uiSwitchInput12.Name = "uiSwitchInput12"
        Me.uiSwitchInput12.Tag = "CLB,12"
        '
        'uiSwitchInput13
        '
        Me.uiSwitchInput13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiSwitchInput13.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.uiSwitchInput13, "uiSwitchInput13")
        Me.uiSwitchInput13.Name = "uiSwitchInput13"
        Me.uiSwitchInput13.Tag = "CLB,13"
        '
        'uiSwitchInput14
        '
        Me.uiSwitchInput14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiSwitchInput14.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.uiSwitchInput14, "uiSwitchInput14")
        Me.uiSwitchInput14.Name = "uiSwitchInput14"
        Me.uiSwitchInput14.Tag = "CLB,14"
        '
        'uiSwitchInput15
        '
        Me.uiSwitchInput15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiSwitchInput15.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.uiSwitchInput15, "uiSwitchInput15")
        Me.uiSwitchInput15.Name = "uiSwitchInput15"
        Me.uiSwitchInput15.Tag = "CLB,15"
        '
        'uiSwitchInput16
        '
        Me.uiSwitchInput16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiSwitchInput16.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.uiSwitchInput16, "uiSwitchInput16")
        Me.uiSwitchInput16.Name = "uiSwitchInput16"
        Me.uiSwitchInput16.Tag = "CLB,16"
        '
        'LinkLabel11
        '
        Me.LinkLabel11.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel11.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel11.DisabledLinkColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.LinkLabel11, "LinkLabel11")
        Me.LinkLabel11.ForeColor = System.Drawing.Color.White
        Me.LinkLabel11.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel11.LinkColor = System.Drawing.Color.White
        Me.LinkLabel11.Name = "LinkLabel11"
        Me.LinkLabel11.TabStop = True
        Me.LinkLabel11.UseCompatibleTextRendering = True
        Me.LinkLabel11.VisitedLinkColor = System.Drawing.Color.White
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel1.BackColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel1.DisabledLinkColor = System.Drawing.Color.RoyalBlue
        resources.ApplyResources(Me.LinkLabel1, "LinkLabel1")
        Me.LinkLabel1.ForeColor = System.Drawing.Color.White
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel1.LinkColor = System.Drawing.Color.White
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.UseCompatibleTextRendering = True
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.White
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Tag = "RLB,16"
        '
        'TextBox2
        '
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Tag = "RLB,15"
        '
        'TextBox3
        '
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.TextBox3, "TextBox3")
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Tag = "RLB,14"
        '
        'TextBox4
        '
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.TextBox4, "TextBox4")
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Tag = "RLB,13"
        '
        'TextBox5
        '
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.TextBox5, "TextBox5")
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Tag = "RLB,12"
        '
        'TextBox6
        '
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox6.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.TextBox6, "TextBox6")
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Tag = "RLB,11"
        '
        'TextBox7
        '
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox7.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.TextBox7, "TextBox7")
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Tag = "RLB,10"
        '
        'TextBox8
        '
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox8.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.TextBox8, "TextBox8")
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Tag = "RLB,9"
        '
        'TextBox9
        '
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox9.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.TextBox9, "TextBox9")
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Tag = "RLB,8"
        '
        'TextBox10
        '
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox10.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.TextBox10, "TextBox10")
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Tag = "RLB,7"
        '
        'TextBox11
        '
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox11.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.TextBox11, "TextBox11")
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Tag = "RLB,6"
        '
        'TextBox12
        '
        Me.TextBox12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox12.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.TextBox12, "TextBox12")
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Tag = "RLB,5"
        '
        'TextBox13
        '
        Me.TextBox13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox13.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.TextBox13, "TextBox13")
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Tag = "RLB,4"
        '
        'TextBox14
        '
        Me.TextBox14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox14.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.TextBox14, "TextBox14")
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Tag = "RLB,3"
        '
        'TextBox15
        '
        Me.TextBox15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox15.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.TextBox15, "TextBox15")
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Tag = "RLB,2"
        '
        'TextBox16
        '
        Me.TextBox16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox16.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.TextBox16, "TextBox16")
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Tag = "RLB,1"
        '
        'uiClose
        '
        resources.ApplyResources(Me.uiClose, "uiClose")
        Me.uiClose.Name = "uiClose"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Name = "Label1"
        '
        'IOLabelsForm
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.uiClose)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.TextBox12)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.TextBox14)
        Me.Controls.Add(Me.TextBox15)
        Me.Controls.Add(Me.TextBox16)
        Me.Controls.Add(Me.uiSwitchInput16)
        Me.Controls.Add(Me.uiSwitchInput15)
        Me.Controls.Add(Me.uiSwitchInput14)
        Me.Controls.Add(Me.uiSwitchInput13)
        Me.Controls.Add(Me.uiSwitchInput12)
        Me.Controls.Add(Me.uiSwitchInput11)
        Me.Controls.Add(Me.uiSwitchInput10)
        Me.Controls.Add(Me.uiSwitchInput9)
        Me.Controls.Add(Me.uiSwitchInput8)
        Me.Controls.Add(Me.uiSwitchInput7)
        Me.Controls.Add(Me.uiSwitchInput6)
        Me.Controls.Add(Me.uiSwitchInput5)
        Me.Controls.Add(Me.uiSwitchInput4)
        Me.Controls.Add(Me.uiSwitchInput3)
        Me.Controls.Add(Me.uiSwitchInput2)
        Me.Controls.Add(Me.uiSwitchInput1)
        Me.Controls.Add(Me.LinkLabel11)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "IOLabelsForm"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uiSwitchInput1 As System.Windows.Forms.TextBox
    Friend WithEvents uiSwitchInput2 As System.Windows.Forms.TextBox
    Friend WithEvents uiSwitchInput3 As System.Windows.Forms.TextBox
    Friend WithEvents uiSwitchInput4 As System.Windows.Forms.TextBox
    Friend WithEvents uiSwitchInput5 As System.Windows.Forms.TextBox
    Friend WithEvents uiSwitchInput6 As System.Windows.Forms.TextBox
    Friend WithEvents uiSwitchInput7 As System.Windows.Forms.TextBox
    Friend WithEvents uiSwitchInput8 As System.Windows.Forms.TextBox
    Friend WithEvents uiSwitchInput9 As System.Windows.Forms.TextBox
    Friend WithEvents uiSwitchInput10 As System.Windows.Forms.TextBox
    Friend WithEvents uiSwitchInput11 As System.Windows.Forms.TextBox
    Friend WithEvents uiSwitchInput12 As System.Windows.Forms.TextBox
    Friend WithEvents uiSwitchInput13 As System.Windows.Forms.TextBox
    Friend WithEvents uiSwitchInput14 As System.Windows.Forms.TextBox
    Friend WithEvents uiSwitchInput15 As System.Windows.Forms.TextBox
    Friend WithEvents uiSwitchInput16 As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel11 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents uiClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class

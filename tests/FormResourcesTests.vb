Imports System.Reflection

' The forms take their layout, texts and list items from their embedded resources
' (ComponentResourceManager reads "<namespace>.<class>.resources").
Public Class FormResourcesTests

    ''' <summary>
    ''' The program's, the logic editor's and the communications library's assemblies, each reached
    ''' through one of its own types.
    ''' </summary>
    Private Shared ReadOnly Assemblies() As Assembly = {GetType(DECS400.Password).Assembly, GetType(DECSLogic.frmPLC).Assembly,
                                                       GetType(Communications.Discovery.DiscoveryView).Assembly}

    <Fact>
    Public Sub EveryFormResourceBelongsToItsClass()
        ' Resource bases that hold shared strings, not a form's layout; they are skipped.
        Dim shared_ As String() = {"DECS400.MultiLang", "DECS400.DBStrings", "DECSLogic.MultiLang", "DECSLogic.ionames", "Communications.MultiLang"}
        For Each asm As Assembly In Assemblies
            For Each name As String In asm.GetManifestResourceNames()
                ' Cutting the ".resources" suffix gives the type name ComponentResourceManager
                ' looks up: "DECS400.Password.resources" gives "DECS400.Password".
                Dim baseName As String = name.Substring(0, name.Length - ".resources".Length)
                If Array.IndexOf(shared_, baseName) >= 0 Then Continue For
                Dim t As Type = asm.GetType(baseName)
                ' A resource passes only when its base name is a type in the same assembly that is
                ' a Control, which takes in forms and user controls.
                Assert.True(t IsNot Nothing AndAlso GetType(Control).IsAssignableFrom(t), name & " names no form or control")
            Next
        Next
    End Sub

    <Fact>
    Public Sub DialogsOpenReadable()
        ' Each dialog is built new, so its designer code has already read its resources; Using
        ' disposes each after the check.
        For Each f As Form In New Form() {New DECS400.Password(), New DECS400.ChangePasswordForm(),
                                          New Communications.Discovery.DiscoveryDetails(), New DECS400.DeviceIDSetupForm(),
                                          New DECS400.DeviceComConfig(), New DECS400.SettingsFileConverter()}
            Using f
                CheckChildren(f, f.GetType().Name)
            End Using
        Next
    End Sub

    ' Every control lies inside its container, apart from its docked siblings it overlaps none, and
    ' every button, label and group box says something.
    Private Shared Sub CheckChildren(ByVal parent As Control, ByVal form As String)
        ' Undocked, sized controls already checked at this level; each later sibling is tested for
        ' overlap against all of them.
        Dim placed As New List(Of Control)
        For Each c As Control In parent.Controls
            Dim where As String = form & "." & c.Name
            If TypeOf c Is ButtonBase OrElse TypeOf c Is Label OrElse TypeOf c Is GroupBox Then
                Assert.False(String.IsNullOrEmpty(c.Text), where & " has no text")
            End If
            ' Docked controls, tab pages and controls with zero width or height are left out of
            ' the bounds and overlap checks.
            If c.Dock = DockStyle.None AndAlso c.Width > 0 AndAlso c.Height > 0 AndAlso Not TypeOf c Is TabPage Then
                ' Containment is checked only inside panels, group boxes and other inner
                ' containers; a control directly on a form or tab page may reach past its size.
                If Not TypeOf parent Is Form AndAlso Not TypeOf parent Is TabPage Then
                    Assert.True(c.Right <= parent.Width AndAlso c.Bottom <= parent.Height, where & " sticks out of " & parent.Name)
                End If
                For Each other As Control In placed
                    Assert.False(c.Bounds.IntersectsWith(other.Bounds), where & " overlaps " & other.Name)
                Next
                placed.Add(c)
            End If
            ' Children of a user control are not checked, while every other container's children
            ' are checked against that container.
            If Not TypeOf c Is UserControl Then CheckChildren(c, form)
        Next
    End Sub

    ' A text, list item or toolbar caption that is the control's own name, or a designer default such
    ' as "Label5", "Group Box4" or "Item 1", tells the user nothing.
    <Fact>
    Public Sub NoTextIsADesignerName()
        For Each f As Form In New Form() {New DECS400.DeviceComConfig(), New DECS400.CommEthernet(),
                                          New DECS400.SettingsFileConverter(), New DECSLogic.LogicViewer(), New DECS400.RTMForm(),
                                          New DECS400.RTMFreqResponseForm(), New DECS400.RTMBodePlotForm(),
                                          New DECS400.RTMStepResponseForm(), New DECS400.RTMTimeResponseForm()}
            Using f
                CheckNames(f, f.GetType().Name)
            End Using
        Next
    End Sub

    Private Shared Sub CheckNames(ByVal parent As Control, ByVal form As String)
        For Each c As Control In parent.Controls
            Dim texts As New List(Of String) From {c.Text}
            ' Combo box items and toolbar captions are checked alongside the control's own text.
            If TypeOf c Is ComboBox Then texts.AddRange(CType(c, ComboBox).Items.Cast(Of Object).Select(Function(i) i.ToString()))
            If TypeOf c Is ToolStrip Then texts.AddRange(CType(c, ToolStrip).Items.Cast(Of ToolStripItem).Select(Function(i) i.Text))
            For Each t As String In texts
                ' Spaces go first, so "Group Box4" becomes "GroupBox4" and matches the pattern
                ' below.
                Dim bare As String = t.Replace(" ", "")
                ' Empty texts pass; a text fails when it equals the control's name ignoring case,
                ' or is one of these words followed only by digits, such as "Item1" or
                ' "BarButtonItem3".
                Assert.False(bare.Length > 0 AndAlso (String.Equals(bare, c.Name, StringComparison.OrdinalIgnoreCase) OrElse
                             Text.RegularExpressions.Regex.IsMatch(bare, "^(Item|Label|LinkLabel|Button|GroupBox|CheckBox|TabPage|Bar\w*Item)\d+$")),
                             form & "." & c.Name & " reads """ & t & """")
            Next
            ' Unlike CheckChildren, this goes down into every child, user controls included.
            CheckNames(c, form)
        Next
    End Sub

    ' The device answers S-COM0=9600, S-COM2=19200,E,2: the dialog finds each value in its lists (by
    ' prefix) and OK sends the list's text back, so each list holds the device's own values.
    <Fact>
    Public Sub DeviceComConfigListsHoldTheDeviceValues()
        Using f As New DECS400.DeviceComConfig()
            Dim t As Type = f.GetType()
            For Each baud As String In New String() {"19200", "9600", "4800", "2400", "1200"}
                For Each pair As String() In New String()() {New String() {"_com0Baud", baud}, New String() {"_com2Baud", baud},
                                                             New String() {"_com2Parity", "E"}, New String() {"_com2StopBits", "2"}}
                    ' Writes the private fields that hold the device's values, standing for a
                    ' device reply, so no connection is needed.
                    t.GetField(pair(0), BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, pair(1))
                Next
                ' RefreshControls picks each list's item from those fields.
                t.GetMethod("RefreshControls", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, Nothing)
                For Each pair As String() In New String()() {New String() {"cboCom0Baud", baud}, New String() {"cboCom2Baud", baud},
                                                             New String() {"cboCom2Parity", "Even"}, New String() {"cboCom2StopBits", "2"}}
                    ' Only direct children of the form are found by this name lookup; parity "E"
                    ' must show as "Even", and each baud rate as itself.
                    Assert.Equal(pair(1), CType(f.Controls(pair(0)), ComboBox).SelectedItem)
                Next
            Next
        End Using
    End Sub

End Class

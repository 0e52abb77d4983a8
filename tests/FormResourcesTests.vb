Imports System.Reflection

' The forms take their layout, texts and list items from their embedded resources
' (ComponentResourceManager reads "<namespace>.<class>.resources").
Public Class FormResourcesTests

    Private Shared ReadOnly Assemblies() As Assembly = {GetType(DECS400.Password).Assembly, GetType(DECSLogic.frmPLC).Assembly,
                                                       GetType(Communications.Discovery.DiscoveryView).Assembly}

    <Fact>
    Public Sub EveryFormResourceBelongsToItsClass()
        Dim shared_ As String() = {"DECS400.MultiLang", "DECS400.DBStrings", "DECSLogic.MultiLang", "DECSLogic.ionames", "Communications.MultiLang"}
        For Each asm As Assembly In Assemblies
            For Each name As String In asm.GetManifestResourceNames()
                Dim baseName As String = name.Substring(0, name.Length - ".resources".Length)
                If Array.IndexOf(shared_, baseName) >= 0 Then Continue For
                Dim t As Type = asm.GetType(baseName)
                Assert.True(t IsNot Nothing AndAlso GetType(Control).IsAssignableFrom(t), name & " names no form or control")
            Next
        Next
    End Sub

    <Fact>
    Public Sub DialogsOpenReadable()
        For Each f As Form In New Form() {New DECS400.Password(), New DECS400.ChangePasswordForm(),
                                          New Communications.Discovery.DiscoveryDetails(), New DECS400.DeviceIDSetupForm()}
            Using f
                CheckChildren(f, f.GetType().Name)
            End Using
        Next
    End Sub

    ' Every control lies inside its container, apart from its docked siblings it overlaps none, and
    ' every button, label and group box says something.
    Private Shared Sub CheckChildren(ByVal parent As Control, ByVal form As String)
        Dim placed As New List(Of Control)
        For Each c As Control In parent.Controls
            Dim where As String = form & "." & c.Name
            If TypeOf c Is ButtonBase OrElse TypeOf c Is Label OrElse TypeOf c Is GroupBox Then
                Assert.False(String.IsNullOrEmpty(c.Text), where & " has no text")
            End If
            If c.Dock = DockStyle.None AndAlso c.Width > 0 AndAlso c.Height > 0 AndAlso Not TypeOf c Is TabPage Then
                If Not TypeOf parent Is Form AndAlso Not TypeOf parent Is TabPage Then
                    Assert.True(c.Right <= parent.Width AndAlso c.Bottom <= parent.Height, where & " sticks out of " & parent.Name)
                End If
                For Each other As Control In placed
                    Assert.False(c.Bounds.IntersectsWith(other.Bounds), where & " overlaps " & other.Name)
                Next
                placed.Add(c)
            End If
            If Not TypeOf c Is UserControl Then CheckChildren(c, form)
        Next
    End Sub

End Class

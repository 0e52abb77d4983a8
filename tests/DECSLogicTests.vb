Imports System.IO
Imports DECSLogic

''' <summary>
''' The logic editor (004_DECSLogic): mappings and timers kept in PLCCommandClass, removed again
''' through frmPLC's Remove Source, saved to and opened from .del files, and printed.
''' </summary>
Public Class DECSLogicTests

    ''' <summary>A type that no file of the program holds; Built tells whether a formatter made one.</summary>
    <Serializable>
    Public Class Stranger
        Public Shared Built As Boolean

        <Runtime.Serialization.OnDeserialized>
        Private Sub OnDeserialized(ByVal context As Runtime.Serialization.StreamingContext)
            Built = True
        End Sub
    End Class

    ''' <summary>Input 5 of the input buffer to input 2 of AND gate 1 on layer 1.</summary>
    Private Shared Sub SaveMapping(data As PLCCommandClass)
        Dim source As New PLCData With {.layer = 0, .gate_type = 0, .reference = 3, .element = 5}
        Dim destination As New PLCData With {.layer = 1, .gate_type = 2, .reference = 1, .element = 2}
        Assert.True(data.SaveCommand(source, destination))
    End Sub

    ''' <summary>Parameters of a timer on layer 3: element 1 is timer 1, element 11 timer 2.</summary>
    Private Shared Sub SaveTimer(data As PLCCommandClass, element As Integer)
        Dim source As New PLCData With {.layer = 3, .gate_type = 5, .reference = 4, .element = element,
                                        .timer_mode = 1, .timer_1 = 100, .timer_2 = 200}
        Assert.True(data.SaveCommand(source, New PLCData))
    End Sub

    Private Shared Function Commands(data As PLCCommandClass) As String()
        Return Enumerable.Range(0, data.Count).Select(Function(i) data.GetCommandAsString(i)).ToArray()
    End Function

    Private Shared Function Combo(parent As Control, name As String, Optional inner As String = "cboIO") As ComboBox
        Return CType(parent.Controls.Find(name, True)(0).Controls.Find(inner, True)(0), ComboBox)
    End Function

    <Fact>
    Public Sub MappingAndTimerAreSavedThenRemovedBySource()
        Dim data As New PLCCommandClass
        SaveMapping(data)
        SaveTimer(data, 1)
        Assert.Equal({"03005=12102", "35401=1", "35402=100", "35403=200"}, Commands(data))

        Using form As New frmPLC(data)
            form.Show()
            Dim source As Control = form.Controls.Find("UcSource", True)(0)
            Dim remove As Button = CType(form.Controls.Find("uiClearSource", True)(0), Button)

            ' Source: Input, element 5.
            Combo(source, "ctlLayer").SelectedIndex = 0
            Combo(source, "ctlElement").SelectedIndex = 4
            remove.PerformClick()
            Assert.Equal({"35401=1", "35402=100", "35403=200"}, Commands(form.LogicData))

            ' Source: Layer 3, TIMER gate 1, Timer Parameters; its three lines go together.
            Combo(source, "ctlLayer").SelectedIndex = 3
            Combo(source, "ctlGateType").SelectedIndex = 4
            Combo(source, "ctlReference").SelectedIndex = 1
            Combo(source, "ctlGateNumber").SelectedIndex = 0
            Combo(source, "ctlTimer", "cboMode").SelectedIndex = 1
            remove.PerformClick()
            Assert.Empty(Commands(form.LogicData))
        End Using
    End Sub

    ''' <summary>As the program's Logic class handles an opened logic file.</summary>
    Private Shared Sub LogicFileOpened(ByRef oldData As PLCCommandClass, ByRef newData As PLCCommandClass, fileName As String)
        Dim u As New AppUtilities()
        u.HandleSettingsFileOpen(oldData, newData, fileName)
    End Sub

    <Fact>
    Public Sub DelFileIsSavedAndOpenedAgain()
        Dim data As New PLCCommandClass
        SaveMapping(data)
        SaveTimer(data, 11)
        Dim fileIO As New AppFileIO
        AddHandler fileIO.LogicFileOpened, AddressOf LogicFileOpened
        ' Read as the editor shows them before a save (the list then keeps its value list too).
        Dim saved() As String = Commands(data)
        For Each ext As String In {".del", ".xml"}
            Dim fileName As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ext)
            Try
                Using owner As New Form
                    Assert.StartsWith(AppFileIO.SAVE_RESULTS_SUCCESSFUL, fileIO.SerializeAllData(owner, fileName, data))
                    Dim opened As New PLCCommandClass
                    Assert.StartsWith("Attempt to deserialize successful", fileIO.DeserializeAllData(owner, fileName, opened))
                    Assert.NotSame(data, opened)
                    Assert.Equal(saved, Commands(opened))
                End Using
            Finally
                File.Delete(fileName)
            End Try
        Next
        ' A file that holds another type: it is refused before an object of that type is made.
        Dim other As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".del")
        Try
            Using stream As New FileStream(other, FileMode.Create)
                Call New Runtime.Serialization.Formatters.Binary.BinaryFormatter().Serialize(stream, New Stranger())
            End Using
            Stranger.Built = False
            Using owner As New Form
                Assert.StartsWith("Failed to deserialize", fileIO.DeserializeAllData(owner, other, New PLCCommandClass))
            End Using
            Assert.False(Stranger.Built)
        Finally
            File.Delete(other)
        End Try
    End Sub

    <Fact>
    Public Sub PrintoutDescribesTimerParameters()
        Dim data As New PLCCommandClass
        SaveTimer(data, 11)
        Using form As New frmPLC(data)
            Dim text As String = form.LogicDataPrint
            Assert.Contains("Layer3.Timer2.Mode = PickupDropout", text)
            Assert.Contains("Layer3.Timer2.T1TimeDelay = 100", text)
            Assert.Contains("Layer3.Timer2.T2TimeDelay = 200", text)
        End Using
    End Sub

End Class

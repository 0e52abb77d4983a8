Imports System.IO
Imports DECS400

' The program keeps its state in shared objects (AppObjects), which the start fills; tests that use
' them must not run at the same time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program's start: the main form's Load handler runs AppObjects.AppUtils.InitMain, which reads
''' the settings database and the logic defaults shipped next to the exe and opens the nine screens.
''' Run with MONO_IOMAP=all, as the program is (its paths use backslashes).
''' </summary>
Public Class StartTests

    ''' <summary>
    ''' The start reads its data files from Application.StartupPath, which under the test runner is the
    ''' test host's folder, so the files shipped next to DECS400.exe are put there for the test. Returns
    ''' the folders it made, for removal after.
    ''' </summary>
    Friend Shared Function ShipDataFiles() As List(Of String)
        Dim made As New List(Of String)
        For Each folder As String In {"Data", "LogicDefaults"}
            Dim target As String = Path.Combine(Application.StartupPath, folder)
            If Not Directory.Exists(target) Then made.Add(target)
            Directory.CreateDirectory(target)
            For Each f As String In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, folder))
                File.Copy(f, Path.Combine(target, Path.GetFileName(f)), True)
            Next
        Next
        Return made
    End Function

    ' The folders ShipDataFiles made, removed again.
    Friend Shared Sub RemoveShippedDataFiles(ByVal made As List(Of String))
        For Each folder As String In made
            Directory.Delete(folder, True)
        Next
    End Sub

    <Fact>
    Public Sub StartLoadsTheSettingsDatabaseAndRegistersTheNineScreens()
        Dim shipped As List(Of String) = ShipDataFiles()
        ' The start loads the whole database into the program's settings; other tests load their own.
        Dim before As DECSLibrary.Settings_Collection = AppObjects.AppUtils.Settings
        AppObjects.AppUtils.Settings = New DECSLibrary.Settings_Collection()
        Dim main As New MDIMainForm()
        Try
            main.Show()
            Application.DoEvents()
            With AppObjects.AppUtils
                Assert.False(.AppStartingUp)
                Assert.Equal("1", .Settings("DatabaseVersion")("1").Current)
                Assert.Equal("IPAddress", .Settings("NET")("6").Name)
                Assert.Equal(40, .Settings("HiData").Count)
                Assert.Equal(32, .Settings("PCSCFlags").Count)
            End With
            With AppObjects.AppScreens
                Assert.Equal(9, .r.Count)
                For i As Integer = 1 To 9
                    Assert.Same(main, CType(.r(.ScnName(i)), Form).MdiParent)
                Next
            End With
        Finally
            ' The program ends by killing its process, and its screens only hide when closed, so
            ' their refresh threads live on: the meter screen's, which runs without pause, and the
            ' main window's are paused, so that nothing reads the settings put back below.
            CType(AppObjects.AppScreens.r(AppObjects.AppScreens.ScnName(8)), MeterForm).PauseRefreshTask = True
            main.RefreshThreadPauseTask = True
            Threading.Thread.Sleep(1000)
            main.Dispose()
            AppObjects.AppUtils.Settings = before
            RemoveShippedDataFiles(shipped)
        End Try
    End Sub

End Class

Imports MDIMain.MDIMainForm
Imports vbUserSettings
Imports vbUserSettings.vbUserSettings
Imports DECSLibrary


Module modMain


    ''' <summary>
    ''' Windows Forms dialogs and the message loop require a single-threaded apartment.
    ''' </summary>
    <STAThread()> _
    Public Sub main()

        Try

            ' The language is chosen and settings loaded before the main window is created.
            Dim selLangFrm As New SelectLanguage
            selLangFrm.LoadSettingsAndShow(False)
            selLangFrm.Dispose()
            selLangFrm = Nothing

            '   Force the application to run on a single core to ensure the 
            '   NCLC card date and time registers are sampled simultaneously. 
            Dim proc As System.Diagnostics.Process = System.Diagnostics.Process.GetCurrentProcess()
            ' Mask &H1 sets bit 0 only, so the process runs on the first logical processor alone.
            proc.ProcessorAffinity = New System.IntPtr(&H1)
            Application.Run(New MDIMainForm())

        Catch Ex As Exception
            MessageBox.Show(Ex.ToString(), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


End Module

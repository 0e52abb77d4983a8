' Sets up and tears down the settings adjustment form. The constructor creates the
' AppVoltsPerHertz object, builds the designer controls, then subscribes ml_UpdateControls to
' ML.LanguageChanged. Dispose releases the designer component container before the base form
' cleans up.
Imports ML = MlRuntime.MlRuntime

Partial Public Class SettingsAdjustForm
    Inherits System.Windows.Forms.Form

    Public WithEvents tabMain As System.Windows.Forms.TabControl
    Public WithEvents txtPFPre2Rate As System.Windows.Forms.TextBox
    Public WithEvents txtPFPre1Rate As System.Windows.Forms.TextBox
    Public WithEvents txtVARPre2Rate As System.Windows.Forms.TextBox
    Public WithEvents txtVARPre1Rate As System.Windows.Forms.TextBox
    Public WithEvents txtAVRPre1Rate As System.Windows.Forms.TextBox
    Public WithEvents txtFVRPre2Rate As System.Windows.Forms.TextBox
    Public WithEvents txtFCRPre2Rate As System.Windows.Forms.TextBox
    Public WithEvents txtFVRPre1Rate As System.Windows.Forms.TextBox
    Public WithEvents txtFCRPre1Rate As System.Windows.Forms.TextBox
    Public WithEvents txtAVRPre2Rate As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Declared WithEvents so this form's methods can handle the refresh task's events through
    ''' Handles clauses.
    ''' </summary>
    Private WithEvents _settingsformThread As Refresh.SettingFormRefreshTask

#Region "Form class methods and data"

    Public Sub New()

        ' Assigned before InitializeComponent, so the object already exists while the designer
        ' code runs.
        VoltsPerHz = New AppLimiter.AppVoltsPerHertz()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        AddHandler ML.LanguageChanged, AddressOf ml_UpdateControls


    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose call, not during finalization, and
        ' is skipped when components is Nothing.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region


End Class

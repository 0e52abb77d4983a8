' Declares part of a Windows Forms window class that holds its designer-created controls, a
' background refresh task and the timing settings for that task. The constructor builds the
' designer controls, runs further control setup, and then subscribes to the runtime's
' language-change event. Disposal releases the designer component container before the base form
' cleans up.
Imports System.Threading
Imports Basler.DECS
Imports DECSLibrary.DeviceData
Imports DECSLibrary.CommObjects
Imports MlRuntime
Imports ZedGraph

Partial Public Class Protection
    Inherits System.Windows.Forms.Form

    Private Const _THREAD_REFRESH_RATE As Integer = 1000 'ms
    ''' <summary>
    ''' Lowest scheduling priority, so the process's other threads are favoured over refresh work.
    ''' </summary>
    Private Const _THREAD_PRIORITY = Threading.ThreadPriority.Lowest

    Friend WithEvents Label3 As System.Windows.Forms.Label

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Runs after InitializeComponent, so the designer controls already exist when it is
        ' called.
        InitControls()
        ' Registered last, so a language change can only reach a form whose controls are fully
        ' built.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on explicit disposal, not during finalization.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Base cleanup runs in both the explicit and the finalizer case.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tabRelaySetup As System.Windows.Forms.TabPage
    Public WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel11 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Public WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel12 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Public WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label

#End Region

#Region "Refresh thread"

    ''' <summary>
    ''' WithEvents lets this form handle the refresh task's events through Handles clauses.
    ''' </summary>
    Private WithEvents _RefreshThread As Refresh.RefreshTask

#End Region


End Class

' A system configuration window built on Windows Forms, whose controls are created by the designer
' code and then refreshed whenever the runtime language changes. The constructor builds the
' controls before subscribing to language changes, and Dispose releases the designer's component
' container before the base form cleans up.
Option Strict Off
Option Explicit On
Imports Basler.Utilities
Imports DECSLogic
Imports DECSLibrary
Imports CalnoVex
Imports vbUserSettings

Partial Public Class SysConfigForm
    Inherits System.Windows.Forms.Form

#Region "Constants"
    Private Const _THREAD_REFRESH_RATE As Integer = 1000
    Private Const _THREAD_NAME As String = "SysConfigForm_THREAD"
    Private Const _THREAD_PRIORITY As Threading.ThreadPriority = Threading.ThreadPriority.Lowest
#End Region

#Region "Private Data"
    Private _startTestMode As Boolean = False
    ''' <summary>
    ''' Declared WithEvents so that Handles clauses can bind to the refresh task's events when the
    ''' field is assigned.
    ''' </summary>
    Private WithEvents _refreshThread As Refresh.RefreshTask
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Private _screenCompatibility As Integer
#End Region

#Region "Private Methods"
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Subscribed after InitializeComponent so that ml_UpdateControls finds the controls
        ' already created when a language change arrives.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf Me.ml_UpdateControls

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call, not on the finalizer
        ' path.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
#End Region

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Public WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tabProductID As System.Windows.Forms.TabPage
End Class

Option Explicit On

Imports DECSLibrary
Imports MlRuntime
Imports DevExpress.XtraEditors

Partial Public Class MDIMainForm
    Inherits System.Windows.Forms.Form

#Region "Printing Options"
    ''' <summary>
    ''' WithEvents lets handlers declared with Handles attach to the WaitBox events, and rebinds
    ''' them if the field is reassigned.
    ''' </summary>
    Friend WithEvents WaitBox As New WaitBox()

    ''' <summary>
    ''' This starts as an empty string rather than Nothing, so string members can be called on it
    ''' before any file has been opened or saved.
    ''' </summary>
    Private _currentFileName As String = ""

#End Region

    ''' <summary>
    ''' InitializeComponent must run before ml_UpdateControls, because that call sets text on the
    ''' controls the designer code creates. Subscribing to LanguageChanged first and then calling
    ''' the handler once means the form shows the current language at startup and again after any
    ''' later change.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        Console.Write("Initializing Components...")
        InitializeComponent()
        Console.Write("....")

        'Lets make sure we want to be notified if the current language changes
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls
        'Lets initialize the objects with the current text
        ml_UpdateControls()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose. On the finalizer path
        ' disposing is False and they are left alone.
        If disposing Then
            ' components stays Nothing when the designer created nothing that needs disposal, so
            ' it is checked first.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form is disposed whether or not disposing is True.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Unlike the Friend controls, this is Public, so code outside this assembly can reach the
    ''' status bar and the error provider.
    ''' </summary>
    Public WithEvents staStatus As System.Windows.Forms.StatusBar
    Public WithEvents ErrorProvider As System.Windows.Forms.ErrorProvider
End Class

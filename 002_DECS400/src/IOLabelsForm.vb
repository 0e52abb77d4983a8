' A form whose controls are wired up by a shared helper when it loads, after which it runs a
' low-priority background refresh task until it closes. Its captions are reassigned through
' ml_string whenever the runtime's language changes. The PauseRefreshTask property forwards
' pausing to that task.
Imports System.Threading
Imports System.ComponentModel
Imports DECS400.MLString
Imports AppObjects.AppUtils
Imports Refresh
Imports MlRuntime

Public Class IOLabelsForm

    ' format for thread names should be:  (Form abbreviation)_(Thread description)
    Private Const _THREAD_NAME As String = "IOLabelsForm_THREAD"
    Private Const _THREAD_PRIORITY As ThreadPriority = ThreadPriority.Lowest
    Private WithEvents _RefreshThread As Refresh.RefreshTask
    ''' <summary>
    ''' Holds the pause state. The getter returns it even when no refresh task exists.
    ''' </summary>
    Private _pauseRefreshTask As Boolean

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf ml_UpdateControls

    End Sub

#Region "Thread Related Methods"

    Property PauseRefreshTask() As Boolean
        Get
            Return _pauseRefreshTask
        End Get
        Set(value As Boolean)
            _pauseRefreshTask = value
            ' The task is created only in the Load handler, so before then setting the property
            ' changes only the field.
            If _RefreshThread IsNot Nothing Then
                _RefreshThread.PauseTask = value
            End If
        End Set
    End Property

    Private Sub IOLabelsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            InitControls()

            _RefreshThread = New Refresh.RefreshTask(Me, Nothing, 250)
            ' Name and priority go on the task's thread before Start is called, after which the
            ' thread is already running.
            _RefreshThread.Thread.Name = _THREAD_NAME
            _RefreshThread.Thread.Priority = _THREAD_PRIORITY
            _RefreshThread.Start()

        Catch ex As Exception
            ' A failure anywhere in loading, including starting the task, is logged rather than
            ' raised, so the form still opens.
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & ControlChars.NewLine & ex.StackTrace, "")
        End Try

    End Sub

    Private Sub InitControls()

        AppObjects.AppUtils.IOLabels.InitEventHandlers(Me.Controls)

    End Sub

    Private Sub IOLabelsForm_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing

        Try
            'end the thread immediately
            _RefreshThread.StopTask = True
        Catch ex As Exception
            AppUtils.FileIO.UpdateLog("   ==> " & ex.Message & ControlChars.NewLine & ex.StackTrace, "")
        End Try


    End Sub


#End Region

#Region "Event Handlers"

    Private Sub uiClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiClose.Click
     
        Me.Close()

    End Sub

#End Region

#Region "Form Language"

    ''' <summary>
    ''' Runs on each LanguageChanged event registered in the constructor. Each call passes a numeric
    ''' text id and an English string.
    ''' </summary>
    Private Sub ml_UpdateControls()

        Me.Text = ml_string(171, "Programmable I/O Labels")
        Label1.Text = ml_string(174, "**NOTE:  Press <ENTER> key to accept.")
        LinkLabel1.Text = ml_string(71, "Relay Outputs")
        LinkLabel11.Text = ml_string(173, "Switch Inputs")
        uiClose.Text = ml_string(911, "Close")

    End Sub

#End Region

End Class

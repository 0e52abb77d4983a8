Option Strict On
Option Explicit On

Partial Class DataLogDownload
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents StatusBar As System.Windows.Forms.StatusBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnPrintReport As System.Windows.Forms.Button
    Friend WithEvents btnSaveReport As System.Windows.Forms.Button
    Friend WithEvents btnSaveRecord As System.Windows.Forms.Button
    Friend WithEvents btnPrintRecord As System.Windows.Forms.Button
    Friend WithEvents btnResetNewRecordCounter As System.Windows.Forms.Button
    Friend WithEvents btnResetTotalRecordCounter As System.Windows.Forms.Button
    Friend WithEvents btnTriggerRecord As System.Windows.Forms.Button
    Friend WithEvents btnStopRecord As System.Windows.Forms.Button
    Friend WithEvents btnDownloadRecord As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents txtReportSummary As System.Windows.Forms.TextBox
    Friend WithEvents lblRecordListTitle As System.Windows.Forms.Label
    Friend WithEvents lstRecordList As System.Windows.Forms.ListBox
    Friend WithEvents txtPreTrigPoints As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtPostTrigPoints As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalPoints As System.Windows.Forms.TextBox
    Friend WithEvents txtSampleRate As System.Windows.Forms.TextBox
    Friend WithEvents txtNumOfParams As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtTriggerSource As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DataLogDownload))
        Me.btnClose = New System.Windows.Forms.Button()
        Me.txtReportSummary = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnResetNewRecordCounter = New System.Windows.Forms.Button()
        Me.btnPrintReport = New System.Windows.Forms.Button()
        Me.btnSaveReport = New System.Windows.Forms.Button()
        Me.StatusBar = New System.Windows.Forms.StatusBar()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnSaveRecord = New System.Windows.Forms.Button()
        Me.btnPrintRecord = New System.Windows.Forms.Button()
        Me.btnResetTotalRecordCounter = New System.Windows.Forms.Button()
        Me.btnTriggerRecord = New System.Windows.Forms.Button()
        Me.btnStopRecord = New System.Windows.Forms.Button()
        Me.btnDownloadRecord = New System.Windows.Forms.Button()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.txtPreTrigPoints = New System.Windows.Forms.TextBox()
        Me.lstRecordList = New System.Windows.Forms.ListBox()
        Me.lblRecordListTitle = New System.Windows.Forms.Label()
        Me.txtPostTrigPoints = New System.Windows.Forms.TextBox()
        Me.txtTotalPoints = New System.Windows.Forms.TextBox()
        Me.txtSampleRate = New System.Windows.Forms.TextBox()
        Me.txtNumOfParams = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtTriggerSource = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'btnClose
        '
        resources.ApplyResources(Me.btnClose, "btnClose")
        Me.btnClose.Name = "btnClose"
        '
        'txtReportSummary
        '
        resources.ApplyResources(Me.txtReportSummary, "txtReportSummary")
        Me.txtReportSummary.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtReportSummary.Name = "txtReportSummary"
        Me.txtReportSummary.ReadOnly = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        '
        'btnResetNewRecordCounter
        '
        resources.ApplyResources(Me.btnResetNewRecordCounter, "btnResetNewRecordCounter")
        Me.btnResetNewRecordCounter.Name = "btnResetNewRecordCounter"
        '
        'btnPrintReport
        '
        resources.ApplyResources(Me.btnPrintReport, "btnPrintReport")
        Me.btnPrintReport.Name = "btnPrintReport"
        '
        'btnSaveReport
        '
        resources.ApplyResources(Me.btnSaveReport, "btnSaveReport")
        Me.btnSaveReport.Name = "btnSaveReport"
        '
        'StatusBar
        '
        resources.ApplyResources(Me.StatusBar, "StatusBar")
        Me.StatusBar.Name = "StatusBar"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        '
        'btnSaveRecord
        '
        resources.ApplyResources(Me.btnSaveRecord, "btnSaveRecord")
        Me.btnSaveRecord.Name = "btnSaveRecord"
        '
        'btnPrintRecord
        '
        resources.ApplyResources(Me.btnPrintRecord, "btnPrintRecord")
        Me.btnPrintRecord.Name = "btnPrintRecord"
        '
        'btnResetTotalRecordCounter
        '
        resources.ApplyResources(Me.btnResetTotalRecordCounter, "btnResetTotalRecordCounter")
        Me.btnResetTotalRecordCounter.Name = "btnResetTotalRecordCounter"
        '
        'btnTriggerRecord
        '
        resources.ApplyResources(Me.btnTriggerRecord, "btnTriggerRecord")
        Me.btnTriggerRecord.Name = "btnTriggerRecord"
        '
        'btnStopRecord
        '
        resources.ApplyResources(Me.btnStopRecord, "btnStopRecord")
        Me.btnStopRecord.Name = "btnStopRecord"
        '
        'btnDownloadRecord
        '
        resources.ApplyResources(Me.btnDownloadRecord, "btnDownloadRecord")
        Me.btnDownloadRecord.Name = "btnDownloadRecord"
        '
        'btnRefresh
        '
        resources.ApplyResources(Me.btnRefresh, "btnRefresh")
        Me.btnRefresh.Name = "btnRefresh"
        '
        'txtPreTrigPoints
        '
        resources.ApplyResources(Me.txtPreTrigPoints, "txtPreTrigPoints")
        Me.txtPreTrigPoints.BackColor = System.Drawing.Color.RoyalBlue
        Me.txtPreTrigPoints.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPreTrigPoints.ForeColor = System.Drawing.Color.White
        Me.txtPreTrigPoints.Name = "txtPreTrigPoints"
        Me.txtPreTrigPoints.ReadOnly = True
        '
        'lstRecordList
        '
        resources.ApplyResources(Me.lstRecordList, "lstRecordList")
        Me.lstRecordList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstRecordList.Name = "lstRecordList"
        '
        'lblRecordListTitle
        '
        resources.ApplyResources(Me.lblRecordListTitle, "lblRecordListTitle")
        Me.lblRecordListTitle.BackColor = System.Drawing.SystemColors.Window
        Me.lblRecordListTitle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRecordListTitle.Name = "lblRecordListTitle"
        '
        'txtPostTrigPoints
        '
        resources.ApplyResources(Me.txtPostTrigPoints, "txtPostTrigPoints")
        Me.txtPostTrigPoints.BackColor = System.Drawing.Color.RoyalBlue
        Me.txtPostTrigPoints.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPostTrigPoints.ForeColor = System.Drawing.Color.White
        Me.txtPostTrigPoints.Name = "txtPostTrigPoints"
        Me.txtPostTrigPoints.ReadOnly = True
        '
        'txtTotalPoints
        '
        resources.ApplyResources(Me.txtTotalPoints, "txtTotalPoints")
        Me.txtTotalPoints.BackColor = System.Drawing.Color.RoyalBlue
        Me.txtTotalPoints.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTotalPoints.ForeColor = System.Drawing.Color.White
        Me.txtTotalPoints.Name = "txtTotalPoints"
        Me.txtTotalPoints.ReadOnly = True
        '
        'txtSampleRate
        '
        resources.ApplyResources(Me.txtSampleRate, "txtSampleRate")
        Me.txtSampleRate.BackColor = System.Drawing.Color.RoyalBlue
        Me.txtSampleRate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSampleRate.ForeColor = System.Drawing.Color.White
        Me.txtSampleRate.Name = "txtSampleRate"
        Me.txtSampleRate.ReadOnly = True
        '
        'txtNumOfParams
        '
        resources.ApplyResources(Me.txtNumOfParams, "txtNumOfParams")
        Me.txtNumOfParams.BackColor = System.Drawing.Color.RoyalBlue
        Me.txtNumOfParams.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNumOfParams.ForeColor = System.Drawing.Color.White
        Me.txtNumOfParams.Name = "txtNumOfParams"
        Me.txtNumOfParams.ReadOnly = True
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Name = "Label6"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Name = "Label7"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Name = "Label8"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Name = "Label9"
        '
        'txtTriggerSource
        '
        resources.ApplyResources(Me.txtTriggerSource, "txtTriggerSource")
        Me.txtTriggerSource.BackColor = System.Drawing.SystemColors.Control
        Me.txtTriggerSource.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTriggerSource.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtTriggerSource.Name = "txtTriggerSource"
        Me.txtTriggerSource.ReadOnly = True
        '
        'DataLogDownload
        '
        resources.ApplyResources(Me, "$this")
        Me.ControlBox = False
        Me.Controls.Add(Me.txtTriggerSource)
        Me.Controls.Add(Me.txtNumOfParams)
        Me.Controls.Add(Me.txtSampleRate)
        Me.Controls.Add(Me.txtTotalPoints)
        Me.Controls.Add(Me.txtPostTrigPoints)
        Me.Controls.Add(Me.txtPreTrigPoints)
        Me.Controls.Add(Me.txtReportSummary)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblRecordListTitle)
        Me.Controls.Add(Me.lstRecordList)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.btnDownloadRecord)
        Me.Controls.Add(Me.btnStopRecord)
        Me.Controls.Add(Me.btnTriggerRecord)
        Me.Controls.Add(Me.btnResetTotalRecordCounter)
        Me.Controls.Add(Me.btnSaveRecord)
        Me.Controls.Add(Me.btnPrintRecord)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.btnSaveReport)
        Me.Controls.Add(Me.btnPrintReport)
        Me.Controls.Add(Me.btnResetNewRecordCounter)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "DataLogDownload"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

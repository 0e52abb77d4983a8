<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TrendingDownload
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents uiClose As System.Windows.Forms.Button
    Friend WithEvents uiTransferStatusBox As System.Windows.Forms.GroupBox
    Friend WithEvents uiTime As System.Windows.Forms.Label
    Friend WithEvents uiCurrentBlock As System.Windows.Forms.Label
    Friend WithEvents uiProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents uiTransferState As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents uiFileName As System.Windows.Forms.Label
    Friend WithEvents uiFileNameTitle As System.Windows.Forms.Label
    Friend WithEvents uiCancelDownload As System.Windows.Forms.Button
    Friend WithEvents uiDownloadFile As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TrendingDownload))
        Me.uiClose = New System.Windows.Forms.Button()
        Me.uiTransferStatusBox = New System.Windows.Forms.GroupBox()
        Me.uiTime = New System.Windows.Forms.Label()
        Me.uiCurrentBlock = New System.Windows.Forms.Label()
        Me.uiProgressBar = New System.Windows.Forms.ProgressBar()
        Me.uiTransferState = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.uiFileName = New System.Windows.Forms.Label()
        Me.uiFileNameTitle = New System.Windows.Forms.Label()
        Me.uiCancelDownload = New System.Windows.Forms.Button()
        Me.uiDownloadFile = New System.Windows.Forms.Button()
        Me.uiTransferStatusBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'uiClose
        '
        resources.ApplyResources(Me.uiClose, "uiClose")
        Me.uiClose.Name = "uiClose"
        '
        'uiTransferStatusBox
        '
        Me.uiTransferStatusBox.Controls.Add(Me.uiTime)
        Me.uiTransferStatusBox.Controls.Add(Me.uiCurrentBlock)
        Me.uiTransferStatusBox.Controls.Add(Me.uiProgressBar)
        Me.uiTransferStatusBox.Controls.Add(Me.uiTransferState)
        Me.uiTransferStatusBox.Controls.Add(Me.Label1)
        Me.uiTransferStatusBox.Controls.Add(Me.uiFileName)
        Me.uiTransferStatusBox.Controls.Add(Me.uiFileNameTitle)
        Me.uiTransferStatusBox.FlatStyle = System.Windows.Forms.FlatStyle.System
        resources.ApplyResources(Me.uiTransferStatusBox, "uiTransferStatusBox")
        Me.uiTransferStatusBox.Name = "uiTransferStatusBox"
        Me.uiTransferStatusBox.TabStop = False
        '
        'uiTime
        '
        resources.ApplyResources(Me.uiTime, "uiTime")
        Me.uiTime.Name = "uiTime"
        '
        'uiCurrentBlock
        '
        resources.ApplyResources(Me.uiCurrentBlock, "uiCurrentBlock")
        Me.uiCurrentBlock.Name = "uiCurrentBlock"
        '
        'uiProgressBar
        '
        resources.ApplyResources(Me.uiProgressBar, "uiProgressBar")
        Me.uiProgressBar.Name = "uiProgressBar"
        '
        'uiTransferState
        '
        resources.ApplyResources(Me.uiTransferState, "uiTransferState")
        Me.uiTransferState.ForeColor = System.Drawing.Color.RoyalBlue
        Me.uiTransferState.Name = "uiTransferState"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Name = "Label1"
        '
        'uiFileName
        '
        resources.ApplyResources(Me.uiFileName, "uiFileName")
        Me.uiFileName.Name = "uiFileName"
        '
        'uiFileNameTitle
        '
        Me.uiFileNameTitle.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.uiFileNameTitle, "uiFileNameTitle")
        Me.uiFileNameTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uiFileNameTitle.Name = "uiFileNameTitle"
        '
        'uiCancelDownload
        '
        resources.ApplyResources(Me.uiCancelDownload, "uiCancelDownload")
        Me.uiCancelDownload.Name = "uiCancelDownload"
        '
        'uiDownloadFile
        '
        resources.ApplyResources(Me.uiDownloadFile, "uiDownloadFile")
        Me.uiDownloadFile.Name = "uiDownloadFile"
        '
        'TrendingDownload
        '
        Me.AcceptButton = Me.uiClose
        resources.ApplyResources(Me, "$this")
        Me.ControlBox = False
        Me.Controls.Add(Me.uiCancelDownload)
        Me.Controls.Add(Me.uiDownloadFile)
        Me.Controls.Add(Me.uiTransferStatusBox)
        Me.Controls.Add(Me.uiClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "TrendingDownload"
        Me.uiTransferStatusBox.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class

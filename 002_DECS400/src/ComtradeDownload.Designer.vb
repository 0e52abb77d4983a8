Partial Class ComtradeDownload
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'This call is required by the Windows Form Designer.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ComtradeDownload))
		Me.uiRecordListTitle = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.uiSelectedRecord = New System.Windows.Forms.Label()
		Me.uiDownloadFile = New System.Windows.Forms.Button()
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
		Me.uiDownloadOptionsBox = New System.Windows.Forms.GroupBox()
		Me.uiOptionAsciiLog = New System.Windows.Forms.RadioButton()
		Me.uiOptionAscii = New System.Windows.Forms.RadioButton()
		Me.uiOptionBinary = New System.Windows.Forms.RadioButton()
		Me.uiTransferStatusBox.SuspendLayout()
		Me.uiDownloadOptionsBox.SuspendLayout()
		Me.SuspendLayout()
		'
		'uiRecordListTitle
		'
		Me.uiRecordListTitle.BackColor = System.Drawing.SystemColors.Window
		resources.ApplyResources(Me.uiRecordListTitle, "uiRecordListTitle")
		Me.uiRecordListTitle.ForeColor = System.Drawing.SystemColors.WindowText
		Me.uiRecordListTitle.Name = "uiRecordListTitle"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.RoyalBlue
		resources.ApplyResources(Me.Label2, "Label2")
		Me.Label2.ForeColor = System.Drawing.SystemColors.HighlightText
		Me.Label2.Name = "Label2"
		'
		'uiSelectedRecord
		'
		Me.uiSelectedRecord.BackColor = System.Drawing.SystemColors.Window
		resources.ApplyResources(Me.uiSelectedRecord, "uiSelectedRecord")
		Me.uiSelectedRecord.ForeColor = System.Drawing.SystemColors.WindowText
		Me.uiSelectedRecord.Name = "uiSelectedRecord"
		'
		'uiDownloadFile
		'
		resources.ApplyResources(Me.uiDownloadFile, "uiDownloadFile")
		Me.uiDownloadFile.Name = "uiDownloadFile"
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
		'uiDownloadOptionsBox
		'
		Me.uiDownloadOptionsBox.Controls.Add(Me.uiOptionAsciiLog)
		Me.uiDownloadOptionsBox.Controls.Add(Me.uiOptionAscii)
		Me.uiDownloadOptionsBox.Controls.Add(Me.uiOptionBinary)
		Me.uiDownloadOptionsBox.FlatStyle = System.Windows.Forms.FlatStyle.System
		resources.ApplyResources(Me.uiDownloadOptionsBox, "uiDownloadOptionsBox")
		Me.uiDownloadOptionsBox.Name = "uiDownloadOptionsBox"
		Me.uiDownloadOptionsBox.TabStop = False
		'
		'uiOptionAsciiLog
		'
		resources.ApplyResources(Me.uiOptionAsciiLog, "uiOptionAsciiLog")
		Me.uiOptionAsciiLog.Name = "uiOptionAsciiLog"
		'
		'uiOptionAscii
		'
		resources.ApplyResources(Me.uiOptionAscii, "uiOptionAscii")
		Me.uiOptionAscii.Name = "uiOptionAscii"
		'
		'uiOptionBinary
		'
		resources.ApplyResources(Me.uiOptionBinary, "uiOptionBinary")
		Me.uiOptionBinary.Name = "uiOptionBinary"
		'
		'ComtradeDownload
		'
		resources.ApplyResources(Me, "$this")
		Me.ControlBox = False
		Me.Controls.Add(Me.uiDownloadOptionsBox)
		Me.Controls.Add(Me.uiCancelDownload)
		Me.Controls.Add(Me.uiTransferStatusBox)
		Me.Controls.Add(Me.uiClose)
		Me.Controls.Add(Me.uiDownloadFile)
		Me.Controls.Add(Me.uiSelectedRecord)
		Me.Controls.Add(Me.uiRecordListTitle)
		Me.Controls.Add(Me.Label2)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Name = "ComtradeDownload"
		Me.uiTransferStatusBox.ResumeLayout(False)
		Me.uiDownloadOptionsBox.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents uiRecordListTitle As System.Windows.Forms.Label
	Friend WithEvents uiSelectedRecord As System.Windows.Forms.Label
	Friend WithEvents uiClose As System.Windows.Forms.Button
	Friend WithEvents uiDownloadFile As System.Windows.Forms.Button
	Friend WithEvents uiFileName As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents uiTransferState As System.Windows.Forms.Label
	Friend WithEvents uiProgressBar As System.Windows.Forms.ProgressBar
	Friend WithEvents uiCurrentBlock As System.Windows.Forms.Label
	Friend WithEvents uiTransferStatusBox As System.Windows.Forms.GroupBox
	Friend WithEvents uiCancelDownload As System.Windows.Forms.Button
	Friend WithEvents uiTime As System.Windows.Forms.Label
	Friend WithEvents uiDownloadOptionsBox As System.Windows.Forms.GroupBox
	Friend WithEvents uiOptionBinary As System.Windows.Forms.RadioButton
	Friend WithEvents uiOptionAscii As System.Windows.Forms.RadioButton
	Friend WithEvents uiOptionAsciiLog As System.Windows.Forms.RadioButton
	Friend WithEvents uiFileNameTitle As System.Windows.Forms.Label

End Class

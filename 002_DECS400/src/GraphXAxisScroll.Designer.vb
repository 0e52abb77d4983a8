Partial Class GraphXAxisScroll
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

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents uiRange As System.Windows.Forms.Label
  Friend WithEvents uiXAxisLeftPoint As System.Windows.Forms.NumericUpDown
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.uiRange = New System.Windows.Forms.Label()
    Me.uiXAxisLeftPoint = New System.Windows.Forms.NumericUpDown()
    CType(Me.uiXAxisLeftPoint, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'Label1
    '
    Me.Label1.Location = New System.Drawing.Point(16, 3)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(135, 26)
    Me.Label1.TabIndex = 0
    Me.Label1.Text = MLString.ml_string(1687, "X Axis Start Point Range")
    '
    'uiRange
    '
    Me.uiRange.AutoSize = True
    Me.uiRange.Location = New System.Drawing.Point(16, 28)
    Me.uiRange.Name = "Label2"
    Me.uiRange.Size = New System.Drawing.Size(38, 16)
    Me.uiRange.TabIndex = 1
    Me.uiRange.Text = MLString.ml_string(1686, "Range")
    '
    'uiXAxisLeftPoint
    '
    Me.uiXAxisLeftPoint.Location = New System.Drawing.Point(16, 48)
    Me.uiXAxisLeftPoint.Name = "NumericUpDown1"
    Me.uiXAxisLeftPoint.Size = New System.Drawing.Size(84, 20)
    Me.uiXAxisLeftPoint.TabIndex = 3
    '
    'GraphXAxisScroll
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.ClientSize = New System.Drawing.Size(162, 84)
    Me.Controls.Add(Me.uiXAxisLeftPoint)
    Me.Controls.Add(Me.uiRange)
    Me.Controls.Add(Me.Label1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
    Me.Name = "GraphXAxisScroll"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
    Me.ShowInTaskbar = False
    Me.Text = MLString.ml_string(1688, "X Axis Start Point")
    CType(Me.uiXAxisLeftPoint, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

End Class

Partial Public Class frmPrintHeader
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LinkLabel21 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents uiCancel As System.Windows.Forms.Button
    Friend WithEvents uiSave As System.Windows.Forms.Button
    Friend WithEvents uiSerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents uiTitle As System.Windows.Forms.TextBox
    Friend WithEvents uiComments As System.Windows.Forms.TextBox

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrintHeader))
        Me.uiSerialNumber = New System.Windows.Forms.TextBox()
        Me.uiTitle = New System.Windows.Forms.TextBox()
        Me.LinkLabel21 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.uiComments = New System.Windows.Forms.TextBox()
        Me.uiCancel = New System.Windows.Forms.Button()
        Me.uiSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'uiSerialNumber
        '
        resources.ApplyResources(Me.uiSerialNumber, "uiSerialNumber")
        Me.uiSerialNumber.Name = "uiSerialNumber"
        Me.uiSerialNumber.Tag = "CLB,8"
        '
        'uiTitle
        '
        resources.ApplyResources(Me.uiTitle, "uiTitle")
        Me.uiTitle.Name = "uiTitle"
        Me.uiTitle.Tag = "CLB,8"
        '
        'LinkLabel21
        '
        Me.LinkLabel21.ActiveLinkColor = System.Drawing.SystemColors.HighlightText
        Me.LinkLabel21.BackColor = System.Drawing.SystemColors.Highlight
        resources.ApplyResources(Me.LinkLabel21, "LinkLabel21")
        Me.LinkLabel21.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.LinkLabel21.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel21.LinkColor = System.Drawing.SystemColors.HighlightText
        Me.LinkLabel21.Name = "LinkLabel21"
        Me.LinkLabel21.TabStop = True
        Me.LinkLabel21.UseCompatibleTextRendering = True
        Me.LinkLabel21.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.SystemColors.HighlightText
        Me.LinkLabel1.BackColor = System.Drawing.SystemColors.Highlight
        resources.ApplyResources(Me.LinkLabel1, "LinkLabel1")
        Me.LinkLabel1.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel1.LinkColor = System.Drawing.SystemColors.HighlightText
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.UseCompatibleTextRendering = True
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
        '
        'LinkLabel2
        '
        Me.LinkLabel2.ActiveLinkColor = System.Drawing.SystemColors.HighlightText
        Me.LinkLabel2.BackColor = System.Drawing.SystemColors.Highlight
        resources.ApplyResources(Me.LinkLabel2, "LinkLabel2")
        Me.LinkLabel2.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.LinkLabel2.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel2.LinkColor = System.Drawing.SystemColors.HighlightText
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.UseCompatibleTextRendering = True
        Me.LinkLabel2.VisitedLinkColor = System.Drawing.SystemColors.HighlightText
        '
        'uiComments
        '
        resources.ApplyResources(Me.uiComments, "uiComments")
        Me.uiComments.Name = "uiComments"
        Me.uiComments.Tag = "CLB,8"
        '
        'uiCancel
        '
        Me.uiCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.uiCancel, "uiCancel")
        Me.uiCancel.Name = "uiCancel"
        '
        'uiSave
        '
        resources.ApplyResources(Me.uiSave, "uiSave")
        Me.uiSave.Name = "uiSave"
        '
        'frmPrintHeader
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.uiCancel)
        Me.Controls.Add(Me.uiSave)
        Me.Controls.Add(Me.uiComments)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.LinkLabel21)
        Me.Controls.Add(Me.uiSerialNumber)
        Me.Controls.Add(Me.uiTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmPrintHeader"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

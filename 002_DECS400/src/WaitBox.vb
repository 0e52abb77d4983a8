' A small waiting form whose only logic sets its task label from the localized resource string,
' refreshed whenever the runtime language changes.
Imports DevExpress.XtraEditors.Mask

Public Class WaitBox

#Region " Class Variables "

#End Region

#Region " Constructors "

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        AddHandler MlRuntime.MlRuntime.LanguageChanged, AddressOf Me.ml_UpdateControls

    End Sub

#End Region

#Region " Multi Language Functions "

    Private Sub ml_UpdateControls()

        lblTask.Text = MLString.ml_string(793, "Please Wait...")

    End Sub

#End Region


End Class

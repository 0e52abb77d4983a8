''' <summary>
''' The print preview window: shows the pages built into PrintingSystem1, one at a time, and prints
''' them through the print dialog. The document may be built after the form is shown; the view
''' follows each new document.
''' </summary>
Public Class PrintForm

    Private Sub PrintingSystem1_DocumentChanged(ByVal sender As Object, ByVal e As EventArgs) Handles PrintingSystem1.DocumentChanged
        uiPreview.Document = PrintingSystem1.CreatePrintDocument()
        uiPreview.StartPage = 0
        uiPreview.InvalidatePreview()
        ShowPageNumber()
    End Sub

    Private Sub ShowPageNumber()
        Dim count As Integer = PrintingSystem1.Pages.Count
        uiPage.Text = "Page " & If(count = 0, 0, uiPreview.StartPage + 1) & " of " & count
        uiPrevious.Enabled = uiPreview.StartPage > 0
        uiNext.Enabled = uiPreview.StartPage < count - 1
        uiPrint.Enabled = count > 0
    End Sub

    Private Sub uiPrevious_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uiPrevious.Click
        uiPreview.StartPage -= 1
        ShowPageNumber()
    End Sub

    Private Sub uiNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uiNext.Click
        uiPreview.StartPage += 1
        ShowPageNumber()
    End Sub

    Private Sub uiZoomIn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uiZoomIn.Click
        uiPreview.Zoom *= 1.25
    End Sub

    Private Sub uiZoomOut_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uiZoomOut.Click
        uiPreview.Zoom /= 1.25
    End Sub

    Private Sub uiPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uiPrint.Click
        Using dlg As New PrintDialog
            dlg.Document = PrintingSystem1.CreatePrintDocument()
            dlg.UseEXDialog = True
            If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                dlg.Document.Print()
            End If
        End Using
    End Sub

    Private Sub uiClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uiClose.Click
        Close()
    End Sub
End Class

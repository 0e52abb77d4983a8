''' <summary>
''' The print preview window: shows the pages built into PrintingSystem1, one at a time, and prints
''' them through the print dialog. The document may be built after the form is shown; the view
''' follows each new document. Pages are drawn here, so the preview needs no installed printer.
''' </summary>
Public Class PrintForm
    Private _pageIndex As Integer
    ''' <summary>Screen pixels per page pixel (96 to the inch); set to fit the page width when a document arrives.</summary>
    Private _zoom As Single = 1

    Private Sub PrintingSystem1_DocumentChanged(ByVal sender As Object, ByVal e As EventArgs) Handles PrintingSystem1.DocumentChanged
        _pageIndex = 0
        Dim pageWidth As Single = PrintingSystem1.PageSize.Width * 0.96F
        _zoom = Math.Max(0.25F, Math.Min(2.0F, (uiPreview.ClientSize.Width - 40) / pageWidth))
        ShowPage()
    End Sub

    ''' <summary>Draws the current page at the current zoom and updates the page number and buttons.</summary>
    Private Sub ShowPage()
        Dim count As Integer = PrintingSystem1.Pages.Count
        If count > 0 Then
            Dim size As Size = PrintingSystem1.PageSize
            Dim bmp As New Bitmap(CInt(size.Width * 0.96F * _zoom), CInt(size.Height * 0.96F * _zoom))
            bmp.SetResolution(96 * _zoom, 96 * _zoom)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                PrintingSystem1.DrawPage(g, _pageIndex)
            End Using
            If uiPageImage.Image IsNot Nothing Then uiPageImage.Image.Dispose()
            uiPageImage.Image = bmp
            uiPageImage.Left = Math.Max(10, (uiPreview.ClientSize.Width - bmp.Width) \ 2)
        End If
        uiPage.Text = "Page " & If(count = 0, 0, _pageIndex + 1) & " of " & count
        uiPrevious.Enabled = _pageIndex > 0
        uiNext.Enabled = _pageIndex < count - 1
        uiPrint.Enabled = count > 0
    End Sub

    Private Sub uiPrevious_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uiPrevious.Click
        _pageIndex -= 1
        ShowPage()
    End Sub

    Private Sub uiNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uiNext.Click
        _pageIndex += 1
        ShowPage()
    End Sub

    Private Sub uiZoomIn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uiZoomIn.Click
        _zoom = Math.Min(4.0F, _zoom * 1.25F)
        ShowPage()
    End Sub

    Private Sub uiZoomOut_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uiZoomOut.Click
        _zoom = Math.Max(0.25F, _zoom / 1.25F)
        ShowPage()
    End Sub

    Private Sub uiPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uiPrint.Click
        Using dlg As New PrintDialog
            dlg.Document = PrintingSystem1.CreatePrintDocument()
            dlg.UseEXDialog = True
            Try
                If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    dlg.Document.Print()
                End If
            Catch ex As Exception
                ' No printer installed, or the printer refused the job.
                MessageBox.Show(ex.Message, "Print Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End Try
        End Using
    End Sub

    Private Sub uiClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uiClose.Click
        Close()
    End Sub
End Class

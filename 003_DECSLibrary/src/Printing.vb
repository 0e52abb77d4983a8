' Sends an array of text lines, or a pair of described images, to a user-chosen .txt file or to a
' DevExpress print preview form. The preview methods store the content in fields (_text, _image,
' _header, _hasImage), bind a new Link to the form's printing system and call CreateDocument; that
' call raises the link's area events, and the handlers here read those fields to draw the body,
' the page header and the page-number footer. While _printflag is set, every public print method
' returns without output. Errors are reported through UpdateLog. Image_PrintPage is a
' PrintDocument page handler that spreads an ImageDocument's images over pages, keeping its place
' in the document's Offset and PageNumber between calls.
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraBars
Imports System.IO
Imports System.Threading
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Runtime.Serialization.Formatters.Soap
Imports CalnoVex
Public Class Printing
    Public Event UpdateLog(ByVal message As String)
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below attach to whatever Link is assigned here;
    ''' each preview call assigns a new one, so the handlers serve the latest preview.
    ''' </summary>
    Private WithEvents _link As DevExpress.XtraPrinting.LinkBase
    ''' <summary>
    ''' The preview methods replace this instance with the preview form's PrintingSystem1, and the
    ''' PrintingSystem property returns whichever instance is current.
    ''' </summary>
    Private WithEvents _ps As New DevExpress.XtraPrinting.PrintingSystem
    ''' <summary>
    ''' _text, _header and _image carry content from a preview call into the area handlers, which
    ''' run later during CreateDocument.
    ''' </summary>
    Private _text() As String
    Private _header As String
    Private _image() As CustomImage
    ''' <summary>
    ''' Chooses image or text layout in Link_CreateDetail; set only by PrintPreviewForImages and
    ''' cleared at the end of Link_CreateDetail, so a later text preview is not drawn as images.
    ''' </summary>
    Private _hasImage As Boolean
    Private _ctlType As ApplicationUtilities.ObjectType
    Private _printflag As Boolean
    Public Const PRINT_VALUE As String = "PRINT_VALUE"
    Private Const _SECTION_HEADING_PREFIX As String = "===============> "
    Private Const _TAB_HEADING_PREFIX As String = "==> "
    Private Const _DO_NOT_PRINT As String = "NO_PRINT"
    Private Const _DEFAULT_PRINT_TO_FILE_DIALOG_TITLE As String = "Print To a File..."
    Private Const _DEFAULT_PRINT_PREVIEW_DIALOG_TITLE As String = "Print Preview"
    ''' <summary>
    ''' Character count above which a text line in the preview gets 15 extra units of vertical space
    ''' on top of the usual 20.
    ''' </summary>
    Private Const _PAGE_WIDTH As Integer = 128

    Public ReadOnly Property PrintingSystem As DevExpress.XtraPrinting.PrintingSystem
        Get
            Return _ps
        End Get
    End Property
    ''' <summary>
    ''' When True, PrintToFile, PrintPreview and PrintPreviewForImages return at once, with nothing
    ''' shown or logged.
    ''' </summary>
    Public Property readprintflag() As Boolean
        Get
            Return Me._printflag
        End Get
        Set(ByVal flag As Boolean)
            Me._printflag = flag
        End Set
    End Property

    Public Sub PrintToFile(ByVal text As String(), Optional ByVal dialogTitle As String = _DEFAULT_PRINT_TO_FILE_DIALOG_TITLE)
        Try
            Dim saveFileDialog1 As New SaveFileDialog()
            If (_printflag) Then
                Return
            End If
            saveFileDialog1.Filter = "Text Files (*.txt)|*.txt|All files (*.*)|*.*"
            saveFileDialog1.FilterIndex = 1
            saveFileDialog1.RestoreDirectory = True
            saveFileDialog1.Title = dialogTitle
            ' A cancelled dialog writes nothing and only logs the cancellation.
            If saveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim fi As New FileInfo(saveFileDialog1.FileName)
                ' The extension is compared in lower case, so "report.TXT" is kept, while
                ' "report.log" becomes "report.log.txt" and "report" becomes "report.txt".
                If fi.Extension.ToLower() <> ".txt" Then
                    saveFileDialog1.FileName &= ".txt"
                End If
                ' CreateText replaces any existing content in the file; each array element becomes
                ' one line.
                Using sw As StreamWriter = System.IO.File.CreateText(saveFileDialog1.FileName)
                    For Each line As String In text
                        sw.WriteLine(line)
                    Next
                    sw.Flush()
                    sw.Close()
                End Using
                ' The log entry is the dialog title followed by a space and the full path that was
                ' written.
                RaiseEvent UpdateLog(dialogTitle & " " & saveFileDialog1.FileName)
            Else
                RaiseEvent UpdateLog("Print To File Cancelled")
            End If
        Catch e As Exception
            RaiseEvent UpdateLog("   ==> " + e.Message + vbCrLf + e.StackTrace)
            System.Windows.Forms.MessageBox.Show("Error Printing to File.", "Print To File Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try
    End Sub


    ''' <summary>
    ''' Shows a text preview; the fields must be set before CreateDocument, because the area
    ''' handlers read them while that call builds the pages.
    ''' </summary>
    Public Sub PrintPreview(ByRef owner As System.Windows.Forms.Form, ByVal text As String(), Optional ByVal header As String = "", Optional ByVal dialogTitle As String = _DEFAULT_PRINT_PREVIEW_DIALOG_TITLE)
        Dim frm As New PrintForm
        Dim Link As New DevExpress.XtraPrinting.Link
        If (_printflag) Then
            Return
        End If
        _text = text
        _header = header
        _link = Link
        _ps = frm.PrintingSystem1

        ' Landscape unless the UI culture name is exactly "en"; for example "en-US" does not
        ' match, so it also gets landscape.
        If (Not Thread.CurrentThread.CurrentUICulture.Name = "en") Then
            _link.Landscape = True
        Else
            _link.Landscape = False
        End If
        _link.Margins.Right = 50
        _link.Margins.Left = 50
        ' Hides the Parameters command in the preview's toolbar.
        _ps.SetCommandVisibility(PrintingSystemCommand.Parameters, CommandVisibility.None)

        ' The form is shown first, and the document is then built into the form's own printing
        ' system.
        frm.Show()
        _link.CreateDocument(_ps)
    End Sub

    ''' <summary>
    ''' Image version of PrintPreview; Link_CreateDetail reads pics(0) and pics(1), so the array
    ''' needs at least two elements.
    ''' </summary>
    Public Sub PrintPreviewForImages(ByRef owner As System.Windows.Forms.Form, ByVal pics As CustomImage(), Optional ByVal header As String = "", Optional ByVal dialogTitle As String = _DEFAULT_PRINT_PREVIEW_DIALOG_TITLE)
        Dim frm As New PrintForm
        Dim Link As New DevExpress.XtraPrinting.Link
        Try

            If (_printflag) Then
                Return
            End If

            _hasImage = True
            _image = pics
            _header = header
            _link = Link
            _ps = frm.PrintingSystem1
            _ps.SetCommandVisibility(PrintingSystemCommand.Parameters, CommandVisibility.None)
            frm.Show()
            _link.CreateDocument(_ps)
        Catch ex As Exception
            RaiseEvent UpdateLog("   ==> " + ex.Message + vbCrLf + ex.StackTrace)
            System.Windows.Forms.MessageBox.Show("Error initializing PrintPreview.", "PrintPreview Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the body of the document from the fields set by the preview call that triggered
    ''' CreateDocument.
    ''' </summary>
    Private Sub Link_CreateDetail(ByVal sender As Object, ByVal e As CreateAreaEventArgs) Handles _link.CreateDetailArea

        Dim gr As BrickGraphics = e.Graph
        Dim page_width As Single = gr.ClientPageSize.Width - 2
        Dim i, height, yPos As Integer
        height = gr.Font.Height
        gr.Font = New Drawing.Font("Courier New", 9, FontStyle.Bold)
        ' Fixed layout: each image is stretched to the page width and half the page height; the
        ' first description sits at y 2 and its image at 20, the second description at 865 (177 +
        ' 688) and its image at 885, whatever the page size.
        If (_hasImage) Then
            gr.DrawString(_image(0).Description, Color.Black, New RectangleF(0, 2, page_width, gr.Font.Height), BorderSide.None)
            gr.DrawImage(_image(0).Image, New RectangleF(0, 2 + 18, page_width, gr.ClientPageSize.Height / 2), BorderSide.None, Color.Black)
            gr.DrawString(_image(1).Description, Color.Black, New RectangleF(0, 177 + 688, page_width, gr.Font.Height), BorderSide.None)
            gr.DrawImage(_image(1).Image, New RectangleF(0, 197 + 688, page_width, gr.ClientPageSize.Height / 2), BorderSide.None, Color.Black)
        Else
            ' Each line is drawn in a 50-unit-tall box; yPos advances 20 per line, or 35 for lines
            ' over 128 characters, so lines of 10, 200 and 10 characters land at y 0, 20 and 55.
            For i = 0 To _text.Length - 1
                ' In VB string comparison Nothing equals "", so both null and empty lines are
                ' skipped without advancing yPos.
                If (_text(i) <> Nothing) Then
                    ' "===============> " ends in "==> ", so section headings also match here and
                    ' get the 11 pt font.
                    If (_text(i).Contains(_TAB_HEADING_PREFIX)) Then
                        gr.Font = New Drawing.Font("Courier New", 11, FontStyle.Bold)
                    Else
                        gr.Font = New Drawing.Font("Courier New", 9, FontStyle.Bold)
                    End If
                    gr.DrawString(_text(i), Color.Black, New RectangleF(5, yPos, page_width, 50), BorderSide.None)
                    If (_text(i).Length > _PAGE_WIDTH) Then
                        yPos += 15
                    End If
                    yPos += 20
                End If
            Next
        End If
        _hasImage = False
    End Sub

    ''' <summary>
    ''' Draws _header centred across the page in 12 pt Courier bold; PageInfo.None prints the text
    ''' as it is on every page.
    ''' </summary>
    Private Sub Link_CreateMarginalHeaderArea(ByVal sender As Object, ByVal e As CreateAreaEventArgs) Handles _link.CreateMarginalHeaderArea
        Dim gr As BrickGraphics = e.Graph
        gr.Font = New Drawing.Font("Courier New", 12, FontStyle.Bold)
        Dim header As String = _header
        Dim pib As PageInfoBrick = gr.DrawPageInfo(PageInfo.None, header, Color.Black, New RectangleF(0, 0, gr.ClientPageSize.Width, gr.Font.Height), BorderSide.None)
        pib.HorzAlignment = DevExpress.Utils.HorzAlignment.Center
        pib.Dispose()
    End Sub


    ''' <summary>
    ''' NumberOfTotal fills {0} with the current page and {1} with the page count, for example "Page
    ''' 2 of 5".
    ''' </summary>
    Private Sub Link_CreateMarginalFooterArea(ByVal sender As Object, ByVal e As CreateAreaEventArgs) Handles _link.CreateMarginalFooterArea
        Dim gr As BrickGraphics = e.Graph
        Dim footer As String = "Page {0} of {1}"
        Dim pib As PageInfoBrick = gr.DrawPageInfo(PageInfo.NumberOfTotal, footer, Color.Black, New RectangleF(0, 0, gr.ClientPageSize.Width, gr.Font.Height), BorderSide.None)
        pib.HorzAlignment = DevExpress.Utils.HorzAlignment.Center
        pib.Dispose()
    End Sub


    ''' <summary>
    ''' Called once per printed page: draws the header, then description and image pairs down from
    ''' the top margin, then the footer with the page number, continuing from document.Offset.
    ''' </summary>
    Private Sub Image_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)

        Try
            Dim document As ImageDocument = DirectCast(sender, ImageDocument)

            'Create the header font
            Dim HeaderFont As New Font("Microsoft Sans Serif", 12, FontStyle.Underline)

            'Create the footer and description font
            Dim FooterAndDescFont As New Font("Microsoft Sans Serif", 8, FontStyle.Italic)

            'Create the regular printing font
            Dim PrintFont As New Font("Microsoft Sans Serif", 8, FontStyle.Regular)


            'Figure out how tall the descriptions should be
            'This is probably overkill but if the description were to wrap lines then the
            'descriptions (and possibly photos) would overwrite each other and the footer.
            'Try increasing the font size on the description to test this.
            Dim descriptionHeight As Single = PrintFont.GetHeight(e.Graphics)

            'Measure the size of the header and footer for center alignment
            Dim headerWidth As Single = e.Graphics.MeasureString(document.Header, HeaderFont).Width
            Dim headerHeight As Single = HeaderFont.GetHeight(e.Graphics)
            ' The header is centred on the full page width and placed above the top margin by 1.2
            ' header heights; the footer below is placed under the bottom margin by half its
            ' height.
            Dim headerX As Single = (e.PageBounds.Width - headerWidth) / 2
            Dim headerY As Single = CType(e.MarginBounds.Top - headerHeight * 1.2, Single)

            Dim footerWidth As Single = e.Graphics.MeasureString(document.Footer & "  ", FooterAndDescFont).Width
            Dim footerHeight As Single = FooterAndDescFont.GetHeight(e.Graphics)
            Dim footerX As Single = (e.PageBounds.Width - footerWidth) / 2
            Dim footerY As Single = CType(e.MarginBounds.Bottom + footerHeight * 0.5, Single)

            'create a spacer
            Dim spacer As Integer = 10

            'set the X position
            Dim xPos As Single = e.MarginBounds.Left

            'set the Y position
            Dim yPos As Single = e.MarginBounds.Top + spacer

            'set the next page to false. This will be our flag
            Dim nextPageFlag As Boolean = False

            'Create the header & footer

            'increment the document number of pages
            document.PageNumber += 1

            e.Graphics.DrawString(document.Header, HeaderFont, Brushes.Black, headerX, headerY)

            'Loop until o more room or images
            Do
                'print the description
                e.Graphics.DrawString(document.Images(document.Offset).Description, PrintFont, Brushes.Black, xPos, yPos)

                'increment the yPos
                yPos += descriptionHeight + spacer

                'print the photo
                e.Graphics.DrawImage(document.Images(document.Offset).Image, xPos, yPos)

                'increment the yPos
                Dim dblImageHeight As Single = document.Images(document.Offset).Image.PhysicalDimension.Height()
                ' Advances past the image's physical height plus 40 units (4 × spacer) of gap
                ' before the next description.
                yPos += dblImageHeight + 4 * spacer

                document.Offset += 1
                ' The loop ends when Offset passes the last index, reaches the last index, or when
                ' the next description and image would extend past MarginBounds.Bottom.
                If document.Offset <= document.Images.GetUpperBound(0) Then
                    If document.Offset = document.Images.GetUpperBound(0) Then
                        'Check to see if this is the last photo
                        nextPageFlag = True
                    Else
                        'see if we will have room for another photo
                        Dim nextDblImageHeight As Single = document.Images(document.Offset).Image.PhysicalDimension.Height() + descriptionHeight + spacer
                        If yPos + nextDblImageHeight > e.MarginBounds.Bottom Then
                            'if there is no room, set the newPageFlag
                            nextPageFlag = True
                        End If
                    End If
                Else
                    'At the end of the directory, set the newPageFlag
                    nextPageFlag = True
                End If

            Loop Until nextPageFlag

            e.Graphics.DrawString(document.Footer & " " & document.PageNumber, FooterAndDescFont, Brushes.Black, footerX, footerY)
            HeaderFont.Dispose()
            FooterAndDescFont.Dispose()
            PrintFont.Dispose()
            ' If images remain, another page is requested; otherwise Offset and PageNumber go back
            ' to 0, so the same document prints from the start next time.
            If document.Offset <= document.Images.GetUpperBound(0) Then
                e.HasMorePages = True
            Else
                document.Offset = 0
                document.PageNumber = 0
                e.HasMorePages = False
            End If


        Catch ex As Exception
            ' On an error, HasMorePages keeps its default of False, so printing stops after this
            ' page.
            RaiseEvent UpdateLog("   ==> " + ex.Message + vbCrLf + ex.StackTrace)
        End Try

    End Sub
End Class

Imports System.IO

''' <summary>Printing reaches the printer stand-in, a CUPS queue that writes PDF files to ~/PDF.</summary>
Public Class PrintTests
    Private ReadOnly Main As WindowsApplication1.MainForm = Ui.Main()
    ''' <summary>
    ''' PdfCount, WaitForPdf and LastPage all look for print output in this folder.
    ''' </summary>
    Private ReadOnly Printed As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")

    Private Function PdfCount() As Integer
        ' A folder that does not exist yet counts as zero files, so the count taken before the
        ' first print is 0.
        Return If(Directory.Exists(Printed), Directory.GetFiles(Printed, "*.pdf").Length, 0)
    End Function

    Private Sub WaitForPdf(ByVal before As Integer)
        ' Polls every 200 ms for up to 20 s until the count differs from before. It then pauses
        ' 1.5 s and requires exactly one added file.
        Dim limit As Date = Now.AddSeconds(20)
        While PdfCount() = before AndAlso Now < limit
            Threading.Thread.Sleep(200)
        End While
        Threading.Thread.Sleep(1500)
        Assert.Equal(before + 1, PdfCount())
    End Sub

    ''' <summary>The newest printed page, as an image.</summary>
    Private Function LastPage() As Bitmap
        Dim pdf As String = Directory.GetFiles(Printed, "*.pdf").OrderBy(Function(f) File.GetLastWriteTime(f)).Last()
        ' A random base name is used because pdftoppm with -singlefile writes base plus ".png". At
        ' -r 72 one inch is 72 pixels, which the margin arithmetic below relies on.
        Dim image As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Process.Start("pdftoppm", "-r 72 -png -singlefile """ & pdf & """ " & image).WaitForExit()
        Return New Bitmap(image & ".png")
    End Function

    <Fact>
    Sub PrintShowsThePreviewOfTheChartPageAndPrintsIt()
        Ui.Fresh()
        Ui.Log("ST,+00012.50  g")
        Dim before As Integer = PdfCount()
        Dim pages As Integer = 0
        ' Any new window is answered: the print dialog gets OK. Inside that answer, a second one
        ' is armed for the next new window, the preview, which is closed after its act.
        Ui.Answer(Nothing, "OK", Sub(f)
                                     ' The preview opens once the print dialog is confirmed.
                                     Ui.Answer(Nothing, Nothing, Sub(preview)
                                                                     Dim shown = DirectCast(preview, PrintPreviewDialog)
                                                                     ' Printing into a PreviewPrintController counts the
                                                                     ' pages without sending anything to the queue.
                                                                     Dim controller As New Drawing.Printing.PreviewPrintController
                                                                     shown.Document.PrintController = controller
                                                                     shown.Document.Print()
                                                                     pages = controller.GetPreviewPageInfo().Length
                                                                     ' Mono's preview has a ToolBar whose first button prints.
                                                                     Dim bar As ToolBar = Ui.Find(Of ToolBar)(preview).Single()
                                                                     ' OnButtonClick is protected, so it is invoked
                                                                     ' through reflection to press the first button.
                                                                     GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(bar, {New ToolBarButtonClickEventArgs(bar.Buttons(0))})
                                                                 End Sub)
                                 End Sub)
        Ui.Run(Sub() Main.PrintPToolStripMenuItem.PerformClick())
        ' pages is set inside the nested answers, which run in the dialogs' modal loops before the
        ' click returns.
        Assert.Equal(1, pages)
        WaitForPdf(before)
        ' The name and date titles stand in the band above the plot, within the 1-inch margins.
        Using page As Bitmap = LastPage()
            ' The band is 6% of the height between the two 72-pixel margins, below the top margin.
            ' For a 792-pixel page, (792-144)*0.06 = 38.88 rounds to 39, giving 111, so rows 72 to
            ' 110 are scanned.
            Dim band As Integer = 72 + CInt((page.Height - 144) * 0.06)
            Assert.True(Enumerable.Range(72, page.Width - 144).Any(Function(x) Enumerable.Range(72, band - 72).Any(Function(y) page.GetPixel(x, y).GetBrightness() < 0.3)))
        End Using
    End Sub

    <Fact>
    Sub StatisticsPrintPrintsTheFigures()
        Ui.Fresh()
        Ui.Log("ST,+00012.50  g")
        Ui.Log("ST,+00013.50  g")
        Dim before As Integer = PdfCount()
        ' Inside the Statistics answer, OK is armed for the print dialog before Print is clicked,
        ' because the click blocks in that dialog. The Statistics window is closed afterwards.
        Ui.Answer("Statistics", Nothing, Sub(f)
                                             Ui.Answer(Nothing, "OK")
                                             DirectCast(f.MainMenuStrip.Items("PrintToolStripMenuItem"), ToolStripMenuItem).PerformClick()
                                         End Sub)
        Ui.Run(Sub() Main.StatisticsToolStripMenuItem.PerformClick())
        WaitForPdf(before)
        Using page As Bitmap = LastPage()
            ' Any ink at all counts: more than 100 pixels darker than 0.3 brightness anywhere on
            ' the page.
            Dim dark As Integer = Enumerable.Range(0, page.Width).Sum(Function(x) Enumerable.Range(0, page.Height).Count(Function(y) page.GetPixel(x, y).GetBrightness() < 0.3))
            Assert.True(dark > 100)
        End Using
    End Sub
End Class

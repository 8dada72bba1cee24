Imports System.IO

Public Class LogTests
    ''' <summary>
    ''' All tests drive the one main window that Ui.Main gives. Each test starts from Ui.Fresh
    ''' before logging or opening anything.
    ''' </summary>
    Private ReadOnly Main As WindowsApplication1.MainForm = Ui.Main()

    Private Function NewFile(ByVal extension As String) As String
        ' A new GUID in the temp folder gives each test its own file, so runs never read one
        ' another's output.
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & extension)
    End Function

    <Theory>
    <InlineData(False, ",")>
    <InlineData(True, ";")>
    Sub DataSaveThenOpenGivesBackRowsAxisSettingsDateAndRemarks(ByVal decimalComma As Boolean, ByVal separator As String)
        Ui.Fresh()
        Ui.Run(Sub()
                   ' Item 6 is paired with the ";" separator and item 5 with ",", and the asserts
                   ' below check the saved file against that pair.
                   CType(If(decimalComma, Main.ToolStripMenuItem6, Main.ToolStripMenuItem5), ToolStripMenuItem).PerformClick()
                   Main.ToolStripMenuItem4.PerformClick()
                   Main.ToolStripMenuItem8.PerformClick()
               End Sub)
        Ui.Log("ST,+00012.50  g")
        Ui.Log("ST,+00013.75  g")
        Ui.Run(Sub()
                   Main.RemarksLabel.Text = "Sample A"
                   Main.Chart1.Titles("Remarks").Text = "Sample A"
               End Sub)
        Dim saved = Ui.Rows()
        Dim file As String = NewFile(".csv")
        Ui.AnswerFile(file, "Save")
        Ui.Run(Sub() Main.DataSaveToolStripMenuItem.PerformClick())
        Dim lines = IO.File.ReadAllLines(file)
        Assert.StartsWith("No." & separator & "Date" & separator, lines(0))
        Assert.StartsWith("Axis" & separator & "4", lines(3))
        Assert.Equal("Memo" & separator & "Sample A", lines(5))

        Ui.Fresh()
        ' Item 3 is clicked before the open. The checks that follow expect items 4 and 8 checked
        ' again, as they were when the file was saved.
        Ui.Run(Sub() Main.ToolStripMenuItem3.PerformClick())
        Ui.AnswerFile(file, "Open")
        Ui.Run(Sub() Main.OpenOToolStripMenuItem.PerformClick())
        Ui.Run(Sub() Main.ToolStripMenuItem5.PerformClick())
        ' Only the first six cells of each row are compared, header row included.
        Assert.Equal(saved.Select(Function(r) String.Join("|", r.Take(6))), Ui.Rows().Select(Function(r) String.Join("|", r.Take(6))))
        Ui.Run(Sub()
                   Assert.True(Main.ToolStripMenuItem4.Checked)
                   Assert.True(Main.ToolStripMenuItem8.Checked)
                   Assert.Equal("Sample A", Main.RemarksLabel.Text)
                   ' Substring(5) drops "Date" and its one-character separator, leaving the date
                   ' text that the chart's Date title must show.
                   Assert.Equal(lines(4).Substring(5), Main.Chart1.Titles("Date").Text)
                   Assert.Equal(Path.GetFileName(file), Main.Chart1.Titles("Name").Text)
                   Assert.Equal(2, Main.Chart1.Series("Table1").Points.Count)
               End Sub)
    End Sub

    <Fact>
    Sub DataSaveOfOneReadingWritesItsRow()
        Ui.Fresh()
        Ui.Log("ST,+00012.50  g")
        Dim file As String = NewFile(".csv")
        Ui.AnswerFile(file, "Save")
        Ui.Run(Sub() Main.DataSaveToolStripMenuItem.PerformClick())
        ' The logged reading is split into header, value and unit cells, and the two spaces before
        ' the unit are dropped.
        Assert.EndsWith(",ST,+00012.50,g", IO.File.ReadAllLines(file)(1))
        ' A row with no empty cell is written to its last column.
        Dim full As String = "1,2026/12/15,10:00:00,ST,+00012.50,g,2,3,4,5,6,7,8"
        ' This row fills all thirteen columns. Dropping it and saving again must give the same
        ' line back, so no cell is lost or added at the end.
        IO.File.WriteAllText(file, "No.,Date,time,Header,Data,Unit,Data2,Data3,Data4,Data5,Data6,Data7,Data8" & vbCrLf & full & vbCrLf)
        Ui.Handler("Chart1_DragDrop", Main.Chart1, New DragEventArgs(New DataObject(DataFormats.FileDrop, {file}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
        Dim saved As String = NewFile(".csv")
        Ui.AnswerFile(saved, "Save")
        Ui.Run(Sub() Main.DataSaveToolStripMenuItem.PerformClick())
        Assert.Equal(full, IO.File.ReadAllLines(saved)(1))
    End Sub

    <Fact>
    Sub EndWithYesSavesTheDataAndTheSettings()
        Ui.Fresh()
        Ui.Run(Sub() Main.ToolStripMenuItem1.PerformClick())
        ' Line is set to 2 after item 1 was chosen. Reading 1 after the close shows that closing
        ' wrote the form's choice back to the settings.
        WindowsApplication1.My.MySettings.Default.Line = 2
        Ui.Log("ST,+00012.50  g")
        Dim file As String = NewFile(".csv")
        Ui.Answer(Nothing, "Yes", Sub(f) Ui.AnswerFile(file, "Save"))
        ' The closing handler is called directly with a fresh CancelEventArgs, so the form stays
        ' open for the following tests.
        Ui.Handler("MainForm_Closing", Main, New ComponentModel.CancelEventArgs())
        Assert.True(IO.File.Exists(file))
        Assert.Equal(1, CInt(WindowsApplication1.My.MySettings.Default.Line))
    End Sub
End Class

Public Class LogJobTests
    Private ReadOnly Main As WindowsApplication1.MainForm = Ui.Main()

    Private Sub LogValues(ParamArray readings As String())
        Ui.Fresh()
        For Each reading As String In readings
            Ui.Log(reading)
        Next
    End Sub

    <Fact>
    Sub AFileDroppedOnTheChartOpens()
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".csv")
        ' The first data line lacks its unit.
        IO.File.WriteAllText(file, "No.,Date,time,Header,Data,Unit" & vbCrLf & "1,2026/12/15,10:00:00,ST,+00012.50" & vbCrLf & "2,2026/12/15,10:00:05,ST,+00013.75,g" & vbCrLf &
                             "Axis,4,0,180,0,100,0,30,3,2,0" & vbCrLf & "Date,2026/12/15 10:00:05" & vbCrLf & "Memo,Dropped" & vbCrLf)
        Ui.Fresh()
        Dim drop As New DataObject(DataFormats.FileDrop, {file})
        Ui.Handler("Chart1_DragDrop", Main.Chart1, New DragEventArgs(drop, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
        ' Skip(1) passes over the header row. The first data row is read even though its unit cell
        ' is missing.
        Assert.Equal({"+00012.50", "+00013.75"}, Ui.Rows().Skip(1).Select(Function(r) r(4)))
        Ui.Run(Sub()
                   Assert.Equal("Dropped", Main.RemarksLabel.Text)
                   Assert.Equal(Path.GetFileName(file), Main.Chart1.Titles("Name").Text)
                   Assert.Equal({12.5, 13.75}, Main.Chart1.Series("Table1").Points.Select(Function(p) p.YValues(0)))
               End Sub)
    End Sub

    <Fact>
    Sub OpenRefusesAnotherExtension()
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".dat")
        IO.File.WriteAllText(file, "No.,Date" & vbCrLf)
        Ui.Fresh()
        Dim refused As Boolean = False
        Ui.AnswerFile(file, "Open")
        ' The Error message box is answered with OK, and its callback records that the .dat file
        ' was refused.
        Ui.Answer("Error", "OK", Sub(f) refused = True)
        Ui.Run(Sub() Main.OpenOToolStripMenuItem.PerformClick())
        Assert.True(refused)
    End Sub

    <Theory>
    <InlineData(".jpg")>
    <InlineData(".bmp")>
    Sub ChartSaveWritesAnImageOfTheChart(ByVal extension As String)
        LogValues("ST,+00012.50  g", "ST,+00013.75  g")
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & extension)
        Ui.AnswerFile(file, "Save")
        Ui.Run(Sub() Main.ChartSaveToolStripMenuItem.PerformClick())
        Using image As New Bitmap(file)
            Assert.Equal(Ui.Run(Function() Main.Chart1.Size), image.Size)
            ' The bounds leave room for JPEG's lossy colours. Any strongly red pixel counts as the
            ' drawn series.
            Dim reddish = Enumerable.Range(0, image.Width).Any(Function(x) Enumerable.Range(0, image.Height).Any(Function(y)
                                                                                                                    Dim c = image.GetPixel(x, y)
                                                                                                                    Return c.R > 200 AndAlso c.G < 80 AndAlso c.B < 80
                                                                                                                End Function))
            Assert.True(reddish)
        End Using
    End Sub

    <Fact>
    Sub NewAsksThenClearsToTheHeaderRow()
        LogValues("ST,+00012.50  g", "ST,+00013.75  g")
        Ui.Answer(Nothing, "Yes")
        Ui.Run(Sub() Main.NewStripMenuItem.PerformClick())
        ' After New, only the header row is left, and its first six cells are the default
        ' captions.
        Assert.Equal({"No.", "Date", "Time", "Header", "Data", "Unit"}, Ui.Rows().Single().Take(6))
        Ui.Run(Sub()
                   Assert.Equal("New.csv", Main.Chart1.Titles("Name").Text)
                   ' The chart still holds one point after the grid is cleared to its header row.
                   Assert.Equal(1, Main.Chart1.Series("Table1").Points.Count)
               End Sub)
    End Sub

    <Fact>
    Sub DeleteRemovesTheSelectedRowsAndRedraws()
        LogValues("ST,+00001.00  g", "ST,+00002.00  g", "ST,+00003.00  g")
        Ui.Run(Sub()
                   Dim grid = Main.DataGridView1
                   ' Rows 1 and 2 hold the readings 1 and 2. Focus is moved away first, so the
                   ' check below shows that a cell click puts focus back on the grid.
                   grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                   grid.CurrentCell = grid(0, 1)
                   grid.Rows(1).Selected = True
                   grid.Rows(2).Selected = True
                   Main.ComboBox1.Focus()
               End Sub)
        Ui.Handler("DataGridView1_CellClick", Main.DataGridView1, New DataGridViewCellEventArgs(0, 2))
        Ui.Run(Sub() Assert.True(Main.DataGridView1.Focused))
        Ui.Answer("delete", "OK")
        Ui.Handler("DataGridView1_KeyUp", Main.DataGridView1, New KeyEventArgs(Keys.Delete))
        ' Deleting rows 1 and 2 leaves the header and the row numbered 3, and the chart then plots
        ' only the value 3.
        Assert.Equal({"No.", "3"}, Ui.Rows().Select(Function(r) r(0)))
        Ui.Run(Sub() Assert.Equal({3.0}, Main.Chart1.Series("Table1").Points.Select(Function(p) p.YValues(0))))
    End Sub

    Private Function Statistics() As List(Of String)
        Dim shown As New List(Of String)
        ' Each row of the Statistics form's single grid is turned into "name=value", which gives
        ' the lists compared below.
        Ui.Answer("Statistics", Nothing, Sub(f) shown.AddRange(Ui.Find(Of DataGridView)(f).Single().Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value) & "=" & CStr(r.Cells(1).Value))))
        Ui.Run(Sub() Main.StatisticsToolStripMenuItem.PerformClick())
        Return shown
    End Function

    <Fact>
    Sub StatisticsShowsTheFiguresOfTheYColumnAsFormatted()
        LogValues("ST,+00001.00  g", "ST,+00002.00  g", "ST,+00003.00  g")
        ' For 1, 2 and 3, the total is 6 and R is 3 minus 1, giving 2. The mean is 2, and the
        ' sample deviation is the square root of (1 + 0 + 1) / 2, giving 1. CV is 1 / 2 times 100,
        ' giving 50.00. Skip(1) passes over the first grid row.
        Assert.Equal({"N=3", "Total=6.00", "Maximum=3.00", "Minimum=1.00", "R=2.00", "Average=2.00", "Std Dev=1.000", "CV(%)=50.00"}, Statistics().Skip(1).Take(8))
        LogValues("ST,+00001.00  g", "ST,-00001.00  g")
        ' The readings 1 and -1 average 0, so CV would divide by zero and is shown as Error.
        Assert.Equal("CV(%)=Error", Statistics()(8))
    End Sub

    <Fact>
    Sub StatisticsCopyPutsTheFiguresOnTheClipboard()
        LogValues("ST,+00001.00  g", "ST,+00003.00  g")
        Dim copied As String = Nothing
        Ui.Answer("Statistics", Nothing, Sub(f)
                                             DirectCast(f.MainMenuStrip.Items("CopyToolStripMenuItem"), ToolStripMenuItem).PerformClick()
                                             copied = Clipboard.GetText()
                                         End Sub)
        Ui.Run(Sub() Main.StatisticsToolStripMenuItem.PerformClick())
        ' The copied text is tab-separated, with a tab before each name and CrLf after each value.
        Assert.Contains(vbTab & "N" & vbTab & "2" & vbCrLf, copied)
        Assert.Contains(vbTab & "Average" & vbTab & "2.00" & vbCrLf, copied)
    End Sub

    <Fact>
    Sub AnOptionChoiceRedrawsAndIsKeptInTheSettings()
        LogValues("ST,+00001.00  g", "ST,+00002.00  g")
        Ui.Run(Sub() Main.ToolStripMenuItem7.PerformClick())
        Ui.Handler("SaveMySettings")
        Ui.Run(Sub() Main.ToolStripMenuItem10.PerformClick())
        ' The settings were saved after item 7. XAxis reads 0 only because item 10 also updated
        ' it, and the X-axis title changes with it.
        Assert.Equal(0, CInt(WindowsApplication1.My.MySettings.Default.XAxis))
        Ui.Run(Sub() Assert.Equal("Time(Number)", Main.Chart1.ChartAreas("ChartArea1").AxisX.Title))
    End Sub

    <Fact>
    Sub FileNameEnterRenamesTheChart()
        Ui.Fresh()
        Ui.Run(Sub() Main.ToolStripTextBox5.Text = "Run7.csv")
        ' Under Mono, Enter in the File Name box raises KeyUp only.
        Ui.Run(Sub() GetType(Control).GetMethod("OnKeyUp", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Main.ToolStripTextBox5.TextBox, {New KeyEventArgs(Keys.Enter)}))
        Ui.Run(Sub() Assert.Equal("Run7.csv", Main.Chart1.Titles("Name").Text))
    End Sub

    <Fact>
    Sub AutoScrollFollowsTheNewestRow()
        Ui.Fresh()
        Ui.Run(Sub() Main.CheckBox7.Checked = True)
        For i As Integer = 1 To 40
            Ui.Log("ST,+00001.00  g")
        Next
        ' Mono marks a row displayed when the grid paints it.
        Ui.WaitFor(Function() Main.DataGridView1.Rows(40).Displayed)
        ' With auto scroll on, showing row 40 has to scroll row 1 out of view.
        Ui.Run(Sub() Assert.False(Main.DataGridView1.Rows(1).Displayed))
    End Sub

    <Fact>
    Sub ClosingWithUnsavedDataAsksAndCancelStays()
        LogValues("ST,+00001.00  g")
        Dim asked As Boolean = False
        Ui.Answer(Nothing, "Cancel", Sub(f) asked = True)
        Ui.Run(Sub() Main.Close())
        Assert.True(asked)
        ' Answering Cancel to the unsaved-data question leaves the window open.
        Ui.Run(Sub() Assert.True(Main.Visible))
    End Sub
End Class

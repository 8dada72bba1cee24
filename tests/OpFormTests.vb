''' <summary>The edit dialog, opened by MainForm's own handlers and confirmed with OK.</summary>
Public Class OpFormTests
    ''' <summary>
    ''' Ui.Main starts the UI thread and shows the window only on its first call, so every test
    ''' class gets the same default instance and shares its state.
    ''' </summary>
    Private ReadOnly Main As WindowsApplication1.MainForm = Ui.Main()

    ''' <summary>
    ''' The answer is armed before open runs. Ui.Run blocks until the handler returns, and the
    ''' dialog's modal loop is what lets the polling timer find it, fill its single TextBox and
    ''' click OK.
    ''' </summary>
    Private Sub Edit(ByVal caption As String, ByVal text As String, ByVal open As Action)
        Ui.Answer(caption, "OK", Sub(f) Ui.Find(Of TextBox)(f).Single().Text = text)
        Ui.Run(open)
    End Sub

    <Fact>
    Sub RemarksReachTheLabelAndTheChart()
        Ui.Fresh()
        ' The double-click handler is private, so it is called by name with the label as sender.
        Edit("Remarks", "Sample A", Sub() Ui.Handler("RemarksLabel_DoubleClick", Main.RemarksLabel, EventArgs.Empty))
        Ui.Run(Sub()
                   Assert.Equal("Sample A", Main.RemarksLabel.Text)
                   Assert.Equal("Sample A", Main.Chart1.Titles("Remarks").Text)
               End Sub)
    End Sub

    <Fact>
    Sub AScaleLimitReachesTheButtonAndTheChartOnlyWhenNumeric()
        Ui.Fresh()
        ' Automatic Y scaling is turned off first, and it is turned back on at the end, so the
        ' shared window is left as it was.
        Ui.Run(Sub() Main.YautoCheckBox.Checked = False)
        Edit("Y max", "250", Sub() Main.YmaxButton.PerformClick())
        ' A second, non-numeric entry follows. The assertions expect 250 still on the button and
        ' the axis, so such an entry changes neither.
        Edit("Y max", "abc", Sub() Main.YmaxButton.PerformClick())
        Ui.Run(Sub()
                   Assert.Equal("250", Main.YmaxButton.Text)
                   Assert.Equal(250.0, Main.Chart1.ChartAreas("ChartArea1").AxisY.Maximum)
                   Main.YautoCheckBox.Checked = True
               End Sub)
    End Sub

    <Fact>
    Sub EachTimeItOpensTypingReplacesTheText()
        Ui.Fresh()
        ' The first time, OK is clicked, which leaves the focus on it.
        Ui.Answer("X max", "OK", Sub(f) Ui.Find(Of Button)(f).Single().Focus())
        Ui.Run(Sub() Main.XmaxButton.PerformClick())
        Dim ready As Boolean = False
        ' On the second opening the text box must have the focus with its whole text selected.
        ' ready is written on the UI thread and read only after Run returns, once the dialog is
        ' closed.
        Ui.Answer("X max", "OK", Sub(f)
                                     Dim box As TextBox = Ui.Find(Of TextBox)(f).Single()
                                     ready = box.Focused AndAlso box.SelectionLength = box.TextLength
                                 End Sub)
        Ui.Run(Sub() Main.XmaxButton.PerformClick())
        Assert.True(ready)
    End Sub

    <Fact>
    Sub ATitleReachesTheHeaderCellTheMenuAndTheChart()
        Ui.Fresh()
        ' Each Ui.Log adds one reading row below the header row, which is row 0.
        Ui.Log("ST,+00012.50  g")
        Ui.Run(Sub()
                   Main.ToolStripMenuItem12.PerformClick()
                   ' Column 4 is "Data" in the header row, so row 0 selects its title rather than
                   ' a value.
                   Main.DataGridView1.CurrentCell = Main.DataGridView1(4, 0)
               End Sub)
        ' The handler gets EventArgs.Empty rather than cell arguments, so the cell to edit is
        ' chosen through CurrentCell just above.
        Edit("Title", "Net", Sub() Ui.Handler("DataGridView1_CellDoubleClick", Main.DataGridView1, EventArgs.Empty))
        Ui.Run(Sub()
                   Assert.Equal("Net", Main.DataGridView1(4, 0).Value)
                   Assert.Equal("Net", Main.ToolStripMenuItem12.Text)
                   ' The chart title is the new column title with the logged unit in parentheses:
                   ' "Net" and "g" give "Net(g)".
                   Assert.Equal("Net(g)", Main.Chart1.Titles("Data").Text)
               End Sub)
    End Sub

    <Fact>
    Sub AValueReachesTheCellAndTheChart()
        Ui.Fresh()
        Ui.Log("ST,+00012.50  g")
        Ui.Log("ST,+00013.75  g")
        Ui.Run(Sub()
                   Main.ToolStripMenuItem12.PerformClick()
                   ' Row 2 holds the second reading, 13.75. Row 1 holds 12.50.
                   Main.DataGridView1.CurrentCell = Main.DataGridView1(4, 2)
               End Sub)
        Edit("Data", "20", Sub() Ui.Handler("DataGridView1_CellDoubleClick", Main.DataGridView1, EventArgs.Empty))
        Ui.Run(Sub()
                   Assert.Equal("20", Main.DataGridView1(4, 2).Value)
                   ' The first point keeps 12.5 and the second becomes 20, so editing a cell
                   ' re-plots the series.
                   Assert.Equal({12.5, 20.0}, Main.Chart1.Series("Table1").Points.Select(Function(p) p.YValues(0)))
               End Sub)
    End Sub
End Class

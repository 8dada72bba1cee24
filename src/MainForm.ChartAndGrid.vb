' Draws a red line chart from the rows of DataSet1's "Table1" and keeps menu items and check boxes
' in step with the form's setting fields. Row 0 of the table is a caption row written by
' DataGridView_Start, so both plotting loops begin at row 1. A dropped CSV file goes through
' StopCom, ReadCSV, FileOpen, Chart_Axis, Chart_Op and then Chart_Repaint_Axis, which rebuilds the
' series from the menu check states that the two sync methods have just set. Deleting grid rows
' ends with the same repaint. The serial-setting menus act as radio groups that copy the chosen
' item's caption into a field.
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.IO.Ports
Imports System.Globalization
Imports System.Windows.Forms
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing
Imports System.Math

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds series "Table1" from scratch. For XAxis 0, 1 or 2, X is the time elapsed since row
    ''' 1, built from columns 1 and 2. Any other XAxis value reads X as a number from column 0. Y
    ''' always comes from column YAxis.
    ''' </summary>
    Public Sub Chart_Repaint_Axis()
        Dim dataX As Double
        Dim dataY As Double
        With Chart1
            ' Clearing the series drops all earlier points and styling, so line width and marker
            ' are re-read from the menu check states just below.
            .Series.Clear()
            .Series.Add("Table1")
            .Series("Table1").ChartType = DataVisualization.Charting.SeriesChartType.Line
            .Series("Table1").Color = Color.Red
            .Series("Table1").BorderColor = Color.Red
            .Series("Table1").MarkerColor = Color.Transparent
            ' ToolStripMenuItem1 is the thin-line choice that Chart_Op checks when Line = 1;
            ' otherwise the width is 2.
            If ToolStripMenuItem1.Checked = True Then
                Chart1.Series("Table1").BorderWidth = 1
            Else : Chart1.Series("Table1").BorderWidth = 2
            End If
            If ToolStripMenuItem4.Checked = True Then
                .Series("Table1").MarkerStyle = DataVisualization.Charting.MarkerStyle.Circle
                .Series("Table1").MarkerSize = 7
            Else : .Series("Table1").MarkerStyle = DataVisualization.Charting.MarkerStyle.None
            End If

            ' If only the caption row exists, LastRow is 0; if the table is empty, it is -1. In
            ' both cases the loop body never runs.
            LastRow = DataSet1.Tables("Table1").Rows.Count - 1
            '再描画
            For i As Integer = 1 To LastRow
                'Point(X軸の値, Y軸の値)
                Try
                    If XAxis = 0 Then
                        ' Date and time cells are joined with a space and parsed in the current
                        ' culture. Example: row 1 at 10:00:00 and row i at 10:01:30 on the same
                        ' date give 90 seconds here, 1.5 minutes below, or 0.025 hours in the
                        ' XAxis 2 branch. Abs makes rows earlier than row 1 plot at positive X as
                        ' well.
                        Dim BaseTime As DateTime = DateTime.Parse(DataSet1.Tables("Table1").Rows(1).Item(1) & " " & DataSet1.Tables("Table1").Rows(1).Item(2))
                        Dim TimeX As DateTime = DateTime.Parse(DataSet1.Tables("Table1").Rows(i).Item(1) & " " & DataSet1.Tables("Table1").Rows(i).Item(2))
                        Dim Comparison As Double = TimeX.Subtract(BaseTime).TotalSeconds
                        dataX = Abs(Comparison)
                    ElseIf XAxis = 1 Then
                        Dim BaseTime As DateTime = DateTime.Parse(DataSet1.Tables("Table1").Rows(1).Item(1) & " " & DataSet1.Tables("Table1").Rows(1).Item(2))
                        Dim TimeX As DateTime = DateTime.Parse(DataSet1.Tables("Table1").Rows(i).Item(1) & " " & DataSet1.Tables("Table1").Rows(i).Item(2))
                        Dim Comparison As Double = TimeX.Subtract(BaseTime).TotalMinutes
                        dataX = Abs(Comparison)
                    ElseIf XAxis = 2 Then
                        Dim BaseTime As DateTime = DateTime.Parse(DataSet1.Tables("Table1").Rows(1).Item(1) & " " & DataSet1.Tables("Table1").Rows(1).Item(2))
                        Dim TimeX As DateTime = DateTime.Parse(DataSet1.Tables("Table1").Rows(i).Item(1) & " " & DataSet1.Tables("Table1").Rows(i).Item(2))
                        Dim Comparison As Double = TimeX.Subtract(BaseTime).TotalHours
                        dataX = Abs(Comparison)
                    Else : dataX = CDbl(DataSet1.Tables("Table1").Rows(i).Item(0))
                    End If
                Catch ex As Exception
                    ' A cell that fails to parse still adds a point, placed at X = 0; the row is
                    ' not skipped.
                    dataX = 0
                End Try
                Try
                    ' A cell that cannot be read as a string falls to the Catch, giving Y = 0.
                    Dim data As String = DataSet1.Tables("Table1").Rows(i).Item(YAxis)
                    Dim leng As Short = data.Length
                    ' Every comma becomes a period because Val only accepts a period as the
                    ' decimal mark and stops at the first character it cannot use. For example,
                    ' "12,5 V" becomes "12.5 V", which Val reads as 12.5.
                    For y As Integer = 1 To leng
                        If Mid(data, y, 1) = "," Then Mid(data, y, 1) = "."
                    Next y
                    ' Text with no leading number makes Val return 0 without throwing, so such
                    ' cells plot at 0.
                    dataY = Val(data)
                Catch ex As Exception
                    dataY = 0
                End Try
                .Series("Table1").Points.AddXY(dataX, dataY)
                ' In auto mode the X minimum is pinned at 0, while NaN lets the chart choose the
                ' maximum and the interval. The Y axis below leaves all three values to the chart.
                If XautoCheckBox.Checked = True Then
                    .ChartAreas("ChartArea1").AxisX.Minimum = 0
                    .ChartAreas("ChartArea1").AxisX.Maximum = Double.NaN
                    .ChartAreas("ChartArea1").AxisX.Interval = Double.NaN
                Else
                    ' Manual limits come from the button captions that OpForm edits. CDbl throws
                    ' on a non-numeric caption, and nothing in this method catches it, so the
                    ' exception reaches the caller.
                    .ChartAreas("ChartArea1").AxisX.Maximum = CDbl(XmaxButton.Text)
                    .ChartAreas("ChartArea1").AxisX.Minimum = CDbl(XminiButton.Text)
                    .ChartAreas("ChartArea1").AxisX.Interval = Double.NaN
                End If

                If YautoCheckBox.Checked = True Then
                    .ChartAreas("ChartArea1").AxisY.Minimum = Double.NaN
                    .ChartAreas("ChartArea1").AxisY.Maximum = Double.NaN
                    .ChartAreas("ChartArea1").AxisY.Interval = Double.NaN
                Else
                    .ChartAreas("ChartArea1").AxisY.Maximum = CDbl(YmaxButton.Text)
                    .ChartAreas("ChartArea1").AxisY.Minimum = CDbl(YminiButton.Text)
                    .ChartAreas("ChartArea1").AxisY.Interval = Double.NaN
                End If
            Next
            ' Shows the Y value of the last plotted row. If no row was plotted, dataY keeps its
            ' default of 0.
            Chart1.Titles("FValue").Text = dataY
        End With

    End Sub
    ''' <summary>
    ''' Copies the fields xauto, YAutoFlag, XAxis and YAxis onto the check boxes and menu items, and
    ''' sets the X axis title. XAxis values outside 0–3 and YAxis values outside 3–5 leave the menus
    ''' unchanged. YAxis is also the column index that the repaint reads Y from.
    ''' </summary>
    Private Sub Chart_Axis()
        With Chart1
            If xauto = 1 Then
                XautoCheckBox.Checked = True
            Else
                XautoCheckBox.Checked = False
            End If
            If YAutoFlag = 1 Then
                YautoCheckBox.Checked = True
            Else
                YautoCheckBox.Checked = False
            End If
            If XAxis = 0 Then
                ToolStripMenuItem7.Checked = True
                ToolStripMenuItem8.Checked = False
                ToolStripMenuItem9.Checked = False
                ToolStripMenuItem10.Checked = False
                .ChartAreas("ChartArea1").AxisX.Title = "Time(sec)"
            ElseIf XAxis = 1 Then
                ToolStripMenuItem7.Checked = False
                ToolStripMenuItem8.Checked = True
                ToolStripMenuItem9.Checked = False
                ToolStripMenuItem10.Checked = False
                .ChartAreas("ChartArea1").AxisX.Title = "Time(min)"
            ElseIf XAxis = 2 Then
                ToolStripMenuItem7.Checked = False
                ToolStripMenuItem8.Checked = False
                ToolStripMenuItem9.Checked = True
                ToolStripMenuItem10.Checked = False
                .ChartAreas("ChartArea1").AxisX.Title = "Time(hour)"
            ElseIf XAxis = 3 Then
                ToolStripMenuItem7.Checked = False
                ToolStripMenuItem8.Checked = False
                ToolStripMenuItem9.Checked = False
                ToolStripMenuItem10.Checked = True
                .ChartAreas("ChartArea1").AxisX.Title = "Time(Number)"
            End If
            If YAxis = 3 Then
                ToolStripMenuItem11.Checked = True
                ToolStripMenuItem12.Checked = False
                ToolStripMenuItem13.Checked = False
            ElseIf YAxis = 4 Then
                ToolStripMenuItem11.Checked = False
                ToolStripMenuItem12.Checked = True
                ToolStripMenuItem13.Checked = False
            ElseIf YAxis = 5 Then
                ToolStripMenuItem11.Checked = False
                ToolStripMenuItem12.Checked = False
                ToolStripMenuItem13.Checked = True
            End If
        End With
    End Sub
    ''' <summary>
    ''' Copies the fields Line, Marker, DecimalPoint and AutoS onto paired menu items. It also
    ''' styles the existing series, so series "Table1" must already exist, which FileOpen ensures
    ''' before this runs. Note that AutoS = 0 checks CheckBox7.
    ''' </summary>
    Private Sub Chart_Op()

        With Chart1
            If Line = 1 Then
                ToolStripMenuItem1.Checked = True
                ToolStripMenuItem2.Checked = False
                .Series("Table1").BorderWidth = 1
            Else
                ToolStripMenuItem1.Checked = False
                ToolStripMenuItem2.Checked = True
                .Series("Table1").BorderWidth = 2    'ラインの太さ
            End If
            If Marker = 1 Then
                ToolStripMenuItem3.Checked = False
                ToolStripMenuItem4.Checked = True
                .Series("Table1").MarkerStyle = DataVisualization.Charting.MarkerStyle.Circle
            Else
                ToolStripMenuItem3.Checked = True
                ToolStripMenuItem4.Checked = False
                .Series("Table1").MarkerStyle = DataVisualization.Charting.MarkerStyle.None
            End If
            If DecimalPoint = 0 Then
                ToolStripMenuItem5.Checked = True
                ToolStripMenuItem6.Checked = False
            Else
                ToolStripMenuItem5.Checked = False
                ToolStripMenuItem6.Checked = True
            End If
            If AutoS = 0 Then
                CheckBox7.Checked = True
            Else
                CheckBox7.Checked = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' First plot after a file load. Unlike Chart_Repaint_Axis, X is read directly from column
    ''' XAxis with CDbl, and any cell CDbl rejects becomes 0. Line width is not set here, so
    ''' Chart_Op applies it afterwards.
    ''' </summary>
    Private Sub FileOpen()
        Dim dataX As Double
        Dim dataY As Double
        With Chart1
            .Series.Clear()
            .Series.Add("Table1")
            .Series("Table1").ChartType = DataVisualization.Charting.SeriesChartType.Line
            .Series("Table1").Color = Color.Red
            .Series("Table1").BorderColor = Color.Red
            .Series("Table1").MarkerColor = Color.Transparent
            If ToolStripMenuItem4.Checked = True Then
                .Series("Table1").MarkerStyle = DataVisualization.Charting.MarkerStyle.Circle
                .Series("Table1").MarkerSize = 7
            Else : .Series("Table1").MarkerStyle = DataVisualization.Charting.MarkerStyle.None
            End If

            LastRow = DataSet1.Tables("Table1").Rows.Count - 1
            '再描画
            For i = 1 To LastRow
                'Point(X軸の値, Y軸の値)
                Try
                    dataX = CDbl(DataSet1.Tables("Table1").Rows(i).Item(XAxis))
                Catch ex As Exception
                    dataX = 0
                End Try
                Try
                    Dim data As String = DataSet1.Tables("Table1").Rows(i).Item(YAxis)
                    ' Only the first nine characters are scanned; Mid past the end returns an
                    ' empty string, so short values are fine. In "1234567,89" the comma at
                    ' position 8 is replaced, but in "123456789,5" the comma at position 10 stays,
                    ' and Val returns 123456789.
                    For y = 1 To 9
                        If Mid(data, y, 1) = "," Then Mid(data, y, 1) = "."
                    Next
                    dataY = Val(data)
                Catch ex As Exception
                    dataY = 0
                End Try
                .Series("Table1").Points.AddXY(dataX, dataY)
            Next
        End With
        ' Set from the file dialog; the drag-and-drop handler overwrites both captions afterwards
        ' with the dropped file's name.
        Chart1.Titles("Name").Text = IO.Path.GetFileName(OpenFileDialog1.FileName)
        ToolStripTextBox5.Text = Path.GetFileName(OpenFileDialog1.FileName)
    End Sub
    ''' <summary>
    ''' Empties the table and adds a caption row, holding each column's own name, as row 0. This is
    ''' why both plotting loops start at row 1.
    ''' </summary>
    Private Sub DataGridView_Start()
        Dim dtrow As DataRow
        DataSet1.Tables("Table1").Clear()
        dtrow = DataSet1.Tables("Table1").NewRow
        dtrow("No.") = "No."
        dtrow("Date") = "Date"
        dtrow("Time") = "Time"
        dtrow("Header") = "Header"
        dtrow("Data") = "Data"
        dtrow("Unit") = "Unit"
        dtrow("Data2") = "Data2"
        dtrow("Data3") = "Data3"
        dtrow("Data4") = "Data4"
        dtrow("Data5") = "Data5"
        dtrow("Data6") = "Data6"
        dtrow("Data7") = "Data7"
        dtrow("Data8") = "Data8"
        DataSet1.Tables("Table1").Rows.Add(dtrow)

        '-----セルの中身に合わせて列幅を自動で調整
        DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCellsExceptHeader
        ' This relies on the grid already showing the new caption row as row 0. Freezing it keeps
        ' the captions visible while scrolling.
        DataGridView1.Rows(0).DefaultCellStyle.BackColor = Color.Gainsboro
        DataGridView1.Rows(0).Frozen = True

        '////////////////セルの選択をなしに
        DataGridView1.CurrentCell = Nothing
    End Sub
    ''' <summary>
    ''' Fixed widths for the first six columns, so the grid must have at least six columns when this
    ''' runs.
    ''' </summary>
    Private Sub DataGridView_Width_Set()
        DataGridView1.Columns(0).Width = 35
        DataGridView1.Columns(1).Width = 40
        DataGridView1.Columns(2).Width = 40
        DataGridView1.Columns(3).Width = 55
        DataGridView1.Columns(4).Width = 40
        DataGridView1.Columns(5).Width = 40
    End Sub

    ''' <summary>
    ''' The same OpForm instance serves all five editors here. Its caption names the value being
    ''' edited, and ShowDialog(Me) blocks until the dialog closes.
    ''' </summary>
    Private Sub RemarksLabel_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles RemarksLabel.DoubleClick
        OpForm.Text = "Remarks"
        OpForm.TextBox1.Text = RemarksLabel.Text
        OpForm.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' The button caption is both what the dialog shows and what Chart_Repaint_Axis later reads as
    ''' the manual X minimum.
    ''' </summary>
    Private Sub XminiButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles XminiButton.Click
        OpForm.Text = "X mini"
        OpForm.TextBox1.Text = XminiButton.Text
        OpForm.ShowDialog(Me)
    End Sub

    Private Sub XmaxButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles XmaxButton.Click
        OpForm.Text = "X max"
        OpForm.TextBox1.Text = XmaxButton.Text
        OpForm.ShowDialog(Me)
    End Sub

    Private Sub YminiButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles YminiButton.Click
        OpForm.Text = "Y mini"
        OpForm.TextBox1.Text = YminiButton.Text
        OpForm.ShowDialog(Me)
    End Sub


    Private Sub YmaxButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles YmaxButton.Click
        OpForm.Text = "Y max"
        OpForm.TextBox1.Text = YmaxButton.Text
        OpForm.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Only file drops get the Copy effect; anything else gets None, so DragDrop does not fire for
    ''' it.
    ''' </summary>
    Private Sub Chart1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Chart1.DragEnter
        'ドラッグされたデータ種類がファイルの場合はドロップ可にする
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Loads the first dropped file and redraws. The order matters: Chart_Axis and Chart_Op set the
    ''' menu checks that Chart_Repaint_Axis reads, and the repaint replaces FileOpen's numeric X
    ''' with time-based X when XAxis is 0–2.
    ''' </summary>
    Private Sub Chart1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Chart1.DragDrop
        Dim splitpath As String

        Dim filename As Object = e.Data.GetData(DataFormats.FileDrop)   'ファイル名を取得

        ' The FileDrop data is used late-bound as an array; only its first path is used, and any
        ' other dropped files are ignored.
        splitpath = IO.Path.GetFileName(filename(0))

        Me.StopCom()
        Me.DataSet1.Tables("Table1").Clear()
        Me.ReadCSV(Me.DataTable1, True, e.Data.GetData(DataFormats.FileDrop)(0), ",", False)
        Call FileOpen()
        Me.Chart1.Titles("Name").Text = splitpath
        Me.ToolStripTextBox5.Text = splitpath
        Call Chart_Axis()
        Call Chart_Op()
        Call Chart_Repaint_Axis()
        If ToolStripMenuItem11.Checked = True Then
            Chart1.Titles("Data").Text = ToolStripMenuItem11.Text
        ElseIf ToolStripMenuItem12.Checked = True Then
            ' Appends row 1's column-5 value in parentheses. If that value cannot be read, for
            ' instance when the table has fewer than two rows, the title falls back to the plain
            ' menu text.
            Try : Chart1.Titles("Data").Text = ToolStripMenuItem12.Text & "(" & DataSet1.Tables("Table1").Rows(1).Item(5) & ")"
            Catch ex As Exception : Chart1.Titles("Data").Text = ToolStripMenuItem12.Text
            End Try

        ElseIf ToolStripMenuItem13.Checked = True Then
            Chart1.Titles("Data").Text = ToolStripMenuItem13.Text

        End If
        '-----Graphの追加-----
        Chart1.Titles("Final").Visible = True
        Chart1.Titles("FValue").Visible = True
        DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCellsExceptHeader
    End Sub
    ''' <summary>
    ''' On Delete with a selected row, asks for confirmation and removes the selected rows from the
    ''' table, then redraws. Any exception is swallowed, including one from the repaint's CDbl of a
    ''' button caption.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        Dim Line1 As Integer
        Dim Line2 As Integer
        Dim Lineadd As Integer
        Dim count As Short
        Try
            If (DataGridView1.CurrentRow.Selected = True) AndAlso (e.KeyData = System.Windows.Forms.Keys.Delete) Then
                Dim key As System.Windows.Forms.DialogResult
                key = MessageBox.Show("   Delete Data ?", "delete", System.Windows.Forms.MessageBoxButtons.OKCancel, System.Windows.Forms.MessageBoxIcon.Question)
                If key = System.Windows.Forms.DialogResult.OK Then
                    '---選択された行を数える
                    Lineadd = DataGridView1.SelectedRows.Count
                    ' With nothing selected, Line1 and Line2 both stay 0 and Lineadd is 0, so the
                    ' removal loop below runs zero times.
                    If Lineadd <> 0 Then
                        Line1 = DataGridView1.SelectedRows(0).Index
                        Line2 = DataGridView1.SelectedRows(Lineadd - 1).Index
                    End If

                    ' SelectedRows can list rows in either order, so removal starts at the smaller
                    ' index. Each RemoveAt shifts later rows up; for example, with rows 3, 4 and 5
                    ' selected, RemoveAt(3) three times removes exactly those rows. This holds
                    ' only for a contiguous selection whose grid indexes match the table's row
                    ' indexes.
                    If Line1 >= Line2 Then
                        For count = 1 To Lineadd
                            DataSet1.Tables("Table1").Rows.RemoveAt(Line2)
                        Next
                    ElseIf Line1 < Line2 Then
                        For count = 1 To Lineadd
                            DataSet1.Tables("Table1").Rows.RemoveAt(Line1)
                        Next
                    End If
                Else : Exit Sub
                End If
                ' Chart_Op runs after the repaint, so line width and marker are reapplied from the
                ' Line and Marker fields.
                Me.DataGridView1.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
                Call Chart_Repaint_Axis()
                Call Chart_Op()
            End If
        Catch ex As Exception
            '何もしない
        End Try
    End Sub
    ''' <summary>
    ''' Numeric test that uses NumberStyles.Any with the current culture, since a Nothing provider
    ''' is passed. It therefore accepts signs, thousands separators, currency symbols, exponents and
    ''' parentheses.
    ''' </summary>
    Public NotInheritable Class Validation
        Public Sub New()
        End Sub
        Public Shared Function IsNumeric(ByVal stTarget As String) As Boolean
            Dim numberTarget As Double
            Const style As NumberStyles = NumberStyles.Any

            Return Double.TryParse(stTarget, style, Nothing, numberTarget)
        End Function
        ''' <summary>
        ''' Calls ToString on the argument, so passing Nothing throws instead of returning False.
        ''' </summary>
        Public Shared Function IsNumeric(ByVal oTarget As Object) As Boolean
            Return IsNumeric(oTarget.ToString())
        End Function
    End Class


    ''' <summary>
    ''' Makes the eight baud-rate items behave as a radio group: only the clicked item stays
    ''' checked, and its caption text is stored in BaudRateB. The four handlers below follow the
    ''' same pattern.
    ''' </summary>
    Private Sub BaudRateBToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BaudRateToolStripMenuItem600.Click, BaudRateToolStripMenuItem1200.Click, BaudRateToolStripMenuItem2400.Click, BaudRateToolStripMenuItem4800.Click, BaudRateToolStripMenuItem9600.Click, BaudRateToolStripMenuItem14400.Click, BaudRateToolStripMenuItem19200.Click, BaudRateToolStripMenuItem28800.Click
        Dim ItemColl As ToolStripMenuItem() = {BaudRateToolStripMenuItem600, BaudRateToolStripMenuItem1200, BaudRateToolStripMenuItem2400, BaudRateToolStripMenuItem4800, BaudRateToolStripMenuItem9600, BaudRateToolStripMenuItem14400, BaudRateToolStripMenuItem19200, BaudRateToolStripMenuItem28800}

        For Each currentItem As ToolStripMenuItem In ItemColl
            If (currentItem Is sender) Then
                currentItem.CheckState = CheckState.Checked
                BaudRateB = currentItem.Text
            Else
                currentItem.CheckState = CheckState.Unchecked
            End If
        Next

    End Sub

    ''' <summary>
    ''' Stores the clicked parity item's caption in ParityP and unchecks the other two.
    ''' </summary>
    Private Sub ParityPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParityToolStripMenuItemNone.Click, ParityToolStripMenuItemOdd.Click, ParityToolStripMenuItemEven.Click
        Dim ItemColl As ToolStripMenuItem() = {ParityToolStripMenuItemNone, ParityToolStripMenuItemOdd, ParityToolStripMenuItemEven}

        For Each currentItem As ToolStripMenuItem In ItemColl
            If (currentItem Is sender) Then
                currentItem.CheckState = CheckState.Checked
                ParityP = currentItem.Text
            Else
                currentItem.CheckState = CheckState.Unchecked
            End If
        Next

    End Sub

    ''' <summary>
    ''' Stores the clicked data-length caption in LengthL; only two choices exist.
    ''' </summary>
    Private Sub LengthLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LengthToolStripMenuItem7.Click, LengthToolStripMenuItem8.Click
        Dim ItemColl As ToolStripMenuItem() = {LengthToolStripMenuItem7, LengthToolStripMenuItem8}

        For Each currentItem As ToolStripMenuItem In ItemColl
            If (currentItem Is sender) Then
                currentItem.CheckState = CheckState.Checked
                LengthL = currentItem.Text
            Else
                currentItem.CheckState = CheckState.Unchecked
            End If
        Next

    End Sub

    ''' <summary>
    ''' Stores the clicked stop-bit caption in StopBitS and unchecks the other two.
    ''' </summary>
    Private Sub StopBitSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopBitToolStripMenuItem1.Click, StopBitToolStripMenuItem15.Click, StopBitToolStripMenuItem2.Click
        Dim ItemColl As ToolStripMenuItem() = {StopBitToolStripMenuItem1, StopBitToolStripMenuItem15, StopBitToolStripMenuItem2}

        For Each currentItem As ToolStripMenuItem In ItemColl
            If (currentItem Is sender) Then
                currentItem.CheckState = CheckState.Checked
                StopBitS = currentItem.Text
            Else
                currentItem.CheckState = CheckState.Unchecked
            End If
        Next

    End Sub

    ''' <summary>
    ''' Stores the clicked terminator caption in TerminatorT; exactly one of the two items ends up
    ''' checked.
    ''' </summary>
    Private Sub TerminatorTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TerminatorToolStripMenuItemCRLF.Click, TerminatorToolStripMenuItemCR.Click
        Dim ItemColl As ToolStripMenuItem() = {TerminatorToolStripMenuItemCRLF, TerminatorToolStripMenuItemCR}

        For Each currentItem As ToolStripMenuItem In ItemColl
            If (currentItem Is sender) Then
                currentItem.CheckState = CheckState.Checked
                TerminatorT = currentItem.Text
            Else
                currentItem.CheckState = CheckState.Unchecked
            End If
        Next
    End Sub


End Class

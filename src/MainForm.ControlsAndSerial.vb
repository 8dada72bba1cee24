' Runs the chart menus, the data grid editing, the numeric entry boxes and the serial link to the
' scale for the main form. RsOpen resets the receive state, applies the menu port settings, opens
' the port and starts Timer3. StopCom stops the timers, closes the port and restores the controls.
' DataReceived runs on the port's own thread. It splits incoming text at each CR and hands each
' complete reading over in RecvDat, using Recv_Flag as a one-slot handshake with the consumer.
' ErrorReceived and StartTimer set ErrorToCR so that the next reading is discarded. The chart menu
' handlers only store an axis code and retitle the chart, then call Chart_Repaint_Axis when Table1
' already holds rows.
Imports System.Windows.Forms
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'Statusの保存

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click ' Time選択(sec)
        ' The four time items act as a radio group: each handler stores its own code in XAxis (0
        ' sec, 1 min, 2 hour, 3 Number), checks only its own item and retitles the X axis. With an
        ' empty Table1 it changes only the flag, the checks and the title.
        XAxis = 0
        ToolStripMenuItem7.Checked = True
        ToolStripMenuItem8.Checked = False
        ToolStripMenuItem9.Checked = False
        ToolStripMenuItem10.Checked = False
        Chart1.ChartAreas("ChartArea1").AxisX.Title = "Time(sec)"
        If DataSet1.Tables("Table1").Rows.Count <> 0 Then
            Chart_Repaint_Axis()
        End If
    End Sub

    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click 'Time選択(min)
        ' Same pattern as the seconds item, with code 1.
        XAxis = 1
        ToolStripMenuItem7.Checked = False
        ToolStripMenuItem8.Checked = True
        ToolStripMenuItem9.Checked = False
        ToolStripMenuItem10.Checked = False
        Chart1.ChartAreas("ChartArea1").AxisX.Title = "Time(min)"
        If DataSet1.Tables("Table1").Rows.Count <> 0 Then
            Chart_Repaint_Axis()
        End If
    End Sub

    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click  'Time選択(hour)
        ' Same pattern, with code 2.
        XAxis = 2
        ToolStripMenuItem7.Checked = False
        ToolStripMenuItem8.Checked = False
        ToolStripMenuItem9.Checked = True
        ToolStripMenuItem10.Checked = False
        Chart1.ChartAreas("ChartArea1").AxisX.Title = "Time(hour)"
        If DataSet1.Tables("Table1").Rows.Count <> 0 Then
            Chart_Repaint_Axis()
        End If
    End Sub

    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click ' Time選択（Number)
        ' Same pattern, with code 3.
        XAxis = 3
        ToolStripMenuItem7.Checked = False
        ToolStripMenuItem8.Checked = False
        ToolStripMenuItem9.Checked = False
        ToolStripMenuItem10.Checked = True
        Chart1.ChartAreas("ChartArea1").AxisX.Title = "Time(Number)"
        If DataSet1.Tables("Table1").Rows.Count <> 0 Then
            Chart_Repaint_Axis()
        End If
    End Sub

    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click 'Y軸(Buff)
        ' The three Y items use codes 3, 4 and 5 in YAxis. The chart's "Data" title is set after
        ' the redraw.
        YAxis = 3
        ToolStripMenuItem11.Checked = True
        ToolStripMenuItem12.Checked = False
        ToolStripMenuItem13.Checked = False
        If DataSet1.Tables("Table1").Rows.Count <> 0 Then
            Chart_Repaint_Axis()
        End If
        Chart1.Titles("Data").Text = ToolStripMenuItem11.Text
    End Sub

    Private Sub ToolStripMenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem12.Click 'Y軸(FT)
        YAxis = 4
        ToolStripMenuItem12.Checked = True
        ToolStripMenuItem11.Checked = False
        ToolStripMenuItem13.Checked = False
        If DataSet1.Tables("Table1").Rows.Count <> 0 Then
            Chart_Repaint_Axis()
        End If
        ' ToolStripMenuItem12 was checked and ToolStripMenuItem11 unchecked just above, so the FT
        ' branch is the one taken here.
        If ToolStripMenuItem11.Checked = True Then
            Chart1.Titles("Data").Text = ToolStripMenuItem11.Text
        ElseIf ToolStripMenuItem12.Checked = True Then
            Try
                ' The unit shown in brackets is read from Table1 row 1, column 5, which is the
                ' second row. With fewer than two rows the index throws, and the title falls back
                ' to the plain item text.
                Chart1.Titles("Data").Text = ToolStripMenuItem12.Text & "(" & DataSet1.Tables("Table1").Rows(1)(5) & ")"
            Catch ex As Exception
                Chart1.Titles("Data").Text = ToolStripMenuItem12.Text
            End Try
        ElseIf ToolStripMenuItem13.Checked = True Then
            Chart1.Titles("Data").Text = ToolStripMenuItem13.Text
        End If
    End Sub

    Private Sub ToolStripMenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem13.Click 'Y軸(mVolt)
        YAxis = 5
        ToolStripMenuItem13.Checked = True
        ToolStripMenuItem11.Checked = False
        ToolStripMenuItem12.Checked = False
        If DataSet1.Tables("Table1").Rows.Count <> 0 Then
            Chart_Repaint_Axis()
        End If
        Chart1.Titles("Data").Text = ToolStripMenuItem13.Text
    End Sub

    Private Sub FileNameToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileNameToolStripMenuItem11.Click 'ファイル名設定
        ' This only reveals the box; the name is committed when Enter is pressed in it.
        ToolStripTextBox5.Visible = True
    End Sub

    Private Sub ToolStripTextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox5.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            ' On Enter the text becomes both StatisticsData.FileName and the "Name" chart title.
            ' The box is then hidden and focus moves to ReceivedDataLabel, so further keys no
            ' longer reach the hidden box.
            StatisticsData.FileName = ToolStripTextBox5.Text
            Chart1.Titles("Name").Text = ToolStripTextBox5.Text
            e.Handled = True
            ToolStripTextBox5.Visible = False
            ReceivedDataLabel.Focus()
        End If
    End Sub

    ' Under Mono, Enter in this drop-down text box raises KeyUp only (no KeyDown, no KeyPress).
    Private Sub ToolStripTextBox5_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ToolStripTextBox5.KeyUp
        ' Replays Enter through the KeyPress handler with a built KeyPressEventArgs. If both
        ' events do arrive, the second call only writes the same text again.
        If e.KeyCode = Keys.Enter Then ToolStripTextBox5_KeyPress(sender, New KeyPressEventArgs(ChrW(Keys.Enter)))
    End Sub

    Private Sub YautoCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YautoCheckBox.CheckedChanged 'Y軸自動
        ' Setting NaN on Minimum, Maximum and Interval hands the Y scale back to the chart's
        ' automatic scaling. The silver colour marks the range buttons as inactive, and YAutoFlag
        ' mirrors the checkbox as 1 or 0.
        If YautoCheckBox.Checked = True Then
            YmaxButton.BackColor = Color.Silver
            YminiButton.BackColor = Color.Silver
            Chart1.ChartAreas("ChartArea1").AxisY.Minimum = Double.NaN
            Chart1.ChartAreas("ChartArea1").AxisY.Maximum = Double.NaN
            Chart1.ChartAreas("ChartArea1").AxisY.Interval = Double.NaN
            YAutoFlag = 1
        Else
            YmaxButton.BackColor = Color.White
            YminiButton.BackColor = Color.White
            ' In manual mode the button captions are the bounds. They are converted implicitly to
            ' Double, so they must hold numbers; for example, "150" and "0" give a 0 to 150 axis.
            Chart1.ChartAreas("ChartArea1").AxisY.Maximum = YmaxButton.Text
            Chart1.ChartAreas("ChartArea1").AxisY.Minimum = YminiButton.Text
            Chart1.ChartAreas("ChartArea1").AxisY.Interval = Double.NaN
            YAutoFlag = 0
        End If
    End Sub

    Private Sub XautoCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XautoCheckBox.CheckedChanged 'X軸自動
        If XautoCheckBox.Checked = True Then
            XmaxButton.BackColor = Color.Silver
            XminiButton.BackColor = Color.Silver
            ' Unlike Y, the automatic X axis keeps Minimum fixed at 0, so the trace always starts
            ' at the origin; only Maximum and Interval are left to the chart.
            Chart1.ChartAreas("ChartArea1").AxisX.Minimum = 0
            Chart1.ChartAreas("ChartArea1").AxisX.Maximum = Double.NaN
            Chart1.ChartAreas("ChartArea1").AxisX.Interval = Double.NaN
            xauto = 1
        Else
            XmaxButton.BackColor = Color.White
            XminiButton.BackColor = Color.White
            ' The manual X range comes from the two button captions, which need numeric text, just
            ' as for Y.
            Chart1.ChartAreas("ChartArea1").AxisX.Maximum = XmaxButton.Text
            Chart1.ChartAreas("ChartArea1").AxisX.Minimum = XminiButton.Text
            Chart1.ChartAreas("ChartArea1").AxisX.Interval = Double.NaN
            xauto = 0
        End If
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView1.CellClick 'DataGridView選択
        ' Under Mono, a click after a dialog has closed gives the grid no keyboard focus.
        DataGridView1.Focus()
        ' A click in column 0 of any row but the first switches to whole-row selection. Clicking
        ' row 0, column 0 leaves the mode unchanged. Every other column switches back to
        ' single-cell selection.
        If DataGridView1.CurrentCell.ColumnIndex = 0 Then
            If DataGridView1.CurrentCell.RowIndex = 0 Then
            Else
                DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
                DataGridView1.CurrentRow.Selected() = True
            End If
        Else
            DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
            DataGridView1.CurrentRow.Selected() = True
        End If
    End Sub

    ''' <summary>
    ''' Double-click edits run through OpForm. Row 0 cells in columns 3, 4 and 5 open it as "Title";
    ''' any other current cell in columns 3 to 12 opens it as "Data". After the dialog, the "Data"
    ''' chart title is rebuilt from whichever Y item is checked. The whole body sits in an empty
    ''' Try/Catch, so an error such as a missing current cell ends the handler silently.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView1.CellDoubleClick 'DataGridView編集
        Dim i As Integer
        Try
            ' These tests ask whether fixed cells in row 0 are selected, rather than looking at
            ' the clicked cell. In CellSelect mode the clicked cell is the selected one.
            If DataGridView1.Item(3, 0).Selected = True Then
                OpForm.Text = "Title"
                OpForm.TextBox1.Text = DataGridView1.Item(3, 0).Value()
                OpForm.ShowDialog(Me)
                If ToolStripMenuItem11.Checked = True Then
                    Chart1.Titles("Data").Text = ToolStripMenuItem11.Text
                ElseIf ToolStripMenuItem12.Checked = True Then
                    Try
                        Chart1.Titles("Data").Text = ToolStripMenuItem12.Text & "(" & DataSet1.Tables("Table1").Rows(1)(5) & ")"
                    Catch ex As Exception
                        Chart1.Titles("Data").Text = ToolStripMenuItem12.Text
                    End Try
                ElseIf ToolStripMenuItem13.Checked = True Then
                    Chart1.Titles("Data").Text = ToolStripMenuItem13.Text
                End If
            ElseIf DataGridView1.Item(4, 0).Selected = True Then
                OpForm.Text = "Title"
                OpForm.TextBox1.Text = DataGridView1.Item(4, 0).Value()
                OpForm.ShowDialog(Me)
                If ToolStripMenuItem11.Checked = True Then
                    Chart1.Titles("Data").Text = ToolStripMenuItem11.Text
                ElseIf ToolStripMenuItem12.Checked = True Then
                    Try
                        Chart1.Titles("Data").Text = ToolStripMenuItem12.Text & "(" & DataSet1.Tables("Table1").Rows(1)(5) & ")"
                    Catch ex As Exception
                        Chart1.Titles("Data").Text = ToolStripMenuItem12.Text
                    End Try
                ElseIf ToolStripMenuItem13.Checked = True Then
                    Chart1.Titles("Data").Text = ToolStripMenuItem13.Text
                End If
            ElseIf DataGridView1.Item(5, 0).Selected = True Then
                OpForm.Text = "Title"
                OpForm.TextBox1.Text = DataGridView1.Item(5, 0).Value()
                OpForm.ShowDialog(Me)
                If ToolStripMenuItem11.Checked = True Then
                    Chart1.Titles("Data").Text = ToolStripMenuItem11.Text
                ElseIf ToolStripMenuItem12.Checked = True Then
                    Try
                        Chart1.Titles("Data").Text = ToolStripMenuItem12.Text & "(" & DataSet1.Tables("Table1").Rows(1)(5) & ")"
                    Catch ex As Exception
                        Chart1.Titles("Data").Text = ToolStripMenuItem12.Text
                    End Try
                ElseIf ToolStripMenuItem13.Checked = True Then
                    Chart1.Titles("Data").Text = ToolStripMenuItem13.Text
                End If
            Else
                ' ColumnIndex does not change during the loop, so at most one pass opens the
                ' dialog. Columns 0 to 2 and any beyond 12 open nothing.
                For i = 3 To 12
                    If DataGridView1.CurrentCell.ColumnIndex = i Then
                        OpForm.Text = "Data"
                        OpForm.TextBox1.Text = DataGridView1.CurrentCell.Value
                        OpForm.ShowDialog(Me)
                        ' The RowCount test keeps Item(5, 1) in range. The title is only rebuilt
                        ' when that cell is selected, which matches the row 1, column 5 cell the
                        ' FT title reads from Table1.
                        If DataGridView1.RowCount > 1 AndAlso DataGridView1.Item(5, 1).Selected = True Then
                            If ToolStripMenuItem11.Checked = True Then
                                Chart1.Titles("Data").Text = ToolStripMenuItem11.Text
                            ElseIf ToolStripMenuItem12.Checked = True Then
                                Try
                                    Chart1.Titles("Data").Text = ToolStripMenuItem12.Text & "(" & DataSet1.Tables("Table1").Rows(1)(5) & ")"
                                Catch ex As Exception
                                    Chart1.Titles("Data").Text = ToolStripMenuItem12.Text
                                End Try
                            ElseIf ToolStripMenuItem13.Checked = True Then
                                Chart1.Titles("Data").Text = ToolStripMenuItem13.Text
                            End If
                        End If
                        ' OpForm_F is read as a request flag: when it is 1 after the dialog, the
                        ' chart is redrawn and the flag is reset to 0. The next edit therefore
                        ' redraws only if the flag is raised again.
                        If StatisticsData.OpForm_F = 1 Then
                            Chart_Repaint_Axis()
                            StatisticsData.OpForm_F = 0
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RepeatTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RepeatTextBox.KeyPress
        Dim CheckNum As Integer
        Dim i As Double
        Dim RepeatL As Short
        Dim RepeatN As String

        ' Digits and Backspace pass, and so do comma and period. Every other key, Enter included,
        ' is marked Handled so it is not typed. The Enter block below still runs, because it tests
        ' KeyChar and not Handled.
        If (e.KeyChar >= "0"c AndAlso "9"c >= e.KeyChar OrElse e.KeyChar = ChrW(Keys.Back)) Then
            CheckNum = 0
        Else
            CheckNum = 1
        End If

        If (((CheckNum = 1) And Not (e.KeyChar = ","c)) And Not (e.KeyChar = "."c)) Then
            e.Handled = True
        End If

        If (e.KeyChar = ChrW(Keys.Enter)) Then
            RepeatN = RepeatTextBox.Text
            RepeatL = RepeatTextBox.Text.Length
            ' Commas become periods so that both decimal marks are accepted by Val, which reads
            ' only a period. For example, "2,5" becomes "2.5" and Val gives 2.5.
            For i = 1 To RepeatL
                If Mid(RepeatN, i, 1) = "," Then
                    Mid(RepeatN, i, 1) = "."
                End If
            Next
            ' A value that fails either check is discarded and the box is refilled from RepeatT,
            ' the last accepted value. A negative value cannot be typed, since '-' is blocked
            ' above, but it can still arrive by pasting.
            If Validation.IsNumeric(RepeatN) Then
                If Val(RepeatN) >= 0 Then
                    RepeatTextBox.Text = RepeatN
                    RepeatT = RepeatN
                Else
                    RepeatTextBox.Text = RepeatT
                End If
            Else
                RepeatTextBox.Text = RepeatT
            End If
        End If
    End Sub

    Private Sub AutostopTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AutostopTextBox.KeyPress
        Dim CheckNum As Integer
        Dim i As Double
        Dim AutoL As Short
        Dim AutoN As String

        ' Same filter and Enter handling as RepeatTextBox, but committing to AutoT.
        If (e.KeyChar >= "0"c AndAlso "9"c >= e.KeyChar OrElse e.KeyChar = ChrW(Keys.Back)) Then
            CheckNum = 0
        Else
            CheckNum = 1
        End If

        If (((CheckNum = 1) And Not (e.KeyChar = ","c)) And Not (e.KeyChar = "."c)) Then
            e.Handled = True
        End If

        If (e.KeyChar = ChrW(Keys.Enter)) Then
            AutoN = AutostopTextBox.Text
            AutoL = AutostopTextBox.Text.Length
            For i = 1 To AutoL
                If Mid(AutoN, i, 1) = "," Then
                    Mid(AutoN, i, 1) = "."
                End If
            Next
            ' On rejection the box shows AutoT again, so AutoT always holds the last value that
            ' passed.
            If Validation.IsNumeric(AutoN) Then
                If Val(AutoN) >= 0 Then
                    AutostopTextBox.Text = AutoN
                    AutoT = AutoN
                Else
                    AutostopTextBox.Text = AutoT
                End If
            Else
                AutostopTextBox.Text = AutoT
            End If
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Checking the box does nothing here. Unchecking stops Timer1, re-enables the file and
        ' RS232C menus and ComboBox1, zeroes stoptime and clears the form field Read_text, not the
        ' local of the same name in DataReceived.
        If CheckBox1.Checked = True Then
        ElseIf CheckBox1.Checked = False Then
            Timer1.Stop()
            FileFToolStripMenuItem.Enabled = True
            RS232CRToolStripMenuItem.Enabled = True
            stoptime = 0
            Read_text = ""
            ComboBox1.Enabled = True
        End If
    End Sub

    Private Sub DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived

        '================================================================
        'Receive Data from SerialPort
        '  RecvDat (to Recv_Flag)
        '================================================================
        Dim DataPoint As Short
        ' This thread's own text: the UI thread clears the field Read_text when logging stops.
        Dim Read_text As String
        ' Only Chars events are read; Eof notifications are ignored.
        If e.EventType = System.IO.Ports.SerialData.Chars Then
            If SerialPort1.BytesToRead > 0 Then
                ' there is data at Buffer
                Read_text = SerialPort1.ReadExisting()  'Read entire Buffer
                ' Each CR in the chunk closes one reading, in turn. The text after the last CR is
                ' carried in NextDat.
                DataPoint = Read_text.IndexOf(vbCr)  'Find First "CR"
                ' Worked trace: with NextDat "12" and a chunk "3.4" CR "5.6" CR "7", the first
                ' reading is "123.4" and the second is "5.6". "7" is left in NextDat to be
                ' completed by the next chunk.
                Do While DataPoint <> -1
                    'at Read_text "CR" presence
                    If ErrorToCR = False Then
                        'data are not error...
                        ' Timer3 takes one reading at a time, so this one waits until it has
                        ' taken the one before.
                        Do While Recv_Flag AndAlso SerialPort1.IsOpen
                            ' The wait blocks the port's event thread while the previous reading
                            ' is still unclaimed. It also ends if the port closes, and RecvDat is
                            ' then overwritten anyway.
                            Threading.Thread.Sleep(10)
                        Loop
                        ' NextDat is prepended only for the first CR of a chunk, since it is
                        ' cleared right after.
                        RecvDat = NextDat & Microsoft.VisualBasic.Left(Read_text, DataPoint)
                        Recv_Flag = True
                        'RecvDat to Recv_Flag
                    End If
                    'Next Data starts after "CR" (chr(13)) +1
                    NextDat = ""
                    ' This drops the reading and its CR. For example, "3.4" CR "5.6" has DataPoint
                    ' 3 and length 7, so Right keeps the last 3 characters, "5.6".
                    Read_text = Microsoft.VisualBasic.Right(Read_text, Len(Read_text) - DataPoint - 1)
                    ' ErrorToCR is cleared only after a CR is reached. When it was set, the text
                    ' up to that CR has been thrown away rather than delivered.
                    ErrorToCR = False
                    DataPoint = Read_text.IndexOf(vbCr)
                Loop
                'Partial Data (not Terminated)
                NextDat &= Read_text
                ' More than 1000 characters without a CR raises ErrorFlag. NextDat itself is not
                ' shortened here.
                If Len(NextDat) > 1000 Then
                    'overflow error
                    ErrorFlag = True
                End If
            End If
        End If
    End Sub

    Private Sub ErrorReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialErrorReceivedEventArgs) Handles SerialPort1.ErrorReceived
        'Delete Datas before CR
        'Next CR to be checked
        ErrorTime = Today.ToOADate * 86400 + Microsoft.VisualBasic.DateAndTime.Timer
        ' ErrorCount only grows here and is reset in DataReset, so the sixth error since the last
        ' reset raises ErrorFlag.
        ErrorCount += 1
        ErrorToCR = True
        If ErrorCount > 5 Then
            ErrorFlag = True  'continuous error -> size over Flag
        End If
    End Sub

    Private Sub CheckAnd()

        ' Once Free is set, no further checking happens.
        If Free = True Then
            Exit Sub
        End If

        ' In Like, "&" is literal, so this matches any text with an "A", then an "&", then a "D"
        ' in that order.
        If RecvDat2 Like "*A*&*D*" Then
            Free = True
            Exit Sub
        End If
        ' Check the data of weight if they are including S and 0 or g
        If RecvDat2 Like "S  *0*" Then
            ANDcheck = 1
            RecvDat2 = ""
        End If
        If RecvDat2 Like " S *0*" Then
            ANDcheck = 1
            RecvDat2 = ""
        End If
        If RecvDat2 Like "*0g  " Then
            ANDcheck = 1
            RecvDat2 = ""
        End If
        If RecvDat2 Like "*0 g  " Then
            ANDcheck = 1
            RecvDat2 = ""
        End If
        If RecvDat2 Like "*0  g  " Then
            ANDcheck = 1
            RecvDat2 = ""
        End If
    End Sub

    Private Sub DataReset()
        '****************************************
        'Reset Data Datas
        'RecvDat & NextDat -> clear
        'Recv_Flag = False
        'ErrorFlag = False
        'ErrorToCR = False
        'ErrorCount = 0
        'FlagEsc = False
        '****************************************
        RecvDat = ""
        ' RsOpen calls this before opening, so a partial reading from an earlier session is not
        ' prepended to new data.
        NextDat = ""
        Recv_Flag = False
        ErrorFlag = False
        ErrorToCR = False
        ErrorCount = 0
        FlagEsc = False
    End Sub

    Private Sub StartTimer()
        ' Setting ErrorToCR first makes DataReceived discard whatever arrives before the next CR,
        ' which may be a reading cut off partway. Timer4 is enabled afterwards.
        ErrorToCR = True
        Timer4.Enabled = True
    End Sub


    Private Sub RsOpen()
        '*******************************
        ' if port is Close -> Open
        '*******************************
        If SerialPort1.IsOpen = False Then
            ' The caption is set before the attempt; the Catch sets it back if Open fails.
            Button1.Text = "Stop"
            DataReset()
            ' The port settings must be applied before Open. OptionSet swallows its own errors, so
            ' a bad setting surfaces as an Open failure here.
            OptionSet()

            Try
                SerialPort1.Open() 'OPEN
                ' Discarding right after Open drops bytes already queued in the driver, so the
                ' first delivered reading is fresh. Timer3 is started last, once the port is
                ' usable.
                SerialPort1.DiscardInBuffer()
                CheckBox1.Enabled = True
                Button6.Enabled = True
                RS232CRToolStripMenuItem.Enabled = False
                Me.Icon = My.Resources.MISC131
                Timer3.Start()
            Catch ex As Exception
                MsgBox("Can not Open !" & vbCr & "Please Check Setting of Com Port !", MsgBoxStyle.Critical)
                Button1.Text = "Start"
                ' StopCom finds the port closed, so it skips the close and only stops the timers
                ' and restores the controls.
                StopCom()
            End Try
        End If
    End Sub

    Private Sub RsClose()
        '*******************************
        ' if port is oepn -> Close
        '*******************************
        If SerialPort1.IsOpen = True Then
            ' Nothing happens when the port is already closed.
            Button1.Text = "Start"
            SerialPort1.Close() 'Close
            RS232CRToolStripMenuItem.Enabled = True
        End If
    End Sub

    Private Sub SendCom()
        '****************************************
        'Send command to weight scale
        'Command to weight scale => ComboBox1.Text + CR LF
        '****************************************

        SendDat = ComboBox1.Text & vbCrLf
        ' After 60000 data points no more commands are sent, and each attempt shows the message.
        If StatisticsData.DataNum >= 60000 Then
            MessageBox.Show("Data Overflow")
            Exit Sub
        End If

        Try
            ' A write error, for example on a closed port, is reported and the command is dropped.
            SerialPort1.Write(SendDat)
        Catch ex As Exception
            MessageBox.Show("File can not send data.",
                         "Error",
                         MessageBoxButtons.OK,
                         MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub


    Private Sub StopCom()
        ' The timers are stopped before the port is closed. StopCom also returns the menus,
        ' buttons, ComboBox1 and the icon to their idle state and zeroes stoptime and FirstDelete.
        Timer3.Stop()
        Timer1.Stop()
        Timer2.Stop()
        Timer6.Stop()
        RsClose()
        FileFToolStripMenuItem.Enabled = True
        RS232CRToolStripMenuItem.Enabled = True
        Button1.Enabled = True
        Button6.Enabled = False
        stoptime = 0
        FirstDelete = 0
        Read_text = ""
        Icon = My.Resources.GRAPH15

        ComboBox1.Enabled = True
    End Sub


    Private Sub OptionSet()
        ' Set the serial port settings from the menu items
        Try
            ' An exception from any assignment skips every setting after it, and it is swallowed.
            ' In a group with no checked item, the port keeps its previous value.
            SerialPort1.PortName = COM1ToolStripComboBox1.Text
            SerialPort1.BaudRate = BaudRateB
            If ParityToolStripMenuItemNone.Checked = True Then
                SerialPort1.Parity = System.IO.Ports.Parity.None
            ElseIf ParityToolStripMenuItemOdd.Checked = True Then
                SerialPort1.Parity = System.IO.Ports.Parity.Odd
            ElseIf ParityToolStripMenuItemEven.Checked = True Then
                SerialPort1.Parity = System.IO.Ports.Parity.Even
            End If
            If LengthToolStripMenuItem7.Checked = True Then
                SerialPort1.DataBits = 7
            ElseIf LengthToolStripMenuItem8.Checked = True Then
                SerialPort1.DataBits = 8
            End If
            If StopBitToolStripMenuItem1.Checked = True Then
                SerialPort1.StopBits = System.IO.Ports.StopBits.One
            ElseIf StopBitToolStripMenuItem15.Checked = True Then
                SerialPort1.StopBits = System.IO.Ports.StopBits.OnePointFive
            ElseIf StopBitToolStripMenuItem2.Checked = True Then
                SerialPort1.StopBits = System.IO.Ports.StopBits.Two
            End If

            ' NewLine only affects the port's line-based calls. DataReceived always splits on CR.
            If TerminatorToolStripMenuItemCRLF.Checked = True Then
                SerialPort1.NewLine = vbCrLf
            Else
                SerialPort1.NewLine = vbCr
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Chart_Set()
        ' Series.Add throws when a series named "Table1" already exists, so this setup can run
        ' only once per chart.
        Dim s As Series = Chart1.Series.Add("Table1")
        With s
            .ChartType = SeriesChartType.Line  'データ型をLINE(折線）に設定
            .IsVisibleInLegend = False
        End With
        Chart1.Series("Table1").Color = Drawing.Color.Red
        Chart1.Series("Table1").BorderColor = Drawing.Color.Red
        Chart1.Series("Table1").MarkerColor = Drawing.Color.Transparent
        ' The single (0, 0) point and the fixed 0 to 100 axes with interval 20 are set before
        ' Chart_Axis and Chart_Op run.
        Chart1.Series("Table1").Points.AddXY(0, 0)
        Chart1.ChartAreas("ChartArea1").AxisY.Interval = 20
        Chart1.ChartAreas("ChartArea1").AxisY.Maximum = 100
        Chart1.ChartAreas("ChartArea1").AxisX.Interval = 20
        Chart1.ChartAreas("ChartArea1").AxisX.Maximum = 100
        With Chart1
            Chart_Axis()
            Chart_Op()
            ' Clearing Table1 and resetting the file name to "New.csv" makes this the new-document
            ' state. The text box is synced so the file name menu shows the same name.
            DataSet1.Tables("Table1").Clear()
            StatisticsData.FileName = "New.csv"
            ToolStripTextBox5.Text = StatisticsData.FileName
            ' The current date and time is converted to text for the "Date" title.
            .Titles("Date").Text = Now()
            Chart1.Series("Table1").MarkerStyle = MarkerStyle.None
        End With
    End Sub
End Class

' Takes each received reading on a timer tick, splits it into header, value and unit, appends it
' as a row of Table1 in DataSet1, and refreshes the grid and chart titles. Two more timers clear a
' one-shot flag and stop communication after a set time. Timer3_Tick reads RecvDat only while
' Recv_Flag is set and clears the flag once it takes a reading. It shares form fields with the
' rest of the class, such as ErrorFlag, ErrorTime, StatisticsData.DataNum, startChart and
' FirstDelete. The New and Open menu handlers stop communication first and then reset the table,
' chart and counters.
Imports System.IO
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Timer"
    ''' <summary>
    ''' Handles at most one reading per tick. The error branch, the 50000 limit and the
    ''' first-reception skip each end the tick early, so Button6 is re-enabled and the grid
    ''' selection cleared only on the other paths.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Dim HeadNum As Byte
        Dim Split As Byte
        Dim iChr As Integer
        Dim lPos As String
        Dim Mozi As String
        Dim DRow As DataRow = Me.DataSet1.Tables("Table1").NewRow

        Chart1.Titles("Name").Text() = ToolStripTextBox5.Text

        HeadNum = 0
        RecvDat2 = ""

        If ErrorTime > 0 Then
            Dim Timefrom As Double
            ' Gives seconds since the OLE date origin: whole days times 86400 plus the seconds
            ' since midnight from Timer, so times on different days still compare in order. The
            ' error count is reset once more than one second has passed since ErrorTime.
            Timefrom = Date.Today.ToOADate * 86400 + DateAndTime.Timer
            If Timefrom > ErrorTime + 1 Then
                ErrorCount = 0
                ErrorTime = 0
            End If
        End If

        If ErrorDispTime > 0 Then
            Dim Timefrom As Double
            Timefrom = Date.Today.ToOADate * 86400 + DateAndTime.Timer
            ' Uses the same clock. The error display stays suppressed for one second after it was
            ' last shown; then ErrorDispFlag drops and the next error is shown again.
            If Timefrom > ErrorDispTime + 1 Then
                ErrorDispTime = 0
                ErrorDispFlag = False
            End If
        End If

        '受信処理
        If ErrorFlag Then
            ErrorFlag = False
            ' A second error within that second is dropped silently. ErrorFlag is still cleared,
            ' and the tick falls through to the end of the method.
            If ErrorDispFlag = 0 Then
                Form5.Show()
                Form5.ErrorText1.AppendText(TimeOfDay + (" Communication Error !" & vbCrLf))
                Form5.ErrorText1.ScrollToCaret()
                ErrorDispTime = 86400.0# * Date.Today.ToOADate() + DateAndTime.Timer
                ErrorDispFlag = True
                Exit Sub
            End If
        Else

            ' Caps the log at 50000 readings. Communication is stopped and no row is added, so the
            ' counter never passes the limit here.
            If (StatisticsData.DataNum >= 50000) Then
                StopCom()
                MessageBox.Show("Data Overflow")
                Exit Sub
            End If
            If Recv_Flag Then
                ' The first reception after FirstDelete is reset is skipped. Recv_Flag stays set,
                ' so the next tick handles whatever RecvDat holds by then.
                If FirstDelete = 0 Then
                    FirstDelete = 1
                    Exit Sub
                End If
                ' Removes a leading LF, then CR, then LF, at most one of each, so vbLf & vbCr &
                ' vbLf & "12.3" becomes "12.3". Line breaks in the middle or at the end are kept.
                If Strings.Left(RecvDat, 1) = vbLf Then
                    RecvDat2 = Strings.Right(RecvDat, Len(RecvDat) - 1)
                Else
                    RecvDat2 = RecvDat
                End If

                If Strings.Left(RecvDat2, 1) = vbCr Then
                    RecvDat2 = Strings.Right(RecvDat2, Len(RecvDat2) - 1)
                End If

                If Strings.Left(RecvDat2, 1) = vbLf Then
                    RecvDat2 = Strings.Right(RecvDat2, Len(RecvDat2) - 1)
                End If
                CheckAnd()

                HeadNum = 0
                Dim y As Short
                ' The length of the stripped reading; it bounds all three character scans below.
                y = RecvDat2.Length()

                ReceivedDataLabel.Text = RecvDat2
                ' The flag is cleared and the counter advanced before the empty check, so an empty
                ' reading uses up a number without adding a row.
                Recv_Flag = 0
                StatisticsData.DataNum = StatisticsData.DataNum + 1

                Split = 0

                If RecvDat2 <> "" Then

                    DRow = Me.DataSet1.Tables("Table1").NewRow

                    DRow("No.") = StatisticsData.DataNum
                    DRow("Date") = DateTime.Now.Date.ToShortDateString()
                    DRow("Time") = DateTime.Now.ToLongTimeString()
                    Chart1.Titles("Date").Text = Now

                    ' stf1 becomes the header and stf2 the second header field when the header has
                    ' two separated fields; StfData marks that case. EqualNum counts commas and
                    ' semicolons, and MinusNum counts minus signs, in the scanned prefix.
                    Dim stf1 As String = ""
                    Dim stf2 As String = ""
                    Dim StfData As Boolean = False
                    Dim EqualNum As String = 0
                    Dim MinusNum As String = 0

                    ' A reading shorter than four characters is kept whole as the header minus its
                    ' last character, e.g. "AB" & vbCr gives "AB".
                    If RecvDat2.Length < 4 Then
                        stf1 = Mid(RecvDat2, 1, Len(RecvDat2) - 1)        'Data
                    Else
                        ' Only the first seven characters are scanned, and only characters other
                        ' than digits and ":" are kept. A "+" or "." ends the scan and is itself
                        ' dropped, since the value starts there, so "ST,+00123.45" gives "ST,".
                        ' Setting iChr to 7 makes Next step to 8 and leave the loop. A reading of
                        ' four to six characters is scanned to its end.
                        For iChr = 1 To Math.Min(7, y) 'Data
                            Mozi = RecvDat2(iChr - 1)
                            Select Case Mozi
                                Case " " To "/" _
                                , ";" To "~"
                                    stf1 = stf1 + Mozi
                                    If Mozi = "," Or Mozi = ";" Then
                                        EqualNum = EqualNum + 1
                                    ElseIf Mozi = "+" Or Mozi = "." Then
                                        stf1 = Mid(stf1, 1, Len(stf1) - 1)
                                        iChr = 7
                                    ElseIf Mozi = "-" Then
                                        MinusNum = MinusNum + 1
                                    End If

                            End Select
                        Next iChr
                    End If

                    stf1 = stf1.Trim()
                    ' The two positions are combined with a bitwise Or. When only one kind of
                    ' separator occurs, the other InStr gives 0 and the position passes through
                    ' unchanged, e.g. "ST," gives 3 Or 0 = 3.
                    lPos = InStr(1, stf1, ",", CompareMethod.Text) Or InStr(1, stf1, ";", CompareMethod.Text)
                    ' A leading "H" or "L" is dropped from the header, and lPos moves back by one
                    ' so it still points at the same separator.
                    If Mid(stf1, 1, 1) = "H" Or Mid(stf1, 1, 1) = "L" Then
                        stf1 = stf1.Remove(0, 1)
                        lPos = lPos - 1
                    Else
                        ' With two separators, the text between them becomes stf2 and the text
                        ' before the first becomes the header. For "ST,GS,+00012.3" the scan gives
                        ' "ST,GS,", with lPos 3 and lPos2 6, so stf2 = Mid(stf1, 4, 2) = "GS" and
                        ' stf1 = "ST".
                        If EqualNum >= 2 Then
                            Dim lPos2 As String
                            lPos2 = InStr(lPos + 1, stf1, ",", CompareMethod.Text) Or InStr(lPos + 1, stf1, ";", CompareMethod.Text)
                            stf2 = Mid(stf1, lPos + 1, lPos2 - lPos - 1) 'Unit
                            stf1 = Strings.Left(stf1, lPos - 1)          'Data
                            StfData = True
                        Else
                            ' With no second separator and exactly one minus sign, the header is
                            ' cut before the minus sign: "AB-1234" scans to "AB-" and gives "AB".
                            If MinusNum = 1 Then
                                stf1 = Strings.Left(stf1, InStr(1, stf1, "-", CompareMethod.Text) - 1)
                            End If
                        End If
                    End If

                    ' With one separator, the header is cut before it, so "ST," becomes "ST". This
                    ' also runs after the H/L removal, where lPos was already moved back.
                    If EqualNum = 1 Then
                        stf1 = Strings.Left(stf1, lPos - 1)          'Data
                    End If

                    DRow("Header") = stf1

                    ' Provisional; the Data column is set again below once the value is known.
                    DRow("Data") = stf2

                    Dim dec_val As String = ""
                    Dim criteria1 As Boolean = False

                    ' Collects every plus, comma, minus, point and digit of the whole reading in
                    ' order, header separators included: "ST,+00123.45kg" gives ",+00123.45".
                    For iChr = 1 To y  'Data
                        Mozi = RecvDat2(iChr - 1)
                        Select Case Mozi
                            Case "+" To ".", "0" To "9"
                                dec_val = dec_val + Mozi
                                criteria1 = True
                        End Select
                    Next iChr

                    ' With no numeric characters, the trimmed reading itself is kept as the value.
                    If criteria1 = False Then
                        dec_val = RecvDat2
                        dec_val = dec_val.Trim()
                    ElseIf dec_val = "-" And Mid(RecvDat2, 9, 1) = "E" Then
                        dec_val = "-E"
                    ElseIf Strings.Left(dec_val, 1) = "," Or Strings.Left(dec_val, 1) = "." Then
                        If StfData = True Then
                            If stf2 = "--" Then
                                dec_val = dec_val.Remove(0, 4)
                            Else
                                dec_val = dec_val.Remove(0, 2)
                            End If
                        Else
                            dec_val = dec_val.Remove(0, 1)
                        End If
                    End If

                    ' Mid(dec_val, 2) compares everything after the first character, so the
                    ' leading sign is kept while the rest is rewritten. Otherwise one trailing
                    ' comma or point is dropped.
                    If Mid(dec_val, 2) = "9999999+19" Then
                        dec_val = dec_val.Replace("9999999+19", "9999999E")
                    ElseIf Mid(dec_val, 2) = "9999999+19," Then
                        dec_val = dec_val.Replace("9999999+19,", "9999999E+19")
                    ElseIf Strings.Right(dec_val, 1) = "," Or Strings.Right(dec_val, 1) = "." Then
                        dec_val = Mid(dec_val, 1, Len(dec_val) - 1)
                    End If

                    ' When DecimalPoint is 1 the value is written with a decimal comma; any other
                    ' setting gives a point. The Mid statement replaces each character in place,
                    ' e.g. "+00123.45" becomes "+00123,45".
                    If DecimalPoint = 1 Then
                        For iChr = 1 To dec_val.Length
                            If Mid(dec_val, iChr, 1) = "." Then
                                Mid(dec_val, iChr, 1) = ","
                            End If
                        Next iChr
                    Else
                        For iChr = 1 To dec_val.Length
                            If Mid(dec_val, iChr, 1) = "," Then
                                Mid(dec_val, iChr, 1) = "."
                            End If
                        Next iChr
                    End If

                    ' For a two-field header, the Data column gets the second field and the value
                    ' moves to Unit below.
                    If StfData = True Then
                        DRow("Data") = stf2
                    Else
                        DRow("Data") = dec_val
                    End If

                    Dim dec_val2 As String = ""

                    ' The unit scan starts at the sixth character, past most of the header. It
                    ' keeps "A" to "z" (which also takes the punctuation between "Z" and "a"), "%"
                    ' and "/", so "ST,+00123.45kg" gives "kg". A reading shorter than six
                    ' characters gives an empty unit.
                    If Mid(dec_val, 2) = "9999999E" Then
                        dec_val2 = "+19"
                    Else
                        For iChr = 6 To y 'unit
                            Mozi = RecvDat2(iChr - 1)
                            Select Case Mozi
                                Case "A" To "z"
                                    dec_val2 = dec_val2 + Mozi
                                    criteria1 = True
                                Case "%", "/"
                                    dec_val2 = dec_val2 + Mozi
                                    criteria1 = True
                            End Select
                        Next iChr
                    End If

                    ' Removes only one character: a leading "E", "H" or "L", or else a trailing
                    ' comma.
                    If Mid(dec_val2, 1, 1) = "E" Or Mid(dec_val2, 1, 1) = "H" Or Mid(dec_val2, 1, 1) = "L" Then
                        dec_val2 = dec_val2.Remove(0, 1)
                    ElseIf Strings.Right(dec_val2, 1) = "," Then
                        dec_val2 = Mid(dec_val2, 1, Len(dec_val2) - 1)
                    End If

                    ' For a two-field header the columns shift: Unit holds the value and Data2 the
                    ' unit letters, and the Data2 column is shown. New hides it again.
                    If StfData = True Then
                        DRow("unit") = dec_val
                        DRow("Data2") = dec_val2
                        DataGridView1.Columns("Data2").Visible = True
                    Else
                        DRow("Unit") = dec_val2
                    End If
                    ' If adding the filled row throws, the same row is blanked except for No. and
                    ' added again, so every counted reading still gets its own row.
                    Try
                        DataSet1.Tables("Table1").Rows.Add(DRow)
                    Catch ex As Exception
                        DRow("No.") = StatisticsData.DataNum
                        DRow("Date") = ""
                        DRow("Time") = ""
                        DRow("Header") = ""
                        DRow("Data") = ""
                        DRow("Unit") = ""
                        DRow("Data2") = ""
                        DRow("Data3") = ""
                        DRow("Data4") = ""
                        DRow("Data5") = ""
                        DRow("Data6") = ""
                        DRow("Data7") = ""
                        DRow("Data8") = ""
                        DataSet1.Tables("Table1").Rows.Add(DRow)
                    End Try

                    DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCellsExceptHeader
                    DataGridView1.Columns(0).DefaultCellStyle.BackColor = Color.Gainsboro

                    ' Scrolls to the newest row when CheckBox7 is ticked and more than one row
                    ' exists.
                    If CheckBox7.Checked AndAlso DataGridView1.RowCount > 1 Then
                        DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.RowCount - 1
                        ' Mono only stores the index above; a current cell is scrolled into view.
                        DataGridView1.CurrentCell = DataGridView1(0, DataGridView1.RowCount - 1)
                    End If

                    With Chart1

                        ' startChart is 0 after New, so the first reading afterwards clears the
                        ' plotted points and scrolls the grid to column 3. A failure of that
                        ' scroll is ignored.
                        If (startChart = 0) Then
                            'データの初期化
                            .Series("Table1").Points.Clear()
                            startChart = 1
                            Try
                                DataGridView1.FirstDisplayedScrollingColumnIndex = 3
                            Catch ex As Exception

                            End Try
                        End If

                        Chart_Repaint_Axis()
                        Chart1.Titles("Final").Visible = True
                        Chart1.Titles("FValue").Visible = True

                        ' Menu items 11 to 13 choose the chart's data title. Item 12 appends
                        ' column 5 of the second row (Rows.Item(1) is zero-based); that throws
                        ' while the table holds one row, so the first reading gets the plain text.
                        If ToolStripMenuItem11.Checked = True Then
                            Chart1.Titles("Data").Text = ToolStripMenuItem11.Text
                        Else
                            If ToolStripMenuItem12.Checked = True Then
                                Try
                                    Chart1.Titles("Data").Text = ToolStripMenuItem12.Text & "(" & DataSet1.Tables("Table1").Rows.Item(1).Item(5) & ")"
                                Catch ex As Exception
                                    Chart1.Titles("Data").Text = ToolStripMenuItem12.Text
                                End Try
                            Else
                                If ToolStripMenuItem13.Checked = True Then
                                    Chart1.Titles("Data").Text = ToolStripMenuItem13.Text
                                End If
                            End If
                        End If

                    End With

                End If

            ElseIf ANDcheck = 1 Then
                ' No new reading but ANDcheck is set: a blank row carrying the current number, not
                ' advanced, is added and ANDcheck is cleared.
                DRow("No.") = StatisticsData.DataNum
                DRow("Date") = ""
                DRow("Time") = ""
                DRow("Header") = ""
                DRow("Data") = ""
                DRow("Unit") = ""
                DRow("Data2") = ""
                DRow("Data3") = ""
                DRow("Data4") = ""
                DRow("Data5") = ""
                DRow("Data6") = ""
                DRow("Data7") = ""
                DRow("Data8") = ""
                DataSet1.Tables("Table1").Rows.Add(DRow)
                ANDcheck = 0
            End If
        End If
        Button6.Enabled = True

        ' Leaves no grid cell selected after each tick that reaches this point.
        DataGridView1.CurrentCell = Nothing

    End Sub

    ''' <summary>
    ''' One-shot timer: disables itself on its first tick and clears ErrorToCR.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        Timer4.Enabled = False
        ErrorToCR = False
    End Sub

    Private Sub Timer6_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer6.Tick
        ' While the auto-stop box is ticked, each tick adds one to stoptime. Communication stops
        ' once 600 ticks per unit of the entered value have passed, e.g. 2 gives 1200. Val returns
        ' 0 for non-numeric text, so such an entry stops at the first tick. stoptime is not reset
        ' here.
        Const TimeUnit As Double = 600
        Dim AutostopValue As Double
        AutostopValue = Val(AutostopTextBox.Text)
        If CheckBox2.Checked Then
            If stoptime >= TimeUnit * AutostopValue Then
                StopCom()
            Else
                stoptime = stoptime + 1
            End If
        End If
    End Sub
#End Region

#Region "Controls"

    ''' <summary>
    ''' Stops communication, then resets the grid, chart, titles and counters to a blank "New.csv".
    ''' The confirmation appears only while FirstClear is 1, and a No answer changes nothing
    ''' further. Any FirstClear value other than 0 or 1 only stops communication.
    ''' </summary>
    Private Sub NewStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewStripMenuItem.Click
        StopCom()
        If FirstClear = 1 Then
            Dim result As DialogResult
            result = MessageBox.Show("   Will you clear this data?", "RsWeight", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            If result = Windows.Forms.DialogResult.Yes Then
                ' Chart_Set must run before the Series("Table1") lookup below, because Clear has
                ' just emptied the series collection.
                Chart1.Series.Clear()

                Chart_Set()
                ReceivedDataLabel.Text = ""
                StatisticsData.FileName = "New.csv"
                Chart1.Titles("Name").Text() = "New.csv"
                ToolStripTextBox5.Text = StatisticsData.FileName

                Chart1.Series("Table1").MarkerStyle = DataVisualization.Charting.MarkerStyle.None

                Chart1.Titles("Final").Visible = False
                Chart1.Titles("FValue").Visible = False

                ' Only the confirmed path restores the default menu texts and the Data title; the
                ' path for FirstClear 0 keeps them.
                ToolStripMenuItem11.Text = "Header"
                ToolStripMenuItem12.Text = "Data"
                ToolStripMenuItem13.Text = "Unit"

                If ToolStripMenuItem11.Checked = True Then
                    Chart1.Titles("Data").Text = ToolStripMenuItem11.Text
                Else
                    If ToolStripMenuItem12.Checked = True Then
                        Chart1.Titles("Data").Text = ToolStripMenuItem12.Text
                    Else
                        If ToolStripMenuItem13.Checked = True Then
                            Chart1.Titles("Data").Text = ToolStripMenuItem13.Text
                        End If
                    End If
                End If

                RemarksLabel.Text = "Remarks:          "
                Chart1.Titles("Remarks").Text() = "Remarks:          "

                DataGridView1.Columns("Data2").Visible = False
                DataGridView1.Columns("Data3").Visible = False
                DataGridView1.Columns("Data4").Visible = False
                DataGridView1.Columns("Data5").Visible = False
                DataGridView1.Columns("Data6").Visible = False
                DataGridView1.Columns("Data7").Visible = False
                DataGridView1.Columns("Data8").Visible = False

                FirstClear = 0
                ' Setting DataNum to 0 restarts row numbering and lifts the 50000 limit checked in
                ' Timer3_Tick.
                StatisticsData.DataNum = 0

                XautoCheckBox.Checked = True
                YautoCheckBox.Checked = True

                ' With startChart at 0, the next reading handled in Timer3_Tick clears the chart
                ' points.
                startChart = 0
                Chart1.Titles("Date").Text = Now
                DataGridView_Start()

            Else
                Exit Sub
            End If
        ElseIf FirstClear = 0 Then
            Chart1.Series.Clear()

            Chart_Set()
            ReceivedDataLabel.Text = ""
            StatisticsData.FileName = "New.csv"
            Chart1.Titles("Name").Text() = "New.csv"
            ToolStripTextBox5.Text = StatisticsData.FileName

            Chart1.Series("Table1").MarkerStyle = DataVisualization.Charting.MarkerStyle.None

            Chart1.Titles("Final").Visible = False
            Chart1.Titles("FValue").Visible = False

            RemarksLabel.Text = "Remarks:          "
            Chart1.Titles("Remarks").Text() = "Remarks:          "

            DataGridView1.Columns("Data2").Visible = False
            DataGridView1.Columns("Data3").Visible = False
            DataGridView1.Columns("Data4").Visible = False
            DataGridView1.Columns("Data5").Visible = False
            DataGridView1.Columns("Data6").Visible = False
            DataGridView1.Columns("Data7").Visible = False
            DataGridView1.Columns("Data8").Visible = False

            FirstClear = 0
            StatisticsData.DataNum = 0

            XautoCheckBox.Checked = True
            YautoCheckBox.Checked = True
            startChart = 0
            Chart1.Titles("Date").Text = Now

            DataGridView_Start()

        End If
    End Sub

    ''' <summary>
    ''' Loads a .csv or .txt file into the table after stopping communication, then rebuilds the
    ''' chart axes and titles. While FirstClear is 1 the user must confirm first. Any exception
    ''' while loading or redrawing shows one error message, and FirstClear stays as it was, since it
    ''' is set to 0 only after success.
    ''' </summary>
    Private Sub OpenOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenOToolStripMenuItem.Click

        OpenFileDialog1.FileName = ""
        StopCom()

        If FirstClear = 1 Then
            Dim message As String = "Will you clear this data?"
            Try
                If MsgBox(message, MsgBoxStyle.YesNo, "File open") = MsgBoxResult.Yes Then
                    If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        ' Only .csv and .txt pass. The table is cleared just before reading, so a
                        ' rejected file leaves the current data untouched.
                        If Path.GetExtension(OpenFileDialog1.FileName) = ".csv" Or Path.GetExtension(OpenFileDialog1.FileName) = ".txt" Then
                            DataSet1.Tables("Table1").Clear()
                            ReadCSV(DataTable1, True, OpenFileDialog1.FileName, ",", False)
                            FileOpen()
                        Else
                            MessageBox.Show("File can not open.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
                ' Runs only after a load: the axes are recomputed from the new table before the
                ' titles are set.
                Chart_Axis()
                Chart_Op()
                Chart_Repaint_Axis()
                If ToolStripMenuItem11.Checked = True Then
                    Chart1.Titles("Data").Text = ToolStripMenuItem11.Text
                Else
                    If ToolStripMenuItem12.Checked = True Then
                        Try
                            ' Uses the same title rule as Timer3_Tick. A file with fewer than two
                            ' rows falls back to the plain text.
                            Chart1.Titles("Data").Text = ToolStripMenuItem12.Text & "(" & DataSet1.Tables("Table1").Rows.Item(1).Item(5) & ")"
                        Catch ex As Exception
                            Chart1.Titles("Data").Text = ToolStripMenuItem12.Text
                        End Try
                    Else
                        If ToolStripMenuItem13.Checked = True Then
                            Chart1.Titles("Data").Text = ToolStripMenuItem13.Text
                        End If
                    End If
                End If

                Chart1.Titles("Final").Visible = True
                Chart1.Titles("FValue").Visible = True
                DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCellsExceptHeader
            Catch ex As Exception
                MessageBox.Show("File can not open.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
            FirstClear = 0
        ElseIf FirstClear = 0 Then
            Try
                If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' Unlike the branch above, a rejected extension shows the message and carries
                    ' on, so the chart refresh below still runs on the current table.
                    If Path.GetExtension(OpenFileDialog1.FileName) = ".csv" Or Path.GetExtension(OpenFileDialog1.FileName) = ".txt" Then
                        DataSet1.Tables("Table1").Clear()
                        ReadCSV(DataTable1, True, OpenFileDialog1.FileName, ",", False)
                        FileOpen()
                    Else
                        MessageBox.Show("File can not open.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                Else
                    Exit Sub
                End If

                Chart_Axis()
                Chart_Op()
                Chart_Repaint_Axis()
                If ToolStripMenuItem11.Checked = True Then
                    Chart1.Titles("Data").Text = ToolStripMenuItem11.Text
                Else
                    If ToolStripMenuItem12.Checked = True Then
                        Try
                            Chart1.Titles("Data").Text = ToolStripMenuItem12.Text & "(" & DataSet1.Tables("Table1").Rows.Item(1).Item(5) & ")"
                        Catch ex As Exception
                            Chart1.Titles("Data").Text = ToolStripMenuItem12.Text
                        End Try
                    Else
                        If ToolStripMenuItem13.Checked = True Then
                            Chart1.Titles("Data").Text = ToolStripMenuItem13.Text
                        End If
                    End If
                End If

                Chart1.Titles("Final").Visible = True
                Chart1.Titles("FValue").Visible = True
                DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCellsExceptHeader
            Catch ex As Exception
                MessageBox.Show("File can not open.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub
#End Region

End Class

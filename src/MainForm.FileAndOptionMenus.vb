' Loads a delimited Shift_JIS text file into a DataTable and writes it back in the same layout. It
' also saves or prints the chart, computes statistics over one chosen column and handles the File
' and Option menu toggles. ReadCSV and ExportCsv share one file layout: a header row, data rows,
' then Axis, Date and Memo lines that carry the axis limits, the Line and Marker choices and the
' remarks title. ExportCsv takes its delimiter from DecimalPoint, while ReadCSV picks its
' delimiter from the file's first line. ReadCSV copies header cells 3 to 5 into
' ToolStripMenuItem11–13, and the statistics handler uses whichever of these is checked to choose
' its column. FirstClear decides whether closing the form asks to save.
Option Explicit On
Imports System.IO.Ports
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.IO
Imports Microsoft.VisualBasic.FileIO

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form


    '  main.vbとの関連事項１
    'dataロード処理

    Private Sub ReadCSV(ByVal dt As System.Data.DataTable, ByVal hasHeader As Boolean, _
                           ByVal fileName As String, ByVal separator As String, ByVal quote As Boolean)
        ' Reads the first line to decide how the rest is split, then appends each following line
        ' as a row until the Axis line, where it takes the chart settings and stops. The first
        ' line becomes row 0 of dt, and the file is decoded as Shift_JIS, the encoding ExportCsv
        ' writes.
        Dim parser As New TextFieldParser(fileName, System.Text.Encoding.GetEncoding("shift_jis"))

        parser.TextFieldType = FieldType.Delimited
        ' The caller's separator applies only to the first line; the remaining lines use ";" or
        ' ",", set below.
        parser.SetDelimiters(separator)
        parser.HasFieldsEnclosedInQuotes = quote

        '項目数だけの配列を用意する
        Dim ArrayBuffer(20) As String
        ' Becomes 1 once a line with an empty first field has been read, and later decides which
        ' Axis layout is parsed.
        Dim no_data As Byte = 0
        ' The last column index filled for every row, fixed by the first line.
        Dim sep_count As Single

        '1行読込、解析
        Dim fields As String()
        ' When the fourth character of the first field is ";", that field is treated as
        ' ";"-separated text and split by hand; for example "abc;de;f" fills ArrayBuffer with
        ' "abc", "de", "f" and leaves sep_count at 2.
        fields = parser.ReadFields

        'Test Data かどうか判定
        If Mid(fields(0), 4, 1) = ";" Then ' Test Data=1 実行部
            Dim str_length As Single = fields(0).Length
            sep_count = 0

            ' Each ";" moves on to the next ArrayBuffer slot, so at most 21 cells (indexes 0 to
            ' 20) fit.
            For k As Single = 1 To str_length
                If Mid(fields(0), k, 1) = ";" Then ' セミコロンならば " " 追加処理をスキップ
                    sep_count = sep_count + 1
                Else
                    ArrayBuffer(sep_count) = ArrayBuffer(sep_count) & Mid(fields(0), k, 1)
                End If

            Next

            ' Test Data を一旦 行へ書き込む
            Dim row As DataRow = dt.NewRow()
            ' Copies cells 0 to sep_count, so dt needs at least sep_count + 1 columns.
            For n As Integer = 0 To sep_count
                row(n) = ArrayBuffer(n)
            Next

            dt.Rows.Add(row) ' 行データを Table dtに追加

            ' The remaining lines are read with ";" as the delimiter.
            parser.SetDelimiters(";")

        Else ' Test Data=0 実行部

            Dim row As DataRow = dt.NewRow()

            ' Otherwise the parser's own split is kept, and the first line's field count sets
            ' sep_count for all later rows.
            For m = 0 To fields.Length - 1
                row(m) = fields(m)
            Next

            dt.Rows.Add(row) ' 行データを Table dtに追加

            parser.SetDelimiters(",")
            sep_count = fields.Length - 1
        End If


        ' An exception anywhere in the loop ends reading; the rows added before it stay in dt.
        Try
            '残りの部分を読み込む
            While Not parser.EndOfData
                fields = parser.ReadFields()

                ' Fields beyond sep_count are dropped from the row.
                Dim row As DataRow = dt.NewRow()
                'あらかじめテーブルと同じ列数を作っておき、その数だけループを回す
                'ループの中で素直に値を入れれば OK
                ' A row shorter than the first line fills only its own fields.
                For i As Integer = 0 To Math.Min(sep_count, fields.Length - 1)
                    row(i) = fields(i)

                    ' Grid columns 6 to 12 are made visible as soon as any row has a value at that
                    ' index; nothing here hides them again.
                    If i = 6 Then
                        DataGridView1.Columns(6).Visible = True
                    ElseIf i = 7 Then
                        DataGridView1.Columns(7).Visible = True
                    ElseIf i = 8 Then
                        DataGridView1.Columns(8).Visible = True
                    ElseIf i = 9 Then
                        DataGridView1.Columns(9).Visible = True
                    ElseIf i = 10 Then
                        DataGridView1.Columns(10).Visible = True
                    ElseIf i = 11 Then
                        DataGridView1.Columns(11).Visible = True
                    ElseIf i = 12 Then
                        DataGridView1.Columns(12).Visible = True
                    End If

                    ' These checks sit inside the column loop, so they act at i = 0 for each line;
                    ' a line with an empty first field is still added as a row.
                    If fields(0) = "" Then ' 空白行判定
                        no_data = 1
                    ElseIf fields(0) = "Axis" Then ' Axisデータ判定

                        ' An earlier line with an empty first field selects the layout where the
                        ' settings sit on the next line. Otherwise they are read from the Axis
                        ' line itself, which is the layout ExportCsv writes.
                        If no_data = 1 Then '新式データ

                            ' In this layout fields 1 to 6 hold XAxis, YAxis, xauto, YAutoFlag,
                            ' Line and Marker, and fields 7 to 10 hold the four axis limit texts.
                            fields = parser.ReadFields()

                            XAxis = fields(1)
                            YAxis = fields(2)
                            xauto = fields(3)
                            YAutoFlag = fields(4)
                            Line = fields(5)
                            Marker = fields(6)

                            XminiButton.Text = fields(7)
                            XmaxButton.Text = fields(8)
                            YminiButton.Text = fields(9)
                            YmaxButton.Text = fields(10)

                            ' The date line is read and skipped; the remarks title takes field 0
                            ' of the line after it.
                            fields = parser.ReadFields() '日付データ読込
                            fields = parser.ReadFields() '備考データ読込

                            Chart1.Titles("Remarks").Text = fields(0)

                        Else '旧式データ

                            ' The field positions match ExportCsv's Axis line: 1 is YAxis, 2–3
                            ' Timemin/Timemax, 4–5 the Y limits, 6–7 the X button limits, 8 XAxis,
                            ' 9 Line, 10 Marker.
                            XAxis = fields(8)
                            YAxis = fields(1)
                            Line = fields(9)
                            Marker = fields(10)

                            ' When XAxis is 3 the X limits come from fields 6–7, otherwise from
                            ' 2–3. A pair is taken only if Val of the first is below Val of the
                            ' second, so "5" and "2" leave both buttons unchanged, and a missing
                            ' field is absorbed by the catch.
                            If XAxis = 3 Then
                                Try
                                    If Val(fields(6)) < Val(fields(7)) Then
                                        XminiButton.Text = fields(6)
                                        XmaxButton.Text = fields(7)
                                    Else
                                    End If
                                Catch ex As Exception
                                End Try

                            Else

                                Try
                                    If Val(fields(2)) < Val(fields(3)) Then
                                        XminiButton.Text = fields(2)
                                        XmaxButton.Text = fields(3)
                                    Else
                                    End If
                                Catch ex As Exception
                                End Try

                            End If

                            Try
                                If Val(fields(4)) < Val(fields(5)) Then
                                    YminiButton.Text = fields(4)
                                    YmaxButton.Text = fields(5)
                                Else
                                End If
                            Catch ex As Exception
                            End Try

                            ' The Date and Memo lines carry their text in field 1, matching the
                            ' "Date," and "Memo," prefixes ExportCsv writes.
                            fields = parser.ReadFields() '日付データ読込
                            Chart1.Titles("Date").Text = fields(1)

                            fields = parser.ReadFields() '備考データ読込
                            Chart1.Titles("Remarks").Text = fields(1)
                            RemarksLabel.Text = fields(1)

                        End If

                        ' Leaving here skips dt.Rows.Add, so the Axis line never becomes a table
                        ' row and no line after the Memo line is read.
                        Exit While '  Axisが消されないように復帰

                    Else ' Datae 処理かまって

                    End If

                Next
                dt.Rows.Add(row) ' 行データを Table dtに追加

            End While

        Catch ex As Exception ' Dataチップの不具合時にスキップ
            ' This extra read is the last one; the loop is not resumed after a failure.
            fields = parser.ReadFields()
        End Try

        '読込終了後Parserを閉じる
        parser.Close()

        ' Row 0 holds the header line, so its cells 3 to 5 label the three menu items that the
        ' statistics handler uses to choose its column.
        ToolStripMenuItem11.Text = DataGridView1(3, 0).Value
        ToolStripMenuItem12.Text = DataGridView1(4, 0).Value
        ToolStripMenuItem13.Text = DataGridView1(5, 0).Value
        DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCellsExceptHeader

        DataGridView1.Rows(0).DefaultCellStyle.BackColor = Color.Gainsboro
        DataGridView1.Columns(0).DefaultCellStyle.BackColor = Color.Gainsboro
        ' Taken from column 0 of the grid's last row; StatisticsToolStripMenuItem_Click later
        ' overwrites it with the data row count.
        StatisticsData.DataNum = DataGridView1(0, DataGridView1.RowCount - 1).Value
        ' Shading and freezing row 0 keeps the header in view while scrolling, and the view opens
        ' at column 3.
        DataGridView1.Rows(0).Frozen = True
        DataGridView1.FirstDisplayedScrollingColumnIndex = 3

    End Sub

    ''' <summary>
    ''' Saves DataTable1 through ExportCsv to the file picked in SaveFileDialog1, then shows that
    ''' file name in the text box and the Name title. Nothing changes if the dialog is cancelled.
    ''' </summary>
    Private Sub DataSaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataSaveToolStripMenuItem.Click


        SaveFileDialog1.FileName = ToolStripTextBox5.Text

        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then


            ExportCsv(DataTable1, ToolStripTextBox5.Text)
            ToolStripTextBox5.Text = Path.GetFileName(SaveFileDialog1.FileName)
            Chart1.Titles("Name").Text = Path.GetFileName(SaveFileDialog1.FileName)
            ' With FirstClear at 0, MainForm_Closing saves settings without asking to save the
            ' data again.
            FirstClear = 0
        Else
        End If

    End Sub

    ''' <summary>
    ''' Saves the chart as JPEG or BMP according to the extension, compared case-insensitively; any
    ''' other extension saves nothing. The Remarks title is black only while saving and is set back
    ''' to white on both the OK and cancel paths.
    ''' </summary>
    Private Sub ChartSaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChartSaveToolStripMenuItem.Click


        Dim extension_name As String

        SaveFileDialog2.FileName = System.IO.Path.GetFileNameWithoutExtension(ToolStripTextBox5.Text)

        If SaveFileDialog2.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            extension_name = System.IO.Path.GetExtension(SaveFileDialog2.FileName)
            Chart1.Titles("Remarks").ForeColor = Color.Black

            Select Case extension_name.ToUpper()
                Case ".JPG"

                    Chart1.SaveImage(SaveFileDialog2.FileName, System.Windows.Forms.DataVisualization.Charting.ChartImageFormat.Jpeg)
                Case ".BMP"

                    Chart1.SaveImage(SaveFileDialog2.FileName, System.Windows.Forms.DataVisualization.Charting.ChartImageFormat.Bmp)

            End Select

            Chart1.Titles("Remarks").ForeColor = Color.White

        Else
            Chart1.Titles("Remarks").ForeColor = Color.White

            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Overwrites the path held in SaveFileDialog1.FileName with pDt's rows in Shift_JIS, followed
    ''' by the Axis, Date and Memo lines that ReadCSV reads back. Fields are separated by "," when
    ''' DecimalPoint is 0 and by ";" when it is 1.
    ''' </summary>
    Private Sub ExportCsv(ByVal pDt As System.Data.DataTable, ByVal FileName As String)

        '書き込むファイルのエンコード
        Dim enc As System.Text.Encoding =
        System.Text.Encoding.GetEncoding("Shift_JIS")

        Dim sw As New System.IO.StreamWriter(
        (SaveFileDialog1.FileName), False, enc
        )

        '列インデックス
        Dim iCol As Integer

        ''行インデックス
        Dim iRow As Integer

        iCol = pDt.Columns.Count

        ' Ends up as the widest count of leading filled cells among the data rows; every row,
        ' header included, is then written with that many cells.
        Dim iColMax As Integer = 0
        Dim iColTo As Integer = iCol - 1
        Dim BufferCol As Integer = 0

        ' Row 0 is left out of this scan. A row's first DBNull cell ends its count: with 13
        ' columns, a row empty from column 6 gives 6, and a later row empty from column 8 raises
        ' iColMax to 8.
        Try

            '「１」は文字ヘッダ分の行数
            For iRow = 1 To pDt.Rows.Count - 1

                ' A row with no empty cell counts as filled to the last column.
                For iCol = 0 To pDt.Columns.Count

                    If iCol = pDt.Columns.Count OrElse IsDBNull(pDt.Rows(iRow)(iCol)) Then '  セルにデータがないときDataGridViewのDBNullエラーを回避
                        BufferCol = iCol

                        ' An equal or smaller count leaves iColMax as it is; only a wider row
                        ' raises it.
                        If BufferCol <= iColMax Then
                            Exit For
                        End If

                        iColMax = BufferCol

                        Exit For

                    End If
                Next iCol

            Next iRow

        Catch ex As Exception
        End Try

        ' With only a header row, iColMax stays 0 and each row is written as an empty line.
        Dim buf As String
        For Each itm As DataRow In pDt.Rows
            For i = 0 To iColMax - 1

                ' An empty cell becomes an empty string, so nothing is written between its
                ' delimiters.
                buf = itm.Item(i).ToString

                sw.Write(buf)

                ' No delimiter follows the last written cell, so a row of n cells carries n - 1
                ' delimiters.
                If iColTo > i Then

                    If i = iColMax - 1 Then

                    ElseIf DecimalPoint = 0 Then
                        sw.Write(","c)
                    ElseIf DecimalPoint = 1 Then
                        sw.Write(";"c)
                    End If

                End If

            Next


            sw.Write(ControlChars.CrLf)

        Next

        Dim Measuringsetings As String

        ' Field order here is what ReadCSV's old-layout branch expects. No blank line precedes it,
        ' so ReadCSV takes that branch unless a row with an empty first field came earlier.
        If DecimalPoint = 0 Then

            Measuringsetings = "Axis," & YAxis & "," & Timemin & "," & Timemax & "," & YminiButton.Text & "," & YmaxButton.Text & "," _
            & XminiButton.Text & "," &
                XmaxButton.Text & "," &
                XAxis & "," & Line & "," & Marker


            sw.Write(Measuringsetings)


        ElseIf DecimalPoint = 1 Then

            Measuringsetings = "Axis;" & YAxis & ";" & Timemin & ";" & Timemax & ";" & YminiButton.Text & ";" & YmaxButton.Text & ";" _
            & XminiButton.Text & ";" &
                XmaxButton.Text & ";" &
                XAxis & ";" & Line & ";" & Marker


            sw.Write(Measuringsetings)
        End If


        sw.Write(ControlChars.CrLf)

        ' ReadCSV puts field 1 of this line into the Date title.
        If DecimalPoint = 0 Then
            sw.Write("Date," & Now())
        ElseIf DecimalPoint = 1 Then
            sw.Write("Date;" & Now())
        End If

        sw.Write(ControlChars.CrLf)

        If DecimalPoint = 0 Then
            ' The memo is the Remarks title text, which ReadCSV restores into both the title and
            ' RemarksLabel.
            sw.Write("Memo," & Chart1.Titles("Remarks").Text)
        ElseIf DecimalPoint = 1 Then
            sw.Write("Memo;" & Chart1.Titles("Remarks").Text)
        End If

        sw.Write(ControlChars.CrLf)
        'ストリームのクローズ
        sw.Close()

    End Sub
    ''' <summary>
    ''' Builds a new document and preview on each click: the print dialog selects the printer, the
    ''' preview draws pages through pd_PrintPage, and the preview is disposed whether or not OK was
    ''' chosen. The marker size is set back to 7 at the end.
    ''' </summary>
    Private Sub PrintPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPToolStripMenuItem.Click

        Dim pd As New Drawing.Printing.PrintDocument

        Dim ppv As New PrintPreviewDialog

        ppv.SetBounds(0, 0, 700, 900)                           '印刷プレビューのサイズを決めます。
        ppv.StartPosition = FormStartPosition.CenterScreen      '印刷プレビューの開始位置を指定します
        ppv.PrintPreviewControl.Zoom = 0.7                      '印刷プレビューの大きさを決めます。

        AddHandler pd.PrintPage, AddressOf pd_PrintPage         ' イベントハンドラを追加します

        ' The dialog gets the document's settings, not the document: on OK, Mono's PrintDialog wraps
        ' a document's PrintController in a PrintControllerWithStatusDialog, which the preview keeps,
        ' so the page went to the printer and the preview stayed empty.
        PrintDialog1.PrinterSettings = pd.PrinterSettings
        ppv.Document = pd                                       ' 印刷ダイアログや印刷プレビューダイアログで印刷するときは設定する必要があります。

        ' PrintDialog1 and pd share one PrinterSettings object, so the printer chosen here is the
        ' one pd prints to.
        Dim result As DialogResult = PrintDialog1.ShowDialog()

        If result = Windows.Forms.DialogResult.OK Then
            ppv.Document = pd                                   '       〃        〃           〃                          〃
            ' Mono's preview leaves its print button (the first of its ToolBar) empty, so it prints here,
            ' through a StandardPrintController in place of the preview's; .NET's preview has no ToolBar.
            For Each Bar As ToolBar In ppv.Controls.OfType(Of ToolBar)()
                AddHandler Bar.ButtonClick, Sub(s, ev)
                                                ' Only the first toolbar button prints from here;
                                                ' the other buttons keep the preview's own handling.
                                                If Bar.Buttons.IndexOf(ev.Button) <> 0 Then Exit Sub
                                                pd.PrintController = New Drawing.Printing.StandardPrintController
                                                pd.Print()
                                            End Sub
            Next
            ppv.ShowDialog()

        End If
        ppv.Dispose()

        Chart1.Series("Table1").MarkerSize = 7

    End Sub
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        ' sender られPrintDocument オブジェクトが取得できます, ev には印刷するページの情報が入っています
        ' ev には印刷するページの情報が入っています
        ' Printing uses size-2 markers and a black Remarks title, and both are restored after the
        ' page is drawn.
        Chart1.Series("Table1").MarkerSize = 2
        Chart1.Titles("Remarks").ForeColor = Color.Black
        ' Renders the chart into the page's margin bounds; HasMorePages is never set, so each
        ' print run produces one page.
        Chart1.Printing.PrintPaint(ev.Graphics, ev.MarginBounds)
        Chart1.Series("Table1").MarkerSize = 7
        Chart1.Titles("Remarks").ForeColor = Color.Transparent
    End Sub
    ''' <summary>
    ''' Computes count, total, minimum, maximum, mean, range, sample standard deviation and
    ''' coefficient of variation over column 3, 4 or 5 of Table1, chosen by ToolStripMenuItem11–13.
    ''' It stores the results in StatisticsData and shows the Statistics form modally. Numbers are
    ''' formatted with as many decimals as the longest fractional part seen, up to 8.
    ''' </summary>
    Private Sub StatisticsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatisticsToolStripMenuItem.Click

        Dim S_data As String
        Dim Stdw As Double
        Dim StdCheck As Double
        Dim StatisticsForm As New Statistics

        'データホルダー初期化
        StatisticsData.MiniWeightData = 0
        StatisticsData.MaxWeightData = 0
        StatisticsData.AveWeightData = 0
        StatisticsData.TotalWeightData = 0
        StatisticsData.SubWeightData = 0
        StatisticsData.StdWeightData = 0
        StatisticsData.CV = 0

        Dim num As Integer

        Dim formatsize As String

        Dim ekspData() As String
        Dim format As Single = 0
        formatsize = "0"


        ' Row 0 is the header, so data rows are 1 to LastRow. The last row seeds both max and min.
        LastRow = DataSet1.Tables("Table1").Rows.Count - 1
        Try

            If ToolStripMenuItem11.Checked = True Then '重量選定最小値検出
                S_data = DataSet1.Tables("Table1").Rows(LastRow).Item(3)
            ElseIf ToolStripMenuItem12.Checked = True Then
                S_data = DataSet1.Tables("Table1").Rows(LastRow).Item(4)
            ElseIf ToolStripMenuItem13.Checked = True Then
                S_data = DataSet1.Tables("Table1").Rows(LastRow).Item(5)
            End If

        Catch ex As Exception
            ' With no item checked, or no rows, S_data becomes "0", so the maximum and minimum
            ' start at 0.
            S_data = 0

        End Try

        ' Val reads only "." as the decimal separator, so a comma among the first nine characters
        ' is replaced; for example "12,5" becomes "12.5" and Val gives 12.5.
        For x As Integer = 1 To 9  ';  小数点部分の検出
            If Mid(S_data, x, 1) = "," Then
                Mid(S_data, x, 1) = "."
            End If


        Next

        Try
            StatisticsData.MaxWeightData = Val(S_data)
            StatisticsData.MiniWeightData = Val(S_data)

            ' Rows 1 to LastRow are the data rows; the last row, already used as the seed, is
            ' counted once here like every other row.
            For i As Integer = 1 To LastRow

                If ToolStripMenuItem11.Checked = True Then '重量選定最小値検出
                    S_data = DataSet1.Tables("Table1").Rows(i).Item(3)
                ElseIf ToolStripMenuItem12.Checked = True Then
                    S_data = DataSet1.Tables("Table1").Rows(i).Item(4)
                ElseIf ToolStripMenuItem13.Checked = True Then
                    S_data = DataSet1.Tables("Table1").Rows(i).Item(5)
                End If


                For x As Integer = 1 To 9  ';  小数点部分の検出

                    If Mid(S_data, x, 1) = "," Then
                        Mid(S_data, x, 1) = "."
                    End If

                Next


                Try
                    ' Tracks the most digits after "." across rows. A value with no "." has no
                    ' ekspData(1) and leaves format as it is.
                    ekspData = S_data.Split("."c)
                    ' Example: "1.25" followed by "3.5" leaves format at 2, so formatsize becomes
                    ' "0.00".
                    num = Math.Max(format, If(ekspData.Length > 1, ekspData(1).Length, 0))

                    If format < num Then
                        format = num

                    End If
                Catch ex As Exception
                    format = 0

                End Try

                Try
                    StatisticsData.TotalWeightData = StatisticsData.TotalWeightData + Val(S_data)
                Catch ex As System.Exception
                    StatisticsData.TotalWeightData = StatisticsData.TotalWeightData + 0
                End Try


                Try
                    If StatisticsData.MaxWeightData <= Val(S_data) Then
                        StatisticsData.MaxWeightData = Val(S_data)
                    End If

                Catch ex As System.Exception
                    StatisticsData.MaxWeightData = 0
                End Try

                Try
                    If StatisticsData.MiniWeightData >= Val(S_data) Then
                        StatisticsData.MiniWeightData = Val(S_data)
                    End If

                Catch ex As System.Exception
                    StatisticsData.MiniWeightData = 0
                End Try

                Try
                    ' Stdw accumulates the sum of squares used for the standard deviation below.
                    Stdw = Stdw + Math.Pow(Val(S_data), 2)

                Catch ex As System.Exception
                    Stdw = Stdw + 0
                End Try


            Next

            ' A value with more than 8 decimals leaves formatsize at "0".
            If format = 0 Then '  format数字を序数から数字文字列へ
                formatsize = "0"

            ElseIf format = 1 Then
                formatsize = "0.0"

            ElseIf format = 2 Then
                formatsize = "0.00"

            ElseIf format = 3 Then
                formatsize = "0.000"

            ElseIf format = 4 Then
                formatsize = "0.0000"

            ElseIf format = 5 Then
                formatsize = "0.00000"

            ElseIf format = 6 Then
                formatsize = "0.000000"

            ElseIf format = 7 Then
                formatsize = "0.0000000"

            ElseIf format = 8 Then
                formatsize = "0.00000000"
            End If

            StatisticsData.S_TotalWeightData = StatisticsData.TotalWeightData.ToString(formatsize)
            StatisticsData.S_MaxWeightData = StatisticsData.MaxWeightData.ToString(formatsize)
            StatisticsData.S_MiniWeightData = StatisticsData.MiniWeightData.ToString(formatsize)

            ' Counts every row after the header, and the mean divides by this count.
            StatisticsData.DataNum = DataSet1.Tables("Table1").Rows.Count - 1

            Try '  Avalageloop
                StatisticsData.AveWeightData = StatisticsData.TotalWeightData / StatisticsData.DataNum
                StatisticsData.S_AveWeightData = StatisticsData.AveWeightData.ToString(formatsize)
            Catch ex As System.Exception
                StatisticsData.AveWeightData = 0
                StatisticsData.S_AveWeightData = StatisticsData.AveWeightData.ToString(formatsize)
            End Try

            Try ' SubLoop
                StatisticsData.SubWeightData = StatisticsData.MaxWeightData - StatisticsData.MiniWeightData
                StatisticsData.S_SubWeightData = StatisticsData.SubWeightData.ToString(formatsize)
            Catch ex As System.Exception
                StatisticsData.SubWeightData = 0
                StatisticsData.S_SubWeightData = StatisticsData.SubWeightData.ToString(formatsize)
            End Try

            Try
                ' n·Σx² − (Σx)² is rounded through the string format to one decimal more than the
                ' data ("00" when formatsize is "0"), so a tiny residue lands in the zero branch
                ' instead of reaching Math.Sqrt. For 1, 2 and 3: 3·14 − 36 = 6, 6 / (3·2) = 1, and
                ' the deviation is 1.
                StdCheck = StatisticsData.DataNum * Stdw - Math.Pow(StatisticsData.TotalWeightData, 2) ' StdLoop
                StdCheck = StdCheck.ToString(formatsize + "0")

                If StdCheck = 0 Then ' 0の時の処理 
                    StatisticsData.StdWeightData = 0
                    StatisticsData.S_StdWeightData = StatisticsData.StdWeightData.ToString(formatsize + "0")
                Else
                    StatisticsData.StdWeightData = Math.Sqrt((StatisticsData.DataNum * Stdw - Math.Pow(StatisticsData.TotalWeightData, 2)) / (StatisticsData.DataNum * (StatisticsData.DataNum - 1)))
                    StatisticsData.S_StdWeightData = StatisticsData.StdWeightData.ToString(formatsize + "0")
                End If

            Catch ex As System.Exception
                StatisticsData.StdWeightData = 0
                StatisticsData.S_StdWeightData = StatisticsData.StdWeightData.ToString(formatsize + "0")
            End Try

            Try
                ' CV is the deviation as a percentage of the mean; a deviation of 1 and a mean of
                ' 2 give "50.00". A zero mean sets CV to 0 but shows "Error".
                If StatisticsData.AveWeightData = 0 Then
                    StatisticsData.CV = 0
                Else
                    StatisticsData.CV = StatisticsData.StdWeightData / StatisticsData.AveWeightData * 100
                End If

                StatisticsData.S_CV = StatisticsData.CV.ToString("0.00")

                If StatisticsData.AveWeightData = 0 Then
                    StatisticsData.S_CV = "Error"
                End If

            Catch ex As System.Exception
                StatisticsData.S_CV = "Error"

            End Try

            StatisticsForm.ShowDialog(Me)


        Catch ex As System.Exception
            '   StdLoop(Error)
            StatisticsData.S_TotalWeightData = "0"
            ' When a step outside the inner catches fails, the form still opens, showing zero
            ' texts.
            StatisticsData.S_MaxWeightData = "0"
            StatisticsData.S_MiniWeightData = "0"
            StatisticsData.DataNum = 0
            StatisticsData.S_AveWeightData = "0"
            StatisticsData.S_SubWeightData = "0"
            StatisticsData.S_StdWeightData = "0.0"
            StatisticsData.S_CV = "Error"
            StatisticsForm.ShowDialog(Me)
        End Try


    End Sub

    ''' <summary>
    ''' Close raises MainForm_Closing, which calls StopCom again and can still cancel the close.
    ''' </summary>
    Private Sub EndXToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndXToolStripMenuItem.Click

        Call StopCom()
        Me.Close()

    End Sub

    ''' <summary>
    ''' FirstClear 1 asks whether to save. Yes opens the save dialog, and cancelling that dialog
    ''' keeps the form open; Cancel on the question also keeps it open. SaveMySettings runs after
    ''' Yes or No, and whenever FirstClear is 0.
    ''' </summary>
    Private Sub MainForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        Call StopCom()

        If FirstClear = 1 Then

            Dim result As DialogResult = MessageBox.Show("   Will you save this data?", "RsWeight", System.Windows.Forms.MessageBoxButtons.YesNoCancel, System.Windows.Forms.MessageBoxIcon.Exclamation)

            'DataSave (保存) ダイアログ表示
            SaveFileDialog1.FileName = ToolStripTextBox5.Text

            If result = DialogResult.Yes Then


                If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                    ExportCsv(DataTable1, ToolStripTextBox5.Text)

                Else
                    e.Cancel = True
                    Exit Sub
                End If

                Call SaveMySettings()
                ToolStripTextBox5.Text = System.IO.Path.GetFileName(SaveFileDialog1.FileName)

                Chart1.Titles("Name").Text = System.IO.Path.GetFileName(SaveFileDialog1.FileName)
                FirstClear = 0

            ElseIf result = DialogResult.No Then

                Call SaveMySettings()


            ElseIf result = DialogResult.Cancel Then
                e.Cancel = True
                Exit Sub


            Else
            End If
            '
        ElseIf FirstClear = 0 Then

            Call SaveMySettings()

        End If

    End Sub

    ''' <summary>
    ''' ToolStripMenuItem1 and 2 form a pair choosing line width 1 or 2. Line stores the choice,
    ''' which ExportCsv writes into the Axis line; ReadCSV sets Line directly, without going through
    ''' these handlers.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click

        ToolStripMenuItem1.Checked = True
        ToolStripMenuItem2.Checked = False

        Line = 1
        Chart1.Series("Table1").BorderWidth = 1

        Chart1.Series("Table1").Color = Color.Red
        Chart1.Series("Table1").BorderColor = Color.Red
        Chart1.Series("Table1").MarkerColor = Color.Transparent

    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click

        ToolStripMenuItem2.Checked = True
        ToolStripMenuItem1.Checked = False

        Line = 2
        Chart1.Series("Table1").BorderWidth = 2

        Chart1.Series("Table1").Color = Color.Red

        Chart1.Series("Table1").BorderColor = Color.Red
        Chart1.Series("Table1").MarkerColor = Color.Transparent

    End Sub

    ''' <summary>
    ''' ToolStripMenuItem3 and 4 turn markers off (Marker 0) or to size-7 circles (Marker 1); Marker
    ''' is saved in the Axis line, like Line.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click

        ToolStripMenuItem4.Checked = False
        ToolStripMenuItem3.Checked = True

        Marker = 0
        Chart1.Series("Table1").MarkerStyle = MarkerStyle.None
        Chart1.Series("Table1").Color = Color.Red
        Chart1.Series("Table1").BorderColor = Color.Red
        Chart1.Series("Table1").MarkerColor = Color.Transparent

    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click

        ToolStripMenuItem3.Checked = False
        ToolStripMenuItem4.Checked = True

        Marker = 1
        Chart1.Series("Table1").MarkerSize = 7
        Chart1.Series("Table1").MarkerStyle = MarkerStyle.Circle
        Chart1.Series("Table1").Color = Color.Red
        Chart1.Series("Table1").BorderColor = Color.Red
        Chart1.Series("Table1").MarkerColor = Color.Transparent

    End Sub

    ''' <summary>
    ''' DecimalPoint 0 makes ExportCsv separate fields with "," and ToolStripMenuItem6's 1 with ";".
    ''' ReadCSV ignores DecimalPoint and takes its delimiter from the file's first line.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click


        ToolStripMenuItem5.Checked = True
        ToolStripMenuItem6.Checked = False

        DecimalPoint = 0

    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click

        ToolStripMenuItem5.Checked = False
        ToolStripMenuItem6.Checked = True

        DecimalPoint = 1

    End Sub


End Class

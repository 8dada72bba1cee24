''' <summary>
''' On load, fills a nine-row, two-column grid with fixed labels and the preformatted strings held
''' in the StatisticsData module, and sets the header cell from whichever of three MainForm menu
''' items is checked. The header also gets a value from the last row of MainForm's Table1 appended.
''' Printing renders Panel1, which holds the grid and two labels, to a bitmap on a single page.
''' Copying puts the file name, the current time and the grid's eighteen cells on the clipboard as
''' tab-separated text.
''' </summary>
Public Class Statistics

    Private Strprint As String

    Private Sub Statistics_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' x keeps Table1's row count, and the Try block below uses it again as x - 1 to reach the
        ' last row.
        Dim x As Integer
        With DataGridView1
            ' The rows below use indices 0 to 8, nine in all.
            For i As Byte = 0 To 8
                .Rows.Add()
            Next
            .Rows.Item(0).Cells(0).Value = ""
            ' If none of the three items is checked, the header value cell is left unset.
            If MainForm.ToolStripMenuItem11.Checked = True Then
                .Rows.Item(0).Cells(1).Value = MainForm.ToolStripMenuItem11.Text
            ElseIf MainForm.ToolStripMenuItem12.Checked = True Then
                .Rows.Item(0).Cells(1).Value = MainForm.ToolStripMenuItem12.Text
            ElseIf MainForm.ToolStripMenuItem13.Checked = True Then
                .Rows.Item(0).Cells(1).Value = MainForm.ToolStripMenuItem13.Text
            End If
            .Rows.Item(1).Cells(0).Value = "N"
            .Rows.Item(2).Cells(0).Value = "Total"
            .Rows.Item(3).Cells(0).Value = "Maximum"
            .Rows.Item(4).Cells(0).Value = "Minimum"
            .Rows.Item(5).Cells(0).Value = "R"
            .Rows.Item(6).Cells(0).Value = "Average"
            .Rows.Item(7).Cells(0).Value = "Std Dev"
            .Rows.Item(8).Cells(0).Value = "CV(%)"

            x = MainForm.DataSet1.Tables("Table1").Rows.Count
            ' Only a count of exactly one blanks the values; a count of zero goes to the Else
            ' branch and shows whatever the module strings hold.
            If x = 1 Then
                .Rows.Item(1).Cells(1).Value = ""
                .Rows.Item(2).Cells(1).Value = ""
                .Rows.Item(3).Cells(1).Value = ""
                .Rows.Item(4).Cells(1).Value = ""
                .Rows.Item(5).Cells(1).Value = ""
                .Rows.Item(6).Cells(1).Value = ""
                .Rows.Item(7).Cells(1).Value = ""
                .Rows.Item(8).Cells(1).Value = ""
            Else
                .Rows.Item(1).Cells(1).Value = DataNum.ToString
                .Rows.Item(2).Cells(1).Value = S_TotalWeightData
                .Rows.Item(3).Cells(1).Value = S_MaxWeightData
                .Rows.Item(4).Cells(1).Value = S_MiniWeightData
                .Rows.Item(5).Cells(1).Value = S_SubWeightData
                .Rows.Item(6).Cells(1).Value = S_AveWeightData
                .Rows.Item(7).Cells(1).Value = S_StdWeightData
                .Rows.Item(8).Cells(1).Value = S_CV

            End If

        End With
        ' Column 4, 5 or 6 of the last row of Table1 follows the mode. If the lookup throws, the
        ' header keeps the plain mode text set above.
        Try
            ' With five rows in Table1, for example, x - 1 is 4, so the fifth row's column 4 is
            ' used. With zero rows, x - 1 is -1, the lookup throws, and the Catch restores the
            ' plain text.
            If MainForm.ToolStripMenuItem11.Checked = True Then
                DataGridView1.Rows.Item(0).Cells(1).Value = MainForm.ToolStripMenuItem11.Text & "(" & MainForm.DataSet1.Tables("Table1").Rows.Item(x - 1)(4) & ")"
            ElseIf MainForm.ToolStripMenuItem12.Checked = True Then
                DataGridView1.Rows.Item(0).Cells(1).Value = MainForm.ToolStripMenuItem12.Text & "(" & MainForm.DataSet1.Tables("Table1").Rows.Item(x - 1)(5) & ")"
            ElseIf MainForm.ToolStripMenuItem13.Checked = True Then
                DataGridView1.Rows.Item(0).Cells(1).Value = MainForm.ToolStripMenuItem13.Text & "(" & MainForm.DataSet1.Tables("Table1").Rows.Item(x - 1)(6) & ")"
            End If
        Catch ex As Exception
            If MainForm.ToolStripMenuItem11.Checked = True Then
                DataGridView1.Rows.Item(0).Cells(1).Value = MainForm.ToolStripMenuItem11.Text
            ElseIf MainForm.ToolStripMenuItem12.Checked = True Then
                DataGridView1.Rows.Item(0).Cells(1).Value = MainForm.ToolStripMenuItem12.Text
            ElseIf MainForm.ToolStripMenuItem13.Checked = True Then
                DataGridView1.Rows.Item(0).Cells(1).Value = MainForm.ToolStripMenuItem13.Text
            End If
        End Try

        DataGridView1.AutoResizeColumns()

    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        'Create a print document and set up the print dialog box.
        Dim pd As New System.Drawing.Printing.PrintDocument
        ' Only this one page is produced, because the handler sets HasMorePages to False.
        AddHandler pd.PrintPage, AddressOf pd_PrintPage

        Dim dlg As New PrintDialog
        ' The dialog is given the document's own PrinterSettings object, so the printer chosen in
        ' the dialog is the one pd.Print uses.
        dlg.PrinterSettings = pd.PrinterSettings

        'Print the document.
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            pd.Print()
        End If
    End Sub

    Private Sub pd_PrintPage(ByVal sender As Object, _
        ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        ' The grid is shifted down 40 pixels to make room for the labels while capturing, and the
        ' end of the handler moves it back to 0,0.
        DataGridView1.Location = New Point(0, 40)
        Label1.Visible = True
        Label2.Visible = True
        Label1.Text = MainForm.Chart1.Titles("Date").Text
        Label2.Text = MainForm.Chart1.Titles("Name").Text
        ' The bitmap is the size of Panel1 and is drawn at offset 20,10 on the page at that same
        ' size.
        Dim bmp As Bitmap = New Bitmap(Panel1.Width, Panel1.Height)
        Panel1.DrawToBitmap(bmp, New Rectangle(0, 0, Panel1.Width, Panel1.Height))
        ' Mono's DrawToBitmap paints no child controls, so each visible one is drawn at its place.
        For Each Child As Control In Panel1.Controls
            If Child.Visible Then Child.DrawToBitmap(bmp, Child.Bounds)
        Next
        e.Graphics.DrawImage(bmp, 20, 10, Panel1.Width, Panel1.Height)

        e.HasMorePages = False
        ' The bitmap is disposed only after DrawImage has copied it to the page.
        bmp.Dispose()
        DataGridView1.Location = New Point(0, 0)
        Label1.Visible = False
        Label2.Visible = False
        Label1.Text = ""
        ' Clearing the labels and hiding them again leaves the on-screen form as it was before
        ' printing.
        Label2.Text = ""

    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        Dim data As String = ""
        ' Assigning Now to a String converts the date and time with the current culture's format.
        Dim TimeData As String = Now

        Clipboard.Clear()
        data = StatisticsData.FileName & vbCrLf & TimeData & vbCrLf

        With DataGridView1
            ' Each of the nine rows becomes one line: a leading tab, the label, a tab, the value
            ' and a line break.
            For i As Byte = 0 To 8
                data &= vbTab

                For j As Byte = 0 To 1
                    If j = 0 Then
                        data = data + .Rows(i).Cells(j).Value & vbTab
                    ElseIf j = 1 Then
                        data = data + .Rows(i).Cells(j).Value & vbCrLf
                    End If
                Next

            Next
        End With

        Clipboard.SetText(data)

    End Sub


End Class

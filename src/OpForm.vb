''' <summary>
''' The edit dialog of the main window. Its caption names what is edited: "Remarks", "X mini",
''' "X max", "Y mini", "Y max", "Title" (a header cell of row 0) or "Data" (a logged value).
''' OK carries the text back to the main window; closing it otherwise changes nothing.
''' </summary>
Public Class OpForm
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim NewText As String = TextBox1.Text
        Dim Area As DataVisualization.Charting.ChartArea = MainForm.Chart1.ChartAreas("ChartArea1")
        Select Case Text
            Case "Remarks"
                MainForm.RemarksLabel.Text = NewText
                MainForm.Chart1.Titles("Remarks").Text = NewText
            Case "X mini"
                TakeLimit(NewText, MainForm.XminiButton, MainForm.XautoCheckBox, Sub(v) Area.AxisX.Minimum = v)
            Case "X max"
                TakeLimit(NewText, MainForm.XmaxButton, MainForm.XautoCheckBox, Sub(v) Area.AxisX.Maximum = v)
            Case "Y mini"
                TakeLimit(NewText, MainForm.YminiButton, MainForm.YautoCheckBox, Sub(v) Area.AxisY.Minimum = v)
            Case "Y max"
                TakeLimit(NewText, MainForm.YmaxButton, MainForm.YautoCheckBox, Sub(v) Area.AxisY.Maximum = v)
            Case "Title"
                ' Header cells 3 to 5 give the captions of the three Y-Axis menu items.
                Dim Items As ToolStripMenuItem() = {MainForm.ToolStripMenuItem11, MainForm.ToolStripMenuItem12, MainForm.ToolStripMenuItem13}
                For Column As Integer = 3 To 5
                    If MainForm.DataGridView1.Item(Column, 0).Selected Then
                        MainForm.DataGridView1.Item(Column, 0).Value = NewText
                        Items(Column - 3).Text = NewText
                    End If
                Next
            Case "Data"
                MainForm.DataGridView1.CurrentCell.Value = NewText
                ' Asks the main window to redraw the chart.
                StatisticsData.OpForm_F = 1
        End Select
        Me.Close()
    End Sub

    ''' <summary>Each time the dialog opens, its text is selected in the focused box, so typing replaces it and Enter takes it.</summary>
    Private Sub OpForm_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Visible Then
            TextBox1.Select()
            TextBox1.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Puts a scale limit on its button, and on the chart while that axis is not on auto. A limit
    ''' that is not a number is not taken, since the main window reads the captions back with CDbl.
    ''' </summary>
    Private Sub TakeLimit(ByVal NewText As String, ByVal Limit As Button, ByVal Auto As CheckBox, ByVal Apply As Action(Of Double))
        If Not MainForm.Validation.IsNumeric(NewText) Then Exit Sub
        Limit.Text = NewText
        If Not Auto.Checked Then Apply(CDbl(NewText))
    End Sub
End Class

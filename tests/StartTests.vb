Public Class StartTests
    <Fact>
    Sub MainWindowOpensWithHeaderRowCommandsAndChart()
        Dim main = Ui.Main()
        Ui.Run(Sub()
                   Assert.Equal({"No.", "Date", "Time", "Header", "Data", "Unit"}, Enumerable.Range(0, 6).Select(Function(c) CStr(main.DataGridView1(c, 0).Value)))
                   Assert.Contains("Q", main.ComboBox1.Items.Cast(Of String)())
                   Dim points = main.Chart1.Series("Table1").Points
                   Assert.Equal(1, points.Count)
                   Assert.Equal(0.0, points(0).XValue)
                   Assert.Equal(0.0, points(0).YValues(0))
                   Assert.Equal("New.csv", main.Chart1.Titles("Name").Text)
               End Sub)
    End Sub
End Class

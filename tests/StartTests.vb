''' <summary>
''' Checks what Ui.Main captured when it first showed the window: header row, the command list
''' containing Q, chart points (0,0) and the name New.csv.
''' </summary>
Public Class StartTests
    <Fact>
    Sub MainWindowOpensWithHeaderRowCommandsAndChart()
        Ui.Main()
        Assert.Equal({"No.", "Date", "Time", "Header", "Data", "Unit"}, Ui.Opened.Header)
        Assert.Contains("Q", Ui.Opened.Commands)
        Assert.Equal({0.0, 0.0}, Ui.Opened.Points)
        Assert.Equal("New.csv", Ui.Opened.Name)
    End Sub
End Class

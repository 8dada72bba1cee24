Imports System.Diagnostics

''' <summary>Starts the balance stand-in on /dev/ttyS21 with three readings.</summary>
Public Class Balance
    Implements IDisposable
    Public Const Port As String = "/dev/ttyS21"
    Private ReadOnly Process As Process

    Public Sub New()
        ' Each of the three readings ends in LF. The script gets the file and the port path as its
        ' arguments.
        Dim readings As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(readings, "ST,+00012.50  g" & vbLf & "ST,+00013.75  g" & vbLf & "US,-00001.25  g" & vbLf)
        ' setsid starts the script in a session of its own. UseShellExecute False runs setsid
        ' directly rather than through the shell.
        Process = Process.Start(New ProcessStartInfo("setsid", IO.Path.Combine(Ui.Root(), "stubs", "balance.sh") & " " & readings & " " & Port) With {.UseShellExecute = False})
        ' Waits up to 5 s, polling every 50 ms, for the port path to appear, and returns either
        ' way.
        Dim limit As Date = Now.AddSeconds(5)
        While Not IO.File.Exists(Port) AndAlso Now < limit
            Threading.Thread.Sleep(50)
        End While
    End Sub

    ''' <summary>
    ''' Kills every process whose command line matches the script with this port, and then any whose
    ''' command line contains link= followed by the port.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Process.Start("pkill", "-f ""balance.sh .* " & Port & """").WaitForExit()
        Process.Start("pkill", "-f ""link=" & Port & """").WaitForExit()
    End Sub
End Class

''' <summary>
''' xUnit makes one Balance for all tests of this class and disposes it after the last one.
''' </summary>
Public Class SerialTests
    Implements IClassFixture(Of Balance)

    Private ReadOnly Main As WindowsApplication1.MainForm = Ui.Main()

    ''' <summary>
    ''' Starts each test from a new log. The port menu's hover handler runs before the port is
    ''' selected, then the command is set to Q, the repeat flag to repeat and the repeat box to 1.
    ''' </summary>
    Private Sub Prepare(ByVal port As String, ByVal repeat As Boolean)
        Ui.Fresh()
        Ui.Handler("ComPortCToolStripMenuItem_MouseHover", Nothing, EventArgs.Empty)
        Ui.Run(Sub()
                   Main.COM1ToolStripComboBox1.SelectedItem = port
                   Main.ComboBox1.Text = "Q"
                   Main.CheckBox1.Checked = repeat
                   Main.RepeatTextBox.Text = "1"
               End Sub)
    End Sub

    <Fact>
    Sub StartWithRepeatLogsEachReadingSplitIntoHeaderDataUnitUntilStop()
        Prepare(Balance.Port, True)
        Ui.Run(Sub() Main.Button1.PerformClick())
        ' Four rows means the header plus three readings.
        Ui.WaitFor(Function() Main.DataSet1.Tables("Table1").Rows.Count >= 4)
        Ui.Run(Sub() Main.Button1.PerformClick())
        ' Three readings in a row from the balance are its three lines, in turn.
        Dim logged = Ui.Rows().Skip(1).Take(3).Select(Function(r) String.Join("|", r.Skip(3).Take(3))).ToList()
        Assert.Equal({"ST|+00012.50|g", "ST|+00013.75|g", "US|-00001.25|g"}, logged.OrderBy(Function(r) r))
        Ui.Run(Sub()
                   Assert.False(Main.SerialPort1.IsOpen)
                   Assert.Equal("Start", Main.Button1.Text)
                   Dim points = Main.Chart1.Series("Table1").Points
                   ' The chart points are sorted for the same reason, so -1.25, 12.5 and 13.75
                   ' match in any order.
                   Assert.Equal({-1.25, 12.5, 13.75}, points.Take(3).Select(Function(p) p.YValues(0)).OrderBy(Function(y) y))
               End Sub)
    End Sub

    <Fact>
    Sub StartAloneSendsNothingAndTheCommandButtonSendsOnce()
        Prepare(Balance.Port, False)
        Ui.Run(Sub() Main.Button1.PerformClick())
        ' Without repeat, Start alone must add nothing: after 500 ms only the header row is there.
        Threading.Thread.Sleep(500)
        Assert.Equal(1, Ui.Rows().Count)
        Ui.Run(Sub() Main.Button6.PerformClick())
        ' Button6 must add exactly one row. The received-data label is then awaited before
        ' stopping.
        Ui.WaitFor(Function() Main.DataSet1.Tables("Table1").Rows.Count = 2)
        Ui.WaitFor(Function() Main.ReceivedDataLabel.Text <> "")
        Ui.Run(Sub() Main.Button1.PerformClick())
        Assert.Equal(2, Ui.Rows().Count)
    End Sub

    <Fact>
    Sub StartWithoutAPortThatOpensSaysCanNotOpen()
        ' With no port selected, the next new window is expected to be a message box answered with
        ' OK.
        Prepare(Nothing, False)
        Dim answered As Boolean = False
        Ui.Answer(Nothing, "OK", Sub(f) answered = True)
        Ui.Run(Sub() Main.Button1.PerformClick())
        Assert.True(answered)
        Ui.Run(Sub()
                   Assert.False(Main.SerialPort1.IsOpen)
                   Assert.Equal("Start", Main.Button1.Text)
               End Sub)
    End Sub

    ''' <summary>Runs <paramref name="body"/> with the program set to <paramref name="port"/>, one end of a
    ''' pseudo-terminal pair whose other end is <see cref="PeerOf"/>.</summary>
    Private Shared Function PeerOf(ByVal port As String) As String
        ' The peer path is built in /tmp from the port's file name, so /dev/ttyS22 gives
        ' /tmp/ttyS22.peer.
        Return "/tmp/" & IO.Path.GetFileName(port) & ".peer"
    End Function

    Private Sub OnPortPair(ByVal port As String, ByVal body As Action)
        ' Two raw, non-echoing pseudo-terminals are linked at port and at its peer. The program
        ' uses one end and the test reads and writes the other.
        Dim pair As Process = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,link=" & port & " pty,raw,echo=0,link=" & PeerOf(port)) With {.UseShellExecute = False})
        Try
            Ui.WaitFor(Function() IO.File.Exists(PeerOf(port)))
            Prepare(port, False)
            body()
        Finally
            ' Runs even when body throws, so the pair never outlives the test.
            Process.Start("kill", pair.Id.ToString()).WaitForExit()
        End Try
    End Sub

    <Fact>
    Sub ALineOfOver1000CharactersWithoutCrIsACommunicationError()
        OnPortPair("/dev/ttyS22", Sub()
            Ui.Run(Sub() Main.Button1.PerformClick())
            Using peer As New IO.FileStream(PeerOf("/dev/ttyS22"), IO.FileMode.Open)
                ' Eleven chunks of 100 'A's, 30 ms apart, give 1100 characters with no CR.
                For i As Integer = 1 To 11
                    peer.Write(Text.Encoding.ASCII.GetBytes(New String("A"c, 100)), 0, 100)
                    peer.Flush()
                    Threading.Thread.Sleep(30)
                Next
            End Using
            Ui.WaitFor(Function() Application.OpenForms.Cast(Of Form).Any(Function(f) f.Text = "Error" AndAlso f.Visible))
            Ui.Run(Sub()
                       Dim errors = Application.OpenForms.Cast(Of Form).First(Function(f) f.Text = "Error")
                       Assert.Contains("Communication Error !", errors.Controls("ErrorText1").Text)
                       ' The error window is closed with its own button. The main Button1 then
                       ' stops logging.
                       DirectCast(errors.Controls("Button1"), Button).PerformClick()
                       Assert.False(errors.Visible)
                       Main.Button1.PerformClick()
                   End Sub)
        End Sub)
    End Sub

    <Fact>
    Sub TwoReadingsInOneChunkAreLoggedInTurn()
        OnPortPair("/dev/ttyS24", Sub()
            Ui.Run(Sub() Main.Button1.PerformClick())
            Using peer As New IO.FileStream(PeerOf("/dev/ttyS24"), IO.FileMode.Open)
                ' Both CRLF-terminated readings go out in one write, so they can reach the program
                ' as a single chunk.
                Dim both As Byte() = Text.Encoding.ASCII.GetBytes("ST,+00012.50  g" & vbCrLf & "ST,+00013.75  g" & vbCrLf)
                peer.Write(both, 0, both.Length)
            End Using
            Ui.WaitFor(Function() Main.DataSet1.Tables("Table1").Rows.Count = 3)
            Ui.Run(Sub() Main.Button1.PerformClick())
            ' Column 4 is Data, and the rows must keep the order in which the readings were sent.
            Assert.Equal({"+00012.50", "+00013.75"}, Ui.Rows().Skip(1).Select(Function(r) r(4)))
        End Sub)
    End Sub

    <Fact>
    Sub SerialSettingsAreUsedWhenThePortOpensAndComeBackCheckedAtTheNextStart()
        Prepare(Balance.Port, False)
        Ui.Run(Sub()
                   Main.BaudRateToolStripMenuItem9600.PerformClick()
                   Main.ParityToolStripMenuItemNone.PerformClick()
                   Main.LengthToolStripMenuItem8.PerformClick()
                   Main.StopBitToolStripMenuItem2.PerformClick()
                   Main.Button1.PerformClick()
                   Assert.True(Main.SerialPort1.IsOpen)
                   Assert.Equal(9600, Main.SerialPort1.BaudRate)
                   Assert.Equal(IO.Ports.Parity.None, Main.SerialPort1.Parity)
                   Assert.Equal(8, Main.SerialPort1.DataBits)
                   Assert.Equal(IO.Ports.StopBits.Two, Main.SerialPort1.StopBits)
                   Main.Button1.PerformClick()
                   ' Two of the checks are cleared after Stop. LoadMySettings must bring them
                   ' back, together with the port, so they come from what was stored rather than
                   ' from the menu state.
                   Main.BaudRateToolStripMenuItem9600.Checked = False
                   Main.StopBitToolStripMenuItem2.Checked = False
               End Sub)
        Ui.Handler("LoadMySettings")
        Ui.Run(Sub()
                   Assert.True(Main.BaudRateToolStripMenuItem9600.Checked)
                   Assert.True(Main.StopBitToolStripMenuItem2.Checked)
                   Assert.Equal(Balance.Port, Main.COM1ToolStripComboBox1.Text)
               End Sub)
    End Sub

    <Fact>
    Sub AutoStopEndsLoggingByItself()
        Prepare(Balance.Port, True)
        Ui.Run(Sub()
                   ' CheckBox2 is cleared again at the end so later tests do not stop by
                   ' themselves.
                   Main.CheckBox2.Checked = True
                   Main.AutostopTextBox.Text = "0.02"
                   Main.Button1.PerformClick()
               End Sub)
        ' Logging must be seen to start and then to end without the test clicking Stop.
        Ui.WaitFor(Function() Main.Button1.Text = "Stop")
        Ui.WaitFor(Function() Main.Button1.Text = "Start")
        Ui.Run(Sub()
                   Main.CheckBox2.Checked = False
                   Assert.False(Main.SerialPort1.IsOpen)
               End Sub)
    End Sub

    <Fact>
    Sub TheSecondsBoxTakesOnlyNumbersAndEnterRevertsABadEntry()
        Ui.Run(Sub() Main.RepeatTextBox.Text = "2")
        Dim letter As New KeyPressEventArgs("a"c)
        ' A letter must come back marked Handled, which keeps it out of the box.
        Ui.Handler("RepeatTextBox_KeyPress", Main.RepeatTextBox, letter)
        Assert.True(letter.Handled)
        ' Enter on "2" comes first, so "2" is the value that the bad entry "1..5" must return to.
        Ui.Handler("RepeatTextBox_KeyPress", Main.RepeatTextBox, New KeyPressEventArgs(ChrW(13)))
        Ui.Run(Sub() Main.RepeatTextBox.Text = "1..5")
        Ui.Handler("RepeatTextBox_KeyPress", Main.RepeatTextBox, New KeyPressEventArgs(ChrW(13)))
        Ui.Run(Sub() Assert.Equal("2", Main.RepeatTextBox.Text))
    End Sub

    <Fact>
    Sub ATypedCommandJoinsTheListAndIsWhatGoesOut()
        OnPortPair("/dev/ttyS23", Sub()
            Ui.Run(Sub() Main.ComboBox1.Text = "SIR")
            ' Enter on the typed command must add it to the list before Start and the send button
            ' are clicked.
            Ui.Handler("ComboBox1_KeyDown", Main.ComboBox1, New KeyEventArgs(Keys.Enter))
            Ui.Run(Sub()
                       Assert.Contains("SIR", Main.ComboBox1.Items.Cast(Of String)())
                       Main.Button1.PerformClick()
                       Main.Button6.PerformClick()
                   End Sub)
            Using peer As New IO.FileStream(PeerOf("/dev/ttyS23"), IO.FileMode.Open)
                Dim sent(4) As Byte
                ' The peer must receive exactly the typed command followed by CRLF, five bytes in
                ' all.
                Assert.Equal(5, peer.Read(sent, 0, 5))
                Assert.Equal("SIR" & vbCrLf, Text.Encoding.ASCII.GetString(sent))
            End Using
            Ui.Run(Sub() Main.Button1.PerformClick())
        End Sub)
    End Sub
End Class

''' <summary>How Timer3_Tick splits one reading into the Header, Data and Unit of its row.</summary>
Public Class ReadingTests
    ''' <summary>
    ''' Worked cases: decimal comma output turns "+00012.50" into "+00012,50". Comma input with
    ''' period output gives "+00012.50". "+9999999+19" splits into "+9999999E" and unit "+19". "OL
    ''' - E" keeps its spaces in the header. "OK" gives header "O". "1234" has no header.
    ''' </summary>
    <Theory>
    <InlineData("ST,+00012.50  g", False, "ST", "+00012.50", "g")>
    <InlineData("ST,-00001.25  g", False, "ST", "-00001.25", "g")>
    <InlineData("ST,+00012.50  g", True, "ST", "+00012,50", "g")>
    <InlineData("ST,+00012,50  g", False, "ST", "+00012.50", "g")>
    <InlineData("ST,+9999999+19  g", False, "ST", "+9999999E", "+19")>
    <InlineData("OL    - E", False, "OL    ", "-E", "")>
    <InlineData("OK", False, "O", "OK", "")>
    <InlineData("1234", False, "", "1234", "")>
    Sub AReadingIsSplitIntoHeaderDataAndUnit(ByVal reading As String, ByVal decimalComma As Boolean, ByVal header As String, ByVal data As String, ByVal unit As String)
        Dim main = Ui.Main()
        Ui.Fresh()
        ' ToolStripMenuItem6 is used for comma output and ToolStripMenuItem5 otherwise.
        ' ToolStripMenuItem5 is clicked again after logging, so the shared window is left with
        ' period output.
        Ui.Run(Sub() CType(If(decimalComma, main.ToolStripMenuItem6, main.ToolStripMenuItem5), ToolStripMenuItem).PerformClick())
        Ui.Log(reading)
        Ui.Run(Sub() main.ToolStripMenuItem5.PerformClick())
        Dim rows = Ui.Rows()
        Assert.Equal(2, rows.Count)
        ' Columns 3 to 5 of the single reading row are Header, Data and Unit.
        Assert.Equal({header, data, unit}, rows(1).Skip(3).Take(3))
    End Sub
End Class

' Sets up the main form of a serial-port measurement tool: it restores saved port, chart and
' repeat settings into menus and fields, fills the command list, and writes everything back when a
' run starts. The Start/Stop button and the resend button open the port, send a command, and
' optionally start Timer1, which resends on the interval read from RepeatTextBox. Timer1 stops the
' run at 50000 data points. Timer2 blinks the window icon while the port is open. Load must run
' LoadMySettings before the chart and grid setup, and SaveMySettings runs on every Start so the
' saved values match the port settings in use.
Imports System.IO.Ports
Imports Microsoft.VisualBasic
Imports VB = Microsoft.VisualBasic

Imports System.Threading           'Threadを使用するNamespace
Imports System.Drawing.Drawing2D   '追加
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Minor and Build are joined with no dot between them, so version 1.2.3 shows as
        ' "Ver.1.23", followed directly by the assembly Description that LoadCommand also uses to
        ' choose its command set.
        Me.Text = My.Application.Info.ProductName & " Ver." & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & My.Application.Info.Version.Build & My.Application.Info.Description
        ' Settings are loaded first so that xmax, xmini, ymax, ymini, Line, Marker and the axis
        ' fields hold their saved values before Chart_Set and DataGridView_Start run.
        LoadMySettings()
        LoadCommand()
        startChart = 0
        stoptime = 0
        Chart_Set()
        DataGridView_Start()
        FirstDelete = 0
        Button6.Enabled = False
        FirstClear = 0
        ANDcheck = 0
        Chart1.Titles("Final").Visible = False
        Chart1.Titles("FValue").Visible = False
        SplitContainer1.FixedPanel = FixedPanel.Panel1 'SplitContainer1フォームリサイズONOFF
        SplitContainer2.FixedPanel = FixedPanel.Panel2
        SplitContainer3.FixedPanel = FixedPanel.Panel2
        SplitContainer4.FixedPanel = FixedPanel.Panel2
        ' Only the first three columns are locked here; Start later makes the whole grid
        ' read-only.
        DataGridView1.Columns(0).ReadOnly = True '単位カラムグレーアウト
        DataGridView1.Columns(1).ReadOnly = True
        DataGridView1.Columns(2).ReadOnly = True
    End Sub

    Public Sub MainForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        'データグリッドビュー選択解除
        Me.DataGridView1.CurrentCell = Nothing
    End Sub

    ''' <summary>
    ''' Copies each saved value into its field and ticks the matching menu item. A saved value that
    ''' matches none of the listed choices leaves every item in that menu unticked, although the
    ''' field still holds the value.
    ''' </summary>
    Private Sub LoadMySettings()
        SerialPort1.ReadBufferSize = My.Settings.ReadBufferSize
        Dim portname As String
        ' The saved port is shown only if it is among the ports present now; otherwise the combo
        ' text is left as it was.
        Dim getport() As String = SerialPort.GetPortNames()
        COM1ToolStripComboBox1.Items.Clear()
        For Each portname In getport
            COM1ToolStripComboBox1.Items.Add(portname)
            If portname = My.Settings.Port Then
                COM1ToolStripComboBox1.Text = My.Settings.Port
            End If
        Next portname
        BaudRateB = My.Settings.BaudRate
        If BaudRateB = 600 Then
            BaudRateToolStripMenuItem600.CheckState = CheckState.Checked
        Else
            If BaudRateB = 1200 Then
                BaudRateToolStripMenuItem1200.CheckState = CheckState.Checked
            Else
                If BaudRateB = 2400 Then
                    BaudRateToolStripMenuItem2400.CheckState = CheckState.Checked
                Else
                    If BaudRateB = 4800 Then
                        BaudRateToolStripMenuItem4800.CheckState = CheckState.Checked
                    Else
                        If BaudRateB = 9600 Then
                            BaudRateToolStripMenuItem9600.CheckState = CheckState.Checked
                        Else
                            If BaudRateB = 14400 Then
                                BaudRateToolStripMenuItem14400.CheckState = CheckState.Checked
                            Else
                                If BaudRateB = 19200 Then
                                    BaudRateToolStripMenuItem19200.CheckState = CheckState.Checked
                                Else
                                    If BaudRateB = 28800 Then
                                        BaudRateToolStripMenuItem28800.CheckState = CheckState.Checked
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ParityP = My.Settings.Parity
        If ParityP = "None" Then
            ParityToolStripMenuItemNone.CheckState = CheckState.Checked
        Else
            If ParityP = "Odd" Then
                ParityToolStripMenuItemOdd.CheckState = CheckState.Checked
            Else
                If ParityP = "Even" Then
                    ParityToolStripMenuItemEven.CheckState = CheckState.Checked
                End If
            End If
        End If

        LengthL = My.Settings.Length
        If LengthL = 7 Then
            LengthToolStripMenuItem7.CheckState = CheckState.Checked
        Else
            If LengthL = 8 Then
                LengthToolStripMenuItem8.CheckState = CheckState.Checked
            End If
        End If

        StopBitS = My.Settings.Stopbit
        If StopBitS = 1 Then
            StopBitToolStripMenuItem1.CheckState = CheckState.Checked
        Else
            ' The stop-bit field is compared with 1.5 as well as with whole numbers, so it must
            ' hold a fractional type for the middle item ever to be ticked.
            If StopBitS = 1.5 Then
                StopBitToolStripMenuItem15.CheckState = CheckState.Checked
            Else
                If StopBitS = 2 Then
                    StopBitToolStripMenuItem2.CheckState = CheckState.Checked
                End If
            End If
        End If

        TerminatorT = My.Settings.Terminator
        If TerminatorT = "CR/LF" Then
            TerminatorToolStripMenuItemCRLF.CheckState = CheckState.Checked
        Else
            If TerminatorT = "CR" Then
                TerminatorToolStripMenuItemCR.CheckState = CheckState.Checked
            End If
        End If

        RepeatTextBox.Text = My.Settings.Interval
        ComboBox1.Text = My.Settings.Command

        XmaxButton.Text = My.Settings.xmaxscale
        ' Each scale value goes through the button text into its field, so the field takes
        ' whatever text was stored, e.g. "100" gives xmax 100.
        xmax = XmaxButton.Text
        XminiButton.Text = My.Settings.xminiscale
        xmini = XminiButton.Text
        YmaxButton.Text = My.Settings.ymaxscale
        ymax = YmaxButton.Text
        YminiButton.Text = My.Settings.yminiscale
        ymini = YminiButton.Text

        If My.Settings.xauto = 1 Then
            XautoCheckBox.Checked = True
        Else
            ' Any stored value other than 1 is changed to 0 in memory. It reaches the settings
            ' file only when SaveMySettings calls Save.
            My.Settings.xauto = 0
        End If
        If My.Settings.yauto = 1 Then
            YautoCheckBox.Checked = True
        Else
            My.Settings.yauto = 0
        End If

        Line = My.Settings.Line
        Marker = My.Settings.Marker
        ' A value of 1 ticks ToolStripMenuItem6. Every other value, including 0, ticks
        ' ToolStripMenuItem5, while DecimalPoint keeps the raw value either way.
        If My.Settings.DecimalPoint = 1 Then
            DecimalPoint = My.Settings.DecimalPoint
            ToolStripMenuItem6.CheckState = CheckState.Checked
        Else
            DecimalPoint = My.Settings.DecimalPoint
            ToolStripMenuItem5.CheckState = CheckState.Checked
        End If

        XAxis = My.Settings.XAxis
        YAxis = My.Settings.YAxis
        AutoS = My.Settings.AutoS
        RepeatT = My.Settings.RepaetT
        AutoT = My.Settings.AutoT
    End Sub

    ''' <summary>
    ''' Runs on every Start, before the port is opened, so the file always holds the settings of the
    ''' latest run.
    ''' </summary>
    Private Sub SaveMySettings()
        My.Settings.ReadBufferSize = SerialPort1.ReadBufferSize 'シリアル通信バッファ
        My.Settings.Port = COM1ToolStripComboBox1.Text
        My.Settings.BaudRate = BaudRateB
        My.Settings.Parity = ParityP
        My.Settings.Length = LengthL
        My.Settings.Stopbit = StopBitS
        My.Settings.Terminator = TerminatorT

        My.Settings.Repeat = (CheckBox1.CheckState)
        ' Text that is not numeric leaves the stored Interval unchanged, so the next load restores
        ' the last valid value.
        If Validation.IsNumeric(RepeatTextBox.Text) Then
            My.Settings.Interval = CDbl(RepeatTextBox.Text) 'インターバル秒数
        End If
        My.Settings.Command = ComboBox1.Text

        My.Settings.xmaxscale = XmaxButton.Text
        My.Settings.xminiscale = XminiButton.Text
        My.Settings.ymaxscale = YmaxButton.Text
        My.Settings.yminiscale = YminiButton.Text

        If XautoCheckBox.Checked = True Then
            My.Settings.xauto = 1
        Else
            My.Settings.xauto = 0
        End If
        If YautoCheckBox.Checked = True Then
            My.Settings.yauto = 1
        Else
            My.Settings.yauto = 0
        End If

        My.Settings.Line = Line
        My.Settings.Marker = Marker
        My.Settings.DecimalPoint = DecimalPoint
        My.Settings.XAxis = XAxis
        My.Settings.YAxis = YAxis
        My.Settings.AutoS = AutoS
        My.Settings.RepaetT = RepeatT
        My.Settings.AutoT = AutoT
        My.Settings.Save()
    End Sub

    '********************コマンドのロード********************
    Private Sub LoadCommand()
        Dim MyTools As String
        MyTools = My.Application.Info.Description
        ' The command list depends only on the assembly Description: "M" and "V" each get their
        ' own set, and any other value, including empty, gets the default set.
        Select Case MyTools
            Case "M"
                ComboBox1.Items.Add("PROGRAM")
                ComboBox1.Items.Add("UP")
                ComboBox1.Items.Add("DOWN")
                ComboBox1.Items.Add("SERECT")
                ComboBox1.Items.Add("ENTER")
                ComboBox1.Items.Add("RESET")
                ComboBox1.Items.Add("STOP")
                ComboBox1.Items.Add("START")
                ComboBox1.Items.Add("C")
                ComboBox1.Items.Add("SIR")
                ComboBox1.Items.Add("QM")
                ComboBox1.Items.Add("Q")
            Case "V"
                ComboBox1.Items.Add("HOLD")
                ComboBox1.Items.Add("MODE")
                ComboBox1.Items.Add("PRINT")
                ComboBox1.Items.Add("START")
                ComboBox1.Items.Add("STOP")
                ComboBox1.Items.Add("C")
                ComboBox1.Items.Add("SIR")
                ComboBox1.Items.Add("QM")
                ComboBox1.Items.Add("Q")
            Case Else
                ComboBox1.Items.Add("P")
                ComboBox1.Items.Add("SMP")
                ComboBox1.Items.Add("PRT")
                ComboBox1.Items.Add("U")
                ComboBox1.Items.Add("Z")
                ComboBox1.Items.Add("R")
                ComboBox1.Items.Add("CAL")
                ComboBox1.Items.Add("RNG")
                ComboBox1.Items.Add("Q")
        End Select
    End Sub

    Private Sub ComPortCToolStripMenuItem_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComPortCToolStripMenuItem.MouseHover
        Dim portname As String
        Dim getport() As String = SerialPort.GetPortNames()
        COM1ToolStripComboBox1.Items.Clear()
        For Each portname In getport
            COM1ToolStripComboBox1.Items.Add(portname)
            If portname = My.Settings.Port Then
                COM1ToolStripComboBox1.Text = My.Settings.Port
            End If
        Next portname
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Free is only ever set to True here and never cleared, so picking that item once keeps it
        ' on for the rest of the session.
        If Not Free Then
            If Me.ComboBox1.Text = "TORTAZO" Then
                Free = True
            End If
        End If
    End Sub

    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Items.Add appends whatever was typed, so pressing Enter twice, or on empty text,
            ' adds a duplicate or blank entry.
            ComboBox1.Items.Add(ComboBox1.Text)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The mode is chosen by the button's caption, so the caption must be exactly "Start" or
        ' "Stop" for either branch to run.
        If Button1.Text = "Start" Then '要求ボタン押下
            DataGridView1.ReadOnly = True
            Timer2.Start()
            SaveMySettings()
            ' With repeat unchecked, Start only opens the port and sends nothing; a single command
            ' is then sent by the resend button.
            RsOpen()
            FirstClear = 1
            If CheckBox1.Checked = True Then      'リピートチェック
                FirstDelete = 1
                ' If RsOpen failed to open the port, no command is sent and Timer1 stays off,
                ' although Timer2 is already running and the settings are already saved.
                If SerialPort1.IsOpen = True Then
                    If Validation.IsNumeric(RepeatTextBox.Text) Then
                        If (Val(RepeatTextBox.Text) > 0) Then      'インターバル秒数
                            ' Seconds are turned into milliseconds, e.g. "2.5" gives 2500. A
                            ' negative number leaves the old interval in place, and zero or empty
                            ' text gives 300 ms for the first wait.
                            Timer1.Interval = 1000 * Val(RepeatTextBox.Text)
                        ElseIf (Val(RepeatTextBox.Text) = 0) Then   'インターバル秒数
                            Timer1.Interval = 300
                        End If
                    End If
                    If RepeatTextBox.Text = "" Then             'インターバル秒数
                        Timer1.Interval = 300
                    End If
                    ' The first command goes out at once, so the first tick comes one interval
                    ' after Start.
                    SendCom()
                    Timer1.Enabled = True
                End If
            End If
            If CheckBox2.Checked = True Then
                Timer6.Start()
            End If
        ElseIf Button1.Text = "Stop" Then
            StopCom()
        End If
    End Sub

    '再送ボタン
    Private Sub Button6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Both flags are set again so the next reply is handled as a new run, just as Start does.
        FirstDelete = 1 'グリッド更新
        FirstClear = 1
        If CheckBox1.Checked = True Then      'リピートチェック
            If Validation.IsNumeric(RepeatTextBox.Text) Then
                If (Val(RepeatTextBox.Text) > 0) Then      'インターバル秒数
                    Timer1.Interval = 1000 * Val(RepeatTextBox.Text)
                ElseIf (Val(RepeatTextBox.Text) = 0) Then   'インターバル秒数
                    Timer1.Interval = 300
                End If
            End If
            If RepeatTextBox.Text = "" Then             'インターバル秒数
                Timer1.Interval = 300
            End If
            ' Unlike Start, this path does not check that the port is open before sending or
            ' starting Timer1.
            SendCom()
            Timer1.Start()
        Else
            SendCom()
        End If
        If CheckBox2.Checked = True Then
            Timer6.Start()
        End If
    End Sub

    '要求タイマー
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        ' 50000 points is the cap: the run is stopped before anything more is sent. The interval
        ' below is still recomputed on that tick.
        If StatisticsData.DataNum >= 50000 Then
            StopCom()
            MessageBox.Show("Data Overflow")
        Else
            If SerialPort1.IsOpen = True Then
                SendCom()
            End If
        End If
        ' The interval is read again on each tick, so a change in RepeatTextBox takes effect from
        ' the next tick. Zero or empty text gives 100 ms here, against 300 ms for the first wait
        ' after Start or resend.
        If Validation.IsNumeric(RepeatTextBox.Text) Then
            If (Val(RepeatTextBox.Text) > 0) Then      'インターバル秒数
                Timer1.Interval = 1000 * Val(RepeatTextBox.Text)
            ElseIf (Val(RepeatTextBox.Text) = 0) Then   'インターバル秒数
                Timer1.Interval = 100
            End If
        End If
        If RepeatTextBox.Text = "" Then             'インターバル秒数
            Timer1.Interval = 100 'デフォルト0.1秒
        End If
    End Sub

    '点滅タイマー
    Private Sub Timer2_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer2.Tick
        ' Each resource read makes a new icon, so the one it replaces is released below.
        Dim OldIcon As Drawing.Icon = Me.Icon
        If SerialPort1.IsOpen = True Then
            ' BlinkPhase alternates between 0 and 1, so the icon changes on every tick while the
            ' port is open and rests on the first icon once it closes.
            BlinkPhase = (BlinkPhase + 1) Mod 2
            If (BlinkPhase = 0) Then
                Me.Icon = My.Resources.MISC131
            Else
                Me.Icon = My.Resources.MISC151
            End If
        Else
            Me.Icon = My.Resources.MISC131
        End If
        OldIcon.Dispose()
    End Sub

End Class

Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title1 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim Title2 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim Title3 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim Title4 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim Title5 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim Title6 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataSaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChartSaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatisticsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.EndXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RS232CRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComPortCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.COM1ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox()
        Me.BaudRateBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BaudRateToolStripMenuItem600 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BaudRateToolStripMenuItem1200 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BaudRateToolStripMenuItem2400 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BaudRateToolStripMenuItem4800 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BaudRateToolStripMenuItem9600 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BaudRateToolStripMenuItem14400 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BaudRateToolStripMenuItem19200 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BaudRateToolStripMenuItem28800 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParityPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParityToolStripMenuItemNone = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParityToolStripMenuItemOdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParityToolStripMenuItemEven = New System.Windows.Forms.ToolStripMenuItem()
        Me.LengthLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LengthToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LengthToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StopBitSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StopBitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StopBitToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StopBitToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TerminatorTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TerminatorToolStripMenuItemCRLF = New System.Windows.Forms.ToolStripMenuItem()
        Me.TerminatorToolStripMenuItemCR = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MarkerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DecimalPointToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.XAxisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.YAxisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileNameToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripTextBox5 = New System.Windows.Forms.ToolStripTextBox()
        Me.ScaleSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.XMiniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.xminiTextBox = New System.Windows.Forms.ToolStripTextBox()
        Me.XMaxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.xmaxTextBox = New System.Windows.Forms.ToolStripTextBox()
        Me.YMaxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ymaxTextBox = New System.Windows.Forms.ToolStripTextBox()
        Me.YMiniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.yminiTextBox = New System.Windows.Forms.ToolStripTextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.AutostopTextBox = New System.Windows.Forms.TextBox()
        Me.RepeatTextBox = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSet1 = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.DataColumn11 = New System.Data.DataColumn()
        Me.DataColumn12 = New System.Data.DataColumn()
        Me.DataColumn13 = New System.Data.DataColumn()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.YmaxButton = New System.Windows.Forms.Button()
        Me.YminiButton = New System.Windows.Forms.Button()
        Me.YautoCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.XmaxButton = New System.Windows.Forms.Button()
        Me.XminiButton = New System.Windows.Forms.Button()
        Me.XautoCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolStripTextBox3 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripTextBox4 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripTextBox2 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Picturebox1 = New System.Windows.Forms.PictureBox()
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.NoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DateDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TimeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HeaderDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnitDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Data2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Data3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Data4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Data5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Data6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Data7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Data8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.ReceivedDataLabel = New System.Windows.Forms.Label()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.RemarksLabel = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog2 = New System.Windows.Forms.SaveFileDialog()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.Picturebox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.SplitContainer4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.GhostWhite
        Me.MenuStrip1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileFToolStripMenuItem, Me.RS232CRToolStripMenuItem, Me.OptionOToolStripMenuItem, Me.FileNameToolStripMenuItem11, Me.ScaleSToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(784, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileFToolStripMenuItem
        '
        Me.FileFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewStripMenuItem, Me.OpenOToolStripMenuItem, Me.SaveSToolStripMenuItem, Me.PrintPToolStripMenuItem, Me.StatisticsToolStripMenuItem, Me.ToolStripSeparator1, Me.EndXToolStripMenuItem})
        Me.FileFToolStripMenuItem.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileFToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.FileFToolStripMenuItem.Name = "FileFToolStripMenuItem"
        Me.FileFToolStripMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.FileFToolStripMenuItem.Text = "File(&F)"
        '
        'NewStripMenuItem
        '
        Me.NewStripMenuItem.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.NewStripMenuItem.Name = "NewStripMenuItem"
        Me.NewStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.NewStripMenuItem.Text = "New(&N)"
        '
        'OpenOToolStripMenuItem
        '
        Me.OpenOToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.OpenOToolStripMenuItem.Name = "OpenOToolStripMenuItem"
        Me.OpenOToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.OpenOToolStripMenuItem.Text = "Open(&O)"
        '
        'SaveSToolStripMenuItem
        '
        Me.SaveSToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DataSaveToolStripMenuItem, Me.ChartSaveToolStripMenuItem})
        Me.SaveSToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.SaveSToolStripMenuItem.Name = "SaveSToolStripMenuItem"
        Me.SaveSToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.SaveSToolStripMenuItem.Text = "Save(&S)"
        '
        'DataSaveToolStripMenuItem
        '
        Me.DataSaveToolStripMenuItem.Name = "DataSaveToolStripMenuItem"
        Me.DataSaveToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.DataSaveToolStripMenuItem.Text = "Data Save(&D)"
        '
        'ChartSaveToolStripMenuItem
        '
        Me.ChartSaveToolStripMenuItem.Name = "ChartSaveToolStripMenuItem"
        Me.ChartSaveToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.ChartSaveToolStripMenuItem.Text = "Chart Save(&C)"
        '
        'PrintPToolStripMenuItem
        '
        Me.PrintPToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.PrintPToolStripMenuItem.Name = "PrintPToolStripMenuItem"
        Me.PrintPToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.PrintPToolStripMenuItem.Text = "Print(&P)"
        '
        'StatisticsToolStripMenuItem
        '
        Me.StatisticsToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.StatisticsToolStripMenuItem.Name = "StatisticsToolStripMenuItem"
        Me.StatisticsToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.StatisticsToolStripMenuItem.Text = "Statistics(&T)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(143, 6)
        '
        'EndXToolStripMenuItem
        '
        Me.EndXToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.EndXToolStripMenuItem.Name = "EndXToolStripMenuItem"
        Me.EndXToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.EndXToolStripMenuItem.Text = "End(&X)"
        '
        'RS232CRToolStripMenuItem
        '
        Me.RS232CRToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ComPortCToolStripMenuItem, Me.BaudRateBToolStripMenuItem, Me.ParityPToolStripMenuItem, Me.LengthLToolStripMenuItem, Me.StopBitSToolStripMenuItem, Me.TerminatorTToolStripMenuItem})
        Me.RS232CRToolStripMenuItem.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RS232CRToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.RS232CRToolStripMenuItem.Name = "RS232CRToolStripMenuItem"
        Me.RS232CRToolStripMenuItem.Size = New System.Drawing.Size(89, 20)
        Me.RS232CRToolStripMenuItem.Text = "RS-232C(&R)"
        '
        'ComPortCToolStripMenuItem
        '
        Me.ComPortCToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.COM1ToolStripComboBox1})
        Me.ComPortCToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.ComPortCToolStripMenuItem.Name = "ComPortCToolStripMenuItem"
        Me.ComPortCToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.ComPortCToolStripMenuItem.Text = "Com Port(&C)"
        '
        'COM1ToolStripComboBox1
        '
        Me.COM1ToolStripComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.COM1ToolStripComboBox1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COM1ToolStripComboBox1.MaxDropDownItems = 20
        Me.COM1ToolStripComboBox1.Name = "COM1ToolStripComboBox1"
        Me.COM1ToolStripComboBox1.Size = New System.Drawing.Size(121, 23)
        '
        'BaudRateBToolStripMenuItem
        '
        Me.BaudRateBToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BaudRateToolStripMenuItem600, Me.BaudRateToolStripMenuItem1200, Me.BaudRateToolStripMenuItem2400, Me.BaudRateToolStripMenuItem4800, Me.BaudRateToolStripMenuItem9600, Me.BaudRateToolStripMenuItem14400, Me.BaudRateToolStripMenuItem19200, Me.BaudRateToolStripMenuItem28800})
        Me.BaudRateBToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.BaudRateBToolStripMenuItem.Name = "BaudRateBToolStripMenuItem"
        Me.BaudRateBToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.BaudRateBToolStripMenuItem.Text = "Baud Rate(&B)"
        '
        'BaudRateToolStripMenuItem600
        '
        Me.BaudRateToolStripMenuItem600.Name = "BaudRateToolStripMenuItem600"
        Me.BaudRateToolStripMenuItem600.Size = New System.Drawing.Size(111, 22)
        Me.BaudRateToolStripMenuItem600.Text = "600"
        '
        'BaudRateToolStripMenuItem1200
        '
        Me.BaudRateToolStripMenuItem1200.Name = "BaudRateToolStripMenuItem1200"
        Me.BaudRateToolStripMenuItem1200.Size = New System.Drawing.Size(111, 22)
        Me.BaudRateToolStripMenuItem1200.Text = "1200"
        '
        'BaudRateToolStripMenuItem2400
        '
        Me.BaudRateToolStripMenuItem2400.Name = "BaudRateToolStripMenuItem2400"
        Me.BaudRateToolStripMenuItem2400.Size = New System.Drawing.Size(111, 22)
        Me.BaudRateToolStripMenuItem2400.Text = "2400"
        '
        'BaudRateToolStripMenuItem4800
        '
        Me.BaudRateToolStripMenuItem4800.Name = "BaudRateToolStripMenuItem4800"
        Me.BaudRateToolStripMenuItem4800.Size = New System.Drawing.Size(111, 22)
        Me.BaudRateToolStripMenuItem4800.Text = "4800"
        '
        'BaudRateToolStripMenuItem9600
        '
        Me.BaudRateToolStripMenuItem9600.Name = "BaudRateToolStripMenuItem9600"
        Me.BaudRateToolStripMenuItem9600.Size = New System.Drawing.Size(111, 22)
        Me.BaudRateToolStripMenuItem9600.Text = "9600"
        '
        'BaudRateToolStripMenuItem14400
        '
        Me.BaudRateToolStripMenuItem14400.Name = "BaudRateToolStripMenuItem14400"
        Me.BaudRateToolStripMenuItem14400.Size = New System.Drawing.Size(111, 22)
        Me.BaudRateToolStripMenuItem14400.Text = "14400"
        '
        'BaudRateToolStripMenuItem19200
        '
        Me.BaudRateToolStripMenuItem19200.Name = "BaudRateToolStripMenuItem19200"
        Me.BaudRateToolStripMenuItem19200.Size = New System.Drawing.Size(111, 22)
        Me.BaudRateToolStripMenuItem19200.Text = "19200"
        '
        'BaudRateToolStripMenuItem28800
        '
        Me.BaudRateToolStripMenuItem28800.Name = "BaudRateToolStripMenuItem28800"
        Me.BaudRateToolStripMenuItem28800.Size = New System.Drawing.Size(111, 22)
        Me.BaudRateToolStripMenuItem28800.Text = "28800"
        '
        'ParityPToolStripMenuItem
        '
        Me.ParityPToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ParityToolStripMenuItemNone, Me.ParityToolStripMenuItemOdd, Me.ParityToolStripMenuItemEven})
        Me.ParityPToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.ParityPToolStripMenuItem.Name = "ParityPToolStripMenuItem"
        Me.ParityPToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.ParityPToolStripMenuItem.Text = "Parity(&P)"
        '
        'ParityToolStripMenuItemNone
        '
        Me.ParityToolStripMenuItemNone.Name = "ParityToolStripMenuItemNone"
        Me.ParityToolStripMenuItemNone.Size = New System.Drawing.Size(106, 22)
        Me.ParityToolStripMenuItemNone.Text = "None"
        '
        'ParityToolStripMenuItemOdd
        '
        Me.ParityToolStripMenuItemOdd.Name = "ParityToolStripMenuItemOdd"
        Me.ParityToolStripMenuItemOdd.Size = New System.Drawing.Size(106, 22)
        Me.ParityToolStripMenuItemOdd.Text = "Odd"
        '
        'ParityToolStripMenuItemEven
        '
        Me.ParityToolStripMenuItemEven.Name = "ParityToolStripMenuItemEven"
        Me.ParityToolStripMenuItemEven.Size = New System.Drawing.Size(106, 22)
        Me.ParityToolStripMenuItemEven.Text = "Even"
        '
        'LengthLToolStripMenuItem
        '
        Me.LengthLToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LengthToolStripMenuItem7, Me.LengthToolStripMenuItem8})
        Me.LengthLToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.LengthLToolStripMenuItem.Name = "LengthLToolStripMenuItem"
        Me.LengthLToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.LengthLToolStripMenuItem.Text = "Length(&L)"
        '
        'LengthToolStripMenuItem7
        '
        Me.LengthToolStripMenuItem7.Name = "LengthToolStripMenuItem7"
        Me.LengthToolStripMenuItem7.Size = New System.Drawing.Size(83, 22)
        Me.LengthToolStripMenuItem7.Text = "7"
        '
        'LengthToolStripMenuItem8
        '
        Me.LengthToolStripMenuItem8.Name = "LengthToolStripMenuItem8"
        Me.LengthToolStripMenuItem8.Size = New System.Drawing.Size(83, 22)
        Me.LengthToolStripMenuItem8.Text = "8"
        '
        'StopBitSToolStripMenuItem
        '
        Me.StopBitSToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StopBitToolStripMenuItem1, Me.StopBitToolStripMenuItem15, Me.StopBitToolStripMenuItem2})
        Me.StopBitSToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.StopBitSToolStripMenuItem.Name = "StopBitSToolStripMenuItem"
        Me.StopBitSToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.StopBitSToolStripMenuItem.Text = "Stop Bit(&S)"
        '
        'StopBitToolStripMenuItem1
        '
        Me.StopBitToolStripMenuItem1.Name = "StopBitToolStripMenuItem1"
        Me.StopBitToolStripMenuItem1.Size = New System.Drawing.Size(94, 22)
        Me.StopBitToolStripMenuItem1.Text = "1"
        '
        'StopBitToolStripMenuItem15
        '
        Me.StopBitToolStripMenuItem15.Name = "StopBitToolStripMenuItem15"
        Me.StopBitToolStripMenuItem15.Size = New System.Drawing.Size(94, 22)
        Me.StopBitToolStripMenuItem15.Text = "1.5"
        '
        'StopBitToolStripMenuItem2
        '
        Me.StopBitToolStripMenuItem2.Name = "StopBitToolStripMenuItem2"
        Me.StopBitToolStripMenuItem2.Size = New System.Drawing.Size(94, 22)
        Me.StopBitToolStripMenuItem2.Text = "2"
        '
        'TerminatorTToolStripMenuItem
        '
        Me.TerminatorTToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TerminatorToolStripMenuItemCRLF, Me.TerminatorToolStripMenuItemCR})
        Me.TerminatorTToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.TerminatorTToolStripMenuItem.Name = "TerminatorTToolStripMenuItem"
        Me.TerminatorTToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.TerminatorTToolStripMenuItem.Text = "Terminator(&T)"
        '
        'TerminatorToolStripMenuItemCRLF
        '
        Me.TerminatorToolStripMenuItemCRLF.Name = "TerminatorToolStripMenuItemCRLF"
        Me.TerminatorToolStripMenuItemCRLF.Size = New System.Drawing.Size(113, 22)
        Me.TerminatorToolStripMenuItemCRLF.Text = "CR/LF"
        '
        'TerminatorToolStripMenuItemCR
        '
        Me.TerminatorToolStripMenuItemCR.Name = "TerminatorToolStripMenuItemCR"
        Me.TerminatorToolStripMenuItemCR.Size = New System.Drawing.Size(113, 22)
        Me.TerminatorToolStripMenuItemCR.Text = "CR"
        '
        'OptionOToolStripMenuItem
        '
        Me.OptionOToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LineToolStripMenuItem, Me.MarkerToolStripMenuItem, Me.DecimalPointToolStripMenuItem, Me.XAxisToolStripMenuItem, Me.YAxisToolStripMenuItem})
        Me.OptionOToolStripMenuItem.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionOToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.OptionOToolStripMenuItem.Name = "OptionOToolStripMenuItem"
        Me.OptionOToolStripMenuItem.Size = New System.Drawing.Size(76, 20)
        Me.OptionOToolStripMenuItem.Text = "Option(&O)"
        '
        'LineToolStripMenuItem
        '
        Me.LineToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2})
        Me.LineToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.LineToolStripMenuItem.Name = "LineToolStripMenuItem"
        Me.LineToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.LineToolStripMenuItem.Text = "Line(&L)"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(83, 22)
        Me.ToolStripMenuItem1.Text = "1"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(83, 22)
        Me.ToolStripMenuItem2.Text = "2"
        '
        'MarkerToolStripMenuItem
        '
        Me.MarkerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.ToolStripMenuItem4})
        Me.MarkerToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.MarkerToolStripMenuItem.Name = "MarkerToolStripMenuItem"
        Me.MarkerToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.MarkerToolStripMenuItem.Text = "Marker(&M)"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(83, 22)
        Me.ToolStripMenuItem3.Text = "0"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(83, 22)
        Me.ToolStripMenuItem4.Text = "1"
        '
        'DecimalPointToolStripMenuItem
        '
        Me.DecimalPointToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem5, Me.ToolStripMenuItem6})
        Me.DecimalPointToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.DecimalPointToolStripMenuItem.Name = "DecimalPointToolStripMenuItem"
        Me.DecimalPointToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.DecimalPointToolStripMenuItem.Text = "Decimal Point(D)"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(121, 22)
        Me.ToolStripMenuItem5.Text = "Dot"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(121, 22)
        Me.ToolStripMenuItem6.Text = "Comma"
        '
        'XAxisToolStripMenuItem
        '
        Me.XAxisToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem7, Me.ToolStripMenuItem8, Me.ToolStripMenuItem9, Me.ToolStripMenuItem10})
        Me.XAxisToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.XAxisToolStripMenuItem.Name = "XAxisToolStripMenuItem"
        Me.XAxisToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.XAxisToolStripMenuItem.Text = "X-Axis(&X)"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(121, 22)
        Me.ToolStripMenuItem7.Text = "Second"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(121, 22)
        Me.ToolStripMenuItem8.Text = "Minute"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(121, 22)
        Me.ToolStripMenuItem9.Text = "Hour"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(121, 22)
        Me.ToolStripMenuItem10.Text = "Number"
        '
        'YAxisToolStripMenuItem
        '
        Me.YAxisToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem11, Me.ToolStripMenuItem12, Me.ToolStripMenuItem13})
        Me.YAxisToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.YAxisToolStripMenuItem.Name = "YAxisToolStripMenuItem"
        Me.YAxisToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.YAxisToolStripMenuItem.Text = "Y-Axis(&Y)"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(117, 22)
        Me.ToolStripMenuItem11.Text = "Header"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(117, 22)
        Me.ToolStripMenuItem12.Text = "Data"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(117, 22)
        Me.ToolStripMenuItem13.Text = "Unit"
        '
        'FileNameToolStripMenuItem11
        '
        Me.FileNameToolStripMenuItem11.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripTextBox5})
        Me.FileNameToolStripMenuItem11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileNameToolStripMenuItem11.ForeColor = System.Drawing.Color.Black
        Me.FileNameToolStripMenuItem11.Name = "FileNameToolStripMenuItem11"
        Me.FileNameToolStripMenuItem11.Size = New System.Drawing.Size(96, 20)
        Me.FileNameToolStripMenuItem11.Text = "File Name(&N)"
        '
        'ToolStripTextBox5
        '
        Me.ToolStripTextBox5.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripTextBox5.ForeColor = System.Drawing.Color.Black
        Me.ToolStripTextBox5.Name = "ToolStripTextBox5"
        Me.ToolStripTextBox5.Size = New System.Drawing.Size(110, 21)
        Me.ToolStripTextBox5.Text = "New"
        '
        'ScaleSToolStripMenuItem
        '
        Me.ScaleSToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.XMiniToolStripMenuItem, Me.XMaxToolStripMenuItem, Me.YMaxToolStripMenuItem, Me.YMiniToolStripMenuItem})
        Me.ScaleSToolStripMenuItem.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScaleSToolStripMenuItem.Name = "ScaleSToolStripMenuItem"
        Me.ScaleSToolStripMenuItem.Size = New System.Drawing.Size(84, 20)
        Me.ScaleSToolStripMenuItem.Text = "Scale(&S)"
        Me.ScaleSToolStripMenuItem.Visible = False
        '
        'XMiniToolStripMenuItem
        '
        Me.XMiniToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.xminiTextBox})
        Me.XMiniToolStripMenuItem.Name = "XMiniToolStripMenuItem"
        Me.XMiniToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.XMiniToolStripMenuItem.Text = "X mini(&M)"
        '
        'xminiTextBox
        '
        Me.xminiTextBox.Name = "xminiTextBox"
        Me.xminiTextBox.Size = New System.Drawing.Size(100, 25)
        '
        'XMaxToolStripMenuItem
        '
        Me.XMaxToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.xmaxTextBox})
        Me.XMaxToolStripMenuItem.Name = "XMaxToolStripMenuItem"
        Me.XMaxToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.XMaxToolStripMenuItem.Text = "X max(&X)"
        '
        'xmaxTextBox
        '
        Me.xmaxTextBox.Name = "xmaxTextBox"
        Me.xmaxTextBox.Size = New System.Drawing.Size(100, 25)
        '
        'YMaxToolStripMenuItem
        '
        Me.YMaxToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ymaxTextBox})
        Me.YMaxToolStripMenuItem.Name = "YMaxToolStripMenuItem"
        Me.YMaxToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.YMaxToolStripMenuItem.Text = "Y mini(&N)"
        '
        'ymaxTextBox
        '
        Me.ymaxTextBox.Name = "ymaxTextBox"
        Me.ymaxTextBox.Size = New System.Drawing.Size(100, 25)
        '
        'YMiniToolStripMenuItem
        '
        Me.YMiniToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.yminiTextBox})
        Me.YMiniToolStripMenuItem.Name = "YMiniToolStripMenuItem"
        Me.YMiniToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.YMiniToolStripMenuItem.Text = "Y max(&Y)"
        '
        'yminiTextBox
        '
        Me.yminiTextBox.Name = "yminiTextBox"
        Me.yminiTextBox.Size = New System.Drawing.Size(100, 25)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.AutostopTextBox)
        Me.GroupBox1.Controls.Add(Me.RepeatTextBox)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(6, 60)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(245, 79)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Repeat/Auto Stop"
        '
        'AutostopTextBox
        '
        Me.AutostopTextBox.ForeColor = System.Drawing.Color.Black
        Me.AutostopTextBox.Location = New System.Drawing.Point(104, 51)
        Me.AutostopTextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.AutostopTextBox.Multiline = True
        Me.AutostopTextBox.Name = "AutostopTextBox"
        Me.AutostopTextBox.Size = New System.Drawing.Size(69, 25)
        Me.AutostopTextBox.TabIndex = 3
        Me.AutostopTextBox.Text = "0"
        Me.AutostopTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RepeatTextBox
        '
        Me.RepeatTextBox.ForeColor = System.Drawing.Color.Black
        Me.RepeatTextBox.Location = New System.Drawing.Point(104, 23)
        Me.RepeatTextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RepeatTextBox.Multiline = True
        Me.RepeatTextBox.Name = "RepeatTextBox"
        Me.RepeatTextBox.Size = New System.Drawing.Size(69, 25)
        Me.RepeatTextBox.TabIndex = 1
        Me.RepeatTextBox.Text = "0"
        Me.RepeatTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(179, 54)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 16)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "minutes"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.ForeColor = System.Drawing.Color.Black
        Me.CheckBox2.Location = New System.Drawing.Point(8, 53)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(99, 20)
        Me.CheckBox2.TabIndex = 2
        Me.CheckBox2.Text = "Auto Stop"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(179, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 16)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "seconds"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.Black
        Me.CheckBox1.Location = New System.Drawing.Point(8, 25)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(75, 20)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "Repeat"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(9, 187)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Received Data"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(8, 143)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Command Data"
        '
        'ComboBox1
        '
        Me.ComboBox1.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.ForeColor = System.Drawing.Color.Black
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(7, 159)
        Me.ComboBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(245, 25)
        Me.ComboBox1.TabIndex = 4
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(8, 238)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(115, 23)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Start"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'BindingSource1
        '
        Me.BindingSource1.DataSource = Me.DataSet1
        Me.BindingSource1.DataMember = "Table1"
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        Me.DataSet1.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn11, Me.DataColumn12, Me.DataColumn13})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn1
        '
        Me.DataColumn1.AllowDBNull = False
        Me.DataColumn1.ColumnName = "No."
        '
        'DataColumn2
        '
        Me.DataColumn2.AllowDBNull = False
        Me.DataColumn2.Caption = "Date"
        Me.DataColumn2.ColumnName = "Date"
        '
        'DataColumn3
        '
        Me.DataColumn3.AllowDBNull = False
        Me.DataColumn3.Caption = "time"
        Me.DataColumn3.ColumnName = "time"
        '
        'DataColumn4
        '
        Me.DataColumn4.AllowDBNull = False
        Me.DataColumn4.Caption = "Header"
        Me.DataColumn4.ColumnName = "Header"
        '
        'DataColumn5
        '
        Me.DataColumn5.AllowDBNull = False
        Me.DataColumn5.Caption = "Data"
        Me.DataColumn5.ColumnName = "Data"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "Unit"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "Data2"
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "Data3"
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "Data4"
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "Data5"
        '
        'DataColumn11
        '
        Me.DataColumn11.Caption = "Data6"
        Me.DataColumn11.ColumnName = "Data6"
        '
        'DataColumn12
        '
        Me.DataColumn12.Caption = "Data7"
        Me.DataColumn12.ColumnName = "Data7"
        '
        'DataColumn13
        '
        Me.DataColumn13.Caption = "Data8"
        Me.DataColumn13.ColumnName = "Data8"
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 115200
        Me.SerialPort1.DataBits = 7
        Me.SerialPort1.DtrEnable = True
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "csv"
        Me.SaveFileDialog1.Filter = "csv files (*.csv)|*.csv|txt files (*.txt)|*.txt|All files (*.*)|*.*"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "csv"
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*|csv files (*.csv)|*.csv"
        Me.OpenFileDialog1.FilterIndex = 3
        Me.OpenFileDialog1.SupportMultiDottedExtensions = True
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDocument1
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintDocument1
        '
        Me.PrintDocument1.DocumentName = "Print"
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'Timer3
        '
        Me.Timer3.Interval = 10
        '
        'Chart1
        '
        Me.Chart1.AllowDrop = True
        Me.Chart1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ChartArea1.AxisX.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[True]
        ChartArea1.AxisX.InterlacedColor = System.Drawing.Color.Black
        ChartArea1.AxisX.LabelAutoFitMaxFontSize = 9
        ChartArea1.AxisX.LabelAutoFitMinFontSize = 9
        ChartArea1.AxisX.LabelAutoFitStyle = CType((System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.WordWrap), System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles)
        ChartArea1.AxisX.Maximum = 30.0R
        ChartArea1.AxisX.Minimum = 0.0R
        ChartArea1.AxisX.MinorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea1.AxisX.Title = "Time(Number)"
        ChartArea1.AxisX.TitleFont = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.AxisX2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea1.AxisY.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[True]
        ChartArea1.AxisY.LabelAutoFitMaxFontSize = 9
        ChartArea1.AxisY.LabelAutoFitMinFontSize = 9
        ChartArea1.AxisY.LabelAutoFitStyle = CType((System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.WordWrap), System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles)
        ChartArea1.AxisY.Maximum = 100.0R
        ChartArea1.AxisY.Minimum = 0.0R
        ChartArea1.AxisY.MinorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea1.AxisY.TitleFont = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.AxisY2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea1.BackColor = System.Drawing.Color.White
        ChartArea1.CursorX.Interval = 10.0R
        ChartArea1.InnerPlotPosition.Auto = False
        ChartArea1.InnerPlotPosition.Height = 90.0!
        ChartArea1.InnerPlotPosition.Width = 86.28735!
        ChartArea1.InnerPlotPosition.X = 5.9201!
        ChartArea1.InnerPlotPosition.Y = 2.1008!
        ChartArea1.Name = "ChartArea1"
        ChartArea1.Position.Auto = False
        ChartArea1.Position.Height = 85.0!
        ChartArea1.Position.Width = 95.0!
        ChartArea1.Position.X = 5.0!
        ChartArea1.Position.Y = 7.0!
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Me.Chart1.DataSource = Me.BindingSource1
        Me.Chart1.Location = New System.Drawing.Point(1, 0)
        Me.Chart1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.None
        Series1.BorderColor = System.Drawing.Color.Transparent
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series1.Color = System.Drawing.Color.Red
        Series1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Series1.MarkerBorderColor = System.Drawing.Color.Red
        Series1.MarkerColor = System.Drawing.Color.Transparent
        Series1.MarkerImageTransparentColor = System.Drawing.Color.Transparent
        Series1.MarkerSize = 7
        Series1.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series1.Name = "Data"
        Series1.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Double
        Me.Chart1.Series.Add(Series1)
        Me.Chart1.Size = New System.Drawing.Size(521, 472)
        Me.Chart1.TabIndex = 0
        Me.Chart1.TabStop = False
        Me.Chart1.Text = "Chart1"
        Title1.BackColor = System.Drawing.Color.White
        Title1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title1.Name = "Name"
        Title1.Position.Auto = False
        Title1.Position.Height = 4.287996!
        Title1.Position.Width = 94.0!
        Title1.Position.X = 3.0!
        Title1.Text = "New.csv"
        Title2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title2.Name = "Date"
        Title2.Position.Auto = False
        Title2.Position.Height = 4.467425!
        Title2.Position.Width = 94.0!
        Title2.Position.X = 3.0!
        Title2.Position.Y = 3.0!
        Title2.Text = "2014/5/8"
        Title3.DockedToChartArea = "ChartArea1"
        Title3.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Title3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title3.ForeColor = System.Drawing.Color.White
        Title3.Name = "Remarks"
        Title3.Position.Auto = False
        Title3.Position.Height = 4.206052!
        Title3.Position.Width = 77.38298!
        Title3.Position.X = 12.9191!
        Title3.Position.Y = 95.78463!
        Title3.Text = "Remarks:          "
        Title4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title4.Name = "Data"
        Title4.Position.Auto = False
        Title4.Position.Height = 3.428708!
        Title4.Position.Width = 30.0!
        Title4.Position.Y = 4.0!
        Title4.Text = "Data"
        Title5.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title5.Name = "Final"
        Title5.Position.Auto = False
        Title5.Position.Height = 4.0!
        Title5.Position.Width = 18.0!
        Title5.Position.X = 82.0!
        Title5.Position.Y = 1.0!
        Title5.Text = "Final Value"
        Title6.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title6.ForeColor = System.Drawing.Color.Red
        Title6.Name = "FValue"
        Title6.Position.Auto = False
        Title6.Position.Height = 4.0!
        Title6.Position.Width = 18.0!
        Title6.Position.X = 81.0!
        Title6.Position.Y = 4.0!
        Me.Chart1.Titles.Add(Title1)
        Me.Chart1.Titles.Add(Title2)
        Me.Chart1.Titles.Add(Title3)
        Me.Chart1.Titles.Add(Title4)
        Me.Chart1.Titles.Add(Title5)
        Me.Chart1.Titles.Add(Title6)
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.YmaxButton)
        Me.GroupBox5.Controls.Add(Me.YminiButton)
        Me.GroupBox5.Controls.Add(Me.YautoCheckBox)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.Black
        Me.GroupBox5.Location = New System.Drawing.Point(263, 4)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox5.Size = New System.Drawing.Size(255, 65)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Y scale"
        '
        'YmaxButton
        '
        Me.YmaxButton.BackColor = System.Drawing.Color.White
        Me.YmaxButton.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YmaxButton.Location = New System.Drawing.Point(171, 20)
        Me.YmaxButton.Name = "YmaxButton"
        Me.YmaxButton.Size = New System.Drawing.Size(74, 22)
        Me.YmaxButton.TabIndex = 3
        Me.YmaxButton.Text = "0"
        Me.YmaxButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.YmaxButton.UseVisualStyleBackColor = False
        '
        'YminiButton
        '
        Me.YminiButton.BackColor = System.Drawing.Color.White
        Me.YminiButton.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YminiButton.Location = New System.Drawing.Point(91, 20)
        Me.YminiButton.Name = "YminiButton"
        Me.YminiButton.Size = New System.Drawing.Size(74, 22)
        Me.YminiButton.TabIndex = 2
        Me.YminiButton.Text = "0"
        Me.YminiButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.YminiButton.UseVisualStyleBackColor = False
        '
        'YautoCheckBox
        '
        Me.YautoCheckBox.AutoSize = True
        Me.YautoCheckBox.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YautoCheckBox.Location = New System.Drawing.Point(8, 22)
        Me.YautoCheckBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.YautoCheckBox.Name = "YautoCheckBox"
        Me.YautoCheckBox.Size = New System.Drawing.Size(75, 20)
        Me.YautoCheckBox.TabIndex = 0
        Me.YautoCheckBox.TabStop = False
        Me.YautoCheckBox.Text = "Y Auto"
        Me.YautoCheckBox.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(214, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 16)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "max"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(125, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 16)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "mini"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.XmaxButton)
        Me.GroupBox4.Controls.Add(Me.XminiButton)
        Me.GroupBox4.Controls.Add(Me.XautoCheckBox)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Cursor = System.Windows.Forms.Cursors.Default
        Me.GroupBox4.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Black
        Me.GroupBox4.Location = New System.Drawing.Point(3, 4)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox4.Size = New System.Drawing.Size(254, 65)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "X scale"
        '
        'XmaxButton
        '
        Me.XmaxButton.BackColor = System.Drawing.Color.White
        Me.XmaxButton.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XmaxButton.Location = New System.Drawing.Point(174, 20)
        Me.XmaxButton.Name = "XmaxButton"
        Me.XmaxButton.Size = New System.Drawing.Size(74, 22)
        Me.XmaxButton.TabIndex = 2
        Me.XmaxButton.Text = "0"
        Me.XmaxButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.XmaxButton.UseVisualStyleBackColor = False
        '
        'XminiButton
        '
        Me.XminiButton.BackColor = System.Drawing.Color.White
        Me.XminiButton.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XminiButton.Location = New System.Drawing.Point(91, 20)
        Me.XminiButton.Name = "XminiButton"
        Me.XminiButton.Size = New System.Drawing.Size(74, 22)
        Me.XminiButton.TabIndex = 1
        Me.XminiButton.Text = "0"
        Me.XminiButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.XminiButton.UseVisualStyleBackColor = False
        '
        'XautoCheckBox
        '
        Me.XautoCheckBox.AutoSize = True
        Me.XautoCheckBox.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XautoCheckBox.Location = New System.Drawing.Point(10, 22)
        Me.XautoCheckBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.XautoCheckBox.Name = "XautoCheckBox"
        Me.XautoCheckBox.Size = New System.Drawing.Size(75, 20)
        Me.XautoCheckBox.TabIndex = 0
        Me.XautoCheckBox.TabStop = False
        Me.XautoCheckBox.Text = "X Auto"
        Me.XautoCheckBox.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(216, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "max"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(126, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "mini"
        '
        'ToolStripTextBox3
        '
        Me.ToolStripTextBox3.Name = "ToolStripTextBox3"
        Me.ToolStripTextBox3.Size = New System.Drawing.Size(100, 25)
        Me.ToolStripTextBox3.Text = "0"
        '
        'ToolStripTextBox4
        '
        Me.ToolStripTextBox4.Name = "ToolStripTextBox4"
        Me.ToolStripTextBox4.Size = New System.Drawing.Size(100, 25)
        Me.ToolStripTextBox4.Text = "100"
        '
        'ToolStripTextBox2
        '
        Me.ToolStripTextBox2.Name = "ToolStripTextBox2"
        Me.ToolStripTextBox2.Size = New System.Drawing.Size(100, 25)
        Me.ToolStripTextBox2.Text = "30"
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(100, 25)
        Me.ToolStripTextBox1.Text = "0"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Transparent
        Me.Button6.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.Black
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button6.Location = New System.Drawing.Point(136, 238)
        Me.Button6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(115, 23)
        Me.Button6.TabIndex = 7
        Me.Button6.Text = "Command"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Picturebox1
        '
        Me.Picturebox1.BackColor = System.Drawing.Color.Transparent
        Me.Picturebox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picturebox1.Image = CType(resources.GetObject("Picturebox1.Image"), System.Drawing.Image)
        Me.Picturebox1.Location = New System.Drawing.Point(61, 4)
        Me.Picturebox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Picturebox1.Name = "Picturebox1"
        Me.Picturebox1.Size = New System.Drawing.Size(133, 53)
        Me.Picturebox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Picturebox1.TabIndex = 39
        Me.Picturebox1.TabStop = False
        '
        'Timer5
        '
        Me.Timer5.Interval = 7000
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersVisible = False
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NoDataGridViewTextBoxColumn, Me.DateDataGridViewTextBoxColumn, Me.TimeDataGridViewTextBoxColumn, Me.HeaderDataGridViewTextBoxColumn, Me.DataDataGridViewTextBoxColumn, Me.UnitDataGridViewTextBoxColumn, Me.Data2, Me.Data3, Me.Data4, Me.Data5, Me.Data6, Me.Data7, Me.Data8})
        Me.DataGridView1.Cursor = System.Windows.Forms.Cursors.Default
        Me.DataGridView1.DataSource = Me.BindingSource1
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.Location = New System.Drawing.Point(0, 269)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowTemplate.Height = 21
        Me.DataGridView1.ShowCellErrors = False
        Me.DataGridView1.Size = New System.Drawing.Size(257, 236)
        Me.DataGridView1.TabIndex = 0
        Me.DataGridView1.TabStop = False
        '
        'NoDataGridViewTextBoxColumn
        '
        Me.NoDataGridViewTextBoxColumn.DataPropertyName = "No."
        Me.NoDataGridViewTextBoxColumn.Frozen = True
        Me.NoDataGridViewTextBoxColumn.HeaderText = "No."
        Me.NoDataGridViewTextBoxColumn.MaxInputLength = 60000
        Me.NoDataGridViewTextBoxColumn.Name = "NoDataGridViewTextBoxColumn"
        Me.NoDataGridViewTextBoxColumn.ReadOnly = True
        Me.NoDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.NoDataGridViewTextBoxColumn.Width = 35
        '
        'DateDataGridViewTextBoxColumn
        '
        Me.DateDataGridViewTextBoxColumn.DataPropertyName = "Date"
        Me.DateDataGridViewTextBoxColumn.HeaderText = "Date"
        Me.DateDataGridViewTextBoxColumn.Name = "DateDataGridViewTextBoxColumn"
        Me.DateDataGridViewTextBoxColumn.ReadOnly = True
        Me.DateDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DateDataGridViewTextBoxColumn.Width = 40
        '
        'TimeDataGridViewTextBoxColumn
        '
        Me.TimeDataGridViewTextBoxColumn.DataPropertyName = "time"
        Me.TimeDataGridViewTextBoxColumn.HeaderText = "Time"
        Me.TimeDataGridViewTextBoxColumn.Name = "TimeDataGridViewTextBoxColumn"
        Me.TimeDataGridViewTextBoxColumn.ReadOnly = True
        Me.TimeDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.TimeDataGridViewTextBoxColumn.Width = 40
        '
        'HeaderDataGridViewTextBoxColumn
        '
        Me.HeaderDataGridViewTextBoxColumn.DataPropertyName = "Header"
        Me.HeaderDataGridViewTextBoxColumn.HeaderText = "Header"
        Me.HeaderDataGridViewTextBoxColumn.Name = "HeaderDataGridViewTextBoxColumn"
        Me.HeaderDataGridViewTextBoxColumn.ReadOnly = True
        Me.HeaderDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.HeaderDataGridViewTextBoxColumn.Width = 55
        '
        'DataDataGridViewTextBoxColumn
        '
        Me.DataDataGridViewTextBoxColumn.DataPropertyName = "Data"
        Me.DataDataGridViewTextBoxColumn.HeaderText = "Data"
        Me.DataDataGridViewTextBoxColumn.Name = "DataDataGridViewTextBoxColumn"
        Me.DataDataGridViewTextBoxColumn.ReadOnly = True
        Me.DataDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataDataGridViewTextBoxColumn.Width = 40
        '
        'UnitDataGridViewTextBoxColumn
        '
        Me.UnitDataGridViewTextBoxColumn.DataPropertyName = "Unit"
        Me.UnitDataGridViewTextBoxColumn.HeaderText = "Unit"
        Me.UnitDataGridViewTextBoxColumn.Name = "UnitDataGridViewTextBoxColumn"
        Me.UnitDataGridViewTextBoxColumn.ReadOnly = True
        Me.UnitDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.UnitDataGridViewTextBoxColumn.Width = 70
        '
        'Data2
        '
        Me.Data2.DataPropertyName = "Data2"
        Me.Data2.HeaderText = "Data2"
        Me.Data2.Name = "Data2"
        Me.Data2.ReadOnly = True
        Me.Data2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Data2.Visible = False
        '
        'Data3
        '
        Me.Data3.DataPropertyName = "Data3"
        Me.Data3.HeaderText = "Data3"
        Me.Data3.Name = "Data3"
        Me.Data3.ReadOnly = True
        Me.Data3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Data3.Visible = False
        '
        'Data4
        '
        Me.Data4.DataPropertyName = "Data4"
        Me.Data4.HeaderText = "Data4"
        Me.Data4.Name = "Data4"
        Me.Data4.ReadOnly = True
        Me.Data4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Data4.Visible = False
        '
        'Data5
        '
        Me.Data5.DataPropertyName = "Data5"
        Me.Data5.HeaderText = "Data5"
        Me.Data5.Name = "Data5"
        Me.Data5.ReadOnly = True
        Me.Data5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Data5.Visible = False
        '
        'Data6
        '
        Me.Data6.DataPropertyName = "Data6"
        Me.Data6.HeaderText = "Data6"
        Me.Data6.Name = "Data6"
        Me.Data6.ReadOnly = True
        Me.Data6.Visible = False
        '
        'Data7
        '
        Me.Data7.DataPropertyName = "Data7"
        Me.Data7.HeaderText = "Data7"
        Me.Data7.Name = "Data7"
        Me.Data7.ReadOnly = True
        Me.Data7.Visible = False
        '
        'Data8
        '
        Me.Data8.DataPropertyName = "Data8"
        Me.Data8.HeaderText = "Data8"
        Me.Data8.Name = "Data8"
        Me.Data8.ReadOnly = True
        Me.Data8.Visible = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(1, 25)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Splitter1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(783, 535)
        Me.SplitContainer1.SplitterDistance = 260
        Me.SplitContainer1.SplitterWidth = 1
        Me.SplitContainer1.TabIndex = 0
        Me.SplitContainer1.TabStop = False
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.Location = New System.Drawing.Point(3, 0)
        Me.SplitContainer3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.SplitContainer3.Panel1.Controls.Add(Me.ReceivedDataLabel)
        Me.SplitContainer3.Panel1.Controls.Add(Me.Picturebox1)
        Me.SplitContainer3.Panel1.Controls.Add(Me.DataGridView1)
        Me.SplitContainer3.Panel1.Controls.Add(Me.GroupBox1)
        Me.SplitContainer3.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer3.Panel1.Controls.Add(Me.Button6)
        Me.SplitContainer3.Panel1.Controls.Add(Me.ComboBox1)
        Me.SplitContainer3.Panel1.Controls.Add(Me.Button1)
        Me.SplitContainer3.Panel1.Controls.Add(Me.Label2)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.SplitContainer3.Panel2.Controls.Add(Me.CheckBox7)
        Me.SplitContainer3.Size = New System.Drawing.Size(257, 535)
        Me.SplitContainer3.SplitterDistance = 505
        Me.SplitContainer3.SplitterWidth = 5
        Me.SplitContainer3.TabIndex = 0
        Me.SplitContainer3.TabStop = False
        '
        'ReceivedDataLabel
        '
        Me.ReceivedDataLabel.BackColor = System.Drawing.Color.White
        Me.ReceivedDataLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ReceivedDataLabel.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReceivedDataLabel.Location = New System.Drawing.Point(8, 209)
        Me.ReceivedDataLabel.Name = "ReceivedDataLabel"
        Me.ReceivedDataLabel.Size = New System.Drawing.Size(243, 25)
        Me.ReceivedDataLabel.TabIndex = 40
        Me.ReceivedDataLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox7.Location = New System.Drawing.Point(6, 4)
        Me.CheckBox7.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(115, 20)
        Me.CheckBox7.TabIndex = 0
        Me.CheckBox7.TabStop = False
        Me.CheckBox7.Text = "Auto Scroll"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(0, 0)
        Me.Splitter1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 535)
        Me.Splitter1.TabIndex = 41
        Me.Splitter1.TabStop = False
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SplitContainer2.Panel1.Controls.Add(Me.SplitContainer4)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.TableLayoutPanel2)
        Me.SplitContainer2.Size = New System.Drawing.Size(522, 535)
        Me.SplitContainer2.SplitterDistance = 477
        Me.SplitContainer2.SplitterWidth = 1
        Me.SplitContainer2.TabIndex = 0
        Me.SplitContainer2.TabStop = False
        '
        'SplitContainer4
        '
        Me.SplitContainer4.BackColor = System.Drawing.Color.White
        Me.SplitContainer4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer4.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SplitContainer4.Name = "SplitContainer4"
        Me.SplitContainer4.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer4.Panel1
        '
        Me.SplitContainer4.Panel1.Controls.Add(Me.Chart1)
        '
        'SplitContainer4.Panel2
        '
        Me.SplitContainer4.Panel2.BackColor = System.Drawing.Color.White
        Me.SplitContainer4.Panel2.Controls.Add(Me.TableLayoutPanel1)
        Me.SplitContainer4.Size = New System.Drawing.Size(522, 477)
        Me.SplitContainer4.SplitterDistance = 448
        Me.SplitContainer4.SplitterWidth = 1
        Me.SplitContainer4.TabIndex = 2
        Me.SplitContainer4.TabStop = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.864603!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 84.33269!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.996131!))
        Me.TableLayoutPanel1.Controls.Add(Me.RemarksLabel, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(2, 4)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(517, 41)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'RemarksLabel
        '
        Me.RemarksLabel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RemarksLabel.AutoEllipsis = True
        Me.RemarksLabel.AutoSize = True
        Me.RemarksLabel.BackColor = System.Drawing.Color.White
        Me.RemarksLabel.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemarksLabel.ForeColor = System.Drawing.Color.Black
        Me.RemarksLabel.Location = New System.Drawing.Point(53, 0)
        Me.RemarksLabel.Name = "RemarksLabel"
        Me.RemarksLabel.Size = New System.Drawing.Size(429, 41)
        Me.RemarksLabel.TabIndex = 0
        Me.RemarksLabel.Text = "Remarks:          "
        Me.RemarksLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox5, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox4, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(1, 2)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(521, 73)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'Timer6
        '
        Me.Timer6.Interval = 94
        '
        'SaveFileDialog2
        '
        Me.SaveFileDialog2.Filter = "JPG files (*.jpg)|*.jpg|BMP files (*.bmp)|*.bmp"
        '
        'MainForm
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.Picturebox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel1.PerformLayout()
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.Panel2.PerformLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer4.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatisticsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EndXToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RS232CRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BaudRateBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParityPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LengthLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StopBitSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TerminatorTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Picturebox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents ScaleSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XMiniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XMaxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents YMaxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents YMiniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTextBox3 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripTextBox4 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripTextBox2 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents xminiTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents xmaxTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ymaxTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents yminiTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents YautoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents XautoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents LineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarkerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DecimalPointToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XAxisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents YAxisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents FileNameToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTextBox5 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents NewStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents RepeatTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AutostopTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RemarksLabel As System.Windows.Forms.Label
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents SplitContainer4 As System.Windows.Forms.SplitContainer
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents BaudRateToolStripMenuItem600 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BaudRateToolStripMenuItem1200 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BaudRateToolStripMenuItem2400 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BaudRateToolStripMenuItem4800 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BaudRateToolStripMenuItem9600 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BaudRateToolStripMenuItem14400 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BaudRateToolStripMenuItem19200 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BaudRateToolStripMenuItem28800 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParityToolStripMenuItemNone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParityToolStripMenuItemOdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParityToolStripMenuItemEven As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LengthToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LengthToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StopBitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StopBitToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StopBitToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TerminatorToolStripMenuItemCRLF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TerminatorToolStripMenuItemCR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents ComPortCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents COM1ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents Timer6 As System.Windows.Forms.Timer
    Friend WithEvents DataColumn11 As System.Data.DataColumn
    Friend WithEvents DataColumn12 As System.Data.DataColumn
    Friend WithEvents DataColumn13 As System.Data.DataColumn
    Public WithEvents DataSet1 As System.Data.DataSet
    Public WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents NoDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TimeDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HeaderDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class

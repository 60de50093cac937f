Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend3 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea4 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend4 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.adjvolt_label = New System.Windows.Forms.TextBox()
        Me.RegVoltCombo = New PPB.LogInComboBox()
        Me.curr_analysis_label = New PPB.LogInLabel()
        Me.curr_analysis_txt = New PPB.LogInLabel()
        Me.DewBLabel = New System.Windows.Forms.TextBox()
        Me.DewALabel = New System.Windows.Forms.TextBox()
        Me.Out2Label = New System.Windows.Forms.TextBox()
        Me.Out1Label = New System.Windows.Forms.TextBox()
        Me.HumBox = New System.Windows.Forms.PictureBox()
        Me.voltBox = New System.Windows.Forms.PictureBox()
        Me.WarnBox = New System.Windows.Forms.PictureBox()
        Me.AutoDewCheck = New PPB.LogInCheckBox()
        Me.LogInLabel7 = New PPB.LogInLabel()
        Me.LogInLabel6 = New PPB.LogInLabel()
        Me.txtboxCurrent = New PPB.LogInNormalTextBox()
        Me.txtboxVoltage = New PPB.LogInNormalTextBox()
        Me.txtboxDP = New PPB.LogInNormalTextBox()
        Me.LogInLabel22 = New PPB.LogInLabel()
        Me.LogInLabel20 = New PPB.LogInLabel()
        Me.LogInLabel19 = New PPB.LogInLabel()
        Me.txtboxRH = New PPB.LogInNormalTextBox()
        Me.txtboxTemp = New PPB.LogInNormalTextBox()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.ChartHum = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.ChartTemp = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.ChartVolt = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.ChartCurr = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.xs_groupbox = New PPB.LogInGroupBox()
        Me.LabelNotSupport = New PPB.LogInLabel()
        Me.focus_info = New System.Windows.Forms.PictureBox()
        Me.LogInLabel14 = New PPB.LogInLabel()
        Me.LogInLabel13 = New PPB.LogInLabel()
        Me.LogInLabel12 = New PPB.LogInLabel()
        Me.LogInLabel11 = New PPB.LogInLabel()
        Me.xs_motor_gif = New System.Windows.Forms.PictureBox()
        Me.LogInSeperator6 = New PPB.LogInSeperator()
        Me.LogInSeperator5 = New PPB.LogInSeperator()
        Me.xs_motor_move_label = New PPB.LogInLabel()
        Me.LogInButton13 = New PPB.LogInButton()
        Me.LogInPaginator4 = New PPB.LogInPaginator()
        Me.LogInPaginator3 = New PPB.LogInPaginator()
        Me.LogInLabel10 = New PPB.LogInLabel()
        Me.xs_step_goto = New PPB.LogInNumeric()
        Me.LogInButton12 = New PPB.LogInButton()
        Me.xs_focus_pos_label = New PPB.LogInNormalTextBox()
        Me.LogInLabel5 = New PPB.LogInLabel()
        Me.xs_motor_step_min_4 = New PPB.LogInButton()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.xs_reverse = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDropDownButton2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.xs_stepfull = New System.Windows.Forms.ToolStripMenuItem()
        Me.xs_stephalf = New System.Windows.Forms.ToolStripMenuItem()
        Me.xs_step8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.xs_step16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton3 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.xs_speed_pega = New System.Windows.Forms.ToolStripMenuItem()
        Me.xs_speed_hsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.xs_speed_low = New System.Windows.Forms.ToolStripMenuItem()
        Me.xs_speed_custom = New System.Windows.Forms.ToolStripMenuItem()
        Me.xs_backlash_steps = New System.Windows.Forms.ToolStripButton()
        Me.xs_motor_step_min_3 = New PPB.LogInButton()
        Me.xs_motor_step_min_2 = New PPB.LogInButton()
        Me.xs_motor_step_min_1 = New PPB.LogInButton()
        Me.xs_motor_step_plus_4 = New PPB.LogInButton()
        Me.xs_motor_step_plus_3 = New PPB.LogInButton()
        Me.xs_motor_step_plus_2 = New PPB.LogInButton()
        Me.xs_motor_step_plus_1 = New PPB.LogInButton()
        Me.DewAggrBar = New PPB.LogInTrackBar()
        Me.BTComboBox = New PPB.LogInComboBox()
        Me.label_avgcurrent = New PPB.LogInNormalTextBox()
        Me.label_wph = New PPB.LogInNormalTextBox()
        Me.label_aph = New PPB.LogInNormalTextBox()
        Me.batt_level = New PPB.LogInProgressBar()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.LogInButton2 = New PPB.LogInButton()
        Me.LogInButton1 = New PPB.LogInButton()
        Me.lbConnections = New System.Windows.Forms.ListBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PollWorker = New System.ComponentModel.BackgroundWorker()
        Me.LogInThemeContainer1 = New PPB.LogInThemeContainer()
        Me.taskbar_suminfo = New PPB.LogInLabel()
        Me.LogInPaginator1 = New PPB.LogInPaginator()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ConnectButtonTool = New System.Windows.Forms.ToolStripSplitButton()
        Me.autoconnect_check = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.PowerGlobalStrip = New System.Windows.Forms.ToolStripSplitButton()
        Me.GlobalONToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GlobalOFFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CheckForUpdatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FirmwareUpgradeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.DiagnosticsToolStripMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.DebugStripMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusBar1 = New PPB.LogInStatusBar()
        Me.LogInTabControl1 = New PPB.LogInTabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LogInSeperator4 = New PPB.LogInSeperator()
        Me.DewFull = New PPB.LogInButton()
        Me.DewOff = New PPB.LogInButton()
        Me.LogInLabel9 = New PPB.LogInLabel()
        Me.LogInLabel8 = New PPB.LogInLabel()
        Me.LogInSeperator1 = New PPB.LogInSeperator()
        Me.DewTrackBar2 = New PPB.LogInTrackBar()
        Me.DewTrackBar1 = New PPB.LogInTrackBar()
        Me.OnOffSwitch2 = New PPB.LogInOnOffSwitch()
        Me.OnOffSwitch1 = New PPB.LogInOnOffSwitch()
        Me.LogInPaginator2 = New PPB.LogInPaginator()
        Me.LogInSeperator3 = New PPB.LogInSeperator()
        Me.LogInSeperator2 = New PPB.LogInSeperator()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.AutoDewAgrGroupBox = New PPB.LogInGroupBox()
        Me.LogInLabel3 = New PPB.LogInLabel()
        Me.LogInLabel2 = New PPB.LogInLabel()
        Me.LogInGroupBox5 = New PPB.LogInGroupBox()
        Me.RebootButton1 = New PPB.LogInButton()
        Me.LogInGroupBox4 = New PPB.LogInGroupBox()
        Me.SetStartup = New PPB.LogInButton()
        Me.OutStartup = New PPB.LogInComboBox()
        Me.LogInGroupBox3 = New PPB.LogInGroupBox()
        Me.ComboboxUnits = New PPB.LogInComboBox()
        Me.LogInGroupBox2 = New PPB.LogInGroupBox()
        Me.LedOnOffSwitch1 = New PPB.LogInOnOffSwitch()
        Me.LogInGroupBox1 = New PPB.LogInGroupBox()
        Me.ConnectButton = New PPB.LogInButton()
        Me.LogInLabel29 = New PPB.LogInLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.LogInGroupBox7 = New PPB.LogInGroupBox()
        Me.txfail_label = New PPB.LogInLabel()
        Me.LogInLabel31 = New PPB.LogInLabel()
        Me.rx_label = New PPB.LogInLabel()
        Me.tx_label = New PPB.LogInLabel()
        Me.LogInLabel30 = New PPB.LogInLabel()
        Me.LogInLabel1 = New PPB.LogInLabel()
        Me.LogInGroupBox8 = New PPB.LogInGroupBox()
        Me.uptimeLabel = New PPB.LogInLabel()
        Me.model_label = New PPB.LogInLabel()
        Me.LogInButton3 = New PPB.LogInButton()
        Me.LabelFirmware = New PPB.LogInLabel()
        Me.LabelVersion = New PPB.LogInLabel()
        Me.LogInGroupBox6 = New PPB.LogInGroupBox()
        Me.label_consumption = New PPB.LogInLabel()
        Me.LabelBattHelp = New PPB.LogInLabel()
        Me.batt_percent = New PPB.LogInLabel()
        Me.BattBox = New System.Windows.Forms.PictureBox()
        Me.BattPaginator = New PPB.LogInPaginator()
        Me.LogInTrackBar1 = New PPB.LogInTrackBar()
        Me.LogInContextMenu1 = New PPB.LogInContextMenu()
        Me.LogInContextMenu2 = New PPB.LogInContextMenu()
        CType(Me.HumBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.voltBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WarnBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        CType(Me.ChartHum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartTemp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.ChartVolt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartCurr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.xs_groupbox.SuspendLayout()
        CType(Me.focus_info, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.xs_motor_gif, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.LogInThemeContainer1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.LogInTabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.AutoDewAgrGroupBox.SuspendLayout()
        Me.LogInGroupBox5.SuspendLayout()
        Me.LogInGroupBox4.SuspendLayout()
        Me.LogInGroupBox3.SuspendLayout()
        Me.LogInGroupBox2.SuspendLayout()
        Me.LogInGroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.LogInGroupBox7.SuspendLayout()
        Me.LogInGroupBox8.SuspendLayout()
        Me.LogInGroupBox6.SuspendLayout()
        CType(Me.BattBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SerialPort1
        '
        Me.SerialPort1.ReadTimeout = 1000
        Me.SerialPort1.WriteTimeout = 500
        '
        'Timer1
        '
        Me.Timer1.Interval = 1500
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 300
        Me.ToolTip1.AutoPopDelay = 10000
        Me.ToolTip1.InitialDelay = 200
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 60
        '
        'adjvolt_label
        '
        Me.adjvolt_label.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.adjvolt_label.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.adjvolt_label.Cursor = System.Windows.Forms.Cursors.Default
        Me.adjvolt_label.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.adjvolt_label.ForeColor = System.Drawing.Color.White
        Me.adjvolt_label.Location = New System.Drawing.Point(17, 169)
        Me.adjvolt_label.MaxLength = 11
        Me.adjvolt_label.Name = "adjvolt_label"
        Me.adjvolt_label.Size = New System.Drawing.Size(62, 16)
        Me.adjvolt_label.TabIndex = 100
        Me.adjvolt_label.Text = "Adjust Volt"
        Me.ToolTip1.SetToolTip(Me.adjvolt_label, "Set Voltage for ADJ port")
        '
        'RegVoltCombo
        '
        Me.RegVoltCombo.ArrowColour = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.RegVoltCombo.BackColor = System.Drawing.Color.Transparent
        Me.RegVoltCombo.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.RegVoltCombo.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.RegVoltCombo.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.RegVoltCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RegVoltCombo.Enabled = False
        Me.RegVoltCombo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RegVoltCombo.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RegVoltCombo.FormattingEnabled = True
        Me.RegVoltCombo.Items.AddRange(New Object() {"3", "5", "7", "8", "9", "12"})
        Me.RegVoltCombo.LineColour = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(151, Byte), Integer))
        Me.RegVoltCombo.Location = New System.Drawing.Point(87, 164)
        Me.RegVoltCombo.Name = "RegVoltCombo"
        Me.RegVoltCombo.Size = New System.Drawing.Size(61, 26)
        Me.RegVoltCombo.SqaureColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.RegVoltCombo.SqaureHoverColour = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(151, Byte), Integer))
        Me.RegVoltCombo.StartIndex = 0
        Me.RegVoltCombo.TabIndex = 99
        Me.ToolTip1.SetToolTip(Me.RegVoltCombo, resources.GetString("RegVoltCombo.ToolTip"))
        '
        'curr_analysis_label
        '
        Me.curr_analysis_label.AutoSize = True
        Me.curr_analysis_label.BackColor = System.Drawing.Color.Transparent
        Me.curr_analysis_label.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.curr_analysis_label.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.curr_analysis_label.ForeColor = System.Drawing.Color.White
        Me.curr_analysis_label.Location = New System.Drawing.Point(6, 70)
        Me.curr_analysis_label.Name = "curr_analysis_label"
        Me.curr_analysis_label.Size = New System.Drawing.Size(96, 15)
        Me.curr_analysis_label.TabIndex = 98
        Me.curr_analysis_label.Text = "Current Analysis:"
        Me.ToolTip1.SetToolTip(Me.curr_analysis_label, "Total Current of 12V Ports")
        '
        'curr_analysis_txt
        '
        Me.curr_analysis_txt.AutoSize = True
        Me.curr_analysis_txt.BackColor = System.Drawing.Color.Transparent
        Me.curr_analysis_txt.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.curr_analysis_txt.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.curr_analysis_txt.ForeColor = System.Drawing.Color.SkyBlue
        Me.curr_analysis_txt.Location = New System.Drawing.Point(101, 70)
        Me.curr_analysis_txt.Name = "curr_analysis_txt"
        Me.curr_analysis_txt.Size = New System.Drawing.Size(12, 15)
        Me.curr_analysis_txt.TabIndex = 97
        Me.curr_analysis_txt.Text = "-"
        Me.ToolTip1.SetToolTip(Me.curr_analysis_txt, "Current analysis of output ports")
        '
        'DewBLabel
        '
        Me.DewBLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.DewBLabel.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DewBLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DewBLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DewBLabel.ForeColor = System.Drawing.Color.White
        Me.DewBLabel.Location = New System.Drawing.Point(9, 254)
        Me.DewBLabel.MaxLength = 8
        Me.DewBLabel.Name = "DewBLabel"
        Me.DewBLabel.Size = New System.Drawing.Size(53, 16)
        Me.DewBLabel.TabIndex = 95
        Me.DewBLabel.Text = "Dew B CH"
        Me.ToolTip1.SetToolTip(Me.DewBLabel, "Dew B Channel")
        '
        'DewALabel
        '
        Me.DewALabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.DewALabel.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DewALabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DewALabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DewALabel.ForeColor = System.Drawing.Color.White
        Me.DewALabel.Location = New System.Drawing.Point(9, 225)
        Me.DewALabel.MaxLength = 8
        Me.DewALabel.Name = "DewALabel"
        Me.DewALabel.Size = New System.Drawing.Size(53, 16)
        Me.DewALabel.TabIndex = 94
        Me.DewALabel.Text = "Dew A CH"
        Me.ToolTip1.SetToolTip(Me.DewALabel, "Dew A Channel")
        '
        'Out2Label
        '
        Me.Out2Label.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.Out2Label.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Out2Label.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Out2Label.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Out2Label.ForeColor = System.Drawing.Color.White
        Me.Out2Label.Location = New System.Drawing.Point(9, 136)
        Me.Out2Label.MaxLength = 11
        Me.Out2Label.Name = "Out2Label"
        Me.Out2Label.Size = New System.Drawing.Size(69, 16)
        Me.Out2Label.TabIndex = 93
        Me.Out2Label.Text = "DSLR Output"
        Me.ToolTip1.SetToolTip(Me.Out2Label, "8V DSLR Output")
        '
        'Out1Label
        '
        Me.Out1Label.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.Out1Label.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Out1Label.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Out1Label.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Out1Label.ForeColor = System.Drawing.Color.White
        Me.Out1Label.Location = New System.Drawing.Point(9, 103)
        Me.Out1Label.MaxLength = 11
        Me.Out1Label.Name = "Out1Label"
        Me.Out1Label.Size = New System.Drawing.Size(69, 16)
        Me.Out1Label.TabIndex = 92
        Me.Out1Label.Text = "Quad Output"
        Me.ToolTip1.SetToolTip(Me.Out1Label, "1-4 12V DC Output")
        '
        'HumBox
        '
        Me.HumBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.HumBox.Image = CType(resources.GetObject("HumBox.Image"), System.Drawing.Image)
        Me.HumBox.Location = New System.Drawing.Point(190, 112)
        Me.HumBox.Name = "HumBox"
        Me.HumBox.Size = New System.Drawing.Size(32, 32)
        Me.HumBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.HumBox.TabIndex = 87
        Me.HumBox.TabStop = False
        Me.ToolTip1.SetToolTip(Me.HumBox, "Relative Humidity is high. Make sure you have the heaters on.")
        '
        'voltBox
        '
        Me.voltBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.voltBox.Image = CType(resources.GetObject("voltBox.Image"), System.Drawing.Image)
        Me.voltBox.Location = New System.Drawing.Point(283, 112)
        Me.voltBox.Name = "voltBox"
        Me.voltBox.Size = New System.Drawing.Size(54, 56)
        Me.voltBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.voltBox.TabIndex = 89
        Me.voltBox.TabStop = False
        Me.ToolTip1.SetToolTip(Me.voltBox, resources.GetString("voltBox.ToolTip"))
        '
        'WarnBox
        '
        Me.WarnBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.WarnBox.Image = CType(resources.GetObject("WarnBox.Image"), System.Drawing.Image)
        Me.WarnBox.Location = New System.Drawing.Point(228, 112)
        Me.WarnBox.Name = "WarnBox"
        Me.WarnBox.Size = New System.Drawing.Size(32, 32)
        Me.WarnBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.WarnBox.TabIndex = 88
        Me.WarnBox.TabStop = False
        Me.ToolTip1.SetToolTip(Me.WarnBox, "WARNING")
        '
        'AutoDewCheck
        '
        Me.AutoDewCheck.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.AutoDewCheck.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.AutoDewCheck.Checked = False
        Me.AutoDewCheck.CheckedColour = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(174, Byte), Integer))
        Me.AutoDewCheck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AutoDewCheck.Enabled = False
        Me.AutoDewCheck.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.AutoDewCheck.Location = New System.Drawing.Point(131, 275)
        Me.AutoDewCheck.Name = "AutoDewCheck"
        Me.AutoDewCheck.Size = New System.Drawing.Size(91, 22)
        Me.AutoDewCheck.TabIndex = 76
        Me.AutoDewCheck.Text = "Auto Dew"
        Me.ToolTip1.SetToolTip(Me.AutoDewCheck, "Setting is stored into controller's memory")
        '
        'LogInLabel7
        '
        Me.LogInLabel7.AutoSize = True
        Me.LogInLabel7.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel7.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel7.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel7.ForeColor = System.Drawing.Color.DarkGray
        Me.LogInLabel7.Location = New System.Drawing.Point(91, 9)
        Me.LogInLabel7.Name = "LogInLabel7"
        Me.LogInLabel7.Size = New System.Drawing.Size(47, 15)
        Me.LogInLabel7.TabIndex = 74
        Me.LogInLabel7.Text = "Current"
        Me.ToolTip1.SetToolTip(Me.LogInLabel7, "Consumed Current in Amps")
        '
        'LogInLabel6
        '
        Me.LogInLabel6.AutoSize = True
        Me.LogInLabel6.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel6.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel6.ForeColor = System.Drawing.Color.DarkGray
        Me.LogInLabel6.Location = New System.Drawing.Point(14, 9)
        Me.LogInLabel6.Name = "LogInLabel6"
        Me.LogInLabel6.Size = New System.Drawing.Size(46, 15)
        Me.LogInLabel6.TabIndex = 73
        Me.LogInLabel6.Text = "Voltage"
        Me.ToolTip1.SetToolTip(Me.LogInLabel6, "Input Voltage")
        '
        'txtboxCurrent
        '
        Me.txtboxCurrent.BackColor = System.Drawing.Color.Transparent
        Me.txtboxCurrent.BackgroundColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtboxCurrent.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.txtboxCurrent.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtboxCurrent.Location = New System.Drawing.Point(90, 27)
        Me.txtboxCurrent.MaxLength = 32767
        Me.txtboxCurrent.Multiline = False
        Me.txtboxCurrent.Name = "txtboxCurrent"
        Me.txtboxCurrent.ReadOnly = True
        Me.txtboxCurrent.Size = New System.Drawing.Size(50, 27)
        Me.txtboxCurrent.Style = PPB.LogInNormalTextBox.Styles.NotRounded
        Me.txtboxCurrent.TabIndex = 72
        Me.txtboxCurrent.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtboxCurrent.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolTip1.SetToolTip(Me.txtboxCurrent, "Consumed Current in Amps")
        Me.txtboxCurrent.UseSystemPasswordChar = False
        '
        'txtboxVoltage
        '
        Me.txtboxVoltage.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.txtboxVoltage.BackgroundColour = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.txtboxVoltage.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.txtboxVoltage.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtboxVoltage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.txtboxVoltage.Location = New System.Drawing.Point(12, 27)
        Me.txtboxVoltage.MaxLength = 32767
        Me.txtboxVoltage.Multiline = False
        Me.txtboxVoltage.Name = "txtboxVoltage"
        Me.txtboxVoltage.ReadOnly = True
        Me.txtboxVoltage.Size = New System.Drawing.Size(50, 27)
        Me.txtboxVoltage.Style = PPB.LogInNormalTextBox.Styles.NotRounded
        Me.txtboxVoltage.TabIndex = 71
        Me.txtboxVoltage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtboxVoltage.TextColour = System.Drawing.Color.White
        Me.ToolTip1.SetToolTip(Me.txtboxVoltage, "Input DC Voltage")
        Me.txtboxVoltage.UseSystemPasswordChar = False
        '
        'txtboxDP
        '
        Me.txtboxDP.BackColor = System.Drawing.Color.Transparent
        Me.txtboxDP.BackgroundColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtboxDP.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.txtboxDP.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtboxDP.Location = New System.Drawing.Point(283, 27)
        Me.txtboxDP.MaxLength = 32767
        Me.txtboxDP.Multiline = False
        Me.txtboxDP.Name = "txtboxDP"
        Me.txtboxDP.ReadOnly = True
        Me.txtboxDP.Size = New System.Drawing.Size(62, 27)
        Me.txtboxDP.Style = PPB.LogInNormalTextBox.Styles.NotRounded
        Me.txtboxDP.TabIndex = 44
        Me.txtboxDP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtboxDP.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolTip1.SetToolTip(Me.txtboxDP, "Dew Point")
        Me.txtboxDP.UseSystemPasswordChar = False
        '
        'LogInLabel22
        '
        Me.LogInLabel22.AutoSize = True
        Me.LogInLabel22.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel22.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel22.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel22.ForeColor = System.Drawing.Color.DarkGray
        Me.LogInLabel22.Location = New System.Drawing.Point(290, 9)
        Me.LogInLabel22.Name = "LogInLabel22"
        Me.LogInLabel22.Size = New System.Drawing.Size(47, 15)
        Me.LogInLabel22.TabIndex = 43
        Me.LogInLabel22.Text = "Dew Pt."
        Me.ToolTip1.SetToolTip(Me.LogInLabel22, "Dew Point")
        '
        'LogInLabel20
        '
        Me.LogInLabel20.AutoSize = True
        Me.LogInLabel20.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel20.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel20.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel20.ForeColor = System.Drawing.Color.DarkGray
        Me.LogInLabel20.Location = New System.Drawing.Point(248, 9)
        Me.LogInLabel20.Name = "LogInLabel20"
        Me.LogInLabel20.Size = New System.Drawing.Size(23, 15)
        Me.LogInLabel20.TabIndex = 40
        Me.LogInLabel20.Text = "RH"
        Me.ToolTip1.SetToolTip(Me.LogInLabel20, "Relative Humidity %")
        '
        'LogInLabel19
        '
        Me.LogInLabel19.AutoSize = True
        Me.LogInLabel19.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel19.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel19.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel19.ForeColor = System.Drawing.Color.DarkGray
        Me.LogInLabel19.Location = New System.Drawing.Point(184, 9)
        Me.LogInLabel19.Name = "LogInLabel19"
        Me.LogInLabel19.Size = New System.Drawing.Size(36, 15)
        Me.LogInLabel19.TabIndex = 39
        Me.LogInLabel19.Text = "Temp"
        Me.ToolTip1.SetToolTip(Me.LogInLabel19, "Current Temperature")
        '
        'txtboxRH
        '
        Me.txtboxRH.BackColor = System.Drawing.Color.Transparent
        Me.txtboxRH.BackgroundColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtboxRH.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.txtboxRH.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtboxRH.Location = New System.Drawing.Point(238, 27)
        Me.txtboxRH.MaxLength = 32767
        Me.txtboxRH.Multiline = False
        Me.txtboxRH.Name = "txtboxRH"
        Me.txtboxRH.ReadOnly = True
        Me.txtboxRH.Size = New System.Drawing.Size(39, 27)
        Me.txtboxRH.Style = PPB.LogInNormalTextBox.Styles.NotRounded
        Me.txtboxRH.TabIndex = 37
        Me.txtboxRH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtboxRH.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolTip1.SetToolTip(Me.txtboxRH, "Relative Humidity")
        Me.txtboxRH.UseSystemPasswordChar = False
        '
        'txtboxTemp
        '
        Me.txtboxTemp.BackColor = System.Drawing.Color.Transparent
        Me.txtboxTemp.BackgroundColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtboxTemp.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.txtboxTemp.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtboxTemp.Location = New System.Drawing.Point(168, 27)
        Me.txtboxTemp.MaxLength = 32767
        Me.txtboxTemp.Multiline = False
        Me.txtboxTemp.Name = "txtboxTemp"
        Me.txtboxTemp.ReadOnly = True
        Me.txtboxTemp.Size = New System.Drawing.Size(64, 27)
        Me.txtboxTemp.Style = PPB.LogInNormalTextBox.Styles.NotRounded
        Me.txtboxTemp.TabIndex = 36
        Me.txtboxTemp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtboxTemp.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolTip1.SetToolTip(Me.txtboxTemp, "Temperature")
        Me.txtboxTemp.UseSystemPasswordChar = False
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.TabPage7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage7.Controls.Add(Me.ChartHum)
        Me.TabPage7.Controls.Add(Me.ChartTemp)
        Me.TabPage7.Location = New System.Drawing.Point(4, 36)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(353, 302)
        Me.TabPage7.TabIndex = 8
        Me.TabPage7.Text = "Env"
        Me.ToolTip1.SetToolTip(Me.TabPage7, "Environmental Graphs")
        Me.TabPage7.ToolTipText = "Environmental Graphs"
        '
        'ChartHum
        '
        Me.ChartHum.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.ChartHum.BackImageAlignment = System.Windows.Forms.DataVisualization.Charting.ChartImageAlignmentStyle.BottomLeft
        Me.ChartHum.BackSecondaryColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.ChartHum.BorderlineColor = System.Drawing.Color.Maroon
        ChartArea1.AxisX.LabelAutoFitStyle = System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.None
        ChartArea1.AxisX.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        ChartArea1.AxisX.LabelStyle.ForeColor = System.Drawing.Color.Gray
        ChartArea1.AxisX.LabelStyle.IsEndLabelVisible = False
        ChartArea1.AxisX.LineColor = System.Drawing.Color.DimGray
        ChartArea1.AxisX.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea1.AxisX.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dot
        ChartArea1.AxisX.MajorTickMark.Enabled = False
        ChartArea1.AxisX.MajorTickMark.LineColor = System.Drawing.Color.DimGray
        ChartArea1.AxisX.MinorGrid.LineColor = System.Drawing.Color.DimGray
        ChartArea1.AxisX.MinorTickMark.LineColor = System.Drawing.Color.DimGray
        ChartArea1.AxisX.TitleForeColor = System.Drawing.Color.White
        ChartArea1.AxisX2.LabelStyle.ForeColor = System.Drawing.Color.Gray
        ChartArea1.AxisX2.Maximum = 100.0R
        ChartArea1.AxisX2.Minimum = 0.0R
        ChartArea1.AxisY.IsLabelAutoFit = False
        ChartArea1.AxisY.LabelAutoFitStyle = System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.None
        ChartArea1.AxisY.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        ChartArea1.AxisY.LabelStyle.ForeColor = System.Drawing.Color.Gray
        ChartArea1.AxisY.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea1.AxisY.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dot
        ChartArea1.AxisY.MajorTickMark.Enabled = False
        ChartArea1.AxisY.Maximum = 100.0R
        ChartArea1.AxisY.Minimum = 0.0R
        ChartArea1.AxisY.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        ChartArea1.AxisY2.LabelStyle.ForeColor = System.Drawing.Color.Gray
        ChartArea1.BackColor = System.Drawing.Color.Black
        ChartArea1.BackImageTransparentColor = System.Drawing.Color.Black
        ChartArea1.BorderColor = System.Drawing.Color.Bisque
        ChartArea1.Name = "ChartArea1"
        ChartArea1.ShadowColor = System.Drawing.Color.White
        Me.ChartHum.ChartAreas.Add(ChartArea1)
        Legend1.Alignment = System.Drawing.StringAlignment.Far
        Legend1.BackColor = System.Drawing.Color.Black
        Legend1.DockedToChartArea = "ChartArea1"
        Legend1.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Left
        Legend1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Legend1.ForeColor = System.Drawing.Color.Gray
        Legend1.IsTextAutoFit = False
        Legend1.Name = "Legend1"
        Legend1.TitleBackColor = System.Drawing.Color.Black
        Legend1.TitleForeColor = System.Drawing.Color.Transparent
        Me.ChartHum.Legends.Add(Legend1)
        Me.ChartHum.Location = New System.Drawing.Point(-1, 153)
        Me.ChartHum.Name = "ChartHum"
        Me.ChartHum.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.SemiTransparent
        Series1.BorderWidth = 2
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series1.Color = System.Drawing.Color.LightSkyBlue
        Series1.Legend = "Legend1"
        Series1.LegendText = "Rel. Humidity %"
        Series1.Name = "Series1"
        Me.ChartHum.Series.Add(Series1)
        Me.ChartHum.Size = New System.Drawing.Size(353, 148)
        Me.ChartHum.SuppressExceptions = True
        Me.ChartHum.TabIndex = 53
        Me.ChartHum.Text = "Chart2"
        '
        'ChartTemp
        '
        Me.ChartTemp.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.ChartTemp.BackImageAlignment = System.Windows.Forms.DataVisualization.Charting.ChartImageAlignmentStyle.BottomLeft
        Me.ChartTemp.BackSecondaryColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.ChartTemp.BorderlineColor = System.Drawing.Color.Maroon
        ChartArea2.AxisX.IsLabelAutoFit = False
        ChartArea2.AxisX.IsStartedFromZero = False
        ChartArea2.AxisX.LabelAutoFitStyle = System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.None
        ChartArea2.AxisX.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        ChartArea2.AxisX.LabelStyle.ForeColor = System.Drawing.Color.Gray
        ChartArea2.AxisX.LabelStyle.IsEndLabelVisible = False
        ChartArea2.AxisX.LineColor = System.Drawing.Color.DimGray
        ChartArea2.AxisX.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea2.AxisX.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dot
        ChartArea2.AxisX.MajorTickMark.Enabled = False
        ChartArea2.AxisX.MajorTickMark.LineColor = System.Drawing.Color.DimGray
        ChartArea2.AxisX.MinorGrid.LineColor = System.Drawing.Color.DimGray
        ChartArea2.AxisX.MinorTickMark.LineColor = System.Drawing.Color.DimGray
        ChartArea2.AxisX.TitleForeColor = System.Drawing.Color.White
        ChartArea2.AxisX2.LabelStyle.ForeColor = System.Drawing.Color.Gray
        ChartArea2.AxisY.IsLabelAutoFit = False
        ChartArea2.AxisY.LabelAutoFitStyle = System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.None
        ChartArea2.AxisY.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        ChartArea2.AxisY.LabelStyle.ForeColor = System.Drawing.Color.Gray
        ChartArea2.AxisY.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea2.AxisY.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dot
        ChartArea2.AxisY.MajorTickMark.Enabled = False
        ChartArea2.AxisY.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        ChartArea2.AxisY2.LabelStyle.ForeColor = System.Drawing.Color.Gray
        ChartArea2.BackColor = System.Drawing.Color.Black
        ChartArea2.BackImageTransparentColor = System.Drawing.Color.Black
        ChartArea2.BorderColor = System.Drawing.Color.Bisque
        ChartArea2.Name = "ChartArea1"
        ChartArea2.ShadowColor = System.Drawing.Color.White
        Me.ChartTemp.ChartAreas.Add(ChartArea2)
        Legend2.Alignment = System.Drawing.StringAlignment.Far
        Legend2.BackColor = System.Drawing.Color.Black
        Legend2.DockedToChartArea = "ChartArea1"
        Legend2.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Left
        Legend2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Legend2.ForeColor = System.Drawing.Color.Gray
        Legend2.IsTextAutoFit = False
        Legend2.Name = "Legend1"
        Legend2.TitleBackColor = System.Drawing.Color.Black
        Legend2.TitleForeColor = System.Drawing.Color.Transparent
        Me.ChartTemp.Legends.Add(Legend2)
        Me.ChartTemp.Location = New System.Drawing.Point(-1, -1)
        Me.ChartTemp.Name = "ChartTemp"
        Me.ChartTemp.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.SemiTransparent
        Series2.BorderColor = System.Drawing.Color.Yellow
        Series2.BorderWidth = 2
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Series2.LabelBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Series2.LabelBorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Series2.LabelForeColor = System.Drawing.Color.DarkRed
        Series2.Legend = "Legend1"
        Series2.LegendText = "Temperature (°)"
        Series2.MarkerBorderColor = System.Drawing.Color.Gray
        Series2.MarkerColor = System.Drawing.Color.Yellow
        Series2.MarkerImageTransparentColor = System.Drawing.Color.Blue
        Series2.Name = "Series1"
        Series2.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.SemiTransparent
        Series2.YValuesPerPoint = 2
        Series3.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dot
        Series3.BorderWidth = 2
        Series3.ChartArea = "ChartArea1"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series3.Color = System.Drawing.Color.SteelBlue
        Series3.LabelForeColor = System.Drawing.Color.SteelBlue
        Series3.Legend = "Legend1"
        Series3.LegendText = "Dew Point (°)"
        Series3.Name = "Series2"
        Me.ChartTemp.Series.Add(Series2)
        Me.ChartTemp.Series.Add(Series3)
        Me.ChartTemp.Size = New System.Drawing.Size(353, 148)
        Me.ChartTemp.SuppressExceptions = True
        Me.ChartTemp.TabIndex = 51
        Me.ChartTemp.Text = "Chart2"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.TabPage3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage3.Controls.Add(Me.ChartVolt)
        Me.TabPage3.Controls.Add(Me.ChartCurr)
        Me.TabPage3.Location = New System.Drawing.Point(4, 36)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(353, 302)
        Me.TabPage3.TabIndex = 9
        Me.TabPage3.Text = "Power"
        Me.ToolTip1.SetToolTip(Me.TabPage3, "Power Graphs")
        Me.TabPage3.ToolTipText = "Power Graphs"
        '
        'ChartVolt
        '
        Me.ChartVolt.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.ChartVolt.BackImageAlignment = System.Windows.Forms.DataVisualization.Charting.ChartImageAlignmentStyle.BottomLeft
        Me.ChartVolt.BackSecondaryColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.ChartVolt.BorderlineColor = System.Drawing.Color.Maroon
        ChartArea3.AxisX.LabelAutoFitStyle = System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.None
        ChartArea3.AxisX.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        ChartArea3.AxisX.LabelStyle.ForeColor = System.Drawing.Color.Gray
        ChartArea3.AxisX.LabelStyle.IsEndLabelVisible = False
        ChartArea3.AxisX.LineColor = System.Drawing.Color.DimGray
        ChartArea3.AxisX.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea3.AxisX.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dot
        ChartArea3.AxisX.MajorTickMark.Enabled = False
        ChartArea3.AxisX.MajorTickMark.LineColor = System.Drawing.Color.DimGray
        ChartArea3.AxisX.MinorGrid.LineColor = System.Drawing.Color.DimGray
        ChartArea3.AxisX.MinorTickMark.LineColor = System.Drawing.Color.DimGray
        ChartArea3.AxisX.TitleForeColor = System.Drawing.Color.White
        ChartArea3.AxisX2.LabelStyle.ForeColor = System.Drawing.Color.Gray
        ChartArea3.AxisY.IsLabelAutoFit = False
        ChartArea3.AxisY.LabelAutoFitStyle = System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.None
        ChartArea3.AxisY.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        ChartArea3.AxisY.LabelStyle.ForeColor = System.Drawing.Color.Gray
        ChartArea3.AxisY.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea3.AxisY.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dot
        ChartArea3.AxisY.MajorTickMark.Enabled = False
        ChartArea3.AxisY.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        ChartArea3.AxisY2.LabelStyle.ForeColor = System.Drawing.Color.Gray
        ChartArea3.BackColor = System.Drawing.Color.Black
        ChartArea3.BackImageTransparentColor = System.Drawing.Color.Black
        ChartArea3.BorderColor = System.Drawing.Color.Bisque
        ChartArea3.Name = "ChartArea1"
        ChartArea3.ShadowColor = System.Drawing.Color.White
        Me.ChartVolt.ChartAreas.Add(ChartArea3)
        Legend3.Alignment = System.Drawing.StringAlignment.Far
        Legend3.BackColor = System.Drawing.Color.Black
        Legend3.DockedToChartArea = "ChartArea1"
        Legend3.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Left
        Legend3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Legend3.ForeColor = System.Drawing.Color.Gray
        Legend3.IsTextAutoFit = False
        Legend3.Name = "Legend1"
        Legend3.TitleBackColor = System.Drawing.Color.Black
        Legend3.TitleForeColor = System.Drawing.Color.Transparent
        Me.ChartVolt.Legends.Add(Legend3)
        Me.ChartVolt.Location = New System.Drawing.Point(-1, 2)
        Me.ChartVolt.Name = "ChartVolt"
        Me.ChartVolt.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.SemiTransparent
        Series4.BorderWidth = 2
        Series4.ChartArea = "ChartArea1"
        Series4.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series4.Color = System.Drawing.Color.DarkRed
        Series4.Legend = "Legend1"
        Series4.LegendText = "Input Voltage (V)"
        Series4.Name = "Series1"
        Me.ChartVolt.Series.Add(Series4)
        Me.ChartVolt.Size = New System.Drawing.Size(353, 144)
        Me.ChartVolt.SuppressExceptions = True
        Me.ChartVolt.TabIndex = 55
        Me.ChartVolt.Text = "Chart2"
        '
        'ChartCurr
        '
        Me.ChartCurr.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.ChartCurr.BackImageAlignment = System.Windows.Forms.DataVisualization.Charting.ChartImageAlignmentStyle.BottomLeft
        Me.ChartCurr.BackSecondaryColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.ChartCurr.BorderlineColor = System.Drawing.Color.Maroon
        ChartArea4.AxisX.LabelAutoFitStyle = System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.None
        ChartArea4.AxisX.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        ChartArea4.AxisX.LabelStyle.ForeColor = System.Drawing.Color.Gray
        ChartArea4.AxisX.LabelStyle.IsEndLabelVisible = False
        ChartArea4.AxisX.LineColor = System.Drawing.Color.DimGray
        ChartArea4.AxisX.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea4.AxisX.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dot
        ChartArea4.AxisX.MajorTickMark.Enabled = False
        ChartArea4.AxisX.MajorTickMark.LineColor = System.Drawing.Color.DimGray
        ChartArea4.AxisX.MinorGrid.LineColor = System.Drawing.Color.DimGray
        ChartArea4.AxisX.MinorTickMark.LineColor = System.Drawing.Color.DimGray
        ChartArea4.AxisX.TitleForeColor = System.Drawing.Color.White
        ChartArea4.AxisX2.LabelStyle.ForeColor = System.Drawing.Color.Gray
        ChartArea4.AxisY.IsLabelAutoFit = False
        ChartArea4.AxisY.LabelAutoFitStyle = System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.None
        ChartArea4.AxisY.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        ChartArea4.AxisY.LabelStyle.ForeColor = System.Drawing.Color.Gray
        ChartArea4.AxisY.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea4.AxisY.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dot
        ChartArea4.AxisY.MajorTickMark.Enabled = False
        ChartArea4.AxisY.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        ChartArea4.AxisY2.LabelStyle.ForeColor = System.Drawing.Color.Gray
        ChartArea4.BackColor = System.Drawing.Color.Black
        ChartArea4.BackImageTransparentColor = System.Drawing.Color.Black
        ChartArea4.BorderColor = System.Drawing.Color.Bisque
        ChartArea4.Name = "ChartArea1"
        ChartArea4.ShadowColor = System.Drawing.Color.White
        Me.ChartCurr.ChartAreas.Add(ChartArea4)
        Legend4.Alignment = System.Drawing.StringAlignment.Far
        Legend4.BackColor = System.Drawing.Color.Black
        Legend4.DockedToChartArea = "ChartArea1"
        Legend4.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Left
        Legend4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Legend4.ForeColor = System.Drawing.Color.Gray
        Legend4.IsTextAutoFit = False
        Legend4.Name = "Legend1"
        Legend4.TitleBackColor = System.Drawing.Color.Black
        Legend4.TitleForeColor = System.Drawing.Color.Transparent
        Me.ChartCurr.Legends.Add(Legend4)
        Me.ChartCurr.Location = New System.Drawing.Point(-1, 152)
        Me.ChartCurr.Name = "ChartCurr"
        Me.ChartCurr.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.SemiTransparent
        Series5.BorderWidth = 2
        Series5.ChartArea = "ChartArea1"
        Series5.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series5.Color = System.Drawing.Color.LightSlateGray
        Series5.Legend = "Legend1"
        Series5.LegendText = "Current (A)"
        Series5.Name = "Series1"
        Me.ChartCurr.Series.Add(Series5)
        Me.ChartCurr.Size = New System.Drawing.Size(353, 149)
        Me.ChartCurr.SuppressExceptions = True
        Me.ChartCurr.TabIndex = 54
        Me.ChartCurr.Text = "Chart2"
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.TabPage5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage5.Controls.Add(Me.xs_groupbox)
        Me.TabPage5.Location = New System.Drawing.Point(4, 36)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(353, 302)
        Me.TabPage5.TabIndex = 11
        Me.TabPage5.Text = "Focus"
        Me.ToolTip1.SetToolTip(Me.TabPage5, "Focus via external controller")
        Me.TabPage5.ToolTipText = "Focus via external controller"
        '
        'xs_groupbox
        '
        Me.xs_groupbox.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.xs_groupbox.Controls.Add(Me.LabelNotSupport)
        Me.xs_groupbox.Controls.Add(Me.focus_info)
        Me.xs_groupbox.Controls.Add(Me.LogInLabel14)
        Me.xs_groupbox.Controls.Add(Me.LogInLabel13)
        Me.xs_groupbox.Controls.Add(Me.LogInLabel12)
        Me.xs_groupbox.Controls.Add(Me.LogInLabel11)
        Me.xs_groupbox.Controls.Add(Me.xs_motor_gif)
        Me.xs_groupbox.Controls.Add(Me.LogInSeperator6)
        Me.xs_groupbox.Controls.Add(Me.LogInSeperator5)
        Me.xs_groupbox.Controls.Add(Me.xs_motor_move_label)
        Me.xs_groupbox.Controls.Add(Me.LogInButton13)
        Me.xs_groupbox.Controls.Add(Me.LogInPaginator4)
        Me.xs_groupbox.Controls.Add(Me.LogInPaginator3)
        Me.xs_groupbox.Controls.Add(Me.LogInLabel10)
        Me.xs_groupbox.Controls.Add(Me.xs_step_goto)
        Me.xs_groupbox.Controls.Add(Me.LogInButton12)
        Me.xs_groupbox.Controls.Add(Me.xs_focus_pos_label)
        Me.xs_groupbox.Controls.Add(Me.LogInLabel5)
        Me.xs_groupbox.Controls.Add(Me.xs_motor_step_min_4)
        Me.xs_groupbox.Controls.Add(Me.ToolStrip2)
        Me.xs_groupbox.Controls.Add(Me.xs_motor_step_min_3)
        Me.xs_groupbox.Controls.Add(Me.xs_motor_step_min_2)
        Me.xs_groupbox.Controls.Add(Me.xs_motor_step_min_1)
        Me.xs_groupbox.Controls.Add(Me.xs_motor_step_plus_4)
        Me.xs_groupbox.Controls.Add(Me.xs_motor_step_plus_3)
        Me.xs_groupbox.Controls.Add(Me.xs_motor_step_plus_2)
        Me.xs_groupbox.Controls.Add(Me.xs_motor_step_plus_1)
        Me.xs_groupbox.Enabled = False
        Me.xs_groupbox.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xs_groupbox.HeaderColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.xs_groupbox.Location = New System.Drawing.Point(-1, 3)
        Me.xs_groupbox.MainColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.xs_groupbox.Name = "xs_groupbox"
        Me.xs_groupbox.Size = New System.Drawing.Size(353, 295)
        Me.xs_groupbox.TabIndex = 100
        Me.xs_groupbox.Text = "eXternal Motor Controller"
        Me.xs_groupbox.TextColour = System.Drawing.Color.Gray
        '
        'LabelNotSupport
        '
        Me.LabelNotSupport.AutoSize = True
        Me.LabelNotSupport.BackColor = System.Drawing.Color.Transparent
        Me.LabelNotSupport.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNotSupport.FontColour = System.Drawing.Color.DarkGray
        Me.LabelNotSupport.ForeColor = System.Drawing.Color.White
        Me.LabelNotSupport.Location = New System.Drawing.Point(65, 112)
        Me.LabelNotSupport.Name = "LabelNotSupport"
        Me.LabelNotSupport.Size = New System.Drawing.Size(213, 17)
        Me.LabelNotSupport.TabIndex = 116
        Me.LabelNotSupport.Text = "Not supported in Pocket Powerbox"
        '
        'focus_info
        '
        Me.focus_info.BackColor = System.Drawing.Color.Transparent
        Me.focus_info.Location = New System.Drawing.Point(324, 3)
        Me.focus_info.Name = "focus_info"
        Me.focus_info.Size = New System.Drawing.Size(21, 21)
        Me.focus_info.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.focus_info.TabIndex = 117
        Me.focus_info.TabStop = False
        Me.ToolTip1.SetToolTip(Me.focus_info, "Focus Tab is supported only for PPB Advance " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in combination with eXter" &
        "nal Motor Controller ")
        '
        'LogInLabel14
        '
        Me.LogInLabel14.AutoSize = True
        Me.LogInLabel14.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LogInLabel14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Underline)
        Me.LogInLabel14.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel14.ForeColor = System.Drawing.Color.SkyBlue
        Me.LogInLabel14.Location = New System.Drawing.Point(221, 208)
        Me.LogInLabel14.Name = "LogInLabel14"
        Me.LogInLabel14.Size = New System.Drawing.Size(27, 13)
        Me.LogInLabel14.TabIndex = 115
        Me.LogInLabel14.Text = "Edit"
        Me.LogInLabel14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LogInLabel13
        '
        Me.LogInLabel13.AutoSize = True
        Me.LogInLabel13.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LogInLabel13.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Underline)
        Me.LogInLabel13.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel13.ForeColor = System.Drawing.Color.SkyBlue
        Me.LogInLabel13.Location = New System.Drawing.Point(172, 208)
        Me.LogInLabel13.Name = "LogInLabel13"
        Me.LogInLabel13.Size = New System.Drawing.Size(27, 13)
        Me.LogInLabel13.TabIndex = 114
        Me.LogInLabel13.Text = "Edit"
        Me.LogInLabel13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LogInLabel12
        '
        Me.LogInLabel12.AutoSize = True
        Me.LogInLabel12.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LogInLabel12.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Underline)
        Me.LogInLabel12.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel12.ForeColor = System.Drawing.Color.SkyBlue
        Me.LogInLabel12.Location = New System.Drawing.Point(118, 208)
        Me.LogInLabel12.Name = "LogInLabel12"
        Me.LogInLabel12.Size = New System.Drawing.Size(27, 13)
        Me.LogInLabel12.TabIndex = 113
        Me.LogInLabel12.Text = "Edit"
        Me.LogInLabel12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LogInLabel11
        '
        Me.LogInLabel11.AutoSize = True
        Me.LogInLabel11.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LogInLabel11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Underline)
        Me.LogInLabel11.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel11.ForeColor = System.Drawing.Color.SkyBlue
        Me.LogInLabel11.Location = New System.Drawing.Point(69, 208)
        Me.LogInLabel11.Name = "LogInLabel11"
        Me.LogInLabel11.Size = New System.Drawing.Size(27, 13)
        Me.LogInLabel11.TabIndex = 112
        Me.LogInLabel11.Text = "Edit"
        Me.LogInLabel11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'xs_motor_gif
        '
        Me.xs_motor_gif.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.xs_motor_gif.Image = CType(resources.GetObject("xs_motor_gif.Image"), System.Drawing.Image)
        Me.xs_motor_gif.Location = New System.Drawing.Point(236, 40)
        Me.xs_motor_gif.Name = "xs_motor_gif"
        Me.xs_motor_gif.Size = New System.Drawing.Size(36, 37)
        Me.xs_motor_gif.TabIndex = 111
        Me.xs_motor_gif.TabStop = False
        '
        'LogInSeperator6
        '
        Me.LogInSeperator6.Alignment = PPB.LogInSeperator.Style.Horizontal
        Me.LogInSeperator6.BackColor = System.Drawing.Color.Transparent
        Me.LogInSeperator6.Location = New System.Drawing.Point(6, 226)
        Me.LogInSeperator6.Name = "LogInSeperator6"
        Me.LogInSeperator6.SeperatorColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.LogInSeperator6.Size = New System.Drawing.Size(339, 20)
        Me.LogInSeperator6.TabIndex = 110
        Me.LogInSeperator6.Text = "LogInSeperator6"
        Me.LogInSeperator6.Thickness = 1.0!
        '
        'LogInSeperator5
        '
        Me.LogInSeperator5.Alignment = PPB.LogInSeperator.Style.Horizontal
        Me.LogInSeperator5.BackColor = System.Drawing.Color.Transparent
        Me.LogInSeperator5.Location = New System.Drawing.Point(5, 112)
        Me.LogInSeperator5.Name = "LogInSeperator5"
        Me.LogInSeperator5.SeperatorColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.LogInSeperator5.Size = New System.Drawing.Size(341, 17)
        Me.LogInSeperator5.TabIndex = 109
        Me.LogInSeperator5.Text = "LogInSeperator5"
        Me.LogInSeperator5.Thickness = 1.0!
        '
        'xs_motor_move_label
        '
        Me.xs_motor_move_label.AutoSize = True
        Me.xs_motor_move_label.BackColor = System.Drawing.Color.Transparent
        Me.xs_motor_move_label.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.xs_motor_move_label.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.xs_motor_move_label.ForeColor = System.Drawing.Color.DarkGray
        Me.xs_motor_move_label.Location = New System.Drawing.Point(172, 53)
        Me.xs_motor_move_label.Name = "xs_motor_move_label"
        Me.xs_motor_move_label.Size = New System.Drawing.Size(30, 15)
        Me.xs_motor_move_label.TabIndex = 108
        Me.xs_motor_move_label.Text = "IDLE"
        '
        'LogInButton13
        '
        Me.LogInButton13.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton13.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInButton13.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton13.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton13.HoverColour = System.Drawing.Color.DarkGoldenrod
        Me.LogInButton13.Location = New System.Drawing.Point(278, 48)
        Me.LogInButton13.Name = "LogInButton13"
        Me.LogInButton13.PressedColour = System.Drawing.Color.Red
        Me.LogInButton13.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton13.Size = New System.Drawing.Size(58, 29)
        Me.LogInButton13.TabIndex = 107
        Me.LogInButton13.Text = "STOP"
        '
        'LogInPaginator4
        '
        Me.LogInPaginator4.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInPaginator4.Location = New System.Drawing.Point(262, 170)
        Me.LogInPaginator4.Name = "LogInPaginator4"
        Me.LogInPaginator4.NumberOfPages = 0
        Me.LogInPaginator4.SelectedIndex = 0
        Me.LogInPaginator4.Size = New System.Drawing.Size(10, 50)
        Me.LogInPaginator4.TabIndex = 106
        Me.LogInPaginator4.Text = "LogInPaginator4"
        '
        'LogInPaginator3
        '
        Me.LogInPaginator3.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInPaginator3.Location = New System.Drawing.Point(195, 283)
        Me.LogInPaginator3.Name = "LogInPaginator3"
        Me.LogInPaginator3.NumberOfPages = 0
        Me.LogInPaginator3.SelectedIndex = 0
        Me.LogInPaginator3.Size = New System.Drawing.Size(166, 5)
        Me.LogInPaginator3.TabIndex = 105
        Me.LogInPaginator3.Text = "LogInPaginator3"
        '
        'LogInLabel10
        '
        Me.LogInLabel10.AutoSize = True
        Me.LogInLabel10.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel10.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel10.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel10.ForeColor = System.Drawing.Color.DarkGray
        Me.LogInLabel10.Location = New System.Drawing.Point(20, 87)
        Me.LogInLabel10.Name = "LogInLabel10"
        Me.LogInLabel10.Size = New System.Drawing.Size(36, 15)
        Me.LogInLabel10.TabIndex = 104
        Me.LogInLabel10.Text = "Goto:"
        '
        'xs_step_goto
        '
        Me.xs_step_goto.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.xs_step_goto.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.xs_step_goto.ButtonColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.xs_step_goto.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.xs_step_goto.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.xs_step_goto.Location = New System.Drawing.Point(62, 83)
        Me.xs_step_goto.Maximum = 9999999L
        Me.xs_step_goto.Minimum = 0L
        Me.xs_step_goto.Name = "xs_step_goto"
        Me.xs_step_goto.SecondBorderColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.xs_step_goto.Size = New System.Drawing.Size(142, 24)
        Me.xs_step_goto.TabIndex = 103
        Me.xs_step_goto.Text = "LogInNumeric1"
        Me.xs_step_goto.Value = 0L
        '
        'LogInButton12
        '
        Me.LogInButton12.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton12.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInButton12.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton12.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton12.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.LogInButton12.Location = New System.Drawing.Point(210, 83)
        Me.LogInButton12.Name = "LogInButton12"
        Me.LogInButton12.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInButton12.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton12.Size = New System.Drawing.Size(38, 24)
        Me.LogInButton12.TabIndex = 102
        Me.LogInButton12.Text = "Go"
        '
        'xs_focus_pos_label
        '
        Me.xs_focus_pos_label.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.xs_focus_pos_label.BackgroundColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.xs_focus_pos_label.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.xs_focus_pos_label.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xs_focus_pos_label.ForeColor = System.Drawing.SystemColors.ControlText
        Me.xs_focus_pos_label.Location = New System.Drawing.Point(62, 48)
        Me.xs_focus_pos_label.MaxLength = 32767
        Me.xs_focus_pos_label.Multiline = False
        Me.xs_focus_pos_label.Name = "xs_focus_pos_label"
        Me.xs_focus_pos_label.ReadOnly = True
        Me.xs_focus_pos_label.Size = New System.Drawing.Size(94, 29)
        Me.xs_focus_pos_label.Style = PPB.LogInNormalTextBox.Styles.NotRounded
        Me.xs_focus_pos_label.TabIndex = 101
        Me.xs_focus_pos_label.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.xs_focus_pos_label.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolTip1.SetToolTip(Me.xs_focus_pos_label, "Actual motor position in steps")
        Me.xs_focus_pos_label.UseSystemPasswordChar = False
        '
        'LogInLabel5
        '
        Me.LogInLabel5.AutoSize = True
        Me.LogInLabel5.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel5.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel5.ForeColor = System.Drawing.Color.DarkGray
        Me.LogInLabel5.Location = New System.Drawing.Point(3, 53)
        Me.LogInLabel5.Name = "LogInLabel5"
        Me.LogInLabel5.Size = New System.Drawing.Size(53, 15)
        Me.LogInLabel5.TabIndex = 100
        Me.LogInLabel5.Text = "Position:"
        '
        'xs_motor_step_min_4
        '
        Me.xs_motor_step_min_4.BackColor = System.Drawing.Color.Transparent
        Me.xs_motor_step_min_4.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.xs_motor_step_min_4.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.xs_motor_step_min_4.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.xs_motor_step_min_4.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.xs_motor_step_min_4.Location = New System.Drawing.Point(212, 170)
        Me.xs_motor_step_min_4.Name = "xs_motor_step_min_4"
        Me.xs_motor_step_min_4.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.xs_motor_step_min_4.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.xs_motor_step_min_4.Size = New System.Drawing.Size(44, 30)
        Me.xs_motor_step_min_4.TabIndex = 7
        Me.xs_motor_step_min_4.Text = "-200"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.AutoSize = False
        Me.ToolStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.ToolStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.xs_reverse, Me.ToolStripDropDownButton2, Me.ToolStripDropDownButton3, Me.xs_backlash_steps})
        Me.ToolStrip2.Location = New System.Drawing.Point(212, 247)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(156, 37)
        Me.ToolStrip2.TabIndex = 99
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(24, 34)
        Me.ToolStripButton2.Text = "ToolStripButton2"
        Me.ToolStripButton2.ToolTipText = "Set Current Position"
        '
        'xs_reverse
        '
        Me.xs_reverse.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.xs_reverse.Image = CType(resources.GetObject("xs_reverse.Image"), System.Drawing.Image)
        Me.xs_reverse.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.xs_reverse.Name = "xs_reverse"
        Me.xs_reverse.Size = New System.Drawing.Size(24, 34)
        Me.xs_reverse.Text = "Reverse Motor"
        '
        'ToolStripDropDownButton2
        '
        Me.ToolStripDropDownButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.xs_stepfull, Me.xs_stephalf, Me.xs_step8, Me.xs_step16})
        Me.ToolStripDropDownButton2.Image = CType(resources.GetObject("ToolStripDropDownButton2.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton2.Name = "ToolStripDropDownButton2"
        Me.ToolStripDropDownButton2.Size = New System.Drawing.Size(33, 34)
        Me.ToolStripDropDownButton2.Text = "Microstep Drive"
        '
        'xs_stepfull
        '
        Me.xs_stepfull.CheckOnClick = True
        Me.xs_stepfull.Name = "xs_stepfull"
        Me.xs_stepfull.Size = New System.Drawing.Size(122, 22)
        Me.xs_stepfull.Text = "Full Step"
        '
        'xs_stephalf
        '
        Me.xs_stephalf.CheckOnClick = True
        Me.xs_stephalf.Name = "xs_stephalf"
        Me.xs_stephalf.Size = New System.Drawing.Size(122, 22)
        Me.xs_stephalf.Text = "Half Step"
        '
        'xs_step8
        '
        Me.xs_step8.CheckOnClick = True
        Me.xs_step8.Name = "xs_step8"
        Me.xs_step8.Size = New System.Drawing.Size(122, 22)
        Me.xs_step8.Text = "1/4 Step"
        '
        'xs_step16
        '
        Me.xs_step16.CheckOnClick = True
        Me.xs_step16.Name = "xs_step16"
        Me.xs_step16.Size = New System.Drawing.Size(122, 22)
        Me.xs_step16.Text = "1/8 Step"
        '
        'ToolStripDropDownButton3
        '
        Me.ToolStripDropDownButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.xs_speed_pega, Me.xs_speed_hsm, Me.xs_speed_low, Me.xs_speed_custom})
        Me.ToolStripDropDownButton3.Image = CType(resources.GetObject("ToolStripDropDownButton3.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton3.Name = "ToolStripDropDownButton3"
        Me.ToolStripDropDownButton3.Size = New System.Drawing.Size(33, 34)
        Me.ToolStripDropDownButton3.Text = "ToolStripDropDownButton3"
        Me.ToolStripDropDownButton3.ToolTipText = "Max Motor Speed"
        '
        'xs_speed_pega
        '
        Me.xs_speed_pega.CheckOnClick = True
        Me.xs_speed_pega.Name = "xs_speed_pega"
        Me.xs_speed_pega.Size = New System.Drawing.Size(215, 22)
        Me.xs_speed_pega.Text = "Pegasus Default (400)"
        '
        'xs_speed_hsm
        '
        Me.xs_speed_hsm.CheckOnClick = True
        Me.xs_speed_hsm.Name = "xs_speed_hsm"
        Me.xs_speed_hsm.Size = New System.Drawing.Size(215, 22)
        Me.xs_speed_hsm.Text = "Starlight HSM/MSM (1000)"
        '
        'xs_speed_low
        '
        Me.xs_speed_low.CheckOnClick = True
        Me.xs_speed_low.Name = "xs_speed_low"
        Me.xs_speed_low.Size = New System.Drawing.Size(215, 22)
        Me.xs_speed_low.Text = "Low Vibration (200)"
        '
        'xs_speed_custom
        '
        Me.xs_speed_custom.CheckOnClick = True
        Me.xs_speed_custom.Name = "xs_speed_custom"
        Me.xs_speed_custom.Size = New System.Drawing.Size(215, 22)
        Me.xs_speed_custom.Text = "Custom"
        '
        'xs_backlash_steps
        '
        Me.xs_backlash_steps.CheckOnClick = True
        Me.xs_backlash_steps.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.xs_backlash_steps.Image = CType(resources.GetObject("xs_backlash_steps.Image"), System.Drawing.Image)
        Me.xs_backlash_steps.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.xs_backlash_steps.Name = "xs_backlash_steps"
        Me.xs_backlash_steps.Size = New System.Drawing.Size(24, 34)
        Me.xs_backlash_steps.Text = "Backlash Compensation"
        '
        'xs_motor_step_min_3
        '
        Me.xs_motor_step_min_3.BackColor = System.Drawing.Color.Transparent
        Me.xs_motor_step_min_3.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.xs_motor_step_min_3.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.xs_motor_step_min_3.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.xs_motor_step_min_3.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.xs_motor_step_min_3.Location = New System.Drawing.Point(162, 170)
        Me.xs_motor_step_min_3.Name = "xs_motor_step_min_3"
        Me.xs_motor_step_min_3.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.xs_motor_step_min_3.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.xs_motor_step_min_3.Size = New System.Drawing.Size(44, 30)
        Me.xs_motor_step_min_3.TabIndex = 6
        Me.xs_motor_step_min_3.Text = "-100"
        '
        'xs_motor_step_min_2
        '
        Me.xs_motor_step_min_2.BackColor = System.Drawing.Color.Transparent
        Me.xs_motor_step_min_2.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.xs_motor_step_min_2.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.xs_motor_step_min_2.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.xs_motor_step_min_2.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.xs_motor_step_min_2.Location = New System.Drawing.Point(112, 170)
        Me.xs_motor_step_min_2.Name = "xs_motor_step_min_2"
        Me.xs_motor_step_min_2.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.xs_motor_step_min_2.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.xs_motor_step_min_2.Size = New System.Drawing.Size(44, 30)
        Me.xs_motor_step_min_2.TabIndex = 5
        Me.xs_motor_step_min_2.Text = "-50"
        '
        'xs_motor_step_min_1
        '
        Me.xs_motor_step_min_1.BackColor = System.Drawing.Color.Transparent
        Me.xs_motor_step_min_1.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.xs_motor_step_min_1.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.xs_motor_step_min_1.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.xs_motor_step_min_1.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.xs_motor_step_min_1.Location = New System.Drawing.Point(62, 170)
        Me.xs_motor_step_min_1.Name = "xs_motor_step_min_1"
        Me.xs_motor_step_min_1.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.xs_motor_step_min_1.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.xs_motor_step_min_1.Size = New System.Drawing.Size(44, 30)
        Me.xs_motor_step_min_1.TabIndex = 4
        Me.xs_motor_step_min_1.Text = "-20"
        '
        'xs_motor_step_plus_4
        '
        Me.xs_motor_step_plus_4.BackColor = System.Drawing.Color.Transparent
        Me.xs_motor_step_plus_4.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.xs_motor_step_plus_4.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.xs_motor_step_plus_4.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.xs_motor_step_plus_4.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.xs_motor_step_plus_4.Location = New System.Drawing.Point(212, 134)
        Me.xs_motor_step_plus_4.Name = "xs_motor_step_plus_4"
        Me.xs_motor_step_plus_4.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.xs_motor_step_plus_4.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.xs_motor_step_plus_4.Size = New System.Drawing.Size(44, 30)
        Me.xs_motor_step_plus_4.TabIndex = 3
        Me.xs_motor_step_plus_4.Text = "200"
        '
        'xs_motor_step_plus_3
        '
        Me.xs_motor_step_plus_3.BackColor = System.Drawing.Color.Transparent
        Me.xs_motor_step_plus_3.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.xs_motor_step_plus_3.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.xs_motor_step_plus_3.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.xs_motor_step_plus_3.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.xs_motor_step_plus_3.Location = New System.Drawing.Point(164, 134)
        Me.xs_motor_step_plus_3.Name = "xs_motor_step_plus_3"
        Me.xs_motor_step_plus_3.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.xs_motor_step_plus_3.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.xs_motor_step_plus_3.Size = New System.Drawing.Size(44, 30)
        Me.xs_motor_step_plus_3.TabIndex = 2
        Me.xs_motor_step_plus_3.Text = "100"
        '
        'xs_motor_step_plus_2
        '
        Me.xs_motor_step_plus_2.BackColor = System.Drawing.Color.Transparent
        Me.xs_motor_step_plus_2.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.xs_motor_step_plus_2.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.xs_motor_step_plus_2.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.xs_motor_step_plus_2.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.xs_motor_step_plus_2.Location = New System.Drawing.Point(112, 134)
        Me.xs_motor_step_plus_2.Name = "xs_motor_step_plus_2"
        Me.xs_motor_step_plus_2.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.xs_motor_step_plus_2.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.xs_motor_step_plus_2.Size = New System.Drawing.Size(44, 30)
        Me.xs_motor_step_plus_2.TabIndex = 1
        Me.xs_motor_step_plus_2.Text = "50"
        '
        'xs_motor_step_plus_1
        '
        Me.xs_motor_step_plus_1.BackColor = System.Drawing.Color.Transparent
        Me.xs_motor_step_plus_1.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.xs_motor_step_plus_1.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.xs_motor_step_plus_1.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.xs_motor_step_plus_1.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.xs_motor_step_plus_1.Location = New System.Drawing.Point(62, 134)
        Me.xs_motor_step_plus_1.Name = "xs_motor_step_plus_1"
        Me.xs_motor_step_plus_1.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.xs_motor_step_plus_1.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.xs_motor_step_plus_1.Size = New System.Drawing.Size(44, 30)
        Me.xs_motor_step_plus_1.TabIndex = 0
        Me.xs_motor_step_plus_1.Text = "20"
        '
        'DewAggrBar
        '
        Me.DewAggrBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.DewAggrBar.BarBaseColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.DewAggrBar.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.DewAggrBar.Enabled = False
        Me.DewAggrBar.Location = New System.Drawing.Point(40, 38)
        Me.DewAggrBar.Maximum = 10
        Me.DewAggrBar.Name = "DewAggrBar"
        Me.DewAggrBar.Size = New System.Drawing.Size(170, 23)
        Me.DewAggrBar.StripAmountColour = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(151, Byte), Integer))
        Me.DewAggrBar.StripColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.DewAggrBar.TabIndex = 0
        Me.DewAggrBar.Text = "LogInTrackBar2"
        Me.DewAggrBar.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ToolTip1.SetToolTip(Me.DewAggrBar, resources.GetString("DewAggrBar.ToolTip"))
        Me.DewAggrBar.Value = 0
        '
        'BTComboBox
        '
        Me.BTComboBox.ArrowColour = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.BTComboBox.BackColor = System.Drawing.Color.Transparent
        Me.BTComboBox.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.BTComboBox.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.BTComboBox.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.BTComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BTComboBox.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTComboBox.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BTComboBox.FormattingEnabled = True
        Me.BTComboBox.LineColour = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(151, Byte), Integer))
        Me.BTComboBox.Location = New System.Drawing.Point(41, 37)
        Me.BTComboBox.Name = "BTComboBox"
        Me.BTComboBox.Size = New System.Drawing.Size(221, 24)
        Me.BTComboBox.SqaureColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BTComboBox.SqaureHoverColour = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(151, Byte), Integer))
        Me.BTComboBox.StartIndex = 0
        Me.BTComboBox.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.BTComboBox, "Click dropdown menu to discover available controllers")
        '
        'label_avgcurrent
        '
        Me.label_avgcurrent.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.label_avgcurrent.BackgroundColour = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.label_avgcurrent.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.label_avgcurrent.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_avgcurrent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.label_avgcurrent.Location = New System.Drawing.Point(142, 47)
        Me.label_avgcurrent.MaxLength = 32767
        Me.label_avgcurrent.Multiline = False
        Me.label_avgcurrent.Name = "label_avgcurrent"
        Me.label_avgcurrent.ReadOnly = True
        Me.label_avgcurrent.Size = New System.Drawing.Size(55, 27)
        Me.label_avgcurrent.Style = PPB.LogInNormalTextBox.Styles.NotRounded
        Me.label_avgcurrent.TabIndex = 96
        Me.label_avgcurrent.Text = " -"
        Me.label_avgcurrent.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.label_avgcurrent.TextColour = System.Drawing.Color.White
        Me.ToolTip1.SetToolTip(Me.label_avgcurrent, "Amp Hours")
        Me.label_avgcurrent.UseSystemPasswordChar = False
        '
        'label_wph
        '
        Me.label_wph.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.label_wph.BackgroundColour = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.label_wph.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.label_wph.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_wph.ForeColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.label_wph.Location = New System.Drawing.Point(274, 47)
        Me.label_wph.MaxLength = 32767
        Me.label_wph.Multiline = False
        Me.label_wph.Name = "label_wph"
        Me.label_wph.ReadOnly = True
        Me.label_wph.Size = New System.Drawing.Size(55, 27)
        Me.label_wph.Style = PPB.LogInNormalTextBox.Styles.NotRounded
        Me.label_wph.TabIndex = 74
        Me.label_wph.Text = " -"
        Me.label_wph.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.label_wph.TextColour = System.Drawing.Color.White
        Me.ToolTip1.SetToolTip(Me.label_wph, "Watt Hours")
        Me.label_wph.UseSystemPasswordChar = False
        '
        'label_aph
        '
        Me.label_aph.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.label_aph.BackgroundColour = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.label_aph.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.label_aph.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_aph.ForeColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.label_aph.Location = New System.Drawing.Point(212, 47)
        Me.label_aph.MaxLength = 32767
        Me.label_aph.Multiline = False
        Me.label_aph.Name = "label_aph"
        Me.label_aph.ReadOnly = True
        Me.label_aph.Size = New System.Drawing.Size(55, 27)
        Me.label_aph.Style = PPB.LogInNormalTextBox.Styles.NotRounded
        Me.label_aph.TabIndex = 73
        Me.label_aph.Text = " -"
        Me.label_aph.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.label_aph.TextColour = System.Drawing.Color.White
        Me.ToolTip1.SetToolTip(Me.label_aph, "Amp Hours")
        Me.label_aph.UseSystemPasswordChar = False
        '
        'batt_level
        '
        Me.batt_level.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.batt_level.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.batt_level.FontColour = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.batt_level.Location = New System.Drawing.Point(17, 46)
        Me.batt_level.Maximum = 100
        Me.batt_level.Name = "batt_level"
        Me.batt_level.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(151, Byte), Integer))
        Me.batt_level.SecondColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(145, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.batt_level.Size = New System.Drawing.Size(58, 25)
        Me.batt_level.TabIndex = 90
        Me.batt_level.Text = "Batt"
        Me.ToolTip1.SetToolTip(Me.batt_level, "Consult battery information only if you use a Lead Acid (PB) battery for DC input" &
        " ")
        Me.batt_level.TwoColour = False
        Me.batt_level.Value = 0
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.TabPage4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage4.Controls.Add(Me.LogInButton2)
        Me.TabPage4.Controls.Add(Me.LogInButton1)
        Me.TabPage4.Controls.Add(Me.lbConnections)
        Me.TabPage4.Location = New System.Drawing.Point(4, 36)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(353, 302)
        Me.TabPage4.TabIndex = 10
        Me.TabPage4.Text = "Log"
        Me.ToolTip1.SetToolTip(Me.TabPage4, "Debug")
        Me.TabPage4.ToolTipText = "Debug"
        '
        'LogInButton2
        '
        Me.LogInButton2.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton2.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInButton2.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton2.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton2.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.LogInButton2.Location = New System.Drawing.Point(212, 267)
        Me.LogInButton2.Name = "LogInButton2"
        Me.LogInButton2.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInButton2.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton2.Size = New System.Drawing.Size(114, 20)
        Me.LogInButton2.TabIndex = 90
        Me.LogInButton2.Text = "Clear Log"
        '
        'LogInButton1
        '
        Me.LogInButton1.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton1.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInButton1.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton1.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton1.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.LogInButton1.Location = New System.Drawing.Point(212, 241)
        Me.LogInButton1.Name = "LogInButton1"
        Me.LogInButton1.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInButton1.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton1.Size = New System.Drawing.Size(114, 20)
        Me.LogInButton1.TabIndex = 89
        Me.LogInButton1.Text = "Export to file"
        '
        'lbConnections
        '
        Me.lbConnections.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.lbConnections.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbConnections.ForeColor = System.Drawing.Color.White
        Me.lbConnections.FormattingEnabled = True
        Me.lbConnections.ItemHeight = 17
        Me.lbConnections.Items.AddRange(New Object() {"Communication Debug Log"})
        Me.lbConnections.Location = New System.Drawing.Point(2, 3)
        Me.lbConnections.Name = "lbConnections"
        Me.lbConnections.ScrollAlwaysVisible = True
        Me.lbConnections.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lbConnections.Size = New System.Drawing.Size(347, 274)
        Me.lbConnections.TabIndex = 88
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'PollWorker
        '
        Me.PollWorker.WorkerReportsProgress = True
        Me.PollWorker.WorkerSupportsCancellation = True
        '
        'LogInThemeContainer1
        '
        Me.LogInThemeContainer1.AllowClose = True
        Me.LogInThemeContainer1.AllowMaximize = False
        Me.LogInThemeContainer1.AllowMinimize = True
        Me.LogInThemeContainer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.LogInThemeContainer1.BaseColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.LogInThemeContainer1.BorderColour = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.LogInThemeContainer1.CloseChoice = PPB.LogInThemeContainer.__CloseChoice.Form
        Me.LogInThemeContainer1.ContainerColour = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.LogInThemeContainer1.Controls.Add(Me.taskbar_suminfo)
        Me.LogInThemeContainer1.Controls.Add(Me.LogInPaginator1)
        Me.LogInThemeContainer1.Controls.Add(Me.ToolStrip1)
        Me.LogInThemeContainer1.Controls.Add(Me.StatusBar1)
        Me.LogInThemeContainer1.Controls.Add(Me.LogInTabControl1)
        Me.LogInThemeContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LogInThemeContainer1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogInThemeContainer1.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInThemeContainer1.FontSize = 12
        Me.LogInThemeContainer1.HoverColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInThemeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.LogInThemeContainer1.Movable = True
        Me.LogInThemeContainer1.Name = "LogInThemeContainer1"
        Me.LogInThemeContainer1.ShowIcon = True
        Me.LogInThemeContainer1.Sizable = False
        Me.LogInThemeContainer1.Size = New System.Drawing.Size(368, 448)
        Me.LogInThemeContainer1.SmartBounds = True
        Me.LogInThemeContainer1.TabIndex = 1
        Me.LogInThemeContainer1.Text = "Pegasus Astro - Pocket Powerbox"
        '
        'taskbar_suminfo
        '
        Me.taskbar_suminfo.AutoSize = True
        Me.taskbar_suminfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.taskbar_suminfo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.taskbar_suminfo.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.taskbar_suminfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.taskbar_suminfo.Location = New System.Drawing.Point(118, 426)
        Me.taskbar_suminfo.Name = "taskbar_suminfo"
        Me.taskbar_suminfo.Size = New System.Drawing.Size(11, 13)
        Me.taskbar_suminfo.TabIndex = 37
        Me.taskbar_suminfo.Text = "-"
        '
        'LogInPaginator1
        '
        Me.LogInPaginator1.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInPaginator1.Location = New System.Drawing.Point(3, 68)
        Me.LogInPaginator1.Name = "LogInPaginator1"
        Me.LogInPaginator1.NumberOfPages = 0
        Me.LogInPaginator1.SelectedIndex = 0
        Me.LogInPaginator1.Size = New System.Drawing.Size(595, 3)
        Me.LogInPaginator1.TabIndex = 36
        Me.LogInPaginator1.Text = "LogInPaginator1"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConnectButtonTool, Me.ToolStripButton6, Me.ToolStripButton5, Me.PowerGlobalStrip, Me.ToolStripButton1, Me.ToolStripButton3, Me.ToolStripDropDownButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 37)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(385, 34)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ConnectButtonTool
        '
        Me.ConnectButtonTool.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ConnectButtonTool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.autoconnect_check})
        Me.ConnectButtonTool.ForeColor = System.Drawing.Color.White
        Me.ConnectButtonTool.Image = My.Resources.Resources.icons8_disconnected_40
        Me.ConnectButtonTool.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ConnectButtonTool.Name = "ConnectButtonTool"
        Me.ConnectButtonTool.Size = New System.Drawing.Size(40, 31)
        Me.ConnectButtonTool.Text = "Connect"
        '
        'autoconnect_check
        '
        Me.autoconnect_check.CheckOnClick = True
        Me.autoconnect_check.Name = "autoconnect_check"
        Me.autoconnect_check.Size = New System.Drawing.Size(196, 22)
        Me.autoconnect_check.Text = "Autoconnect at startup"
        Me.autoconnect_check.ToolTipText = "Automatic connect to controller on every program start"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(28, 31)
        Me.ToolStripButton6.Text = "On top"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(28, 31)
        Me.ToolStripButton5.Text = "Ghost Window"
        '
        'PowerGlobalStrip
        '
        Me.PowerGlobalStrip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PowerGlobalStrip.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GlobalONToolStripMenuItem, Me.GlobalOFFToolStripMenuItem})
        Me.PowerGlobalStrip.Enabled = False
        Me.PowerGlobalStrip.Image = CType(resources.GetObject("PowerGlobalStrip.Image"), System.Drawing.Image)
        Me.PowerGlobalStrip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PowerGlobalStrip.Name = "PowerGlobalStrip"
        Me.PowerGlobalStrip.Size = New System.Drawing.Size(40, 31)
        Me.PowerGlobalStrip.Text = "Global Power State"
        Me.PowerGlobalStrip.Visible = False
        '
        'GlobalONToolStripMenuItem
        '
        Me.GlobalONToolStripMenuItem.Name = "GlobalONToolStripMenuItem"
        Me.GlobalONToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        Me.GlobalONToolStripMenuItem.Text = "Global ON"
        '
        'GlobalOFFToolStripMenuItem
        '
        Me.GlobalOFFToolStripMenuItem.Name = "GlobalOFFToolStripMenuItem"
        Me.GlobalOFFToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        Me.GlobalOFFToolStripMenuItem.Text = "Global OFF"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(28, 31)
        Me.ToolStripButton1.Text = "Export Graphs"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(28, 31)
        Me.ToolStripButton3.Tag = ""
        Me.ToolStripButton3.Text = "2nd instance"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.CheckForUpdatesToolStripMenuItem, Me.FirmwareUpgradeToolStripMenuItem, Me.ToolStripSeparator3, Me.DiagnosticsToolStripMenu, Me.DebugStripMenu})
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(37, 31)
        Me.ToolStripDropDownButton1.Text = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.ToolTipText = "Information"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(168, 6)
        '
        'CheckForUpdatesToolStripMenuItem
        '
        Me.CheckForUpdatesToolStripMenuItem.Name = "CheckForUpdatesToolStripMenuItem"
        Me.CheckForUpdatesToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.CheckForUpdatesToolStripMenuItem.Text = "Check for Updates"
        '
        'FirmwareUpgradeToolStripMenuItem
        '
        Me.FirmwareUpgradeToolStripMenuItem.Name = "FirmwareUpgradeToolStripMenuItem"
        Me.FirmwareUpgradeToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.FirmwareUpgradeToolStripMenuItem.Text = "Firmware Upgrade"
        Me.FirmwareUpgradeToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(168, 6)
        '
        'DiagnosticsToolStripMenu
        '
        Me.DiagnosticsToolStripMenu.Enabled = False
        Me.DiagnosticsToolStripMenu.Name = "DiagnosticsToolStripMenu"
        Me.DiagnosticsToolStripMenu.Size = New System.Drawing.Size(171, 22)
        Me.DiagnosticsToolStripMenu.Text = "Diagnostics"
        '
        'DebugStripMenu
        '
        Me.DebugStripMenu.Name = "DebugStripMenu"
        Me.DebugStripMenu.Size = New System.Drawing.Size(171, 22)
        Me.DebugStripMenu.Text = "Debug Log"
        '
        'StatusBar1
        '
        Me.StatusBar1.Alignment = PPB.LogInStatusBar.Alignments.Left
        Me.StatusBar1.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.StatusBar1.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.StatusBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusBar1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.StatusBar1.ForeColor = System.Drawing.Color.White
        Me.StatusBar1.LinesToShow = PPB.LogInStatusBar.LinesCount.One
        Me.StatusBar1.Location = New System.Drawing.Point(0, 421)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.RectangleColor = System.Drawing.Color.Red
        Me.StatusBar1.ShowBorder = True
        Me.StatusBar1.ShowLine = True
        Me.StatusBar1.Size = New System.Drawing.Size(368, 27)
        Me.StatusBar1.TabIndex = 0
        Me.StatusBar1.Tag = ""
        Me.StatusBar1.Text = "Not Connected"
        Me.StatusBar1.TextColour = System.Drawing.Color.White
        '
        'LogInTabControl1
        '
        Me.LogInTabControl1.ActiveColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInTabControl1.BackTabColour = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.LogInTabControl1.BaseColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.LogInTabControl1.BorderColour = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.LogInTabControl1.Controls.Add(Me.TabPage1)
        Me.LogInTabControl1.Controls.Add(Me.TabPage7)
        Me.LogInTabControl1.Controls.Add(Me.TabPage3)
        Me.LogInTabControl1.Controls.Add(Me.TabPage5)
        Me.LogInTabControl1.Controls.Add(Me.TabPage6)
        Me.LogInTabControl1.Controls.Add(Me.TabPage2)
        Me.LogInTabControl1.Controls.Add(Me.TabPage4)
        Me.LogInTabControl1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogInTabControl1.HorizontalLineColour = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(151, Byte), Integer))
        Me.LogInTabControl1.HotTrack = True
        Me.LogInTabControl1.ItemSize = New System.Drawing.Size(240, 32)
        Me.LogInTabControl1.Location = New System.Drawing.Point(0, 74)
        Me.LogInTabControl1.Name = "LogInTabControl1"
        Me.LogInTabControl1.SelectedIndex = 0
        Me.LogInTabControl1.ShowToolTips = True
        Me.LogInTabControl1.Size = New System.Drawing.Size(361, 342)
        Me.LogInTabControl1.TabIndex = 1
        Me.LogInTabControl1.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInTabControl1.UpLineColour = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(151, Byte), Integer))
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage1.Controls.Add(Me.adjvolt_label)
        Me.TabPage1.Controls.Add(Me.RegVoltCombo)
        Me.TabPage1.Controls.Add(Me.curr_analysis_label)
        Me.TabPage1.Controls.Add(Me.curr_analysis_txt)
        Me.TabPage1.Controls.Add(Me.LogInSeperator4)
        Me.TabPage1.Controls.Add(Me.DewBLabel)
        Me.TabPage1.Controls.Add(Me.DewALabel)
        Me.TabPage1.Controls.Add(Me.Out2Label)
        Me.TabPage1.Controls.Add(Me.Out1Label)
        Me.TabPage1.Controls.Add(Me.DewFull)
        Me.TabPage1.Controls.Add(Me.DewOff)
        Me.TabPage1.Controls.Add(Me.HumBox)
        Me.TabPage1.Controls.Add(Me.voltBox)
        Me.TabPage1.Controls.Add(Me.WarnBox)
        Me.TabPage1.Controls.Add(Me.LogInLabel9)
        Me.TabPage1.Controls.Add(Me.LogInLabel8)
        Me.TabPage1.Controls.Add(Me.AutoDewCheck)
        Me.TabPage1.Controls.Add(Me.LogInSeperator1)
        Me.TabPage1.Controls.Add(Me.LogInLabel7)
        Me.TabPage1.Controls.Add(Me.LogInLabel6)
        Me.TabPage1.Controls.Add(Me.txtboxCurrent)
        Me.TabPage1.Controls.Add(Me.txtboxVoltage)
        Me.TabPage1.Controls.Add(Me.DewTrackBar2)
        Me.TabPage1.Controls.Add(Me.DewTrackBar1)
        Me.TabPage1.Controls.Add(Me.OnOffSwitch2)
        Me.TabPage1.Controls.Add(Me.OnOffSwitch1)
        Me.TabPage1.Controls.Add(Me.LogInPaginator2)
        Me.TabPage1.Controls.Add(Me.txtboxDP)
        Me.TabPage1.Controls.Add(Me.LogInLabel22)
        Me.TabPage1.Controls.Add(Me.LogInLabel20)
        Me.TabPage1.Controls.Add(Me.LogInLabel19)
        Me.TabPage1.Controls.Add(Me.txtboxRH)
        Me.TabPage1.Controls.Add(Me.txtboxTemp)
        Me.TabPage1.Controls.Add(Me.LogInSeperator3)
        Me.TabPage1.Controls.Add(Me.LogInSeperator2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 36)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(353, 302)
        Me.TabPage1.TabIndex = 6
        Me.TabPage1.Text = "Control"
        '
        'LogInSeperator4
        '
        Me.LogInSeperator4.Alignment = PPB.LogInSeperator.Style.Horizontal
        Me.LogInSeperator4.BackColor = System.Drawing.Color.Transparent
        Me.LogInSeperator4.Location = New System.Drawing.Point(2, 61)
        Me.LogInSeperator4.Name = "LogInSeperator4"
        Me.LogInSeperator4.SeperatorColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.LogInSeperator4.Size = New System.Drawing.Size(348, 10)
        Me.LogInSeperator4.TabIndex = 96
        Me.LogInSeperator4.Text = "LogInSeperator4"
        Me.LogInSeperator4.Thickness = 1.0!
        '
        'DewFull
        '
        Me.DewFull.BackColor = System.Drawing.Color.Transparent
        Me.DewFull.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.DewFull.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.DewFull.Enabled = False
        Me.DewFull.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DewFull.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.DewFull.Location = New System.Drawing.Point(301, 275)
        Me.DewFull.Name = "DewFull"
        Me.DewFull.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.DewFull.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DewFull.Size = New System.Drawing.Size(44, 22)
        Me.DewFull.TabIndex = 91
        Me.DewFull.Text = "Full"
        '
        'DewOff
        '
        Me.DewOff.BackColor = System.Drawing.Color.Transparent
        Me.DewOff.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.DewOff.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.DewOff.Enabled = False
        Me.DewOff.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DewOff.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.DewOff.Location = New System.Drawing.Point(251, 275)
        Me.DewOff.Name = "DewOff"
        Me.DewOff.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.DewOff.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DewOff.Size = New System.Drawing.Size(44, 22)
        Me.DewOff.TabIndex = 90
        Me.DewOff.Text = "Off"
        '
        'LogInLabel9
        '
        Me.LogInLabel9.AutoSize = True
        Me.LogInLabel9.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel9.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel9.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel9.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LogInLabel9.Location = New System.Drawing.Point(113, 203)
        Me.LogInLabel9.Name = "LogInLabel9"
        Me.LogInLabel9.Size = New System.Drawing.Size(148, 15)
        Me.LogInLabel9.TabIndex = 78
        Me.LogInLabel9.Text = "Dew Heaters, Flatbox, Fans"
        '
        'LogInLabel8
        '
        Me.LogInLabel8.AutoSize = True
        Me.LogInLabel8.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel8.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel8.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel8.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.LogInLabel8.Location = New System.Drawing.Point(39, 136)
        Me.LogInLabel8.Name = "LogInLabel8"
        Me.LogInLabel8.Size = New System.Drawing.Size(0, 15)
        Me.LogInLabel8.TabIndex = 77
        '
        'LogInSeperator1
        '
        Me.LogInSeperator1.Alignment = PPB.LogInSeperator.Style.Horizontal
        Me.LogInSeperator1.BackColor = System.Drawing.Color.Transparent
        Me.LogInSeperator1.Location = New System.Drawing.Point(0, 190)
        Me.LogInSeperator1.Name = "LogInSeperator1"
        Me.LogInSeperator1.SeperatorColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.LogInSeperator1.Size = New System.Drawing.Size(348, 10)
        Me.LogInSeperator1.TabIndex = 75
        Me.LogInSeperator1.Text = "LogInSeperator1"
        Me.LogInSeperator1.Thickness = 1.0!
        '
        'DewTrackBar2
        '
        Me.DewTrackBar2.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.DewTrackBar2.BarBaseColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.DewTrackBar2.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.DewTrackBar2.Enabled = False
        Me.DewTrackBar2.Location = New System.Drawing.Point(79, 250)
        Me.DewTrackBar2.Maximum = 255
        Me.DewTrackBar2.Name = "DewTrackBar2"
        Me.DewTrackBar2.Size = New System.Drawing.Size(266, 23)
        Me.DewTrackBar2.StripAmountColour = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(151, Byte), Integer))
        Me.DewTrackBar2.StripColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.DewTrackBar2.TabIndex = 66
        Me.DewTrackBar2.Text = "LogInTrackBar3"
        Me.DewTrackBar2.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DewTrackBar2.Value = 0
        '
        'DewTrackBar1
        '
        Me.DewTrackBar1.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.DewTrackBar1.BarBaseColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.DewTrackBar1.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.DewTrackBar1.Enabled = False
        Me.DewTrackBar1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DewTrackBar1.Location = New System.Drawing.Point(79, 221)
        Me.DewTrackBar1.Maximum = 255
        Me.DewTrackBar1.Name = "DewTrackBar1"
        Me.DewTrackBar1.Size = New System.Drawing.Size(266, 23)
        Me.DewTrackBar1.StripAmountColour = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(151, Byte), Integer))
        Me.DewTrackBar1.StripColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.DewTrackBar1.TabIndex = 65
        Me.DewTrackBar1.Text = "LogInTrackBar2"
        Me.DewTrackBar1.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DewTrackBar1.Value = 0
        '
        'OnOffSwitch2
        '
        Me.OnOffSwitch2.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.OnOffSwitch2.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.OnOffSwitch2.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.OnOffSwitch2.Enabled = False
        Me.OnOffSwitch2.Location = New System.Drawing.Point(87, 131)
        Me.OnOffSwitch2.Name = "OnOffSwitch2"
        Me.OnOffSwitch2.NonToggledTextColourderColour = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.OnOffSwitch2.Size = New System.Drawing.Size(75, 27)
        Me.OnOffSwitch2.TabIndex = 64
        Me.OnOffSwitch2.Text = "LogInOnOffSwitch2"
        Me.OnOffSwitch2.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.OnOffSwitch2.Toggled = PPB.LogInOnOffSwitch.Toggles.NotToggled
        Me.OnOffSwitch2.ToggledColour = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(151, Byte), Integer))
        '
        'OnOffSwitch1
        '
        Me.OnOffSwitch1.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.OnOffSwitch1.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.OnOffSwitch1.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.OnOffSwitch1.Enabled = False
        Me.OnOffSwitch1.Location = New System.Drawing.Point(87, 98)
        Me.OnOffSwitch1.Name = "OnOffSwitch1"
        Me.OnOffSwitch1.NonToggledTextColourderColour = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.OnOffSwitch1.Size = New System.Drawing.Size(75, 27)
        Me.OnOffSwitch1.TabIndex = 63
        Me.OnOffSwitch1.Text = "LogInOnOffSwitch1"
        Me.OnOffSwitch1.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.OnOffSwitch1.Toggled = PPB.LogInOnOffSwitch.Toggles.NotToggled
        Me.OnOffSwitch1.ToggledColour = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(151, Byte), Integer))
        '
        'LogInPaginator2
        '
        Me.LogInPaginator2.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInPaginator2.Location = New System.Drawing.Point(182, 98)
        Me.LogInPaginator2.Name = "LogInPaginator2"
        Me.LogInPaginator2.NumberOfPages = 0
        Me.LogInPaginator2.SelectedIndex = 0
        Me.LogInPaginator2.Size = New System.Drawing.Size(163, 92)
        Me.LogInPaginator2.TabIndex = 62
        Me.LogInPaginator2.Text = "LogInPaginator2"
        '
        'LogInSeperator3
        '
        Me.LogInSeperator3.Alignment = PPB.LogInSeperator.Style.Verticle
        Me.LogInSeperator3.BackColor = System.Drawing.Color.Transparent
        Me.LogInSeperator3.Location = New System.Drawing.Point(149, 9)
        Me.LogInSeperator3.Name = "LogInSeperator3"
        Me.LogInSeperator3.SeperatorColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.LogInSeperator3.Size = New System.Drawing.Size(13, 49)
        Me.LogInSeperator3.TabIndex = 30
        Me.LogInSeperator3.Text = "LogInSeperator3"
        Me.LogInSeperator3.Thickness = 1.0!
        '
        'LogInSeperator2
        '
        Me.LogInSeperator2.Alignment = PPB.LogInSeperator.Style.Horizontal
        Me.LogInSeperator2.BackColor = System.Drawing.Color.Transparent
        Me.LogInSeperator2.Location = New System.Drawing.Point(1, 85)
        Me.LogInSeperator2.Name = "LogInSeperator2"
        Me.LogInSeperator2.SeperatorColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.LogInSeperator2.Size = New System.Drawing.Size(348, 10)
        Me.LogInSeperator2.TabIndex = 29
        Me.LogInSeperator2.Text = "LogInSeperator2"
        Me.LogInSeperator2.Thickness = 1.0!
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.TabPage6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage6.Controls.Add(Me.AutoDewAgrGroupBox)
        Me.TabPage6.Controls.Add(Me.LogInGroupBox5)
        Me.TabPage6.Controls.Add(Me.LogInGroupBox4)
        Me.TabPage6.Controls.Add(Me.LogInGroupBox3)
        Me.TabPage6.Controls.Add(Me.LogInGroupBox2)
        Me.TabPage6.Controls.Add(Me.LogInGroupBox1)
        Me.TabPage6.Controls.Add(Me.PictureBox1)
        Me.TabPage6.Location = New System.Drawing.Point(4, 36)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(353, 302)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Config"
        Me.TabPage6.ToolTipText = "Settings"
        '
        'AutoDewAgrGroupBox
        '
        Me.AutoDewAgrGroupBox.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.AutoDewAgrGroupBox.Controls.Add(Me.LogInLabel3)
        Me.AutoDewAgrGroupBox.Controls.Add(Me.LogInLabel2)
        Me.AutoDewAgrGroupBox.Controls.Add(Me.DewAggrBar)
        Me.AutoDewAgrGroupBox.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.AutoDewAgrGroupBox.HeaderColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.AutoDewAgrGroupBox.Location = New System.Drawing.Point(4, 233)
        Me.AutoDewAgrGroupBox.MainColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.AutoDewAgrGroupBox.Name = "AutoDewAgrGroupBox"
        Me.AutoDewAgrGroupBox.Size = New System.Drawing.Size(267, 64)
        Me.AutoDewAgrGroupBox.TabIndex = 61
        Me.AutoDewAgrGroupBox.Text = "Auto-Dew Aggressiveness"
        Me.AutoDewAgrGroupBox.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'LogInLabel3
        '
        Me.LogInLabel3.AutoSize = True
        Me.LogInLabel3.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel3.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel3.ForeColor = System.Drawing.Color.White
        Me.LogInLabel3.Location = New System.Drawing.Point(3, 41)
        Me.LogInLabel3.Name = "LogInLabel3"
        Me.LogInLabel3.Size = New System.Drawing.Size(29, 15)
        Me.LogInLabel3.TabIndex = 31
        Me.LogInLabel3.Text = "Low"
        '
        'LogInLabel2
        '
        Me.LogInLabel2.AutoSize = True
        Me.LogInLabel2.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel2.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel2.ForeColor = System.Drawing.Color.White
        Me.LogInLabel2.Location = New System.Drawing.Point(216, 41)
        Me.LogInLabel2.Name = "LogInLabel2"
        Me.LogInLabel2.Size = New System.Drawing.Size(33, 15)
        Me.LogInLabel2.TabIndex = 30
        Me.LogInLabel2.Text = "High"
        '
        'LogInGroupBox5
        '
        Me.LogInGroupBox5.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.LogInGroupBox5.Controls.Add(Me.RebootButton1)
        Me.LogInGroupBox5.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LogInGroupBox5.HeaderColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInGroupBox5.Location = New System.Drawing.Point(3, 156)
        Me.LogInGroupBox5.MainColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInGroupBox5.Name = "LogInGroupBox5"
        Me.LogInGroupBox5.Size = New System.Drawing.Size(128, 75)
        Me.LogInGroupBox5.TabIndex = 59
        Me.LogInGroupBox5.Text = "Reboot Controller"
        Me.LogInGroupBox5.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'RebootButton1
        '
        Me.RebootButton1.BackColor = System.Drawing.Color.Transparent
        Me.RebootButton1.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.RebootButton1.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.RebootButton1.Enabled = False
        Me.RebootButton1.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RebootButton1.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.RebootButton1.Location = New System.Drawing.Point(18, 37)
        Me.RebootButton1.Name = "RebootButton1"
        Me.RebootButton1.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.RebootButton1.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RebootButton1.Size = New System.Drawing.Size(75, 24)
        Me.RebootButton1.TabIndex = 0
        Me.RebootButton1.Text = "Reboot"
        '
        'LogInGroupBox4
        '
        Me.LogInGroupBox4.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.LogInGroupBox4.Controls.Add(Me.SetStartup)
        Me.LogInGroupBox4.Controls.Add(Me.OutStartup)
        Me.LogInGroupBox4.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LogInGroupBox4.HeaderColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInGroupBox4.Location = New System.Drawing.Point(137, 156)
        Me.LogInGroupBox4.MainColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInGroupBox4.Name = "LogInGroupBox4"
        Me.LogInGroupBox4.Size = New System.Drawing.Size(213, 75)
        Me.LogInGroupBox4.TabIndex = 58
        Me.LogInGroupBox4.Text = "Power on startup"
        Me.LogInGroupBox4.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'SetStartup
        '
        Me.SetStartup.BackColor = System.Drawing.Color.Transparent
        Me.SetStartup.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.SetStartup.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.SetStartup.Enabled = False
        Me.SetStartup.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SetStartup.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.SetStartup.Location = New System.Drawing.Point(175, 37)
        Me.SetStartup.Name = "SetStartup"
        Me.SetStartup.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.SetStartup.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SetStartup.Size = New System.Drawing.Size(34, 24)
        Me.SetStartup.TabIndex = 1
        Me.SetStartup.Text = "Set"
        '
        'OutStartup
        '
        Me.OutStartup.ArrowColour = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.OutStartup.BackColor = System.Drawing.Color.Transparent
        Me.OutStartup.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.OutStartup.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.OutStartup.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.OutStartup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.OutStartup.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutStartup.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.OutStartup.FormattingEnabled = True
        Me.OutStartup.Items.AddRange(New Object() {"All Outputs ON", "Only 12V x 4 Outputs ON", "Only ADJ/8V Output ON", "All Outputs OFF"})
        Me.OutStartup.LineColour = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(151, Byte), Integer))
        Me.OutStartup.Location = New System.Drawing.Point(6, 37)
        Me.OutStartup.Name = "OutStartup"
        Me.OutStartup.Size = New System.Drawing.Size(163, 24)
        Me.OutStartup.SqaureColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.OutStartup.SqaureHoverColour = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(151, Byte), Integer))
        Me.OutStartup.StartIndex = 0
        Me.OutStartup.TabIndex = 0
        '
        'LogInGroupBox3
        '
        Me.LogInGroupBox3.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.LogInGroupBox3.Controls.Add(Me.ComboboxUnits)
        Me.LogInGroupBox3.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LogInGroupBox3.HeaderColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInGroupBox3.Location = New System.Drawing.Point(137, 79)
        Me.LogInGroupBox3.MainColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInGroupBox3.Name = "LogInGroupBox3"
        Me.LogInGroupBox3.Size = New System.Drawing.Size(210, 71)
        Me.LogInGroupBox3.TabIndex = 57
        Me.LogInGroupBox3.Text = "Units"
        Me.LogInGroupBox3.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'ComboboxUnits
        '
        Me.ComboboxUnits.ArrowColour = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ComboboxUnits.BackColor = System.Drawing.Color.Transparent
        Me.ComboboxUnits.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ComboboxUnits.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.ComboboxUnits.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboboxUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboboxUnits.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboboxUnits.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboboxUnits.FormattingEnabled = True
        Me.ComboboxUnits.Items.AddRange(New Object() {"Metric", "Imperial"})
        Me.ComboboxUnits.LineColour = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(151, Byte), Integer))
        Me.ComboboxUnits.Location = New System.Drawing.Point(6, 36)
        Me.ComboboxUnits.Name = "ComboboxUnits"
        Me.ComboboxUnits.Size = New System.Drawing.Size(163, 24)
        Me.ComboboxUnits.SqaureColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.ComboboxUnits.SqaureHoverColour = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(151, Byte), Integer))
        Me.ComboboxUnits.StartIndex = 0
        Me.ComboboxUnits.TabIndex = 60
        '
        'LogInGroupBox2
        '
        Me.LogInGroupBox2.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.LogInGroupBox2.Controls.Add(Me.LedOnOffSwitch1)
        Me.LogInGroupBox2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LogInGroupBox2.HeaderColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInGroupBox2.Location = New System.Drawing.Point(4, 79)
        Me.LogInGroupBox2.MainColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInGroupBox2.Name = "LogInGroupBox2"
        Me.LogInGroupBox2.Size = New System.Drawing.Size(127, 71)
        Me.LogInGroupBox2.TabIndex = 56
        Me.LogInGroupBox2.Text = "LED Indicator"
        Me.LogInGroupBox2.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'LedOnOffSwitch1
        '
        Me.LedOnOffSwitch1.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.LedOnOffSwitch1.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LedOnOffSwitch1.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.LedOnOffSwitch1.Enabled = False
        Me.LedOnOffSwitch1.Location = New System.Drawing.Point(17, 37)
        Me.LedOnOffSwitch1.Name = "LedOnOffSwitch1"
        Me.LedOnOffSwitch1.NonToggledTextColourderColour = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.LedOnOffSwitch1.Size = New System.Drawing.Size(75, 23)
        Me.LedOnOffSwitch1.TabIndex = 64
        Me.LedOnOffSwitch1.Text = "LogInOnOffSwitch3"
        Me.LedOnOffSwitch1.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LedOnOffSwitch1.Toggled = PPB.LogInOnOffSwitch.Toggles.NotToggled
        Me.LedOnOffSwitch1.ToggledColour = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(151, Byte), Integer))
        '
        'LogInGroupBox1
        '
        Me.LogInGroupBox1.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.LogInGroupBox1.Controls.Add(Me.ConnectButton)
        Me.LogInGroupBox1.Controls.Add(Me.LogInLabel29)
        Me.LogInGroupBox1.Controls.Add(Me.BTComboBox)
        Me.LogInGroupBox1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LogInGroupBox1.HeaderColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInGroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.LogInGroupBox1.MainColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInGroupBox1.Name = "LogInGroupBox1"
        Me.LogInGroupBox1.Size = New System.Drawing.Size(344, 70)
        Me.LogInGroupBox1.TabIndex = 0
        Me.LogInGroupBox1.Text = "Communication"
        Me.LogInGroupBox1.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'ConnectButton
        '
        Me.ConnectButton.BackColor = System.Drawing.Color.Transparent
        Me.ConnectButton.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ConnectButton.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.ConnectButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConnectButton.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ConnectButton.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.ConnectButton.Location = New System.Drawing.Point(268, 37)
        Me.ConnectButton.Name = "ConnectButton"
        Me.ConnectButton.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.ConnectButton.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ConnectButton.Size = New System.Drawing.Size(71, 24)
        Me.ConnectButton.TabIndex = 12
        Me.ConnectButton.Text = "Connect"
        '
        'LogInLabel29
        '
        Me.LogInLabel29.AutoSize = True
        Me.LogInLabel29.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel29.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel29.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel29.ForeColor = System.Drawing.Color.DarkGray
        Me.LogInLabel29.Location = New System.Drawing.Point(3, 41)
        Me.LogInLabel29.Name = "LogInLabel29"
        Me.LogInLabel29.Size = New System.Drawing.Size(32, 15)
        Me.LogInLabel29.TabIndex = 29
        Me.LogInLabel29.Text = "Port:"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(277, 233)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(71, 65)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 60
        Me.PictureBox1.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.TabPage2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage2.Controls.Add(Me.LogInGroupBox7)
        Me.TabPage2.Controls.Add(Me.LogInGroupBox8)
        Me.TabPage2.Controls.Add(Me.LogInGroupBox6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 36)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(353, 302)
        Me.TabPage2.TabIndex = 7
        Me.TabPage2.Text = "Info"
        Me.TabPage2.ToolTipText = "Information"
        '
        'LogInGroupBox7
        '
        Me.LogInGroupBox7.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.LogInGroupBox7.Controls.Add(Me.txfail_label)
        Me.LogInGroupBox7.Controls.Add(Me.LogInLabel31)
        Me.LogInGroupBox7.Controls.Add(Me.rx_label)
        Me.LogInGroupBox7.Controls.Add(Me.tx_label)
        Me.LogInGroupBox7.Controls.Add(Me.LogInLabel30)
        Me.LogInGroupBox7.Controls.Add(Me.LogInLabel1)
        Me.LogInGroupBox7.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LogInGroupBox7.HeaderColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInGroupBox7.Location = New System.Drawing.Point(3, 91)
        Me.LogInGroupBox7.MainColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInGroupBox7.Name = "LogInGroupBox7"
        Me.LogInGroupBox7.Size = New System.Drawing.Size(344, 60)
        Me.LogInGroupBox7.TabIndex = 60
        Me.LogInGroupBox7.Text = "Commands Exchanged"
        Me.LogInGroupBox7.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'txfail_label
        '
        Me.txfail_label.AutoSize = True
        Me.txfail_label.BackColor = System.Drawing.Color.Transparent
        Me.txfail_label.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txfail_label.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txfail_label.ForeColor = System.Drawing.Color.DarkGray
        Me.txfail_label.Location = New System.Drawing.Point(256, 36)
        Me.txfail_label.Name = "txfail_label"
        Me.txfail_label.Size = New System.Drawing.Size(13, 15)
        Me.txfail_label.TabIndex = 35
        Me.txfail_label.Text = "0"
        '
        'LogInLabel31
        '
        Me.LogInLabel31.AutoSize = True
        Me.LogInLabel31.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel31.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel31.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel31.ForeColor = System.Drawing.Color.DarkGray
        Me.LogInLabel31.Location = New System.Drawing.Point(209, 36)
        Me.LogInLabel31.Name = "LogInLabel31"
        Me.LogInLabel31.Size = New System.Drawing.Size(41, 15)
        Me.LogInLabel31.TabIndex = 34
        Me.LogInLabel31.Text = "Failed:"
        '
        'rx_label
        '
        Me.rx_label.AutoSize = True
        Me.rx_label.BackColor = System.Drawing.Color.Transparent
        Me.rx_label.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.rx_label.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.rx_label.ForeColor = System.Drawing.Color.DarkGray
        Me.rx_label.Location = New System.Drawing.Point(161, 36)
        Me.rx_label.Name = "rx_label"
        Me.rx_label.Size = New System.Drawing.Size(13, 15)
        Me.rx_label.TabIndex = 33
        Me.rx_label.Text = "0"
        '
        'tx_label
        '
        Me.tx_label.AutoSize = True
        Me.tx_label.BackColor = System.Drawing.Color.Transparent
        Me.tx_label.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.tx_label.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tx_label.ForeColor = System.Drawing.Color.DarkGray
        Me.tx_label.Location = New System.Drawing.Point(42, 36)
        Me.tx_label.Name = "tx_label"
        Me.tx_label.Size = New System.Drawing.Size(13, 15)
        Me.tx_label.TabIndex = 32
        Me.tx_label.Text = "0"
        '
        'LogInLabel30
        '
        Me.LogInLabel30.AutoSize = True
        Me.LogInLabel30.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel30.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel30.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel30.ForeColor = System.Drawing.Color.DarkGray
        Me.LogInLabel30.Location = New System.Drawing.Point(98, 36)
        Me.LogInLabel30.Name = "LogInLabel30"
        Me.LogInLabel30.Size = New System.Drawing.Size(57, 15)
        Me.LogInLabel30.TabIndex = 31
        Me.LogInLabel30.Text = "Received:"
        '
        'LogInLabel1
        '
        Me.LogInLabel1.AutoSize = True
        Me.LogInLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel1.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel1.ForeColor = System.Drawing.Color.DarkGray
        Me.LogInLabel1.Location = New System.Drawing.Point(3, 36)
        Me.LogInLabel1.Name = "LogInLabel1"
        Me.LogInLabel1.Size = New System.Drawing.Size(33, 15)
        Me.LogInLabel1.TabIndex = 30
        Me.LogInLabel1.Text = "Sent:"
        '
        'LogInGroupBox8
        '
        Me.LogInGroupBox8.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.LogInGroupBox8.Controls.Add(Me.uptimeLabel)
        Me.LogInGroupBox8.Controls.Add(Me.model_label)
        Me.LogInGroupBox8.Controls.Add(Me.LogInButton3)
        Me.LogInGroupBox8.Controls.Add(Me.LabelFirmware)
        Me.LogInGroupBox8.Controls.Add(Me.LabelVersion)
        Me.LogInGroupBox8.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LogInGroupBox8.HeaderColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInGroupBox8.Location = New System.Drawing.Point(4, 157)
        Me.LogInGroupBox8.MainColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInGroupBox8.Name = "LogInGroupBox8"
        Me.LogInGroupBox8.Size = New System.Drawing.Size(344, 140)
        Me.LogInGroupBox8.TabIndex = 57
        Me.LogInGroupBox8.Text = "Version"
        Me.LogInGroupBox8.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'uptimeLabel
        '
        Me.uptimeLabel.AutoSize = True
        Me.uptimeLabel.BackColor = System.Drawing.Color.Transparent
        Me.uptimeLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.uptimeLabel.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uptimeLabel.ForeColor = System.Drawing.Color.DarkGray
        Me.uptimeLabel.Location = New System.Drawing.Point(2, 103)
        Me.uptimeLabel.Name = "uptimeLabel"
        Me.uptimeLabel.Size = New System.Drawing.Size(49, 15)
        Me.uptimeLabel.TabIndex = 61
        Me.uptimeLabel.Text = "Uptime:"
        '
        'model_label
        '
        Me.model_label.AutoSize = True
        Me.model_label.BackColor = System.Drawing.Color.Transparent
        Me.model_label.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.model_label.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.model_label.ForeColor = System.Drawing.Color.DarkGray
        Me.model_label.Location = New System.Drawing.Point(2, 72)
        Me.model_label.Name = "model_label"
        Me.model_label.Size = New System.Drawing.Size(44, 15)
        Me.model_label.TabIndex = 60
        Me.model_label.Text = "Model:"
        '
        'LogInButton3
        '
        Me.LogInButton3.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton3.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInButton3.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton3.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton3.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.LogInButton3.Location = New System.Drawing.Point(266, 38)
        Me.LogInButton3.Name = "LogInButton3"
        Me.LogInButton3.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInButton3.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton3.Size = New System.Drawing.Size(75, 22)
        Me.LogInButton3.TabIndex = 59
        Me.LogInButton3.Text = "Changelog"
        '
        'LabelFirmware
        '
        Me.LabelFirmware.AutoSize = True
        Me.LabelFirmware.BackColor = System.Drawing.Color.Transparent
        Me.LabelFirmware.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LabelFirmware.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelFirmware.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelFirmware.Location = New System.Drawing.Point(2, 41)
        Me.LabelFirmware.Name = "LabelFirmware"
        Me.LabelFirmware.Size = New System.Drawing.Size(59, 15)
        Me.LabelFirmware.TabIndex = 1
        Me.LabelFirmware.Text = "Firmware:"
        '
        'LabelVersion
        '
        Me.LabelVersion.AutoSize = True
        Me.LabelVersion.BackColor = System.Drawing.Color.Transparent
        Me.LabelVersion.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LabelVersion.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelVersion.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelVersion.Location = New System.Drawing.Point(145, 41)
        Me.LabelVersion.Name = "LabelVersion"
        Me.LabelVersion.Size = New System.Drawing.Size(56, 15)
        Me.LabelVersion.TabIndex = 0
        Me.LabelVersion.Text = "Software:"
        '
        'LogInGroupBox6
        '
        Me.LogInGroupBox6.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.LogInGroupBox6.Controls.Add(Me.label_avgcurrent)
        Me.LogInGroupBox6.Controls.Add(Me.label_consumption)
        Me.LogInGroupBox6.Controls.Add(Me.label_wph)
        Me.LogInGroupBox6.Controls.Add(Me.label_aph)
        Me.LogInGroupBox6.Controls.Add(Me.LabelBattHelp)
        Me.LogInGroupBox6.Controls.Add(Me.batt_level)
        Me.LogInGroupBox6.Controls.Add(Me.batt_percent)
        Me.LogInGroupBox6.Controls.Add(Me.BattBox)
        Me.LogInGroupBox6.Controls.Add(Me.BattPaginator)
        Me.LogInGroupBox6.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LogInGroupBox6.HeaderColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInGroupBox6.Location = New System.Drawing.Point(3, 4)
        Me.LogInGroupBox6.MainColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInGroupBox6.Name = "LogInGroupBox6"
        Me.LogInGroupBox6.Size = New System.Drawing.Size(344, 81)
        Me.LogInGroupBox6.TabIndex = 56
        Me.LogInGroupBox6.Text = "Battery Levels / Consumption"
        Me.LogInGroupBox6.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'label_consumption
        '
        Me.label_consumption.AutoSize = True
        Me.label_consumption.BackColor = System.Drawing.Color.Transparent
        Me.label_consumption.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_consumption.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.label_consumption.ForeColor = System.Drawing.Color.DarkGray
        Me.label_consumption.Location = New System.Drawing.Point(136, 32)
        Me.label_consumption.Name = "label_consumption"
        Me.label_consumption.Size = New System.Drawing.Size(198, 13)
        Me.label_consumption.TabIndex = 95
        Me.label_consumption.Text = "Avg Current  |  AmpHour  |  WattHour"
        '
        'LabelBattHelp
        '
        Me.LabelBattHelp.AutoSize = True
        Me.LabelBattHelp.BackColor = System.Drawing.Color.Transparent
        Me.LabelBattHelp.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LabelBattHelp.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelBattHelp.ForeColor = System.Drawing.Color.Silver
        Me.LabelBattHelp.Location = New System.Drawing.Point(139, 31)
        Me.LabelBattHelp.Name = "LabelBattHelp"
        Me.LabelBattHelp.Size = New System.Drawing.Size(205, 45)
        Me.LabelBattHelp.TabIndex = 94
        Me.LabelBattHelp.Text = "Consult this information only if you" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "are using a Lead Acid (PB) battery for " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "DC input "
        '
        'batt_percent
        '
        Me.batt_percent.AutoSize = True
        Me.batt_percent.BackColor = System.Drawing.Color.Transparent
        Me.batt_percent.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.batt_percent.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.batt_percent.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.batt_percent.Location = New System.Drawing.Point(91, 52)
        Me.batt_percent.Name = "batt_percent"
        Me.batt_percent.Size = New System.Drawing.Size(12, 15)
        Me.batt_percent.TabIndex = 92
        Me.batt_percent.Text = "-"
        '
        'BattBox
        '
        Me.BattBox.Image = CType(resources.GetObject("BattBox.Image"), System.Drawing.Image)
        Me.BattBox.Location = New System.Drawing.Point(16, 43)
        Me.BattBox.Name = "BattBox"
        Me.BattBox.Size = New System.Drawing.Size(65, 31)
        Me.BattBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.BattBox.TabIndex = 93
        Me.BattBox.TabStop = False
        '
        'BattPaginator
        '
        Me.BattPaginator.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BattPaginator.Location = New System.Drawing.Point(139, 34)
        Me.BattPaginator.Name = "BattPaginator"
        Me.BattPaginator.NumberOfPages = 0
        Me.BattPaginator.SelectedIndex = 0
        Me.BattPaginator.Size = New System.Drawing.Size(199, 42)
        Me.BattPaginator.TabIndex = 97
        Me.BattPaginator.Text = "LogInPaginator5"
        '
        'LogInTrackBar1
        '
        Me.LogInTrackBar1.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.LogInTrackBar1.BarBaseColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInTrackBar1.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.LogInTrackBar1.Location = New System.Drawing.Point(176, 301)
        Me.LogInTrackBar1.Maximum = 10
        Me.LogInTrackBar1.Name = "LogInTrackBar1"
        Me.LogInTrackBar1.Size = New System.Drawing.Size(296, 23)
        Me.LogInTrackBar1.StripAmountColour = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(151, Byte), Integer))
        Me.LogInTrackBar1.StripColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInTrackBar1.TabIndex = 0
        Me.LogInTrackBar1.Text = "LogInTrackBar1"
        Me.LogInTrackBar1.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInTrackBar1.Value = 0
        '
        'LogInContextMenu1
        '
        Me.LogInContextMenu1.FontColour = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInContextMenu1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInContextMenu1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.LogInContextMenu1.Name = "LogInContextMenu1"
        Me.LogInContextMenu1.ShowImageMargin = False
        Me.LogInContextMenu1.Size = New System.Drawing.Size(36, 4)
        '
        'LogInContextMenu2
        '
        Me.LogInContextMenu2.FontColour = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInContextMenu2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInContextMenu2.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.LogInContextMenu2.Name = "LogInContextMenu2"
        Me.LogInContextMenu2.ShowImageMargin = False
        Me.LogInContextMenu2.Size = New System.Drawing.Size(36, 4)
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(368, 448)
        Me.Controls.Add(Me.LogInThemeContainer1)
        Me.Controls.Add(Me.LogInTrackBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pocket Powerbox"
        Me.TransparencyKey = System.Drawing.Color.Fuchsia
        CType(Me.HumBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.voltBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WarnBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        CType(Me.ChartHum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartTemp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.ChartVolt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartCurr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.xs_groupbox.ResumeLayout(False)
        Me.xs_groupbox.PerformLayout()
        CType(Me.focus_info, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xs_motor_gif, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.LogInThemeContainer1.ResumeLayout(False)
        Me.LogInThemeContainer1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.LogInTabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.AutoDewAgrGroupBox.ResumeLayout(False)
        Me.AutoDewAgrGroupBox.PerformLayout()
        Me.LogInGroupBox5.ResumeLayout(False)
        Me.LogInGroupBox4.ResumeLayout(False)
        Me.LogInGroupBox3.ResumeLayout(False)
        Me.LogInGroupBox2.ResumeLayout(False)
        Me.LogInGroupBox1.ResumeLayout(False)
        Me.LogInGroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.LogInGroupBox7.ResumeLayout(False)
        Me.LogInGroupBox7.PerformLayout()
        Me.LogInGroupBox8.ResumeLayout(False)
        Me.LogInGroupBox8.PerformLayout()
        Me.LogInGroupBox6.ResumeLayout(False)
        Me.LogInGroupBox6.PerformLayout()
        CType(Me.BattBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

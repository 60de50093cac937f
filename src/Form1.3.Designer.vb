Imports System.Windows.Forms.DataVisualization.Charting
Imports system.ComponentModel
Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents DewFull As PPB.LogInButton
    Friend WithEvents DewOff As PPB.LogInButton
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents ChartVolt As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents ChartCurr As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents PollWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents Out2Label As System.Windows.Forms.TextBox
    Friend WithEvents Out1Label As System.Windows.Forms.TextBox
    Friend WithEvents DewBLabel As System.Windows.Forms.TextBox
    Friend WithEvents DewALabel As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents LogInGroupBox6 As PPB.LogInGroupBox
    Friend WithEvents batt_level As PPB.LogInProgressBar
    Friend WithEvents batt_percent As PPB.LogInLabel
    Friend WithEvents BattBox As System.Windows.Forms.PictureBox
    Friend WithEvents LogInGroupBox8 As PPB.LogInGroupBox
    Friend WithEvents LabelFirmware As PPB.LogInLabel
    Friend WithEvents LabelVersion As PPB.LogInLabel
    Friend WithEvents LogInSeperator4 As PPB.LogInSeperator
    Friend WithEvents curr_analysis_txt As PPB.LogInLabel
    Friend WithEvents curr_analysis_label As PPB.LogInLabel
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DebugStripMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbConnections As System.Windows.Forms.ListBox
    Friend WithEvents LogInButton2 As PPB.LogInButton
    Friend WithEvents LogInButton1 As PPB.LogInButton
    Friend WithEvents LabelBattHelp As PPB.LogInLabel
    Friend WithEvents LogInButton3 As PPB.LogInButton
    Friend WithEvents RegVoltCombo As PPB.LogInComboBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents LogInGroupBox7 As PPB.LogInGroupBox
    Friend WithEvents txfail_label As PPB.LogInLabel
    Friend WithEvents LogInLabel31 As PPB.LogInLabel
    Friend WithEvents rx_label As PPB.LogInLabel
    Friend WithEvents tx_label As PPB.LogInLabel
    Friend WithEvents LogInLabel30 As PPB.LogInLabel
    Friend WithEvents LogInLabel1 As PPB.LogInLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents adjvolt_label As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents xs_reverse As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDownButton2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents xs_stepfull As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents xs_stephalf As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents xs_step8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents xs_step16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButton3 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents xs_speed_pega As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents xs_speed_hsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents xs_speed_low As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents xs_speed_custom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents xs_backlash_steps As System.Windows.Forms.ToolStripButton
    Friend WithEvents xs_groupbox As PPB.LogInGroupBox
    Friend WithEvents xs_motor_step_min_4 As PPB.LogInButton
End Class

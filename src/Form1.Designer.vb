Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim ChartArea4 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend4 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea5 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend5 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend3 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TextBoxDescription = New System.Windows.Forms.TextBox()
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.LabelReadProgress = New System.Windows.Forms.Label()
        Me.LabelProgramProgress = New System.Windows.Forms.Label()
        Me.LabelRead = New System.Windows.Forms.Label()
        Me.ButtonRead = New System.Windows.Forms.Button()
        Me.LabelProgram = New System.Windows.Forms.Label()
        Me.ButtonProgram = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TextBoxSoftwareVer = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TextBoxAVRconnect = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TextBoxFTconnect = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabIgnMap1 = New System.Windows.Forms.TabPage()
        Me.ChartIgnMap = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.CheckBox3DChart = New System.Windows.Forms.CheckBox()
        Me.CheckBoxMap2Tps1 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxMap2Tps2 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxMap2Tps3 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxMap1Tps1 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxMap1Tps2 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxMap1Tps3 = New System.Windows.Forms.CheckBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PanelCopyUPDownIgn2 = New System.Windows.Forms.Panel()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.CopyMapIgnMap2To1 = New System.Windows.Forms.Button()
        Me.Label202 = New System.Windows.Forms.Label()
        Me.ButtonMinusIgn2 = New System.Windows.Forms.Button()
        Me.ButtonPlusIgn2 = New System.Windows.Forms.Button()
        Me.GroupBoxIgnMap2Tps3 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxIgnMap2Tps2 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxIgnMap2Tps1 = New System.Windows.Forms.GroupBox()
        Me.NrIgnPointsMap2 = New System.Windows.Forms.NumericUpDown()
        Me.Label203 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label384 = New System.Windows.Forms.Label()
        Me.CopyMapIgnMap1To2 = New System.Windows.Forms.Button()
        Me.PanelCopyUPDownIgn1 = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CopyDownMap1_5to4 = New System.Windows.Forms.Button()
        Me.Label201 = New System.Windows.Forms.Label()
        Me.ButtonMinusIgn1 = New System.Windows.Forms.Button()
        Me.ButtonPlusIgn1 = New System.Windows.Forms.Button()
        Me.GroupBoxIgnMap1Tps3 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxIgnMap1Tps2 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxIgnMap1Tps1 = New System.Windows.Forms.GroupBox()
        Me.NrIgnPointsMap1 = New System.Windows.Forms.NumericUpDown()
        Me.Label253 = New System.Windows.Forms.Label()
        Me.TabPVMaps = New System.Windows.Forms.TabPage()
        Me.CheckBoxPvMap2 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxPvMap1 = New System.Windows.Forms.CheckBox()
        Me.ChartPvMap = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.PvMapSw = New System.Windows.Forms.CheckBox()
        Me.GroupBox29 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CopyMapPVMap2To1 = New System.Windows.Forms.Button()
        Me.GroupBoxPvMap2 = New System.Windows.Forms.GroupBox()
        Me.Label257 = New System.Windows.Forms.Label()
        Me.PvMap2Points = New System.Windows.Forms.NumericUpDown()
        Me.ButtonTestPvOpen = New System.Windows.Forms.Button()
        Me.ButtonTestPvClose = New System.Windows.Forms.Button()
        Me.GroupBox32 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CopyMapPVMap1To2 = New System.Windows.Forms.Button()
        Me.GroupBoxPvMap1 = New System.Windows.Forms.GroupBox()
        Me.Label268 = New System.Windows.Forms.Label()
        Me.PvMap1Points = New System.Windows.Forms.NumericUpDown()
        Me.PowerUpTest = New System.Windows.Forms.CheckBox()
        Me.Label269 = New System.Windows.Forms.Label()
        Me.PvDeviation = New System.Windows.Forms.NumericUpDown()
        Me.Label270 = New System.Windows.Forms.Label()
        Me.PvOpenPosition = New System.Windows.Forms.NumericUpDown()
        Me.Label271 = New System.Windows.Forms.Label()
        Me.PvClosePosition = New System.Windows.Forms.NumericUpDown()
        Me.Label272 = New System.Windows.Forms.Label()
        Me.PvMap = New System.Windows.Forms.NumericUpDown()
        Me.TabPowerJet = New System.Windows.Forms.TabPage()
        Me.PJInvertPolarity = New System.Windows.Forms.CheckBox()
        Me.ChartPj2Map = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.GroupBoxPJ2 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CopyMapPJMap2To1 = New System.Windows.Forms.Button()
        Me.PanelCopyUpDownPj2 = New System.Windows.Forms.Panel()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.GroupBoxPj2Tps3 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxPj2Tps2 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxPj2Tps1 = New System.Windows.Forms.GroupBox()
        Me.ChartPj1Map = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.GroupBoxPJ1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CopyMapPJMap1To2 = New System.Windows.Forms.Button()
        Me.PanelCopyUpDownPj1 = New System.Windows.Forms.Panel()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.GroupBoxPj1Tps3 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxPj1Tps2 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxPj1Tps1 = New System.Windows.Forms.GroupBox()
        Me.TabMisc = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.LowLevelStop = New System.Windows.Forms.CheckBox()
        Me.HighLevelStop = New System.Windows.Forms.CheckBox()
        Me.GroupBoxSparkEnergy = New System.Windows.Forms.GroupBox()
        Me.ChartSparkEnergy = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.DelayComp = New System.Windows.Forms.NumericUpDown()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Advance = New System.Windows.Forms.NumericUpDown()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.StaticAngle = New System.Windows.Forms.NumericUpDown()
        Me.IgnMapSw = New System.Windows.Forms.CheckBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.IgnMap = New System.Windows.Forms.NumericUpDown()
        Me.TctMode = New System.Windows.Forms.CheckBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.PulsesPerRev = New System.Windows.Forms.NumericUpDown()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.RevLimit = New System.Windows.Forms.NumericUpDown()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.ShiftLight = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox30 = New System.Windows.Forms.GroupBox()
        Me.IgnMap3D = New System.Windows.Forms.CheckBox()
        Me.TpsEnable = New System.Windows.Forms.CheckBox()
        Me.ButtonCalibrateTpsClose = New System.Windows.Forms.Button()
        Me.TpsClose = New System.Windows.Forms.NumericUpDown()
        Me.Label371 = New System.Windows.Forms.Label()
        Me.ButtonCalibrateTpsOpen = New System.Windows.Forms.Button()
        Me.TpsOpen = New System.Windows.Forms.NumericUpDown()
        Me.Label370 = New System.Windows.Forms.Label()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.SmartShift = New System.Windows.Forms.CheckBox()
        Me.ShiftKillTime = New System.Windows.Forms.NumericUpDown()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PageSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintIgnitionMapsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPVMapsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPowerJetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintMiscToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MonitorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.ReadProtect = New System.Windows.Forms.CheckBox()
        Me.ButtonIgnitionTest = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabIgnMap1.SuspendLayout()
        CType(Me.ChartIgnMap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        Me.PanelCopyUPDownIgn2.SuspendLayout()
        CType(Me.NrIgnPointsMap2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.PanelCopyUPDownIgn1.SuspendLayout()
        CType(Me.NrIgnPointsMap1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPVMaps.SuspendLayout()
        CType(Me.ChartPvMap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox29.SuspendLayout()
        CType(Me.PvMap2Points, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox32.SuspendLayout()
        CType(Me.PvMap1Points, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PvDeviation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PvOpenPosition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PvClosePosition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PvMap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPowerJet.SuspendLayout()
        CType(Me.ChartPj2Map, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxPJ2.SuspendLayout()
        Me.PanelCopyUpDownPj2.SuspendLayout()
        CType(Me.ChartPj1Map, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxPJ1.SuspendLayout()
        Me.PanelCopyUpDownPj1.SuspendLayout()
        Me.TabMisc.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBoxSparkEnergy.SuspendLayout()
        CType(Me.ChartSparkEnergy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DelayComp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Advance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StaticAngle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IgnMap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PulsesPerRev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RevLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ShiftLight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox30.SuspendLayout()
        CType(Me.TpsClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TpsOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox17.SuspendLayout()
        CType(Me.ShiftKillTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBoxDescription)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GroupBox1.Location = New System.Drawing.Point(12, 36)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(179, 50)
        Me.GroupBox1.TabIndex = 71
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Description"
        '
        'TextBoxDescription
        '
        Me.TextBoxDescription.Location = New System.Drawing.Point(14, 20)
        Me.TextBoxDescription.MaxLength = 16
        Me.TextBoxDescription.Name = "TextBoxDescription"
        Me.TextBoxDescription.Size = New System.Drawing.Size(150, 20)
        Me.TextBoxDescription.TabIndex = 59
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(776, 54)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(100, NrOfIgnControls)
        Me.ProgressBar.TabIndex = 70
        Me.ProgressBar.Visible = False
        '
        'LabelReadProgress
        '
        Me.LabelReadProgress.AutoSize = True
        Me.LabelReadProgress.Location = New System.Drawing.Point(828, 72)
        Me.LabelReadProgress.Name = "LabelReadProgress"
        Me.LabelReadProgress.Size = New System.Drawing.Size(0, 13)
        Me.LabelReadProgress.TabIndex = 69
        '
        'LabelProgramProgress
        '
        Me.LabelProgramProgress.AutoSize = True
        Me.LabelProgramProgress.Location = New System.Drawing.Point(777, 42)
        Me.LabelProgramProgress.Name = "LabelProgramProgress"
        Me.LabelProgramProgress.Size = New System.Drawing.Size(0, 13)
        Me.LabelProgramProgress.TabIndex = 68
        '
        'LabelRead
        '
        Me.LabelRead.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelRead.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelRead.Location = New System.Drawing.Point(690, 66)
        Me.LabelRead.Name = "LabelRead"
        Me.LabelRead.Size = New System.Drawing.Size(80, 20)
        Me.LabelRead.TabIndex = 66
        Me.LabelRead.Text = "---"
        Me.LabelRead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonRead
        '
        Me.ButtonRead.Location = New System.Drawing.Point(609, 65)
        Me.ButtonRead.Name = "ButtonRead"
        Me.ButtonRead.Size = New System.Drawing.Size(75, 23)
        Me.ButtonRead.TabIndex = 67
        Me.ButtonRead.Text = "Read"
        Me.ButtonRead.UseVisualStyleBackColor = True
        '
        'LabelProgram
        '
        Me.LabelProgram.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelProgram.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelProgram.Location = New System.Drawing.Point(690, 37)
        Me.LabelProgram.Name = "LabelProgram"
        Me.LabelProgram.Size = New System.Drawing.Size(80, 20)
        Me.LabelProgram.TabIndex = 59
        Me.LabelProgram.Text = "---"
        Me.LabelProgram.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonProgram
        '
        Me.ButtonProgram.Location = New System.Drawing.Point(609, 36)
        Me.ButtonProgram.Name = "ButtonProgram"
        Me.ButtonProgram.Size = New System.Drawing.Size(75, 23)
        Me.ButtonProgram.TabIndex = 65
        Me.ButtonProgram.Text = "Program"
        Me.ButtonProgram.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TextBoxSoftwareVer)
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GroupBox4.Location = New System.Drawing.Point(465, 36)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(128, 50)
        Me.GroupBox4.TabIndex = 64
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Product Software ver."
        '
        'TextBoxSoftwareVer
        '
        Me.TextBoxSoftwareVer.BackColor = System.Drawing.Color.Gainsboro
        Me.TextBoxSoftwareVer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TextBoxSoftwareVer.Location = New System.Drawing.Point(14, 20)
        Me.TextBoxSoftwareVer.Name = "TextBoxSoftwareVer"
        Me.TextBoxSoftwareVer.Size = New System.Drawing.Size(100, 20)
        Me.TextBoxSoftwareVer.TabIndex = 21
        Me.TextBoxSoftwareVer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TextBoxAVRconnect)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GroupBox3.Location = New System.Drawing.Point(331, 36)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(128, 50)
        Me.GroupBox3.TabIndex = 63
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Product Connected"
        '
        'TextBoxAVRconnect
        '
        Me.TextBoxAVRconnect.BackColor = System.Drawing.Color.Salmon
        Me.TextBoxAVRconnect.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TextBoxAVRconnect.Location = New System.Drawing.Point(14, 20)
        Me.TextBoxAVRconnect.Name = "TextBoxAVRconnect"
        Me.TextBoxAVRconnect.Size = New System.Drawing.Size(100, 20)
        Me.TextBoxAVRconnect.TabIndex = 21
        Me.TextBoxAVRconnect.Text = "not connected"
        Me.TextBoxAVRconnect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBoxFTconnect)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GroupBox2.Location = New System.Drawing.Point(197, 36)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(128, 50)
        Me.GroupBox2.TabIndex = 62
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Programmer"
        '
        'TextBoxFTconnect
        '
        Me.TextBoxFTconnect.BackColor = System.Drawing.Color.Salmon
        Me.TextBoxFTconnect.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TextBoxFTconnect.Location = New System.Drawing.Point(14, 20)
        Me.TextBoxFTconnect.Name = "TextBoxFTconnect"
        Me.TextBoxFTconnect.Size = New System.Drawing.Size(100, 20)
        Me.TextBoxFTconnect.TabIndex = 21
        Me.TextBoxFTconnect.Text = "not connected"
        Me.TextBoxFTconnect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabIgnMap1)
        Me.TabControl1.Controls.Add(Me.TabPVMaps)
        Me.TabControl1.Controls.Add(Me.TabPowerJet)
        Me.TabControl1.Controls.Add(Me.TabMisc)
        Me.TabControl1.Location = New System.Drawing.Point(12, 94)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1240, 792)
        Me.TabControl1.TabIndex = 61
        '
        'TabIgnMap1
        '
        Me.TabIgnMap1.Controls.Add(Me.ChartIgnMap)
        Me.TabIgnMap1.Controls.Add(Me.CheckBox3DChart)
        Me.TabIgnMap1.Controls.Add(Me.CheckBoxMap2Tps1)
        Me.TabIgnMap1.Controls.Add(Me.CheckBoxMap2Tps2)
        Me.TabIgnMap1.Controls.Add(Me.CheckBoxMap2Tps3)
        Me.TabIgnMap1.Controls.Add(Me.CheckBoxMap1Tps1)
        Me.TabIgnMap1.Controls.Add(Me.CheckBoxMap1Tps2)
        Me.TabIgnMap1.Controls.Add(Me.CheckBoxMap1Tps3)
        Me.TabIgnMap1.Controls.Add(Me.GroupBox9)
        Me.TabIgnMap1.Controls.Add(Me.GroupBox5)
        Me.TabIgnMap1.Location = New System.Drawing.Point(4, 22)
        Me.TabIgnMap1.Name = "TabIgnMap1"
        Me.TabIgnMap1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabIgnMap1.Size = New System.Drawing.Size(1232, 766)
        Me.TabIgnMap1.TabIndex = 5
        Me.TabIgnMap1.Text = "Ignition Maps"
        Me.TabIgnMap1.UseVisualStyleBackColor = True
        '
        'ChartIgnMap
        '
        ChartArea1.Name = "ChartArea1"
        Me.ChartIgnMap.ChartAreas.Add(ChartArea1)
        Legend1.Name = "Legend1"
        Me.ChartIgnMap.Legends.Add(Legend1)
        Me.ChartIgnMap.Location = New System.Drawing.Point(6, 482)
        Me.ChartIgnMap.Name = "ChartIgnMap"
        Series1.ChartArea = "ChartArea1"
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Me.ChartIgnMap.Series.Add(Series1)
        Me.ChartIgnMap.Size = New System.Drawing.Size(1017, 278)
        Me.ChartIgnMap.TabIndex = 270
        Me.ChartIgnMap.Text = "Chart1"
        '
        'CheckBox3DChart
        '
        Me.CheckBox3DChart.AutoSize = True
        Me.CheckBox3DChart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox3DChart.Location = New System.Drawing.Point(1047, 585)
        Me.CheckBox3DChart.Margin = New System.Windows.Forms.Padding(0)
        Me.CheckBox3DChart.Name = "CheckBox3DChart"
        Me.CheckBox3DChart.Size = New System.Drawing.Size(68, 17)
        Me.CheckBox3DChart.TabIndex = 269
        Me.CheckBox3DChart.Text = "3D Chart"
        Me.CheckBox3DChart.UseVisualStyleBackColor = True
        '
        'CheckBoxMap2Tps1
        '
        Me.CheckBoxMap2Tps1.AutoSize = True
        Me.CheckBoxMap2Tps1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBoxMap2Tps1.Location = New System.Drawing.Point(1047, 703)
        Me.CheckBoxMap2Tps1.Margin = New System.Windows.Forms.Padding(0)
        Me.CheckBoxMap2Tps1.Name = "CheckBoxMap2Tps1"
        Me.CheckBoxMap2Tps1.Size = New System.Drawing.Size(127, 17)
        Me.CheckBoxMap2Tps1.TabIndex = 268
        Me.CheckBoxMap2Tps1.Text = "Map #2 / TPS 0-33%"
        Me.CheckBoxMap2Tps1.UseVisualStyleBackColor = True
        '
        'CheckBoxMap2Tps2
        '
        Me.CheckBoxMap2Tps2.AutoSize = True
        Me.CheckBoxMap2Tps2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBoxMap2Tps2.Location = New System.Drawing.Point(1047, 686)
        Me.CheckBoxMap2Tps2.Margin = New System.Windows.Forms.Padding(0)
        Me.CheckBoxMap2Tps2.Name = "CheckBoxMap2Tps2"
        Me.CheckBoxMap2Tps2.Size = New System.Drawing.Size(118, 17)
        Me.CheckBoxMap2Tps2.TabIndex = 267
        Me.CheckBoxMap2Tps2.Text = "Map #2 / TPS 66%"
        Me.CheckBoxMap2Tps2.UseVisualStyleBackColor = True
        '
        'CheckBoxMap2Tps3
        '
        Me.CheckBoxMap2Tps3.AutoSize = True
        Me.CheckBoxMap2Tps3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBoxMap2Tps3.Location = New System.Drawing.Point(1047, 669)
        Me.CheckBoxMap2Tps3.Margin = New System.Windows.Forms.Padding(0)
        Me.CheckBoxMap2Tps3.Name = "CheckBoxMap2Tps3"
        Me.CheckBoxMap2Tps3.Size = New System.Drawing.Size(124, 17)
        Me.CheckBoxMap2Tps3.TabIndex = 266
        Me.CheckBoxMap2Tps3.Text = "Map #2 / TPS 100%"
        Me.CheckBoxMap2Tps3.UseVisualStyleBackColor = True
        '
        'CheckBoxMap1Tps1
        '
        Me.CheckBoxMap1Tps1.AutoSize = True
        Me.CheckBoxMap1Tps1.Checked = True
        Me.CheckBoxMap1Tps1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxMap1Tps1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBoxMap1Tps1.Location = New System.Drawing.Point(1047, 652)
        Me.CheckBoxMap1Tps1.Margin = New System.Windows.Forms.Padding(0)
        Me.CheckBoxMap1Tps1.Name = "CheckBoxMap1Tps1"
        Me.CheckBoxMap1Tps1.Size = New System.Drawing.Size(127, 17)
        Me.CheckBoxMap1Tps1.TabIndex = 265
        Me.CheckBoxMap1Tps1.Text = "Map #1 / TPS 0-33%"
        Me.CheckBoxMap1Tps1.UseVisualStyleBackColor = True
        '
        'CheckBoxMap1Tps2
        '
        Me.CheckBoxMap1Tps2.AutoSize = True
        Me.CheckBoxMap1Tps2.Checked = True
        Me.CheckBoxMap1Tps2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxMap1Tps2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBoxMap1Tps2.Location = New System.Drawing.Point(1047, 635)
        Me.CheckBoxMap1Tps2.Margin = New System.Windows.Forms.Padding(0)
        Me.CheckBoxMap1Tps2.Name = "CheckBoxMap1Tps2"
        Me.CheckBoxMap1Tps2.Size = New System.Drawing.Size(118, 17)
        Me.CheckBoxMap1Tps2.TabIndex = 264
        Me.CheckBoxMap1Tps2.Text = "Map #1 / TPS 66%"
        Me.CheckBoxMap1Tps2.UseVisualStyleBackColor = True
        '
        'CheckBoxMap1Tps3
        '
        Me.CheckBoxMap1Tps3.AutoSize = True
        Me.CheckBoxMap1Tps3.Checked = True
        Me.CheckBoxMap1Tps3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxMap1Tps3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBoxMap1Tps3.Location = New System.Drawing.Point(1047, 618)
        Me.CheckBoxMap1Tps3.Margin = New System.Windows.Forms.Padding(0)
        Me.CheckBoxMap1Tps3.Name = "CheckBoxMap1Tps3"
        Me.CheckBoxMap1Tps3.Size = New System.Drawing.Size(124, 17)
        Me.CheckBoxMap1Tps3.TabIndex = 263
        Me.CheckBoxMap1Tps3.Text = "Map #1 / TPS 100%"
        Me.CheckBoxMap1Tps3.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.BackColor = System.Drawing.Color.White
        Me.GroupBox9.Controls.Add(Me.Label1)
        Me.GroupBox9.Controls.Add(Me.PanelCopyUPDownIgn2)
        Me.GroupBox9.Controls.Add(Me.CopyMapIgnMap2To1)
        Me.GroupBox9.Controls.Add(Me.Label202)
        Me.GroupBox9.Controls.Add(Me.ButtonMinusIgn2)
        Me.GroupBox9.Controls.Add(Me.ButtonPlusIgn2)
        Me.GroupBox9.Controls.Add(Me.GroupBoxIgnMap2Tps3)
        Me.GroupBox9.Controls.Add(Me.GroupBoxIgnMap2Tps2)
        Me.GroupBox9.Controls.Add(Me.GroupBoxIgnMap2Tps1)
        Me.GroupBox9.Controls.Add(Me.NrIgnPointsMap2)
        Me.GroupBox9.Controls.Add(Me.Label203)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(6, 244)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(966, 232)
        Me.GroupBox9.TabIndex = 193
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Ignition Map #2"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(782, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 13)
        Me.Label1.TabIndex = 238
        Me.Label1.Text = "Copy to Map #1"
        '
        'PanelCopyUPDownIgn2
        '
        Me.PanelCopyUPDownIgn2.Controls.Add(Me.Button4)
        Me.PanelCopyUPDownIgn2.Controls.Add(Me.Button5)
        Me.PanelCopyUPDownIgn2.Controls.Add(Me.Button6)
        Me.PanelCopyUPDownIgn2.Controls.Add(Me.Button7)
        Me.PanelCopyUPDownIgn2.Location = New System.Drawing.Point(916, 42)
        Me.PanelCopyUPDownIgn2.Name = "PanelCopyUPDownIgn2"
        Me.PanelCopyUPDownIgn2.Size = New System.Drawing.Size(44, 183)
        Me.PanelCopyUPDownIgn2.TabIndex = 235
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(21, 115)
        Me.Button4.Margin = New System.Windows.Forms.Padding(1)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(18, 18)
        Me.Button4.TabIndex = 599
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(21, 53)
        Me.Button5.Margin = New System.Windows.Forms.Padding(1)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(18, 18)
        Me.Button5.TabIndex = 598
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(1, 115)
        Me.Button6.Margin = New System.Windows.Forms.Padding(1)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(18, 18)
        Me.Button6.TabIndex = 597
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(1, 53)
        Me.Button7.Margin = New System.Windows.Forms.Padding(1)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(18, 18)
        Me.Button7.TabIndex = 596
        Me.Button7.UseVisualStyleBackColor = True
        '
        'CopyMapIgnMap2To1
        '
        Me.CopyMapIgnMap2To1.Location = New System.Drawing.Point(757, 17)
        Me.CopyMapIgnMap2To1.Name = "CopyMapIgnMap2To1"
        Me.CopyMapIgnMap2To1.Size = New System.Drawing.Size(20, 20)
        Me.CopyMapIgnMap2To1.TabIndex = 237
        Me.CopyMapIgnMap2To1.UseVisualStyleBackColor = True
        '
        'Label202
        '
        Me.Label202.AutoSize = True
        Me.Label202.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label202.Location = New System.Drawing.Point(242, 19)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(28, 13)
        Me.Label202.TabIndex = 233
        Me.Label202.Text = "deg"
        '
        'ButtonMinusIgn2
        '
        Me.ButtonMinusIgn2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonMinusIgn2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonMinusIgn2.Location = New System.Drawing.Point(216, 17)
        Me.ButtonMinusIgn2.Name = "ButtonMinusIgn2"
        Me.ButtonMinusIgn2.Size = New System.Drawing.Size(20, 20)
        Me.ButtonMinusIgn2.TabIndex = 232
        Me.ButtonMinusIgn2.Text = "-"
        Me.ButtonMinusIgn2.UseVisualStyleBackColor = True
        '
        'ButtonPlusIgn2
        '
        Me.ButtonPlusIgn2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonPlusIgn2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonPlusIgn2.Location = New System.Drawing.Point(190, 17)
        Me.ButtonPlusIgn2.Name = "ButtonPlusIgn2"
        Me.ButtonPlusIgn2.Size = New System.Drawing.Size(20, 20)
        Me.ButtonPlusIgn2.TabIndex = 231
        Me.ButtonPlusIgn2.Text = "+"
        Me.ButtonPlusIgn2.UseVisualStyleBackColor = True
        '
        'GroupBoxIgnMap2Tps3
        '
        Me.GroupBoxIgnMap2Tps3.BackColor = System.Drawing.Color.White
        Me.GroupBoxIgnMap2Tps3.Location = New System.Drawing.Point(6, 42)
        Me.GroupBoxIgnMap2Tps3.Name = "GroupBoxIgnMap2Tps3"
        Me.GroupBoxIgnMap2Tps3.Size = New System.Drawing.Size(903, 59)
        Me.GroupBoxIgnMap2Tps3.TabIndex = 227
        Me.GroupBoxIgnMap2Tps3.TabStop = False
        Me.GroupBoxIgnMap2Tps3.Text = "TPS 100%"
        '
        'GroupBoxIgnMap2Tps2
        '
        Me.GroupBoxIgnMap2Tps2.BackColor = System.Drawing.Color.White
        Me.GroupBoxIgnMap2Tps2.Location = New System.Drawing.Point(6, 104)
        Me.GroupBoxIgnMap2Tps2.Name = "GroupBoxIgnMap2Tps2"
        Me.GroupBoxIgnMap2Tps2.Size = New System.Drawing.Size(903, 59)
        Me.GroupBoxIgnMap2Tps2.TabIndex = 226
        Me.GroupBoxIgnMap2Tps2.TabStop = False
        Me.GroupBoxIgnMap2Tps2.Text = "TPS 66%"
        '
        'GroupBoxIgnMap2Tps1
        '
        Me.GroupBoxIgnMap2Tps1.BackColor = System.Drawing.Color.White
        Me.GroupBoxIgnMap2Tps1.Location = New System.Drawing.Point(6, 166)
        Me.GroupBoxIgnMap2Tps1.Name = "GroupBoxIgnMap2Tps1"
        Me.GroupBoxIgnMap2Tps1.Size = New System.Drawing.Size(903, 59)
        Me.GroupBoxIgnMap2Tps1.TabIndex = 186
        Me.GroupBoxIgnMap2Tps1.TabStop = False
        Me.GroupBoxIgnMap2Tps1.Text = "TPS 0-33%"
        '
        'NrIgnPointsMap2
        '
        Me.NrIgnPointsMap2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NrIgnPointsMap2.Location = New System.Drawing.Point(12, 17)
        Me.NrIgnPointsMap2.Maximum = New Decimal(New Integer() {NrOfIgnControls, 0, 0, 0})
        Me.NrIgnPointsMap2.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.NrIgnPointsMap2.Name = "NrIgnPointsMap2"
        Me.NrIgnPointsMap2.Size = New System.Drawing.Size(55, 20)
        Me.NrIgnPointsMap2.TabIndex = 183
        Me.NrIgnPointsMap2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NrIgnPointsMap2.Value = New Decimal(New Integer() {NrOfIgnControls, 0, 0, 0})
        '
        'Label203
        '
        Me.Label203.AutoSize = True
        Me.Label203.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label203.Location = New System.Drawing.Point(73, 19)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(78, 13)
        Me.Label203.TabIndex = 184
        Me.Label203.Text = "Nr. of Points"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.White
        Me.GroupBox5.Controls.Add(Me.Label384)
        Me.GroupBox5.Controls.Add(Me.CopyMapIgnMap1To2)
        Me.GroupBox5.Controls.Add(Me.PanelCopyUPDownIgn1)
        Me.GroupBox5.Controls.Add(Me.Label201)
        Me.GroupBox5.Controls.Add(Me.ButtonMinusIgn1)
        Me.GroupBox5.Controls.Add(Me.ButtonPlusIgn1)
        Me.GroupBox5.Controls.Add(Me.GroupBoxIgnMap1Tps3)
        Me.GroupBox5.Controls.Add(Me.GroupBoxIgnMap1Tps2)
        Me.GroupBox5.Controls.Add(Me.GroupBoxIgnMap1Tps1)
        Me.GroupBox5.Controls.Add(Me.NrIgnPointsMap1)
        Me.GroupBox5.Controls.Add(Me.Label253)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(966, 232)
        Me.GroupBox5.TabIndex = 191
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Ignition Map #1"
        '
        'Label384
        '
        Me.Label384.AutoSize = True
        Me.Label384.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label384.Location = New System.Drawing.Point(782, 21)
        Me.Label384.Name = "Label384"
        Me.Label384.Size = New System.Drawing.Size(83, 13)
        Me.Label384.TabIndex = 236
        Me.Label384.Text = "Copy to Map #2"
        '
        'CopyMapIgnMap1To2
        '
        Me.CopyMapIgnMap1To2.Location = New System.Drawing.Point(757, 17)
        Me.CopyMapIgnMap1To2.Name = "CopyMapIgnMap1To2"
        Me.CopyMapIgnMap1To2.Size = New System.Drawing.Size(20, 20)
        Me.CopyMapIgnMap1To2.TabIndex = 235
        Me.CopyMapIgnMap1To2.UseVisualStyleBackColor = True
        '
        'PanelCopyUPDownIgn1
        '
        Me.PanelCopyUPDownIgn1.Controls.Add(Me.Button3)
        Me.PanelCopyUPDownIgn1.Controls.Add(Me.Button2)
        Me.PanelCopyUPDownIgn1.Controls.Add(Me.Button1)
        Me.PanelCopyUPDownIgn1.Controls.Add(Me.CopyDownMap1_5to4)
        Me.PanelCopyUPDownIgn1.Location = New System.Drawing.Point(916, 42)
        Me.PanelCopyUPDownIgn1.Name = "PanelCopyUPDownIgn1"
        Me.PanelCopyUPDownIgn1.Size = New System.Drawing.Size(44, 183)
        Me.PanelCopyUPDownIgn1.TabIndex = 234
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(21, 115)
        Me.Button3.Margin = New System.Windows.Forms.Padding(1)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(18, 18)
        Me.Button3.TabIndex = 599
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(21, 53)
        Me.Button2.Margin = New System.Windows.Forms.Padding(1)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(18, 18)
        Me.Button2.TabIndex = 598
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(1, 115)
        Me.Button1.Margin = New System.Windows.Forms.Padding(1)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(18, 18)
        Me.Button1.TabIndex = 597
        Me.Button1.UseVisualStyleBackColor = True
        '
        'CopyDownMap1_5to4
        '
        Me.CopyDownMap1_5to4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CopyDownMap1_5to4.Image = CType(resources.GetObject("CopyDownMap1_5to4.Image"), System.Drawing.Image)
        Me.CopyDownMap1_5to4.Location = New System.Drawing.Point(1, 53)
        Me.CopyDownMap1_5to4.Margin = New System.Windows.Forms.Padding(1)
        Me.CopyDownMap1_5to4.Name = "CopyDownMap1_5to4"
        Me.CopyDownMap1_5to4.Size = New System.Drawing.Size(18, 18)
        Me.CopyDownMap1_5to4.TabIndex = 596
        Me.CopyDownMap1_5to4.UseVisualStyleBackColor = True
        '
        'Label201
        '
        Me.Label201.AutoSize = True
        Me.Label201.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label201.Location = New System.Drawing.Point(242, 19)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(28, 13)
        Me.Label201.TabIndex = 233
        Me.Label201.Text = "deg"
        '
        'ButtonMinusIgn1
        '
        Me.ButtonMinusIgn1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonMinusIgn1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonMinusIgn1.Location = New System.Drawing.Point(216, 17)
        Me.ButtonMinusIgn1.Name = "ButtonMinusIgn1"
        Me.ButtonMinusIgn1.Size = New System.Drawing.Size(20, 20)
        Me.ButtonMinusIgn1.TabIndex = 232
        Me.ButtonMinusIgn1.Text = "-"
        Me.ButtonMinusIgn1.UseVisualStyleBackColor = True
        '
        'ButtonPlusIgn1
        '
        Me.ButtonPlusIgn1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonPlusIgn1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonPlusIgn1.Location = New System.Drawing.Point(190, 17)
        Me.ButtonPlusIgn1.Name = "ButtonPlusIgn1"
        Me.ButtonPlusIgn1.Size = New System.Drawing.Size(20, 20)
        Me.ButtonPlusIgn1.TabIndex = 231
        Me.ButtonPlusIgn1.Text = "+"
        Me.ButtonPlusIgn1.UseVisualStyleBackColor = True
        '
        'GroupBoxIgnMap1Tps3
        '
        Me.GroupBoxIgnMap1Tps3.BackColor = System.Drawing.Color.White
        Me.GroupBoxIgnMap1Tps3.Location = New System.Drawing.Point(6, 42)
        Me.GroupBoxIgnMap1Tps3.Name = "GroupBoxIgnMap1Tps3"
        Me.GroupBoxIgnMap1Tps3.Size = New System.Drawing.Size(903, 59)
        Me.GroupBoxIgnMap1Tps3.TabIndex = 227
        Me.GroupBoxIgnMap1Tps3.TabStop = False
        Me.GroupBoxIgnMap1Tps3.Text = "TPS 100%"
        '
        'GroupBoxIgnMap1Tps2
        '
        Me.GroupBoxIgnMap1Tps2.BackColor = System.Drawing.Color.White
        Me.GroupBoxIgnMap1Tps2.Location = New System.Drawing.Point(6, 104)
        Me.GroupBoxIgnMap1Tps2.Name = "GroupBoxIgnMap1Tps2"
        Me.GroupBoxIgnMap1Tps2.Size = New System.Drawing.Size(903, 59)
        Me.GroupBoxIgnMap1Tps2.TabIndex = 226
        Me.GroupBoxIgnMap1Tps2.TabStop = False
        Me.GroupBoxIgnMap1Tps2.Text = "TPS 66%"
        '
        'GroupBoxIgnMap1Tps1
        '
        Me.GroupBoxIgnMap1Tps1.BackColor = System.Drawing.Color.White
        Me.GroupBoxIgnMap1Tps1.Location = New System.Drawing.Point(6, 166)
        Me.GroupBoxIgnMap1Tps1.Name = "GroupBoxIgnMap1Tps1"
        Me.GroupBoxIgnMap1Tps1.Size = New System.Drawing.Size(903, 59)
        Me.GroupBoxIgnMap1Tps1.TabIndex = 186
        Me.GroupBoxIgnMap1Tps1.TabStop = False
        Me.GroupBoxIgnMap1Tps1.Text = "TPS 0-33%"
        '
        'NrIgnPointsMap1
        '
        Me.NrIgnPointsMap1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NrIgnPointsMap1.Location = New System.Drawing.Point(12, 17)
        Me.NrIgnPointsMap1.Maximum = New Decimal(New Integer() {NrOfIgnControls, 0, 0, 0})
        Me.NrIgnPointsMap1.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.NrIgnPointsMap1.Name = "NrIgnPointsMap1"
        Me.NrIgnPointsMap1.Size = New System.Drawing.Size(55, 20)
        Me.NrIgnPointsMap1.TabIndex = 183
        Me.NrIgnPointsMap1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NrIgnPointsMap1.Value = New Decimal(New Integer() {NrOfIgnControls, 0, 0, 0})
        '
        'Label253
        '
        Me.Label253.AutoSize = True
        Me.Label253.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label253.Location = New System.Drawing.Point(73, 19)
        Me.Label253.Name = "Label253"
        Me.Label253.Size = New System.Drawing.Size(78, 13)
        Me.Label253.TabIndex = 184
        Me.Label253.Text = "Nr. of Points"
        '
        'TabPVMaps
        '
        Me.TabPVMaps.Controls.Add(Me.CheckBoxPvMap2)
        Me.TabPVMaps.Controls.Add(Me.CheckBoxPvMap1)
        Me.TabPVMaps.Controls.Add(Me.ChartPvMap)
        Me.TabPVMaps.Controls.Add(Me.PvMapSw)
        Me.TabPVMaps.Controls.Add(Me.GroupBox29)
        Me.TabPVMaps.Controls.Add(Me.ButtonTestPvOpen)
        Me.TabPVMaps.Controls.Add(Me.ButtonTestPvClose)
        Me.TabPVMaps.Controls.Add(Me.GroupBox32)
        Me.TabPVMaps.Controls.Add(Me.PowerUpTest)
        Me.TabPVMaps.Controls.Add(Me.Label269)
        Me.TabPVMaps.Controls.Add(Me.PvDeviation)
        Me.TabPVMaps.Controls.Add(Me.Label270)
        Me.TabPVMaps.Controls.Add(Me.PvOpenPosition)
        Me.TabPVMaps.Controls.Add(Me.Label271)
        Me.TabPVMaps.Controls.Add(Me.PvClosePosition)
        Me.TabPVMaps.Controls.Add(Me.Label272)
        Me.TabPVMaps.Controls.Add(Me.PvMap)
        Me.TabPVMaps.Location = New System.Drawing.Point(4, 22)
        Me.TabPVMaps.Name = "TabPVMaps"
        Me.TabPVMaps.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPVMaps.Size = New System.Drawing.Size(1232, 766)
        Me.TabPVMaps.TabIndex = 7
        Me.TabPVMaps.Text = "PV Maps"
        Me.TabPVMaps.UseVisualStyleBackColor = True
        '
        'CheckBoxPvMap2
        '
        Me.CheckBoxPvMap2.AutoSize = True
        Me.CheckBoxPvMap2.Checked = True
        Me.CheckBoxPvMap2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxPvMap2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBoxPvMap2.Location = New System.Drawing.Point(694, 399)
        Me.CheckBoxPvMap2.Margin = New System.Windows.Forms.Padding(0)
        Me.CheckBoxPvMap2.Name = "CheckBoxPvMap2"
        Me.CheckBoxPvMap2.Size = New System.Drawing.Size(80, 17)
        Me.CheckBoxPvMap2.TabIndex = 280
        Me.CheckBoxPvMap2.Text = "PV Map #2"
        Me.CheckBoxPvMap2.UseVisualStyleBackColor = True
        '
        'CheckBoxPvMap1
        '
        Me.CheckBoxPvMap1.AutoSize = True
        Me.CheckBoxPvMap1.Checked = True
        Me.CheckBoxPvMap1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxPvMap1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBoxPvMap1.Location = New System.Drawing.Point(694, 382)
        Me.CheckBoxPvMap1.Margin = New System.Windows.Forms.Padding(0)
        Me.CheckBoxPvMap1.Name = "CheckBoxPvMap1"
        Me.CheckBoxPvMap1.Size = New System.Drawing.Size(80, 17)
        Me.CheckBoxPvMap1.TabIndex = 279
        Me.CheckBoxPvMap1.Text = "PV Map #1"
        Me.CheckBoxPvMap1.UseVisualStyleBackColor = True
        '
        'ChartPvMap
        '
        ChartArea4.Name = "ChartArea1"
        Me.ChartPvMap.ChartAreas.Add(ChartArea4)
        Legend4.Name = "Legend1"
        Me.ChartPvMap.Legends.Add(Legend4)
        Me.ChartPvMap.Location = New System.Drawing.Point(3, 322)
        Me.ChartPvMap.Name = "ChartPvMap"
        Series4.ChartArea = "ChartArea1"
        Series4.Legend = "Legend1"
        Series4.Name = "Series1"
        Me.ChartPvMap.Series.Add(Series4)
        Me.ChartPvMap.Size = New System.Drawing.Size(790, 300)
        Me.ChartPvMap.TabIndex = 278
        Me.ChartPvMap.Text = "Chart1"
        '
        'PvMapSw
        '
        Me.PvMapSw.AutoSize = True
        Me.PvMapSw.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PvMapSw.Location = New System.Drawing.Point(540, 47)
        Me.PvMapSw.Name = "PvMapSw"
        Me.PvMapSw.Size = New System.Drawing.Size(112, 17)
        Me.PvMapSw.TabIndex = 243
        Me.PvMapSw.Text = "PV Map Switch"
        Me.PvMapSw.UseVisualStyleBackColor = True
        '
        'GroupBox29
        '
        Me.GroupBox29.BackColor = System.Drawing.Color.White
        Me.GroupBox29.Controls.Add(Me.Label3)
        Me.GroupBox29.Controls.Add(Me.CopyMapPVMap2To1)
        Me.GroupBox29.Controls.Add(Me.GroupBoxPvMap2)
        Me.GroupBox29.Controls.Add(Me.Label257)
        Me.GroupBox29.Controls.Add(Me.PvMap2Points)
        Me.GroupBox29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox29.Location = New System.Drawing.Point(6, 164)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(518, 123)
        Me.GroupBox29.TabIndex = 241
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "PV Map #2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(404, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 13)
        Me.Label3.TabIndex = 240
        Me.Label3.Text = "Copy to Map #1"
        '
        'CopyMapPVMap2To1
        '
        Me.CopyMapPVMap2To1.Location = New System.Drawing.Point(379, 17)
        Me.CopyMapPVMap2To1.Name = "CopyMapPVMap2To1"
        Me.CopyMapPVMap2To1.Size = New System.Drawing.Size(20, 20)
        Me.CopyMapPVMap2To1.TabIndex = 239
        Me.CopyMapPVMap2To1.UseVisualStyleBackColor = True
        '
        'GroupBoxPvMap2
        '
        Me.GroupBoxPvMap2.BackColor = System.Drawing.Color.White
        Me.GroupBoxPvMap2.Location = New System.Drawing.Point(6, 42)
        Me.GroupBoxPvMap2.Name = "GroupBoxPvMap2"
        Me.GroupBoxPvMap2.Size = New System.Drawing.Size(506, 75)
        Me.GroupBoxPvMap2.TabIndex = 50
        Me.GroupBoxPvMap2.TabStop = False
        '
        'Label257
        '
        Me.Label257.AutoSize = True
        Me.Label257.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label257.Location = New System.Drawing.Point(73, 19)
        Me.Label257.Name = "Label257"
        Me.Label257.Size = New System.Drawing.Size(78, 13)
        Me.Label257.TabIndex = 73
        Me.Label257.Text = "Nr. of Points"
        '
        'PvMap2Points
        '
        Me.PvMap2Points.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PvMap2Points.Location = New System.Drawing.Point(12, 17)
        Me.PvMap2Points.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.PvMap2Points.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.PvMap2Points.Name = "PvMap2Points"
        Me.PvMap2Points.Size = New System.Drawing.Size(55, 20)
        Me.PvMap2Points.TabIndex = 72
        Me.PvMap2Points.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.PvMap2Points.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'ButtonTestPvOpen
        '
        Me.ButtonTestPvOpen.Location = New System.Drawing.Point(694, 164)
        Me.ButtonTestPvOpen.Name = "ButtonTestPvOpen"
        Me.ButtonTestPvOpen.Size = New System.Drawing.Size(65, 20)
        Me.ButtonTestPvOpen.TabIndex = 240
        Me.ButtonTestPvOpen.Text = "Test Open"
        Me.ButtonTestPvOpen.UseVisualStyleBackColor = True
        '
        'ButtonTestPvClose
        '
        Me.ButtonTestPvClose.Location = New System.Drawing.Point(694, 138)
        Me.ButtonTestPvClose.Name = "ButtonTestPvClose"
        Me.ButtonTestPvClose.Size = New System.Drawing.Size(65, 20)
        Me.ButtonTestPvClose.TabIndex = 239
        Me.ButtonTestPvClose.Text = "Test Close"
        Me.ButtonTestPvClose.UseVisualStyleBackColor = True
        '
        'GroupBox32
        '
        Me.GroupBox32.BackColor = System.Drawing.Color.White
        Me.GroupBox32.Controls.Add(Me.Label2)
        Me.GroupBox32.Controls.Add(Me.CopyMapPVMap1To2)
        Me.GroupBox32.Controls.Add(Me.GroupBoxPvMap1)
        Me.GroupBox32.Controls.Add(Me.Label268)
        Me.GroupBox32.Controls.Add(Me.PvMap1Points)
        Me.GroupBox32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox32.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(518, 123)
        Me.GroupBox32.TabIndex = 236
        Me.GroupBox32.TabStop = False
        Me.GroupBox32.Text = "PV Map #1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(404, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 13)
        Me.Label2.TabIndex = 238
        Me.Label2.Text = "Copy to Map #2"
        '
        'CopyMapPVMap1To2
        '
        Me.CopyMapPVMap1To2.Location = New System.Drawing.Point(379, 17)
        Me.CopyMapPVMap1To2.Name = "CopyMapPVMap1To2"
        Me.CopyMapPVMap1To2.Size = New System.Drawing.Size(20, 20)
        Me.CopyMapPVMap1To2.TabIndex = 237
        Me.CopyMapPVMap1To2.UseVisualStyleBackColor = True
        '
        'GroupBoxPvMap1
        '
        Me.GroupBoxPvMap1.BackColor = System.Drawing.Color.White
        Me.GroupBoxPvMap1.Location = New System.Drawing.Point(6, 42)
        Me.GroupBoxPvMap1.Name = "GroupBoxPvMap1"
        Me.GroupBoxPvMap1.Size = New System.Drawing.Size(506, 75)
        Me.GroupBoxPvMap1.TabIndex = 50
        Me.GroupBoxPvMap1.TabStop = False
        '
        'Label268
        '
        Me.Label268.AutoSize = True
        Me.Label268.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label268.Location = New System.Drawing.Point(73, 19)
        Me.Label268.Name = "Label268"
        Me.Label268.Size = New System.Drawing.Size(78, 13)
        Me.Label268.TabIndex = 73
        Me.Label268.Text = "Nr. of Points"
        '
        'PvMap1Points
        '
        Me.PvMap1Points.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PvMap1Points.Location = New System.Drawing.Point(12, 17)
        Me.PvMap1Points.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.PvMap1Points.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.PvMap1Points.Name = "PvMap1Points"
        Me.PvMap1Points.Size = New System.Drawing.Size(55, 20)
        Me.PvMap1Points.TabIndex = 72
        Me.PvMap1Points.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.PvMap1Points.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'PowerUpTest
        '
        Me.PowerUpTest.AutoSize = True
        Me.PowerUpTest.Checked = True
        Me.PowerUpTest.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PowerUpTest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PowerUpTest.Location = New System.Drawing.Point(540, 24)
        Me.PowerUpTest.Name = "PowerUpTest"
        Me.PowerUpTest.Size = New System.Drawing.Size(108, 17)
        Me.PowerUpTest.TabIndex = 235
        Me.PowerUpTest.Text = "Power-up Test"
        Me.PowerUpTest.UseVisualStyleBackColor = True
        '
        'Label269
        '
        Me.Label269.AutoSize = True
        Me.Label269.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label269.Location = New System.Drawing.Point(601, 192)
        Me.Label269.Name = "Label269"
        Me.Label269.Size = New System.Drawing.Size(76, 13)
        Me.Label269.TabIndex = 234
        Me.Label269.Text = "Deviation +-"
        '
        'PvDeviation
        '
        Me.PvDeviation.Location = New System.Drawing.Point(540, 190)
        Me.PvDeviation.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.PvDeviation.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.PvDeviation.Name = "PvDeviation"
        Me.PvDeviation.Size = New System.Drawing.Size(55, 20)
        Me.PvDeviation.TabIndex = 233
        Me.PvDeviation.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.PvDeviation.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label270
        '
        Me.Label270.AutoSize = True
        Me.Label270.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label270.Location = New System.Drawing.Point(601, 166)
        Me.Label270.Name = "Label270"
        Me.Label270.Size = New System.Drawing.Size(86, 13)
        Me.Label270.TabIndex = 232
        Me.Label270.Text = "Open Position"
        '
        'PvOpenPosition
        '
        Me.PvOpenPosition.Location = New System.Drawing.Point(540, 164)
        Me.PvOpenPosition.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.PvOpenPosition.Name = "PvOpenPosition"
        Me.PvOpenPosition.Size = New System.Drawing.Size(55, 20)
        Me.PvOpenPosition.TabIndex = 231
        Me.PvOpenPosition.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.PvOpenPosition.Value = New Decimal(New Integer() {670, 0, 0, 0})
        '
        'Label271
        '
        Me.Label271.AutoSize = True
        Me.Label271.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label271.Location = New System.Drawing.Point(601, 140)
        Me.Label271.Name = "Label271"
        Me.Label271.Size = New System.Drawing.Size(87, 13)
        Me.Label271.TabIndex = 230
        Me.Label271.Text = "Close Position"
        '
        'PvClosePosition
        '
        Me.PvClosePosition.Location = New System.Drawing.Point(540, 138)
        Me.PvClosePosition.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.PvClosePosition.Name = "PvClosePosition"
        Me.PvClosePosition.Size = New System.Drawing.Size(55, 20)
        Me.PvClosePosition.TabIndex = 229
        Me.PvClosePosition.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.PvClosePosition.Value = New Decimal(New Integer() {390, 0, 0, 0})
        '
        'Label272
        '
        Me.Label272.AutoSize = True
        Me.Label272.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label272.Location = New System.Drawing.Point(601, 72)
        Me.Label272.Name = "Label272"
        Me.Label272.Size = New System.Drawing.Size(91, 13)
        Me.Label272.TabIndex = 228
        Me.Label272.Text = "Select PV Map"
        '
        'PvMap
        '
        Me.PvMap.Location = New System.Drawing.Point(540, 70)
        Me.PvMap.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.PvMap.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.PvMap.Name = "PvMap"
        Me.PvMap.Size = New System.Drawing.Size(55, 20)
        Me.PvMap.TabIndex = 227
        Me.PvMap.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.PvMap.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'TabPowerJet
        '
        Me.TabPowerJet.Controls.Add(Me.PJInvertPolarity)
        Me.TabPowerJet.Controls.Add(Me.ChartPj2Map)
        Me.TabPowerJet.Controls.Add(Me.GroupBoxPJ2)
        Me.TabPowerJet.Controls.Add(Me.ChartPj1Map)
        Me.TabPowerJet.Controls.Add(Me.GroupBoxPJ1)
        Me.TabPowerJet.Location = New System.Drawing.Point(4, 22)
        Me.TabPowerJet.Name = "TabPowerJet"
        Me.TabPowerJet.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPowerJet.Size = New System.Drawing.Size(1232, 766)
        Me.TabPowerJet.TabIndex = 8
        Me.TabPowerJet.Text = "Power Jet"
        Me.TabPowerJet.UseVisualStyleBackColor = True
        '
        'PJInvertPolarity
        '
        Me.PJInvertPolarity.AutoSize = True
        Me.PJInvertPolarity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PJInvertPolarity.Location = New System.Drawing.Point(26, 32)
        Me.PJInvertPolarity.Name = "PJInvertPolarity"
        Me.PJInvertPolarity.Size = New System.Drawing.Size(186, 17)
        Me.PJInvertPolarity.TabIndex = 285
        Me.PJInvertPolarity.Text = "Invert Polarity of Power Jets"
        Me.PJInvertPolarity.UseVisualStyleBackColor = True
        '
        'ChartPj2Map
        '
        ChartArea5.Name = "ChartArea1"
        Me.ChartPj2Map.ChartAreas.Add(ChartArea5)
        Legend5.Name = "Legend1"
        Me.ChartPj2Map.Legends.Add(Legend5)
        Me.ChartPj2Map.Location = New System.Drawing.Point(583, 398)
        Me.ChartPj2Map.Name = "ChartPj2Map"
        Series5.ChartArea = "ChartArea1"
        Series5.Legend = "Legend1"
        Series5.Name = "Series1"
        Me.ChartPj2Map.Series.Add(Series5)
        Me.ChartPj2Map.Size = New System.Drawing.Size(643, 336)
        Me.ChartPj2Map.TabIndex = 284
        Me.ChartPj2Map.Text = "Chart1"
        '
        'GroupBoxPJ2
        '
        Me.GroupBoxPJ2.BackColor = System.Drawing.Color.White
        Me.GroupBoxPJ2.Controls.Add(Me.Label5)
        Me.GroupBoxPJ2.Controls.Add(Me.CopyMapPJMap2To1)
        Me.GroupBoxPJ2.Controls.Add(Me.PanelCopyUpDownPj2)
        Me.GroupBoxPJ2.Controls.Add(Me.GroupBoxPj2Tps3)
        Me.GroupBoxPJ2.Controls.Add(Me.GroupBoxPj2Tps2)
        Me.GroupBoxPJ2.Controls.Add(Me.GroupBoxPj2Tps1)
        Me.GroupBoxPJ2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBoxPJ2.Location = New System.Drawing.Point(6, 410)
        Me.GroupBoxPJ2.Name = "GroupBoxPJ2"
        Me.GroupBoxPJ2.Size = New System.Drawing.Size(571, 288)
        Me.GroupBoxPJ2.TabIndex = 283
        Me.GroupBoxPJ2.TabStop = False
        Me.GroupBoxPJ2.Text = "Power Jet 2"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(406, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 13)
        Me.Label5.TabIndex = 288
        Me.Label5.Text = "Copy to Map #1"
        '
        'CopyMapPJMap2To1
        '
        Me.CopyMapPJMap2To1.Location = New System.Drawing.Point(381, 19)
        Me.CopyMapPJMap2To1.Name = "CopyMapPJMap2To1"
        Me.CopyMapPJMap2To1.Size = New System.Drawing.Size(20, 20)
        Me.CopyMapPJMap2To1.TabIndex = 287
        Me.CopyMapPJMap2To1.UseVisualStyleBackColor = True
        '
        'PanelCopyUpDownPj2
        '
        Me.PanelCopyUpDownPj2.Controls.Add(Me.Button15)
        Me.PanelCopyUpDownPj2.Controls.Add(Me.Button16)
        Me.PanelCopyUpDownPj2.Controls.Add(Me.Button17)
        Me.PanelCopyUpDownPj2.Controls.Add(Me.Button18)
        Me.PanelCopyUpDownPj2.Location = New System.Drawing.Point(518, 45)
        Me.PanelCopyUpDownPj2.Name = "PanelCopyUpDownPj2"
        Me.PanelCopyUpDownPj2.Size = New System.Drawing.Size(44, 237)
        Me.PanelCopyUpDownPj2.TabIndex = 236
        '
        'Button15
        '
        Me.Button15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button15.Image = CType(resources.GetObject("Button15.Image"), System.Drawing.Image)
        Me.Button15.Location = New System.Drawing.Point(21, 152)
        Me.Button15.Margin = New System.Windows.Forms.Padding(1)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(18, 18)
        Me.Button15.TabIndex = 599
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button16.Image = CType(resources.GetObject("Button16.Image"), System.Drawing.Image)
        Me.Button16.Location = New System.Drawing.Point(21, 72)
        Me.Button16.Margin = New System.Windows.Forms.Padding(1)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(18, 18)
        Me.Button16.TabIndex = 598
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button17.Image = CType(resources.GetObject("Button17.Image"), System.Drawing.Image)
        Me.Button17.Location = New System.Drawing.Point(1, 152)
        Me.Button17.Margin = New System.Windows.Forms.Padding(1)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(18, 18)
        Me.Button17.TabIndex = 597
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button18.Image = CType(resources.GetObject("Button18.Image"), System.Drawing.Image)
        Me.Button18.Location = New System.Drawing.Point(1, 72)
        Me.Button18.Margin = New System.Windows.Forms.Padding(1)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(18, 18)
        Me.Button18.TabIndex = 596
        Me.Button18.UseVisualStyleBackColor = True
        '
        'GroupBoxPj2Tps3
        '
        Me.GroupBoxPj2Tps3.BackColor = System.Drawing.Color.White
        Me.GroupBoxPj2Tps3.Location = New System.Drawing.Point(6, 45)
        Me.GroupBoxPj2Tps3.Name = "GroupBoxPj2Tps3"
        Me.GroupBoxPj2Tps3.Size = New System.Drawing.Size(506, 75)
        Me.GroupBoxPj2Tps3.TabIndex = 52
        Me.GroupBoxPj2Tps3.TabStop = False
        Me.GroupBoxPj2Tps3.Text = "TPS 67-100%"
        '
        'GroupBoxPj2Tps2
        '
        Me.GroupBoxPj2Tps2.BackColor = System.Drawing.Color.White
        Me.GroupBoxPj2Tps2.Location = New System.Drawing.Point(6, 126)
        Me.GroupBoxPj2Tps2.Name = "GroupBoxPj2Tps2"
        Me.GroupBoxPj2Tps2.Size = New System.Drawing.Size(506, 75)
        Me.GroupBoxPj2Tps2.TabIndex = 51
        Me.GroupBoxPj2Tps2.TabStop = False
        Me.GroupBoxPj2Tps2.Text = "TPS 34-66%"
        '
        'GroupBoxPj2Tps1
        '
        Me.GroupBoxPj2Tps1.BackColor = System.Drawing.Color.White
        Me.GroupBoxPj2Tps1.Location = New System.Drawing.Point(6, 207)
        Me.GroupBoxPj2Tps1.Name = "GroupBoxPj2Tps1"
        Me.GroupBoxPj2Tps1.Size = New System.Drawing.Size(506, 75)
        Me.GroupBoxPj2Tps1.TabIndex = 50
        Me.GroupBoxPj2Tps1.TabStop = False
        Me.GroupBoxPj2Tps1.Text = "TPS 0-33%"
        '
        'ChartPj1Map
        '
        ChartArea2.Name = "ChartArea1"
        Me.ChartPj1Map.ChartAreas.Add(ChartArea2)
        Legend2.Name = "Legend1"
        Me.ChartPj1Map.Legends.Add(Legend2)
        Me.ChartPj1Map.Location = New System.Drawing.Point(583, 69)
        Me.ChartPj1Map.Name = "ChartPj1Map"
        Series2.ChartArea = "ChartArea1"
        Series2.Legend = "Legend1"
        Series2.Name = "Series1"
        Me.ChartPj1Map.Series.Add(Series2)
        Me.ChartPj1Map.Size = New System.Drawing.Size(643, 336)
        Me.ChartPj1Map.TabIndex = 279
        Me.ChartPj1Map.Text = "Chart1"
        '
        'GroupBoxPJ1
        '
        Me.GroupBoxPJ1.BackColor = System.Drawing.Color.White
        Me.GroupBoxPJ1.Controls.Add(Me.Label4)
        Me.GroupBoxPJ1.Controls.Add(Me.CopyMapPJMap1To2)
        Me.GroupBoxPJ1.Controls.Add(Me.PanelCopyUpDownPj1)
        Me.GroupBoxPJ1.Controls.Add(Me.GroupBoxPj1Tps3)
        Me.GroupBoxPJ1.Controls.Add(Me.GroupBoxPj1Tps2)
        Me.GroupBoxPJ1.Controls.Add(Me.GroupBoxPj1Tps1)
        Me.GroupBoxPJ1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBoxPJ1.Location = New System.Drawing.Point(6, 81)
        Me.GroupBoxPJ1.Name = "GroupBoxPJ1"
        Me.GroupBoxPJ1.Size = New System.Drawing.Size(571, 288)
        Me.GroupBoxPJ1.TabIndex = 244
        Me.GroupBoxPJ1.TabStop = False
        Me.GroupBoxPJ1.Text = "Power Jet 1"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(406, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 13)
        Me.Label4.TabIndex = 287
        Me.Label4.Text = "Copy to Map #2"
        '
        'CopyMapPJMap1To2
        '
        Me.CopyMapPJMap1To2.Location = New System.Drawing.Point(381, 19)
        Me.CopyMapPJMap1To2.Name = "CopyMapPJMap1To2"
        Me.CopyMapPJMap1To2.Size = New System.Drawing.Size(20, 20)
        Me.CopyMapPJMap1To2.TabIndex = 286
        Me.CopyMapPJMap1To2.UseVisualStyleBackColor = True
        '
        'PanelCopyUpDownPj1
        '
        Me.PanelCopyUpDownPj1.Controls.Add(Me.Button11)
        Me.PanelCopyUpDownPj1.Controls.Add(Me.Button12)
        Me.PanelCopyUpDownPj1.Controls.Add(Me.Button13)
        Me.PanelCopyUpDownPj1.Controls.Add(Me.Button14)
        Me.PanelCopyUpDownPj1.Location = New System.Drawing.Point(518, 45)
        Me.PanelCopyUpDownPj1.Name = "PanelCopyUpDownPj1"
        Me.PanelCopyUpDownPj1.Size = New System.Drawing.Size(44, 237)
        Me.PanelCopyUpDownPj1.TabIndex = 235
        '
        'Button11
        '
        Me.Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Image)
        Me.Button11.Location = New System.Drawing.Point(21, 152)
        Me.Button11.Margin = New System.Windows.Forms.Padding(1)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(18, 18)
        Me.Button11.TabIndex = 599
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button12.Image = CType(resources.GetObject("Button12.Image"), System.Drawing.Image)
        Me.Button12.Location = New System.Drawing.Point(21, 72)
        Me.Button12.Margin = New System.Windows.Forms.Padding(1)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(18, 18)
        Me.Button12.TabIndex = 598
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button13.Image = CType(resources.GetObject("Button13.Image"), System.Drawing.Image)
        Me.Button13.Location = New System.Drawing.Point(1, 152)
        Me.Button13.Margin = New System.Windows.Forms.Padding(1)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(18, 18)
        Me.Button13.TabIndex = 597
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button14.Image = CType(resources.GetObject("Button14.Image"), System.Drawing.Image)
        Me.Button14.Location = New System.Drawing.Point(1, 72)
        Me.Button14.Margin = New System.Windows.Forms.Padding(1)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(18, 18)
        Me.Button14.TabIndex = 596
        Me.Button14.UseVisualStyleBackColor = True
        '
        'GroupBoxPj1Tps3
        '
        Me.GroupBoxPj1Tps3.BackColor = System.Drawing.Color.White
        Me.GroupBoxPj1Tps3.Location = New System.Drawing.Point(6, 45)
        Me.GroupBoxPj1Tps3.Name = "GroupBoxPj1Tps3"
        Me.GroupBoxPj1Tps3.Size = New System.Drawing.Size(506, 75)
        Me.GroupBoxPj1Tps3.TabIndex = 52
        Me.GroupBoxPj1Tps3.TabStop = False
        Me.GroupBoxPj1Tps3.Text = "TPS 67-100%"
        '
        'GroupBoxPj1Tps2
        '
        Me.GroupBoxPj1Tps2.BackColor = System.Drawing.Color.White
        Me.GroupBoxPj1Tps2.Location = New System.Drawing.Point(6, 126)
        Me.GroupBoxPj1Tps2.Name = "GroupBoxPj1Tps2"
        Me.GroupBoxPj1Tps2.Size = New System.Drawing.Size(506, 75)
        Me.GroupBoxPj1Tps2.TabIndex = 51
        Me.GroupBoxPj1Tps2.TabStop = False
        Me.GroupBoxPj1Tps2.Text = "TPS 34-66%"
        '
        'GroupBoxPj1Tps1
        '
        Me.GroupBoxPj1Tps1.BackColor = System.Drawing.Color.White
        Me.GroupBoxPj1Tps1.Location = New System.Drawing.Point(6, 207)
        Me.GroupBoxPj1Tps1.Name = "GroupBoxPj1Tps1"
        Me.GroupBoxPj1Tps1.Size = New System.Drawing.Size(506, 75)
        Me.GroupBoxPj1Tps1.TabIndex = 50
        Me.GroupBoxPj1Tps1.TabStop = False
        Me.GroupBoxPj1Tps1.Text = "TPS 0-33%"
        '
        'TabMisc
        '
        Me.TabMisc.Controls.Add(Me.GroupBox6)
        Me.TabMisc.Controls.Add(Me.GroupBoxSparkEnergy)
        Me.TabMisc.Controls.Add(Me.Label84)
        Me.TabMisc.Controls.Add(Me.DelayComp)
        Me.TabMisc.Controls.Add(Me.Label89)
        Me.TabMisc.Controls.Add(Me.Advance)
        Me.TabMisc.Controls.Add(Me.Label82)
        Me.TabMisc.Controls.Add(Me.StaticAngle)
        Me.TabMisc.Controls.Add(Me.IgnMapSw)
        Me.TabMisc.Controls.Add(Me.Label86)
        Me.TabMisc.Controls.Add(Me.IgnMap)
        Me.TabMisc.Controls.Add(Me.TctMode)
        Me.TabMisc.Controls.Add(Me.Label85)
        Me.TabMisc.Controls.Add(Me.PulsesPerRev)
        Me.TabMisc.Controls.Add(Me.Label83)
        Me.TabMisc.Controls.Add(Me.RevLimit)
        Me.TabMisc.Controls.Add(Me.Label87)
        Me.TabMisc.Controls.Add(Me.ShiftLight)
        Me.TabMisc.Controls.Add(Me.GroupBox30)
        Me.TabMisc.Controls.Add(Me.GroupBox17)
        Me.TabMisc.Location = New System.Drawing.Point(4, 22)
        Me.TabMisc.Name = "TabMisc"
        Me.TabMisc.Padding = New System.Windows.Forms.Padding(3)
        Me.TabMisc.Size = New System.Drawing.Size(1232, 766)
        Me.TabMisc.TabIndex = 3
        Me.TabMisc.Text = "Misc"
        Me.TabMisc.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.White
        Me.GroupBox6.Controls.Add(Me.LowLevelStop)
        Me.GroupBox6.Controls.Add(Me.HighLevelStop)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(428, 250)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(512, 85)
        Me.GroupBox6.TabIndex = 273
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Stop Switch Mode"
        '
        'LowLevelStop
        '
        Me.LowLevelStop.AutoSize = True
        Me.LowLevelStop.Checked = True
        Me.LowLevelStop.CheckState = System.Windows.Forms.CheckState.Checked
        Me.LowLevelStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LowLevelStop.Location = New System.Drawing.Point(9, 26)
        Me.LowLevelStop.Name = "LowLevelStop"
        Me.LowLevelStop.Size = New System.Drawing.Size(114, 17)
        Me.LowLevelStop.TabIndex = 240
        Me.LowLevelStop.Text = "Low Level Stop"
        Me.LowLevelStop.UseVisualStyleBackColor = True
        '
        'HighLevelStop
        '
        Me.HighLevelStop.AutoSize = True
        Me.HighLevelStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.HighLevelStop.Location = New System.Drawing.Point(9, 49)
        Me.HighLevelStop.Name = "HighLevelStop"
        Me.HighLevelStop.Size = New System.Drawing.Size(117, 17)
        Me.HighLevelStop.TabIndex = 241
        Me.HighLevelStop.Text = "High Level Stop"
        Me.HighLevelStop.UseVisualStyleBackColor = True
        '
        'GroupBoxSparkEnergy
        '
        Me.GroupBoxSparkEnergy.BackColor = System.Drawing.Color.White
        Me.GroupBoxSparkEnergy.Controls.Add(Me.ChartSparkEnergy)
        Me.GroupBoxSparkEnergy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBoxSparkEnergy.Location = New System.Drawing.Point(6, 341)
        Me.GroupBoxSparkEnergy.Name = "GroupBoxSparkEnergy"
        Me.GroupBoxSparkEnergy.Size = New System.Drawing.Size(934, 419)
        Me.GroupBoxSparkEnergy.TabIndex = 272
        Me.GroupBoxSparkEnergy.TabStop = False
        Me.GroupBoxSparkEnergy.Text = "Spark Energy"
        '
        'ChartSparkEnergy
        '
        ChartArea3.Name = "ChartArea1"
        Me.ChartSparkEnergy.ChartAreas.Add(ChartArea3)
        Legend3.Name = "Legend1"
        Me.ChartSparkEnergy.Legends.Add(Legend3)
        Me.ChartSparkEnergy.Location = New System.Drawing.Point(6, 105)
        Me.ChartSparkEnergy.Name = "ChartSparkEnergy"
        Series3.ChartArea = "ChartArea1"
        Series3.Legend = "Legend1"
        Series3.Name = "Series1"
        Me.ChartSparkEnergy.Series.Add(Series3)
        Me.ChartSparkEnergy.Size = New System.Drawing.Size(922, 308)
        Me.ChartSparkEnergy.TabIndex = 285
        Me.ChartSparkEnergy.Text = "Chart2"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label84.Location = New System.Drawing.Point(71, 147)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(147, 13)
        Me.Label84.TabIndex = 271
        Me.Label84.Text = "Delay Compensation [us]"
        '
        'DelayComp
        '
        Me.DelayComp.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.DelayComp.Location = New System.Drawing.Point(10, 145)
        Me.DelayComp.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.DelayComp.Name = "DelayComp"
        Me.DelayComp.Size = New System.Drawing.Size(55, 20)
        Me.DelayComp.TabIndex = 270
        Me.DelayComp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.DelayComp.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label89.Location = New System.Drawing.Point(71, 121)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(74, 13)
        Me.Label89.TabIndex = 265
        Me.Label89.Text = "Advance [°]"
        '
        'Advance
        '
        Me.Advance.DecimalPlaces = 1
        Me.Advance.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Advance.Location = New System.Drawing.Point(10, 119)
        Me.Advance.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Advance.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.Advance.Name = "Advance"
        Me.Advance.Size = New System.Drawing.Size(55, 20)
        Me.Advance.TabIndex = 264
        Me.Advance.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label82.Location = New System.Drawing.Point(71, 95)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(93, 13)
        Me.Label82.TabIndex = 262
        Me.Label82.Text = "Static Angle [°]"
        '
        'StaticAngle
        '
        Me.StaticAngle.DecimalPlaces = 1
        Me.StaticAngle.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.StaticAngle.Location = New System.Drawing.Point(10, 93)
        Me.StaticAngle.Maximum = New Decimal(New Integer() {85, 0, 0, 0})
        Me.StaticAngle.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.StaticAngle.Name = "StaticAngle"
        Me.StaticAngle.Size = New System.Drawing.Size(55, 20)
        Me.StaticAngle.TabIndex = 263
        Me.StaticAngle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.StaticAngle.Value = New Decimal(New Integer() {43, 0, 0, 0})
        '
        'IgnMapSw
        '
        Me.IgnMapSw.AutoSize = True
        Me.IgnMapSw.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.IgnMapSw.Location = New System.Drawing.Point(10, 18)
        Me.IgnMapSw.Name = "IgnMapSw"
        Me.IgnMapSw.Size = New System.Drawing.Size(118, 17)
        Me.IgnMapSw.TabIndex = 258
        Me.IgnMapSw.Text = "Ign. Map Switch"
        Me.IgnMapSw.UseVisualStyleBackColor = True
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label86.Location = New System.Drawing.Point(71, 43)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(117, 13)
        Me.Label86.TabIndex = 257
        Me.Label86.Text = "Select Ignition Map"
        '
        'IgnMap
        '
        Me.IgnMap.Location = New System.Drawing.Point(10, 41)
        Me.IgnMap.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.IgnMap.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.IgnMap.Name = "IgnMap"
        Me.IgnMap.Size = New System.Drawing.Size(55, 20)
        Me.IgnMap.TabIndex = 256
        Me.IgnMap.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.IgnMap.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'TctMode
        '
        Me.TctMode.AutoSize = True
        Me.TctMode.Checked = True
        Me.TctMode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TctMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TctMode.Location = New System.Drawing.Point(10, 223)
        Me.TctMode.Name = "TctMode"
        Me.TctMode.Size = New System.Drawing.Size(84, 17)
        Me.TctMode.TabIndex = 238
        Me.TctMode.Text = "TCT mode"
        Me.TctMode.UseVisualStyleBackColor = True
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label85.Location = New System.Drawing.Point(71, 69)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(93, 13)
        Me.Label85.TabIndex = 233
        Me.Label85.Text = "Pulses per Rev"
        '
        'PulsesPerRev
        '
        Me.PulsesPerRev.Location = New System.Drawing.Point(10, 67)
        Me.PulsesPerRev.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.PulsesPerRev.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.PulsesPerRev.Name = "PulsesPerRev"
        Me.PulsesPerRev.Size = New System.Drawing.Size(55, 20)
        Me.PulsesPerRev.TabIndex = 232
        Me.PulsesPerRev.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.PulsesPerRev.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label83.Location = New System.Drawing.Point(71, 173)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(92, 13)
        Me.Label83.TabIndex = 229
        Me.Label83.Text = "Rev Limit [rpm]"
        '
        'RevLimit
        '
        Me.RevLimit.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.RevLimit.Location = New System.Drawing.Point(10, 171)
        Me.RevLimit.Maximum = New Decimal(New Integer() {25000, 0, 0, 0})
        Me.RevLimit.Minimum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.RevLimit.Name = "RevLimit"
        Me.RevLimit.Size = New System.Drawing.Size(55, 20)
        Me.RevLimit.TabIndex = 226
        Me.RevLimit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.RevLimit.Value = New Decimal(New Integer() {15000, 0, 0, 0})
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label87.Location = New System.Drawing.Point(71, 199)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(97, 13)
        Me.Label87.TabIndex = 224
        Me.Label87.Text = "Shift Light [rpm]"
        '
        'ShiftLight
        '
        Me.ShiftLight.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.ShiftLight.Location = New System.Drawing.Point(10, 197)
        Me.ShiftLight.Maximum = New Decimal(New Integer() {25000, 0, 0, 0})
        Me.ShiftLight.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.ShiftLight.Name = "ShiftLight"
        Me.ShiftLight.Size = New System.Drawing.Size(55, 20)
        Me.ShiftLight.TabIndex = 223
        Me.ShiftLight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ShiftLight.Value = New Decimal(New Integer() {12000, 0, 0, 0})
        '
        'GroupBox30
        '
        Me.GroupBox30.BackColor = System.Drawing.Color.White
        Me.GroupBox30.Controls.Add(Me.IgnMap3D)
        Me.GroupBox30.Controls.Add(Me.TpsEnable)
        Me.GroupBox30.Controls.Add(Me.ButtonCalibrateTpsClose)
        Me.GroupBox30.Controls.Add(Me.TpsClose)
        Me.GroupBox30.Controls.Add(Me.Label371)
        Me.GroupBox30.Controls.Add(Me.ButtonCalibrateTpsOpen)
        Me.GroupBox30.Controls.Add(Me.TpsOpen)
        Me.GroupBox30.Controls.Add(Me.Label370)
        Me.GroupBox30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox30.Location = New System.Drawing.Point(428, 6)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(512, 132)
        Me.GroupBox30.TabIndex = 222
        Me.GroupBox30.TabStop = False
        Me.GroupBox30.Text = "Throttle Position Sensor"
        '
        'IgnMap3D
        '
        Me.IgnMap3D.AutoSize = True
        Me.IgnMap3D.Checked = True
        Me.IgnMap3D.CheckState = System.Windows.Forms.CheckState.Checked
        Me.IgnMap3D.Location = New System.Drawing.Point(9, 43)
        Me.IgnMap3D.Name = "IgnMap3D"
        Me.IgnMap3D.Size = New System.Drawing.Size(116, 17)
        Me.IgnMap3D.TabIndex = 202
        Me.IgnMap3D.Text = "3D Ignition Map"
        Me.IgnMap3D.UseVisualStyleBackColor = True
        '
        'TpsEnable
        '
        Me.TpsEnable.AutoSize = True
        Me.TpsEnable.Checked = True
        Me.TpsEnable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TpsEnable.Location = New System.Drawing.Point(9, 20)
        Me.TpsEnable.Name = "TpsEnable"
        Me.TpsEnable.Size = New System.Drawing.Size(93, 17)
        Me.TpsEnable.TabIndex = 200
        Me.TpsEnable.Text = "TPS Enable"
        Me.TpsEnable.UseVisualStyleBackColor = True
        '
        'ButtonCalibrateTpsClose
        '
        Me.ButtonCalibrateTpsClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonCalibrateTpsClose.Location = New System.Drawing.Point(6, 66)
        Me.ButtonCalibrateTpsClose.Name = "ButtonCalibrateTpsClose"
        Me.ButtonCalibrateTpsClose.Size = New System.Drawing.Size(60, 20)
        Me.ButtonCalibrateTpsClose.TabIndex = 198
        Me.ButtonCalibrateTpsClose.Text = "Calibrate"
        Me.ButtonCalibrateTpsClose.UseVisualStyleBackColor = True
        '
        'TpsClose
        '
        Me.TpsClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TpsClose.Location = New System.Drawing.Point(72, 66)
        Me.TpsClose.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.TpsClose.Name = "TpsClose"
        Me.TpsClose.Size = New System.Drawing.Size(55, 20)
        Me.TpsClose.TabIndex = 194
        Me.TpsClose.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TpsClose.Value = New Decimal(New Integer() {219, 0, 0, 0})
        '
        'Label371
        '
        Me.Label371.AutoSize = True
        Me.Label371.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label371.Location = New System.Drawing.Point(133, 68)
        Me.Label371.Name = "Label371"
        Me.Label371.Size = New System.Drawing.Size(100, 13)
        Me.Label371.TabIndex = 195
        Me.Label371.Text = "TPS closed (0%)"
        '
        'ButtonCalibrateTpsOpen
        '
        Me.ButtonCalibrateTpsOpen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonCalibrateTpsOpen.Location = New System.Drawing.Point(6, 92)
        Me.ButtonCalibrateTpsOpen.Name = "ButtonCalibrateTpsOpen"
        Me.ButtonCalibrateTpsOpen.Size = New System.Drawing.Size(60, 20)
        Me.ButtonCalibrateTpsOpen.TabIndex = 199
        Me.ButtonCalibrateTpsOpen.Text = "Calibrate"
        Me.ButtonCalibrateTpsOpen.UseVisualStyleBackColor = True
        '
        'TpsOpen
        '
        Me.TpsOpen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TpsOpen.Location = New System.Drawing.Point(72, 92)
        Me.TpsOpen.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.TpsOpen.Name = "TpsOpen"
        Me.TpsOpen.Size = New System.Drawing.Size(55, 20)
        Me.TpsOpen.TabIndex = 196
        Me.TpsOpen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TpsOpen.Value = New Decimal(New Integer() {946, 0, 0, 0})
        '
        'Label370
        '
        Me.Label370.AutoSize = True
        Me.Label370.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label370.Location = New System.Drawing.Point(133, 94)
        Me.Label370.Name = "Label370"
        Me.Label370.Size = New System.Drawing.Size(119, 13)
        Me.Label370.TabIndex = 197
        Me.Label370.Text = "TPS opened (100%)"
        '
        'GroupBox17
        '
        Me.GroupBox17.BackColor = System.Drawing.Color.White
        Me.GroupBox17.Controls.Add(Me.SmartShift)
        Me.GroupBox17.Controls.Add(Me.ShiftKillTime)
        Me.GroupBox17.Controls.Add(Me.Label88)
        Me.GroupBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox17.Location = New System.Drawing.Point(428, 144)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(512, 100)
        Me.GroupBox17.TabIndex = 222
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Quick Shift"
        '
        'SmartShift
        '
        Me.SmartShift.AutoSize = True
        Me.SmartShift.Checked = True
        Me.SmartShift.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SmartShift.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.SmartShift.Location = New System.Drawing.Point(9, 32)
        Me.SmartShift.Name = "SmartShift"
        Me.SmartShift.Size = New System.Drawing.Size(88, 17)
        Me.SmartShift.TabIndex = 189
        Me.SmartShift.Text = "Smart Shift"
        Me.SmartShift.UseVisualStyleBackColor = True
        '
        'ShiftKillTime
        '
        Me.ShiftKillTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ShiftKillTime.Location = New System.Drawing.Point(9, 55)
        Me.ShiftKillTime.Name = "ShiftKillTime"
        Me.ShiftKillTime.Size = New System.Drawing.Size(55, 20)
        Me.ShiftKillTime.TabIndex = 151
        Me.ShiftKillTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ShiftKillTime.Value = New Decimal(New Integer() {70, 0, 0, 0})
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label88.Location = New System.Drawing.Point(70, 59)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(82, 13)
        Me.Label88.TabIndex = 147
        Me.Label88.Text = "Kill Time [ms]"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.MonitorToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1264, 24)
        Me.MenuStrip1.TabIndex = 60
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.SaveToolStripMenuItem1, Me.ToolStripSeparator1, Me.PageSetupToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'SaveToolStripMenuItem1
        '
        Me.SaveToolStripMenuItem1.Name = "SaveToolStripMenuItem1"
        Me.SaveToolStripMenuItem1.Size = New System.Drawing.Size(133, 22)
        Me.SaveToolStripMenuItem1.Text = "Save As"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(130, 6)
        '
        'PageSetupToolStripMenuItem
        '
        Me.PageSetupToolStripMenuItem.Name = "PageSetupToolStripMenuItem"
        Me.PageSetupToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.PageSetupToolStripMenuItem.Text = "Page Setup"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintIgnitionMapsToolStripMenuItem1, Me.PrintPVMapsToolStripMenuItem, Me.PrintPowerJetToolStripMenuItem, Me.PrintMiscToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(133, 22)
        Me.ToolStripMenuItem1.Text = "Print"
        '
        'PrintIgnitionMapsToolStripMenuItem1
        '
        Me.PrintIgnitionMapsToolStripMenuItem1.Name = "PrintIgnitionMapsToolStripMenuItem1"
        Me.PrintIgnitionMapsToolStripMenuItem1.Size = New System.Drawing.Size(175, 22)
        Me.PrintIgnitionMapsToolStripMenuItem1.Text = "Print Ignition Maps"
        '
        'PrintPVMapsToolStripMenuItem
        '
        Me.PrintPVMapsToolStripMenuItem.Name = "PrintPVMapsToolStripMenuItem"
        Me.PrintPVMapsToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.PrintPVMapsToolStripMenuItem.Text = "Print PV Maps"
        '
        'PrintPowerJetToolStripMenuItem
        '
        Me.PrintPowerJetToolStripMenuItem.Name = "PrintPowerJetToolStripMenuItem"
        Me.PrintPowerJetToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.PrintPowerJetToolStripMenuItem.Text = "Print Power Jet"
        '
        'PrintMiscToolStripMenuItem
        '
        Me.PrintMiscToolStripMenuItem.Name = "PrintMiscToolStripMenuItem"
        Me.PrintMiscToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.PrintMiscToolStripMenuItem.Text = "Print Misc"
        '
        'MonitorToolStripMenuItem
        '
        Me.MonitorToolStripMenuItem.AccessibleName = "Monitor"
        Me.MonitorToolStripMenuItem.Name = "MonitorToolStripMenuItem"
        Me.MonitorToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.MonitorToolStripMenuItem.Text = "Monitor"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'ReadProtect
        '
        Me.ReadProtect.AutoSize = True
        Me.ReadProtect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ReadProtect.ForeColor = System.Drawing.Color.Red
        Me.ReadProtect.Location = New System.Drawing.Point(907, 68)
        Me.ReadProtect.Name = "ReadProtect"
        Me.ReadProtect.Size = New System.Drawing.Size(101, 17)
        Me.ReadProtect.TabIndex = 72
        Me.ReadProtect.Text = "Read Protect"
        Me.ReadProtect.UseVisualStyleBackColor = True
        '
        'ButtonIgnitionTest
        '
        Me.ButtonIgnitionTest.Location = New System.Drawing.Point(10, 18)
        Me.ButtonIgnitionTest.Name = "ButtonIgnitionTest"
        Me.ButtonIgnitionTest.Size = New System.Drawing.Size(40, 23)
        Me.ButtonIgnitionTest.TabIndex = 73
        Me.ButtonIgnitionTest.Text = "Test"
        Me.ButtonIgnitionTest.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label6)
        Me.GroupBox7.Controls.Add(Me.ButtonIgnitionTest)
        Me.GroupBox7.Location = New System.Drawing.Point(1063, 38)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(145, 50)
        Me.GroupBox7.TabIndex = 74
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Ignition Test"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(56, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 13)
        Me.Label6.TabIndex = 74
        Me.Label6.Text = "Spark Execution"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(1264, 892)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.ReadProtect)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.LabelReadProgress)
        Me.Controls.Add(Me.LabelProgramProgress)
        Me.Controls.Add(Me.LabelRead)
        Me.Controls.Add(Me.ButtonRead)
        Me.Controls.Add(Me.LabelProgram)
        Me.Controls.Add(Me.ButtonProgram)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DalveLin PDCI-15V - JALVEZO Performance Ignition Systems"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabIgnMap1.ResumeLayout(False)
        Me.TabIgnMap1.PerformLayout()
        CType(Me.ChartIgnMap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.PanelCopyUPDownIgn2.ResumeLayout(False)
        CType(Me.NrIgnPointsMap2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.PanelCopyUPDownIgn1.ResumeLayout(False)
        CType(Me.NrIgnPointsMap1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPVMaps.ResumeLayout(False)
        Me.TabPVMaps.PerformLayout()
        CType(Me.ChartPvMap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        CType(Me.PvMap2Points, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox32.ResumeLayout(False)
        Me.GroupBox32.PerformLayout()
        CType(Me.PvMap1Points, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PvDeviation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PvOpenPosition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PvClosePosition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PvMap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPowerJet.ResumeLayout(False)
        Me.TabPowerJet.PerformLayout()
        CType(Me.ChartPj2Map, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxPJ2.ResumeLayout(False)
        Me.GroupBoxPJ2.PerformLayout()
        Me.PanelCopyUpDownPj2.ResumeLayout(False)
        CType(Me.ChartPj1Map, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxPJ1.ResumeLayout(False)
        Me.GroupBoxPJ1.PerformLayout()
        Me.PanelCopyUpDownPj1.ResumeLayout(False)
        Me.TabMisc.ResumeLayout(False)
        Me.TabMisc.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBoxSparkEnergy.ResumeLayout(False)
        CType(Me.ChartSparkEnergy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DelayComp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Advance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StaticAngle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IgnMap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PulsesPerRev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RevLimit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ShiftLight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox30.PerformLayout()
        CType(Me.TpsClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TpsOpen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        CType(Me.ShiftKillTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

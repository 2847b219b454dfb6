Imports System.IO
Imports System.IO.Ports
Imports System.Threading
Imports Microsoft
Imports System.Windows.Forms.DataVisualization.Charting


Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    '    'NOTE: The following procedure is required by the Windows Form Designer
    '    'It can be modified using the Windows Form Designer.
    '    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()

        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GARVEVEL_APP))
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series
        Dim ChartArea4 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea
        Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series
        Dim Series6 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button_BREO_M = New System.Windows.Forms.Button
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.RectangleShape10 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.RectangleShape9 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.RectangleShape8 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.RectangleShape7 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.RectangleShape6 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.RectangleShape5 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.RectangleShape4 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.RectangleShape3 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.RectangleShape2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.RadioButton_SETTINGS = New System.Windows.Forms.RadioButton
        Me.RadioButton_REAL_TIME = New System.Windows.Forms.RadioButton
        Me.RadioButton_DOWNLOAD_MEMORY = New System.Windows.Forms.RadioButton
        Me.RadioButton_FORMAT_MEMORY = New System.Windows.Forms.RadioButton
        Me.RadioButton_OPEN = New System.Windows.Forms.RadioButton
        Me.RadioButton_SAVE = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button_READ_SETTINGS = New System.Windows.Forms.Button
        Me.Button_APLLY_SETTINGS = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TextBox_ACC_CAL_270 = New System.Windows.Forms.TextBox
        Me.TextBox_ACC_CAL_90 = New System.Windows.Forms.TextBox
        Me.TextBox_ACC_CAL_0 = New System.Windows.Forms.TextBox
        Me.TextBox_ACC_CAL_180 = New System.Windows.Forms.TextBox
        Me.CheckBox_ACC_CAL_0 = New System.Windows.Forms.CheckBox
        Me.CheckBox_ACC_CAL_180 = New System.Windows.Forms.CheckBox
        Me.CheckBox_ACC_CAL_270 = New System.Windows.Forms.CheckBox
        Me.CheckBox_ACC_CAL_90 = New System.Windows.Forms.CheckBox
        Me.TextBox_INPUT = New System.Windows.Forms.TextBox
        Me.Button_CLEAR = New System.Windows.Forms.Button
        Me.TextBox_LIVE_ACC = New System.Windows.Forms.TextBox
        Me.TextBox_LIVE_PRE = New System.Windows.Forms.TextBox
        Me.TextBox_LIVE_ALT = New System.Windows.Forms.TextBox
        Me.Button_RUN = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Chart_ALT = New System.Windows.Forms.DataVisualization.Charting.Chart
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Chart_PRE = New System.Windows.Forms.DataVisualization.Charting.Chart
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Chart_ACC = New System.Windows.Forms.DataVisualization.Charting.Chart
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Chart_VEL = New System.Windows.Forms.DataVisualization.Charting.Chart
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label_PRE_MIN = New System.Windows.Forms.Label
        Me.Label_PRE_CUR = New System.Windows.Forms.Label
        Me.Label_PRE_MAX = New System.Windows.Forms.Label
        Me.CheckBox_ACC_LIVE = New System.Windows.Forms.CheckBox
        Me.CheckBox_PRE_LIVE = New System.Windows.Forms.CheckBox
        Me.CheckBox_ALT_LIVE = New System.Windows.Forms.CheckBox
        Me.TextBox_LIVE_INTERVAL = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label_ALT_MAX = New System.Windows.Forms.Label
        Me.Label_ALT_CUR = New System.Windows.Forms.Label
        Me.Label_ALT_MIN = New System.Windows.Forms.Label
        Me.Label_ACC_MAX = New System.Windows.Forms.Label
        Me.Label_ACC_CUR = New System.Windows.Forms.Label
        Me.Label_ACC_MIN = New System.Windows.Forms.Label
        Me.Button_Image = New System.Windows.Forms.Button
        Me.TextBox_OUT1 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBox_OUT2 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Button_APPLY_ACC = New System.Windows.Forms.Button
        Me.Button_READ_ACC = New System.Windows.Forms.Button
        Me.ComboBox_OUT1 = New System.Windows.Forms.ComboBox
        Me.ComboBox_ONTIME_OUT1 = New System.Windows.Forms.ComboBox
        Me.ComboBox_OUT2 = New System.Windows.Forms.ComboBox
        Me.ComboBox_ONTIME_OUT2 = New System.Windows.Forms.ComboBox
        Me.ComboBox_BACKUP_BEFORE = New System.Windows.Forms.ComboBox
        Me.ComboBox_BACKUP_AFTER = New System.Windows.Forms.ComboBox
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.Label_Gavg = New System.Windows.Forms.Label
        Me.Label_ALgma = New System.Windows.Forms.Label
        Me.Label_Tgmax = New System.Windows.Forms.Label
        Me.Label_Gmax = New System.Windows.Forms.Label
        Me.Label_Tfso = New System.Windows.Forms.Label
        Me.Label_Vmde = New System.Windows.Forms.Label
        Me.Label_Tffo = New System.Windows.Forms.Label
        Me.Label_Vdes = New System.Windows.Forms.Label
        Me.Label_ALfso = New System.Windows.Forms.Label
        Me.Label_ALffo = New System.Windows.Forms.Label
        Me.Label_Vmas = New System.Windows.Forms.Label
        Me.Label_Vasc = New System.Windows.Forms.Label
        Me.Label_Tdes = New System.Windows.Forms.Label
        Me.Label_Tasc = New System.Windows.Forms.Label
        Me.Label_ALvma = New System.Windows.Forms.Label
        Me.Label_ALmax = New System.Windows.Forms.Label
        Me.Label_Xep = New System.Windows.Forms.Label
        Me.Label_Xsp = New System.Windows.Forms.Label
        Me.Button_PLOT = New System.Windows.Forms.Button
        Me.TextBox_Ymax = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TextBox_Ymin = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.TextBox_Xmax = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.TextBox_Xmin = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label_Tbo = New System.Windows.Forms.Label
        Me.Label_ALbo = New System.Windows.Forms.Label
        Me.Label_Vbo = New System.Windows.Forms.Label
        Me.Label_Tvmax = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TextBox_Progress = New System.Windows.Forms.TextBox
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.Chart_ALT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.Chart_PRE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.Chart_ACC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.Chart_VEL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Button_BREO_M
        '
        Me.Button_BREO_M.BackColor = System.Drawing.Color.Brown
        Me.Button_BREO_M.Enabled = False
        Me.Button_BREO_M.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_BREO_M.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button_BREO_M.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Button_BREO_M.Location = New System.Drawing.Point(249, 5)
        Me.Button_BREO_M.Name = "Button_BREO_M"
        Me.Button_BREO_M.Size = New System.Drawing.Size(88, 50)
        Me.Button_BREO_M.TabIndex = 18
        Me.Button_BREO_M.Text = "BREO M/N USB NOT CONNECTED"
        Me.Button_BREO_M.UseVisualStyleBackColor = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape10, Me.RectangleShape9, Me.RectangleShape8, Me.RectangleShape7, Me.RectangleShape6, Me.RectangleShape5, Me.RectangleShape4, Me.RectangleShape3, Me.RectangleShape2, Me.RectangleShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1353, 725)
        Me.ShapeContainer1.TabIndex = 19
        Me.ShapeContainer1.TabStop = False
        '
        'RectangleShape10
        '
        Me.RectangleShape10.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.RectangleShape10.Location = New System.Drawing.Point(1097, 451)
        Me.RectangleShape10.Name = "RectangleShape10"
        Me.RectangleShape10.Size = New System.Drawing.Size(256, 275)
        '
        'RectangleShape9
        '
        Me.RectangleShape9.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.RectangleShape9.Location = New System.Drawing.Point(361, -4)
        Me.RectangleShape9.Name = "RectangleShape9"
        Me.RectangleShape9.Size = New System.Drawing.Size(184, 119)
        '
        'RectangleShape8
        '
        Me.RectangleShape8.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.RectangleShape8.Location = New System.Drawing.Point(545, -4)
        Me.RectangleShape8.Name = "RectangleShape8"
        Me.RectangleShape8.Size = New System.Drawing.Size(184, 119)
        '
        'RectangleShape7
        '
        Me.RectangleShape7.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.RectangleShape7.Location = New System.Drawing.Point(729, -2)
        Me.RectangleShape7.Name = "RectangleShape7"
        Me.RectangleShape7.Size = New System.Drawing.Size(184, 117)
        '
        'RectangleShape6
        '
        Me.RectangleShape6.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.RectangleShape6.Location = New System.Drawing.Point(913, -1)
        Me.RectangleShape6.Name = "RectangleShape6"
        Me.RectangleShape6.Size = New System.Drawing.Size(184, 116)
        '
        'RectangleShape5
        '
        Me.RectangleShape5.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.RectangleShape5.Location = New System.Drawing.Point(-1, 468)
        Me.RectangleShape5.Name = "RectangleShape5"
        Me.RectangleShape5.Size = New System.Drawing.Size(228, 257)
        '
        'RectangleShape4
        '
        Me.RectangleShape4.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.RectangleShape4.Location = New System.Drawing.Point(-1, -5)
        Me.RectangleShape4.Name = "RectangleShape4"
        Me.RectangleShape4.Size = New System.Drawing.Size(228, 731)
        '
        'RectangleShape3
        '
        Me.RectangleShape3.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.RectangleShape3.Location = New System.Drawing.Point(1097, -1)
        Me.RectangleShape3.Name = "RectangleShape3"
        Me.RectangleShape3.Size = New System.Drawing.Size(257, 729)
        '
        'RectangleShape2
        '
        Me.RectangleShape2.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.RectangleShape2.Location = New System.Drawing.Point(227, 115)
        Me.RectangleShape2.Name = "RectangleShape2"
        Me.RectangleShape2.Size = New System.Drawing.Size(870, 610)
        '
        'RectangleShape1
        '
        Me.RectangleShape1.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.RectangleShape1.Location = New System.Drawing.Point(-1, 115)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(228, 611)
        '
        'RadioButton_SETTINGS
        '
        Me.RadioButton_SETTINGS.AutoSize = True
        Me.RadioButton_SETTINGS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioButton_SETTINGS.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.RadioButton_SETTINGS.Location = New System.Drawing.Point(6, 44)
        Me.RadioButton_SETTINGS.Name = "RadioButton_SETTINGS"
        Me.RadioButton_SETTINGS.Size = New System.Drawing.Size(87, 17)
        Me.RadioButton_SETTINGS.TabIndex = 20
        Me.RadioButton_SETTINGS.Text = "SETTINGS"
        Me.RadioButton_SETTINGS.UseVisualStyleBackColor = True
        '
        'RadioButton_REAL_TIME
        '
        Me.RadioButton_REAL_TIME.AutoSize = True
        Me.RadioButton_REAL_TIME.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioButton_REAL_TIME.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.RadioButton_REAL_TIME.Location = New System.Drawing.Point(6, 67)
        Me.RadioButton_REAL_TIME.Name = "RadioButton_REAL_TIME"
        Me.RadioButton_REAL_TIME.Size = New System.Drawing.Size(91, 17)
        Me.RadioButton_REAL_TIME.TabIndex = 21
        Me.RadioButton_REAL_TIME.Text = "REAL TIME"
        Me.RadioButton_REAL_TIME.UseVisualStyleBackColor = True
        '
        'RadioButton_DOWNLOAD_MEMORY
        '
        Me.RadioButton_DOWNLOAD_MEMORY.AutoSize = True
        Me.RadioButton_DOWNLOAD_MEMORY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioButton_DOWNLOAD_MEMORY.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.RadioButton_DOWNLOAD_MEMORY.Location = New System.Drawing.Point(111, 44)
        Me.RadioButton_DOWNLOAD_MEMORY.Name = "RadioButton_DOWNLOAD_MEMORY"
        Me.RadioButton_DOWNLOAD_MEMORY.Size = New System.Drawing.Size(73, 17)
        Me.RadioButton_DOWNLOAD_MEMORY.TabIndex = 22
        Me.RadioButton_DOWNLOAD_MEMORY.Text = "DL MEM"
        Me.RadioButton_DOWNLOAD_MEMORY.UseVisualStyleBackColor = True
        '
        'RadioButton_FORMAT_MEMORY
        '
        Me.RadioButton_FORMAT_MEMORY.AutoSize = True
        Me.RadioButton_FORMAT_MEMORY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioButton_FORMAT_MEMORY.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.RadioButton_FORMAT_MEMORY.Location = New System.Drawing.Point(111, 67)
        Me.RadioButton_FORMAT_MEMORY.Name = "RadioButton_FORMAT_MEMORY"
        Me.RadioButton_FORMAT_MEMORY.Size = New System.Drawing.Size(108, 17)
        Me.RadioButton_FORMAT_MEMORY.TabIndex = 23
        Me.RadioButton_FORMAT_MEMORY.Text = "FORMAT MEM"
        Me.RadioButton_FORMAT_MEMORY.UseVisualStyleBackColor = True
        '
        'RadioButton_OPEN
        '
        Me.RadioButton_OPEN.AutoSize = True
        Me.RadioButton_OPEN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioButton_OPEN.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.RadioButton_OPEN.Location = New System.Drawing.Point(6, 90)
        Me.RadioButton_OPEN.Name = "RadioButton_OPEN"
        Me.RadioButton_OPEN.Size = New System.Drawing.Size(89, 17)
        Me.RadioButton_OPEN.TabIndex = 24
        Me.RadioButton_OPEN.Text = "OPEN FILE"
        Me.RadioButton_OPEN.UseVisualStyleBackColor = True
        '
        'RadioButton_SAVE
        '
        Me.RadioButton_SAVE.AutoSize = True
        Me.RadioButton_SAVE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioButton_SAVE.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.RadioButton_SAVE.Location = New System.Drawing.Point(111, 90)
        Me.RadioButton_SAVE.Name = "RadioButton_SAVE"
        Me.RadioButton_SAVE.Size = New System.Drawing.Size(87, 17)
        Me.RadioButton_SAVE.TabIndex = 25
        Me.RadioButton_SAVE.Text = "SAVE FILE"
        Me.RadioButton_SAVE.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label1.Location = New System.Drawing.Point(49, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 20)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "MAIN MENUE"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label2.Location = New System.Drawing.Point(1183, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 18)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "SETTINGS"
        '
        'Button_READ_SETTINGS
        '
        Me.Button_READ_SETTINGS.Location = New System.Drawing.Point(1127, 47)
        Me.Button_READ_SETTINGS.Name = "Button_READ_SETTINGS"
        Me.Button_READ_SETTINGS.Size = New System.Drawing.Size(88, 23)
        Me.Button_READ_SETTINGS.TabIndex = 28
        Me.Button_READ_SETTINGS.Text = "READ"
        Me.Button_READ_SETTINGS.UseVisualStyleBackColor = True
        '
        'Button_APLLY_SETTINGS
        '
        Me.Button_APLLY_SETTINGS.Location = New System.Drawing.Point(1229, 47)
        Me.Button_APLLY_SETTINGS.Name = "Button_APLLY_SETTINGS"
        Me.Button_APLLY_SETTINGS.Size = New System.Drawing.Size(88, 23)
        Me.Button_APLLY_SETTINGS.TabIndex = 29
        Me.Button_APLLY_SETTINGS.Text = "APPLY"
        Me.Button_APLLY_SETTINGS.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label3.Location = New System.Drawing.Point(1187, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 16)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "OUTPUT 1"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label4.Location = New System.Drawing.Point(1103, 115)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 16)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "FIRE MODE"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label8.Location = New System.Drawing.Point(1187, 240)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(75, 16)
        Me.Label8.TabIndex = 48
        Me.Label8.Text = "OUTPUT 2"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(1179, 588)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(95, 82)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 62
        Me.PictureBox1.TabStop = False
        '
        'TextBox_ACC_CAL_270
        '
        Me.TextBox_ACC_CAL_270.Location = New System.Drawing.Point(1127, 619)
        Me.TextBox_ACC_CAL_270.Name = "TextBox_ACC_CAL_270"
        Me.TextBox_ACC_CAL_270.Size = New System.Drawing.Size(46, 20)
        Me.TextBox_ACC_CAL_270.TabIndex = 63
        Me.ToolTip1.SetToolTip(Me.TextBox_ACC_CAL_270, resources.GetString("TextBox_ACC_CAL_270.ToolTip"))
        '
        'TextBox_ACC_CAL_90
        '
        Me.TextBox_ACC_CAL_90.Location = New System.Drawing.Point(1280, 619)
        Me.TextBox_ACC_CAL_90.Name = "TextBox_ACC_CAL_90"
        Me.TextBox_ACC_CAL_90.Size = New System.Drawing.Size(46, 20)
        Me.TextBox_ACC_CAL_90.TabIndex = 64
        Me.ToolTip1.SetToolTip(Me.TextBox_ACC_CAL_90, resources.GetString("TextBox_ACC_CAL_90.ToolTip"))
        '
        'TextBox_ACC_CAL_0
        '
        Me.TextBox_ACC_CAL_0.Location = New System.Drawing.Point(1202, 562)
        Me.TextBox_ACC_CAL_0.Name = "TextBox_ACC_CAL_0"
        Me.TextBox_ACC_CAL_0.Size = New System.Drawing.Size(46, 20)
        Me.TextBox_ACC_CAL_0.TabIndex = 65
        Me.ToolTip1.SetToolTip(Me.TextBox_ACC_CAL_0, resources.GetString("TextBox_ACC_CAL_0.ToolTip"))
        '
        'TextBox_ACC_CAL_180
        '
        Me.TextBox_ACC_CAL_180.Location = New System.Drawing.Point(1202, 676)
        Me.TextBox_ACC_CAL_180.Name = "TextBox_ACC_CAL_180"
        Me.TextBox_ACC_CAL_180.Size = New System.Drawing.Size(46, 20)
        Me.TextBox_ACC_CAL_180.TabIndex = 66
        Me.ToolTip1.SetToolTip(Me.TextBox_ACC_CAL_180, resources.GetString("TextBox_ACC_CAL_180.ToolTip"))
        '
        'CheckBox_ACC_CAL_0
        '
        Me.CheckBox_ACC_CAL_0.AutoSize = True
        Me.CheckBox_ACC_CAL_0.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.CheckBox_ACC_CAL_0.Location = New System.Drawing.Point(1218, 542)
        Me.CheckBox_ACC_CAL_0.Name = "CheckBox_ACC_CAL_0"
        Me.CheckBox_ACC_CAL_0.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_ACC_CAL_0.TabIndex = 67
        Me.ToolTip1.SetToolTip(Me.CheckBox_ACC_CAL_0, resources.GetString("CheckBox_ACC_CAL_0.ToolTip"))
        Me.CheckBox_ACC_CAL_0.UseVisualStyleBackColor = True
        '
        'CheckBox_ACC_CAL_180
        '
        Me.CheckBox_ACC_CAL_180.AutoSize = True
        Me.CheckBox_ACC_CAL_180.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.CheckBox_ACC_CAL_180.Location = New System.Drawing.Point(1218, 702)
        Me.CheckBox_ACC_CAL_180.Name = "CheckBox_ACC_CAL_180"
        Me.CheckBox_ACC_CAL_180.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_ACC_CAL_180.TabIndex = 68
        Me.ToolTip1.SetToolTip(Me.CheckBox_ACC_CAL_180, resources.GetString("CheckBox_ACC_CAL_180.ToolTip"))
        Me.CheckBox_ACC_CAL_180.UseVisualStyleBackColor = True
        '
        'CheckBox_ACC_CAL_270
        '
        Me.CheckBox_ACC_CAL_270.AutoSize = True
        Me.CheckBox_ACC_CAL_270.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.CheckBox_ACC_CAL_270.Location = New System.Drawing.Point(1106, 622)
        Me.CheckBox_ACC_CAL_270.Name = "CheckBox_ACC_CAL_270"
        Me.CheckBox_ACC_CAL_270.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_ACC_CAL_270.TabIndex = 69
        Me.ToolTip1.SetToolTip(Me.CheckBox_ACC_CAL_270, resources.GetString("CheckBox_ACC_CAL_270.ToolTip"))
        Me.CheckBox_ACC_CAL_270.UseVisualStyleBackColor = True
        '
        'CheckBox_ACC_CAL_90
        '
        Me.CheckBox_ACC_CAL_90.AutoSize = True
        Me.CheckBox_ACC_CAL_90.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.CheckBox_ACC_CAL_90.Location = New System.Drawing.Point(1332, 622)
        Me.CheckBox_ACC_CAL_90.Name = "CheckBox_ACC_CAL_90"
        Me.CheckBox_ACC_CAL_90.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_ACC_CAL_90.TabIndex = 70
        Me.ToolTip1.SetToolTip(Me.CheckBox_ACC_CAL_90, resources.GetString("CheckBox_ACC_CAL_90.ToolTip"))
        Me.CheckBox_ACC_CAL_90.UseVisualStyleBackColor = True
        '
        'TextBox_INPUT
        '
        Me.TextBox_INPUT.BackColor = System.Drawing.Color.Navy
        Me.TextBox_INPUT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TextBox_INPUT.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.TextBox_INPUT.Location = New System.Drawing.Point(-1, 116)
        Me.TextBox_INPUT.Multiline = True
        Me.TextBox_INPUT.Name = "TextBox_INPUT"
        Me.TextBox_INPUT.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox_INPUT.Size = New System.Drawing.Size(229, 320)
        Me.TextBox_INPUT.TabIndex = 71
        Me.TextBox_INPUT.WordWrap = False
        '
        'Button_CLEAR
        '
        Me.Button_CLEAR.Location = New System.Drawing.Point(69, 439)
        Me.Button_CLEAR.Name = "Button_CLEAR"
        Me.Button_CLEAR.Size = New System.Drawing.Size(88, 23)
        Me.Button_CLEAR.TabIndex = 72
        Me.Button_CLEAR.Text = "CLEAR"
        Me.Button_CLEAR.UseVisualStyleBackColor = True
        '
        'TextBox_LIVE_ACC
        '
        Me.TextBox_LIVE_ACC.BackColor = System.Drawing.Color.Navy
        Me.TextBox_LIVE_ACC.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox_LIVE_ACC.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_LIVE_ACC.ForeColor = System.Drawing.Color.Red
        Me.TextBox_LIVE_ACC.Location = New System.Drawing.Point(-1, 497)
        Me.TextBox_LIVE_ACC.Name = "TextBox_LIVE_ACC"
        Me.TextBox_LIVE_ACC.ReadOnly = True
        Me.TextBox_LIVE_ACC.Size = New System.Drawing.Size(227, 33)
        Me.TextBox_LIVE_ACC.TabIndex = 74
        Me.TextBox_LIVE_ACC.Text = "000.00"
        Me.TextBox_LIVE_ACC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_LIVE_PRE
        '
        Me.TextBox_LIVE_PRE.BackColor = System.Drawing.Color.Navy
        Me.TextBox_LIVE_PRE.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox_LIVE_PRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_LIVE_PRE.ForeColor = System.Drawing.Color.Red
        Me.TextBox_LIVE_PRE.Location = New System.Drawing.Point(-1, 569)
        Me.TextBox_LIVE_PRE.Name = "TextBox_LIVE_PRE"
        Me.TextBox_LIVE_PRE.ReadOnly = True
        Me.TextBox_LIVE_PRE.Size = New System.Drawing.Size(227, 33)
        Me.TextBox_LIVE_PRE.TabIndex = 77
        Me.TextBox_LIVE_PRE.Text = "000.00"
        Me.TextBox_LIVE_PRE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_LIVE_ALT
        '
        Me.TextBox_LIVE_ALT.BackColor = System.Drawing.Color.Navy
        Me.TextBox_LIVE_ALT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox_LIVE_ALT.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_LIVE_ALT.ForeColor = System.Drawing.Color.Red
        Me.TextBox_LIVE_ALT.Location = New System.Drawing.Point(-1, 642)
        Me.TextBox_LIVE_ALT.Name = "TextBox_LIVE_ALT"
        Me.TextBox_LIVE_ALT.ReadOnly = True
        Me.TextBox_LIVE_ALT.Size = New System.Drawing.Size(227, 33)
        Me.TextBox_LIVE_ALT.TabIndex = 79
        Me.TextBox_LIVE_ALT.Text = "000.00"
        Me.TextBox_LIVE_ALT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_RUN
        '
        Me.Button_RUN.Location = New System.Drawing.Point(134, 698)
        Me.Button_RUN.Name = "Button_RUN"
        Me.Button_RUN.Size = New System.Drawing.Size(88, 23)
        Me.Button_RUN.TabIndex = 84
        Me.Button_RUN.Text = "RUN"
        Me.Button_RUN.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(232, 120)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(861, 512)
        Me.TabControl1.TabIndex = 85
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Navy
        Me.TabPage1.Controls.Add(Me.Chart_ALT)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(853, 483)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ALTITUDE"
        '
        'Chart_ALT
        '
        ChartArea2.Name = "ALT"
        Me.Chart_ALT.ChartAreas.Add(ChartArea2)
        Me.Chart_ALT.Location = New System.Drawing.Point(0, 0)
        Me.Chart_ALT.Name = "Chart_ALT"
        Series2.BorderWidth = 2
        Series2.ChartArea = "ALT"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series2.Name = "ALT"
        Me.Chart_ALT.Series.Add(Series2)
        Me.Chart_ALT.Size = New System.Drawing.Size(855, 494)
        Me.Chart_ALT.TabIndex = 1
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Navy
        Me.TabPage2.Controls.Add(Me.Chart_PRE)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(853, 483)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "PRESSURE"
        '
        'Chart_PRE
        '
        ChartArea3.Name = "PRE"
        Me.Chart_PRE.ChartAreas.Add(ChartArea3)
        Me.Chart_PRE.Location = New System.Drawing.Point(0, 0)
        Me.Chart_PRE.Name = "Chart_PRE"
        Series3.BorderWidth = 2
        Series3.ChartArea = "PRE"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series3.Name = "PRE"
        Me.Chart_PRE.Series.Add(Series3)
        Me.Chart_PRE.Size = New System.Drawing.Size(855, 494)
        Me.Chart_PRE.TabIndex = 1
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Navy
        Me.TabPage3.Controls.Add(Me.Chart_ACC)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(853, 483)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "ACCELERATION"
        '
        'Chart_ACC
        '
        ChartArea4.Name = "ACC"
        Me.Chart_ACC.ChartAreas.Add(ChartArea4)
        Me.Chart_ACC.Location = New System.Drawing.Point(0, 0)
        Me.Chart_ACC.Name = "Chart_ACC"
        Series4.BorderWidth = 2
        Series4.ChartArea = "ACC"
        Series4.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series4.Name = "ACC"
        Me.Chart_ACC.Series.Add(Series4)
        Me.Chart_ACC.Size = New System.Drawing.Size(855, 494)
        Me.Chart_ACC.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Chart_VEL)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(853, 483)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "SPEED"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Chart_VEL
        '
        ChartArea1.Name = "VEL"
        Me.Chart_VEL.ChartAreas.Add(ChartArea1)
        Me.Chart_VEL.Location = New System.Drawing.Point(0, 0)
        Me.Chart_VEL.Name = "Chart_VEL"
        Series5.BorderWidth = 2
        Series5.ChartArea = "VEL"
        Series5.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series5.Name = "VEL"
        Series6.BorderWidth = 2
        Series6.ChartArea = "VEL"
        Series6.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series6.Name = "VEL_ACC"
        Me.Chart_VEL.Series.Add(Series5)
        Me.Chart_VEL.Series.Add(Series6)
        Me.Chart_VEL.Size = New System.Drawing.Size(855, 494)
        Me.Chart_VEL.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label15.Location = New System.Drawing.Point(397, 5)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(118, 16)
        Me.Label15.TabIndex = 86
        Me.Label15.Text = "RT ALTITUDE (m)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label16.Location = New System.Drawing.Point(572, 5)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(141, 16)
        Me.Label16.TabIndex = 87
        Me.Label16.Text = "RT PRESSURE (KPa)"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label17.Location = New System.Drawing.Point(751, 5)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(152, 16)
        Me.Label17.TabIndex = 88
        Me.Label17.Text = "RT ACCELERATION (g)"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label18.Location = New System.Drawing.Point(943, 5)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(124, 16)
        Me.Label18.TabIndex = 89
        Me.Label18.Text = "RT SPEED (m/sec)"
        '
        'Label_PRE_MIN
        '
        Me.Label_PRE_MIN.AutoSize = True
        Me.Label_PRE_MIN.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label_PRE_MIN.Location = New System.Drawing.Point(551, 27)
        Me.Label_PRE_MIN.Name = "Label_PRE_MIN"
        Me.Label_PRE_MIN.Size = New System.Drawing.Size(30, 13)
        Me.Label_PRE_MIN.TabIndex = 90
        Me.Label_PRE_MIN.Text = "Min="
        '
        'Label_PRE_CUR
        '
        Me.Label_PRE_CUR.AutoSize = True
        Me.Label_PRE_CUR.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label_PRE_CUR.Location = New System.Drawing.Point(551, 47)
        Me.Label_PRE_CUR.Name = "Label_PRE_CUR"
        Me.Label_PRE_CUR.Size = New System.Drawing.Size(29, 13)
        Me.Label_PRE_CUR.TabIndex = 91
        Me.Label_PRE_CUR.Text = "Cur="
        '
        'Label_PRE_MAX
        '
        Me.Label_PRE_MAX.AutoSize = True
        Me.Label_PRE_MAX.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label_PRE_MAX.Location = New System.Drawing.Point(551, 67)
        Me.Label_PRE_MAX.Name = "Label_PRE_MAX"
        Me.Label_PRE_MAX.Size = New System.Drawing.Size(33, 13)
        Me.Label_PRE_MAX.TabIndex = 92
        Me.Label_PRE_MAX.Text = "Max="
        '
        'CheckBox_ACC_LIVE
        '
        Me.CheckBox_ACC_LIVE.AutoSize = True
        Me.CheckBox_ACC_LIVE.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.CheckBox_ACC_LIVE.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.CheckBox_ACC_LIVE.Location = New System.Drawing.Point(3, 478)
        Me.CheckBox_ACC_LIVE.Name = "CheckBox_ACC_LIVE"
        Me.CheckBox_ACC_LIVE.Size = New System.Drawing.Size(175, 24)
        Me.CheckBox_ACC_LIVE.TabIndex = 93
        Me.CheckBox_ACC_LIVE.Text = "ACCELERATION (g)"
        Me.ToolTip1.SetToolTip(Me.CheckBox_ACC_LIVE, "Check to display acceleration in real time ")
        Me.CheckBox_ACC_LIVE.UseVisualStyleBackColor = True
        '
        'CheckBox_PRE_LIVE
        '
        Me.CheckBox_PRE_LIVE.AutoSize = True
        Me.CheckBox_PRE_LIVE.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.CheckBox_PRE_LIVE.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.CheckBox_PRE_LIVE.Location = New System.Drawing.Point(3, 538)
        Me.CheckBox_PRE_LIVE.Name = "CheckBox_PRE_LIVE"
        Me.CheckBox_PRE_LIVE.Size = New System.Drawing.Size(161, 24)
        Me.CheckBox_PRE_LIVE.TabIndex = 94
        Me.CheckBox_PRE_LIVE.Text = "PRESSURE (KPa)"
        Me.ToolTip1.SetToolTip(Me.CheckBox_PRE_LIVE, "Check to display pressure in real time ")
        Me.CheckBox_PRE_LIVE.UseVisualStyleBackColor = True
        '
        'CheckBox_ALT_LIVE
        '
        Me.CheckBox_ALT_LIVE.AutoSize = True
        Me.CheckBox_ALT_LIVE.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.CheckBox_ALT_LIVE.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.CheckBox_ALT_LIVE.Location = New System.Drawing.Point(3, 610)
        Me.CheckBox_ALT_LIVE.Name = "CheckBox_ALT_LIVE"
        Me.CheckBox_ALT_LIVE.Size = New System.Drawing.Size(133, 24)
        Me.CheckBox_ALT_LIVE.TabIndex = 95
        Me.CheckBox_ALT_LIVE.Text = "ALTITUDE (m)"
        Me.ToolTip1.SetToolTip(Me.CheckBox_ALT_LIVE, "Check to display altitude in real time ")
        Me.CheckBox_ALT_LIVE.UseVisualStyleBackColor = True
        '
        'TextBox_LIVE_INTERVAL
        '
        Me.TextBox_LIVE_INTERVAL.Location = New System.Drawing.Point(97, 699)
        Me.TextBox_LIVE_INTERVAL.Name = "TextBox_LIVE_INTERVAL"
        Me.TextBox_LIVE_INTERVAL.Size = New System.Drawing.Size(29, 20)
        Me.TextBox_LIVE_INTERVAL.TabIndex = 96
        Me.TextBox_LIVE_INTERVAL.Text = "1"
        Me.ToolTip1.SetToolTip(Me.TextBox_LIVE_INTERVAL, "Time interval between real-time updates (min 1 sec) ")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label12.Location = New System.Drawing.Point(3, 701)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(92, 16)
        Me.Label12.TabIndex = 97
        Me.Label12.Text = "INTERVAL (s)"
        '
        'Label_ALT_MAX
        '
        Me.Label_ALT_MAX.AutoSize = True
        Me.Label_ALT_MAX.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label_ALT_MAX.Location = New System.Drawing.Point(369, 67)
        Me.Label_ALT_MAX.Name = "Label_ALT_MAX"
        Me.Label_ALT_MAX.Size = New System.Drawing.Size(33, 13)
        Me.Label_ALT_MAX.TabIndex = 100
        Me.Label_ALT_MAX.Text = "Max="
        '
        'Label_ALT_CUR
        '
        Me.Label_ALT_CUR.AutoSize = True
        Me.Label_ALT_CUR.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label_ALT_CUR.Location = New System.Drawing.Point(369, 47)
        Me.Label_ALT_CUR.Name = "Label_ALT_CUR"
        Me.Label_ALT_CUR.Size = New System.Drawing.Size(29, 13)
        Me.Label_ALT_CUR.TabIndex = 99
        Me.Label_ALT_CUR.Text = "Cur="
        '
        'Label_ALT_MIN
        '
        Me.Label_ALT_MIN.AutoSize = True
        Me.Label_ALT_MIN.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label_ALT_MIN.Location = New System.Drawing.Point(369, 27)
        Me.Label_ALT_MIN.Name = "Label_ALT_MIN"
        Me.Label_ALT_MIN.Size = New System.Drawing.Size(30, 13)
        Me.Label_ALT_MIN.TabIndex = 98
        Me.Label_ALT_MIN.Text = "Min="
        '
        'Label_ACC_MAX
        '
        Me.Label_ACC_MAX.AutoSize = True
        Me.Label_ACC_MAX.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label_ACC_MAX.Location = New System.Drawing.Point(737, 67)
        Me.Label_ACC_MAX.Name = "Label_ACC_MAX"
        Me.Label_ACC_MAX.Size = New System.Drawing.Size(33, 13)
        Me.Label_ACC_MAX.TabIndex = 103
        Me.Label_ACC_MAX.Text = "Max="
        '
        'Label_ACC_CUR
        '
        Me.Label_ACC_CUR.AutoSize = True
        Me.Label_ACC_CUR.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label_ACC_CUR.Location = New System.Drawing.Point(737, 47)
        Me.Label_ACC_CUR.Name = "Label_ACC_CUR"
        Me.Label_ACC_CUR.Size = New System.Drawing.Size(29, 13)
        Me.Label_ACC_CUR.TabIndex = 102
        Me.Label_ACC_CUR.Text = "Cur="
        '
        'Label_ACC_MIN
        '
        Me.Label_ACC_MIN.AutoSize = True
        Me.Label_ACC_MIN.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label_ACC_MIN.Location = New System.Drawing.Point(737, 27)
        Me.Label_ACC_MIN.Name = "Label_ACC_MIN"
        Me.Label_ACC_MIN.Size = New System.Drawing.Size(30, 13)
        Me.Label_ACC_MIN.TabIndex = 101
        Me.Label_ACC_MIN.Text = "Min="
        '
        'Button_Image
        '
        Me.Button_Image.BackColor = System.Drawing.Color.AliceBlue
        Me.Button_Image.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Image.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button_Image.Location = New System.Drawing.Point(249, 71)
        Me.Button_Image.Name = "Button_Image"
        Me.Button_Image.Size = New System.Drawing.Size(88, 23)
        Me.Button_Image.TabIndex = 104
        Me.Button_Image.Text = "SCREENSHOT"
        Me.ToolTip1.SetToolTip(Me.Button_Image, "Takes a screenshot of the program screen ")
        Me.Button_Image.UseVisualStyleBackColor = False
        '
        'TextBox_OUT1
        '
        Me.TextBox_OUT1.Location = New System.Drawing.Point(1301, 133)
        Me.TextBox_OUT1.Name = "TextBox_OUT1"
        Me.TextBox_OUT1.Size = New System.Drawing.Size(46, 20)
        Me.TextBox_OUT1.TabIndex = 37
        Me.ToolTip1.SetToolTip(Me.TextBox_OUT1, "Fire mode value (meters or seconds)")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label13.Location = New System.Drawing.Point(1103, 164)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(63, 16)
        Me.Label13.TabIndex = 106
        Me.Label13.Text = "ON TIME"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label5.Location = New System.Drawing.Point(1103, 314)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 16)
        Me.Label5.TabIndex = 111
        Me.Label5.Text = "ON TIME"
        '
        'TextBox_OUT2
        '
        Me.TextBox_OUT2.Location = New System.Drawing.Point(1301, 285)
        Me.TextBox_OUT2.Name = "TextBox_OUT2"
        Me.TextBox_OUT2.Size = New System.Drawing.Size(46, 20)
        Me.TextBox_OUT2.TabIndex = 109
        Me.ToolTip1.SetToolTip(Me.TextBox_OUT2, "Fire mode value (meters or seconds)")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label6.Location = New System.Drawing.Point(1103, 265)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(81, 16)
        Me.Label6.TabIndex = 108
        Me.Label6.Text = "FIRE MODE"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label9.Location = New System.Drawing.Point(1138, 366)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(172, 16)
        Me.Label9.TabIndex = 114
        Me.Label9.Text = "OUTPUT2 BACKUP MODE"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label7.Location = New System.Drawing.Point(1122, 388)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 16)
        Me.Label7.TabIndex = 115
        Me.Label7.Text = "BEFORE"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label10.Location = New System.Drawing.Point(1274, 388)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 16)
        Me.Label10.TabIndex = 117
        Me.Label10.Text = "AFTER"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label11.Location = New System.Drawing.Point(1103, 471)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(243, 18)
        Me.Label11.TabIndex = 118
        Me.Label11.Text = "ACCELEROMETER CALIBRATION"
        '
        'Button_APPLY_ACC
        '
        Me.Button_APPLY_ACC.Location = New System.Drawing.Point(1229, 497)
        Me.Button_APPLY_ACC.Name = "Button_APPLY_ACC"
        Me.Button_APPLY_ACC.Size = New System.Drawing.Size(88, 23)
        Me.Button_APPLY_ACC.TabIndex = 120
        Me.Button_APPLY_ACC.Text = "APPLY"
        Me.Button_APPLY_ACC.UseVisualStyleBackColor = True
        '
        'Button_READ_ACC
        '
        Me.Button_READ_ACC.Location = New System.Drawing.Point(1127, 497)
        Me.Button_READ_ACC.Name = "Button_READ_ACC"
        Me.Button_READ_ACC.Size = New System.Drawing.Size(88, 23)
        Me.Button_READ_ACC.TabIndex = 119
        Me.Button_READ_ACC.Text = "READ"
        Me.Button_READ_ACC.UseVisualStyleBackColor = True
        '
        'ComboBox_OUT1
        '
        Me.ComboBox_OUT1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_OUT1.FormattingEnabled = True
        Me.ComboBox_OUT1.Items.AddRange(New Object() {"DISABLED", "TIME", "ALTITUDE", "APOGEE-IMMEDIATELY ", "APOGEE-TIME DELAY", "APOGEE-ALTITUDE", "STAGE BURNOUT"})
        Me.ComboBox_OUT1.Location = New System.Drawing.Point(1106, 133)
        Me.ComboBox_OUT1.Name = "ComboBox_OUT1"
        Me.ComboBox_OUT1.Size = New System.Drawing.Size(160, 21)
        Me.ComboBox_OUT1.TabIndex = 121
        Me.ToolTip1.SetToolTip(Me.ComboBox_OUT1, resources.GetString("ComboBox_OUT1.ToolTip"))
        '
        'ComboBox_ONTIME_OUT1
        '
        Me.ComboBox_ONTIME_OUT1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_ONTIME_OUT1.FormattingEnabled = True
        Me.ComboBox_ONTIME_OUT1.Items.AddRange(New Object() {"0.1 sec", "0.2 sec", "0.5 sec", "0.8 sec", "1.0 sec", "1.5 sec", "2.0 sec", "2.5 sec", "3.0 sec", "3.5 sec", "4.0 sec", "4.5 sec", "5.0 sec"})
        Me.ComboBox_ONTIME_OUT1.Location = New System.Drawing.Point(1106, 183)
        Me.ComboBox_ONTIME_OUT1.Name = "ComboBox_ONTIME_OUT1"
        Me.ComboBox_ONTIME_OUT1.Size = New System.Drawing.Size(94, 21)
        Me.ComboBox_ONTIME_OUT1.TabIndex = 122
        Me.ToolTip1.SetToolTip(Me.ComboBox_ONTIME_OUT1, "Output1 on-time")
        '
        'ComboBox_OUT2
        '
        Me.ComboBox_OUT2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_OUT2.FormattingEnabled = True
        Me.ComboBox_OUT2.Items.AddRange(New Object() {"DISABLED", "TIME", "ALTITUDE", "APOGEE-IMMEDIATELY ", "APOGEE-TIME DELAY", "APOGEE-ALTITUDE", "STAGE BURNOUT"})
        Me.ComboBox_OUT2.Location = New System.Drawing.Point(1106, 284)
        Me.ComboBox_OUT2.Name = "ComboBox_OUT2"
        Me.ComboBox_OUT2.Size = New System.Drawing.Size(160, 21)
        Me.ComboBox_OUT2.TabIndex = 123
        Me.ToolTip1.SetToolTip(Me.ComboBox_OUT2, resources.GetString("ComboBox_OUT2.ToolTip"))
        '
        'ComboBox_ONTIME_OUT2
        '
        Me.ComboBox_ONTIME_OUT2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_ONTIME_OUT2.FormattingEnabled = True
        Me.ComboBox_ONTIME_OUT2.Items.AddRange(New Object() {"0.1 sec", "0.2 sec", "0.5 sec", "0.8 sec", "1.0 sec", "1.5 sec", "2.0 sec", "2.5 sec", "3.0 sec", "3.5 sec", "4.0 sec", "4.5 sec", "5.0 sec"})
        Me.ComboBox_ONTIME_OUT2.Location = New System.Drawing.Point(1106, 333)
        Me.ComboBox_ONTIME_OUT2.Name = "ComboBox_ONTIME_OUT2"
        Me.ComboBox_ONTIME_OUT2.Size = New System.Drawing.Size(94, 21)
        Me.ComboBox_ONTIME_OUT2.TabIndex = 124
        Me.ToolTip1.SetToolTip(Me.ComboBox_ONTIME_OUT2, "Output2 on-time")
        '
        'ComboBox_BACKUP_BEFORE
        '
        Me.ComboBox_BACKUP_BEFORE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_BACKUP_BEFORE.FormattingEnabled = True
        Me.ComboBox_BACKUP_BEFORE.Items.AddRange(New Object() {"DISABLED", "FIRE"})
        Me.ComboBox_BACKUP_BEFORE.Location = New System.Drawing.Point(1106, 407)
        Me.ComboBox_BACKUP_BEFORE.Name = "ComboBox_BACKUP_BEFORE"
        Me.ComboBox_BACKUP_BEFORE.Size = New System.Drawing.Size(94, 21)
        Me.ComboBox_BACKUP_BEFORE.TabIndex = 125
        Me.ToolTip1.SetToolTip(Me.ComboBox_BACKUP_BEFORE, "1. DISABLED" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2.FIRE – Prior to firing Output1, it is checked for conductivity and " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "if it has been disconnected – the assumption is igniter1 won’t fir" & _
                "e, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "then Output2 will fire instead of Output1.")
        '
        'ComboBox_BACKUP_AFTER
        '
        Me.ComboBox_BACKUP_AFTER.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_BACKUP_AFTER.FormattingEnabled = True
        Me.ComboBox_BACKUP_AFTER.Items.AddRange(New Object() {"DISABLED", "FIRE"})
        Me.ComboBox_BACKUP_AFTER.Location = New System.Drawing.Point(1253, 407)
        Me.ComboBox_BACKUP_AFTER.Name = "ComboBox_BACKUP_AFTER"
        Me.ComboBox_BACKUP_AFTER.Size = New System.Drawing.Size(94, 21)
        Me.ComboBox_BACKUP_AFTER.TabIndex = 126
        Me.ToolTip1.SetToolTip(Me.ComboBox_BACKUP_AFTER, resources.GetString("ComboBox_BACKUP_AFTER.ToolTip"))
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(7, 12)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton1.TabIndex = 127
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.UseVisualStyleBackColor = True
        Me.RadioButton1.Visible = False
        '
        'Label_Gavg
        '
        Me.Label_Gavg.AutoSize = True
        Me.Label_Gavg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label_Gavg.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label_Gavg.Location = New System.Drawing.Point(806, 702)
        Me.Label_Gavg.Name = "Label_Gavg"
        Me.Label_Gavg.Size = New System.Drawing.Size(42, 15)
        Me.Label_Gavg.TabIndex = 175
        Me.Label_Gavg.Text = "Gavg="
        Me.ToolTip1.SetToolTip(Me.Label_Gavg, "Average acceleration from start to burnout")
        '
        'Label_ALgma
        '
        Me.Label_ALgma.AutoSize = True
        Me.Label_ALgma.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label_ALgma.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label_ALgma.Location = New System.Drawing.Point(806, 681)
        Me.Label_ALgma.Name = "Label_ALgma"
        Me.Label_ALgma.Size = New System.Drawing.Size(53, 15)
        Me.Label_ALgma.TabIndex = 174
        Me.Label_ALgma.Text = "ALgma="
        Me.ToolTip1.SetToolTip(Me.Label_ALgma, "Maximum acceleration altitude")
        '
        'Label_Tgmax
        '
        Me.Label_Tgmax.AutoSize = True
        Me.Label_Tgmax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label_Tgmax.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label_Tgmax.Location = New System.Drawing.Point(806, 660)
        Me.Label_Tgmax.Name = "Label_Tgmax"
        Me.Label_Tgmax.Size = New System.Drawing.Size(52, 15)
        Me.Label_Tgmax.TabIndex = 173
        Me.Label_Tgmax.Text = "Tgmax="
        Me.ToolTip1.SetToolTip(Me.Label_Tgmax, "Maximum acceleration timestamp")
        '
        'Label_Gmax
        '
        Me.Label_Gmax.AutoSize = True
        Me.Label_Gmax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label_Gmax.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label_Gmax.Location = New System.Drawing.Point(806, 639)
        Me.Label_Gmax.Name = "Label_Gmax"
        Me.Label_Gmax.Size = New System.Drawing.Size(47, 15)
        Me.Label_Gmax.TabIndex = 172
        Me.Label_Gmax.Text = "Gmax="
        Me.ToolTip1.SetToolTip(Me.Label_Gmax, "Maximum acceleration")
        '
        'Label_Tfso
        '
        Me.Label_Tfso.AutoSize = True
        Me.Label_Tfso.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label_Tfso.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label_Tfso.Location = New System.Drawing.Point(677, 702)
        Me.Label_Tfso.Name = "Label_Tfso"
        Me.Label_Tfso.Size = New System.Drawing.Size(37, 15)
        Me.Label_Tfso.TabIndex = 170
        Me.Label_Tfso.Text = "Tfso="
        Me.ToolTip1.SetToolTip(Me.Label_Tfso, "Firing second output timestamp")
        '
        'Label_Vmde
        '
        Me.Label_Vmde.AutoSize = True
        Me.Label_Vmde.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label_Vmde.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label_Vmde.Location = New System.Drawing.Point(543, 702)
        Me.Label_Vmde.Name = "Label_Vmde"
        Me.Label_Vmde.Size = New System.Drawing.Size(46, 15)
        Me.Label_Vmde.TabIndex = 171
        Me.Label_Vmde.Text = "Vmde="
        Me.ToolTip1.SetToolTip(Me.Label_Vmde, "Maximum descending speed")
        '
        'Label_Tffo
        '
        Me.Label_Tffo.AutoSize = True
        Me.Label_Tffo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label_Tffo.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label_Tffo.Location = New System.Drawing.Point(677, 681)
        Me.Label_Tffo.Name = "Label_Tffo"
        Me.Label_Tffo.Size = New System.Drawing.Size(34, 15)
        Me.Label_Tffo.TabIndex = 168
        Me.Label_Tffo.Text = "Tffo="
        Me.ToolTip1.SetToolTip(Me.Label_Tffo, "Firing first output timestamp")
        '
        'Label_Vdes
        '
        Me.Label_Vdes.AutoSize = True
        Me.Label_Vdes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label_Vdes.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label_Vdes.Location = New System.Drawing.Point(543, 681)
        Me.Label_Vdes.Name = "Label_Vdes"
        Me.Label_Vdes.Size = New System.Drawing.Size(41, 15)
        Me.Label_Vdes.TabIndex = 169
        Me.Label_Vdes.Text = "Vdes="
        Me.ToolTip1.SetToolTip(Me.Label_Vdes, "Average descending speed")
        '
        'Label_ALfso
        '
        Me.Label_ALfso.AutoSize = True
        Me.Label_ALfso.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label_ALfso.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label_ALfso.Location = New System.Drawing.Point(677, 660)
        Me.Label_ALfso.Name = "Label_ALfso"
        Me.Label_ALfso.Size = New System.Drawing.Size(44, 15)
        Me.Label_ALfso.TabIndex = 166
        Me.Label_ALfso.Text = "ALfso="
        Me.ToolTip1.SetToolTip(Me.Label_ALfso, "Firing second output altitude")
        '
        'Label_ALffo
        '
        Me.Label_ALffo.AutoSize = True
        Me.Label_ALffo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label_ALffo.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label_ALffo.Location = New System.Drawing.Point(677, 639)
        Me.Label_ALffo.Name = "Label_ALffo"
        Me.Label_ALffo.Size = New System.Drawing.Size(41, 15)
        Me.Label_ALffo.TabIndex = 164
        Me.Label_ALffo.Text = "ALffo="
        Me.ToolTip1.SetToolTip(Me.Label_ALffo, "Firing first output altitude")
        '
        'Label_Vmas
        '
        Me.Label_Vmas.AutoSize = True
        Me.Label_Vmas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label_Vmas.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label_Vmas.Location = New System.Drawing.Point(543, 660)
        Me.Label_Vmas.Name = "Label_Vmas"
        Me.Label_Vmas.Size = New System.Drawing.Size(45, 15)
        Me.Label_Vmas.TabIndex = 167
        Me.Label_Vmas.Text = "Vmas="
        Me.ToolTip1.SetToolTip(Me.Label_Vmas, "Maximum ascending speed")
        '
        'Label_Vasc
        '
        Me.Label_Vasc.AutoSize = True
        Me.Label_Vasc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label_Vasc.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label_Vasc.Location = New System.Drawing.Point(543, 639)
        Me.Label_Vasc.Name = "Label_Vasc"
        Me.Label_Vasc.Size = New System.Drawing.Size(40, 15)
        Me.Label_Vasc.TabIndex = 165
        Me.Label_Vasc.Text = "Vasc="
        Me.ToolTip1.SetToolTip(Me.Label_Vasc, "Average ascending speed")
        '
        'Label_Tdes
        '
        Me.Label_Tdes.AutoSize = True
        Me.Label_Tdes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label_Tdes.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label_Tdes.Location = New System.Drawing.Point(417, 702)
        Me.Label_Tdes.Name = "Label_Tdes"
        Me.Label_Tdes.Size = New System.Drawing.Size(41, 15)
        Me.Label_Tdes.TabIndex = 163
        Me.Label_Tdes.Text = "Tdes="
        Me.ToolTip1.SetToolTip(Me.Label_Tdes, "Time to descent")
        '
        'Label_Tasc
        '
        Me.Label_Tasc.AutoSize = True
        Me.Label_Tasc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label_Tasc.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label_Tasc.Location = New System.Drawing.Point(417, 681)
        Me.Label_Tasc.Name = "Label_Tasc"
        Me.Label_Tasc.Size = New System.Drawing.Size(40, 15)
        Me.Label_Tasc.TabIndex = 162
        Me.Label_Tasc.Text = "Tasc="
        Me.ToolTip1.SetToolTip(Me.Label_Tasc, "Time to apogee")
        '
        'Label_ALvma
        '
        Me.Label_ALvma.AutoSize = True
        Me.Label_ALvma.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label_ALvma.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label_ALvma.Location = New System.Drawing.Point(417, 660)
        Me.Label_ALvma.Name = "Label_ALvma"
        Me.Label_ALvma.Size = New System.Drawing.Size(51, 15)
        Me.Label_ALvma.TabIndex = 161
        Me.Label_ALvma.Text = "ALvma="
        Me.ToolTip1.SetToolTip(Me.Label_ALvma, "Altitude at maximum speed")
        '
        'Label_ALmax
        '
        Me.Label_ALmax.AutoSize = True
        Me.Label_ALmax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label_ALmax.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label_ALmax.Location = New System.Drawing.Point(417, 639)
        Me.Label_ALmax.Name = "Label_ALmax"
        Me.Label_ALmax.Size = New System.Drawing.Size(52, 15)
        Me.Label_ALmax.TabIndex = 160
        Me.Label_ALmax.Text = "ALmax="
        Me.ToolTip1.SetToolTip(Me.Label_ALmax, "Maximum altitude")
        '
        'Label_Xep
        '
        Me.Label_Xep.AutoSize = True
        Me.Label_Xep.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label_Xep.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label_Xep.Location = New System.Drawing.Point(342, 704)
        Me.Label_Xep.Name = "Label_Xep"
        Me.Label_Xep.Size = New System.Drawing.Size(36, 15)
        Me.Label_Xep.TabIndex = 159
        Me.Label_Xep.Text = "Xep="
        Me.ToolTip1.SetToolTip(Me.Label_Xep, "This data record position is considered as end of the flight")
        '
        'Label_Xsp
        '
        Me.Label_Xsp.AutoSize = True
        Me.Label_Xsp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label_Xsp.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label_Xsp.Location = New System.Drawing.Point(285, 704)
        Me.Label_Xsp.Name = "Label_Xsp"
        Me.Label_Xsp.Size = New System.Drawing.Size(35, 15)
        Me.Label_Xsp.TabIndex = 158
        Me.Label_Xsp.Text = "Xsp="
        Me.ToolTip1.SetToolTip(Me.Label_Xsp, "This data record position is considered as start of the flight")
        '
        'Button_PLOT
        '
        Me.Button_PLOT.Location = New System.Drawing.Point(235, 696)
        Me.Button_PLOT.Name = "Button_PLOT"
        Me.Button_PLOT.Size = New System.Drawing.Size(46, 23)
        Me.Button_PLOT.TabIndex = 149
        Me.Button_PLOT.Text = "PLOT"
        Me.Button_PLOT.UseVisualStyleBackColor = True
        '
        'TextBox_Ymax
        '
        Me.TextBox_Ymax.Location = New System.Drawing.Point(355, 669)
        Me.TextBox_Ymax.Name = "TextBox_Ymax"
        Me.TextBox_Ymax.Size = New System.Drawing.Size(46, 20)
        Me.TextBox_Ymax.TabIndex = 157
        Me.ToolTip1.SetToolTip(Me.TextBox_Ymax, "Manually set up the upper chart Y-axis")
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label21.Location = New System.Drawing.Point(316, 673)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(39, 13)
        Me.Label21.TabIndex = 156
        Me.Label21.Text = "Ymax="
        '
        'TextBox_Ymin
        '
        Me.TextBox_Ymin.Location = New System.Drawing.Point(355, 641)
        Me.TextBox_Ymin.Name = "TextBox_Ymin"
        Me.TextBox_Ymin.Size = New System.Drawing.Size(46, 20)
        Me.TextBox_Ymin.TabIndex = 155
        Me.ToolTip1.SetToolTip(Me.TextBox_Ymin, "Manually set up the lower chart Y-axis")
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label20.Location = New System.Drawing.Point(316, 645)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(36, 13)
        Me.Label20.TabIndex = 154
        Me.Label20.Text = "Ymin="
        '
        'TextBox_Xmax
        '
        Me.TextBox_Xmax.Location = New System.Drawing.Point(268, 669)
        Me.TextBox_Xmax.Name = "TextBox_Xmax"
        Me.TextBox_Xmax.Size = New System.Drawing.Size(46, 20)
        Me.TextBox_Xmax.TabIndex = 153
        Me.ToolTip1.SetToolTip(Me.TextBox_Xmax, "Manually set up the end of flight data record position")
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label19.Location = New System.Drawing.Point(232, 673)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(39, 13)
        Me.Label19.TabIndex = 152
        Me.Label19.Text = "Xmax="
        '
        'TextBox_Xmin
        '
        Me.TextBox_Xmin.Location = New System.Drawing.Point(268, 641)
        Me.TextBox_Xmin.Name = "TextBox_Xmin"
        Me.TextBox_Xmin.Size = New System.Drawing.Size(46, 20)
        Me.TextBox_Xmin.TabIndex = 150
        Me.ToolTip1.SetToolTip(Me.TextBox_Xmin, "Manually set up the start of flight data record position")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label14.Location = New System.Drawing.Point(232, 645)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(36, 13)
        Me.Label14.TabIndex = 151
        Me.Label14.Text = "Xmin="
        '
        'Label_Tbo
        '
        Me.Label_Tbo.AutoSize = True
        Me.Label_Tbo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label_Tbo.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label_Tbo.Location = New System.Drawing.Point(943, 639)
        Me.Label_Tbo.Name = "Label_Tbo"
        Me.Label_Tbo.Size = New System.Drawing.Size(35, 15)
        Me.Label_Tbo.TabIndex = 176
        Me.Label_Tbo.Text = "Tbo="
        Me.ToolTip1.SetToolTip(Me.Label_Tbo, "Burnout timestamp")
        '
        'Label_ALbo
        '
        Me.Label_ALbo.AutoSize = True
        Me.Label_ALbo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label_ALbo.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label_ALbo.Location = New System.Drawing.Point(943, 660)
        Me.Label_ALbo.Name = "Label_ALbo"
        Me.Label_ALbo.Size = New System.Drawing.Size(42, 15)
        Me.Label_ALbo.TabIndex = 177
        Me.Label_ALbo.Text = "ALbo="
        Me.ToolTip1.SetToolTip(Me.Label_ALbo, "Altitude at burnout")
        '
        'Label_Vbo
        '
        Me.Label_Vbo.AutoSize = True
        Me.Label_Vbo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label_Vbo.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label_Vbo.Location = New System.Drawing.Point(943, 681)
        Me.Label_Vbo.Name = "Label_Vbo"
        Me.Label_Vbo.Size = New System.Drawing.Size(35, 15)
        Me.Label_Vbo.TabIndex = 178
        Me.Label_Vbo.Text = "Vbo="
        Me.ToolTip1.SetToolTip(Me.Label_Vbo, "Speed at burnout")
        '
        'Label_Tvmax
        '
        Me.Label_Tvmax.AutoSize = True
        Me.Label_Tvmax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label_Tvmax.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label_Tvmax.Location = New System.Drawing.Point(943, 702)
        Me.Label_Tvmax.Name = "Label_Tvmax"
        Me.Label_Tvmax.Size = New System.Drawing.Size(50, 15)
        Me.Label_Tvmax.TabIndex = 179
        Me.Label_Tvmax.Text = "Tvmax="
        Me.ToolTip1.SetToolTip(Me.Label_Tvmax, "Maximum speed timestamp")
        '
        'TextBox_Progress
        '
        Me.TextBox_Progress.BackColor = System.Drawing.Color.Navy
        Me.TextBox_Progress.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox_Progress.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Progress.ForeColor = System.Drawing.Color.Red
        Me.TextBox_Progress.Location = New System.Drawing.Point(7, 246)
        Me.TextBox_Progress.Name = "TextBox_Progress"
        Me.TextBox_Progress.ReadOnly = True
        Me.TextBox_Progress.Size = New System.Drawing.Size(199, 33)
        Me.TextBox_Progress.TabIndex = 180
        Me.TextBox_Progress.Text = "0%"
        Me.TextBox_Progress.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox_Progress.Visible = False
        '
        'GARVEVEL_APP
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Navy
        Me.ClientSize = New System.Drawing.Size(1353, 725)
        Me.Controls.Add(Me.TextBox_Progress)
        Me.Controls.Add(Me.Label_Tvmax)
        Me.Controls.Add(Me.Label_Vbo)
        Me.Controls.Add(Me.Label_ALbo)
        Me.Controls.Add(Me.Label_Tbo)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label_Gavg)
        Me.Controls.Add(Me.Label_ALgma)
        Me.Controls.Add(Me.Label_Tgmax)
        Me.Controls.Add(Me.Label_Gmax)
        Me.Controls.Add(Me.Label_Tfso)
        Me.Controls.Add(Me.Label_Vmde)
        Me.Controls.Add(Me.Label_Tffo)
        Me.Controls.Add(Me.Label_Vdes)
        Me.Controls.Add(Me.Label_ALfso)
        Me.Controls.Add(Me.Label_ALffo)
        Me.Controls.Add(Me.Label_Vmas)
        Me.Controls.Add(Me.Label_Vasc)
        Me.Controls.Add(Me.Label_Tdes)
        Me.Controls.Add(Me.Label_Tasc)
        Me.Controls.Add(Me.Label_ALvma)
        Me.Controls.Add(Me.Label_ALmax)
        Me.Controls.Add(Me.Label_Xep)
        Me.Controls.Add(Me.Button_PLOT)
        Me.Controls.Add(Me.TextBox_Ymax)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.TextBox_Ymin)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.TextBox_Xmax)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.TextBox_Xmin)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.ComboBox_BACKUP_AFTER)
        Me.Controls.Add(Me.ComboBox_BACKUP_BEFORE)
        Me.Controls.Add(Me.ComboBox_ONTIME_OUT2)
        Me.Controls.Add(Me.ComboBox_OUT2)
        Me.Controls.Add(Me.ComboBox_ONTIME_OUT1)
        Me.Controls.Add(Me.ComboBox_OUT1)
        Me.Controls.Add(Me.Button_APPLY_ACC)
        Me.Controls.Add(Me.Button_READ_ACC)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBox_OUT2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Button_Image)
        Me.Controls.Add(Me.Label_ACC_MAX)
        Me.Controls.Add(Me.Label_ACC_CUR)
        Me.Controls.Add(Me.Label_ACC_MIN)
        Me.Controls.Add(Me.Label_ALT_MAX)
        Me.Controls.Add(Me.Label_ALT_CUR)
        Me.Controls.Add(Me.Label_ALT_MIN)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TextBox_LIVE_INTERVAL)
        Me.Controls.Add(Me.CheckBox_ALT_LIVE)
        Me.Controls.Add(Me.CheckBox_PRE_LIVE)
        Me.Controls.Add(Me.CheckBox_ACC_LIVE)
        Me.Controls.Add(Me.Label_PRE_MAX)
        Me.Controls.Add(Me.Label_PRE_CUR)
        Me.Controls.Add(Me.Label_PRE_MIN)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Button_RUN)
        Me.Controls.Add(Me.TextBox_LIVE_ALT)
        Me.Controls.Add(Me.TextBox_LIVE_PRE)
        Me.Controls.Add(Me.TextBox_LIVE_ACC)
        Me.Controls.Add(Me.Button_CLEAR)
        Me.Controls.Add(Me.TextBox_INPUT)
        Me.Controls.Add(Me.CheckBox_ACC_CAL_90)
        Me.Controls.Add(Me.CheckBox_ACC_CAL_270)
        Me.Controls.Add(Me.CheckBox_ACC_CAL_180)
        Me.Controls.Add(Me.CheckBox_ACC_CAL_0)
        Me.Controls.Add(Me.TextBox_ACC_CAL_180)
        Me.Controls.Add(Me.TextBox_ACC_CAL_0)
        Me.Controls.Add(Me.TextBox_ACC_CAL_90)
        Me.Controls.Add(Me.TextBox_ACC_CAL_270)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TextBox_OUT1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button_APLLY_SETTINGS)
        Me.Controls.Add(Me.Button_READ_SETTINGS)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.RadioButton_SAVE)
        Me.Controls.Add(Me.RadioButton_OPEN)
        Me.Controls.Add(Me.RadioButton_FORMAT_MEMORY)
        Me.Controls.Add(Me.RadioButton_DOWNLOAD_MEMORY)
        Me.Controls.Add(Me.RadioButton_REAL_TIME)
        Me.Controls.Add(Me.RadioButton_SETTINGS)
        Me.Controls.Add(Me.Button_BREO_M)
        Me.Controls.Add(Me.Label_Xsp)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(1359, 753)
        Me.MinimumSize = New System.Drawing.Size(1359, 753)
        Me.Name = "GARVEVEL_APP"
        Me.Text = "GARVEVEL BREO M/N   (Jane Roe ©) "
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.Chart_ALT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.Chart_PRE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.Chart_ACC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.Chart_VEL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region


End Class

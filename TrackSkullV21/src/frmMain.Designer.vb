Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnFilter = New System.Windows.Forms.Button()
        Me.btnJSConnect = New System.Windows.Forms.Button()
        Me.btnCenter = New System.Windows.Forms.Button()
        Me.tbSmoothing = New System.Windows.Forms.TrackBar()
        Me.numTimeAdj = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rbTimeAdjust = New System.Windows.Forms.RadioButton()
        Me.rbAudioSync = New System.Windows.Forms.RadioButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.radJoystick = New System.Windows.Forms.RadioButton()
        Me.radCamera = New System.Windows.Forms.RadioButton()
        Me.cmbRatio = New System.Windows.Forms.ComboBox()
        Me.btnIRConnect = New System.Windows.Forms.Button()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.btnPuppetOptions = New System.Windows.Forms.Button()
        Me.pnl3 = New System.Windows.Forms.Panel()
        Me.pnl2 = New System.Windows.Forms.Panel()
        Me.pnl1 = New System.Windows.Forms.Panel()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.cmbFilterHT = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbFilterJS = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.lblIRStatus = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblJSStatus = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.tbAxisC = New System.Windows.Forms.TrackBar()
        Me.tbAxisB = New System.Windows.Forms.TrackBar()
        Me.lblAxisB = New System.Windows.Forms.Label()
        Me.lblAxisC = New System.Windows.Forms.Label()
        Me.tbAxisA = New System.Windows.Forms.TrackBar()
        Me.lblAxisA = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblNoDots = New System.Windows.Forms.Label()
        Me.txt_FPS = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LoadAudioFile = New System.Windows.Forms.OpenFileDialog()
        Me.tmrPuppet = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestCommunicationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.SendDebugInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TriggersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DebugToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserGuideonlineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmrRecord = New System.Windows.Forms.Timer(Me.components)
        Me.tmrFPS = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblRecording = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tmrJoyStick = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblBright = New System.Windows.Forms.Label()
        Me.mnuContextEYES = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RedROr1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GreenGOr2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BlueBOr3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AmberAOr4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrangeOOr5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CyanCOr6ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MagentaMOr7ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurplePOr8ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TealTOr9ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BlackBOr0ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BrightnessKeyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Off0ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SlowStrobe1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FastStrobe2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Dimmest3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Dimmer4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Dim5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Moderate6ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Bright7ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Brighter8ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Brightest9ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.wmPlayer = New AxWMPLib.AxWindowsMediaPlayer()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnReplay = New System.Windows.Forms.Button()
        Me.btnStop = New System.Windows.Forms.Button()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.cmbBaudRate = New System.Windows.Forms.ComboBox()
        Me.lblBaudRate = New System.Windows.Forms.Label()
        Me.cmbCOMPort = New System.Windows.Forms.ComboBox()
        Me.lblComPort = New System.Windows.Forms.Label()
        Me.cmbCard = New System.Windows.Forms.ComboBox()
        Me.lblController = New System.Windows.Forms.Label()
        Me.gbPuppet = New System.Windows.Forms.GroupBox()
        CType(Me.tbSmoothing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTimeAdj, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.tbAxisC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbAxisB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbAxisA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.mnuContextEYES.SuspendLayout()
        CType(Me.wmPlayer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbPuppet.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip
        '
        Me.ToolTip.AutoPopDelay = 15000
        Me.ToolTip.InitialDelay = 500
        Me.ToolTip.IsBalloon = True
        Me.ToolTip.ReshowDelay = 100
        '
        'btnFilter
        '
        Me.btnFilter.Location = New System.Drawing.Point(6, 62)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.Size = New System.Drawing.Size(174, 23)
        Me.btnFilter.TabIndex = 69
        Me.btnFilter.Text = "View Filter Levels"
        Me.ToolTip.SetToolTip(Me.btnFilter, "See a visual representation of the filter levels.")
        Me.btnFilter.UseVisualStyleBackColor = True
        '
        'btnJSConnect
        '
        Me.btnJSConnect.Image = My.Resources.Resources.icons8_disconnected_16
        Me.btnJSConnect.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnJSConnect.Location = New System.Drawing.Point(6, 18)
        Me.btnJSConnect.Name = "btnJSConnect"
        Me.btnJSConnect.Size = New System.Drawing.Size(103, 23)
        Me.btnJSConnect.TabIndex = 47
        Me.btnJSConnect.Text = "Connect"
        Me.ToolTip.SetToolTip(Me.btnJSConnect, "Connect / Disconnect from Joystick")
        Me.btnJSConnect.UseVisualStyleBackColor = True
        '
        'btnCenter
        '
        Me.btnCenter.Location = New System.Drawing.Point(6, 68)
        Me.btnCenter.Name = "btnCenter"
        Me.btnCenter.Size = New System.Drawing.Size(101, 23)
        Me.btnCenter.TabIndex = 93
        Me.btnCenter.Text = "Center"
        Me.ToolTip.SetToolTip(Me.btnCenter, "Click to center Head Tracking")
        Me.btnCenter.UseVisualStyleBackColor = True
        '
        'tbSmoothing
        '
        Me.tbSmoothing.LargeChange = 2
        Me.tbSmoothing.Location = New System.Drawing.Point(85, 96)
        Me.tbSmoothing.Maximum = 4
        Me.tbSmoothing.Name = "tbSmoothing"
        Me.tbSmoothing.Size = New System.Drawing.Size(94, 45)
        Me.tbSmoothing.TabIndex = 92
        Me.ToolTip.SetToolTip(Me.tbSmoothing, "Increasing this will smooth head movements but may cause delayed responses.")
        Me.tbSmoothing.Value = 1
        '
        'numTimeAdj
        '
        Me.numTimeAdj.DecimalPlaces = 1
        Me.numTimeAdj.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numTimeAdj.Location = New System.Drawing.Point(19, 65)
        Me.numTimeAdj.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.numTimeAdj.Minimum = New Decimal(New Integer() {150, 0, 0, -2147418112})
        Me.numTimeAdj.Name = "numTimeAdj"
        Me.numTimeAdj.Size = New System.Drawing.Size(51, 20)
        Me.numTimeAdj.TabIndex = 0
        Me.numTimeAdj.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip.SetToolTip(Me.numTimeAdj, resources.GetString("numTimeAdj.ToolTip"))
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rbTimeAdjust)
        Me.GroupBox3.Controls.Add(Me.rbAudioSync)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.numTimeAdj)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 290)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(113, 91)
        Me.GroupBox3.TabIndex = 103
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Time Setting"
        Me.ToolTip.SetToolTip(Me.GroupBox3, "If you notice your import from TrackSkull run a little slow or fast in VSA," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "use this to adjust t" &
        "he speed by which the TrackIR or Joystick data is recorded.")
        '
        'rbTimeAdjust
        '
        Me.rbTimeAdjust.AutoSize = True
        Me.rbTimeAdjust.Location = New System.Drawing.Point(6, 44)
        Me.rbTimeAdjust.Name = "rbTimeAdjust"
        Me.rbTimeAdjust.Size = New System.Drawing.Size(88, 17)
        Me.rbTimeAdjust.TabIndex = 71
        Me.rbTimeAdjust.Text = "% Adjustment"
        Me.ToolTip.SetToolTip(Me.rbTimeAdjust, "Positive Percentage (%) = extended in VSA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Negative Percentage " &
        "(%) = shortened in VSA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Default" &
        " = 0.0%" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.rbTimeAdjust.UseVisualStyleBackColor = True
        '
        'rbAudioSync
        '
        Me.rbAudioSync.AutoSize = True
        Me.rbAudioSync.Checked = True
        Me.rbAudioSync.Location = New System.Drawing.Point(6, 19)
        Me.rbAudioSync.Name = "rbAudioSync"
        Me.rbAudioSync.Size = New System.Drawing.Size(101, 17)
        Me.rbAudioSync.TabIndex = 70
        Me.rbAudioSync.TabStop = True
        Me.rbAudioSync.Text = "Sync with Audio"
        Me.ToolTip.SetToolTip(Me.rbAudioSync, "TrackSkull will use the playback time of the playing audio" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " to better syncr" &
        "onize your recording to the audio when" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "imported into VSA." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.rbAudioSync.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(70, 69)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 13)
        Me.Label9.TabIndex = 69
        Me.Label9.Text = "%"
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.Black
        Me.GroupBox8.Controls.Add(Me.radJoystick)
        Me.GroupBox8.Controls.Add(Me.radCamera)
        Me.GroupBox8.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.GroupBox8.Location = New System.Drawing.Point(510, 318)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(72, 61)
        Me.GroupBox8.TabIndex = 112
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Source"
        Me.ToolTip.SetToolTip(Me.GroupBox8, "Select the device that will control this feedback display")
        '
        'radJoystick
        '
        Me.radJoystick.AutoSize = True
        Me.radJoystick.Checked = True
        Me.radJoystick.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.radJoystick.Location = New System.Drawing.Point(6, 37)
        Me.radJoystick.Name = "radJoystick"
        Me.radJoystick.Size = New System.Drawing.Size(63, 17)
        Me.radJoystick.TabIndex = 1
        Me.radJoystick.TabStop = True
        Me.radJoystick.Text = "Joystick"
        Me.radJoystick.UseVisualStyleBackColor = True
        '
        'radCamera
        '
        Me.radCamera.AutoSize = True
        Me.radCamera.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.radCamera.Location = New System.Drawing.Point(6, 14)
        Me.radCamera.Name = "radCamera"
        Me.radCamera.Size = New System.Drawing.Size(61, 17)
        Me.radCamera.TabIndex = 0
        Me.radCamera.Text = "Camera"
        Me.radCamera.UseVisualStyleBackColor = True
        '
        'cmbRatio
        '
        Me.cmbRatio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRatio.Items.AddRange(New Object() {"1:1", "1:2"})
        Me.cmbRatio.Location = New System.Drawing.Point(53, 97)
        Me.cmbRatio.Name = "cmbRatio"
        Me.cmbRatio.Size = New System.Drawing.Size(53, 21)
        Me.cmbRatio.TabIndex = 94
        Me.ToolTip.SetToolTip(Me.cmbRatio, "1:1 = Default ratio" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1:2 = Smaller range of motion")
        '
        'btnIRConnect
        '
        Me.btnIRConnect.Image = My.Resources.Resources.icons8_disconnected_16
        Me.btnIRConnect.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnIRConnect.Location = New System.Drawing.Point(6, 16)
        Me.btnIRConnect.Name = "btnIRConnect"
        Me.btnIRConnect.Size = New System.Drawing.Size(101, 23)
        Me.btnIRConnect.TabIndex = 96
        Me.btnIRConnect.Text = "Connect"
        Me.ToolTip.SetToolTip(Me.btnIRConnect, "Connect / Disconnect from TrackIR Camera")
        Me.btnIRConnect.UseVisualStyleBackColor = True
        '
        'btnConnect
        '
        Me.btnConnect.Image = My.Resources.Resources.icons8_disconnected_30
        Me.btnConnect.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConnect.Location = New System.Drawing.Point(130, 101)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.btnConnect.Size = New System.Drawing.Size(154, 41)
        Me.btnConnect.TabIndex = 46
        Me.btnConnect.Text = "  Click to Connect"
        Me.btnConnect.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnConnect.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip.SetToolTip(Me.btnConnect, "Connect / Disconnect from Servo Controller")
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'btnRefresh
        '
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(286, 45)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(45, 21)
        Me.btnRefresh.TabIndex = 50
        Me.btnRefresh.Text = "refresh"
        Me.ToolTip.SetToolTip(Me.btnRefresh, "Refresh the list of ComPorts" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If you connected your Servo Controller" &
        " after" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the application started, this may allow it to show up.")
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnPuppetOptions
        '
        Me.btnPuppetOptions.Location = New System.Drawing.Point(6, 19)
        Me.btnPuppetOptions.Name = "btnPuppetOptions"
        Me.btnPuppetOptions.Size = New System.Drawing.Size(111, 122)
        Me.btnPuppetOptions.TabIndex = 68
        Me.btnPuppetOptions.Text = "Servo Settings" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(for puppet mode)"
        Me.ToolTip.SetToolTip(Me.btnPuppetOptions, "Click here to enable and set the servo options (Max, Min, etc...)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for pu" &
        "ppet mode.")
        Me.btnPuppetOptions.UseVisualStyleBackColor = True
        '
        'pnl3
        '
        Me.pnl3.BackColor = System.Drawing.Color.Gainsboro
        Me.pnl3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl3.Location = New System.Drawing.Point(80, 63)
        Me.pnl3.Name = "pnl3"
        Me.pnl3.Size = New System.Drawing.Size(16, 16)
        Me.pnl3.TabIndex = 47
        '
        'pnl2
        '
        Me.pnl2.BackColor = System.Drawing.Color.Gainsboro
        Me.pnl2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl2.Location = New System.Drawing.Point(80, 41)
        Me.pnl2.Name = "pnl2"
        Me.pnl2.Size = New System.Drawing.Size(16, 16)
        Me.pnl2.TabIndex = 45
        '
        'pnl1
        '
        Me.pnl1.BackColor = System.Drawing.Color.Gainsboro
        Me.pnl1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl1.Location = New System.Drawing.Point(80, 19)
        Me.pnl1.Name = "pnl1"
        Me.pnl1.Size = New System.Drawing.Size(16, 16)
        Me.pnl1.TabIndex = 43
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Controls.Add(Me.tbSmoothing)
        Me.GroupBox6.Controls.Add(Me.Panel4)
        Me.GroupBox6.Controls.Add(Me.cmbFilterHT)
        Me.GroupBox6.Controls.Add(Me.btnFilter)
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.GroupBox6.Controls.Add(Me.cmbFilterJS)
        Me.GroupBox6.Controls.Add(Me.Label1)
        Me.GroupBox6.Location = New System.Drawing.Point(12, 395)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(186, 148)
        Me.GroupBox6.TabIndex = 70
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Input Tweaks"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label8.Location = New System.Drawing.Point(151, 128)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(27, 13)
        Me.Label8.TabIndex = 94
        Me.Label8.Text = "Max"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label7.Location = New System.Drawing.Point(80, 128)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 13)
        Me.Label7.TabIndex = 93
        Me.Label7.Text = "None"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(6, 100)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(81, 41)
        Me.Label6.TabIndex = 69
        Me.Label6.Text = "Head Tracking" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Smoothing:"
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(9, 91)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(170, 1)
        Me.Panel4.TabIndex = 91
        '
        'cmbFilterHT
        '
        Me.cmbFilterHT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFilterHT.FormattingEnabled = True
        Me.cmbFilterHT.Items.AddRange(New Object() {"No Filter", "Filter 1", "Filter 2", "Filter 3"})
        Me.cmbFilterHT.Location = New System.Drawing.Point(85, 12)
        Me.cmbFilterHT.Name = "cmbFilterHT"
        Me.cmbFilterHT.Size = New System.Drawing.Size(95, 21)
        Me.cmbFilterHT.TabIndex = 49
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 52
        Me.Label2.Text = "Joystick:"
        '
        'cmbFilterJS
        '
        Me.cmbFilterJS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFilterJS.FormattingEnabled = True
        Me.cmbFilterJS.Items.AddRange(New Object() {"No Filter", "Filter 1", "Filter 2", "Filter 3"})
        Me.cmbFilterJS.Location = New System.Drawing.Point(85, 37)
        Me.cmbFilterJS.Name = "cmbFilterJS"
        Me.cmbFilterJS.Size = New System.Drawing.Size(95, 21)
        Me.cmbFilterJS.TabIndex = 51
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 13)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "Head Tracking:"
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox7.Controls.Add(Me.lblIRStatus)
        Me.GroupBox7.Controls.Add(Me.btnIRConnect)
        Me.GroupBox7.Controls.Add(Me.Label10)
        Me.GroupBox7.Controls.Add(Me.cmbRatio)
        Me.GroupBox7.Controls.Add(Me.btnCenter)
        Me.GroupBox7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox7.Location = New System.Drawing.Point(11, 81)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(113, 124)
        Me.GroupBox7.TabIndex = 105
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Camera"
        '
        'lblIRStatus
        '
        Me.lblIRStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIRStatus.Location = New System.Drawing.Point(3, 40)
        Me.lblIRStatus.Name = "lblIRStatus"
        Me.lblIRStatus.Size = New System.Drawing.Size(107, 26)
        Me.lblIRStatus.TabIndex = 56
        Me.lblIRStatus.Text = "Currently not" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "connected..."
        Me.lblIRStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 94)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(39, 26)
        Me.Label10.TabIndex = 95
        Me.Label10.Text = "Motion" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ratio:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnJSConnect)
        Me.GroupBox1.Controls.Add(Me.lblJSStatus)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 211)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(113, 72)
        Me.GroupBox1.TabIndex = 104
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Joystick"
        '
        'lblJSStatus
        '
        Me.lblJSStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJSStatus.Location = New System.Drawing.Point(3, 43)
        Me.lblJSStatus.Name = "lblJSStatus"
        Me.lblJSStatus.Size = New System.Drawing.Size(107, 26)
        Me.lblJSStatus.TabIndex = 55
        Me.lblJSStatus.Text = "Currently not" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "connected..."
        Me.lblJSStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.tbAxisC)
        Me.GroupBox5.Controls.Add(Me.tbAxisB)
        Me.GroupBox5.Controls.Add(Me.lblAxisB)
        Me.GroupBox5.Controls.Add(Me.lblAxisC)
        Me.GroupBox5.Controls.Add(Me.tbAxisA)
        Me.GroupBox5.Controls.Add(Me.lblAxisA)
        Me.GroupBox5.Location = New System.Drawing.Point(551, 395)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(127, 148)
        Me.GroupBox5.TabIndex = 103
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Axis (Joystick)"
        '
        'tbAxisC
        '
        Me.tbAxisC.LargeChange = 10
        Me.tbAxisC.Location = New System.Drawing.Point(80, 12)
        Me.tbAxisC.Maximum = 100
        Me.tbAxisC.Name = "tbAxisC"
        Me.tbAxisC.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tbAxisC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbAxisC.Size = New System.Drawing.Size(45, 114)
        Me.tbAxisC.TabIndex = 59
        Me.tbAxisC.TickStyle = System.Windows.Forms.TickStyle.None
        Me.tbAxisC.Value = 50
        '
        'tbAxisB
        '
        Me.tbAxisB.LargeChange = 10
        Me.tbAxisB.Location = New System.Drawing.Point(48, 12)
        Me.tbAxisB.Maximum = 100
        Me.tbAxisB.Name = "tbAxisB"
        Me.tbAxisB.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tbAxisB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbAxisB.Size = New System.Drawing.Size(45, 114)
        Me.tbAxisB.TabIndex = 58
        Me.tbAxisB.TickStyle = System.Windows.Forms.TickStyle.None
        Me.tbAxisB.Value = 50
        '
        'lblAxisB
        '
        Me.lblAxisB.Location = New System.Drawing.Point(43, 124)
        Me.lblAxisB.Name = "lblAxisB"
        Me.lblAxisB.Size = New System.Drawing.Size(35, 20)
        Me.lblAxisB.TabIndex = 49
        Me.lblAxisB.Text = "0"
        Me.lblAxisB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAxisC
        '
        Me.lblAxisC.Location = New System.Drawing.Point(77, 124)
        Me.lblAxisC.Name = "lblAxisC"
        Me.lblAxisC.Size = New System.Drawing.Size(35, 20)
        Me.lblAxisC.TabIndex = 0
        Me.lblAxisC.Text = "0"
        Me.lblAxisC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbAxisA
        '
        Me.tbAxisA.LargeChange = 10
        Me.tbAxisA.Location = New System.Drawing.Point(16, 12)
        Me.tbAxisA.Maximum = 100
        Me.tbAxisA.Name = "tbAxisA"
        Me.tbAxisA.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tbAxisA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbAxisA.Size = New System.Drawing.Size(45, 114)
        Me.tbAxisA.TabIndex = 57
        Me.tbAxisA.TickStyle = System.Windows.Forms.TickStyle.None
        Me.tbAxisA.Value = 50
        '
        'lblAxisA
        '
        Me.lblAxisA.Location = New System.Drawing.Point(9, 124)
        Me.lblAxisA.Name = "lblAxisA"
        Me.lblAxisA.Size = New System.Drawing.Size(35, 20)
        Me.lblAxisA.TabIndex = 48
        Me.lblAxisA.Text = "0"
        Me.lblAxisA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.pnl3)
        Me.GroupBox4.Controls.Add(Me.pnl2)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.pnl1)
        Me.GroupBox4.Location = New System.Drawing.Point(684, 395)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(125, 88)
        Me.GroupBox4.TabIndex = 102
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Buttons (Joystick)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(27, 66)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 13)
        Me.Label5.TabIndex = 49
        Me.Label5.Text = "Button 3"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(27, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 13)
        Me.Label4.TabIndex = 48
        Me.Label4.Text = "Button 2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(27, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 44
        Me.Label3.Text = "Button 1"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblNoDots)
        Me.Panel1.Controls.Add(Me.txt_FPS)
        Me.Panel1.Location = New System.Drawing.Point(135, 81)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(355, 300)
        Me.Panel1.TabIndex = 96
        '
        'lblNoDots
        '
        Me.lblNoDots.AutoSize = True
        Me.lblNoDots.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoDots.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblNoDots.Location = New System.Drawing.Point(106, 0)
        Me.lblNoDots.Name = "lblNoDots"
        Me.lblNoDots.Size = New System.Drawing.Size(152, 16)
        Me.lblNoDots.TabIndex = 36
        Me.lblNoDots.Text = "TrackClip Out of Bounds"
        '
        'txt_FPS
        '
        Me.txt_FPS.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.txt_FPS.Location = New System.Drawing.Point(1, 281)
        Me.txt_FPS.Name = "txt_FPS"
        Me.txt_FPS.Size = New System.Drawing.Size(231, 18)
        Me.txt_FPS.TabIndex = 35
        Me.txt_FPS.Text = "FPS"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Black
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(507, 81)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(300, 300)
        Me.PictureBox1.TabIndex = 100
        Me.PictureBox1.TabStop = False
        '
        'LoadAudioFile
        '
        Me.LoadAudioFile.Filter = "Audio file|*.wav;*.mid;*.mp3|All files|*.*"
        Me.LoadAudioFile.Title = "Load Audio file (WAV, MP3, MIDI)"
        '
        'tmrPuppet
        '
        Me.tmrPuppet.Interval = 33
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(28, 28)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.AboutToolStripMenuItem, Me.TriggersToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(818, 24)
        Me.MenuStrip1.TabIndex = 46
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TestCommunicationToolStripMenuItem, Me.ToolStripSeparator5, Me.SettingsToolStripMenuItem, Me.ToolStripSeparator4, Me.SendDebugInfoToolStripMenuItem, Me.ToolStripSeparator1, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'TestCommunicationToolStripMenuItem
        '
        Me.TestCommunicationToolStripMenuItem.Name = "TestCommunicationToolStripMenuItem"
        Me.TestCommunicationToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.TestCommunicationToolStripMenuItem.Text = "Test Communication"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(182, 6)
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportToolStripMenuItem, Me.ExportToolStripMenuItem})
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'ImportToolStripMenuItem
        '
        Me.ImportToolStripMenuItem.Name = "ImportToolStripMenuItem"
        Me.ImportToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.ImportToolStripMenuItem.Text = "Import..."
        '
        'ExportToolStripMenuItem
        '
        Me.ExportToolStripMenuItem.Name = "ExportToolStripMenuItem"
        Me.ExportToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.ExportToolStripMenuItem.Text = "Export..."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(182, 6)
        '
        'SendDebugInfoToolStripMenuItem
        '
        Me.SendDebugInfoToolStripMenuItem.Name = "SendDebugInfoToolStripMenuItem"
        Me.SendDebugInfoToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.SendDebugInfoToolStripMenuItem.Text = "Send Debug Report"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(182, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'TriggersToolStripMenuItem
        '
        Me.TriggersToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DebugToolStripMenuItem})
        Me.TriggersToolStripMenuItem.Name = "TriggersToolStripMenuItem"
        Me.TriggersToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.TriggersToolStripMenuItem.Text = "Triggers"
        Me.TriggersToolStripMenuItem.Visible = False
        '
        'DebugToolStripMenuItem
        '
        Me.DebugToolStripMenuItem.Name = "DebugToolStripMenuItem"
        Me.DebugToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.DebugToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.DebugToolStripMenuItem.Text = "Debug"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UserGuideonlineToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'UserGuideonlineToolStripMenuItem
        '
        Me.UserGuideonlineToolStripMenuItem.Name = "UserGuideonlineToolStripMenuItem"
        Me.UserGuideonlineToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.UserGuideonlineToolStripMenuItem.Text = "User Guide (online)"
        '
        'tmrRecord
        '
        Me.tmrRecord.Interval = 500
        '
        'tmrFPS
        '
        Me.tmrFPS.Enabled = True
        Me.tmrFPS.Interval = 500
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(28, 28)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblRecording})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 551)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(818, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 108
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblRecording
        '
        Me.lblRecording.BackColor = System.Drawing.SystemColors.Control
        Me.lblRecording.Name = "lblRecording"
        Me.lblRecording.Size = New System.Drawing.Size(16, 17)
        Me.lblRecording.Text = "..."
        '
        'tmrJoyStick
        '
        Me.tmrJoyStick.Interval = 33
        '
        'SaveFileDialog
        '
        Me.SaveFileDialog.FileName = "Settings.tss"
        Me.SaveFileDialog.Filter = "Settings File (.tss)|*.tss"
        Me.SaveFileDialog.Title = "Save export file and send to support@vendor.example if you are having issues"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.lblBright)
        Me.GroupBox2.Location = New System.Drawing.Point(686, 584)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(125, 54)
        Me.GroupBox2.TabIndex = 118
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Eye Color/Brightness"
        '
        'lblBright
        '
        Me.lblBright.BackColor = System.Drawing.Color.Black
        Me.lblBright.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBright.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblBright.Location = New System.Drawing.Point(3, 16)
        Me.lblBright.Name = "lblBright"
        Me.lblBright.Size = New System.Drawing.Size(119, 35)
        Me.lblBright.TabIndex = 0
        Me.lblBright.Text = "0"
        Me.lblBright.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'mnuContextEYES
        '
        Me.mnuContextEYES.ImageScalingSize = New System.Drawing.Size(28, 28)
        Me.mnuContextEYES.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.BrightnessKeyToolStripMenuItem})
        Me.mnuContextEYES.Name = "mnuContextEYES"
        Me.mnuContextEYES.Size = New System.Drawing.Size(154, 48)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RedROr1ToolStripMenuItem, Me.GreenGOr2ToolStripMenuItem, Me.BlueBOr3ToolStripMenuItem, Me.AmberAOr4ToolStripMenuItem, Me.OrangeOOr5ToolStripMenuItem, Me.CyanCOr6ToolStripMenuItem, Me.MagentaMOr7ToolStripMenuItem, Me.PurplePOr8ToolStripMenuItem, Me.TealTOr9ToolStripMenuItem, Me.BlackBOr0ToolStripMenuItem})
        Me.ToolStripMenuItem1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.ShowShortcutKeys = False
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(153, 22)
        Me.ToolStripMenuItem1.Text = "Color (Key)"
        '
        'RedROr1ToolStripMenuItem
        '
        Me.RedROr1ToolStripMenuItem.Name = "RedROr1ToolStripMenuItem"
        Me.RedROr1ToolStripMenuItem.ShowShortcutKeys = False
        Me.RedROr1ToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.RedROr1ToolStripMenuItem.Text = "Red (R)"
        '
        'GreenGOr2ToolStripMenuItem
        '
        Me.GreenGOr2ToolStripMenuItem.Name = "GreenGOr2ToolStripMenuItem"
        Me.GreenGOr2ToolStripMenuItem.ShowShortcutKeys = False
        Me.GreenGOr2ToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.GreenGOr2ToolStripMenuItem.Text = "Green (G)"
        '
        'BlueBOr3ToolStripMenuItem
        '
        Me.BlueBOr3ToolStripMenuItem.Name = "BlueBOr3ToolStripMenuItem"
        Me.BlueBOr3ToolStripMenuItem.ShowShortcutKeys = False
        Me.BlueBOr3ToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.BlueBOr3ToolStripMenuItem.Text = "Blue (B)"
        '
        'AmberAOr4ToolStripMenuItem
        '
        Me.AmberAOr4ToolStripMenuItem.Name = "AmberAOr4ToolStripMenuItem"
        Me.AmberAOr4ToolStripMenuItem.ShowShortcutKeys = False
        Me.AmberAOr4ToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.AmberAOr4ToolStripMenuItem.Text = "Amber (A)"
        '
        'OrangeOOr5ToolStripMenuItem
        '
        Me.OrangeOOr5ToolStripMenuItem.Name = "OrangeOOr5ToolStripMenuItem"
        Me.OrangeOOr5ToolStripMenuItem.ShowShortcutKeys = False
        Me.OrangeOOr5ToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.OrangeOOr5ToolStripMenuItem.Text = "Orange (O)"
        '
        'CyanCOr6ToolStripMenuItem
        '
        Me.CyanCOr6ToolStripMenuItem.Name = "CyanCOr6ToolStripMenuItem"
        Me.CyanCOr6ToolStripMenuItem.ShowShortcutKeys = False
        Me.CyanCOr6ToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.CyanCOr6ToolStripMenuItem.Text = "Cyan (C)"
        '
        'MagentaMOr7ToolStripMenuItem
        '
        Me.MagentaMOr7ToolStripMenuItem.Name = "MagentaMOr7ToolStripMenuItem"
        Me.MagentaMOr7ToolStripMenuItem.ShowShortcutKeys = False
        Me.MagentaMOr7ToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.MagentaMOr7ToolStripMenuItem.Text = "Magenta (M)"
        '
        'PurplePOr8ToolStripMenuItem
        '
        Me.PurplePOr8ToolStripMenuItem.Name = "PurplePOr8ToolStripMenuItem"
        Me.PurplePOr8ToolStripMenuItem.ShowShortcutKeys = False
        Me.PurplePOr8ToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.PurplePOr8ToolStripMenuItem.Text = "Purple (P)"
        '
        'TealTOr9ToolStripMenuItem
        '
        Me.TealTOr9ToolStripMenuItem.Name = "TealTOr9ToolStripMenuItem"
        Me.TealTOr9ToolStripMenuItem.ShowShortcutKeys = False
        Me.TealTOr9ToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.TealTOr9ToolStripMenuItem.Text = "Teal (T)"
        '
        'BlackBOr0ToolStripMenuItem
        '
        Me.BlackBOr0ToolStripMenuItem.Name = "BlackBOr0ToolStripMenuItem"
        Me.BlackBOr0ToolStripMenuItem.ShowShortcutKeys = False
        Me.BlackBOr0ToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.BlackBOr0ToolStripMenuItem.Text = "Black (X)"
        '
        'BrightnessKeyToolStripMenuItem
        '
        Me.BrightnessKeyToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Off0ToolStripMenuItem, Me.ToolStripSeparator2, Me.SlowStrobe1ToolStripMenuItem, Me.FastStrobe2ToolStripMenuItem, Me.ToolStripSeparator3, Me.Dimmest3ToolStripMenuItem, Me.Dimmer4ToolStripMenuItem, Me.Dim5ToolStripMenuItem, Me.Moderate6ToolStripMenuItem, Me.Bright7ToolStripMenuItem, Me.Brighter8ToolStripMenuItem, Me.Brightest9ToolStripMenuItem})
        Me.BrightnessKeyToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BrightnessKeyToolStripMenuItem.Name = "BrightnessKeyToolStripMenuItem"
        Me.BrightnessKeyToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.BrightnessKeyToolStripMenuItem.Text = "Brightness (Key)"
        '
        'Off0ToolStripMenuItem
        '
        Me.Off0ToolStripMenuItem.Name = "Off0ToolStripMenuItem"
        Me.Off0ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.Off0ToolStripMenuItem.Text = "Off (0)"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(145, 6)
        '
        'SlowStrobe1ToolStripMenuItem
        '
        Me.SlowStrobe1ToolStripMenuItem.Name = "SlowStrobe1ToolStripMenuItem"
        Me.SlowStrobe1ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.SlowStrobe1ToolStripMenuItem.Text = "Slow Strobe (1)"
        '
        'FastStrobe2ToolStripMenuItem
        '
        Me.FastStrobe2ToolStripMenuItem.Name = "FastStrobe2ToolStripMenuItem"
        Me.FastStrobe2ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.FastStrobe2ToolStripMenuItem.Text = "Fast Strobe (2)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(145, 6)
        '
        'Dimmest3ToolStripMenuItem
        '
        Me.Dimmest3ToolStripMenuItem.Name = "Dimmest3ToolStripMenuItem"
        Me.Dimmest3ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.Dimmest3ToolStripMenuItem.Text = "Dimmest (3)"
        '
        'Dimmer4ToolStripMenuItem
        '
        Me.Dimmer4ToolStripMenuItem.Name = "Dimmer4ToolStripMenuItem"
        Me.Dimmer4ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.Dimmer4ToolStripMenuItem.Text = "Dimmer (4)"
        '
        'Dim5ToolStripMenuItem
        '
        Me.Dim5ToolStripMenuItem.Name = "Dim5ToolStripMenuItem"
        Me.Dim5ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.Dim5ToolStripMenuItem.Text = "Dim (5)"
        '
        'Moderate6ToolStripMenuItem
        '
        Me.Moderate6ToolStripMenuItem.Name = "Moderate6ToolStripMenuItem"
        Me.Moderate6ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.Moderate6ToolStripMenuItem.Text = "Moderate (6)"
        '
        'Bright7ToolStripMenuItem
        '
        Me.Bright7ToolStripMenuItem.Name = "Bright7ToolStripMenuItem"
        Me.Bright7ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.Bright7ToolStripMenuItem.Text = "Bright (7)"
        '
        'Brighter8ToolStripMenuItem
        '
        Me.Brighter8ToolStripMenuItem.Name = "Brighter8ToolStripMenuItem"
        Me.Brighter8ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.Brighter8ToolStripMenuItem.Text = "Brighter (8)"
        '
        'Brightest9ToolStripMenuItem
        '
        Me.Brightest9ToolStripMenuItem.Name = "Brightest9ToolStripMenuItem"
        Me.Brightest9ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.Brightest9ToolStripMenuItem.Text = "Brightest (9)"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.BackColor = System.Drawing.Color.DarkOrange
        Me.ProgressBar1.Location = New System.Drawing.Point(588, 349)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(210, 23)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 120
        Me.ProgressBar1.Visible = False
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "Settings.tss"
        Me.OpenFileDialog.Filter = "Settings File (.tss)|*.tss"
        '
        'wmPlayer
        '
        Me.wmPlayer.Enabled = True
        Me.wmPlayer.Location = New System.Drawing.Point(569, 100)
        Me.wmPlayer.Name = "wmPlayer"
        Me.wmPlayer.OcxState = CType(resources.GetObject("wmPlayer.OcxState"), System.Windows.Forms.AxHost.State)
        Me.wmPlayer.Size = New System.Drawing.Size(124, 47)
        Me.wmPlayer.TabIndex = 107
        Me.wmPlayer.Visible = False
        '
        'btnSave
        '
        Me.btnSave.Image = My.Resources.Resources.icons8_export_40
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(696, 29)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(112, 47)
        Me.btnSave.TabIndex = 135
        Me.btnSave.Text = "Export"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnReplay
        '
        Me.btnReplay.Image = My.Resources.Resources.icons8_play_40
        Me.btnReplay.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReplay.Location = New System.Drawing.Point(473, 29)
        Me.btnReplay.Name = "btnReplay"
        Me.btnReplay.Size = New System.Drawing.Size(112, 47)
        Me.btnReplay.TabIndex = 134
        Me.btnReplay.Text = "Replay"
        Me.btnReplay.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnReplay.UseVisualStyleBackColor = True
        '
        'btnStop
        '
        Me.btnStop.Image = My.Resources.Resources.icons8_stop_40
        Me.btnStop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStop.Location = New System.Drawing.Point(355, 29)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(112, 47)
        Me.btnStop.TabIndex = 133
        Me.btnStop.Text = "Stop"
        Me.btnStop.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnStop.UseVisualStyleBackColor = True
        '
        'btnStart
        '
        Me.btnStart.Image = My.Resources.Resources.icons8_record_40
        Me.btnStart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStart.Location = New System.Drawing.Point(238, 29)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(112, 47)
        Me.btnStart.TabIndex = 132
        Me.btnStart.Text = "Record"
        Me.btnStart.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'btnBrowse
        '
        Me.btnBrowse.Image = CType(resources.GetObject("btnBrowse.Image"), System.Drawing.Image)
        Me.btnBrowse.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBrowse.Location = New System.Drawing.Point(12, 28)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(112, 47)
        Me.btnBrowse.TabIndex = 131
        Me.btnBrowse.Text = "Add Audio"
        Me.btnBrowse.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'cmbBaudRate
        '
        Me.cmbBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaudRate.FormattingEnabled = True
        Me.cmbBaudRate.Items.AddRange(New Object() {"9600", "19200", "38400", "57600", "115200"})
        Me.cmbBaudRate.Location = New System.Drawing.Point(189, 69)
        Me.cmbBaudRate.Name = "cmbBaudRate"
        Me.cmbBaudRate.Size = New System.Drawing.Size(95, 21)
        Me.cmbBaudRate.TabIndex = 45
        '
        'lblBaudRate
        '
        Me.lblBaudRate.AutoSize = True
        Me.lblBaudRate.Location = New System.Drawing.Point(127, 72)
        Me.lblBaudRate.Name = "lblBaudRate"
        Me.lblBaudRate.Size = New System.Drawing.Size(61, 13)
        Me.lblBaudRate.TabIndex = 44
        Me.lblBaudRate.Text = "Baud Rate:"
        '
        'cmbCOMPort
        '
        Me.cmbCOMPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCOMPort.FormattingEnabled = True
        Me.cmbCOMPort.Location = New System.Drawing.Point(189, 45)
        Me.cmbCOMPort.Name = "cmbCOMPort"
        Me.cmbCOMPort.Size = New System.Drawing.Size(95, 21)
        Me.cmbCOMPort.TabIndex = 42
        '
        'lblComPort
        '
        Me.lblComPort.AutoSize = True
        Me.lblComPort.Location = New System.Drawing.Point(127, 48)
        Me.lblComPort.Name = "lblComPort"
        Me.lblComPort.Size = New System.Drawing.Size(29, 13)
        Me.lblComPort.TabIndex = 43
        Me.lblComPort.Text = "Port:"
        '
        'cmbCard
        '
        Me.cmbCard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCard.FormattingEnabled = True
        Me.cmbCard.Items.AddRange(New Object() {"miniSSC", "SV203", "Parallax", "Pololu", "SSC32", "DMX 8bit", "DMX 16bit", "DMX BoC", "LOR", "LOR (DMX)"})
        Me.cmbCard.Location = New System.Drawing.Point(189, 21)
        Me.cmbCard.Name = "cmbCard"
        Me.cmbCard.Size = New System.Drawing.Size(95, 21)
        Me.cmbCard.TabIndex = 48
        '
        'lblController
        '
        Me.lblController.AutoSize = True
        Me.lblController.Location = New System.Drawing.Point(127, 24)
        Me.lblController.Name = "lblController"
        Me.lblController.Size = New System.Drawing.Size(54, 13)
        Me.lblController.TabIndex = 49
        Me.lblController.Text = "Controller:"
        '
        'gbPuppet
        '
        Me.gbPuppet.Controls.Add(Me.btnPuppetOptions)
        Me.gbPuppet.Controls.Add(Me.btnRefresh)
        Me.gbPuppet.Controls.Add(Me.lblController)
        Me.gbPuppet.Controls.Add(Me.cmbCard)
        Me.gbPuppet.Controls.Add(Me.btnConnect)
        Me.gbPuppet.Controls.Add(Me.lblComPort)
        Me.gbPuppet.Controls.Add(Me.cmbCOMPort)
        Me.gbPuppet.Controls.Add(Me.lblBaudRate)
        Me.gbPuppet.Controls.Add(Me.cmbBaudRate)
        Me.gbPuppet.Location = New System.Drawing.Point(204, 395)
        Me.gbPuppet.Name = "gbPuppet"
        Me.gbPuppet.Size = New System.Drawing.Size(341, 148)
        Me.gbPuppet.TabIndex = 69
        Me.gbPuppet.TabStop = False
        Me.gbPuppet.Text = "Puppet Mode (Live Output to a Servo Controller Board)"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(818, 573)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnReplay)
        Me.Controls.Add(Me.btnStop)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.wmPlayer)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.gbPuppet)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.Text = "TrackSkull - Head & Joystick Motion Capture for Animated Props"
        CType(Me.tbSmoothing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTimeAdj, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.tbAxisC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbAxisB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbAxisA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.mnuContextEYES.ResumeLayout(False)
        CType(Me.wmPlayer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbPuppet.ResumeLayout(False)
        Me.gbPuppet.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Private WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbSmoothing As System.Windows.Forms.TrackBar
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents cmbFilterHT As System.Windows.Forms.ComboBox
    Friend WithEvents btnFilter As System.Windows.Forms.Button
    Private WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbFilterJS As System.Windows.Forms.ComboBox
    Private WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents wmPlayer As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnJSConnect As System.Windows.Forms.Button
    Private WithEvents lblJSStatus As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents tbAxisC As System.Windows.Forms.TrackBar
    Friend WithEvents tbAxisB As System.Windows.Forms.TrackBar
    Friend WithEvents lblAxisB As System.Windows.Forms.Label
    Friend WithEvents lblAxisC As System.Windows.Forms.Label
    Friend WithEvents tbAxisA As System.Windows.Forms.TrackBar
    Friend WithEvents lblAxisA As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pnl3 As System.Windows.Forms.Panel
    Friend WithEvents pnl2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pnl1 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txt_FPS As System.Windows.Forms.Label
    Friend WithEvents btnCenter As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LoadAudioFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tmrPuppet As System.Windows.Forms.Timer
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TestCommunicationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrRecord As System.Windows.Forms.Timer
    Friend WithEvents tmrFPS As System.Windows.Forms.Timer
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblRecording As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tmrJoyStick As System.Windows.Forms.Timer
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Private WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents numTimeAdj As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents radJoystick As System.Windows.Forms.RadioButton
    Friend WithEvents radCamera As System.Windows.Forms.RadioButton
    Friend WithEvents rbTimeAdjust As System.Windows.Forms.RadioButton
    Friend WithEvents rbAudioSync As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents mnuContextEYES As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RedROr1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GreenGOr2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlueBOr3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AmberAOr4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrangeOOr5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CyanCOr6ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MagentaMOr7ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurplePOr8ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TealTOr9ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlackBOr0ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BrightnessKeyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Off0ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SlowStrobe1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FastStrobe2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Dimmest3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Dimmer4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Dim5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Moderate6ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Bright7ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Brighter8ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Brightest9ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblBright As System.Windows.Forms.Label
    Friend WithEvents TriggersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DebugToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbRatio As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblNoDots As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents SendDebugInfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserGuideonlineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnIRConnect As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnReplay As System.Windows.Forms.Button
    Friend WithEvents btnStop As System.Windows.Forms.Button
    Friend WithEvents btnStart As System.Windows.Forms.Button
End Class

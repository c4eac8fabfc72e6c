Partial Class frmMaster
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMaster))
        Me.tmrSeconds = New System.Windows.Forms.Timer(Me.components)
        Me.tmrTime = New System.Windows.Forms.Timer(Me.components)
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GoOnlineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GoOfflineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeekHomeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeekHToolToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeekVToolToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewHomingLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalibrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NudgeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.InputStatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.WaxCalibrationBlockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CenterHubCalibrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.SetCenterHubSerialNumberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetToolSensorOffsetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ManualCalibrationToolStripMenuItemYZ = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.FactoryInitialCalibrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CommitFactoryInitialCalibrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetFactoryInitialCalibrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.AAxisCalibrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShowLocationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CenterHubToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainCenterAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManualXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveLogsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.SeekToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreferencesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlFeedrate = New System.Windows.Forms.Panel()
        Me.scrollFeedrate = New usrRound()
        Me.lblFeedRate = New System.Windows.Forms.Label()
        Me.pnlPosition = New System.Windows.Forms.Panel()
        Me.picPosition = New System.Windows.Forms.PictureBox()
        Me.lblJogPositionX = New System.Windows.Forms.Label()
        Me.lblJogPositionA = New System.Windows.Forms.Label()
        Me.lblJogPositionZ = New System.Windows.Forms.Label()
        Me.lblJogPositionY = New System.Windows.Forms.Label()
        Me.gCodeTimer = New System.Windows.Forms.Timer(Me.components)
        Me.picToolLength = New System.Windows.Forms.PictureBox()
        Me.picCutters = New System.Windows.Forms.PictureBox()
        Me.picPump = New System.Windows.Forms.PictureBox()
        Me.picCoolant = New System.Windows.Forms.PictureBox()
        Me.picSpindles = New System.Windows.Forms.PictureBox()
        Me.pnlJogControls = New System.Windows.Forms.Panel()
        Me.picJogA = New System.Windows.Forms.PictureBox()
        Me.picJogX = New System.Windows.Forms.PictureBox()
        Me.picJogZ = New System.Windows.Forms.PictureBox()
        Me.picJogY = New System.Windows.Forms.PictureBox()
        Me.pnlJogControlsContinuous = New System.Windows.Forms.Panel()
        Me.lblAPos = New System.Windows.Forms.Label()
        Me.lblZpos = New System.Windows.Forms.Label()
        Me.lblYpos = New System.Windows.Forms.Label()
        Me.lblAmin = New System.Windows.Forms.Label()
        Me.lblZmin = New System.Windows.Forms.Label()
        Me.lblYmin = New System.Windows.Forms.Label()
        Me.lblXpos = New System.Windows.Forms.Label()
        Me.lblXmin = New System.Windows.Forms.Label()
        Me.lblGo = New System.Windows.Forms.Label()
        Me.lblReset = New System.Windows.Forms.Label()
        Me.lblSpeedPlus = New System.Windows.Forms.Label()
        Me.lblSpeedText = New System.Windows.Forms.Label()
        Me.lblSpeedMinus = New System.Windows.Forms.Label()
        Me.pnlJogControlsIncremental = New System.Windows.Forms.Panel()
        Me.lblJogAClockwise = New System.Windows.Forms.Label()
        Me.lblJogACounterClockwise = New System.Windows.Forms.Label()
        Me.lblJogZDown = New System.Windows.Forms.Label()
        Me.lblJogZUp = New System.Windows.Forms.Label()
        Me.lblJogYToward = New System.Windows.Forms.Label()
        Me.lblJogYAway = New System.Windows.Forms.Label()
        Me.lblJogXRight = New System.Windows.Forms.Label()
        Me.lblJogXLeft = New System.Windows.Forms.Label()
        Me.lblJogAPlusUnits = New System.Windows.Forms.Label()
        Me.lblJogZMinusUnits = New System.Windows.Forms.Label()
        Me.lblJogYPlusUnits = New System.Windows.Forms.Label()
        Me.lblJogXMinusUnits = New System.Windows.Forms.Label()
        Me.txtJogAPlus = New System.Windows.Forms.TextBox()
        Me.txtJogZMinus = New System.Windows.Forms.TextBox()
        Me.txtJogYPlus = New System.Windows.Forms.TextBox()
        Me.txtJogXMinus = New System.Windows.Forms.TextBox()
        Me.lblJogAMinusUnits = New System.Windows.Forms.Label()
        Me.lblJogZPlusUnits = New System.Windows.Forms.Label()
        Me.lblJogYMinusUnits = New System.Windows.Forms.Label()
        Me.lblJogXPlusUnits = New System.Windows.Forms.Label()
        Me.txtJogAMinus = New System.Windows.Forms.TextBox()
        Me.txtJogZPlus = New System.Windows.Forms.TextBox()
        Me.txtJogYMinus = New System.Windows.Forms.TextBox()
        Me.txtJogXPlus = New System.Windows.Forms.TextBox()
        Me.pnlGCode = New System.Windows.Forms.Panel()
        Me.tbGCodeListFuture = New System.Windows.Forms.TextBox()
        Me.tbGCodeListPresent = New System.Windows.Forms.TextBox()
        Me.vsbGCodeList = New System.Windows.Forms.VScrollBar()
        Me.lblGCodeLine = New System.Windows.Forms.Label()
        Me.lblSetGCodeLine = New System.Windows.Forms.Label()
        Me.tbGCodeListPast = New System.Windows.Forms.TextBox()
        Me.pnlMode = New System.Windows.Forms.Panel()
        Me.lblModeGCode = New System.Windows.Forms.Label()
        Me.lblModeIncrementalJogControls = New System.Windows.Forms.Label()
        Me.lblModeContinuousJogControls = New System.Windows.Forms.Label()
        Me.pnlVCutter = New System.Windows.Forms.Panel()
        Me.lblVCutterTypeT = New System.Windows.Forms.Label()
        Me.lblVCutterTipT = New System.Windows.Forms.Label()
        Me.lblVCutterAngleT = New System.Windows.Forms.Label()
        Me.pnlVCutterLength = New System.Windows.Forms.Panel()
        Me.lblVCutterChangedByT = New System.Windows.Forms.Label()
        Me.lblVCutterTimeT = New System.Windows.Forms.Label()
        Me.lblVCutterLengthT = New System.Windows.Forms.Label()
        Me.lblVCutterJobNameT = New System.Windows.Forms.Label()
        Me.pnlFixture = New System.Windows.Forms.Panel()
        Me.picFixture = New System.Windows.Forms.PictureBox()
        Me.pnlWax = New System.Windows.Forms.Panel()
        Me.picWax = New System.Windows.Forms.PictureBox()
        Me.pnlRunTime = New System.Windows.Forms.Panel()
        Me.lblTimeNow = New System.Windows.Forms.Label()
        Me.lblTimeFinish = New System.Windows.Forms.Label()
        Me.lblPercentComplete = New System.Windows.Forms.Label()
        Me.lblTimeTotal = New System.Windows.Forms.Label()
        Me.lblTimeRemaining = New System.Windows.Forms.Label()
        Me.pnlRevoHours = New System.Windows.Forms.Panel()
        Me.lblStatusConnectionTime = New System.Windows.Forms.Label()
        Me.lblStatusTotalTime = New System.Windows.Forms.Label()
        Me.lblStatusConnection = New System.Windows.Forms.Label()
        Me.pnlInstructions = New System.Windows.Forms.Panel()
        Me.lblParts = New System.Windows.Forms.Label()
        Me.picCalibrationError = New System.Windows.Forms.PictureBox()
        Me.PicAction = New System.Windows.Forms.PictureBox()
        Me.picInstructionsHelperLeft = New System.Windows.Forms.PictureBox()
        Me.picInstructionsHelperRight = New System.Windows.Forms.PictureBox()
        Me.txtInstructionsText = New System.Windows.Forms.Label()
        Me.picSkip = New System.Windows.Forms.PictureBox()
        Me.picBack = New System.Windows.Forms.PictureBox()
        Me.pnlHCutterLength = New System.Windows.Forms.Panel()
        Me.lblHCutterChangedByT = New System.Windows.Forms.Label()
        Me.lblHCutterTimeT = New System.Windows.Forms.Label()
        Me.lblHCutterLengthT = New System.Windows.Forms.Label()
        Me.lblHCutterJobNameT = New System.Windows.Forms.Label()
        Me.pnlHCutter = New System.Windows.Forms.Panel()
        Me.lblHCutterTypeT = New System.Windows.Forms.Label()
        Me.lblHCutterTipT = New System.Windows.Forms.Label()
        Me.lblHCutterAngleT = New System.Windows.Forms.Label()
        Me.PicHCoolant = New System.Windows.Forms.PictureBox()
        Me.PicVCoolant = New System.Windows.Forms.PictureBox()
        Me.PicHSpindle = New System.Windows.Forms.PictureBox()
        Me.PicVSpindle = New System.Windows.Forms.PictureBox()
        Me.Flash = New AxXFLASHLib.AxXFlash()
        Me.tmrText = New System.Windows.Forms.Timer(Me.components)
        Me.pnlContent = New System.Windows.Forms.Panel()
        Me.scrollPulse = New usrRound()
        Me.scrollDuration = New usrRound()
        Me.mnuMain.SuspendLayout()
        Me.pnlFeedrate.SuspendLayout()
        Me.pnlPosition.SuspendLayout()
        CType(Me.picPosition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picToolLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCutters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPump, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCoolant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSpindles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlJogControls.SuspendLayout()
        CType(Me.picJogA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJogX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJogZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJogY, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlJogControlsContinuous.SuspendLayout()
        Me.pnlJogControlsIncremental.SuspendLayout()
        Me.pnlGCode.SuspendLayout()
        Me.pnlMode.SuspendLayout()
        Me.pnlVCutter.SuspendLayout()
        Me.pnlVCutterLength.SuspendLayout()
        Me.pnlFixture.SuspendLayout()
        CType(Me.picFixture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlWax.SuspendLayout()
        CType(Me.picWax, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRunTime.SuspendLayout()
        Me.pnlRevoHours.SuspendLayout()
        Me.pnlInstructions.SuspendLayout()
        CType(Me.picCalibrationError, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicAction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInstructionsHelperLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInstructionsHelperRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSkip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBack, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHCutterLength.SuspendLayout()
        Me.pnlHCutter.SuspendLayout()
        CType(Me.PicHCoolant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicVCoolant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicHSpindle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicVSpindle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Flash, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlContent.SuspendLayout()
        Me.SuspendLayout()
        '
        'tmrSeconds
        '
        Me.tmrSeconds.Enabled = True
        Me.tmrSeconds.Interval = 1000
        '
        'tmrTime
        '
        Me.tmrTime.Enabled = True
        Me.tmrTime.Interval = 1000
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.OpenToolStripMenuItem.Text = "Open..."
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'StatusToolStripMenuItem
        '
        Me.StatusToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GoOnlineToolStripMenuItem, Me.GoOfflineToolStripMenuItem})
        Me.StatusToolStripMenuItem.Name = "StatusToolStripMenuItem"
        Me.StatusToolStripMenuItem.Size = New System.Drawing.Size(51, 20)
        Me.StatusToolStripMenuItem.Text = "Status"
        '
        'GoOnlineToolStripMenuItem
        '
        Me.GoOnlineToolStripMenuItem.Name = "GoOnlineToolStripMenuItem"
        Me.GoOnlineToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.GoOnlineToolStripMenuItem.Text = "Go Online"
        '
        'GoOfflineToolStripMenuItem
        '
        Me.GoOfflineToolStripMenuItem.Name = "GoOfflineToolStripMenuItem"
        Me.GoOfflineToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.GoOfflineToolStripMenuItem.Text = "Go Offline"
        '
        'SeekHomeToolStripMenuItem
        '
        Me.SeekHomeToolStripMenuItem.Name = "SeekHomeToolStripMenuItem"
        Me.SeekHomeToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.SeekHomeToolStripMenuItem.Text = "Seek Home"
        '
        'SeekHToolToolStripMenuItem
        '
        Me.SeekHToolToolStripMenuItem.Name = "SeekHToolToolStripMenuItem"
        Me.SeekHToolToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.SeekHToolToolStripMenuItem.Text = "Seek H Tool"
        '
        'SeekVToolToolStripMenuItem
        '
        Me.SeekVToolToolStripMenuItem.Name = "SeekVToolToolStripMenuItem"
        Me.SeekVToolToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.SeekVToolToolStripMenuItem.Text = "Seek V Tool"
        '
        'ViewHomingLogToolStripMenuItem
        '
        Me.ViewHomingLogToolStripMenuItem.Name = "ViewHomingLogToolStripMenuItem"
        Me.ViewHomingLogToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.ViewHomingLogToolStripMenuItem.Text = "View Homing Log"
        '
        'CalibrationToolStripMenuItem
        '
        Me.CalibrationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NudgeToolStripMenuItem, Me.ToolStripSeparator2, Me.InputStatusToolStripMenuItem, Me.ToolStripSeparator3, Me.WaxCalibrationBlockToolStripMenuItem, Me.CenterHubCalibrationToolStripMenuItem, Me.ToolStripSeparator4, Me.SetCenterHubSerialNumberToolStripMenuItem, Me.SetToolSensorOffsetToolStripMenuItem, Me.ToolStripSeparator5, Me.ManualCalibrationToolStripMenuItemYZ, Me.ToolStripSeparator6, Me.FactoryInitialCalibrationToolStripMenuItem, Me.CommitFactoryInitialCalibrationToolStripMenuItem, Me.ResetFactoryInitialCalibrationToolStripMenuItem, Me.ToolStripSeparator7, Me.AAxisCalibrationToolStripMenuItem, Me.ToolStripSeparator8, Me.ShowLocationToolStripMenuItem})
        Me.CalibrationToolStripMenuItem.Name = "CalibrationToolStripMenuItem"
        Me.CalibrationToolStripMenuItem.Size = New System.Drawing.Size(77, 20)
        Me.CalibrationToolStripMenuItem.Text = "Calibration"
        '
        'NudgeToolStripMenuItem
        '
        Me.NudgeToolStripMenuItem.Name = "NudgeToolStripMenuItem"
        Me.NudgeToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.NudgeToolStripMenuItem.Text = "Nudge"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(250, 6)
        '
        'InputStatusToolStripMenuItem
        '
        Me.InputStatusToolStripMenuItem.Name = "InputStatusToolStripMenuItem"
        Me.InputStatusToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.InputStatusToolStripMenuItem.Text = "Input Status"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(250, 6)
        '
        'WaxCalibrationBlockToolStripMenuItem
        '
        Me.WaxCalibrationBlockToolStripMenuItem.Name = "WaxCalibrationBlockToolStripMenuItem"
        Me.WaxCalibrationBlockToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.WaxCalibrationBlockToolStripMenuItem.Text = "Wax Calibration Block"
        '
        'CenterHubCalibrationToolStripMenuItem
        '
        Me.CenterHubCalibrationToolStripMenuItem.Name = "CenterHubCalibrationToolStripMenuItem"
        Me.CenterHubCalibrationToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.CenterHubCalibrationToolStripMenuItem.Text = "Center Hub Calibration"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(250, 6)
        '
        'SetCenterHubSerialNumberToolStripMenuItem
        '
        Me.SetCenterHubSerialNumberToolStripMenuItem.Name = "SetCenterHubSerialNumberToolStripMenuItem"
        Me.SetCenterHubSerialNumberToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.SetCenterHubSerialNumberToolStripMenuItem.Text = "Set Center Hub Serial Number"
        '
        'SetToolSensorOffsetToolStripMenuItem
        '
        Me.SetToolSensorOffsetToolStripMenuItem.Name = "SetToolSensorOffsetToolStripMenuItem"
        Me.SetToolSensorOffsetToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.SetToolSensorOffsetToolStripMenuItem.Text = "Set Tool Sensor Offset"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(250, 6)
        '
        'ManualCalibrationToolStripMenuItemYZ
        '
        Me.ManualCalibrationToolStripMenuItemYZ.Name = "ManualCalibrationToolStripMenuItemYZ"
        Me.ManualCalibrationToolStripMenuItemYZ.Size = New System.Drawing.Size(253, 22)
        Me.ManualCalibrationToolStripMenuItemYZ.Text = "Manual Calibration (Y && Z)"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(250, 6)
        '
        'FactoryInitialCalibrationToolStripMenuItem
        '
        Me.FactoryInitialCalibrationToolStripMenuItem.Name = "FactoryInitialCalibrationToolStripMenuItem"
        Me.FactoryInitialCalibrationToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.FactoryInitialCalibrationToolStripMenuItem.Text = "Factory Initial Calibration"
        '
        'CommitFactoryInitialCalibrationToolStripMenuItem
        '
        Me.CommitFactoryInitialCalibrationToolStripMenuItem.Name = "CommitFactoryInitialCalibrationToolStripMenuItem"
        Me.CommitFactoryInitialCalibrationToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.CommitFactoryInitialCalibrationToolStripMenuItem.Text = "Commit Factory Initial Calibration"
        '
        'ResetFactoryInitialCalibrationToolStripMenuItem
        '
        Me.ResetFactoryInitialCalibrationToolStripMenuItem.Name = "ResetFactoryInitialCalibrationToolStripMenuItem"
        Me.ResetFactoryInitialCalibrationToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.ResetFactoryInitialCalibrationToolStripMenuItem.Text = "Reset Factory Initial Calibration"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(250, 6)
        '
        'AAxisCalibrationToolStripMenuItem
        '
        Me.AAxisCalibrationToolStripMenuItem.Name = "AAxisCalibrationToolStripMenuItem"
        Me.AAxisCalibrationToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.AAxisCalibrationToolStripMenuItem.Text = "A Axis Calibration"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(250, 6)
        '
        'ShowLocationToolStripMenuItem
        '
        Me.ShowLocationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CenterHubToolStripMenuItem, Me.MainCenterAToolStripMenuItem, Me.ManualXToolStripMenuItem})
        Me.ShowLocationToolStripMenuItem.Name = "ShowLocationToolStripMenuItem"
        Me.ShowLocationToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.ShowLocationToolStripMenuItem.Text = "Show Location"
        '
        'CenterHubToolStripMenuItem
        '
        Me.CenterHubToolStripMenuItem.Name = "CenterHubToolStripMenuItem"
        Me.CenterHubToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.CenterHubToolStripMenuItem.Text = "Center Hub"
        '
        'MainCenterAToolStripMenuItem
        '
        Me.MainCenterAToolStripMenuItem.Name = "MainCenterAToolStripMenuItem"
        Me.MainCenterAToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.MainCenterAToolStripMenuItem.Text = "MainCenterA"
        '
        'ManualXToolStripMenuItem
        '
        Me.ManualXToolStripMenuItem.Name = "ManualXToolStripMenuItem"
        Me.ManualXToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.ManualXToolStripMenuItem.Text = "ManualX"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.SaveLogsToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'SaveLogsToolStripMenuItem
        '
        Me.SaveLogsToolStripMenuItem.Name = "SaveLogsToolStripMenuItem"
        Me.SaveLogsToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.SaveLogsToolStripMenuItem.Text = "Save Logs"
        '
        'mnuMain
        '
        Me.mnuMain.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.StatusToolStripMenuItem, Me.SeekToolStripMenuItem, Me.CalibrationToolStripMenuItem, Me.OptionsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(1279, 24)
        Me.mnuMain.TabIndex = 90
        '
        'SeekToolStripMenuItem
        '
        Me.SeekToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SeekHomeToolStripMenuItem, Me.ViewHomingLogToolStripMenuItem, Me.ToolStripSeparator1, Me.SeekVToolToolStripMenuItem, Me.SeekHToolToolStripMenuItem})
        Me.SeekToolStripMenuItem.Name = "SeekToolStripMenuItem"
        Me.SeekToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.SeekToolStripMenuItem.Text = "Seek"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(166, 6)
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PreferencesToolStripMenuItem})
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.OptionsToolStripMenuItem.Text = "Options"
        '
        'PreferencesToolStripMenuItem
        '
        Me.PreferencesToolStripMenuItem.Name = "PreferencesToolStripMenuItem"
        Me.PreferencesToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.PreferencesToolStripMenuItem.Text = "Preferences"
        '
        'pnlFeedrate
        '
        Me.pnlFeedrate.BackColor = System.Drawing.Color.Transparent
        Me.pnlFeedrate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlFeedrate.Controls.Add(Me.scrollFeedrate)
        Me.pnlFeedrate.Controls.Add(Me.lblFeedRate)
        Me.pnlFeedrate.Location = New System.Drawing.Point(592, 536)
        Me.pnlFeedrate.Name = "pnlFeedrate"
        Me.pnlFeedrate.Size = New System.Drawing.Size(117, 165)
        Me.pnlFeedrate.TabIndex = 95
        '
        'scrollFeedrate
        '
        Me.scrollFeedrate.BackColor = System.Drawing.Color.Transparent
        Me.scrollFeedrate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.scrollFeedrate.Caption = "FEEDRATE"
        Me.scrollFeedrate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scrollFeedrate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.scrollFeedrate.InnerBackgroundColor = System.Drawing.Color.Black
        Me.scrollFeedrate.Location = New System.Drawing.Point(0, 0)
        Me.scrollFeedrate.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.scrollFeedrate.Max = 150
        Me.scrollFeedrate.Min = 50
        Me.scrollFeedrate.Name = "scrollFeedrate"
        Me.scrollFeedrate.Size = New System.Drawing.Size(118, 133)
        Me.scrollFeedrate.TabIndex = 87
        Me.scrollFeedrate.Value = 50
        '
        'lblFeedRate
        '
        Me.lblFeedRate.BackColor = System.Drawing.Color.Transparent
        Me.lblFeedRate.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFeedRate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.lblFeedRate.Location = New System.Drawing.Point(0, 133)
        Me.lblFeedRate.Name = "lblFeedRate"
        Me.lblFeedRate.Size = New System.Drawing.Size(118, 32)
        Me.lblFeedRate.TabIndex = 84
        Me.lblFeedRate.Text = "100%"
        Me.lblFeedRate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlPosition
        '
        Me.pnlPosition.BackColor = System.Drawing.Color.Transparent
        Me.pnlPosition.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlPosition.Controls.Add(Me.picPosition)
        Me.pnlPosition.Controls.Add(Me.lblJogPositionX)
        Me.pnlPosition.Controls.Add(Me.lblJogPositionA)
        Me.pnlPosition.Controls.Add(Me.lblJogPositionZ)
        Me.pnlPosition.Controls.Add(Me.lblJogPositionY)
        Me.pnlPosition.Location = New System.Drawing.Point(1094, 206)
        Me.pnlPosition.Name = "pnlPosition"
        Me.pnlPosition.Size = New System.Drawing.Size(165, 449)
        Me.pnlPosition.TabIndex = 91
        '
        'picPosition
        '
        Me.picPosition.BackgroundImage = My.Resources.Resources.picPosition
        Me.picPosition.Location = New System.Drawing.Point(22, 16)
        Me.picPosition.Name = "picPosition"
        Me.picPosition.Size = New System.Drawing.Size(121, 32)
        Me.picPosition.TabIndex = 22
        Me.picPosition.TabStop = False
        '
        'lblJogPositionX
        '
        Me.lblJogPositionX.AutoSize = True
        Me.lblJogPositionX.BackColor = System.Drawing.Color.Transparent
        Me.lblJogPositionX.Font = New System.Drawing.Font("Verdana", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJogPositionX.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(13, Byte), Integer))
        Me.lblJogPositionX.Location = New System.Drawing.Point(24, 72)
        Me.lblJogPositionX.Margin = New System.Windows.Forms.Padding(0)
        Me.lblJogPositionX.Name = "lblJogPositionX"
        Me.lblJogPositionX.Size = New System.Drawing.Size(98, 35)
        Me.lblJogPositionX.TabIndex = 18
        Me.lblJogPositionX.Text = "0.000"
        Me.lblJogPositionX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblJogPositionA
        '
        Me.lblJogPositionA.AutoSize = True
        Me.lblJogPositionA.BackColor = System.Drawing.Color.Transparent
        Me.lblJogPositionA.Font = New System.Drawing.Font("Verdana", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJogPositionA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(13, Byte), Integer))
        Me.lblJogPositionA.Location = New System.Drawing.Point(24, 369)
        Me.lblJogPositionA.Margin = New System.Windows.Forms.Padding(0)
        Me.lblJogPositionA.Name = "lblJogPositionA"
        Me.lblJogPositionA.Size = New System.Drawing.Size(98, 35)
        Me.lblJogPositionA.TabIndex = 21
        Me.lblJogPositionA.Text = "0.000"
        Me.lblJogPositionA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblJogPositionZ
        '
        Me.lblJogPositionZ.AutoSize = True
        Me.lblJogPositionZ.BackColor = System.Drawing.Color.Transparent
        Me.lblJogPositionZ.Font = New System.Drawing.Font("Verdana", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJogPositionZ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(13, Byte), Integer))
        Me.lblJogPositionZ.Location = New System.Drawing.Point(24, 270)
        Me.lblJogPositionZ.Margin = New System.Windows.Forms.Padding(0)
        Me.lblJogPositionZ.Name = "lblJogPositionZ"
        Me.lblJogPositionZ.Size = New System.Drawing.Size(98, 35)
        Me.lblJogPositionZ.TabIndex = 20
        Me.lblJogPositionZ.Text = "0.000"
        Me.lblJogPositionZ.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblJogPositionY
        '
        Me.lblJogPositionY.AutoSize = True
        Me.lblJogPositionY.BackColor = System.Drawing.Color.Transparent
        Me.lblJogPositionY.Font = New System.Drawing.Font("Verdana", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJogPositionY.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(13, Byte), Integer))
        Me.lblJogPositionY.Location = New System.Drawing.Point(24, 171)
        Me.lblJogPositionY.Margin = New System.Windows.Forms.Padding(0)
        Me.lblJogPositionY.Name = "lblJogPositionY"
        Me.lblJogPositionY.Size = New System.Drawing.Size(98, 35)
        Me.lblJogPositionY.TabIndex = 19
        Me.lblJogPositionY.Text = "0.000"
        Me.lblJogPositionY.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picToolLength
        '
        Me.picToolLength.BackgroundImage = My.Resources.Resources.picToolLength
        Me.picToolLength.Location = New System.Drawing.Point(508, 344)
        Me.picToolLength.Name = "picToolLength"
        Me.picToolLength.Size = New System.Drawing.Size(202, 32)
        Me.picToolLength.TabIndex = 100
        Me.picToolLength.TabStop = False
        '
        'picCutters
        '
        Me.picCutters.BackgroundImage = My.Resources.Resources.picCutters
        Me.picCutters.Location = New System.Drawing.Point(365, 344)
        Me.picCutters.Name = "picCutters"
        Me.picCutters.Size = New System.Drawing.Size(135, 32)
        Me.picCutters.TabIndex = 99
        Me.picCutters.TabStop = False
        '
        'picPump
        '
        Me.picPump.BackgroundImage = My.Resources.Resources.picPump
        Me.picPump.Location = New System.Drawing.Point(239, 344)
        Me.picPump.Name = "picPump"
        Me.picPump.Size = New System.Drawing.Size(118, 32)
        Me.picPump.TabIndex = 98
        Me.picPump.TabStop = False
        '
        'picCoolant
        '
        Me.picCoolant.BackgroundImage = My.Resources.Resources.picCoolant
        Me.picCoolant.Location = New System.Drawing.Point(140, 344)
        Me.picCoolant.Name = "picCoolant"
        Me.picCoolant.Size = New System.Drawing.Size(91, 32)
        Me.picCoolant.TabIndex = 97
        Me.picCoolant.TabStop = False
        '
        'picSpindles
        '
        Me.picSpindles.BackgroundImage = My.Resources.Resources.picSpindles
        Me.picSpindles.Location = New System.Drawing.Point(12, 344)
        Me.picSpindles.Name = "picSpindles"
        Me.picSpindles.Size = New System.Drawing.Size(120, 32)
        Me.picSpindles.TabIndex = 96
        Me.picSpindles.TabStop = False
        '
        'pnlJogControls
        '
        Me.pnlJogControls.BackColor = System.Drawing.Color.Transparent
        Me.pnlJogControls.BackgroundImage = My.Resources.Resources.pnlJogControls
        Me.pnlJogControls.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlJogControls.Controls.Add(Me.picJogA)
        Me.pnlJogControls.Controls.Add(Me.picJogX)
        Me.pnlJogControls.Controls.Add(Me.picJogZ)
        Me.pnlJogControls.Controls.Add(Me.picJogY)
        Me.pnlJogControls.Controls.Add(Me.pnlJogControlsContinuous)
        Me.pnlJogControls.Controls.Add(Me.lblGo)
        Me.pnlJogControls.Controls.Add(Me.lblReset)
        Me.pnlJogControls.Controls.Add(Me.lblSpeedPlus)
        Me.pnlJogControls.Controls.Add(Me.lblSpeedText)
        Me.pnlJogControls.Controls.Add(Me.lblSpeedMinus)
        Me.pnlJogControls.Controls.Add(Me.pnlJogControlsIncremental)
        Me.pnlJogControls.Location = New System.Drawing.Point(730, 206)
        Me.pnlJogControls.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlJogControls.Name = "pnlJogControls"
        Me.pnlJogControls.Size = New System.Drawing.Size(340, 449)
        Me.pnlJogControls.TabIndex = 10
        '
        'picJogA
        '
        Me.picJogA.Image = My.Resources.Resources.AxisControls_A
        Me.picJogA.Location = New System.Drawing.Point(126, 347)
        Me.picJogA.Name = "picJogA"
        Me.picJogA.Size = New System.Drawing.Size(88, 86)
        Me.picJogA.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJogA.TabIndex = 14
        Me.picJogA.TabStop = False
        '
        'picJogX
        '
        Me.picJogX.Image = My.Resources.Resources.AxisControls_X
        Me.picJogX.Location = New System.Drawing.Point(126, 50)
        Me.picJogX.Name = "picJogX"
        Me.picJogX.Size = New System.Drawing.Size(88, 86)
        Me.picJogX.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJogX.TabIndex = 11
        Me.picJogX.TabStop = False
        '
        'picJogZ
        '
        Me.picJogZ.Image = My.Resources.Resources.AxisControls_Z
        Me.picJogZ.Location = New System.Drawing.Point(126, 248)
        Me.picJogZ.Name = "picJogZ"
        Me.picJogZ.Size = New System.Drawing.Size(88, 86)
        Me.picJogZ.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJogZ.TabIndex = 13
        Me.picJogZ.TabStop = False
        '
        'picJogY
        '
        Me.picJogY.Image = My.Resources.Resources.AxisControls_Y
        Me.picJogY.Location = New System.Drawing.Point(126, 149)
        Me.picJogY.Name = "picJogY"
        Me.picJogY.Size = New System.Drawing.Size(88, 86)
        Me.picJogY.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJogY.TabIndex = 12
        Me.picJogY.TabStop = False
        '
        'pnlJogControlsContinuous
        '
        Me.pnlJogControlsContinuous.BackColor = System.Drawing.Color.Black
        Me.pnlJogControlsContinuous.BackgroundImage = My.Resources.Resources.pnlControls
        Me.pnlJogControlsContinuous.Controls.Add(Me.lblAPos)
        Me.pnlJogControlsContinuous.Controls.Add(Me.lblZpos)
        Me.pnlJogControlsContinuous.Controls.Add(Me.lblYpos)
        Me.pnlJogControlsContinuous.Controls.Add(Me.lblAmin)
        Me.pnlJogControlsContinuous.Controls.Add(Me.lblZmin)
        Me.pnlJogControlsContinuous.Controls.Add(Me.lblYmin)
        Me.pnlJogControlsContinuous.Controls.Add(Me.lblXpos)
        Me.pnlJogControlsContinuous.Controls.Add(Me.lblXmin)
        Me.pnlJogControlsContinuous.Location = New System.Drawing.Point(19, 50)
        Me.pnlJogControlsContinuous.Name = "pnlJogControlsContinuous"
        Me.pnlJogControlsContinuous.Size = New System.Drawing.Size(302, 383)
        Me.pnlJogControlsContinuous.TabIndex = 93
        '
        'lblAPos
        '
        Me.lblAPos.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAPos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblAPos.Image = My.Resources.Resources.ControlsCLOCKWISE_JOG_1
        Me.lblAPos.Location = New System.Drawing.Point(205, 312)
        Me.lblAPos.Margin = New System.Windows.Forms.Padding(0)
        Me.lblAPos.Name = "lblAPos"
        Me.lblAPos.Size = New System.Drawing.Size(86, 56)
        Me.lblAPos.TabIndex = 10
        Me.lblAPos.Tag = "7"
        Me.lblAPos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblZpos
        '
        Me.lblZpos.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZpos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblZpos.Image = My.Resources.Resources.ControlsDOWN_JOG_1
        Me.lblZpos.Location = New System.Drawing.Point(205, 213)
        Me.lblZpos.Margin = New System.Windows.Forms.Padding(0)
        Me.lblZpos.Name = "lblZpos"
        Me.lblZpos.Size = New System.Drawing.Size(86, 56)
        Me.lblZpos.TabIndex = 9
        Me.lblZpos.Tag = "5"
        Me.lblZpos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblYpos
        '
        Me.lblYpos.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYpos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblYpos.Image = My.Resources.Resources.ControlsTOWARD_JOG_1
        Me.lblYpos.Location = New System.Drawing.Point(205, 114)
        Me.lblYpos.Margin = New System.Windows.Forms.Padding(0)
        Me.lblYpos.Name = "lblYpos"
        Me.lblYpos.Size = New System.Drawing.Size(86, 56)
        Me.lblYpos.TabIndex = 8
        Me.lblYpos.Tag = "3"
        Me.lblYpos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAmin
        '
        Me.lblAmin.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblAmin.Image = My.Resources.Resources.ControlsCOUNTERCW_JOG_1
        Me.lblAmin.Location = New System.Drawing.Point(11, 312)
        Me.lblAmin.Margin = New System.Windows.Forms.Padding(0)
        Me.lblAmin.Name = "lblAmin"
        Me.lblAmin.Size = New System.Drawing.Size(86, 56)
        Me.lblAmin.TabIndex = 7
        Me.lblAmin.Tag = "6"
        Me.lblAmin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblZmin
        '
        Me.lblZmin.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZmin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblZmin.Image = My.Resources.Resources.ControlsUP_JOG_1
        Me.lblZmin.Location = New System.Drawing.Point(11, 213)
        Me.lblZmin.Margin = New System.Windows.Forms.Padding(0)
        Me.lblZmin.Name = "lblZmin"
        Me.lblZmin.Size = New System.Drawing.Size(86, 56)
        Me.lblZmin.TabIndex = 5
        Me.lblZmin.Tag = "4"
        Me.lblZmin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblYmin
        '
        Me.lblYmin.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYmin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblYmin.Image = My.Resources.Resources.ControlsAWAY_JOG_1
        Me.lblYmin.Location = New System.Drawing.Point(11, 114)
        Me.lblYmin.Margin = New System.Windows.Forms.Padding(0)
        Me.lblYmin.Name = "lblYmin"
        Me.lblYmin.Size = New System.Drawing.Size(86, 56)
        Me.lblYmin.TabIndex = 3
        Me.lblYmin.Tag = "2"
        Me.lblYmin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblXpos
        '
        Me.lblXpos.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXpos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblXpos.Image = My.Resources.Resources.ControlsRIGHT_JOG_1
        Me.lblXpos.Location = New System.Drawing.Point(205, 15)
        Me.lblXpos.Margin = New System.Windows.Forms.Padding(0)
        Me.lblXpos.Name = "lblXpos"
        Me.lblXpos.Size = New System.Drawing.Size(86, 56)
        Me.lblXpos.TabIndex = 2
        Me.lblXpos.Tag = "1"
        Me.lblXpos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblXmin
        '
        Me.lblXmin.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXmin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblXmin.Image = My.Resources.Resources.ControlsLEFT_JOG_1
        Me.lblXmin.Location = New System.Drawing.Point(11, 15)
        Me.lblXmin.Margin = New System.Windows.Forms.Padding(0)
        Me.lblXmin.Name = "lblXmin"
        Me.lblXmin.Size = New System.Drawing.Size(86, 56)
        Me.lblXmin.TabIndex = 1
        Me.lblXmin.Tag = "0"
        Me.lblXmin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGo
        '
        Me.lblGo.BackColor = System.Drawing.Color.Transparent
        Me.lblGo.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lblGo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblGo.Image = My.Resources.Resources.Go1
        Me.lblGo.Location = New System.Drawing.Point(292, 10)
        Me.lblGo.Name = "lblGo"
        Me.lblGo.Size = New System.Drawing.Size(38, 26)
        Me.lblGo.TabIndex = 128
        Me.lblGo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGo.Visible = False
        '
        'lblReset
        '
        Me.lblReset.BackColor = System.Drawing.Color.Transparent
        Me.lblReset.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lblReset.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblReset.Image = My.Resources.Resources.Reset1
        Me.lblReset.Location = New System.Drawing.Point(10, 10)
        Me.lblReset.Name = "lblReset"
        Me.lblReset.Size = New System.Drawing.Size(38, 26)
        Me.lblReset.TabIndex = 127
        Me.lblReset.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblReset.Visible = False
        '
        'lblSpeedPlus
        '
        Me.lblSpeedPlus.BackColor = System.Drawing.Color.Transparent
        Me.lblSpeedPlus.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lblSpeedPlus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSpeedPlus.Image = My.Resources.Resources.SpeedFaster1
        Me.lblSpeedPlus.Location = New System.Drawing.Point(202, 10)
        Me.lblSpeedPlus.Name = "lblSpeedPlus"
        Me.lblSpeedPlus.Size = New System.Drawing.Size(88, 26)
        Me.lblSpeedPlus.TabIndex = 101
        Me.lblSpeedPlus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSpeedText
        '
        Me.lblSpeedText.BackColor = System.Drawing.Color.Transparent
        Me.lblSpeedText.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpeedText.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSpeedText.Image = My.Resources.Resources.SpeedMedFAST
        Me.lblSpeedText.Location = New System.Drawing.Point(140, 10)
        Me.lblSpeedText.Name = "lblSpeedText"
        Me.lblSpeedText.Size = New System.Drawing.Size(60, 26)
        Me.lblSpeedText.TabIndex = 100
        Me.lblSpeedText.Tag = "1"
        Me.lblSpeedText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSpeedMinus
        '
        Me.lblSpeedMinus.BackColor = System.Drawing.Color.Transparent
        Me.lblSpeedMinus.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lblSpeedMinus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSpeedMinus.Image = My.Resources.Resources.SpeedSlower1
        Me.lblSpeedMinus.Location = New System.Drawing.Point(50, 10)
        Me.lblSpeedMinus.Name = "lblSpeedMinus"
        Me.lblSpeedMinus.Size = New System.Drawing.Size(88, 26)
        Me.lblSpeedMinus.TabIndex = 99
        Me.lblSpeedMinus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlJogControlsIncremental
        '
        Me.pnlJogControlsIncremental.BackgroundImage = My.Resources.Resources.pnlControls
        Me.pnlJogControlsIncremental.Controls.Add(Me.lblJogAClockwise)
        Me.pnlJogControlsIncremental.Controls.Add(Me.lblJogACounterClockwise)
        Me.pnlJogControlsIncremental.Controls.Add(Me.lblJogZDown)
        Me.pnlJogControlsIncremental.Controls.Add(Me.lblJogZUp)
        Me.pnlJogControlsIncremental.Controls.Add(Me.lblJogYToward)
        Me.pnlJogControlsIncremental.Controls.Add(Me.lblJogYAway)
        Me.pnlJogControlsIncremental.Controls.Add(Me.lblJogXRight)
        Me.pnlJogControlsIncremental.Controls.Add(Me.lblJogXLeft)
        Me.pnlJogControlsIncremental.Controls.Add(Me.lblJogAPlusUnits)
        Me.pnlJogControlsIncremental.Controls.Add(Me.lblJogZMinusUnits)
        Me.pnlJogControlsIncremental.Controls.Add(Me.lblJogYPlusUnits)
        Me.pnlJogControlsIncremental.Controls.Add(Me.lblJogXMinusUnits)
        Me.pnlJogControlsIncremental.Controls.Add(Me.txtJogAPlus)
        Me.pnlJogControlsIncremental.Controls.Add(Me.txtJogZMinus)
        Me.pnlJogControlsIncremental.Controls.Add(Me.txtJogYPlus)
        Me.pnlJogControlsIncremental.Controls.Add(Me.txtJogXMinus)
        Me.pnlJogControlsIncremental.Controls.Add(Me.lblJogAMinusUnits)
        Me.pnlJogControlsIncremental.Controls.Add(Me.lblJogZPlusUnits)
        Me.pnlJogControlsIncremental.Controls.Add(Me.lblJogYMinusUnits)
        Me.pnlJogControlsIncremental.Controls.Add(Me.lblJogXPlusUnits)
        Me.pnlJogControlsIncremental.Controls.Add(Me.txtJogAMinus)
        Me.pnlJogControlsIncremental.Controls.Add(Me.txtJogZPlus)
        Me.pnlJogControlsIncremental.Controls.Add(Me.txtJogYMinus)
        Me.pnlJogControlsIncremental.Controls.Add(Me.txtJogXPlus)
        Me.pnlJogControlsIncremental.Location = New System.Drawing.Point(19, 50)
        Me.pnlJogControlsIncremental.Name = "pnlJogControlsIncremental"
        Me.pnlJogControlsIncremental.Size = New System.Drawing.Size(302, 383)
        Me.pnlJogControlsIncremental.TabIndex = 94
        Me.pnlJogControlsIncremental.Visible = False
        '
        'lblJogAClockwise
        '
        Me.lblJogAClockwise.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lblJogAClockwise.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblJogAClockwise.Location = New System.Drawing.Point(205, 320)
        Me.lblJogAClockwise.Name = "lblJogAClockwise"
        Me.lblJogAClockwise.Size = New System.Drawing.Size(86, 20)
        Me.lblJogAClockwise.TabIndex = 142
        Me.lblJogAClockwise.Text = "Clockwise"
        Me.lblJogAClockwise.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblJogACounterClockwise
        '
        Me.lblJogACounterClockwise.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lblJogACounterClockwise.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblJogACounterClockwise.Location = New System.Drawing.Point(11, 300)
        Me.lblJogACounterClockwise.Name = "lblJogACounterClockwise"
        Me.lblJogACounterClockwise.Size = New System.Drawing.Size(86, 40)
        Me.lblJogACounterClockwise.TabIndex = 141
        Me.lblJogACounterClockwise.Text = "Counter Clockwise"
        Me.lblJogACounterClockwise.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblJogZDown
        '
        Me.lblJogZDown.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lblJogZDown.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblJogZDown.Location = New System.Drawing.Point(205, 221)
        Me.lblJogZDown.Name = "lblJogZDown"
        Me.lblJogZDown.Size = New System.Drawing.Size(86, 20)
        Me.lblJogZDown.TabIndex = 140
        Me.lblJogZDown.Text = "Down"
        Me.lblJogZDown.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblJogZUp
        '
        Me.lblJogZUp.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lblJogZUp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblJogZUp.Location = New System.Drawing.Point(11, 221)
        Me.lblJogZUp.Name = "lblJogZUp"
        Me.lblJogZUp.Size = New System.Drawing.Size(86, 20)
        Me.lblJogZUp.TabIndex = 139
        Me.lblJogZUp.Text = "Up"
        Me.lblJogZUp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblJogYToward
        '
        Me.lblJogYToward.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lblJogYToward.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblJogYToward.Location = New System.Drawing.Point(205, 122)
        Me.lblJogYToward.Name = "lblJogYToward"
        Me.lblJogYToward.Size = New System.Drawing.Size(86, 20)
        Me.lblJogYToward.TabIndex = 138
        Me.lblJogYToward.Text = "Toward"
        Me.lblJogYToward.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblJogYAway
        '
        Me.lblJogYAway.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lblJogYAway.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblJogYAway.Location = New System.Drawing.Point(11, 122)
        Me.lblJogYAway.Name = "lblJogYAway"
        Me.lblJogYAway.Size = New System.Drawing.Size(86, 20)
        Me.lblJogYAway.TabIndex = 137
        Me.lblJogYAway.Text = "Away"
        Me.lblJogYAway.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblJogXRight
        '
        Me.lblJogXRight.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lblJogXRight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblJogXRight.Location = New System.Drawing.Point(205, 23)
        Me.lblJogXRight.Name = "lblJogXRight"
        Me.lblJogXRight.Size = New System.Drawing.Size(86, 20)
        Me.lblJogXRight.TabIndex = 136
        Me.lblJogXRight.Text = "Right"
        Me.lblJogXRight.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblJogXLeft
        '
        Me.lblJogXLeft.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lblJogXLeft.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblJogXLeft.Location = New System.Drawing.Point(11, 23)
        Me.lblJogXLeft.Name = "lblJogXLeft"
        Me.lblJogXLeft.Size = New System.Drawing.Size(86, 20)
        Me.lblJogXLeft.TabIndex = 135
        Me.lblJogXLeft.Text = "Left"
        Me.lblJogXLeft.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblJogAPlusUnits
        '
        Me.lblJogAPlusUnits.BackColor = System.Drawing.Color.Transparent
        Me.lblJogAPlusUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblJogAPlusUnits.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJogAPlusUnits.ForeColor = System.Drawing.Color.White
        Me.lblJogAPlusUnits.Location = New System.Drawing.Point(255, 340)
        Me.lblJogAPlusUnits.Name = "lblJogAPlusUnits"
        Me.lblJogAPlusUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblJogAPlusUnits.Size = New System.Drawing.Size(36, 20)
        Me.lblJogAPlusUnits.TabIndex = 134
        Me.lblJogAPlusUnits.Text = "°"
        '
        'lblJogZMinusUnits
        '
        Me.lblJogZMinusUnits.BackColor = System.Drawing.Color.Transparent
        Me.lblJogZMinusUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblJogZMinusUnits.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJogZMinusUnits.ForeColor = System.Drawing.Color.White
        Me.lblJogZMinusUnits.Location = New System.Drawing.Point(255, 241)
        Me.lblJogZMinusUnits.Name = "lblJogZMinusUnits"
        Me.lblJogZMinusUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblJogZMinusUnits.Size = New System.Drawing.Size(36, 20)
        Me.lblJogZMinusUnits.TabIndex = 133
        Me.lblJogZMinusUnits.Text = "mm"
        Me.lblJogZMinusUnits.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblJogYPlusUnits
        '
        Me.lblJogYPlusUnits.BackColor = System.Drawing.Color.Transparent
        Me.lblJogYPlusUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblJogYPlusUnits.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJogYPlusUnits.ForeColor = System.Drawing.Color.White
        Me.lblJogYPlusUnits.Location = New System.Drawing.Point(255, 142)
        Me.lblJogYPlusUnits.Name = "lblJogYPlusUnits"
        Me.lblJogYPlusUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblJogYPlusUnits.Size = New System.Drawing.Size(36, 20)
        Me.lblJogYPlusUnits.TabIndex = 132
        Me.lblJogYPlusUnits.Text = "mm"
        Me.lblJogYPlusUnits.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblJogXMinusUnits
        '
        Me.lblJogXMinusUnits.BackColor = System.Drawing.Color.Transparent
        Me.lblJogXMinusUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblJogXMinusUnits.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJogXMinusUnits.ForeColor = System.Drawing.Color.White
        Me.lblJogXMinusUnits.Location = New System.Drawing.Point(255, 43)
        Me.lblJogXMinusUnits.Name = "lblJogXMinusUnits"
        Me.lblJogXMinusUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblJogXMinusUnits.Size = New System.Drawing.Size(36, 20)
        Me.lblJogXMinusUnits.TabIndex = 131
        Me.lblJogXMinusUnits.Text = "mm"
        Me.lblJogXMinusUnits.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtJogAPlus
        '
        Me.txtJogAPlus.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtJogAPlus.ForeColor = System.Drawing.Color.Black
        Me.txtJogAPlus.Location = New System.Drawing.Point(205, 340)
        Me.txtJogAPlus.Name = "txtJogAPlus"
        Me.txtJogAPlus.Size = New System.Drawing.Size(50, 20)
        Me.txtJogAPlus.TabIndex = 130
        '
        'txtJogZMinus
        '
        Me.txtJogZMinus.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtJogZMinus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJogZMinus.ForeColor = System.Drawing.Color.Black
        Me.txtJogZMinus.Location = New System.Drawing.Point(205, 241)
        Me.txtJogZMinus.Name = "txtJogZMinus"
        Me.txtJogZMinus.Size = New System.Drawing.Size(50, 21)
        Me.txtJogZMinus.TabIndex = 129
        '
        'txtJogYPlus
        '
        Me.txtJogYPlus.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtJogYPlus.ForeColor = System.Drawing.Color.Black
        Me.txtJogYPlus.Location = New System.Drawing.Point(205, 142)
        Me.txtJogYPlus.Name = "txtJogYPlus"
        Me.txtJogYPlus.Size = New System.Drawing.Size(50, 20)
        Me.txtJogYPlus.TabIndex = 128
        '
        'txtJogXMinus
        '
        Me.txtJogXMinus.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtJogXMinus.ForeColor = System.Drawing.Color.Black
        Me.txtJogXMinus.Location = New System.Drawing.Point(205, 43)
        Me.txtJogXMinus.Name = "txtJogXMinus"
        Me.txtJogXMinus.Size = New System.Drawing.Size(50, 20)
        Me.txtJogXMinus.TabIndex = 127
        '
        'lblJogAMinusUnits
        '
        Me.lblJogAMinusUnits.BackColor = System.Drawing.Color.Transparent
        Me.lblJogAMinusUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblJogAMinusUnits.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJogAMinusUnits.ForeColor = System.Drawing.Color.White
        Me.lblJogAMinusUnits.Location = New System.Drawing.Point(61, 340)
        Me.lblJogAMinusUnits.Name = "lblJogAMinusUnits"
        Me.lblJogAMinusUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblJogAMinusUnits.Size = New System.Drawing.Size(36, 20)
        Me.lblJogAMinusUnits.TabIndex = 126
        Me.lblJogAMinusUnits.Text = "°"
        '
        'lblJogZPlusUnits
        '
        Me.lblJogZPlusUnits.BackColor = System.Drawing.Color.Transparent
        Me.lblJogZPlusUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblJogZPlusUnits.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJogZPlusUnits.ForeColor = System.Drawing.Color.White
        Me.lblJogZPlusUnits.Location = New System.Drawing.Point(61, 241)
        Me.lblJogZPlusUnits.Name = "lblJogZPlusUnits"
        Me.lblJogZPlusUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblJogZPlusUnits.Size = New System.Drawing.Size(36, 20)
        Me.lblJogZPlusUnits.TabIndex = 125
        Me.lblJogZPlusUnits.Text = "mm"
        Me.lblJogZPlusUnits.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblJogYMinusUnits
        '
        Me.lblJogYMinusUnits.BackColor = System.Drawing.Color.Transparent
        Me.lblJogYMinusUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblJogYMinusUnits.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJogYMinusUnits.ForeColor = System.Drawing.Color.White
        Me.lblJogYMinusUnits.Location = New System.Drawing.Point(61, 142)
        Me.lblJogYMinusUnits.Name = "lblJogYMinusUnits"
        Me.lblJogYMinusUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblJogYMinusUnits.Size = New System.Drawing.Size(36, 20)
        Me.lblJogYMinusUnits.TabIndex = 124
        Me.lblJogYMinusUnits.Text = "mm"
        Me.lblJogYMinusUnits.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblJogXPlusUnits
        '
        Me.lblJogXPlusUnits.BackColor = System.Drawing.Color.Transparent
        Me.lblJogXPlusUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblJogXPlusUnits.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJogXPlusUnits.ForeColor = System.Drawing.Color.White
        Me.lblJogXPlusUnits.Location = New System.Drawing.Point(61, 43)
        Me.lblJogXPlusUnits.Name = "lblJogXPlusUnits"
        Me.lblJogXPlusUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblJogXPlusUnits.Size = New System.Drawing.Size(36, 20)
        Me.lblJogXPlusUnits.TabIndex = 123
        Me.lblJogXPlusUnits.Text = "mm"
        Me.lblJogXPlusUnits.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtJogAMinus
        '
        Me.txtJogAMinus.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtJogAMinus.ForeColor = System.Drawing.Color.Black
        Me.txtJogAMinus.Location = New System.Drawing.Point(11, 340)
        Me.txtJogAMinus.Name = "txtJogAMinus"
        Me.txtJogAMinus.Size = New System.Drawing.Size(50, 20)
        Me.txtJogAMinus.TabIndex = 115
        '
        'txtJogZPlus
        '
        Me.txtJogZPlus.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtJogZPlus.ForeColor = System.Drawing.Color.Black
        Me.txtJogZPlus.Location = New System.Drawing.Point(11, 241)
        Me.txtJogZPlus.Name = "txtJogZPlus"
        Me.txtJogZPlus.Size = New System.Drawing.Size(50, 20)
        Me.txtJogZPlus.TabIndex = 114
        '
        'txtJogYMinus
        '
        Me.txtJogYMinus.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtJogYMinus.ForeColor = System.Drawing.Color.Black
        Me.txtJogYMinus.Location = New System.Drawing.Point(11, 142)
        Me.txtJogYMinus.Name = "txtJogYMinus"
        Me.txtJogYMinus.Size = New System.Drawing.Size(50, 20)
        Me.txtJogYMinus.TabIndex = 113
        '
        'txtJogXPlus
        '
        Me.txtJogXPlus.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtJogXPlus.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJogXPlus.ForeColor = System.Drawing.Color.Black
        Me.txtJogXPlus.Location = New System.Drawing.Point(11, 43)
        Me.txtJogXPlus.Name = "txtJogXPlus"
        Me.txtJogXPlus.Size = New System.Drawing.Size(50, 23)
        Me.txtJogXPlus.TabIndex = 112
        '
        'pnlGCode
        '
        Me.pnlGCode.BackgroundImage = My.Resources.Resources.pnlGCode
        Me.pnlGCode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlGCode.Controls.Add(Me.tbGCodeListFuture)
        Me.pnlGCode.Controls.Add(Me.tbGCodeListPresent)
        Me.pnlGCode.Controls.Add(Me.vsbGCodeList)
        Me.pnlGCode.Controls.Add(Me.lblGCodeLine)
        Me.pnlGCode.Controls.Add(Me.lblSetGCodeLine)
        Me.pnlGCode.Controls.Add(Me.tbGCodeListPast)
        Me.pnlGCode.Location = New System.Drawing.Point(730, 206)
        Me.pnlGCode.Name = "pnlGCode"
        Me.pnlGCode.Size = New System.Drawing.Size(340, 449)
        Me.pnlGCode.TabIndex = 75
        Me.pnlGCode.Visible = False
        '
        'tbGCodeListFuture
        '
        Me.tbGCodeListFuture.BackColor = System.Drawing.Color.Black
        Me.tbGCodeListFuture.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbGCodeListFuture.Cursor = System.Windows.Forms.Cursors.Default
        Me.tbGCodeListFuture.ForeColor = System.Drawing.Color.Silver
        Me.tbGCodeListFuture.Location = New System.Drawing.Point(7, 254)
        Me.tbGCodeListFuture.Margin = New System.Windows.Forms.Padding(0)
        Me.tbGCodeListFuture.Multiline = True
        Me.tbGCodeListFuture.Name = "tbGCodeListFuture"
        Me.tbGCodeListFuture.ReadOnly = True
        Me.tbGCodeListFuture.Size = New System.Drawing.Size(309, 188)
        Me.tbGCodeListFuture.TabIndex = 106
        Me.tbGCodeListFuture.WordWrap = False
        '
        'tbGCodeListPresent
        '
        Me.tbGCodeListPresent.BackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.tbGCodeListPresent.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbGCodeListPresent.Cursor = System.Windows.Forms.Cursors.Default
        Me.tbGCodeListPresent.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbGCodeListPresent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(13, Byte), Integer))
        Me.tbGCodeListPresent.Location = New System.Drawing.Point(7, 231)
        Me.tbGCodeListPresent.Margin = New System.Windows.Forms.Padding(0)
        Me.tbGCodeListPresent.Name = "tbGCodeListPresent"
        Me.tbGCodeListPresent.ReadOnly = True
        Me.tbGCodeListPresent.Size = New System.Drawing.Size(309, 16)
        Me.tbGCodeListPresent.TabIndex = 105
        Me.tbGCodeListPresent.WordWrap = False
        '
        'vsbGCodeList
        '
        Me.vsbGCodeList.Location = New System.Drawing.Point(316, 41)
        Me.vsbGCodeList.Name = "vsbGCodeList"
        Me.vsbGCodeList.Size = New System.Drawing.Size(17, 401)
        Me.vsbGCodeList.TabIndex = 104
        '
        'lblGCodeLine
        '
        Me.lblGCodeLine.BackColor = System.Drawing.Color.Transparent
        Me.lblGCodeLine.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGCodeLine.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(13, Byte), Integer))
        Me.lblGCodeLine.Image = My.Resources.Resources.Line
        Me.lblGCodeLine.Location = New System.Drawing.Point(141, 10)
        Me.lblGCodeLine.Margin = New System.Windows.Forms.Padding(0)
        Me.lblGCodeLine.Name = "lblGCodeLine"
        Me.lblGCodeLine.Padding = New System.Windows.Forms.Padding(3)
        Me.lblGCodeLine.Size = New System.Drawing.Size(126, 26)
        Me.lblGCodeLine.TabIndex = 103
        Me.lblGCodeLine.Text = "Line 0"
        Me.lblGCodeLine.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSetGCodeLine
        '
        Me.lblSetGCodeLine.BackColor = System.Drawing.Color.Transparent
        Me.lblSetGCodeLine.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lblSetGCodeLine.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSetGCodeLine.Image = My.Resources.Resources.SetLine1
        Me.lblSetGCodeLine.Location = New System.Drawing.Point(270, 10)
        Me.lblSetGCodeLine.Name = "lblSetGCodeLine"
        Me.lblSetGCodeLine.Size = New System.Drawing.Size(60, 26)
        Me.lblSetGCodeLine.TabIndex = 102
        Me.lblSetGCodeLine.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbGCodeListPast
        '
        Me.tbGCodeListPast.BackColor = System.Drawing.Color.Black
        Me.tbGCodeListPast.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbGCodeListPast.Cursor = System.Windows.Forms.Cursors.Default
        Me.tbGCodeListPast.ForeColor = System.Drawing.Color.Silver
        Me.tbGCodeListPast.Location = New System.Drawing.Point(7, 41)
        Me.tbGCodeListPast.Margin = New System.Windows.Forms.Padding(0)
        Me.tbGCodeListPast.Multiline = True
        Me.tbGCodeListPast.Name = "tbGCodeListPast"
        Me.tbGCodeListPast.ReadOnly = True
        Me.tbGCodeListPast.Size = New System.Drawing.Size(309, 188)
        Me.tbGCodeListPast.TabIndex = 11
        Me.tbGCodeListPast.WordWrap = False
        '
        'pnlMode
        '
        Me.pnlMode.BackColor = System.Drawing.Color.Black
        Me.pnlMode.BackgroundImage = My.Resources.Resources.pnlMode
        Me.pnlMode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlMode.Controls.Add(Me.lblModeGCode)
        Me.pnlMode.Controls.Add(Me.lblModeIncrementalJogControls)
        Me.pnlMode.Controls.Add(Me.lblModeContinuousJogControls)
        Me.pnlMode.Location = New System.Drawing.Point(1094, 25)
        Me.pnlMode.Name = "pnlMode"
        Me.pnlMode.Size = New System.Drawing.Size(165, 159)
        Me.pnlMode.TabIndex = 93
        '
        'lblModeGCode
        '
        Me.lblModeGCode.BackColor = System.Drawing.Color.Transparent
        Me.lblModeGCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblModeGCode.Image = My.Resources.Resources.ModesGcodeOFF
        Me.lblModeGCode.Location = New System.Drawing.Point(5, 118)
        Me.lblModeGCode.Name = "lblModeGCode"
        Me.lblModeGCode.Size = New System.Drawing.Size(155, 30)
        Me.lblModeGCode.TabIndex = 98
        '
        'lblModeIncrementalJogControls
        '
        Me.lblModeIncrementalJogControls.BackColor = System.Drawing.Color.Transparent
        Me.lblModeIncrementalJogControls.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblModeIncrementalJogControls.Image = My.Resources.Resources.ModesIncrementalOFF
        Me.lblModeIncrementalJogControls.Location = New System.Drawing.Point(5, 78)
        Me.lblModeIncrementalJogControls.Name = "lblModeIncrementalJogControls"
        Me.lblModeIncrementalJogControls.Size = New System.Drawing.Size(155, 30)
        Me.lblModeIncrementalJogControls.TabIndex = 97
        '
        'lblModeContinuousJogControls
        '
        Me.lblModeContinuousJogControls.BackColor = System.Drawing.Color.Transparent
        Me.lblModeContinuousJogControls.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblModeContinuousJogControls.Image = My.Resources.Resources.ModesContinuousON
        Me.lblModeContinuousJogControls.Location = New System.Drawing.Point(5, 38)
        Me.lblModeContinuousJogControls.Name = "lblModeContinuousJogControls"
        Me.lblModeContinuousJogControls.Size = New System.Drawing.Size(155, 30)
        Me.lblModeContinuousJogControls.TabIndex = 96
        '
        'pnlVCutter
        '
        Me.pnlVCutter.BackColor = System.Drawing.Color.Transparent
        Me.pnlVCutter.BackgroundImage = CType(resources.GetObject("pnlVCutter.BackgroundImage"), System.Drawing.Image)
        Me.pnlVCutter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlVCutter.Controls.Add(Me.lblVCutterTypeT)
        Me.pnlVCutter.Controls.Add(Me.lblVCutterTipT)
        Me.pnlVCutter.Controls.Add(Me.lblVCutterAngleT)
        Me.pnlVCutter.Location = New System.Drawing.Point(365, 207)
        Me.pnlVCutter.Name = "pnlVCutter"
        Me.pnlVCutter.Size = New System.Drawing.Size(135, 135)
        Me.pnlVCutter.TabIndex = 64
        '
        'lblVCutterTypeT
        '
        Me.lblVCutterTypeT.BackColor = System.Drawing.Color.Transparent
        Me.lblVCutterTypeT.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVCutterTypeT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblVCutterTypeT.Location = New System.Drawing.Point(12, 103)
        Me.lblVCutterTypeT.Name = "lblVCutterTypeT"
        Me.lblVCutterTypeT.Size = New System.Drawing.Size(90, 16)
        Me.lblVCutterTypeT.TabIndex = 60
        '
        'lblVCutterTipT
        '
        Me.lblVCutterTipT.BackColor = System.Drawing.Color.Transparent
        Me.lblVCutterTipT.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVCutterTipT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblVCutterTipT.Location = New System.Drawing.Point(12, 56)
        Me.lblVCutterTipT.Name = "lblVCutterTipT"
        Me.lblVCutterTipT.Size = New System.Drawing.Size(90, 35)
        Me.lblVCutterTipT.TabIndex = 59
        '
        'lblVCutterAngleT
        '
        Me.lblVCutterAngleT.BackColor = System.Drawing.Color.Transparent
        Me.lblVCutterAngleT.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVCutterAngleT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblVCutterAngleT.Location = New System.Drawing.Point(11, 23)
        Me.lblVCutterAngleT.Name = "lblVCutterAngleT"
        Me.lblVCutterAngleT.Size = New System.Drawing.Size(90, 16)
        Me.lblVCutterAngleT.TabIndex = 58
        '
        'pnlVCutterLength
        '
        Me.pnlVCutterLength.BackColor = System.Drawing.Color.Transparent
        Me.pnlVCutterLength.BackgroundImage = My.Resources.Resources.VLengthOFF
        Me.pnlVCutterLength.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlVCutterLength.Controls.Add(Me.lblVCutterChangedByT)
        Me.pnlVCutterLength.Controls.Add(Me.lblVCutterTimeT)
        Me.pnlVCutterLength.Controls.Add(Me.lblVCutterLengthT)
        Me.pnlVCutterLength.Controls.Add(Me.lblVCutterJobNameT)
        Me.pnlVCutterLength.Location = New System.Drawing.Point(508, 207)
        Me.pnlVCutterLength.Name = "pnlVCutterLength"
        Me.pnlVCutterLength.Size = New System.Drawing.Size(202, 135)
        Me.pnlVCutterLength.TabIndex = 66
        '
        'lblVCutterChangedByT
        '
        Me.lblVCutterChangedByT.BackColor = System.Drawing.Color.Transparent
        Me.lblVCutterChangedByT.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVCutterChangedByT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblVCutterChangedByT.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblVCutterChangedByT.Location = New System.Drawing.Point(90, 103)
        Me.lblVCutterChangedByT.Name = "lblVCutterChangedByT"
        Me.lblVCutterChangedByT.Size = New System.Drawing.Size(100, 16)
        Me.lblVCutterChangedByT.TabIndex = 32
        '
        'lblVCutterTimeT
        '
        Me.lblVCutterTimeT.BackColor = System.Drawing.Color.Transparent
        Me.lblVCutterTimeT.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVCutterTimeT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblVCutterTimeT.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblVCutterTimeT.Location = New System.Drawing.Point(105, 75)
        Me.lblVCutterTimeT.Name = "lblVCutterTimeT"
        Me.lblVCutterTimeT.Size = New System.Drawing.Size(90, 16)
        Me.lblVCutterTimeT.TabIndex = 31
        '
        'lblVCutterLengthT
        '
        Me.lblVCutterLengthT.BackColor = System.Drawing.Color.Transparent
        Me.lblVCutterLengthT.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVCutterLengthT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblVCutterLengthT.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblVCutterLengthT.Location = New System.Drawing.Point(100, 47)
        Me.lblVCutterLengthT.Name = "lblVCutterLengthT"
        Me.lblVCutterLengthT.Size = New System.Drawing.Size(95, 16)
        Me.lblVCutterLengthT.TabIndex = 30
        '
        'lblVCutterJobNameT
        '
        Me.lblVCutterJobNameT.BackColor = System.Drawing.Color.Transparent
        Me.lblVCutterJobNameT.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVCutterJobNameT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblVCutterJobNameT.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblVCutterJobNameT.Location = New System.Drawing.Point(80, 16)
        Me.lblVCutterJobNameT.Name = "lblVCutterJobNameT"
        Me.lblVCutterJobNameT.Size = New System.Drawing.Size(115, 18)
        Me.lblVCutterJobNameT.TabIndex = 29
        '
        'pnlFixture
        '
        Me.pnlFixture.BackColor = System.Drawing.Color.Transparent
        Me.pnlFixture.BackgroundImage = My.Resources.Resources.pnlFixture
        Me.pnlFixture.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlFixture.Controls.Add(Me.picFixture)
        Me.pnlFixture.Location = New System.Drawing.Point(161, 536)
        Me.pnlFixture.Name = "pnlFixture"
        Me.pnlFixture.Size = New System.Drawing.Size(135, 165)
        Me.pnlFixture.TabIndex = 79
        '
        'picFixture
        '
        Me.picFixture.BackColor = System.Drawing.Color.Black
        Me.picFixture.BackgroundImage = CType(resources.GetObject("picFixture.BackgroundImage"), System.Drawing.Image)
        Me.picFixture.Location = New System.Drawing.Point(7, 40)
        Me.picFixture.Name = "picFixture"
        Me.picFixture.Size = New System.Drawing.Size(121, 117)
        Me.picFixture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFixture.TabIndex = 0
        Me.picFixture.TabStop = False
        '
        'pnlWax
        '
        Me.pnlWax.BackColor = System.Drawing.Color.Transparent
        Me.pnlWax.BackgroundImage = My.Resources.Resources.pnlWax
        Me.pnlWax.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlWax.Controls.Add(Me.picWax)
        Me.pnlWax.Location = New System.Drawing.Point(12, 536)
        Me.pnlWax.Name = "pnlWax"
        Me.pnlWax.Size = New System.Drawing.Size(135, 165)
        Me.pnlWax.TabIndex = 78
        '
        'picWax
        '
        Me.picWax.BackColor = System.Drawing.Color.Black
        Me.picWax.BackgroundImage = CType(resources.GetObject("picWax.BackgroundImage"), System.Drawing.Image)
        Me.picWax.Location = New System.Drawing.Point(7, 40)
        Me.picWax.Name = "picWax"
        Me.picWax.Size = New System.Drawing.Size(121, 117)
        Me.picWax.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWax.TabIndex = 1
        Me.picWax.TabStop = False
        '
        'pnlRunTime
        '
        Me.pnlRunTime.BackColor = System.Drawing.Color.Transparent
        Me.pnlRunTime.BackgroundImage = My.Resources.Resources.pnlRunTime
        Me.pnlRunTime.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlRunTime.Controls.Add(Me.lblTimeNow)
        Me.pnlRunTime.Controls.Add(Me.lblTimeFinish)
        Me.pnlRunTime.Controls.Add(Me.lblPercentComplete)
        Me.pnlRunTime.Controls.Add(Me.lblTimeTotal)
        Me.pnlRunTime.Controls.Add(Me.lblTimeRemaining)
        Me.pnlRunTime.Location = New System.Drawing.Point(310, 536)
        Me.pnlRunTime.Name = "pnlRunTime"
        Me.pnlRunTime.Size = New System.Drawing.Size(264, 165)
        Me.pnlRunTime.TabIndex = 74
        '
        'lblTimeNow
        '
        Me.lblTimeNow.AutoSize = True
        Me.lblTimeNow.BackColor = System.Drawing.Color.Transparent
        Me.lblTimeNow.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeNow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.lblTimeNow.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblTimeNow.Location = New System.Drawing.Point(79, 104)
        Me.lblTimeNow.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTimeNow.Name = "lblTimeNow"
        Me.lblTimeNow.Size = New System.Drawing.Size(110, 23)
        Me.lblTimeNow.TabIndex = 45
        Me.lblTimeNow.Text = "00:00:00"
        Me.lblTimeNow.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTimeFinish
        '
        Me.lblTimeFinish.AutoSize = True
        Me.lblTimeFinish.BackColor = System.Drawing.Color.Transparent
        Me.lblTimeFinish.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeFinish.ForeColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.lblTimeFinish.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblTimeFinish.Location = New System.Drawing.Point(79, 129)
        Me.lblTimeFinish.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTimeFinish.Name = "lblTimeFinish"
        Me.lblTimeFinish.Size = New System.Drawing.Size(110, 23)
        Me.lblTimeFinish.TabIndex = 46
        Me.lblTimeFinish.Text = "00:00:00"
        Me.lblTimeFinish.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPercentComplete
        '
        Me.lblPercentComplete.BackColor = System.Drawing.Color.Transparent
        Me.lblPercentComplete.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentComplete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.lblPercentComplete.Location = New System.Drawing.Point(160, 41)
        Me.lblPercentComplete.Margin = New System.Windows.Forms.Padding(0)
        Me.lblPercentComplete.Name = "lblPercentComplete"
        Me.lblPercentComplete.Size = New System.Drawing.Size(106, 32)
        Me.lblPercentComplete.TabIndex = 49
        Me.lblPercentComplete.Text = "100%"
        Me.lblPercentComplete.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTimeTotal
        '
        Me.lblTimeTotal.BackColor = System.Drawing.Color.Transparent
        Me.lblTimeTotal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.lblTimeTotal.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblTimeTotal.Location = New System.Drawing.Point(79, 44)
        Me.lblTimeTotal.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTimeTotal.Name = "lblTimeTotal"
        Me.lblTimeTotal.Size = New System.Drawing.Size(86, 18)
        Me.lblTimeTotal.TabIndex = 47
        Me.lblTimeTotal.Text = "00:00:00"
        Me.lblTimeTotal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTimeRemaining
        '
        Me.lblTimeRemaining.BackColor = System.Drawing.Color.Transparent
        Me.lblTimeRemaining.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTimeRemaining.ForeColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.lblTimeRemaining.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblTimeRemaining.Location = New System.Drawing.Point(79, 67)
        Me.lblTimeRemaining.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTimeRemaining.Name = "lblTimeRemaining"
        Me.lblTimeRemaining.Size = New System.Drawing.Size(86, 18)
        Me.lblTimeRemaining.TabIndex = 48
        Me.lblTimeRemaining.Text = "00:00:00"
        Me.lblTimeRemaining.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlRevoHours
        '
        Me.pnlRevoHours.BackColor = System.Drawing.Color.Transparent
        Me.pnlRevoHours.BackgroundImage = My.Resources.Resources.pnlRevoHours
        Me.pnlRevoHours.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlRevoHours.Controls.Add(Me.lblStatusConnectionTime)
        Me.pnlRevoHours.Controls.Add(Me.lblStatusTotalTime)
        Me.pnlRevoHours.Controls.Add(Me.lblStatusConnection)
        Me.pnlRevoHours.Location = New System.Drawing.Point(730, 662)
        Me.pnlRevoHours.Name = "pnlRevoHours"
        Me.pnlRevoHours.Size = New System.Drawing.Size(529, 39)
        Me.pnlRevoHours.TabIndex = 73
        '
        'lblStatusConnectionTime
        '
        Me.lblStatusConnectionTime.BackColor = System.Drawing.Color.Transparent
        Me.lblStatusConnectionTime.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatusConnectionTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(13, Byte), Integer))
        Me.lblStatusConnectionTime.Location = New System.Drawing.Point(168, 10)
        Me.lblStatusConnectionTime.Name = "lblStatusConnectionTime"
        Me.lblStatusConnectionTime.Size = New System.Drawing.Size(127, 20)
        Me.lblStatusConnectionTime.TabIndex = 22
        Me.lblStatusConnectionTime.Text = "      "
        Me.lblStatusConnectionTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStatusTotalTime
        '
        Me.lblStatusTotalTime.BackColor = System.Drawing.Color.Transparent
        Me.lblStatusTotalTime.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatusTotalTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(13, Byte), Integer))
        Me.lblStatusTotalTime.Location = New System.Drawing.Point(390, 10)
        Me.lblStatusTotalTime.Name = "lblStatusTotalTime"
        Me.lblStatusTotalTime.Size = New System.Drawing.Size(120, 20)
        Me.lblStatusTotalTime.TabIndex = 23
        Me.lblStatusTotalTime.Text = "      "
        Me.lblStatusTotalTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStatusConnection
        '
        Me.lblStatusConnection.BackColor = System.Drawing.Color.Transparent
        Me.lblStatusConnection.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatusConnection.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(13, Byte), Integer))
        Me.lblStatusConnection.Location = New System.Drawing.Point(80, 10)
        Me.lblStatusConnection.Name = "lblStatusConnection"
        Me.lblStatusConnection.Size = New System.Drawing.Size(94, 20)
        Me.lblStatusConnection.TabIndex = 24
        Me.lblStatusConnection.Text = "      "
        Me.lblStatusConnection.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlInstructions
        '
        Me.pnlInstructions.BackColor = System.Drawing.Color.Transparent
        Me.pnlInstructions.BackgroundImage = My.Resources.Resources.pnlInstructions
        Me.pnlInstructions.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlInstructions.Controls.Add(Me.lblParts)
        Me.pnlInstructions.Controls.Add(Me.picCalibrationError)
        Me.pnlInstructions.Controls.Add(Me.PicAction)
        Me.pnlInstructions.Controls.Add(Me.picInstructionsHelperLeft)
        Me.pnlInstructions.Controls.Add(Me.picInstructionsHelperRight)
        Me.pnlInstructions.Controls.Add(Me.txtInstructionsText)
        Me.pnlInstructions.Controls.Add(Me.picSkip)
        Me.pnlInstructions.Controls.Add(Me.picBack)
        Me.pnlInstructions.Location = New System.Drawing.Point(12, 17)
        Me.pnlInstructions.Name = "pnlInstructions"
        Me.pnlInstructions.Size = New System.Drawing.Size(1060, 178)
        Me.pnlInstructions.TabIndex = 71
        '
        'lblParts
        '
        Me.lblParts.BackColor = System.Drawing.Color.Transparent
        Me.lblParts.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParts.ForeColor = System.Drawing.Color.DarkOrange
        Me.lblParts.Location = New System.Drawing.Point(149, 15)
        Me.lblParts.Name = "lblParts"
        Me.lblParts.Size = New System.Drawing.Size(266, 15)
        Me.lblParts.TabIndex = 67
        Me.lblParts.Text = "0 of 0"
        Me.lblParts.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picCalibrationError
        '
        Me.picCalibrationError.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picCalibrationError.Image = My.Resources.Resources.InstructionsCalibrationError1
        Me.picCalibrationError.Location = New System.Drawing.Point(131, 142)
        Me.picCalibrationError.Name = "picCalibrationError"
        Me.picCalibrationError.Size = New System.Drawing.Size(170, 20)
        Me.picCalibrationError.TabIndex = 68
        Me.picCalibrationError.TabStop = False
        Me.picCalibrationError.Visible = False
        '
        'PicAction
        '
        Me.PicAction.Image = My.Resources.Resources.ActionLOAD
        Me.PicAction.Location = New System.Drawing.Point(449, 57)
        Me.PicAction.Name = "PicAction"
        Me.PicAction.Size = New System.Drawing.Size(96, 96)
        Me.PicAction.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicAction.TabIndex = 0
        Me.PicAction.TabStop = False
        '
        'picInstructionsHelperLeft
        '
        Me.picInstructionsHelperLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.picInstructionsHelperLeft.Location = New System.Drawing.Point(578, 11)
        Me.picInstructionsHelperLeft.Name = "picInstructionsHelperLeft"
        Me.picInstructionsHelperLeft.Size = New System.Drawing.Size(229, 155)
        Me.picInstructionsHelperLeft.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picInstructionsHelperLeft.TabIndex = 33
        Me.picInstructionsHelperLeft.TabStop = False
        '
        'picInstructionsHelperRight
        '
        Me.picInstructionsHelperRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.picInstructionsHelperRight.Location = New System.Drawing.Point(820, 11)
        Me.picInstructionsHelperRight.Name = "picInstructionsHelperRight"
        Me.picInstructionsHelperRight.Size = New System.Drawing.Size(229, 155)
        Me.picInstructionsHelperRight.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picInstructionsHelperRight.TabIndex = 34
        Me.picInstructionsHelperRight.TabStop = False
        '
        'txtInstructionsText
        '
        Me.txtInstructionsText.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.txtInstructionsText.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInstructionsText.ForeColor = System.Drawing.Color.DarkOrange
        Me.txtInstructionsText.Location = New System.Drawing.Point(16, 39)
        Me.txtInstructionsText.Name = "txtInstructionsText"
        Me.txtInstructionsText.Padding = New System.Windows.Forms.Padding(3)
        Me.txtInstructionsText.Size = New System.Drawing.Size(399, 101)
        Me.txtInstructionsText.TabIndex = 66
        '
        'picSkip
        '
        Me.picSkip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picSkip.Image = My.Resources.Resources.InstructionsSkip1
        Me.picSkip.Location = New System.Drawing.Point(352, 142)
        Me.picSkip.Name = "picSkip"
        Me.picSkip.Size = New System.Drawing.Size(65, 20)
        Me.picSkip.TabIndex = 65
        Me.picSkip.TabStop = False
        '
        'picBack
        '
        Me.picBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picBack.Image = My.Resources.Resources.InstructionsBack1
        Me.picBack.Location = New System.Drawing.Point(15, 142)
        Me.picBack.Name = "picBack"
        Me.picBack.Size = New System.Drawing.Size(65, 20)
        Me.picBack.TabIndex = 64
        Me.picBack.TabStop = False
        '
        'pnlHCutterLength
        '
        Me.pnlHCutterLength.BackColor = System.Drawing.Color.Transparent
        Me.pnlHCutterLength.BackgroundImage = My.Resources.Resources.HLengthOFF
        Me.pnlHCutterLength.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlHCutterLength.Controls.Add(Me.lblHCutterChangedByT)
        Me.pnlHCutterLength.Controls.Add(Me.lblHCutterTimeT)
        Me.pnlHCutterLength.Controls.Add(Me.lblHCutterLengthT)
        Me.pnlHCutterLength.Controls.Add(Me.lblHCutterJobNameT)
        Me.pnlHCutterLength.Location = New System.Drawing.Point(508, 378)
        Me.pnlHCutterLength.Name = "pnlHCutterLength"
        Me.pnlHCutterLength.Size = New System.Drawing.Size(202, 135)
        Me.pnlHCutterLength.TabIndex = 67
        '
        'lblHCutterChangedByT
        '
        Me.lblHCutterChangedByT.BackColor = System.Drawing.Color.Transparent
        Me.lblHCutterChangedByT.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHCutterChangedByT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblHCutterChangedByT.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblHCutterChangedByT.Location = New System.Drawing.Point(90, 103)
        Me.lblHCutterChangedByT.Name = "lblHCutterChangedByT"
        Me.lblHCutterChangedByT.Size = New System.Drawing.Size(100, 16)
        Me.lblHCutterChangedByT.TabIndex = 36
        '
        'lblHCutterTimeT
        '
        Me.lblHCutterTimeT.BackColor = System.Drawing.Color.Transparent
        Me.lblHCutterTimeT.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHCutterTimeT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblHCutterTimeT.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblHCutterTimeT.Location = New System.Drawing.Point(105, 75)
        Me.lblHCutterTimeT.Name = "lblHCutterTimeT"
        Me.lblHCutterTimeT.Size = New System.Drawing.Size(90, 16)
        Me.lblHCutterTimeT.TabIndex = 35
        '
        'lblHCutterLengthT
        '
        Me.lblHCutterLengthT.BackColor = System.Drawing.Color.Transparent
        Me.lblHCutterLengthT.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHCutterLengthT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblHCutterLengthT.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblHCutterLengthT.Location = New System.Drawing.Point(100, 47)
        Me.lblHCutterLengthT.Name = "lblHCutterLengthT"
        Me.lblHCutterLengthT.Size = New System.Drawing.Size(95, 16)
        Me.lblHCutterLengthT.TabIndex = 34
        '
        'lblHCutterJobNameT
        '
        Me.lblHCutterJobNameT.BackColor = System.Drawing.Color.Transparent
        Me.lblHCutterJobNameT.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHCutterJobNameT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblHCutterJobNameT.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblHCutterJobNameT.Location = New System.Drawing.Point(80, 16)
        Me.lblHCutterJobNameT.Name = "lblHCutterJobNameT"
        Me.lblHCutterJobNameT.Size = New System.Drawing.Size(115, 18)
        Me.lblHCutterJobNameT.TabIndex = 33
        '
        'pnlHCutter
        '
        Me.pnlHCutter.BackColor = System.Drawing.Color.Transparent
        Me.pnlHCutter.BackgroundImage = CType(resources.GetObject("pnlHCutter.BackgroundImage"), System.Drawing.Image)
        Me.pnlHCutter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlHCutter.Controls.Add(Me.lblHCutterTypeT)
        Me.pnlHCutter.Controls.Add(Me.lblHCutterTipT)
        Me.pnlHCutter.Controls.Add(Me.lblHCutterAngleT)
        Me.pnlHCutter.Location = New System.Drawing.Point(365, 378)
        Me.pnlHCutter.Name = "pnlHCutter"
        Me.pnlHCutter.Size = New System.Drawing.Size(135, 135)
        Me.pnlHCutter.TabIndex = 65
        '
        'lblHCutterTypeT
        '
        Me.lblHCutterTypeT.BackColor = System.Drawing.Color.Transparent
        Me.lblHCutterTypeT.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHCutterTypeT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblHCutterTypeT.Location = New System.Drawing.Point(12, 85)
        Me.lblHCutterTypeT.Name = "lblHCutterTypeT"
        Me.lblHCutterTypeT.Size = New System.Drawing.Size(110, 35)
        Me.lblHCutterTypeT.TabIndex = 60
        '
        'lblHCutterTipT
        '
        Me.lblHCutterTipT.BackColor = System.Drawing.Color.Transparent
        Me.lblHCutterTipT.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHCutterTipT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblHCutterTipT.Location = New System.Drawing.Point(12, 56)
        Me.lblHCutterTipT.Name = "lblHCutterTipT"
        Me.lblHCutterTipT.Size = New System.Drawing.Size(110, 22)
        Me.lblHCutterTipT.TabIndex = 59
        '
        'lblHCutterAngleT
        '
        Me.lblHCutterAngleT.BackColor = System.Drawing.Color.Transparent
        Me.lblHCutterAngleT.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHCutterAngleT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblHCutterAngleT.Location = New System.Drawing.Point(11, 23)
        Me.lblHCutterAngleT.Name = "lblHCutterAngleT"
        Me.lblHCutterAngleT.Size = New System.Drawing.Size(110, 16)
        Me.lblHCutterAngleT.TabIndex = 58
        '
        'PicHCoolant
        '
        Me.PicHCoolant.BackColor = System.Drawing.Color.Black
        Me.PicHCoolant.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicHCoolant.Image = My.Resources.Resources.CoolantOFF
        Me.PicHCoolant.Location = New System.Drawing.Point(140, 378)
        Me.PicHCoolant.Name = "PicHCoolant"
        Me.PicHCoolant.Size = New System.Drawing.Size(91, 135)
        Me.PicHCoolant.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicHCoolant.TabIndex = 62
        Me.PicHCoolant.TabStop = False
        '
        'PicVCoolant
        '
        Me.PicVCoolant.BackColor = System.Drawing.Color.Black
        Me.PicVCoolant.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicVCoolant.Image = My.Resources.Resources.CoolantOFF
        Me.PicVCoolant.Location = New System.Drawing.Point(140, 207)
        Me.PicVCoolant.Name = "PicVCoolant"
        Me.PicVCoolant.Size = New System.Drawing.Size(91, 135)
        Me.PicVCoolant.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicVCoolant.TabIndex = 61
        Me.PicVCoolant.TabStop = False
        '
        'PicHSpindle
        '
        Me.PicHSpindle.BackColor = System.Drawing.Color.Black
        Me.PicHSpindle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicHSpindle.Image = My.Resources.Resources.HSpindleOFF
        Me.PicHSpindle.Location = New System.Drawing.Point(12, 378)
        Me.PicHSpindle.Name = "PicHSpindle"
        Me.PicHSpindle.Size = New System.Drawing.Size(120, 135)
        Me.PicHSpindle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicHSpindle.TabIndex = 60
        Me.PicHSpindle.TabStop = False
        '
        'PicVSpindle
        '
        Me.PicVSpindle.BackColor = System.Drawing.Color.Black
        Me.PicVSpindle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicVSpindle.Image = My.Resources.Resources.VSpindleOFF
        Me.PicVSpindle.InitialImage = Nothing
        Me.PicVSpindle.Location = New System.Drawing.Point(12, 207)
        Me.PicVSpindle.Name = "PicVSpindle"
        Me.PicVSpindle.Size = New System.Drawing.Size(120, 135)
        Me.PicVSpindle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicVSpindle.TabIndex = 59
        Me.PicVSpindle.TabStop = False
        '
        'Flash
        '
        Me.Flash.Enabled = True
        Me.Flash.Location = New System.Drawing.Point(0, 0)
        Me.Flash.Name = "Flash"
        Me.Flash.OcxState = CType(resources.GetObject("Flash.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Flash.Size = New System.Drawing.Size(20, 20)
        Me.Flash.TabIndex = 51
        Me.Flash.Visible = False
        '
        'pnlContent
        '
        Me.pnlContent.Controls.Add(Me.picToolLength)
        Me.pnlContent.Controls.Add(Me.pnlInstructions)
        Me.pnlContent.Controls.Add(Me.picCutters)
        Me.pnlContent.Controls.Add(Me.PicVSpindle)
        Me.pnlContent.Controls.Add(Me.picPump)
        Me.pnlContent.Controls.Add(Me.PicHSpindle)
        Me.pnlContent.Controls.Add(Me.picCoolant)
        Me.pnlContent.Controls.Add(Me.PicVCoolant)
        Me.pnlContent.Controls.Add(Me.picSpindles)
        Me.pnlContent.Controls.Add(Me.PicHCoolant)
        Me.pnlContent.Controls.Add(Me.pnlJogControls)
        Me.pnlContent.Controls.Add(Me.pnlHCutter)
        Me.pnlContent.Controls.Add(Me.pnlGCode)
        Me.pnlContent.Controls.Add(Me.pnlHCutterLength)
        Me.pnlContent.Controls.Add(Me.pnlFeedrate)
        Me.pnlContent.Controls.Add(Me.pnlRevoHours)
        Me.pnlContent.Controls.Add(Me.pnlMode)
        Me.pnlContent.Controls.Add(Me.pnlRunTime)
        Me.pnlContent.Controls.Add(Me.pnlWax)
        Me.pnlContent.Controls.Add(Me.pnlPosition)
        Me.pnlContent.Controls.Add(Me.pnlFixture)
        Me.pnlContent.Controls.Add(Me.pnlVCutter)
        Me.pnlContent.Controls.Add(Me.scrollPulse)
        Me.pnlContent.Controls.Add(Me.pnlVCutterLength)
        Me.pnlContent.Controls.Add(Me.scrollDuration)
        Me.pnlContent.Location = New System.Drawing.Point(0, 24)
        Me.pnlContent.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlContent.Name = "pnlContent"
        Me.pnlContent.Size = New System.Drawing.Size(1279, 718)
        Me.pnlContent.TabIndex = 101
        '
        'scrollPulse
        '
        Me.scrollPulse.BackColor = System.Drawing.Color.Transparent
        Me.scrollPulse.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.scrollPulse.Caption = "PULSE"
        Me.scrollPulse.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.scrollPulse.ForeColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.scrollPulse.InnerBackgroundColor = System.Drawing.Color.Black
        Me.scrollPulse.Location = New System.Drawing.Point(239, 208)
        Me.scrollPulse.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.scrollPulse.Max = 100
        Me.scrollPulse.Min = 0
        Me.scrollPulse.Name = "scrollPulse"
        Me.scrollPulse.Size = New System.Drawing.Size(118, 133)
        Me.scrollPulse.TabIndex = 85
        Me.scrollPulse.Value = 50
        '
        'scrollDuration
        '
        Me.scrollDuration.BackColor = System.Drawing.Color.Transparent
        Me.scrollDuration.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.scrollDuration.Caption = "DURATION"
        Me.scrollDuration.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.scrollDuration.ForeColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.scrollDuration.InnerBackgroundColor = System.Drawing.Color.Black
        Me.scrollDuration.Location = New System.Drawing.Point(239, 379)
        Me.scrollDuration.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.scrollDuration.Max = 100
        Me.scrollDuration.Min = 0
        Me.scrollDuration.Name = "scrollDuration"
        Me.scrollDuration.Size = New System.Drawing.Size(118, 133)
        Me.scrollDuration.TabIndex = 86
        Me.scrollDuration.Value = 50
        '
        'frmMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1279, 743)
        Me.Controls.Add(Me.mnuMain)
        Me.Controls.Add(Me.Flash)
        Me.Controls.Add(Me.pnlContent)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmMaster"
        Me.Text = "REVO 540C Control Panel"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.pnlFeedrate.ResumeLayout(False)
        Me.pnlPosition.ResumeLayout(False)
        Me.pnlPosition.PerformLayout()
        CType(Me.picPosition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picToolLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCutters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPump, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCoolant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSpindles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlJogControls.ResumeLayout(False)
        Me.pnlJogControls.PerformLayout()
        CType(Me.picJogA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJogX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJogZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJogY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlJogControlsContinuous.ResumeLayout(False)
        Me.pnlJogControlsIncremental.ResumeLayout(False)
        Me.pnlJogControlsIncremental.PerformLayout()
        Me.pnlGCode.ResumeLayout(False)
        Me.pnlGCode.PerformLayout()
        Me.pnlMode.ResumeLayout(False)
        Me.pnlVCutter.ResumeLayout(False)
        Me.pnlVCutterLength.ResumeLayout(False)
        Me.pnlFixture.ResumeLayout(False)
        Me.pnlFixture.PerformLayout()
        CType(Me.picFixture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlWax.ResumeLayout(False)
        Me.pnlWax.PerformLayout()
        CType(Me.picWax, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRunTime.ResumeLayout(False)
        Me.pnlRunTime.PerformLayout()
        Me.pnlRevoHours.ResumeLayout(False)
        Me.pnlInstructions.ResumeLayout(False)
        Me.pnlInstructions.PerformLayout()
        CType(Me.picCalibrationError, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicAction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInstructionsHelperLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInstructionsHelperRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSkip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHCutterLength.ResumeLayout(False)
        Me.pnlHCutter.ResumeLayout(False)
        CType(Me.PicHCoolant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicVCoolant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicHSpindle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicVSpindle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Flash, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlContent.ResumeLayout(False)
        Me.pnlContent.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

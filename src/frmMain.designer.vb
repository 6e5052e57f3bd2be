Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.picSubReg00 = New System.Windows.Forms.PictureBox()
        Me.tmrSignal = New System.Windows.Forms.Timer(Me.components)
        Me.nudSignalsFrom = New System.Windows.Forms.NumericUpDown()
        Me.nudIntervalPause = New System.Windows.Forms.NumericUpDown()
        Me.tmrColorDuration1 = New System.Windows.Forms.Timer(Me.components)
        Me.cmdStart = New System.Windows.Forms.Button()
        Me.nudMinutesFrom = New System.Windows.Forms.NumericUpDown()
        Me.fraCount = New System.Windows.Forms.GroupBox()
        Me.btnMinutesLER = New System.Windows.Forms.Button()
        Me.btnSignalsLER = New System.Windows.Forms.Button()
        Me.nudMinutesTo = New System.Windows.Forms.NumericUpDown()
        Me.nudSignalsTo = New System.Windows.Forms.NumericUpDown()
        Me.rbSignals = New System.Windows.Forms.RadioButton()
        Me.rbMinutes = New System.Windows.Forms.RadioButton()
        Me.nudSeriesFrom = New System.Windows.Forms.NumericUpDown()
        Me.fraInterval = New System.Windows.Forms.GroupBox()
        Me.nudIntervalSignal = New System.Windows.Forms.NumericUpDown()
        Me.lblSignal = New System.Windows.Forms.Label()
        Me.lblPause = New System.Windows.Forms.Label()
        Me.lblPlus = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnColor1 = New System.Windows.Forms.Button()
        Me.chkSound1 = New System.Windows.Forms.CheckBox()
        Me.chkColor1 = New System.Windows.Forms.CheckBox()
        Me.nudSndDelFrom1 = New System.Windows.Forms.NumericUpDown()
        Me.nudClrDurFrom1 = New System.Windows.Forms.NumericUpDown()
        Me.lblSignalDuration = New System.Windows.Forms.Label()
        Me.btnWindowColor = New System.Windows.Forms.Button()
        Me.cmdStop = New System.Windows.Forms.Button()
        Me.lblRemainSignals = New System.Windows.Forms.Label()
        Me.lblRemainMinutes = New System.Windows.Forms.Label()
        Me.lblRemainSeries = New System.Windows.Forms.Label()
        Me.nudSndDelFrom2 = New System.Windows.Forms.NumericUpDown()
        Me.chkSound2 = New System.Windows.Forms.CheckBox()
        Me.lblDelay = New System.Windows.Forms.Label()
        Me.btnSound2 = New System.Windows.Forms.Button()
        Me.btnSound1 = New System.Windows.Forms.Button()
        Me.btnColor2 = New System.Windows.Forms.Button()
        Me.chkColor2 = New System.Windows.Forms.CheckBox()
        Me.nudClrDurFrom2 = New System.Windows.Forms.NumericUpDown()
        Me.nudClrDelFrom1 = New System.Windows.Forms.NumericUpDown()
        Me.nudClrDelFrom2 = New System.Windows.Forms.NumericUpDown()
        Me.rbReg2 = New System.Windows.Forms.RadioButton()
        Me.rbReg3 = New System.Windows.Forms.RadioButton()
        Me.rbReg1 = New System.Windows.Forms.RadioButton()
        Me.rbReg4 = New System.Windows.Forms.RadioButton()
        Me.nudClrDurTo1 = New System.Windows.Forms.NumericUpDown()
        Me.nudClrDurTo2 = New System.Windows.Forms.NumericUpDown()
        Me.cbVar = New System.Windows.Forms.ComboBox()
        Me.nudSeriesTo = New System.Windows.Forms.NumericUpDown()
        Me.nudSndDelTo1 = New System.Windows.Forms.NumericUpDown()
        Me.nudSndDelTo2 = New System.Windows.Forms.NumericUpDown()
        Me.chkSubReg10 = New System.Windows.Forms.CheckBox()
        Me.chkSubReg02 = New System.Windows.Forms.CheckBox()
        Me.chkSubReg01 = New System.Windows.Forms.CheckBox()
        Me.chkSubReg00 = New System.Windows.Forms.CheckBox()
        Me.chkSubReg12 = New System.Windows.Forms.CheckBox()
        Me.chkSubReg11 = New System.Windows.Forms.CheckBox()
        Me.vsbMiddleSubRegSize = New System.Windows.Forms.VScrollBar()
        Me.btnImage = New System.Windows.Forms.Button()
        Me.chkImage = New System.Windows.Forms.CheckBox()
        Me.chkMiddleSubReg = New System.Windows.Forms.CheckBox()
        Me.chkCenterSubReg = New System.Windows.Forms.CheckBox()
        Me.btnClrDurLER1 = New System.Windows.Forms.Button()
        Me.btnClrDurLER2 = New System.Windows.Forms.Button()
        Me.btnSndDelLER1 = New System.Windows.Forms.Button()
        Me.btnSndDelLER2 = New System.Windows.Forms.Button()
        Me.btnSeriesLER = New System.Windows.Forms.Button()
        Me.btnVarsLER = New System.Windows.Forms.Button()
        Me.btnClrDelLER2 = New System.Windows.Forms.Button()
        Me.btnClrDelLER1 = New System.Windows.Forms.Button()
        Me.nudClrDelTo2 = New System.Windows.Forms.NumericUpDown()
        Me.nudClrDelTo1 = New System.Windows.Forms.NumericUpDown()
        Me.btnSpk1 = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnSpk2 = New System.Windows.Forms.Button()
        Me.btnSndDurLER2 = New System.Windows.Forms.Button()
        Me.btnSndDurLER1 = New System.Windows.Forms.Button()
        Me.nudSndDurTo2 = New System.Windows.Forms.NumericUpDown()
        Me.nudSndDurTo1 = New System.Windows.Forms.NumericUpDown()
        Me.nudSndDurFrom2 = New System.Windows.Forms.NumericUpDown()
        Me.nudSndDurFrom1 = New System.Windows.Forms.NumericUpDown()
        Me.lblTon = New System.Windows.Forms.Label()
        Me.nudSizeTo = New System.Windows.Forms.NumericUpDown()
        Me.nudSizeFrom = New System.Windows.Forms.NumericUpDown()
        Me.ssStatus = New System.Windows.Forms.StatusStrip()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblCopyRight = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblLink = New System.Windows.Forms.ToolStripStatusLabel()
        Me.fraRemain = New System.Windows.Forms.GroupBox()
        Me.fraSignal = New System.Windows.Forms.GroupBox()
        Me.nudSysSpkTon2 = New System.Windows.Forms.NumericUpDown()
        Me.nudSysSpkTon1 = New System.Windows.Forms.NumericUpDown()
        Me.lblColorDuration1 = New System.Windows.Forms.Label()
        Me.lblColorDuration2 = New System.Windows.Forms.Label()
        Me.cdColor = New System.Windows.Forms.ColorDialog()
        Me.tmrSoundDelay1 = New System.Windows.Forms.Timer(Me.components)
        Me.tmrSignalStop = New System.Windows.Forms.Timer(Me.components)
        Me.tmrSoundDelay2 = New System.Windows.Forms.Timer(Me.components)
        Me.ofdGetFileName = New System.Windows.Forms.OpenFileDialog()
        Me.fraRemainSeries = New System.Windows.Forms.GroupBox()
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCmd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCmdStart = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCmdStop = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShowSignal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSetts = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tmrColorDuration2 = New System.Windows.Forms.Timer(Me.components)
        Me.tmrColorDelay1 = New System.Windows.Forms.Timer(Me.components)
        Me.tmrColorDelay2 = New System.Windows.Forms.Timer(Me.components)
        Me.gbRegions = New System.Windows.Forms.GroupBox()
        Me.hsbCenterSubRegSize = New System.Windows.Forms.HScrollBar()
        Me.lblRegions = New System.Windows.Forms.Label()
        Me.pnlRegions = New System.Windows.Forms.Panel()
        Me.tlpRegions = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpRegsSignal = New System.Windows.Forms.TableLayoutPanel()
        Me.picSubReg12 = New System.Windows.Forms.PictureBox()
        Me.picSubReg02 = New System.Windows.Forms.PictureBox()
        Me.picSubReg10 = New System.Windows.Forms.PictureBox()
        Me.picSubReg11 = New System.Windows.Forms.PictureBox()
        Me.picSubReg01 = New System.Windows.Forms.PictureBox()
        Me.lblEnd = New System.Windows.Forms.Label()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.rbSignalFlash = New System.Windows.Forms.RadioButton()
        Me.rbSignalSize = New System.Windows.Forms.RadioButton()
        Me.gbSignalType = New System.Windows.Forms.GroupBox()
        Me.lblSizeFrom = New System.Windows.Forms.Label()
        Me.lblProcFrom = New System.Windows.Forms.Label()
        Me.lblProcTo = New System.Windows.Forms.Label()
        Me.lblSizeTo = New System.Windows.Forms.Label()
        Me.gbVars = New System.Windows.Forms.GroupBox()
        Me.chkContinueExercises = New System.Windows.Forms.CheckBox()
        Me.nudVarTo = New System.Windows.Forms.NumericUpDown()
        Me.nudVarFrom = New System.Windows.Forms.NumericUpDown()
        Me.tmrShiftHor = New System.Windows.Forms.Timer(Me.components)
        Me.tmrFromTo = New System.Windows.Forms.Timer(Me.components)
        Me.tmr = New System.Windows.Forms.Timer(Me.components)
        CType(Me.picSubReg00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSignalsFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudIntervalPause, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMinutesFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraCount.SuspendLayout()
        CType(Me.nudMinutesTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSignalsTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSeriesFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraInterval.SuspendLayout()
        CType(Me.nudIntervalSignal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSndDelFrom1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudClrDurFrom1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSndDelFrom2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudClrDurFrom2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudClrDelFrom1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudClrDelFrom2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudClrDurTo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudClrDurTo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSeriesTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSndDelTo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSndDelTo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudClrDelTo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudClrDelTo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSndDurTo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSndDurTo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSndDurFrom2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSndDurFrom1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSizeTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSizeFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ssStatus.SuspendLayout()
        Me.fraRemain.SuspendLayout()
        Me.fraSignal.SuspendLayout()
        CType(Me.nudSysSpkTon2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSysSpkTon1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraRemainSeries.SuspendLayout()
        Me.mnuMain.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.gbRegions.SuspendLayout()
        Me.pnlRegions.SuspendLayout()
        Me.tlpRegions.SuspendLayout()
        Me.tlpRegsSignal.SuspendLayout()
        CType(Me.picSubReg12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSubReg02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSubReg10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSubReg11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSubReg01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.gbSignalType.SuspendLayout()
        Me.gbVars.SuspendLayout()
        CType(Me.nudVarTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudVarFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picSubReg00
        '
        Me.picSubReg00.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.picSubReg00.BackColor = System.Drawing.Color.Black
        Me.picSubReg00.Cursor = System.Windows.Forms.Cursors.Default
        Me.picSubReg00.Location = New System.Drawing.Point(165, 27)
        Me.picSubReg00.Margin = New System.Windows.Forms.Padding(0)
        Me.picSubReg00.Name = "picSubReg00"
        Me.picSubReg00.Size = New System.Drawing.Size(227, 69)
        Me.picSubReg00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSubReg00.TabIndex = 1
        Me.picSubReg00.TabStop = False
        Me.picSubReg00.Tag = "0"
        '
        'nudSignalsFrom
        '
        Me.nudSignalsFrom.Location = New System.Drawing.Point(7, 14)
        Me.nudSignalsFrom.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nudSignalsFrom.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSignalsFrom.Name = "nudSignalsFrom"
        Me.nudSignalsFrom.Size = New System.Drawing.Size(46, 20)
        Me.nudSignalsFrom.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.nudSignalsFrom, SIGNALS_COUNT)
        Me.nudSignalsFrom.Value = New Decimal(New Integer() {999, 0, 0, 0})
        '
        'nudIntervalPause
        '
        Me.nudIntervalPause.DecimalPlaces = 2
        Me.nudIntervalPause.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudIntervalPause.Location = New System.Drawing.Point(163, 13)
        Me.nudIntervalPause.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudIntervalPause.Name = "nudIntervalPause"
        Me.nudIntervalPause.Size = New System.Drawing.Size(46, 20)
        Me.nudIntervalPause.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.nudIntervalPause, "Интервал гарантированного отсутствия сигнала (пауза)")
        Me.nudIntervalPause.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cmdStart
        '
        Me.cmdStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdStart.Location = New System.Drawing.Point(1063, 522)
        Me.cmdStart.Name = "cmdStart"
        Me.cmdStart.Size = New System.Drawing.Size(54, 28)
        Me.cmdStart.TabIndex = 0
        Me.cmdStart.Text = CMD_START
        Me.ToolTip1.SetToolTip(Me.cmdStart, TTT_START)
        Me.cmdStart.UseVisualStyleBackColor = True
        '
        'nudMinutesFrom
        '
        Me.nudMinutesFrom.DecimalPlaces = 1
        Me.nudMinutesFrom.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudMinutesFrom.Location = New System.Drawing.Point(7, 34)
        Me.nudMinutesFrom.Minimum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudMinutesFrom.Name = "nudMinutesFrom"
        Me.nudMinutesFrom.Size = New System.Drawing.Size(46, 20)
        Me.nudMinutesFrom.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.nudMinutesFrom, MINUTES_COUNT)
        Me.nudMinutesFrom.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'fraCount
        '
        Me.fraCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fraCount.Controls.Add(Me.btnMinutesLER)
        Me.fraCount.Controls.Add(Me.btnSignalsLER)
        Me.fraCount.Controls.Add(Me.nudMinutesTo)
        Me.fraCount.Controls.Add(Me.nudSignalsTo)
        Me.fraCount.Controls.Add(Me.nudMinutesFrom)
        Me.fraCount.Controls.Add(Me.rbSignals)
        Me.fraCount.Controls.Add(Me.nudSignalsFrom)
        Me.fraCount.Controls.Add(Me.rbMinutes)
        Me.fraCount.Location = New System.Drawing.Point(836, 493)
        Me.fraCount.Name = "fraCount"
        Me.fraCount.Size = New System.Drawing.Size(223, 59)
        Me.fraCount.TabIndex = 9
        Me.fraCount.TabStop = False
        Me.fraCount.Text = "Количество в серии"
        '
        'btnMinutesLER
        '
        Me.btnMinutesLER.Location = New System.Drawing.Point(52, 34)
        Me.btnMinutesLER.Name = "btnMinutesLER"
        Me.btnMinutesLER.Size = New System.Drawing.Size(20, 20)
        Me.btnMinutesLER.TabIndex = 33
        Me.btnMinutesLER.Text = "="
        Me.ToolTip1.SetToolTip(Me.btnMinutesLER, "Равно / Линейно / Случайно")
        Me.btnMinutesLER.UseVisualStyleBackColor = True
        '
        'btnSignalsLER
        '
        Me.btnSignalsLER.Location = New System.Drawing.Point(52, 14)
        Me.btnSignalsLER.Name = "btnSignalsLER"
        Me.btnSignalsLER.Size = New System.Drawing.Size(20, 20)
        Me.btnSignalsLER.TabIndex = 32
        Me.btnSignalsLER.Text = "="
        Me.ToolTip1.SetToolTip(Me.btnSignalsLER, "Равно / Линейно / Случайно")
        Me.btnSignalsLER.UseVisualStyleBackColor = True
        '
        'nudMinutesTo
        '
        Me.nudMinutesTo.DecimalPlaces = 1
        Me.nudMinutesTo.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudMinutesTo.Location = New System.Drawing.Point(72, 34)
        Me.nudMinutesTo.Minimum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudMinutesTo.Name = "nudMinutesTo"
        Me.nudMinutesTo.Size = New System.Drawing.Size(46, 20)
        Me.nudMinutesTo.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.nudMinutesTo, MINUTES_COUNT)
        Me.nudMinutesTo.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudSignalsTo
        '
        Me.nudSignalsTo.Location = New System.Drawing.Point(72, 14)
        Me.nudSignalsTo.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nudSignalsTo.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSignalsTo.Name = "nudSignalsTo"
        Me.nudSignalsTo.Size = New System.Drawing.Size(46, 20)
        Me.nudSignalsTo.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.nudSignalsTo, SIGNALS_COUNT)
        Me.nudSignalsTo.Value = New Decimal(New Integer() {999, 0, 0, 0})
        '
        'rbSignals
        '
        Me.rbSignals.Location = New System.Drawing.Point(121, 18)
        Me.rbSignals.Name = "rbSignals"
        Me.rbSignals.Size = New System.Drawing.Size(72, 17)
        Me.rbSignals.TabIndex = 3
        Me.rbSignals.Text = "&сигналов"
        Me.ToolTip1.SetToolTip(Me.rbSignals, SIGNALS_COUNT)
        Me.rbSignals.UseVisualStyleBackColor = True
        '
        'rbMinutes
        '
        Me.rbMinutes.Location = New System.Drawing.Point(121, 36)
        Me.rbMinutes.Margin = New System.Windows.Forms.Padding(0)
        Me.rbMinutes.Name = "rbMinutes"
        Me.rbMinutes.Size = New System.Drawing.Size(95, 20)
        Me.rbMinutes.TabIndex = 7
        Me.rbMinutes.Text = "&времени, мин"
        Me.ToolTip1.SetToolTip(Me.rbMinutes, MINUTES_COUNT)
        Me.rbMinutes.UseVisualStyleBackColor = True
        '
        'nudSeriesFrom
        '
        Me.nudSeriesFrom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudSeriesFrom.Location = New System.Drawing.Point(7, 17)
        Me.nudSeriesFrom.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nudSeriesFrom.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSeriesFrom.Name = "nudSeriesFrom"
        Me.nudSeriesFrom.Size = New System.Drawing.Size(46, 20)
        Me.nudSeriesFrom.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.nudSeriesFrom, SERIES_COUNT)
        Me.nudSeriesFrom.Value = New Decimal(New Integer() {999, 0, 0, 0})
        '
        'fraInterval
        '
        Me.fraInterval.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.fraInterval.Controls.Add(Me.lblPlus)
        Me.fraInterval.Controls.Add(Me.nudIntervalPause)
        Me.fraInterval.Controls.Add(Me.nudIntervalSignal)
        Me.fraInterval.Controls.Add(Me.lblSignal)
        Me.fraInterval.Controls.Add(Me.lblPause)
        Me.fraInterval.Location = New System.Drawing.Point(494, 493)
        Me.fraInterval.Name = "fraInterval"
        Me.fraInterval.Size = New System.Drawing.Size(217, 59)
        Me.fraInterval.TabIndex = 5
        Me.fraInterval.TabStop = False
        Me.fraInterval.Text = "Интервал между сигналами"
        '
        'nudIntervalSignal
        '
        Me.nudIntervalSignal.DecimalPlaces = 2
        Me.nudIntervalSignal.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudIntervalSignal.Location = New System.Drawing.Point(163, 34)
        Me.nudIntervalSignal.Name = "nudIntervalSignal"
        Me.nudIntervalSignal.Size = New System.Drawing.Size(46, 20)
        Me.nudIntervalSignal.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.nudIntervalSignal, "Интервал гарантированного присутствия сигнала")
        Me.nudIntervalSignal.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblSignal
        '
        Me.lblSignal.Location = New System.Drawing.Point(6, 35)
        Me.lblSignal.Name = "lblSignal"
        Me.lblSignal.Size = New System.Drawing.Size(143, 18)
        Me.lblSignal.TabIndex = 2
        Me.lblSignal.Text = "время начала сигнала, с"
        Me.lblSignal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblSignal, "Интервал гарантированного присутствия сигнала")
        '
        'lblPause
        '
        Me.lblPause.Location = New System.Drawing.Point(7, 17)
        Me.lblPause.Name = "lblPause"
        Me.lblPause.Size = New System.Drawing.Size(104, 13)
        Me.lblPause.TabIndex = 0
        Me.lblPause.Text = "&время молчания, с"
        Me.lblPause.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblPause, "Интервал гарантированного отсутствия сигнала (пауза)")
        '
        'lblPlus
        '
        Me.lblPlus.AutoSize = True
        Me.lblPlus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblPlus.Location = New System.Drawing.Point(139, 21)
        Me.lblPlus.Name = "lblPlus"
        Me.lblPlus.Size = New System.Drawing.Size(18, 20)
        Me.lblPlus.TabIndex = 4
        Me.lblPlus.Text = "+"
        Me.lblPlus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblPlus, "Интервал гарантированного присутствия сигнала")
        '
        'btnColor1
        '
        Me.btnColor1.BackColor = System.Drawing.Color.Gray
        Me.btnColor1.FlatAppearance.BorderSize = 0
        Me.btnColor1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColor1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnColor1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnColor1.Location = New System.Drawing.Point(27, 30)
        Me.btnColor1.Name = "btnColor1"
        Me.btnColor1.Size = New System.Drawing.Size(32, 15)
        Me.btnColor1.TabIndex = 1
        Me.btnColor1.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.btnColor1, "Нажмите для выбора цвета сигнала")
        Me.btnColor1.UseVisualStyleBackColor = False
        '
        'chkSound1
        '
        Me.chkSound1.Location = New System.Drawing.Point(7, 89)
        Me.chkSound1.Name = "chkSound1"
        Me.chkSound1.Size = New System.Drawing.Size(15, 17)
        Me.chkSound1.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.chkSound1, "Подавать звуковой сигнал")
        Me.chkSound1.UseVisualStyleBackColor = True
        '
        'chkColor1
        '
        Me.chkColor1.AutoSize = True
        Me.chkColor1.Location = New System.Drawing.Point(7, 31)
        Me.chkColor1.Name = "chkColor1"
        Me.chkColor1.Size = New System.Drawing.Size(15, 14)
        Me.chkColor1.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.chkColor1, "Подавать цветовой сигнал")
        Me.chkColor1.UseVisualStyleBackColor = True
        '
        'nudSndDelFrom1
        '
        Me.nudSndDelFrom1.DecimalPlaces = 2
        Me.nudSndDelFrom1.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudSndDelFrom1.Location = New System.Drawing.Point(73, 86)
        Me.nudSndDelFrom1.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSndDelFrom1.Name = "nudSndDelFrom1"
        Me.nudSndDelFrom1.Size = New System.Drawing.Size(47, 20)
        Me.nudSndDelFrom1.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.nudSndDelFrom1, "Начальное время задержки звукового сигнала")
        '
        'nudClrDurFrom1
        '
        Me.nudClrDurFrom1.DecimalPlaces = 2
        Me.nudClrDurFrom1.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudClrDurFrom1.Location = New System.Drawing.Point(189, 27)
        Me.nudClrDurFrom1.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudClrDurFrom1.Name = "nudClrDurFrom1"
        Me.nudClrDurFrom1.Size = New System.Drawing.Size(47, 20)
        Me.nudClrDurFrom1.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.nudClrDurFrom1, "Начальная длительность цветового сигнала")
        '
        'lblSignalDuration
        '
        Me.lblSignalDuration.Location = New System.Drawing.Point(190, 12)
        Me.lblSignalDuration.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSignalDuration.Name = "lblSignalDuration"
        Me.lblSignalDuration.Size = New System.Drawing.Size(109, 16)
        Me.lblSignalDuration.TabIndex = 24
        Me.lblSignalDuration.Text = "Длительность, с"
        Me.lblSignalDuration.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblSignalDuration, DURATION_COLOR)
        '
        'btnWindowColor
        '
        Me.btnWindowColor.BackColor = System.Drawing.Color.Silver
        Me.btnWindowColor.FlatAppearance.BorderSize = 0
        Me.btnWindowColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWindowColor.Location = New System.Drawing.Point(21, 26)
        Me.btnWindowColor.Name = "btnWindowColor"
        Me.btnWindowColor.Size = New System.Drawing.Size(44, 44)
        Me.btnWindowColor.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.btnWindowColor, "Нажмите для выбора цвета окна")
        Me.btnWindowColor.UseVisualStyleBackColor = False
        '
        'cmdStop
        '
        Me.cmdStop.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdStop.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdStop.Enabled = False
        Me.cmdStop.Location = New System.Drawing.Point(1063, 497)
        Me.cmdStop.Name = "cmdStop"
        Me.cmdStop.Size = New System.Drawing.Size(54, 26)
        Me.cmdStop.TabIndex = 1
        Me.cmdStop.Text = "С&топ"
        Me.ToolTip1.SetToolTip(Me.cmdStop, "Закончить")
        Me.cmdStop.UseVisualStyleBackColor = True
        '
        'lblRemainSignals
        '
        Me.lblRemainSignals.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRemainSignals.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblRemainSignals.Location = New System.Drawing.Point(2, 15)
        Me.lblRemainSignals.Name = "lblRemainSignals"
        Me.lblRemainSignals.Size = New System.Drawing.Size(111, 16)
        Me.lblRemainSignals.TabIndex = 0
        Me.lblRemainSignals.Text = "99 сигналов"
        Me.lblRemainSignals.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.lblRemainSignals, "Осталось сигналов в серии")
        '
        'lblRemainMinutes
        '
        Me.lblRemainMinutes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRemainMinutes.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblRemainMinutes.Location = New System.Drawing.Point(2, 36)
        Me.lblRemainMinutes.Name = "lblRemainMinutes"
        Me.lblRemainMinutes.Size = New System.Drawing.Size(111, 16)
        Me.lblRemainMinutes.TabIndex = 1
        Me.lblRemainMinutes.Text = "99 мин 00,0 с"
        Me.lblRemainMinutes.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.lblRemainMinutes, "Осталось выполняться серии")
        '
        'lblRemainSeries
        '
        Me.lblRemainSeries.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRemainSeries.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblRemainSeries.Location = New System.Drawing.Point(2, 17)
        Me.lblRemainSeries.Name = "lblRemainSeries"
        Me.lblRemainSeries.Size = New System.Drawing.Size(111, 41)
        Me.lblRemainSeries.TabIndex = 0
        Me.lblRemainSeries.Text = "999 серий"
        Me.lblRemainSeries.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblRemainSeries, "Осталось серий сигналов")
        '
        'nudSndDelFrom2
        '
        Me.nudSndDelFrom2.DecimalPlaces = 2
        Me.nudSndDelFrom2.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudSndDelFrom2.Location = New System.Drawing.Point(73, 109)
        Me.nudSndDelFrom2.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSndDelFrom2.Name = "nudSndDelFrom2"
        Me.nudSndDelFrom2.Size = New System.Drawing.Size(47, 20)
        Me.nudSndDelFrom2.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.nudSndDelFrom2, "Начальное время задержки звукового сигнала")
        '
        'chkSound2
        '
        Me.chkSound2.Location = New System.Drawing.Point(7, 109)
        Me.chkSound2.Name = "chkSound2"
        Me.chkSound2.Size = New System.Drawing.Size(15, 17)
        Me.chkSound2.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.chkSound2, "Подавать звуковой сигнал")
        Me.chkSound2.UseVisualStyleBackColor = True
        '
        'lblDelay
        '
        Me.lblDelay.Location = New System.Drawing.Point(72, 12)
        Me.lblDelay.Margin = New System.Windows.Forms.Padding(0)
        Me.lblDelay.Name = "lblDelay"
        Me.lblDelay.Size = New System.Drawing.Size(110, 16)
        Me.lblDelay.TabIndex = 23
        Me.lblDelay.Text = "Задержка, с"
        Me.lblDelay.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblDelay, "Время задержки")
        '
        'btnSound2
        '
        Me.btnSound2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSound2.Location = New System.Drawing.Point(21, 107)
        Me.btnSound2.Name = "btnSound2"
        Me.btnSound2.Size = New System.Drawing.Size(46, 23)
        Me.btnSound2.TabIndex = 18
        Me.btnSound2.Text = "Звук 2"
        Me.ToolTip1.SetToolTip(Me.btnSound2, "Нажмите для выбора звука")
        Me.btnSound2.UseVisualStyleBackColor = True
        '
        'btnSound1
        '
        Me.btnSound1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSound1.Location = New System.Drawing.Point(21, 85)
        Me.btnSound1.Name = "btnSound1"
        Me.btnSound1.Size = New System.Drawing.Size(45, 23)
        Me.btnSound1.TabIndex = 13
        Me.btnSound1.Text = "Звук 1"
        Me.ToolTip1.SetToolTip(Me.btnSound1, "Нажмите для выбора звука")
        Me.btnSound1.UseVisualStyleBackColor = True
        '
        'btnColor2
        '
        Me.btnColor2.BackColor = System.Drawing.Color.Gray
        Me.btnColor2.FlatAppearance.BorderSize = 0
        Me.btnColor2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColor2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnColor2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnColor2.Location = New System.Drawing.Point(27, 51)
        Me.btnColor2.Name = "btnColor2"
        Me.btnColor2.Size = New System.Drawing.Size(32, 15)
        Me.btnColor2.TabIndex = 7
        Me.btnColor2.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.btnColor2, "Нажмите для выбора цвета сигнала")
        Me.btnColor2.UseVisualStyleBackColor = False
        '
        'chkColor2
        '
        Me.chkColor2.AutoSize = True
        Me.chkColor2.Location = New System.Drawing.Point(7, 52)
        Me.chkColor2.Name = "chkColor2"
        Me.chkColor2.Size = New System.Drawing.Size(15, 14)
        Me.chkColor2.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.chkColor2, "Подавать цветовой сигнал")
        Me.chkColor2.UseVisualStyleBackColor = True
        '
        'nudClrDurFrom2
        '
        Me.nudClrDurFrom2.DecimalPlaces = 2
        Me.nudClrDurFrom2.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudClrDurFrom2.Location = New System.Drawing.Point(189, 50)
        Me.nudClrDurFrom2.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudClrDurFrom2.Name = "nudClrDurFrom2"
        Me.nudClrDurFrom2.Size = New System.Drawing.Size(47, 20)
        Me.nudClrDurFrom2.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.nudClrDurFrom2, "Начальная длительность цветового сигнала")
        '
        'nudClrDelFrom1
        '
        Me.nudClrDelFrom1.DecimalPlaces = 2
        Me.nudClrDelFrom1.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudClrDelFrom1.Location = New System.Drawing.Point(72, 27)
        Me.nudClrDelFrom1.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudClrDelFrom1.Name = "nudClrDelFrom1"
        Me.nudClrDelFrom1.Size = New System.Drawing.Size(47, 20)
        Me.nudClrDelFrom1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.nudClrDelFrom1, "Время задержки цветового сигнала")
        '
        'nudClrDelFrom2
        '
        Me.nudClrDelFrom2.DecimalPlaces = 2
        Me.nudClrDelFrom2.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudClrDelFrom2.Location = New System.Drawing.Point(72, 50)
        Me.nudClrDelFrom2.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudClrDelFrom2.Name = "nudClrDelFrom2"
        Me.nudClrDelFrom2.Size = New System.Drawing.Size(47, 20)
        Me.nudClrDelFrom2.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.nudClrDelFrom2, "Время задержки цветового сигнала")
        '
        'rbReg2
        '
        Me.rbReg2.AutoSize = True
        Me.rbReg2.Location = New System.Drawing.Point(42, 105)
        Me.rbReg2.Name = "rbReg2"
        Me.rbReg2.Size = New System.Drawing.Size(31, 17)
        Me.rbReg2.TabIndex = 2
        Me.rbReg2.TabStop = True
        Me.rbReg2.Tag = "2"
        Me.rbReg2.Text = "2"
        Me.ToolTip1.SetToolTip(Me.rbReg2, "Слева-справа")
        Me.rbReg2.UseVisualStyleBackColor = True
        '
        'rbReg3
        '
        Me.rbReg3.AutoSize = True
        Me.rbReg3.Location = New System.Drawing.Point(76, 105)
        Me.rbReg3.Margin = New System.Windows.Forms.Padding(0)
        Me.rbReg3.Name = "rbReg3"
        Me.rbReg3.Size = New System.Drawing.Size(31, 17)
        Me.rbReg3.TabIndex = 3
        Me.rbReg3.TabStop = True
        Me.rbReg3.Tag = "3"
        Me.rbReg3.Text = "3"
        Me.ToolTip1.SetToolTip(Me.rbReg3, "Сверху-по центру-снизу")
        Me.rbReg3.UseVisualStyleBackColor = True
        '
        'rbReg1
        '
        Me.rbReg1.AutoSize = True
        Me.rbReg1.Location = New System.Drawing.Point(8, 105)
        Me.rbReg1.Name = "rbReg1"
        Me.rbReg1.Size = New System.Drawing.Size(31, 17)
        Me.rbReg1.TabIndex = 1
        Me.rbReg1.TabStop = True
        Me.rbReg1.Tag = "1"
        Me.rbReg1.Text = "1"
        Me.ToolTip1.SetToolTip(Me.rbReg1, "Все одновременно")
        Me.rbReg1.UseVisualStyleBackColor = True
        '
        'rbReg4
        '
        Me.rbReg4.AutoSize = True
        Me.rbReg4.Location = New System.Drawing.Point(110, 105)
        Me.rbReg4.Name = "rbReg4"
        Me.rbReg4.Size = New System.Drawing.Size(31, 17)
        Me.rbReg4.TabIndex = 4
        Me.rbReg4.TabStop = True
        Me.rbReg4.Tag = "4"
        Me.rbReg4.Text = "4"
        Me.ToolTip1.SetToolTip(Me.rbReg4, "Все произвольно")
        Me.rbReg4.UseVisualStyleBackColor = True
        '
        'nudClrDurTo1
        '
        Me.nudClrDurTo1.DecimalPlaces = 2
        Me.nudClrDurTo1.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudClrDurTo1.Location = New System.Drawing.Point(252, 27)
        Me.nudClrDurTo1.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudClrDurTo1.Name = "nudClrDurTo1"
        Me.nudClrDurTo1.Size = New System.Drawing.Size(47, 20)
        Me.nudClrDurTo1.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.nudClrDurTo1, "Конечная длительность цветового сигнала")
        '
        'nudClrDurTo2
        '
        Me.nudClrDurTo2.DecimalPlaces = 2
        Me.nudClrDurTo2.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudClrDurTo2.Location = New System.Drawing.Point(252, 50)
        Me.nudClrDurTo2.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudClrDurTo2.Name = "nudClrDurTo2"
        Me.nudClrDurTo2.Size = New System.Drawing.Size(47, 20)
        Me.nudClrDurTo2.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.nudClrDurTo2, "Конечная длительность цветового сигнала")
        '
        'cbVar
        '
        Me.cbVar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbVar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbVar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cbVar.FormattingEnabled = True
        Me.cbVar.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20"})
        Me.cbVar.Location = New System.Drawing.Point(106, 16)
        Me.cbVar.MaxDropDownItems = 20
        Me.cbVar.Name = "cbVar"
        Me.cbVar.Size = New System.Drawing.Size(40, 21)
        Me.cbVar.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cbVar, "Вариант упражнения")
        '
        'nudSeriesTo
        '
        Me.nudSeriesTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudSeriesTo.Location = New System.Drawing.Point(72, 17)
        Me.nudSeriesTo.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nudSeriesTo.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSeriesTo.Name = "nudSeriesTo"
        Me.nudSeriesTo.Size = New System.Drawing.Size(46, 20)
        Me.nudSeriesTo.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.nudSeriesTo, SERIES_COUNT)
        Me.nudSeriesTo.Value = New Decimal(New Integer() {999, 0, 0, 0})
        '
        'nudSndDelTo1
        '
        Me.nudSndDelTo1.DecimalPlaces = 2
        Me.nudSndDelTo1.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudSndDelTo1.Location = New System.Drawing.Point(136, 86)
        Me.nudSndDelTo1.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSndDelTo1.Name = "nudSndDelTo1"
        Me.nudSndDelTo1.Size = New System.Drawing.Size(47, 20)
        Me.nudSndDelTo1.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.nudSndDelTo1, "Конечное время задержки звукового сигнала")
        '
        'nudSndDelTo2
        '
        Me.nudSndDelTo2.DecimalPlaces = 2
        Me.nudSndDelTo2.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudSndDelTo2.Location = New System.Drawing.Point(136, 109)
        Me.nudSndDelTo2.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSndDelTo2.Name = "nudSndDelTo2"
        Me.nudSndDelTo2.Size = New System.Drawing.Size(47, 20)
        Me.nudSndDelTo2.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.nudSndDelTo2, "Конечное время задержки звукового сигнала")
        '
        'chkSubReg10
        '
        Me.chkSubReg10.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkSubReg10.AutoSize = True
        Me.chkSubReg10.BackColor = System.Drawing.Color.Gray
        Me.chkSubReg10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.chkSubReg10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkSubReg10.Location = New System.Drawing.Point(64, 1)
        Me.chkSubReg10.Margin = New System.Windows.Forms.Padding(1)
        Me.chkSubReg10.Name = "chkSubReg10"
        Me.chkSubReg10.Size = New System.Drawing.Size(62, 19)
        Me.chkSubReg10.TabIndex = 4
        Me.chkSubReg10.Tag = ""
        Me.ToolTip1.SetToolTip(Me.chkSubReg10, "10")
        Me.chkSubReg10.UseVisualStyleBackColor = False
        '
        'chkSubReg02
        '
        Me.chkSubReg02.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkSubReg02.AutoSize = True
        Me.chkSubReg02.BackColor = System.Drawing.Color.Gray
        Me.chkSubReg02.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.chkSubReg02.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkSubReg02.Location = New System.Drawing.Point(1, 43)
        Me.chkSubReg02.Margin = New System.Windows.Forms.Padding(1)
        Me.chkSubReg02.Name = "chkSubReg02"
        Me.chkSubReg02.Size = New System.Drawing.Size(61, 21)
        Me.chkSubReg02.TabIndex = 3
        Me.chkSubReg02.Tag = ""
        Me.ToolTip1.SetToolTip(Me.chkSubReg02, "02")
        Me.chkSubReg02.UseVisualStyleBackColor = False
        '
        'chkSubReg01
        '
        Me.chkSubReg01.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkSubReg01.AutoSize = True
        Me.chkSubReg01.BackColor = System.Drawing.Color.Gray
        Me.chkSubReg01.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.chkSubReg01.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkSubReg01.Location = New System.Drawing.Point(1, 22)
        Me.chkSubReg01.Margin = New System.Windows.Forms.Padding(1)
        Me.chkSubReg01.Name = "chkSubReg01"
        Me.chkSubReg01.Size = New System.Drawing.Size(61, 19)
        Me.chkSubReg01.TabIndex = 2
        Me.chkSubReg01.Tag = ""
        Me.ToolTip1.SetToolTip(Me.chkSubReg01, "01")
        Me.chkSubReg01.UseVisualStyleBackColor = False
        '
        'chkSubReg00
        '
        Me.chkSubReg00.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkSubReg00.AutoSize = True
        Me.chkSubReg00.BackColor = System.Drawing.Color.Gray
        Me.chkSubReg00.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.chkSubReg00.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkSubReg00.Location = New System.Drawing.Point(1, 1)
        Me.chkSubReg00.Margin = New System.Windows.Forms.Padding(1)
        Me.chkSubReg00.Name = "chkSubReg00"
        Me.chkSubReg00.Size = New System.Drawing.Size(61, 19)
        Me.chkSubReg00.TabIndex = 1
        Me.chkSubReg00.Tag = ""
        Me.ToolTip1.SetToolTip(Me.chkSubReg00, "00")
        Me.chkSubReg00.UseVisualStyleBackColor = False
        '
        'chkSubReg12
        '
        Me.chkSubReg12.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkSubReg12.AutoSize = True
        Me.chkSubReg12.BackColor = System.Drawing.Color.Gray
        Me.chkSubReg12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.chkSubReg12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkSubReg12.Location = New System.Drawing.Point(64, 43)
        Me.chkSubReg12.Margin = New System.Windows.Forms.Padding(1)
        Me.chkSubReg12.Name = "chkSubReg12"
        Me.chkSubReg12.Size = New System.Drawing.Size(62, 21)
        Me.chkSubReg12.TabIndex = 0
        Me.chkSubReg12.Tag = ""
        Me.ToolTip1.SetToolTip(Me.chkSubReg12, "12")
        Me.chkSubReg12.UseVisualStyleBackColor = False
        '
        'chkSubReg11
        '
        Me.chkSubReg11.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkSubReg11.AutoSize = True
        Me.chkSubReg11.BackColor = System.Drawing.Color.Gray
        Me.chkSubReg11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.chkSubReg11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkSubReg11.Location = New System.Drawing.Point(64, 22)
        Me.chkSubReg11.Margin = New System.Windows.Forms.Padding(1)
        Me.chkSubReg11.Name = "chkSubReg11"
        Me.chkSubReg11.Size = New System.Drawing.Size(62, 19)
        Me.chkSubReg11.TabIndex = 5
        Me.chkSubReg11.Tag = ""
        Me.ToolTip1.SetToolTip(Me.chkSubReg11, "11")
        Me.chkSubReg11.UseVisualStyleBackColor = False
        '
        'vsbMiddleSubRegSize
        '
        Me.vsbMiddleSubRegSize.LargeChange = 1
        Me.vsbMiddleSubRegSize.Location = New System.Drawing.Point(136, 49)
        Me.vsbMiddleSubRegSize.Maximum = 99
        Me.vsbMiddleSubRegSize.Minimum = 1
        Me.vsbMiddleSubRegSize.Name = "vsbMiddleSubRegSize"
        Me.vsbMiddleSubRegSize.Size = New System.Drawing.Size(13, 24)
        Me.vsbMiddleSubRegSize.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.vsbMiddleSubRegSize, "Высота средней области окна, %")
        Me.vsbMiddleSubRegSize.Value = 33
        '
        'btnImage
        '
        Me.btnImage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnImage.Location = New System.Drawing.Point(163, 17)
        Me.btnImage.Margin = New System.Windows.Forms.Padding(0)
        Me.btnImage.Name = "btnImage"
        Me.btnImage.Size = New System.Drawing.Size(47, 28)
        Me.btnImage.TabIndex = 18
        Me.btnImage.Text = "Изобр."
        Me.ToolTip1.SetToolTip(Me.btnImage, "Нажмите для выбора изображения")
        Me.btnImage.UseVisualStyleBackColor = True
        '
        'chkImage
        '
        Me.chkImage.AutoSize = True
        Me.chkImage.Location = New System.Drawing.Point(179, 44)
        Me.chkImage.Name = "chkImage"
        Me.chkImage.Size = New System.Drawing.Size(15, 14)
        Me.chkImage.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.chkImage, "Показывать изображение, если доступно")
        Me.chkImage.UseVisualStyleBackColor = True
        '
        'chkMiddleSubReg
        '
        Me.chkMiddleSubReg.AutoSize = True
        Me.chkMiddleSubReg.Location = New System.Drawing.Point(136, 74)
        Me.chkMiddleSubReg.Margin = New System.Windows.Forms.Padding(0)
        Me.chkMiddleSubReg.Name = "chkMiddleSubReg"
        Me.chkMiddleSubReg.Size = New System.Drawing.Size(15, 14)
        Me.chkMiddleSubReg.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.chkMiddleSubReg, "33 %")
        Me.chkMiddleSubReg.UseVisualStyleBackColor = True
        '
        'chkCenterSubReg
        '
        Me.chkCenterSubReg.AutoSize = True
        Me.chkCenterSubReg.Location = New System.Drawing.Point(136, 93)
        Me.chkCenterSubReg.Margin = New System.Windows.Forms.Padding(0)
        Me.chkCenterSubReg.Name = "chkCenterSubReg"
        Me.chkCenterSubReg.Size = New System.Drawing.Size(15, 14)
        Me.chkCenterSubReg.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.chkCenterSubReg, "50 %")
        Me.chkCenterSubReg.UseVisualStyleBackColor = True
        '
        'btnClrDurLER1
        '
        Me.btnClrDurLER1.Location = New System.Drawing.Point(235, 27)
        Me.btnClrDurLER1.Name = "btnClrDurLER1"
        Me.btnClrDurLER1.Size = New System.Drawing.Size(17, 20)
        Me.btnClrDurLER1.TabIndex = 28
        Me.btnClrDurLER1.Text = "="
        Me.ToolTip1.SetToolTip(Me.btnClrDurLER1, "Равно / Линейно / Случайно")
        Me.btnClrDurLER1.UseVisualStyleBackColor = True
        '
        'btnClrDurLER2
        '
        Me.btnClrDurLER2.Location = New System.Drawing.Point(235, 50)
        Me.btnClrDurLER2.Name = "btnClrDurLER2"
        Me.btnClrDurLER2.Size = New System.Drawing.Size(17, 20)
        Me.btnClrDurLER2.TabIndex = 29
        Me.btnClrDurLER2.Text = "="
        Me.ToolTip1.SetToolTip(Me.btnClrDurLER2, "Равно / Линейно / Случайно")
        Me.btnClrDurLER2.UseVisualStyleBackColor = True
        '
        'btnSndDelLER1
        '
        Me.btnSndDelLER1.Location = New System.Drawing.Point(119, 86)
        Me.btnSndDelLER1.Name = "btnSndDelLER1"
        Me.btnSndDelLER1.Size = New System.Drawing.Size(17, 20)
        Me.btnSndDelLER1.TabIndex = 30
        Me.btnSndDelLER1.Text = "="
        Me.ToolTip1.SetToolTip(Me.btnSndDelLER1, "Равно / Линейно / Случайно")
        Me.btnSndDelLER1.UseVisualStyleBackColor = True
        '
        'btnSndDelLER2
        '
        Me.btnSndDelLER2.Location = New System.Drawing.Point(119, 109)
        Me.btnSndDelLER2.Name = "btnSndDelLER2"
        Me.btnSndDelLER2.Size = New System.Drawing.Size(17, 20)
        Me.btnSndDelLER2.TabIndex = 31
        Me.btnSndDelLER2.Text = "="
        Me.ToolTip1.SetToolTip(Me.btnSndDelLER2, "Равно / Линейно / Случайно")
        Me.btnSndDelLER2.UseVisualStyleBackColor = True
        '
        'btnSeriesLER
        '
        Me.btnSeriesLER.Enabled = False
        Me.btnSeriesLER.Location = New System.Drawing.Point(52, 17)
        Me.btnSeriesLER.Name = "btnSeriesLER"
        Me.btnSeriesLER.Size = New System.Drawing.Size(20, 20)
        Me.btnSeriesLER.TabIndex = 34
        Me.btnSeriesLER.Text = "="
        Me.ToolTip1.SetToolTip(Me.btnSeriesLER, "Равно / Линейно / Случайно")
        Me.btnSeriesLER.UseVisualStyleBackColor = True
        '
        'btnVarsLER
        '
        Me.btnVarsLER.Enabled = False
        Me.btnVarsLER.Location = New System.Drawing.Point(45, 17)
        Me.btnVarsLER.Name = "btnVarsLER"
        Me.btnVarsLER.Size = New System.Drawing.Size(20, 20)
        Me.btnVarsLER.TabIndex = 35
        Me.btnVarsLER.Text = "="
        Me.ToolTip1.SetToolTip(Me.btnVarsLER, "Равно / Линейно / Случайно")
        Me.btnVarsLER.UseVisualStyleBackColor = True
        '
        'btnClrDelLER2
        '
        Me.btnClrDelLER2.Location = New System.Drawing.Point(118, 50)
        Me.btnClrDelLER2.Name = "btnClrDelLER2"
        Me.btnClrDelLER2.Size = New System.Drawing.Size(17, 20)
        Me.btnClrDelLER2.TabIndex = 35
        Me.btnClrDelLER2.Text = "="
        Me.ToolTip1.SetToolTip(Me.btnClrDelLER2, "Равно / Линейно / Случайно")
        Me.btnClrDelLER2.UseVisualStyleBackColor = True
        '
        'btnClrDelLER1
        '
        Me.btnClrDelLER1.Location = New System.Drawing.Point(118, 27)
        Me.btnClrDelLER1.Name = "btnClrDelLER1"
        Me.btnClrDelLER1.Size = New System.Drawing.Size(17, 20)
        Me.btnClrDelLER1.TabIndex = 34
        Me.btnClrDelLER1.Text = "="
        Me.ToolTip1.SetToolTip(Me.btnClrDelLER1, "Равно / Линейно / Случайно")
        Me.btnClrDelLER1.UseVisualStyleBackColor = True
        '
        'nudClrDelTo2
        '
        Me.nudClrDelTo2.DecimalPlaces = 2
        Me.nudClrDelTo2.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudClrDelTo2.Location = New System.Drawing.Point(135, 50)
        Me.nudClrDelTo2.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudClrDelTo2.Name = "nudClrDelTo2"
        Me.nudClrDelTo2.Size = New System.Drawing.Size(47, 20)
        Me.nudClrDelTo2.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.nudClrDelTo2, "Конечное время задержки звукового сигнала")
        '
        'nudClrDelTo1
        '
        Me.nudClrDelTo1.DecimalPlaces = 2
        Me.nudClrDelTo1.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudClrDelTo1.Location = New System.Drawing.Point(135, 27)
        Me.nudClrDelTo1.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudClrDelTo1.Name = "nudClrDelTo1"
        Me.nudClrDelTo1.Size = New System.Drawing.Size(47, 20)
        Me.nudClrDelTo1.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.nudClrDelTo1, "Конечное время задержки звукового сигнала")
        '
        'btnSpk1
        '
        Me.btnSpk1.ImageKey = "SysSpk"
        Me.btnSpk1.ImageList = Me.ImageList1
        Me.btnSpk1.Location = New System.Drawing.Point(303, 84)
        Me.btnSpk1.Name = "btnSpk1"
        Me.btnSpk1.Size = New System.Drawing.Size(23, 23)
        Me.btnSpk1.TabIndex = 36
        Me.ToolTip1.SetToolTip(Me.btnSpk1, "Системный динамик / Звуковые колонки")
        Me.btnSpk1.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "ActSpk")
        Me.ImageList1.Images.SetKeyName(1, "SysSpk")
        '
        'btnSpk2
        '
        Me.btnSpk2.ImageKey = "SysSpk"
        Me.btnSpk2.ImageList = Me.ImageList1
        Me.btnSpk2.Location = New System.Drawing.Point(303, 106)
        Me.btnSpk2.Name = "btnSpk2"
        Me.btnSpk2.Size = New System.Drawing.Size(23, 23)
        Me.btnSpk2.TabIndex = 37
        Me.ToolTip1.SetToolTip(Me.btnSpk2, "Системный динамик / Звуковые колонки")
        Me.btnSpk2.UseVisualStyleBackColor = True
        '
        'btnSndDurLER2
        '
        Me.btnSndDurLER2.Location = New System.Drawing.Point(235, 108)
        Me.btnSndDurLER2.Name = "btnSndDurLER2"
        Me.btnSndDurLER2.Size = New System.Drawing.Size(17, 20)
        Me.btnSndDurLER2.TabIndex = 43
        Me.btnSndDurLER2.Text = "="
        Me.ToolTip1.SetToolTip(Me.btnSndDurLER2, "Равно / Линейно / Случайно")
        Me.btnSndDurLER2.UseVisualStyleBackColor = True
        '
        'btnSndDurLER1
        '
        Me.btnSndDurLER1.Location = New System.Drawing.Point(235, 85)
        Me.btnSndDurLER1.Name = "btnSndDurLER1"
        Me.btnSndDurLER1.Size = New System.Drawing.Size(17, 20)
        Me.btnSndDurLER1.TabIndex = 42
        Me.btnSndDurLER1.Text = "="
        Me.ToolTip1.SetToolTip(Me.btnSndDurLER1, "Равно / Линейно / Случайно")
        Me.btnSndDurLER1.UseVisualStyleBackColor = True
        '
        'nudSndDurTo2
        '
        Me.nudSndDurTo2.DecimalPlaces = 2
        Me.nudSndDurTo2.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudSndDurTo2.Location = New System.Drawing.Point(252, 108)
        Me.nudSndDurTo2.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSndDurTo2.Name = "nudSndDurTo2"
        Me.nudSndDurTo2.Size = New System.Drawing.Size(47, 20)
        Me.nudSndDurTo2.TabIndex = 41
        Me.ToolTip1.SetToolTip(Me.nudSndDurTo2, "Конечная длительность цветового сигнала")
        '
        'nudSndDurTo1
        '
        Me.nudSndDurTo1.DecimalPlaces = 2
        Me.nudSndDurTo1.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudSndDurTo1.Location = New System.Drawing.Point(252, 85)
        Me.nudSndDurTo1.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSndDurTo1.Name = "nudSndDurTo1"
        Me.nudSndDurTo1.Size = New System.Drawing.Size(47, 20)
        Me.nudSndDurTo1.TabIndex = 39
        Me.ToolTip1.SetToolTip(Me.nudSndDurTo1, "Конечная длительность цветового сигнала")
        '
        'nudSndDurFrom2
        '
        Me.nudSndDurFrom2.DecimalPlaces = 2
        Me.nudSndDurFrom2.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudSndDurFrom2.Location = New System.Drawing.Point(189, 108)
        Me.nudSndDurFrom2.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSndDurFrom2.Name = "nudSndDurFrom2"
        Me.nudSndDurFrom2.Size = New System.Drawing.Size(47, 20)
        Me.nudSndDurFrom2.TabIndex = 40
        Me.ToolTip1.SetToolTip(Me.nudSndDurFrom2, "Начальная длительность цветового сигнала")
        '
        'nudSndDurFrom1
        '
        Me.nudSndDurFrom1.DecimalPlaces = 2
        Me.nudSndDurFrom1.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudSndDurFrom1.Location = New System.Drawing.Point(189, 85)
        Me.nudSndDurFrom1.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSndDurFrom1.Name = "nudSndDurFrom1"
        Me.nudSndDurFrom1.Size = New System.Drawing.Size(47, 20)
        Me.nudSndDurFrom1.TabIndex = 38
        Me.ToolTip1.SetToolTip(Me.nudSndDurFrom1, "Начальная длительность цветового сигнала")
        '
        'lblTon
        '
        Me.lblTon.Location = New System.Drawing.Point(22, 72)
        Me.lblTon.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTon.Name = "lblTon"
        Me.lblTon.Size = New System.Drawing.Size(45, 16)
        Me.lblTon.TabIndex = 45
        Me.lblTon.Text = "Тон, Гц"
        Me.lblTon.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblTon, "Время задержки")
        '
        'nudSizeTo
        '
        Me.nudSizeTo.Location = New System.Drawing.Point(103, 38)
        Me.nudSizeTo.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSizeTo.Name = "nudSizeTo"
        Me.nudSizeTo.Size = New System.Drawing.Size(46, 20)
        Me.nudSizeTo.TabIndex = 4
        Me.nudSizeTo.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'nudSizeFrom
        '
        Me.nudSizeFrom.Location = New System.Drawing.Point(103, 17)
        Me.nudSizeFrom.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSizeFrom.Name = "nudSizeFrom"
        Me.nudSizeFrom.Size = New System.Drawing.Size(46, 20)
        Me.nudSizeFrom.TabIndex = 3
        Me.nudSizeFrom.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'ssStatus
        '
        Me.ssStatus.AutoSize = False
        Me.ssStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatus, Me.lblCopyRight, Me.lblLink})
        Me.ssStatus.Location = New System.Drawing.Point(0, 555)
        Me.ssStatus.Name = "ssStatus"
        Me.ssStatus.Size = New System.Drawing.Size(1117, 18)
        Me.ssStatus.TabIndex = 14
        Me.ssStatus.Text = "StatusStrip1"
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(183, 13)
        Me.lblStatus.Text = "Следующий сигнал через 99,999 c"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCopyRight
        '
        Me.lblCopyRight.ForeColor = System.Drawing.SystemColors.GrayText
        Me.lblCopyRight.LinkColor = System.Drawing.SystemColors.GrayText
        Me.lblCopyRight.Name = "lblCopyRight"
        Me.lblCopyRight.Size = New System.Drawing.Size(851, 13)
        Me.lblCopyRight.Spring = True
        Me.lblCopyRight.Text = "Версия файла 1.0.0.0     ©  2013  Брагин И. В."
        Me.lblCopyRight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLink
        '
        Me.lblLink.IsLink = True
        Me.lblLink.LinkColor = System.Drawing.SystemColors.GrayText
        Me.lblLink.Name = "lblLink"
        Me.lblLink.Size = New System.Drawing.Size(68, 13)
        Me.lblLink.Text = "Брагин сайт"
        Me.lblLink.ToolTipText = "Другие программы автора"
        Me.lblLink.VisitedLinkColor = System.Drawing.SystemColors.GrayText
        '
        'fraRemain
        '
        Me.fraRemain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fraRemain.Controls.Add(Me.lblRemainMinutes)
        Me.fraRemain.Controls.Add(Me.lblRemainSignals)
        Me.fraRemain.Location = New System.Drawing.Point(716, 493)
        Me.fraRemain.Name = "fraRemain"
        Me.fraRemain.Size = New System.Drawing.Size(116, 59)
        Me.fraRemain.TabIndex = 7
        Me.fraRemain.TabStop = False
        Me.fraRemain.Text = "Осталось в серии"
        '
        'fraSignal
        '
        Me.fraSignal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.fraSignal.BackColor = System.Drawing.SystemColors.Control
        Me.fraSignal.Controls.Add(Me.nudSysSpkTon2)
        Me.fraSignal.Controls.Add(Me.nudSysSpkTon1)
        Me.fraSignal.Controls.Add(Me.btnSndDurLER2)
        Me.fraSignal.Controls.Add(Me.btnSndDurLER1)
        Me.fraSignal.Controls.Add(Me.nudSndDurTo2)
        Me.fraSignal.Controls.Add(Me.nudSndDurTo1)
        Me.fraSignal.Controls.Add(Me.nudSndDurFrom2)
        Me.fraSignal.Controls.Add(Me.nudSndDurFrom1)
        Me.fraSignal.Controls.Add(Me.btnSpk2)
        Me.fraSignal.Controls.Add(Me.btnSpk1)
        Me.fraSignal.Controls.Add(Me.btnClrDelLER2)
        Me.fraSignal.Controls.Add(Me.btnClrDelLER1)
        Me.fraSignal.Controls.Add(Me.nudClrDelTo2)
        Me.fraSignal.Controls.Add(Me.nudClrDelTo1)
        Me.fraSignal.Controls.Add(Me.btnSndDelLER2)
        Me.fraSignal.Controls.Add(Me.btnSndDelLER1)
        Me.fraSignal.Controls.Add(Me.btnClrDurLER2)
        Me.fraSignal.Controls.Add(Me.btnClrDurLER1)
        Me.fraSignal.Controls.Add(Me.nudSndDelTo2)
        Me.fraSignal.Controls.Add(Me.nudSndDelTo1)
        Me.fraSignal.Controls.Add(Me.nudClrDurTo2)
        Me.fraSignal.Controls.Add(Me.nudClrDurTo1)
        Me.fraSignal.Controls.Add(Me.nudClrDelFrom2)
        Me.fraSignal.Controls.Add(Me.nudClrDelFrom1)
        Me.fraSignal.Controls.Add(Me.nudClrDurFrom2)
        Me.fraSignal.Controls.Add(Me.btnColor2)
        Me.fraSignal.Controls.Add(Me.btnSound2)
        Me.fraSignal.Controls.Add(Me.btnSound1)
        Me.fraSignal.Controls.Add(Me.nudSndDelFrom2)
        Me.fraSignal.Controls.Add(Me.chkSound2)
        Me.fraSignal.Controls.Add(Me.btnColor1)
        Me.fraSignal.Controls.Add(Me.nudSndDelFrom1)
        Me.fraSignal.Controls.Add(Me.nudClrDurFrom1)
        Me.fraSignal.Controls.Add(Me.chkSound1)
        Me.fraSignal.Controls.Add(Me.btnWindowColor)
        Me.fraSignal.Controls.Add(Me.lblSignalDuration)
        Me.fraSignal.Controls.Add(Me.chkColor1)
        Me.fraSignal.Controls.Add(Me.chkColor2)
        Me.fraSignal.Controls.Add(Me.lblDelay)
        Me.fraSignal.Controls.Add(Me.lblColorDuration1)
        Me.fraSignal.Controls.Add(Me.lblColorDuration2)
        Me.fraSignal.Controls.Add(Me.lblTon)
        Me.fraSignal.Location = New System.Drawing.Point(0, 416)
        Me.fraSignal.Name = "fraSignal"
        Me.fraSignal.Size = New System.Drawing.Size(331, 136)
        Me.fraSignal.TabIndex = 2
        Me.fraSignal.TabStop = False
        Me.fraSignal.Text = "Цвет и звук"
        '
        'nudSysSpkTon2
        '
        Me.nudSysSpkTon2.Location = New System.Drawing.Point(21, 110)
        Me.nudSysSpkTon2.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudSysSpkTon2.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudSysSpkTon2.Name = "nudSysSpkTon2"
        Me.nudSysSpkTon2.Size = New System.Drawing.Size(50, 20)
        Me.nudSysSpkTon2.TabIndex = 46
        Me.nudSysSpkTon2.Value = New Decimal(New Integer() {440, 0, 0, 0})
        '
        'nudSysSpkTon1
        '
        Me.nudSysSpkTon1.Location = New System.Drawing.Point(21, 86)
        Me.nudSysSpkTon1.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudSysSpkTon1.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudSysSpkTon1.Name = "nudSysSpkTon1"
        Me.nudSysSpkTon1.Size = New System.Drawing.Size(50, 20)
        Me.nudSysSpkTon1.TabIndex = 44
        Me.nudSysSpkTon1.Value = New Decimal(New Integer() {440, 0, 0, 0})
        '
        'lblColorDuration1
        '
        Me.lblColorDuration1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblColorDuration1.Location = New System.Drawing.Point(299, 31)
        Me.lblColorDuration1.Margin = New System.Windows.Forms.Padding(0)
        Me.lblColorDuration1.Name = "lblColorDuration1"
        Me.lblColorDuration1.Size = New System.Drawing.Size(24, 16)
        Me.lblColorDuration1.TabIndex = 26
        Me.lblColorDuration1.Text = "0"
        Me.lblColorDuration1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblColorDuration1.Visible = False
        '
        'lblColorDuration2
        '
        Me.lblColorDuration2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblColorDuration2.Location = New System.Drawing.Point(299, 51)
        Me.lblColorDuration2.Margin = New System.Windows.Forms.Padding(0)
        Me.lblColorDuration2.Name = "lblColorDuration2"
        Me.lblColorDuration2.Size = New System.Drawing.Size(24, 16)
        Me.lblColorDuration2.TabIndex = 27
        Me.lblColorDuration2.Text = "0"
        Me.lblColorDuration2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblColorDuration2.Visible = False
        '
        'ofdGetFileName
        '
        Me.ofdGetFileName.FileName = "ofdGetFileName"
        Me.ofdGetFileName.Filter = "Звуковые файлы (*.wav) | *.wav"
        '
        'fraRemainSeries
        '
        Me.fraRemainSeries.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fraRemainSeries.Controls.Add(Me.lblRemainSeries)
        Me.fraRemainSeries.Location = New System.Drawing.Point(715, 427)
        Me.fraRemainSeries.Name = "fraRemainSeries"
        Me.fraRemainSeries.Size = New System.Drawing.Size(117, 65)
        Me.fraRemainSeries.TabIndex = 6
        Me.fraRemainSeries.TabStop = False
        Me.fraRemainSeries.Text = "Осталось серий"
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuCmd, Me.mnuShowSignal, Me.mnuSetts})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(1117, 24)
        Me.mnuMain.TabIndex = 11
        Me.mnuMain.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(45, 20)
        Me.mnuFile.Text = "&Файл"
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuFileExit.Size = New System.Drawing.Size(158, 22)
        Me.mnuFileExit.Text = "Выход"
        '
        'mnuCmd
        '
        Me.mnuCmd.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCmdStart, Me.mnuCmdStop})
        Me.mnuCmd.Name = "mnuCmd"
        Me.mnuCmd.Size = New System.Drawing.Size(65, 20)
        Me.mnuCmd.Text = "&Команды"
        '
        'mnuCmdStart
        '
        Me.mnuCmdStart.Name = "mnuCmdStart"
        Me.mnuCmdStart.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.mnuCmdStart.Size = New System.Drawing.Size(135, 22)
        Me.mnuCmdStart.Text = CMD_START
        '
        'mnuCmdStop
        '
        Me.mnuCmdStop.Enabled = False
        Me.mnuCmdStop.Name = "mnuCmdStop"
        Me.mnuCmdStop.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.mnuCmdStop.Size = New System.Drawing.Size(135, 22)
        Me.mnuCmdStop.Text = "С&топ"
        '
        'mnuShowSignal
        '
        Me.mnuShowSignal.Name = "mnuShowSignal"
        Me.mnuShowSignal.Size = New System.Drawing.Size(84, 20)
        Me.mnuShowSignal.Text = "Окно &Сигнал"
        '
        'mnuSetts
        '
        Me.mnuSetts.Name = "mnuSetts"
        Me.mnuSetts.Size = New System.Drawing.Size(108, 20)
        Me.mnuSetts.Text = "&Параметры звука"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnSeriesLER)
        Me.GroupBox1.Controls.Add(Me.nudSeriesTo)
        Me.GroupBox1.Controls.Add(Me.nudSeriesFrom)
        Me.GroupBox1.Location = New System.Drawing.Point(836, 427)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(126, 65)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Количество серий"
        '
        'gbRegions
        '
        Me.gbRegions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gbRegions.Controls.Add(Me.chkCenterSubReg)
        Me.gbRegions.Controls.Add(Me.chkMiddleSubReg)
        Me.gbRegions.Controls.Add(Me.hsbCenterSubRegSize)
        Me.gbRegions.Controls.Add(Me.vsbMiddleSubRegSize)
        Me.gbRegions.Controls.Add(Me.lblRegions)
        Me.gbRegions.Controls.Add(Me.pnlRegions)
        Me.gbRegions.Controls.Add(Me.rbReg4)
        Me.gbRegions.Controls.Add(Me.rbReg1)
        Me.gbRegions.Controls.Add(Me.rbReg2)
        Me.gbRegions.Controls.Add(Me.rbReg3)
        Me.gbRegions.Location = New System.Drawing.Point(337, 427)
        Me.gbRegions.Name = "gbRegions"
        Me.gbRegions.Size = New System.Drawing.Size(153, 125)
        Me.gbRegions.TabIndex = 3
        Me.gbRegions.TabStop = False
        Me.gbRegions.Text = "Области окна"
        '
        'hsbCenterSubRegSize
        '
        Me.hsbCenterSubRegSize.LargeChange = 1
        Me.hsbCenterSubRegSize.Location = New System.Drawing.Point(6, 93)
        Me.hsbCenterSubRegSize.Maximum = 99
        Me.hsbCenterSubRegSize.Minimum = 1
        Me.hsbCenterSubRegSize.Name = "hsbCenterSubRegSize"
        Me.hsbCenterSubRegSize.Size = New System.Drawing.Size(131, 12)
        Me.hsbCenterSubRegSize.TabIndex = 7
        Me.hsbCenterSubRegSize.Value = 50
        '
        'lblRegions
        '
        Me.lblRegions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRegions.Location = New System.Drawing.Point(6, 13)
        Me.lblRegions.Margin = New System.Windows.Forms.Padding(0)
        Me.lblRegions.Name = "lblRegions"
        Me.lblRegions.Size = New System.Drawing.Size(139, 12)
        Me.lblRegions.TabIndex = 5
        Me.lblRegions.Text = "Области окна"
        Me.lblRegions.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'pnlRegions
        '
        Me.pnlRegions.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlRegions.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlRegions.Controls.Add(Me.tlpRegions)
        Me.pnlRegions.Location = New System.Drawing.Point(6, 26)
        Me.pnlRegions.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlRegions.Name = "pnlRegions"
        Me.pnlRegions.Size = New System.Drawing.Size(131, 69)
        Me.pnlRegions.TabIndex = 0
        '
        'tlpRegions
        '
        Me.tlpRegions.BackColor = System.Drawing.Color.Silver
        Me.tlpRegions.ColumnCount = 2
        Me.tlpRegions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpRegions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpRegions.Controls.Add(Me.chkSubReg12, 1, 2)
        Me.tlpRegions.Controls.Add(Me.chkSubReg11, 1, 1)
        Me.tlpRegions.Controls.Add(Me.chkSubReg10, 1, 0)
        Me.tlpRegions.Controls.Add(Me.chkSubReg02, 0, 2)
        Me.tlpRegions.Controls.Add(Me.chkSubReg01, 0, 1)
        Me.tlpRegions.Controls.Add(Me.chkSubReg00, 0, 0)
        Me.tlpRegions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpRegions.Location = New System.Drawing.Point(0, 0)
        Me.tlpRegions.Name = "tlpRegions"
        Me.tlpRegions.RowCount = 3
        Me.tlpRegions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33332!))
        Me.tlpRegions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.tlpRegions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.tlpRegions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpRegions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpRegions.Size = New System.Drawing.Size(127, 65)
        Me.tlpRegions.TabIndex = 0
        '
        'tlpRegsSignal
        '
        Me.tlpRegsSignal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpRegsSignal.ColumnCount = 2
        Me.tlpRegsSignal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpRegsSignal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpRegsSignal.Controls.Add(Me.picSubReg12, 1, 2)
        Me.tlpRegsSignal.Controls.Add(Me.picSubReg02, 0, 2)
        Me.tlpRegsSignal.Controls.Add(Me.picSubReg10, 1, 0)
        Me.tlpRegsSignal.Controls.Add(Me.picSubReg11, 1, 1)
        Me.tlpRegsSignal.Controls.Add(Me.picSubReg01, 0, 1)
        Me.tlpRegsSignal.Controls.Add(Me.picSubReg00, 0, 0)
        Me.tlpRegsSignal.Location = New System.Drawing.Point(0, 25)
        Me.tlpRegsSignal.Name = "tlpRegsSignal"
        Me.tlpRegsSignal.RowCount = 3
        Me.tlpRegsSignal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33358!))
        Me.tlpRegsSignal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33282!))
        Me.tlpRegsSignal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33359!))
        Me.tlpRegsSignal.Size = New System.Drawing.Size(1117, 370)
        Me.tlpRegsSignal.TabIndex = 12
        '
        'picSubReg12
        '
        Me.picSubReg12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.picSubReg12.BackColor = System.Drawing.Color.Black
        Me.picSubReg12.Cursor = System.Windows.Forms.Cursors.Default
        Me.picSubReg12.Location = New System.Drawing.Point(714, 275)
        Me.picSubReg12.Margin = New System.Windows.Forms.Padding(0)
        Me.picSubReg12.Name = "picSubReg12"
        Me.picSubReg12.Size = New System.Drawing.Size(247, 66)
        Me.picSubReg12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSubReg12.TabIndex = 4
        Me.picSubReg12.TabStop = False
        Me.picSubReg12.Tag = "0"
        '
        'picSubReg02
        '
        Me.picSubReg02.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.picSubReg02.BackColor = System.Drawing.Color.Black
        Me.picSubReg02.Cursor = System.Windows.Forms.Cursors.Default
        Me.picSubReg02.Location = New System.Drawing.Point(161, 272)
        Me.picSubReg02.Margin = New System.Windows.Forms.Padding(0)
        Me.picSubReg02.Name = "picSubReg02"
        Me.picSubReg02.Size = New System.Drawing.Size(236, 72)
        Me.picSubReg02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSubReg02.TabIndex = 3
        Me.picSubReg02.TabStop = False
        Me.picSubReg02.Tag = "0"
        '
        'picSubReg10
        '
        Me.picSubReg10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.picSubReg10.BackColor = System.Drawing.Color.Black
        Me.picSubReg10.Cursor = System.Windows.Forms.Cursors.Default
        Me.picSubReg10.Location = New System.Drawing.Point(716, 27)
        Me.picSubReg10.Margin = New System.Windows.Forms.Padding(0)
        Me.picSubReg10.Name = "picSubReg10"
        Me.picSubReg10.Size = New System.Drawing.Size(243, 69)
        Me.picSubReg10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSubReg10.TabIndex = 2
        Me.picSubReg10.TabStop = False
        Me.picSubReg10.Tag = "0"
        '
        'picSubReg11
        '
        Me.picSubReg11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.picSubReg11.BackColor = System.Drawing.Color.Black
        Me.picSubReg11.Cursor = System.Windows.Forms.Cursors.Default
        Me.picSubReg11.Location = New System.Drawing.Point(716, 153)
        Me.picSubReg11.Margin = New System.Windows.Forms.Padding(0)
        Me.picSubReg11.Name = "picSubReg11"
        Me.picSubReg11.Size = New System.Drawing.Size(243, 63)
        Me.picSubReg11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSubReg11.TabIndex = 5
        Me.picSubReg11.TabStop = False
        Me.picSubReg11.Tag = "0"
        '
        'picSubReg01
        '
        Me.picSubReg01.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.picSubReg01.BackColor = System.Drawing.Color.Black
        Me.picSubReg01.Cursor = System.Windows.Forms.Cursors.Default
        Me.picSubReg01.Location = New System.Drawing.Point(165, 150)
        Me.picSubReg01.Margin = New System.Windows.Forms.Padding(0)
        Me.picSubReg01.Name = "picSubReg01"
        Me.picSubReg01.Size = New System.Drawing.Size(227, 69)
        Me.picSubReg01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSubReg01.TabIndex = 6
        Me.picSubReg01.TabStop = False
        Me.picSubReg01.Tag = "0"
        '
        'lblEnd
        '
        Me.lblEnd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblEnd.ForeColor = System.Drawing.Color.Green
        Me.lblEnd.Location = New System.Drawing.Point(0, 396)
        Me.lblEnd.Margin = New System.Windows.Forms.Padding(0)
        Me.lblEnd.Name = "lblEnd"
        Me.lblEnd.Size = New System.Drawing.Size(1116, 34)
        Me.lblEnd.TabIndex = 13
        Me.lblEnd.Text = END_OF_EXERCISE
        Me.lblEnd.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 3
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox13, 2, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.CheckBox14, 2, 1)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 3
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel5.TabIndex = 0
        '
        'CheckBox13
        '
        Me.CheckBox13.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox13.Location = New System.Drawing.Point(110, 40)
        Me.CheckBox13.Margin = New System.Windows.Forms.Padding(0)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(90, 60)
        Me.CheckBox13.TabIndex = 5
        Me.CheckBox13.UseVisualStyleBackColor = False
        '
        'CheckBox14
        '
        Me.CheckBox14.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox14.Location = New System.Drawing.Point(110, 20)
        Me.CheckBox14.Margin = New System.Windows.Forms.Padding(0)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(90, 20)
        Me.CheckBox14.TabIndex = 4
        Me.CheckBox14.UseVisualStyleBackColor = False
        '
        'CheckBox15
        '
        Me.CheckBox15.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBox15.Location = New System.Drawing.Point(128, 0)
        Me.CheckBox15.Margin = New System.Windows.Forms.Padding(0)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(106, 35)
        Me.CheckBox15.TabIndex = 3
        Me.CheckBox15.UseVisualStyleBackColor = False
        '
        'rbSignalFlash
        '
        Me.rbSignalFlash.AutoSize = True
        Me.rbSignalFlash.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.rbSignalFlash.Location = New System.Drawing.Point(6, 19)
        Me.rbSignalFlash.Name = "rbSignalFlash"
        Me.rbSignalFlash.Size = New System.Drawing.Size(82, 17)
        Me.rbSignalFlash.TabIndex = 0
        Me.rbSignalFlash.TabStop = True
        Me.rbSignalFlash.Text = """Вспышка"""
        Me.rbSignalFlash.UseVisualStyleBackColor = True
        '
        'rbSignalSize
        '
        Me.rbSignalSize.AutoSize = True
        Me.rbSignalSize.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.rbSignalSize.Location = New System.Drawing.Point(6, 38)
        Me.rbSignalSize.Margin = New System.Windows.Forms.Padding(0)
        Me.rbSignalSize.Name = "rbSignalSize"
        Me.rbSignalSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbSignalSize.Size = New System.Drawing.Size(74, 17)
        Me.rbSignalSize.TabIndex = 1
        Me.rbSignalSize.TabStop = True
        Me.rbSignalSize.Text = """Размер"""
        Me.rbSignalSize.UseVisualStyleBackColor = True
        '
        'gbSignalType
        '
        Me.gbSignalType.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gbSignalType.Controls.Add(Me.btnImage)
        Me.gbSignalType.Controls.Add(Me.lblSizeFrom)
        Me.gbSignalType.Controls.Add(Me.rbSignalSize)
        Me.gbSignalType.Controls.Add(Me.rbSignalFlash)
        Me.gbSignalType.Controls.Add(Me.nudSizeFrom)
        Me.gbSignalType.Controls.Add(Me.nudSizeTo)
        Me.gbSignalType.Controls.Add(Me.chkImage)
        Me.gbSignalType.Controls.Add(Me.lblProcFrom)
        Me.gbSignalType.Controls.Add(Me.lblProcTo)
        Me.gbSignalType.Controls.Add(Me.lblSizeTo)
        Me.gbSignalType.Location = New System.Drawing.Point(494, 427)
        Me.gbSignalType.Name = "gbSignalType"
        Me.gbSignalType.Size = New System.Drawing.Size(217, 65)
        Me.gbSignalType.TabIndex = 4
        Me.gbSignalType.TabStop = False
        Me.gbSignalType.Text = "Вид цветового сигнала"
        '
        'lblSizeFrom
        '
        Me.lblSizeFrom.AutoSize = True
        Me.lblSizeFrom.Location = New System.Drawing.Point(84, 21)
        Me.lblSizeFrom.Name = "lblSizeFrom"
        Me.lblSizeFrom.Size = New System.Drawing.Size(18, 13)
        Me.lblSizeFrom.TabIndex = 1
        Me.lblSizeFrom.Text = "от"
        Me.lblSizeFrom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProcFrom
        '
        Me.lblProcFrom.AutoSize = True
        Me.lblProcFrom.Location = New System.Drawing.Point(147, 20)
        Me.lblProcFrom.Name = "lblProcFrom"
        Me.lblProcFrom.Size = New System.Drawing.Size(15, 13)
        Me.lblProcFrom.TabIndex = 5
        Me.lblProcFrom.Text = "%"
        Me.lblProcFrom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProcTo
        '
        Me.lblProcTo.AutoSize = True
        Me.lblProcTo.Location = New System.Drawing.Point(147, 42)
        Me.lblProcTo.Name = "lblProcTo"
        Me.lblProcTo.Size = New System.Drawing.Size(15, 13)
        Me.lblProcTo.TabIndex = 6
        Me.lblProcTo.Text = "%"
        Me.lblProcTo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSizeTo
        '
        Me.lblSizeTo.AutoSize = True
        Me.lblSizeTo.Location = New System.Drawing.Point(83, 40)
        Me.lblSizeTo.Name = "lblSizeTo"
        Me.lblSizeTo.Size = New System.Drawing.Size(19, 13)
        Me.lblSizeTo.TabIndex = 2
        Me.lblSizeTo.Text = "до"
        Me.lblSizeTo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbVars
        '
        Me.gbVars.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbVars.Controls.Add(Me.btnVarsLER)
        Me.gbVars.Controls.Add(Me.chkContinueExercises)
        Me.gbVars.Controls.Add(Me.nudVarTo)
        Me.gbVars.Controls.Add(Me.nudVarFrom)
        Me.gbVars.Controls.Add(Me.cbVar)
        Me.gbVars.Location = New System.Drawing.Point(966, 427)
        Me.gbVars.Name = "gbVars"
        Me.gbVars.Size = New System.Drawing.Size(150, 64)
        Me.gbVars.TabIndex = 10
        Me.gbVars.TabStop = False
        Me.gbVars.Text = "Варианты"
        '
        'chkContinueExercises
        '
        Me.chkContinueExercises.AutoSize = True
        Me.chkContinueExercises.Checked = True
        Me.chkContinueExercises.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkContinueExercises.Location = New System.Drawing.Point(12, 42)
        Me.chkContinueExercises.Name = "chkContinueExercises"
        Me.chkContinueExercises.Size = New System.Drawing.Size(132, 17)
        Me.chkContinueExercises.TabIndex = 4
        Me.chkContinueExercises.Text = "Продолжать упражн."
        Me.chkContinueExercises.UseVisualStyleBackColor = True
        '
        'nudVarTo
        '
        Me.nudVarTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudVarTo.Location = New System.Drawing.Point(65, 17)
        Me.nudVarTo.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nudVarTo.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudVarTo.Name = "nudVarTo"
        Me.nudVarTo.Size = New System.Drawing.Size(38, 20)
        Me.nudVarTo.TabIndex = 2
        Me.nudVarTo.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'nudVarFrom
        '
        Me.nudVarFrom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudVarFrom.Location = New System.Drawing.Point(8, 17)
        Me.nudVarFrom.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nudVarFrom.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudVarFrom.Name = "nudVarFrom"
        Me.nudVarFrom.Size = New System.Drawing.Size(38, 20)
        Me.nudVarFrom.TabIndex = 0
        Me.nudVarFrom.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'tmrShiftHor
        '
        Me.tmrShiftHor.Enabled = True
        '
        'tmrFromTo
        '
        Me.tmrFromTo.Interval = 5
        Me.tmrFromTo.Tag = "1"
        '
        'tmr
        '
        Me.tmr.Interval = 5
        Me.tmr.Tag = "1"
        '
        'frmMain
        '
        Me.AcceptButton = Me.cmdStart
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdStop
        Me.ClientSize = New System.Drawing.Size(1117, 573)
        Me.Controls.Add(Me.gbRegions)
        Me.Controls.Add(Me.cmdStart)
        Me.Controls.Add(Me.gbVars)
        Me.Controls.Add(Me.fraInterval)
        Me.Controls.Add(Me.fraCount)
        Me.Controls.Add(Me.gbSignalType)
        Me.Controls.Add(Me.tlpRegsSignal)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.fraRemainSeries)
        Me.Controls.Add(Me.fraSignal)
        Me.Controls.Add(Me.fraRemain)
        Me.Controls.Add(Me.ssStatus)
        Me.Controls.Add(Me.mnuMain)
        Me.Controls.Add(Me.lblEnd)
        Me.Controls.Add(Me.cmdStop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mnuMain
        Me.MinimumSize = New System.Drawing.Size(1057, 600)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "БрагинСигнал"
        CType(Me.picSubReg00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSignalsFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudIntervalPause, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMinutesFrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraCount.ResumeLayout(False)
        CType(Me.nudMinutesTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSignalsTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSeriesFrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraInterval.ResumeLayout(False)
        Me.fraInterval.PerformLayout()
        CType(Me.nudIntervalSignal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSndDelFrom1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudClrDurFrom1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSndDelFrom2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudClrDurFrom2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudClrDelFrom1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudClrDelFrom2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudClrDurTo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudClrDurTo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSeriesTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSndDelTo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSndDelTo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudClrDelTo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudClrDelTo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSndDurTo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSndDurTo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSndDurFrom2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSndDurFrom1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSizeTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSizeFrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ssStatus.ResumeLayout(False)
        Me.ssStatus.PerformLayout()
        Me.fraRemain.ResumeLayout(False)
        Me.fraSignal.ResumeLayout(False)
        Me.fraSignal.PerformLayout()
        CType(Me.nudSysSpkTon2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSysSpkTon1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraRemainSeries.ResumeLayout(False)
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.gbRegions.ResumeLayout(False)
        Me.gbRegions.PerformLayout()
        Me.pnlRegions.ResumeLayout(False)
        Me.tlpRegions.ResumeLayout(False)
        Me.tlpRegions.PerformLayout()
        Me.tlpRegsSignal.ResumeLayout(False)
        CType(Me.picSubReg12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSubReg02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSubReg10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSubReg11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSubReg01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.gbSignalType.ResumeLayout(False)
        Me.gbSignalType.PerformLayout()
        Me.gbVars.ResumeLayout(False)
        Me.gbVars.PerformLayout()
        CType(Me.nudVarTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudVarFrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

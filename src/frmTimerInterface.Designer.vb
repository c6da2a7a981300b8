Partial Class frmTimerInterface
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim grpBoxStationRunTimes As System.Windows.Forms.GroupBox
        Me.grpBoxStation8 = New System.Windows.Forms.GroupBox
        Me.station8Minutes = New System.Windows.Forms.NumericUpDown
        Me.station8Hours = New System.Windows.Forms.NumericUpDown
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.pumpStart8 = New System.Windows.Forms.CheckBox
        Me.masterValve8 = New System.Windows.Forms.CheckBox
        Me.grpBoxStation4 = New System.Windows.Forms.GroupBox
        Me.station4Minutes = New System.Windows.Forms.NumericUpDown
        Me.station4Hours = New System.Windows.Forms.NumericUpDown
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.pumpStart4 = New System.Windows.Forms.CheckBox
        Me.masterValve4 = New System.Windows.Forms.CheckBox
        Me.grpBoxStation7 = New System.Windows.Forms.GroupBox
        Me.station7Minutes = New System.Windows.Forms.NumericUpDown
        Me.station7Hours = New System.Windows.Forms.NumericUpDown
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.pumpStart7 = New System.Windows.Forms.CheckBox
        Me.masterValve7 = New System.Windows.Forms.CheckBox
        Me.grpBoxStation3 = New System.Windows.Forms.GroupBox
        Me.station3Minutes = New System.Windows.Forms.NumericUpDown
        Me.station3Hours = New System.Windows.Forms.NumericUpDown
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.pumpStart3 = New System.Windows.Forms.CheckBox
        Me.masterValve3 = New System.Windows.Forms.CheckBox
        Me.grpBoxDelay = New System.Windows.Forms.GroupBox
        Me.delaySeconds = New System.Windows.Forms.NumericUpDown
        Me.delayMinutes = New System.Windows.Forms.NumericUpDown
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.grpBoxStation6 = New System.Windows.Forms.GroupBox
        Me.station6Minutes = New System.Windows.Forms.NumericUpDown
        Me.station6Hours = New System.Windows.Forms.NumericUpDown
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.pumpStart6 = New System.Windows.Forms.CheckBox
        Me.masterValve6 = New System.Windows.Forms.CheckBox
        Me.grpBoxStation5 = New System.Windows.Forms.GroupBox
        Me.station5Minutes = New System.Windows.Forms.NumericUpDown
        Me.station5Hours = New System.Windows.Forms.NumericUpDown
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.pumpStart5 = New System.Windows.Forms.CheckBox
        Me.masterValve5 = New System.Windows.Forms.CheckBox
        Me.grpBoxStation2 = New System.Windows.Forms.GroupBox
        Me.station2Minutes = New System.Windows.Forms.NumericUpDown
        Me.station2Hours = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.pumpStart2 = New System.Windows.Forms.CheckBox
        Me.masterValve2 = New System.Windows.Forms.CheckBox
        Me.grpBoxStation1 = New System.Windows.Forms.GroupBox
        Me.station1Minutes = New System.Windows.Forms.NumericUpDown
        Me.station1Hours = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.pumpStart1 = New System.Windows.Forms.CheckBox
        Me.masterValve1 = New System.Windows.Forms.CheckBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnWriteTimerRtc = New System.Windows.Forms.Button
        Me.btnReadTimerRtc = New System.Windows.Forms.Button
        Me.btnProgramD = New System.Windows.Forms.Button
        Me.btnIndex = New System.Windows.Forms.Button
        Me.btnProgramC = New System.Windows.Forms.Button
        Me.btnStop = New System.Windows.Forms.Button
        Me.btnProgramB = New System.Windows.Forms.Button
        Me.btnStart = New System.Windows.Forms.Button
        Me.btnProgramA = New System.Windows.Forms.Button
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnRead = New System.Windows.Forms.Button
        Me.grpBoxProgramType = New System.Windows.Forms.GroupBox
        Me.StartIn = New System.Windows.Forms.NumericUpDown
        Me.WaterEvery = New System.Windows.Forms.NumericUpDown
        Me.chkBoxSat = New System.Windows.Forms.CheckBox
        Me.chkBoxFri = New System.Windows.Forms.CheckBox
        Me.chkBoxThu = New System.Windows.Forms.CheckBox
        Me.chkBoxWed = New System.Windows.Forms.CheckBox
        Me.chkBoxTue = New System.Windows.Forms.CheckBox
        Me.chkBoxMon = New System.Windows.Forms.CheckBox
        Me.chkBoxSun = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblDays1 = New System.Windows.Forms.Label
        Me.lblWaterEvery = New System.Windows.Forms.Label
        Me.rdoWeekly = New System.Windows.Forms.RadioButton
        Me.rdoInterval = New System.Windows.Forms.RadioButton
        Me.rdoOdd = New System.Windows.Forms.RadioButton
        Me.rdoEven = New System.Windows.Forms.RadioButton
        Me.grpBoxStartTimes = New System.Windows.Forms.GroupBox
        Me.startTimeMinutes4 = New System.Windows.Forms.NumericUpDown
        Me.startTimeHours4 = New System.Windows.Forms.NumericUpDown
        Me.startTimeMinutes3 = New System.Windows.Forms.NumericUpDown
        Me.startTimeHours3 = New System.Windows.Forms.NumericUpDown
        Me.startTimeMinutes2 = New System.Windows.Forms.NumericUpDown
        Me.startTimeHours2 = New System.Windows.Forms.NumericUpDown
        Me.startTimeMinutes1 = New System.Windows.Forms.NumericUpDown
        Me.startTimeHours1 = New System.Windows.Forms.NumericUpDown
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.startTimeActive4 = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.startTimeActive3 = New System.Windows.Forms.CheckBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.startTimeActive2 = New System.Windows.Forms.CheckBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.startTimeActive1 = New System.Windows.Forms.CheckBox
        Me.lbl1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        grpBoxStationRunTimes = New System.Windows.Forms.GroupBox
        grpBoxStationRunTimes.SuspendLayout()
        Me.grpBoxStation8.SuspendLayout()
        CType(Me.station8Minutes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.station8Hours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBoxStation4.SuspendLayout()
        CType(Me.station4Minutes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.station4Hours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBoxStation7.SuspendLayout()
        CType(Me.station7Minutes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.station7Hours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBoxStation3.SuspendLayout()
        CType(Me.station3Minutes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.station3Hours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBoxDelay.SuspendLayout()
        CType(Me.delaySeconds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.delayMinutes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBoxStation6.SuspendLayout()
        CType(Me.station6Minutes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.station6Hours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBoxStation5.SuspendLayout()
        CType(Me.station5Minutes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.station5Hours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBoxStation2.SuspendLayout()
        CType(Me.station2Minutes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.station2Hours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBoxStation1.SuspendLayout()
        CType(Me.station1Minutes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.station1Hours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.grpBoxProgramType.SuspendLayout()
        CType(Me.StartIn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WaterEvery, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBoxStartTimes.SuspendLayout()
        CType(Me.startTimeMinutes4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.startTimeHours4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.startTimeMinutes3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.startTimeHours3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.startTimeMinutes2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.startTimeHours2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.startTimeMinutes1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.startTimeHours1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpBoxStationRunTimes
        '
        grpBoxStationRunTimes.Controls.Add(Me.grpBoxStation8)
        grpBoxStationRunTimes.Controls.Add(Me.grpBoxStation4)
        grpBoxStationRunTimes.Controls.Add(Me.grpBoxStation7)
        grpBoxStationRunTimes.Controls.Add(Me.grpBoxStation3)
        grpBoxStationRunTimes.Controls.Add(Me.grpBoxDelay)
        grpBoxStationRunTimes.Controls.Add(Me.grpBoxStation6)
        grpBoxStationRunTimes.Controls.Add(Me.grpBoxStation5)
        grpBoxStationRunTimes.Controls.Add(Me.grpBoxStation2)
        grpBoxStationRunTimes.Controls.Add(Me.grpBoxStation1)
        grpBoxStationRunTimes.Location = New System.Drawing.Point(359, 28)
        grpBoxStationRunTimes.Name = "grpBoxStationRunTimes"
        grpBoxStationRunTimes.Size = New System.Drawing.Size(420, 439)
        grpBoxStationRunTimes.TabIndex = 25
        grpBoxStationRunTimes.TabStop = False
        grpBoxStationRunTimes.Text = "Station Run Times"
        '
        'grpBoxStation8
        '
        Me.grpBoxStation8.Controls.Add(Me.station8Minutes)
        Me.grpBoxStation8.Controls.Add(Me.station8Hours)
        Me.grpBoxStation8.Controls.Add(Me.Label14)
        Me.grpBoxStation8.Controls.Add(Me.Label15)
        Me.grpBoxStation8.Controls.Add(Me.pumpStart8)
        Me.grpBoxStation8.Controls.Add(Me.masterValve8)
        Me.grpBoxStation8.Location = New System.Drawing.Point(215, 280)
        Me.grpBoxStation8.Name = "grpBoxStation8"
        Me.grpBoxStation8.Size = New System.Drawing.Size(196, 85)
        Me.grpBoxStation8.TabIndex = 12
        Me.grpBoxStation8.TabStop = False
        Me.grpBoxStation8.Text = "Station 8"
        '
        'station8Minutes
        '
        Me.station8Minutes.Location = New System.Drawing.Point(56, 61)
        Me.station8Minutes.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.station8Minutes.Name = "station8Minutes"
        Me.station8Minutes.Size = New System.Drawing.Size(40, 20)
        Me.station8Minutes.TabIndex = 21
        '
        'station8Hours
        '
        Me.station8Hours.Location = New System.Drawing.Point(6, 61)
        Me.station8Hours.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.station8Hours.Name = "station8Hours"
        Me.station8Hours.Size = New System.Drawing.Size(40, 20)
        Me.station8Hours.TabIndex = 20
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(64, 38)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(24, 13)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "Min"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(19, 38)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(18, 13)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "Hr"
        '
        'pumpStart8
        '
        Me.pumpStart8.AutoSize = True
        Me.pumpStart8.Location = New System.Drawing.Point(105, 41)
        Me.pumpStart8.Name = "pumpStart8"
        Me.pumpStart8.Size = New System.Drawing.Size(78, 17)
        Me.pumpStart8.TabIndex = 6
        Me.pumpStart8.Text = "Pump Start"
        Me.pumpStart8.UseVisualStyleBackColor = True
        '
        'masterValve8
        '
        Me.masterValve8.AutoSize = True
        Me.masterValve8.Location = New System.Drawing.Point(105, 64)
        Me.masterValve8.Name = "masterValve8"
        Me.masterValve8.Size = New System.Drawing.Size(88, 17)
        Me.masterValve8.TabIndex = 5
        Me.masterValve8.Text = "Master Valve"
        Me.masterValve8.UseVisualStyleBackColor = True
        '
        'grpBoxStation4
        '
        Me.grpBoxStation4.Controls.Add(Me.station4Minutes)
        Me.grpBoxStation4.Controls.Add(Me.station4Hours)
        Me.grpBoxStation4.Controls.Add(Me.Label12)
        Me.grpBoxStation4.Controls.Add(Me.Label13)
        Me.grpBoxStation4.Controls.Add(Me.pumpStart4)
        Me.grpBoxStation4.Controls.Add(Me.masterValve4)
        Me.grpBoxStation4.Location = New System.Drawing.Point(6, 280)
        Me.grpBoxStation4.Name = "grpBoxStation4"
        Me.grpBoxStation4.Size = New System.Drawing.Size(196, 85)
        Me.grpBoxStation4.TabIndex = 3
        Me.grpBoxStation4.TabStop = False
        Me.grpBoxStation4.Text = "Station 4"
        '
        'station4Minutes
        '
        Me.station4Minutes.Location = New System.Drawing.Point(56, 61)
        Me.station4Minutes.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.station4Minutes.Name = "station4Minutes"
        Me.station4Minutes.Size = New System.Drawing.Size(40, 20)
        Me.station4Minutes.TabIndex = 21
        '
        'station4Hours
        '
        Me.station4Hours.Location = New System.Drawing.Point(6, 61)
        Me.station4Hours.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.station4Hours.Name = "station4Hours"
        Me.station4Hours.Size = New System.Drawing.Size(40, 20)
        Me.station4Hours.TabIndex = 20
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(64, 38)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 13)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Min"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(19, 38)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(18, 13)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "Hr"
        '
        'pumpStart4
        '
        Me.pumpStart4.AutoSize = True
        Me.pumpStart4.Location = New System.Drawing.Point(105, 41)
        Me.pumpStart4.Name = "pumpStart4"
        Me.pumpStart4.Size = New System.Drawing.Size(78, 17)
        Me.pumpStart4.TabIndex = 6
        Me.pumpStart4.Text = "Pump Start"
        Me.pumpStart4.UseVisualStyleBackColor = True
        '
        'masterValve4
        '
        Me.masterValve4.AutoSize = True
        Me.masterValve4.Location = New System.Drawing.Point(105, 64)
        Me.masterValve4.Name = "masterValve4"
        Me.masterValve4.Size = New System.Drawing.Size(88, 17)
        Me.masterValve4.TabIndex = 5
        Me.masterValve4.Text = "Master Valve"
        Me.masterValve4.UseVisualStyleBackColor = True
        '
        'grpBoxStation7
        '
        Me.grpBoxStation7.Controls.Add(Me.station7Minutes)
        Me.grpBoxStation7.Controls.Add(Me.station7Hours)
        Me.grpBoxStation7.Controls.Add(Me.Label16)
        Me.grpBoxStation7.Controls.Add(Me.Label17)
        Me.grpBoxStation7.Controls.Add(Me.pumpStart7)
        Me.grpBoxStation7.Controls.Add(Me.masterValve7)
        Me.grpBoxStation7.Location = New System.Drawing.Point(215, 193)
        Me.grpBoxStation7.Name = "grpBoxStation7"
        Me.grpBoxStation7.Size = New System.Drawing.Size(196, 85)
        Me.grpBoxStation7.TabIndex = 11
        Me.grpBoxStation7.TabStop = False
        Me.grpBoxStation7.Text = "Station 7"
        '
        'station7Minutes
        '
        Me.station7Minutes.Location = New System.Drawing.Point(56, 61)
        Me.station7Minutes.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.station7Minutes.Name = "station7Minutes"
        Me.station7Minutes.Size = New System.Drawing.Size(40, 20)
        Me.station7Minutes.TabIndex = 21
        '
        'station7Hours
        '
        Me.station7Hours.Location = New System.Drawing.Point(6, 61)
        Me.station7Hours.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.station7Hours.Name = "station7Hours"
        Me.station7Hours.Size = New System.Drawing.Size(40, 20)
        Me.station7Hours.TabIndex = 20
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(64, 38)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(24, 13)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "Min"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(19, 38)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(18, 13)
        Me.Label17.TabIndex = 7
        Me.Label17.Text = "Hr"
        '
        'pumpStart7
        '
        Me.pumpStart7.AutoSize = True
        Me.pumpStart7.Location = New System.Drawing.Point(105, 41)
        Me.pumpStart7.Name = "pumpStart7"
        Me.pumpStart7.Size = New System.Drawing.Size(78, 17)
        Me.pumpStart7.TabIndex = 6
        Me.pumpStart7.Text = "Pump Start"
        Me.pumpStart7.UseVisualStyleBackColor = True
        '
        'masterValve7
        '
        Me.masterValve7.AutoSize = True
        Me.masterValve7.Location = New System.Drawing.Point(105, 64)
        Me.masterValve7.Name = "masterValve7"
        Me.masterValve7.Size = New System.Drawing.Size(88, 17)
        Me.masterValve7.TabIndex = 5
        Me.masterValve7.Text = "Master Valve"
        Me.masterValve7.UseVisualStyleBackColor = True
        '
        'grpBoxStation3
        '
        Me.grpBoxStation3.Controls.Add(Me.station3Minutes)
        Me.grpBoxStation3.Controls.Add(Me.station3Hours)
        Me.grpBoxStation3.Controls.Add(Me.Label10)
        Me.grpBoxStation3.Controls.Add(Me.Label11)
        Me.grpBoxStation3.Controls.Add(Me.pumpStart3)
        Me.grpBoxStation3.Controls.Add(Me.masterValve3)
        Me.grpBoxStation3.Location = New System.Drawing.Point(6, 193)
        Me.grpBoxStation3.Name = "grpBoxStation3"
        Me.grpBoxStation3.Size = New System.Drawing.Size(196, 85)
        Me.grpBoxStation3.TabIndex = 2
        Me.grpBoxStation3.TabStop = False
        Me.grpBoxStation3.Text = "Station 3"
        '
        'station3Minutes
        '
        Me.station3Minutes.Location = New System.Drawing.Point(56, 61)
        Me.station3Minutes.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.station3Minutes.Name = "station3Minutes"
        Me.station3Minutes.Size = New System.Drawing.Size(40, 20)
        Me.station3Minutes.TabIndex = 21
        '
        'station3Hours
        '
        Me.station3Hours.Location = New System.Drawing.Point(6, 61)
        Me.station3Hours.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.station3Hours.Name = "station3Hours"
        Me.station3Hours.Size = New System.Drawing.Size(40, 20)
        Me.station3Hours.TabIndex = 20
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(64, 38)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 13)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Min"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(19, 38)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(18, 13)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "Hr"
        '
        'pumpStart3
        '
        Me.pumpStart3.AutoSize = True
        Me.pumpStart3.Location = New System.Drawing.Point(105, 41)
        Me.pumpStart3.Name = "pumpStart3"
        Me.pumpStart3.Size = New System.Drawing.Size(78, 17)
        Me.pumpStart3.TabIndex = 6
        Me.pumpStart3.Text = "Pump Start"
        Me.pumpStart3.UseVisualStyleBackColor = True
        '
        'masterValve3
        '
        Me.masterValve3.AutoSize = True
        Me.masterValve3.Location = New System.Drawing.Point(105, 64)
        Me.masterValve3.Name = "masterValve3"
        Me.masterValve3.Size = New System.Drawing.Size(88, 17)
        Me.masterValve3.TabIndex = 5
        Me.masterValve3.Text = "Master Valve"
        Me.masterValve3.UseVisualStyleBackColor = True
        '
        'grpBoxDelay
        '
        Me.grpBoxDelay.Controls.Add(Me.delaySeconds)
        Me.grpBoxDelay.Controls.Add(Me.delayMinutes)
        Me.grpBoxDelay.Controls.Add(Me.Label22)
        Me.grpBoxDelay.Controls.Add(Me.Label23)
        Me.grpBoxDelay.Location = New System.Drawing.Point(102, 367)
        Me.grpBoxDelay.Name = "grpBoxDelay"
        Me.grpBoxDelay.Size = New System.Drawing.Size(223, 62)
        Me.grpBoxDelay.TabIndex = 4
        Me.grpBoxDelay.TabStop = False
        Me.grpBoxDelay.Text = "Station Delay"
        '
        'delaySeconds
        '
        Me.delaySeconds.Location = New System.Drawing.Point(97, 36)
        Me.delaySeconds.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.delaySeconds.Name = "delaySeconds"
        Me.delaySeconds.Size = New System.Drawing.Size(40, 20)
        Me.delaySeconds.TabIndex = 23
        '
        'delayMinutes
        '
        Me.delayMinutes.Location = New System.Drawing.Point(47, 36)
        Me.delayMinutes.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.delayMinutes.Name = "delayMinutes"
        Me.delayMinutes.Size = New System.Drawing.Size(40, 20)
        Me.delayMinutes.TabIndex = 22
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(101, 13)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(33, 13)
        Me.Label22.TabIndex = 12
        Me.Label22.Text = "Sec's"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(52, 13)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(31, 13)
        Me.Label23.TabIndex = 11
        Me.Label23.Text = "Min's"
        '
        'grpBoxStation6
        '
        Me.grpBoxStation6.Controls.Add(Me.station6Minutes)
        Me.grpBoxStation6.Controls.Add(Me.station6Hours)
        Me.grpBoxStation6.Controls.Add(Me.Label18)
        Me.grpBoxStation6.Controls.Add(Me.Label19)
        Me.grpBoxStation6.Controls.Add(Me.pumpStart6)
        Me.grpBoxStation6.Controls.Add(Me.masterValve6)
        Me.grpBoxStation6.Location = New System.Drawing.Point(215, 106)
        Me.grpBoxStation6.Name = "grpBoxStation6"
        Me.grpBoxStation6.Size = New System.Drawing.Size(196, 85)
        Me.grpBoxStation6.TabIndex = 10
        Me.grpBoxStation6.TabStop = False
        Me.grpBoxStation6.Text = "Station 6"
        '
        'station6Minutes
        '
        Me.station6Minutes.Location = New System.Drawing.Point(56, 61)
        Me.station6Minutes.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.station6Minutes.Name = "station6Minutes"
        Me.station6Minutes.Size = New System.Drawing.Size(40, 20)
        Me.station6Minutes.TabIndex = 21
        '
        'station6Hours
        '
        Me.station6Hours.Location = New System.Drawing.Point(6, 61)
        Me.station6Hours.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.station6Hours.Name = "station6Hours"
        Me.station6Hours.Size = New System.Drawing.Size(40, 20)
        Me.station6Hours.TabIndex = 20
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(64, 38)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(24, 13)
        Me.Label18.TabIndex = 8
        Me.Label18.Text = "Min"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(19, 38)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(18, 13)
        Me.Label19.TabIndex = 7
        Me.Label19.Text = "Hr"
        '
        'pumpStart6
        '
        Me.pumpStart6.AutoSize = True
        Me.pumpStart6.Location = New System.Drawing.Point(105, 41)
        Me.pumpStart6.Name = "pumpStart6"
        Me.pumpStart6.Size = New System.Drawing.Size(78, 17)
        Me.pumpStart6.TabIndex = 6
        Me.pumpStart6.Text = "Pump Start"
        Me.pumpStart6.UseVisualStyleBackColor = True
        '
        'masterValve6
        '
        Me.masterValve6.AutoSize = True
        Me.masterValve6.Location = New System.Drawing.Point(105, 64)
        Me.masterValve6.Name = "masterValve6"
        Me.masterValve6.Size = New System.Drawing.Size(88, 17)
        Me.masterValve6.TabIndex = 5
        Me.masterValve6.Text = "Master Valve"
        Me.masterValve6.UseVisualStyleBackColor = True
        '
        'grpBoxStation5
        '
        Me.grpBoxStation5.Controls.Add(Me.station5Minutes)
        Me.grpBoxStation5.Controls.Add(Me.station5Hours)
        Me.grpBoxStation5.Controls.Add(Me.Label20)
        Me.grpBoxStation5.Controls.Add(Me.Label21)
        Me.grpBoxStation5.Controls.Add(Me.pumpStart5)
        Me.grpBoxStation5.Controls.Add(Me.masterValve5)
        Me.grpBoxStation5.Location = New System.Drawing.Point(215, 19)
        Me.grpBoxStation5.Name = "grpBoxStation5"
        Me.grpBoxStation5.Size = New System.Drawing.Size(196, 85)
        Me.grpBoxStation5.TabIndex = 9
        Me.grpBoxStation5.TabStop = False
        Me.grpBoxStation5.Text = "Station 5"
        '
        'station5Minutes
        '
        Me.station5Minutes.Location = New System.Drawing.Point(56, 61)
        Me.station5Minutes.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.station5Minutes.Name = "station5Minutes"
        Me.station5Minutes.Size = New System.Drawing.Size(40, 20)
        Me.station5Minutes.TabIndex = 21
        '
        'station5Hours
        '
        Me.station5Hours.Location = New System.Drawing.Point(6, 61)
        Me.station5Hours.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.station5Hours.Name = "station5Hours"
        Me.station5Hours.Size = New System.Drawing.Size(40, 20)
        Me.station5Hours.TabIndex = 20
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(64, 38)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(24, 13)
        Me.Label20.TabIndex = 8
        Me.Label20.Text = "Min"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(19, 38)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(18, 13)
        Me.Label21.TabIndex = 7
        Me.Label21.Text = "Hr"
        '
        'pumpStart5
        '
        Me.pumpStart5.AutoSize = True
        Me.pumpStart5.Location = New System.Drawing.Point(105, 41)
        Me.pumpStart5.Name = "pumpStart5"
        Me.pumpStart5.Size = New System.Drawing.Size(78, 17)
        Me.pumpStart5.TabIndex = 6
        Me.pumpStart5.Text = "Pump Start"
        Me.pumpStart5.UseVisualStyleBackColor = True
        '
        'masterValve5
        '
        Me.masterValve5.AutoSize = True
        Me.masterValve5.Location = New System.Drawing.Point(105, 64)
        Me.masterValve5.Name = "masterValve5"
        Me.masterValve5.Size = New System.Drawing.Size(88, 17)
        Me.masterValve5.TabIndex = 5
        Me.masterValve5.Text = "Master Valve"
        Me.masterValve5.UseVisualStyleBackColor = True
        '
        'grpBoxStation2
        '
        Me.grpBoxStation2.Controls.Add(Me.station2Minutes)
        Me.grpBoxStation2.Controls.Add(Me.station2Hours)
        Me.grpBoxStation2.Controls.Add(Me.Label8)
        Me.grpBoxStation2.Controls.Add(Me.Label9)
        Me.grpBoxStation2.Controls.Add(Me.pumpStart2)
        Me.grpBoxStation2.Controls.Add(Me.masterValve2)
        Me.grpBoxStation2.Location = New System.Drawing.Point(6, 106)
        Me.grpBoxStation2.Name = "grpBoxStation2"
        Me.grpBoxStation2.Size = New System.Drawing.Size(196, 85)
        Me.grpBoxStation2.TabIndex = 1
        Me.grpBoxStation2.TabStop = False
        Me.grpBoxStation2.Text = "Station 2"
        '
        'station2Minutes
        '
        Me.station2Minutes.Location = New System.Drawing.Point(56, 61)
        Me.station2Minutes.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.station2Minutes.Name = "station2Minutes"
        Me.station2Minutes.Size = New System.Drawing.Size(40, 20)
        Me.station2Minutes.TabIndex = 21
        '
        'station2Hours
        '
        Me.station2Hours.Location = New System.Drawing.Point(6, 61)
        Me.station2Hours.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.station2Hours.Name = "station2Hours"
        Me.station2Hours.Size = New System.Drawing.Size(40, 20)
        Me.station2Hours.TabIndex = 20
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(64, 38)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Min"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(19, 38)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(18, 13)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Hr"
        '
        'pumpStart2
        '
        Me.pumpStart2.AutoSize = True
        Me.pumpStart2.Location = New System.Drawing.Point(105, 41)
        Me.pumpStart2.Name = "pumpStart2"
        Me.pumpStart2.Size = New System.Drawing.Size(78, 17)
        Me.pumpStart2.TabIndex = 6
        Me.pumpStart2.Text = "Pump Start"
        Me.pumpStart2.UseVisualStyleBackColor = True
        '
        'masterValve2
        '
        Me.masterValve2.AutoSize = True
        Me.masterValve2.Location = New System.Drawing.Point(105, 64)
        Me.masterValve2.Name = "masterValve2"
        Me.masterValve2.Size = New System.Drawing.Size(88, 17)
        Me.masterValve2.TabIndex = 5
        Me.masterValve2.Text = "Master Valve"
        Me.masterValve2.UseVisualStyleBackColor = True
        '
        'grpBoxStation1
        '
        Me.grpBoxStation1.Controls.Add(Me.station1Minutes)
        Me.grpBoxStation1.Controls.Add(Me.station1Hours)
        Me.grpBoxStation1.Controls.Add(Me.Label7)
        Me.grpBoxStation1.Controls.Add(Me.Label6)
        Me.grpBoxStation1.Controls.Add(Me.pumpStart1)
        Me.grpBoxStation1.Controls.Add(Me.masterValve1)
        Me.grpBoxStation1.Location = New System.Drawing.Point(6, 19)
        Me.grpBoxStation1.Name = "grpBoxStation1"
        Me.grpBoxStation1.Size = New System.Drawing.Size(196, 85)
        Me.grpBoxStation1.TabIndex = 0
        Me.grpBoxStation1.TabStop = False
        Me.grpBoxStation1.Text = "Station 1"
        '
        'station1Minutes
        '
        Me.station1Minutes.Location = New System.Drawing.Point(56, 60)
        Me.station1Minutes.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.station1Minutes.Name = "station1Minutes"
        Me.station1Minutes.Size = New System.Drawing.Size(40, 20)
        Me.station1Minutes.TabIndex = 21
        '
        'station1Hours
        '
        Me.station1Hours.Location = New System.Drawing.Point(6, 60)
        Me.station1Hours.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.station1Hours.Name = "station1Hours"
        Me.station1Hours.Size = New System.Drawing.Size(40, 20)
        Me.station1Hours.TabIndex = 20
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(64, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Min"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(19, 37)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(18, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Hr"
        '
        'pumpStart1
        '
        Me.pumpStart1.AutoSize = True
        Me.pumpStart1.Location = New System.Drawing.Point(105, 40)
        Me.pumpStart1.Name = "pumpStart1"
        Me.pumpStart1.Size = New System.Drawing.Size(78, 17)
        Me.pumpStart1.TabIndex = 6
        Me.pumpStart1.Text = "Pump Start"
        Me.pumpStart1.UseVisualStyleBackColor = True
        '
        'masterValve1
        '
        Me.masterValve1.AutoSize = True
        Me.masterValve1.Location = New System.Drawing.Point(105, 63)
        Me.masterValve1.Name = "masterValve1"
        Me.masterValve1.Size = New System.Drawing.Size(88, 17)
        Me.masterValve1.TabIndex = 5
        Me.masterValve1.Text = "Master Valve"
        Me.masterValve1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnWriteTimerRtc)
        Me.Panel1.Controls.Add(Me.btnReadTimerRtc)
        Me.Panel1.Controls.Add(Me.btnProgramD)
        Me.Panel1.Controls.Add(Me.btnIndex)
        Me.Panel1.Controls.Add(Me.btnProgramC)
        Me.Panel1.Controls.Add(Me.btnStop)
        Me.Panel1.Controls.Add(Me.btnProgramB)
        Me.Panel1.Controls.Add(Me.btnStart)
        Me.Panel1.Controls.Add(Me.btnProgramA)
        Me.Panel1.Controls.Add(Me.btnUpdate)
        Me.Panel1.Controls.Add(Me.btnRead)
        Me.Panel1.Controls.Add(grpBoxStationRunTimes)
        Me.Panel1.Controls.Add(Me.grpBoxProgramType)
        Me.Panel1.Controls.Add(Me.grpBoxStartTimes)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(795, 560)
        Me.Panel1.TabIndex = 0
        '
        'btnWriteTimerRtc
        '
        Me.btnWriteTimerRtc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnWriteTimerRtc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWriteTimerRtc.Location = New System.Drawing.Point(689, 485)
        Me.btnWriteTimerRtc.Name = "btnWriteTimerRtc"
        Me.btnWriteTimerRtc.Size = New System.Drawing.Size(90, 43)
        Me.btnWriteTimerRtc.TabIndex = 81
        Me.btnWriteTimerRtc.Text = "Update" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Clock"
        Me.btnWriteTimerRtc.UseVisualStyleBackColor = False
        '
        'btnReadTimerRtc
        '
        Me.btnReadTimerRtc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnReadTimerRtc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReadTimerRtc.Location = New System.Drawing.Point(596, 485)
        Me.btnReadTimerRtc.Name = "btnReadTimerRtc"
        Me.btnReadTimerRtc.Size = New System.Drawing.Size(90, 43)
        Me.btnReadTimerRtc.TabIndex = 80
        Me.btnReadTimerRtc.Text = "Read" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Clock"
        Me.btnReadTimerRtc.UseVisualStyleBackColor = False
        '
        'btnProgramD
        '
        Me.btnProgramD.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnProgramD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProgramD.Location = New System.Drawing.Point(25, 392)
        Me.btnProgramD.Name = "btnProgramD"
        Me.btnProgramD.Size = New System.Drawing.Size(90, 43)
        Me.btnProgramD.TabIndex = 4
        Me.btnProgramD.Text = "User Manual" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Program D"
        Me.btnProgramD.UseVisualStyleBackColor = False
        '
        'btnIndex
        '
        Me.btnIndex.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnIndex.Enabled = False
        Me.btnIndex.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIndex.Location = New System.Drawing.Point(414, 485)
        Me.btnIndex.Name = "btnIndex"
        Me.btnIndex.Size = New System.Drawing.Size(90, 43)
        Me.btnIndex.TabIndex = 29
        Me.btnIndex.Text = "Index"
        Me.btnIndex.UseVisualStyleBackColor = False
        '
        'btnProgramC
        '
        Me.btnProgramC.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnProgramC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProgramC.Location = New System.Drawing.Point(25, 301)
        Me.btnProgramC.Name = "btnProgramC"
        Me.btnProgramC.Size = New System.Drawing.Size(90, 43)
        Me.btnProgramC.TabIndex = 3
        Me.btnProgramC.Text = "ET" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Program C"
        Me.btnProgramC.UseVisualStyleBackColor = False
        '
        'btnStop
        '
        Me.btnStop.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnStop.Enabled = False
        Me.btnStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStop.Location = New System.Drawing.Point(505, 485)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(90, 43)
        Me.btnStop.TabIndex = 30
        Me.btnStop.Text = "Stop"
        Me.btnStop.UseVisualStyleBackColor = False
        '
        'btnProgramB
        '
        Me.btnProgramB.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnProgramB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProgramB.Location = New System.Drawing.Point(25, 210)
        Me.btnProgramB.Name = "btnProgramB"
        Me.btnProgramB.Size = New System.Drawing.Size(90, 43)
        Me.btnProgramB.TabIndex = 2
        Me.btnProgramB.Text = "ET" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Program B"
        Me.btnProgramB.UseVisualStyleBackColor = False
        '
        'btnStart
        '
        Me.btnStart.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnStart.Enabled = False
        Me.btnStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStart.Location = New System.Drawing.Point(322, 485)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(90, 43)
        Me.btnStart.TabIndex = 28
        Me.btnStart.Text = "Start"
        Me.btnStart.UseVisualStyleBackColor = False
        '
        'btnProgramA
        '
        Me.btnProgramA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnProgramA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProgramA.Location = New System.Drawing.Point(25, 119)
        Me.btnProgramA.Name = "btnProgramA"
        Me.btnProgramA.Size = New System.Drawing.Size(90, 43)
        Me.btnProgramA.TabIndex = 1
        Me.btnProgramA.Text = "ET " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Program A"
        Me.btnProgramA.UseVisualStyleBackColor = False
        '
        'btnUpdate
        '
        Me.btnUpdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnUpdate.Enabled = False
        Me.btnUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.Location = New System.Drawing.Point(231, 485)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(90, 43)
        Me.btnUpdate.TabIndex = 27
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.UseVisualStyleBackColor = False
        '
        'btnRead
        '
        Me.btnRead.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnRead.Enabled = False
        Me.btnRead.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRead.Location = New System.Drawing.Point(140, 485)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(90, 43)
        Me.btnRead.TabIndex = 26
        Me.btnRead.Text = "Read"
        Me.btnRead.UseVisualStyleBackColor = False
        '
        'grpBoxProgramType
        '
        Me.grpBoxProgramType.Controls.Add(Me.StartIn)
        Me.grpBoxProgramType.Controls.Add(Me.WaterEvery)
        Me.grpBoxProgramType.Controls.Add(Me.chkBoxSat)
        Me.grpBoxProgramType.Controls.Add(Me.chkBoxFri)
        Me.grpBoxProgramType.Controls.Add(Me.chkBoxThu)
        Me.grpBoxProgramType.Controls.Add(Me.chkBoxWed)
        Me.grpBoxProgramType.Controls.Add(Me.chkBoxTue)
        Me.grpBoxProgramType.Controls.Add(Me.chkBoxMon)
        Me.grpBoxProgramType.Controls.Add(Me.chkBoxSun)
        Me.grpBoxProgramType.Controls.Add(Me.Label4)
        Me.grpBoxProgramType.Controls.Add(Me.Label5)
        Me.grpBoxProgramType.Controls.Add(Me.lblDays1)
        Me.grpBoxProgramType.Controls.Add(Me.lblWaterEvery)
        Me.grpBoxProgramType.Controls.Add(Me.rdoWeekly)
        Me.grpBoxProgramType.Controls.Add(Me.rdoInterval)
        Me.grpBoxProgramType.Controls.Add(Me.rdoOdd)
        Me.grpBoxProgramType.Controls.Add(Me.rdoEven)
        Me.grpBoxProgramType.Location = New System.Drawing.Point(140, 212)
        Me.grpBoxProgramType.Name = "grpBoxProgramType"
        Me.grpBoxProgramType.Size = New System.Drawing.Size(202, 255)
        Me.grpBoxProgramType.TabIndex = 24
        Me.grpBoxProgramType.TabStop = False
        Me.grpBoxProgramType.Text = "Program Type"
        '
        'StartIn
        '
        Me.StartIn.Location = New System.Drawing.Point(85, 116)
        Me.StartIn.Maximum = New Decimal(New Integer() {98, 0, 0, 0})
        Me.StartIn.Name = "StartIn"
        Me.StartIn.Size = New System.Drawing.Size(33, 20)
        Me.StartIn.TabIndex = 20
        '
        'WaterEvery
        '
        Me.WaterEvery.Location = New System.Drawing.Point(85, 90)
        Me.WaterEvery.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.WaterEvery.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.WaterEvery.Name = "WaterEvery"
        Me.WaterEvery.Size = New System.Drawing.Size(33, 20)
        Me.WaterEvery.TabIndex = 19
        Me.WaterEvery.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkBoxSat
        '
        Me.chkBoxSat.AutoSize = True
        Me.chkBoxSat.Location = New System.Drawing.Point(102, 192)
        Me.chkBoxSat.Name = "chkBoxSat"
        Me.chkBoxSat.Size = New System.Drawing.Size(42, 17)
        Me.chkBoxSat.TabIndex = 16
        Me.chkBoxSat.Text = "Sat"
        Me.chkBoxSat.UseVisualStyleBackColor = True
        '
        'chkBoxFri
        '
        Me.chkBoxFri.AutoSize = True
        Me.chkBoxFri.Location = New System.Drawing.Point(55, 192)
        Me.chkBoxFri.Name = "chkBoxFri"
        Me.chkBoxFri.Size = New System.Drawing.Size(37, 17)
        Me.chkBoxFri.TabIndex = 15
        Me.chkBoxFri.Text = "Fri"
        Me.chkBoxFri.UseVisualStyleBackColor = True
        '
        'chkBoxThu
        '
        Me.chkBoxThu.AutoSize = True
        Me.chkBoxThu.Location = New System.Drawing.Point(10, 192)
        Me.chkBoxThu.Name = "chkBoxThu"
        Me.chkBoxThu.Size = New System.Drawing.Size(45, 17)
        Me.chkBoxThu.TabIndex = 14
        Me.chkBoxThu.Text = "Thu"
        Me.chkBoxThu.UseVisualStyleBackColor = True
        '
        'chkBoxWed
        '
        Me.chkBoxWed.AutoSize = True
        Me.chkBoxWed.Location = New System.Drawing.Point(147, 169)
        Me.chkBoxWed.Name = "chkBoxWed"
        Me.chkBoxWed.Size = New System.Drawing.Size(49, 17)
        Me.chkBoxWed.TabIndex = 13
        Me.chkBoxWed.Text = "Wed"
        Me.chkBoxWed.UseVisualStyleBackColor = True
        '
        'chkBoxTue
        '
        Me.chkBoxTue.AutoSize = True
        Me.chkBoxTue.Location = New System.Drawing.Point(102, 169)
        Me.chkBoxTue.Name = "chkBoxTue"
        Me.chkBoxTue.Size = New System.Drawing.Size(45, 17)
        Me.chkBoxTue.TabIndex = 12
        Me.chkBoxTue.Text = "Tue"
        Me.chkBoxTue.UseVisualStyleBackColor = True
        '
        'chkBoxMon
        '
        Me.chkBoxMon.AutoSize = True
        Me.chkBoxMon.Location = New System.Drawing.Point(55, 169)
        Me.chkBoxMon.Name = "chkBoxMon"
        Me.chkBoxMon.Size = New System.Drawing.Size(47, 17)
        Me.chkBoxMon.TabIndex = 11
        Me.chkBoxMon.Text = "Mon"
        Me.chkBoxMon.UseVisualStyleBackColor = True
        '
        'chkBoxSun
        '
        Me.chkBoxSun.AutoSize = True
        Me.chkBoxSun.Location = New System.Drawing.Point(10, 169)
        Me.chkBoxSun.Name = "chkBoxSun"
        Me.chkBoxSun.Size = New System.Drawing.Size(45, 17)
        Me.chkBoxSun.TabIndex = 10
        Me.chkBoxSun.Text = "Sun"
        Me.chkBoxSun.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(130, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "day(s)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(35, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Start In"
        '
        'lblDays1
        '
        Me.lblDays1.AutoSize = True
        Me.lblDays1.Location = New System.Drawing.Point(130, 94)
        Me.lblDays1.Name = "lblDays1"
        Me.lblDays1.Size = New System.Drawing.Size(35, 13)
        Me.lblDays1.TabIndex = 6
        Me.lblDays1.Text = "day(s)"
        '
        'lblWaterEvery
        '
        Me.lblWaterEvery.AutoSize = True
        Me.lblWaterEvery.Location = New System.Drawing.Point(10, 94)
        Me.lblWaterEvery.Name = "lblWaterEvery"
        Me.lblWaterEvery.Size = New System.Drawing.Size(66, 13)
        Me.lblWaterEvery.TabIndex = 4
        Me.lblWaterEvery.Text = "Water Every"
        '
        'rdoWeekly
        '
        Me.rdoWeekly.AutoSize = True
        Me.rdoWeekly.Location = New System.Drawing.Point(8, 146)
        Me.rdoWeekly.Name = "rdoWeekly"
        Me.rdoWeekly.Size = New System.Drawing.Size(109, 17)
        Me.rdoWeekly.TabIndex = 3
        Me.rdoWeekly.TabStop = True
        Me.rdoWeekly.Text = "Weekly Schedule"
        Me.rdoWeekly.UseVisualStyleBackColor = True
        '
        'rdoInterval
        '
        Me.rdoInterval.AutoSize = True
        Me.rdoInterval.Location = New System.Drawing.Point(13, 71)
        Me.rdoInterval.Name = "rdoInterval"
        Me.rdoInterval.Size = New System.Drawing.Size(106, 17)
        Me.rdoInterval.TabIndex = 2
        Me.rdoInterval.TabStop = True
        Me.rdoInterval.Text = "Interval Watering"
        Me.rdoInterval.UseVisualStyleBackColor = True
        '
        'rdoOdd
        '
        Me.rdoOdd.AutoSize = True
        Me.rdoOdd.Location = New System.Drawing.Point(13, 48)
        Me.rdoOdd.Name = "rdoOdd"
        Me.rdoOdd.Size = New System.Drawing.Size(96, 17)
        Me.rdoOdd.TabIndex = 1
        Me.rdoOdd.TabStop = True
        Me.rdoOdd.Text = "Odd Days Only"
        Me.rdoOdd.UseVisualStyleBackColor = True
        '
        'rdoEven
        '
        Me.rdoEven.AutoSize = True
        Me.rdoEven.Location = New System.Drawing.Point(13, 25)
        Me.rdoEven.Name = "rdoEven"
        Me.rdoEven.Size = New System.Drawing.Size(101, 17)
        Me.rdoEven.TabIndex = 0
        Me.rdoEven.TabStop = True
        Me.rdoEven.Text = "Even Days Only"
        Me.rdoEven.UseVisualStyleBackColor = True
        '
        'grpBoxStartTimes
        '
        Me.grpBoxStartTimes.Controls.Add(Me.startTimeMinutes4)
        Me.grpBoxStartTimes.Controls.Add(Me.startTimeHours4)
        Me.grpBoxStartTimes.Controls.Add(Me.startTimeMinutes3)
        Me.grpBoxStartTimes.Controls.Add(Me.startTimeHours3)
        Me.grpBoxStartTimes.Controls.Add(Me.startTimeMinutes2)
        Me.grpBoxStartTimes.Controls.Add(Me.startTimeHours2)
        Me.grpBoxStartTimes.Controls.Add(Me.startTimeMinutes1)
        Me.grpBoxStartTimes.Controls.Add(Me.startTimeHours1)
        Me.grpBoxStartTimes.Controls.Add(Me.Label24)
        Me.grpBoxStartTimes.Controls.Add(Me.Label25)
        Me.grpBoxStartTimes.Controls.Add(Me.startTimeActive4)
        Me.grpBoxStartTimes.Controls.Add(Me.Label3)
        Me.grpBoxStartTimes.Controls.Add(Me.startTimeActive3)
        Me.grpBoxStartTimes.Controls.Add(Me.Label26)
        Me.grpBoxStartTimes.Controls.Add(Me.startTimeActive2)
        Me.grpBoxStartTimes.Controls.Add(Me.Label27)
        Me.grpBoxStartTimes.Controls.Add(Me.startTimeActive1)
        Me.grpBoxStartTimes.Controls.Add(Me.lbl1)
        Me.grpBoxStartTimes.Location = New System.Drawing.Point(140, 28)
        Me.grpBoxStartTimes.Name = "grpBoxStartTimes"
        Me.grpBoxStartTimes.Size = New System.Drawing.Size(202, 165)
        Me.grpBoxStartTimes.TabIndex = 23
        Me.grpBoxStartTimes.TabStop = False
        Me.grpBoxStartTimes.Text = "Start Times"
        '
        'startTimeMinutes4
        '
        Me.startTimeMinutes4.Location = New System.Drawing.Point(83, 113)
        Me.startTimeMinutes4.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.startTimeMinutes4.Name = "startTimeMinutes4"
        Me.startTimeMinutes4.Size = New System.Drawing.Size(40, 20)
        Me.startTimeMinutes4.TabIndex = 25
        '
        'startTimeHours4
        '
        Me.startTimeHours4.Location = New System.Drawing.Point(33, 113)
        Me.startTimeHours4.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.startTimeHours4.Name = "startTimeHours4"
        Me.startTimeHours4.Size = New System.Drawing.Size(40, 20)
        Me.startTimeHours4.TabIndex = 24
        '
        'startTimeMinutes3
        '
        Me.startTimeMinutes3.Location = New System.Drawing.Point(83, 87)
        Me.startTimeMinutes3.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.startTimeMinutes3.Name = "startTimeMinutes3"
        Me.startTimeMinutes3.Size = New System.Drawing.Size(40, 20)
        Me.startTimeMinutes3.TabIndex = 23
        '
        'startTimeHours3
        '
        Me.startTimeHours3.Location = New System.Drawing.Point(33, 87)
        Me.startTimeHours3.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.startTimeHours3.Name = "startTimeHours3"
        Me.startTimeHours3.Size = New System.Drawing.Size(40, 20)
        Me.startTimeHours3.TabIndex = 22
        '
        'startTimeMinutes2
        '
        Me.startTimeMinutes2.Location = New System.Drawing.Point(83, 61)
        Me.startTimeMinutes2.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.startTimeMinutes2.Name = "startTimeMinutes2"
        Me.startTimeMinutes2.Size = New System.Drawing.Size(40, 20)
        Me.startTimeMinutes2.TabIndex = 21
        '
        'startTimeHours2
        '
        Me.startTimeHours2.Location = New System.Drawing.Point(33, 61)
        Me.startTimeHours2.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.startTimeHours2.Name = "startTimeHours2"
        Me.startTimeHours2.Size = New System.Drawing.Size(40, 20)
        Me.startTimeHours2.TabIndex = 20
        '
        'startTimeMinutes1
        '
        Me.startTimeMinutes1.Location = New System.Drawing.Point(83, 35)
        Me.startTimeMinutes1.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.startTimeMinutes1.Name = "startTimeMinutes1"
        Me.startTimeMinutes1.Size = New System.Drawing.Size(40, 20)
        Me.startTimeMinutes1.TabIndex = 19
        '
        'startTimeHours1
        '
        Me.startTimeHours1.Location = New System.Drawing.Point(33, 35)
        Me.startTimeHours1.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.startTimeHours1.Name = "startTimeHours1"
        Me.startTimeHours1.Size = New System.Drawing.Size(40, 20)
        Me.startTimeHours1.TabIndex = 18
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(82, 16)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(24, 13)
        Me.Label24.TabIndex = 17
        Me.Label24.Text = "Min"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(37, 16)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(18, 13)
        Me.Label25.TabIndex = 16
        Me.Label25.Text = "Hr"
        '
        'startTimeActive4
        '
        Me.startTimeActive4.AutoSize = True
        Me.startTimeActive4.Location = New System.Drawing.Point(133, 115)
        Me.startTimeActive4.Name = "startTimeActive4"
        Me.startTimeActive4.Size = New System.Drawing.Size(56, 17)
        Me.startTimeActive4.TabIndex = 15
        Me.startTimeActive4.Text = "Active"
        Me.startTimeActive4.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 117)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(13, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "4"
        '
        'startTimeActive3
        '
        Me.startTimeActive3.AutoSize = True
        Me.startTimeActive3.Location = New System.Drawing.Point(133, 89)
        Me.startTimeActive3.Name = "startTimeActive3"
        Me.startTimeActive3.Size = New System.Drawing.Size(56, 17)
        Me.startTimeActive3.TabIndex = 11
        Me.startTimeActive3.Text = "Active"
        Me.startTimeActive3.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(10, 91)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(13, 13)
        Me.Label26.TabIndex = 8
        Me.Label26.Text = "3"
        '
        'startTimeActive2
        '
        Me.startTimeActive2.AutoSize = True
        Me.startTimeActive2.Location = New System.Drawing.Point(133, 63)
        Me.startTimeActive2.Name = "startTimeActive2"
        Me.startTimeActive2.Size = New System.Drawing.Size(56, 17)
        Me.startTimeActive2.TabIndex = 7
        Me.startTimeActive2.Text = "Active"
        Me.startTimeActive2.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(10, 65)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(13, 13)
        Me.Label27.TabIndex = 4
        Me.Label27.Text = "2"
        '
        'startTimeActive1
        '
        Me.startTimeActive1.AutoSize = True
        Me.startTimeActive1.Location = New System.Drawing.Point(133, 37)
        Me.startTimeActive1.Name = "startTimeActive1"
        Me.startTimeActive1.Size = New System.Drawing.Size(56, 17)
        Me.startTimeActive1.TabIndex = 3
        Me.startTimeActive1.Text = "Active"
        Me.startTimeActive1.UseVisualStyleBackColor = True
        '
        'lbl1
        '
        Me.lbl1.AutoSize = True
        Me.lbl1.Location = New System.Drawing.Point(10, 39)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(13, 13)
        Me.lbl1.TabIndex = 0
        Me.lbl1.Text = "1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(280, 542)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(290, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Copyright © 2011 Sample Devices Ltd. All rights reserved. "
        '
        'frmTimerInterface
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(946, 587)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmTimerInterface"
        Me.Text = "frmTimerInterface"
        grpBoxStationRunTimes.ResumeLayout(False)
        Me.grpBoxStation8.ResumeLayout(False)
        Me.grpBoxStation8.PerformLayout()
        CType(Me.station8Minutes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.station8Hours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBoxStation4.ResumeLayout(False)
        Me.grpBoxStation4.PerformLayout()
        CType(Me.station4Minutes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.station4Hours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBoxStation7.ResumeLayout(False)
        Me.grpBoxStation7.PerformLayout()
        CType(Me.station7Minutes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.station7Hours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBoxStation3.ResumeLayout(False)
        Me.grpBoxStation3.PerformLayout()
        CType(Me.station3Minutes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.station3Hours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBoxDelay.ResumeLayout(False)
        Me.grpBoxDelay.PerformLayout()
        CType(Me.delaySeconds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.delayMinutes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBoxStation6.ResumeLayout(False)
        Me.grpBoxStation6.PerformLayout()
        CType(Me.station6Minutes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.station6Hours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBoxStation5.ResumeLayout(False)
        Me.grpBoxStation5.PerformLayout()
        CType(Me.station5Minutes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.station5Hours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBoxStation2.ResumeLayout(False)
        Me.grpBoxStation2.PerformLayout()
        CType(Me.station2Minutes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.station2Hours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBoxStation1.ResumeLayout(False)
        Me.grpBoxStation1.PerformLayout()
        CType(Me.station1Minutes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.station1Hours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grpBoxProgramType.ResumeLayout(False)
        Me.grpBoxProgramType.PerformLayout()
        CType(Me.StartIn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WaterEvery, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBoxStartTimes.ResumeLayout(False)
        Me.grpBoxStartTimes.PerformLayout()
        CType(Me.startTimeMinutes4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.startTimeHours4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.startTimeMinutes3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.startTimeHours3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.startTimeMinutes2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.startTimeHours2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.startTimeMinutes1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.startTimeHours1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSystemSetup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblUnitCode = New System.Windows.Forms.Label
        Me.txtUnitCode = New System.Windows.Forms.TextBox
        Me.lblPort = New System.Windows.Forms.Label
        Me.txtPort = New System.Windows.Forms.TextBox
        Me.grpWateringDays = New System.Windows.Forms.GroupBox
        Me.rdoEven = New System.Windows.Forms.RadioButton
        Me.rdoOdd = New System.Windows.Forms.RadioButton
        Me.chkSkip31 = New System.Windows.Forms.CheckBox
        Me.rdoInterval = New System.Windows.Forms.RadioButton
        Me.lblWaterEvery = New System.Windows.Forms.Label
        Me.numWaterEvery = New System.Windows.Forms.NumericUpDown
        Me.lblStartIn = New System.Windows.Forms.Label
        Me.numStartIn = New System.Windows.Forms.NumericUpDown
        Me.rdoWeekly = New System.Windows.Forms.RadioButton
        Me.chkSunday = New System.Windows.Forms.CheckBox
        Me.chkMonday = New System.Windows.Forms.CheckBox
        Me.chkTuesday = New System.Windows.Forms.CheckBox
        Me.chkWednesday = New System.Windows.Forms.CheckBox
        Me.chkThursday = New System.Windows.Forms.CheckBox
        Me.chkFriday = New System.Windows.Forms.CheckBox
        Me.chkSaturday = New System.Windows.Forms.CheckBox
        Me.grpStartTime = New System.Windows.Forms.GroupBox
        Me.lblStartTime = New System.Windows.Forms.Label
        Me.numStartHour = New System.Windows.Forms.NumericUpDown
        Me.numStartMinute = New System.Windows.Forms.NumericUpDown
        Me.lblDelay = New System.Windows.Forms.Label
        Me.numDelayMinutes = New System.Windows.Forms.NumericUpDown
        Me.numDelaySeconds = New System.Windows.Forms.NumericUpDown
        Me.grpRainGauge = New System.Windows.Forms.GroupBox
        Me.chkRainGauge = New System.Windows.Forms.CheckBox
        Me.lblBucket = New System.Windows.Forms.Label
        Me.Numeric_BucketCapacity = New System.Windows.Forms.NumericUpDown
        Me.lblRate = New System.Windows.Forms.Label
        Me.Numeric_EffectiveRate = New System.Windows.Forms.NumericUpDown
        Me.lblThreshold = New System.Windows.Forms.Label
        Me.Numeric_Threshold = New System.Windows.Forms.NumericUpDown
        Me.lblWeather = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.lblRunTime = New System.Windows.Forms.Label
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnWeatherAccess = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lblUnitCode)
        Me.Panel1.Controls.Add(Me.txtUnitCode)
        Me.Panel1.Controls.Add(Me.lblPort)
        Me.Panel1.Controls.Add(Me.txtPort)
        Me.Panel1.Controls.Add(Me.grpWateringDays)
        Me.Panel1.Controls.Add(Me.grpStartTime)
        Me.Panel1.Controls.Add(Me.grpRainGauge)
        Me.Panel1.Controls.Add(Me.lblWeather)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.lblRunTime)
        Me.Panel1.Controls.Add(Me.DateTimePicker1)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.btnWeatherAccess)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(862, 560)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(300, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "System Setup"
        '
        'lblUnitCode
        '
        Me.lblUnitCode.AutoSize = True
        Me.lblUnitCode.Location = New System.Drawing.Point(20, 60)
        Me.lblUnitCode.Name = "lblUnitCode"
        Me.lblUnitCode.Size = New System.Drawing.Size(110, 13)
        Me.lblUnitCode.TabIndex = 2
        Me.lblUnitCode.Text = "Timer Unit Code:"
        '
        'txtUnitCode
        '
        Me.txtUnitCode.Text = "000000"
        Me.txtUnitCode.Location = New System.Drawing.Point(140, 57)
        Me.txtUnitCode.Name = "txtUnitCode"
        Me.txtUnitCode.Size = New System.Drawing.Size(100, 20)
        Me.txtUnitCode.TabIndex = 3
        '
        'lblPort
        '
        Me.lblPort.AutoSize = True
        Me.lblPort.Location = New System.Drawing.Point(20, 90)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Size = New System.Drawing.Size(110, 13)
        Me.lblPort.TabIndex = 4
        Me.lblPort.Text = "Serial Port:"
        '
        'txtPort
        '
        Me.txtPort.Text = "COM1"
        Me.txtPort.Location = New System.Drawing.Point(140, 87)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(100, 20)
        Me.txtPort.TabIndex = 5
        '
        'grpWateringDays
        '
        Me.grpWateringDays.Controls.Add(Me.rdoEven)
        Me.grpWateringDays.Controls.Add(Me.rdoOdd)
        Me.grpWateringDays.Controls.Add(Me.chkSkip31)
        Me.grpWateringDays.Controls.Add(Me.rdoInterval)
        Me.grpWateringDays.Controls.Add(Me.lblWaterEvery)
        Me.grpWateringDays.Controls.Add(Me.numWaterEvery)
        Me.grpWateringDays.Controls.Add(Me.lblStartIn)
        Me.grpWateringDays.Controls.Add(Me.numStartIn)
        Me.grpWateringDays.Controls.Add(Me.rdoWeekly)
        Me.grpWateringDays.Controls.Add(Me.chkSunday)
        Me.grpWateringDays.Controls.Add(Me.chkMonday)
        Me.grpWateringDays.Controls.Add(Me.chkTuesday)
        Me.grpWateringDays.Controls.Add(Me.chkWednesday)
        Me.grpWateringDays.Controls.Add(Me.chkThursday)
        Me.grpWateringDays.Controls.Add(Me.chkFriday)
        Me.grpWateringDays.Controls.Add(Me.chkSaturday)
        Me.grpWateringDays.Location = New System.Drawing.Point(20, 125)
        Me.grpWateringDays.Name = "grpWateringDays"
        Me.grpWateringDays.Size = New System.Drawing.Size(400, 235)
        Me.grpWateringDays.TabIndex = 6
        Me.grpWateringDays.Text = "Watering Days"
        '
        'rdoEven
        '
        Me.rdoEven.AutoSize = True
        Me.rdoEven.Location = New System.Drawing.Point(15, 25)
        Me.rdoEven.Name = "rdoEven"
        Me.rdoEven.Size = New System.Drawing.Size(120, 17)
        Me.rdoEven.TabIndex = 7
        Me.rdoEven.Text = "Even days"
        '
        'rdoOdd
        '
        Me.rdoOdd.AutoSize = True
        Me.rdoOdd.Location = New System.Drawing.Point(15, 50)
        Me.rdoOdd.Name = "rdoOdd"
        Me.rdoOdd.Size = New System.Drawing.Size(120, 17)
        Me.rdoOdd.TabIndex = 8
        Me.rdoOdd.Text = "Odd days"
        '
        'chkSkip31
        '
        Me.chkSkip31.AutoSize = True
        Me.chkSkip31.Location = New System.Drawing.Point(150, 50)
        Me.chkSkip31.Name = "chkSkip31"
        Me.chkSkip31.Size = New System.Drawing.Size(200, 17)
        Me.chkSkip31.TabIndex = 9
        Me.chkSkip31.Text = "Skip the 31st"
        '
        'rdoInterval
        '
        Me.rdoInterval.AutoSize = True
        Me.rdoInterval.Checked = True
        Me.rdoInterval.Location = New System.Drawing.Point(15, 75)
        Me.rdoInterval.Name = "rdoInterval"
        Me.rdoInterval.Size = New System.Drawing.Size(120, 17)
        Me.rdoInterval.TabIndex = 10
        Me.rdoInterval.Text = "Interval"
        '
        'lblWaterEvery
        '
        Me.lblWaterEvery.AutoSize = True
        Me.lblWaterEvery.Location = New System.Drawing.Point(35, 102)
        Me.lblWaterEvery.Name = "lblWaterEvery"
        Me.lblWaterEvery.Size = New System.Drawing.Size(110, 13)
        Me.lblWaterEvery.TabIndex = 11
        Me.lblWaterEvery.Text = "Water every (days):"
        '
        'numWaterEvery
        '
        Me.numWaterEvery.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.numWaterEvery.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numWaterEvery.Location = New System.Drawing.Point(150, 100)
        Me.numWaterEvery.Name = "numWaterEvery"
        Me.numWaterEvery.Size = New System.Drawing.Size(50, 20)
        Me.numWaterEvery.TabIndex = 12
        '
        'lblStartIn
        '
        Me.lblStartIn.AutoSize = True
        Me.lblStartIn.Location = New System.Drawing.Point(210, 102)
        Me.lblStartIn.Name = "lblStartIn"
        Me.lblStartIn.Size = New System.Drawing.Size(90, 13)
        Me.lblStartIn.TabIndex = 13
        Me.lblStartIn.Text = "Start in (days):"
        '
        'numStartIn
        '
        Me.numStartIn.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.numStartIn.Location = New System.Drawing.Point(305, 100)
        Me.numStartIn.Name = "numStartIn"
        Me.numStartIn.Size = New System.Drawing.Size(50, 20)
        Me.numStartIn.TabIndex = 14
        '
        'rdoWeekly
        '
        Me.rdoWeekly.AutoSize = True
        Me.rdoWeekly.Location = New System.Drawing.Point(15, 130)
        Me.rdoWeekly.Name = "rdoWeekly"
        Me.rdoWeekly.Size = New System.Drawing.Size(120, 17)
        Me.rdoWeekly.TabIndex = 15
        Me.rdoWeekly.Text = "Weekly"
        '
        'chkSunday
        '
        Me.chkSunday.AutoSize = True
        Me.chkSunday.Location = New System.Drawing.Point(35, 155)
        Me.chkSunday.Name = "chkSunday"
        Me.chkSunday.Size = New System.Drawing.Size(85, 17)
        Me.chkSunday.TabIndex = 16
        Me.chkSunday.Text = "Sunday"
        '
        'chkMonday
        '
        Me.chkMonday.AutoSize = True
        Me.chkMonday.Location = New System.Drawing.Point(125, 155)
        Me.chkMonday.Name = "chkMonday"
        Me.chkMonday.Size = New System.Drawing.Size(85, 17)
        Me.chkMonday.TabIndex = 17
        Me.chkMonday.Text = "Monday"
        '
        'chkTuesday
        '
        Me.chkTuesday.AutoSize = True
        Me.chkTuesday.Location = New System.Drawing.Point(215, 155)
        Me.chkTuesday.Name = "chkTuesday"
        Me.chkTuesday.Size = New System.Drawing.Size(85, 17)
        Me.chkTuesday.TabIndex = 18
        Me.chkTuesday.Text = "Tuesday"
        '
        'chkWednesday
        '
        Me.chkWednesday.AutoSize = True
        Me.chkWednesday.Location = New System.Drawing.Point(305, 155)
        Me.chkWednesday.Name = "chkWednesday"
        Me.chkWednesday.Size = New System.Drawing.Size(85, 17)
        Me.chkWednesday.TabIndex = 19
        Me.chkWednesday.Text = "Wednesday"
        '
        'chkThursday
        '
        Me.chkThursday.AutoSize = True
        Me.chkThursday.Location = New System.Drawing.Point(35, 180)
        Me.chkThursday.Name = "chkThursday"
        Me.chkThursday.Size = New System.Drawing.Size(85, 17)
        Me.chkThursday.TabIndex = 20
        Me.chkThursday.Text = "Thursday"
        '
        'chkFriday
        '
        Me.chkFriday.AutoSize = True
        Me.chkFriday.Location = New System.Drawing.Point(125, 180)
        Me.chkFriday.Name = "chkFriday"
        Me.chkFriday.Size = New System.Drawing.Size(85, 17)
        Me.chkFriday.TabIndex = 21
        Me.chkFriday.Text = "Friday"
        '
        'chkSaturday
        '
        Me.chkSaturday.AutoSize = True
        Me.chkSaturday.Location = New System.Drawing.Point(215, 180)
        Me.chkSaturday.Name = "chkSaturday"
        Me.chkSaturday.Size = New System.Drawing.Size(85, 17)
        Me.chkSaturday.TabIndex = 22
        Me.chkSaturday.Text = "Saturday"
        '
        'grpStartTime
        '
        Me.grpStartTime.Controls.Add(Me.lblStartTime)
        Me.grpStartTime.Controls.Add(Me.numStartHour)
        Me.grpStartTime.Controls.Add(Me.numStartMinute)
        Me.grpStartTime.Controls.Add(Me.lblDelay)
        Me.grpStartTime.Controls.Add(Me.numDelayMinutes)
        Me.grpStartTime.Controls.Add(Me.numDelaySeconds)
        Me.grpStartTime.Location = New System.Drawing.Point(440, 125)
        Me.grpStartTime.Name = "grpStartTime"
        Me.grpStartTime.Size = New System.Drawing.Size(340, 110)
        Me.grpStartTime.TabIndex = 23
        Me.grpStartTime.Text = "Watering Start"
        '
        'lblStartTime
        '
        Me.lblStartTime.AutoSize = True
        Me.lblStartTime.Location = New System.Drawing.Point(15, 30)
        Me.lblStartTime.Name = "lblStartTime"
        Me.lblStartTime.Size = New System.Drawing.Size(150, 13)
        Me.lblStartTime.TabIndex = 24
        Me.lblStartTime.Text = "Start time (hour, minute):"
        '
        'numStartHour
        '
        Me.numStartHour.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.numStartHour.Value = New Decimal(New Integer() {4, 0, 0, 0})
        Me.numStartHour.Location = New System.Drawing.Point(200, 28)
        Me.numStartHour.Name = "numStartHour"
        Me.numStartHour.Size = New System.Drawing.Size(50, 20)
        Me.numStartHour.TabIndex = 25
        '
        'numStartMinute
        '
        Me.numStartMinute.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.numStartMinute.Location = New System.Drawing.Point(260, 28)
        Me.numStartMinute.Name = "numStartMinute"
        Me.numStartMinute.Size = New System.Drawing.Size(50, 20)
        Me.numStartMinute.TabIndex = 26
        '
        'lblDelay
        '
        Me.lblDelay.AutoSize = True
        Me.lblDelay.Location = New System.Drawing.Point(15, 65)
        Me.lblDelay.Name = "lblDelay"
        Me.lblDelay.Size = New System.Drawing.Size(180, 13)
        Me.lblDelay.TabIndex = 27
        Me.lblDelay.Text = "Delay between stations (min, sec):"
        '
        'numDelayMinutes
        '
        Me.numDelayMinutes.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.numDelayMinutes.Location = New System.Drawing.Point(200, 63)
        Me.numDelayMinutes.Name = "numDelayMinutes"
        Me.numDelayMinutes.Size = New System.Drawing.Size(50, 20)
        Me.numDelayMinutes.TabIndex = 28
        '
        'numDelaySeconds
        '
        Me.numDelaySeconds.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.numDelaySeconds.Location = New System.Drawing.Point(260, 63)
        Me.numDelaySeconds.Name = "numDelaySeconds"
        Me.numDelaySeconds.Size = New System.Drawing.Size(50, 20)
        Me.numDelaySeconds.TabIndex = 29
        '
        'grpRainGauge
        '
        Me.grpRainGauge.Controls.Add(Me.chkRainGauge)
        Me.grpRainGauge.Controls.Add(Me.lblBucket)
        Me.grpRainGauge.Controls.Add(Me.Numeric_BucketCapacity)
        Me.grpRainGauge.Controls.Add(Me.lblRate)
        Me.grpRainGauge.Controls.Add(Me.Numeric_EffectiveRate)
        Me.grpRainGauge.Controls.Add(Me.lblThreshold)
        Me.grpRainGauge.Controls.Add(Me.Numeric_Threshold)
        Me.grpRainGauge.Location = New System.Drawing.Point(440, 245)
        Me.grpRainGauge.Name = "grpRainGauge"
        Me.grpRainGauge.Size = New System.Drawing.Size(340, 140)
        Me.grpRainGauge.TabIndex = 30
        Me.grpRainGauge.Text = "Rain Gauge"
        '
        'chkRainGauge
        '
        Me.chkRainGauge.AutoSize = True
        Me.chkRainGauge.Location = New System.Drawing.Point(15, 25)
        Me.chkRainGauge.Name = "chkRainGauge"
        Me.chkRainGauge.Size = New System.Drawing.Size(250, 17)
        Me.chkRainGauge.TabIndex = 31
        Me.chkRainGauge.Text = "Tipping bucket rain gauge installed"
        '
        'lblBucket
        '
        Me.lblBucket.AutoSize = True
        Me.lblBucket.Location = New System.Drawing.Point(15, 55)
        Me.lblBucket.Name = "lblBucket"
        Me.lblBucket.Size = New System.Drawing.Size(180, 13)
        Me.lblBucket.TabIndex = 32
        Me.lblBucket.Text = "Bucket capacity (inches a tip):"
        '
        'Numeric_BucketCapacity
        '
        Me.Numeric_BucketCapacity.DecimalPlaces = 2
        Me.Numeric_BucketCapacity.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Numeric_BucketCapacity.Value = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Numeric_BucketCapacity.Location = New System.Drawing.Point(250, 53)
        Me.Numeric_BucketCapacity.Name = "Numeric_BucketCapacity"
        Me.Numeric_BucketCapacity.Size = New System.Drawing.Size(70, 20)
        Me.Numeric_BucketCapacity.TabIndex = 33
        '
        'lblRate
        '
        Me.lblRate.AutoSize = True
        Me.lblRate.Location = New System.Drawing.Point(15, 82)
        Me.lblRate.Name = "lblRate"
        Me.lblRate.Size = New System.Drawing.Size(180, 13)
        Me.lblRate.TabIndex = 34
        Me.lblRate.Text = "Effective rate (%):"
        '
        'Numeric_EffectiveRate
        '
        Me.Numeric_EffectiveRate.Value = New Decimal(New Integer() {80, 0, 0, 0})
        Me.Numeric_EffectiveRate.Location = New System.Drawing.Point(250, 80)
        Me.Numeric_EffectiveRate.Name = "Numeric_EffectiveRate"
        Me.Numeric_EffectiveRate.Size = New System.Drawing.Size(70, 20)
        Me.Numeric_EffectiveRate.TabIndex = 35
        '
        'lblThreshold
        '
        Me.lblThreshold.AutoSize = True
        Me.lblThreshold.Location = New System.Drawing.Point(15, 109)
        Me.lblThreshold.Name = "lblThreshold"
        Me.lblThreshold.Size = New System.Drawing.Size(180, 13)
        Me.lblThreshold.TabIndex = 36
        Me.lblThreshold.Text = "Threshold (inches):"
        '
        'Numeric_Threshold
        '
        Me.Numeric_Threshold.DecimalPlaces = 2
        Me.Numeric_Threshold.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Numeric_Threshold.Value = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.Numeric_Threshold.Location = New System.Drawing.Point(250, 107)
        Me.Numeric_Threshold.Name = "Numeric_Threshold"
        Me.Numeric_Threshold.Size = New System.Drawing.Size(70, 20)
        Me.Numeric_Threshold.TabIndex = 37
        '
        'lblWeather
        '
        Me.lblWeather.AutoSize = True
        Me.lblWeather.Location = New System.Drawing.Point(20, 380)
        Me.lblWeather.Name = "lblWeather"
        Me.lblWeather.Size = New System.Drawing.Size(110, 13)
        Me.lblWeather.TabIndex = 38
        Me.lblWeather.Text = "Weather program:"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(140, 377)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(280, 20)
        Me.TextBox1.TabIndex = 39
        '
        'lblRunTime
        '
        Me.lblRunTime.AutoSize = True
        Me.lblRunTime.Location = New System.Drawing.Point(20, 410)
        Me.lblRunTime.Name = "lblRunTime"
        Me.lblRunTime.Size = New System.Drawing.Size(110, 13)
        Me.lblRunTime.TabIndex = 40
        Me.lblRunTime.Text = "Daily run time:"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.CustomFormat = "HH:mm"
        Me.DateTimePicker1.ShowUpDown = True
        Me.DateTimePicker1.Value = New Date(2000, 1, 1, 5, 0, 0, 0)
        Me.DateTimePicker1.Location = New System.Drawing.Point(140, 407)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(80, 20)
        Me.DateTimePicker1.TabIndex = 41
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.UseVisualStyleBackColor = False
        Me.btnSave.Location = New System.Drawing.Point(440, 470)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 50)
        Me.btnSave.TabIndex = 42
        Me.btnSave.Text = "Save"
        '
        'btnWeatherAccess
        '
        Me.btnWeatherAccess.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnWeatherAccess.UseVisualStyleBackColor = False
        Me.btnWeatherAccess.Location = New System.Drawing.Point(560, 470)
        Me.btnWeatherAccess.Name = "btnWeatherAccess"
        Me.btnWeatherAccess.Size = New System.Drawing.Size(100, 50)
        Me.btnWeatherAccess.TabIndex = 43
        Me.btnWeatherAccess.Text = "Get Weather Now"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 30000
        '
        'frmSystemSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(862, 587)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmSystemSetup"
        Me.Text = "System Setup"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblUnitCode As System.Windows.Forms.Label
    Friend WithEvents txtUnitCode As System.Windows.Forms.TextBox
    Friend WithEvents lblPort As System.Windows.Forms.Label
    Friend WithEvents txtPort As System.Windows.Forms.TextBox
    Friend WithEvents grpWateringDays As System.Windows.Forms.GroupBox
    Friend WithEvents rdoEven As System.Windows.Forms.RadioButton
    Friend WithEvents rdoOdd As System.Windows.Forms.RadioButton
    Friend WithEvents chkSkip31 As System.Windows.Forms.CheckBox
    Friend WithEvents rdoInterval As System.Windows.Forms.RadioButton
    Friend WithEvents lblWaterEvery As System.Windows.Forms.Label
    Friend WithEvents numWaterEvery As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblStartIn As System.Windows.Forms.Label
    Friend WithEvents numStartIn As System.Windows.Forms.NumericUpDown
    Friend WithEvents rdoWeekly As System.Windows.Forms.RadioButton
    Friend WithEvents chkSunday As System.Windows.Forms.CheckBox
    Friend WithEvents chkMonday As System.Windows.Forms.CheckBox
    Friend WithEvents chkTuesday As System.Windows.Forms.CheckBox
    Friend WithEvents chkWednesday As System.Windows.Forms.CheckBox
    Friend WithEvents chkThursday As System.Windows.Forms.CheckBox
    Friend WithEvents chkFriday As System.Windows.Forms.CheckBox
    Friend WithEvents chkSaturday As System.Windows.Forms.CheckBox
    Friend WithEvents grpStartTime As System.Windows.Forms.GroupBox
    Friend WithEvents lblStartTime As System.Windows.Forms.Label
    Friend WithEvents numStartHour As System.Windows.Forms.NumericUpDown
    Friend WithEvents numStartMinute As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDelay As System.Windows.Forms.Label
    Friend WithEvents numDelayMinutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents numDelaySeconds As System.Windows.Forms.NumericUpDown
    Friend WithEvents grpRainGauge As System.Windows.Forms.GroupBox
    Friend WithEvents chkRainGauge As System.Windows.Forms.CheckBox
    Friend WithEvents lblBucket As System.Windows.Forms.Label
    Friend WithEvents lblRate As System.Windows.Forms.Label
    Friend WithEvents lblThreshold As System.Windows.Forms.Label
    Friend WithEvents lblWeather As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents lblRunTime As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnWeatherAccess As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

End Class

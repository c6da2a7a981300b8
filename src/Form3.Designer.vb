<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.numStation = New System.Windows.Forms.NumericUpDown()
        Me.lbStation = New System.Windows.Forms.Label()
        Me.tbProcessData = New System.Windows.Forms.Button()
        Me.dpEndDate = New System.Windows.Forms.DateTimePicker()
        Me.dpStartDate = New System.Windows.Forms.DateTimePicker()
        Me.lbEndDate = New System.Windows.Forms.Label()
        Me.lbStartDate = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.moistureGraph = New ZedGraph.ZedGraphControl()
        Me.tbWaterUsed = New System.Windows.Forms.TextBox()
        Me.lbUsGals = New System.Windows.Forms.Label()
        Me.tbIRR = New System.Windows.Forms.TextBox()
        Me.lbIRR = New System.Windows.Forms.Label()
        Me.tbEffRainfall = New System.Windows.Forms.TextBox()
        Me.lbEffRainfall = New System.Windows.Forms.Label()
        Me.tbPWR = New System.Windows.Forms.TextBox()
        Me.tbDays = New System.Windows.Forms.TextBox()
        Me.lbPWR = New System.Windows.Forms.Label()
        Me.lbTotalDays = New System.Windows.Forms.Label()
        Me.grdData = New System.Windows.Forms.DataGridView()
        Me.DateCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PWRCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EffectiveRainfallCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IrrCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CSWSCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WaterUsedCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.numStation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.grdData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'numStation
        '
        Me.numStation.Location = New System.Drawing.Point(240, 34)
        Me.numStation.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.numStation.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numStation.Name = "numStation"
        Me.numStation.Size = New System.Drawing.Size(37, 20)
        Me.numStation.TabIndex = 20
        Me.numStation.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lbStation
        '
        Me.lbStation.AutoSize = True
        Me.lbStation.Location = New System.Drawing.Point(238, 9)
        Me.lbStation.Name = "lbStation"
        Me.lbStation.Size = New System.Drawing.Size(40, 13)
        Me.lbStation.TabIndex = 19
        Me.lbStation.Text = "Station"
        '
        'tbProcessData
        '
        Me.tbProcessData.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbProcessData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbProcessData.Location = New System.Drawing.Point(298, 9)
        Me.tbProcessData.Name = "tbProcessData"
        Me.tbProcessData.Size = New System.Drawing.Size(100, 50)
        Me.tbProcessData.TabIndex = 18
        Me.tbProcessData.Text = "Process Data"
        Me.tbProcessData.UseVisualStyleBackColor = False
        '
        'dpEndDate
        '
        Me.dpEndDate.CustomFormat = ""
        Me.dpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dpEndDate.Location = New System.Drawing.Point(123, 34)
        Me.dpEndDate.Name = "dpEndDate"
        Me.dpEndDate.Size = New System.Drawing.Size(87, 20)
        Me.dpEndDate.TabIndex = 17
        '
        'dpStartDate
        '
        Me.dpStartDate.CustomFormat = ""
        Me.dpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dpStartDate.Location = New System.Drawing.Point(12, 34)
        Me.dpStartDate.Name = "dpStartDate"
        Me.dpStartDate.Size = New System.Drawing.Size(87, 20)
        Me.dpStartDate.TabIndex = 16
        '
        'lbEndDate
        '
        Me.lbEndDate.AutoSize = True
        Me.lbEndDate.Location = New System.Drawing.Point(140, 9)
        Me.lbEndDate.Name = "lbEndDate"
        Me.lbEndDate.Size = New System.Drawing.Size(52, 13)
        Me.lbEndDate.TabIndex = 15
        Me.lbEndDate.Text = "End Date"
        '
        'lbStartDate
        '
        Me.lbStartDate.AutoSize = True
        Me.lbStartDate.Location = New System.Drawing.Point(28, 9)
        Me.lbStartDate.Name = "lbStartDate"
        Me.lbStartDate.Size = New System.Drawing.Size(55, 13)
        Me.lbStartDate.TabIndex = 14
        Me.lbStartDate.Text = "Start Date"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Location = New System.Drawing.Point(12, 74)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.moistureGraph)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.tbWaterUsed)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbUsGals)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tbIRR)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbIRR)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tbEffRainfall)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbEffRainfall)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tbPWR)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tbDays)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbPWR)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbTotalDays)
        Me.SplitContainer1.Panel2.Controls.Add(Me.grdData)
        Me.SplitContainer1.Size = New System.Drawing.Size(915, 400)
        Me.SplitContainer1.SplitterDistance = 197
        Me.SplitContainer1.TabIndex = 21
        '
        'moistureGraph
        '
        Me.moistureGraph.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.moistureGraph.Location = New System.Drawing.Point(3, 3)
        Me.moistureGraph.Name = "moistureGraph"
        Me.moistureGraph.ScrollGrace = 0R
        Me.moistureGraph.ScrollMaxX = 0R
        Me.moistureGraph.ScrollMaxY = 0R
        Me.moistureGraph.ScrollMaxY2 = 0R
        Me.moistureGraph.ScrollMinX = 0R
        Me.moistureGraph.ScrollMinY = 0R
        Me.moistureGraph.ScrollMinY2 = 0R
        Me.moistureGraph.Size = New System.Drawing.Size(910, 187)
        Me.moistureGraph.TabIndex = 1
        '
        'tbWaterUsed
        '
        Me.tbWaterUsed.BackColor = System.Drawing.SystemColors.Window
        Me.tbWaterUsed.Location = New System.Drawing.Point(767, 13)
        Me.tbWaterUsed.Name = "tbWaterUsed"
        Me.tbWaterUsed.ReadOnly = True
        Me.tbWaterUsed.Size = New System.Drawing.Size(80, 20)
        Me.tbWaterUsed.TabIndex = 25
        '
        'lbUsGals
        '
        Me.lbUsGals.AutoSize = True
        Me.lbUsGals.Location = New System.Drawing.Point(697, 17)
        Me.lbUsGals.Name = "lbUsGals"
        Me.lbUsGals.Size = New System.Drawing.Size(64, 13)
        Me.lbUsGals.TabIndex = 24
        Me.lbUsGals.Text = "Water Used"
        '
        'tbIRR
        '
        Me.tbIRR.BackColor = System.Drawing.SystemColors.Window
        Me.tbIRR.Location = New System.Drawing.Point(592, 13)
        Me.tbIRR.Name = "tbIRR"
        Me.tbIRR.ReadOnly = True
        Me.tbIRR.Size = New System.Drawing.Size(60, 20)
        Me.tbIRR.TabIndex = 23
        '
        'lbIRR
        '
        Me.lbIRR.AutoSize = True
        Me.lbIRR.Location = New System.Drawing.Point(539, 17)
        Me.lbIRR.Name = "lbIRR"
        Me.lbIRR.Size = New System.Drawing.Size(47, 13)
        Me.lbIRR.TabIndex = 22
        Me.lbIRR.Text = "Irrigation"
        '
        'tbEffRainfall
        '
        Me.tbEffRainfall.BackColor = System.Drawing.SystemColors.Window
        Me.tbEffRainfall.Location = New System.Drawing.Point(441, 13)
        Me.tbEffRainfall.Name = "tbEffRainfall"
        Me.tbEffRainfall.ReadOnly = True
        Me.tbEffRainfall.Size = New System.Drawing.Size(60, 20)
        Me.tbEffRainfall.TabIndex = 21
        '
        'lbEffRainfall
        '
        Me.lbEffRainfall.AutoSize = True
        Me.lbEffRainfall.Location = New System.Drawing.Point(348, 17)
        Me.lbEffRainfall.Name = "lbEffRainfall"
        Me.lbEffRainfall.Size = New System.Drawing.Size(87, 13)
        Me.lbEffRainfall.TabIndex = 20
        Me.lbEffRainfall.Text = "Effective Rainfall"
        '
        'tbPWR
        '
        Me.tbPWR.BackColor = System.Drawing.SystemColors.Window
        Me.tbPWR.Location = New System.Drawing.Point(249, 13)
        Me.tbPWR.Name = "tbPWR"
        Me.tbPWR.ReadOnly = True
        Me.tbPWR.Size = New System.Drawing.Size(60, 20)
        Me.tbPWR.TabIndex = 19
        '
        'tbDays
        '
        Me.tbDays.BackColor = System.Drawing.SystemColors.Window
        Me.tbDays.Location = New System.Drawing.Point(50, 13)
        Me.tbDays.Name = "tbDays"
        Me.tbDays.ReadOnly = True
        Me.tbDays.Size = New System.Drawing.Size(45, 20)
        Me.tbDays.TabIndex = 17
        '
        'lbPWR
        '
        Me.lbPWR.AutoSize = True
        Me.lbPWR.Location = New System.Drawing.Point(117, 17)
        Me.lbPWR.Name = "lbPWR"
        Me.lbPWR.Size = New System.Drawing.Size(126, 13)
        Me.lbPWR.TabIndex = 18
        Me.lbPWR.Text = "Plant Water Requirement"
        '
        'lbTotalDays
        '
        Me.lbTotalDays.AutoSize = True
        Me.lbTotalDays.Location = New System.Drawing.Point(14, 17)
        Me.lbTotalDays.Name = "lbTotalDays"
        Me.lbTotalDays.Size = New System.Drawing.Size(31, 13)
        Me.lbTotalDays.TabIndex = 16
        Me.lbTotalDays.Text = "Days"
        '
        'grdData
        '
        Me.grdData.AllowUserToAddRows = False
        Me.grdData.AllowUserToDeleteRows = False
        Me.grdData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DateCol, Me.PWRCol, Me.EffectiveRainfallCol, Me.IrrCol, Me.CSWSCol, Me.WaterUsedCol})
        Me.grdData.Location = New System.Drawing.Point(3, 49)
        Me.grdData.Name = "grdData"
        Me.grdData.ReadOnly = True
        Me.grdData.Size = New System.Drawing.Size(910, 148)
        Me.grdData.TabIndex = 15
        '
        'DateCol
        '
        Me.DateCol.HeaderText = "Date"
        Me.DateCol.Name = "DateCol"
        Me.DateCol.ReadOnly = True
        '
        'PWRCol
        '
        Me.PWRCol.HeaderText = "Plant Water Requirement"
        Me.PWRCol.Name = "PWRCol"
        Me.PWRCol.ReadOnly = True
        Me.PWRCol.Width = 160
        '
        'EffectiveRainfallCol
        '
        Me.EffectiveRainfallCol.HeaderText = "Effective Rainfall"
        Me.EffectiveRainfallCol.Name = "EffectiveRainfallCol"
        Me.EffectiveRainfallCol.ReadOnly = True
        Me.EffectiveRainfallCol.Width = 150
        '
        'IrrCol
        '
        Me.IrrCol.HeaderText = "Irrigation"
        Me.IrrCol.Name = "IrrCol"
        Me.IrrCol.ReadOnly = True
        '
        'CSWSCol
        '
        Me.CSWSCol.HeaderText = "Current Soil Water Storage"
        Me.CSWSCol.Name = "CSWSCol"
        Me.CSWSCol.ReadOnly = True
        Me.CSWSCol.Width = 160
        '
        'WaterUsedCol
        '
        Me.WaterUsedCol.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.WaterUsedCol.HeaderText = "Water Used (gals.)"
        Me.WaterUsedCol.Name = "WaterUsedCol"
        Me.WaterUsedCol.ReadOnly = True
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(939, 486)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.numStation)
        Me.Controls.Add(Me.lbStation)
        Me.Controls.Add(Me.tbProcessData)
        Me.Controls.Add(Me.dpEndDate)
        Me.Controls.Add(Me.dpStartDate)
        Me.Controls.Add(Me.lbEndDate)
        Me.Controls.Add(Me.lbStartDate)
        Me.Name = "Form3"
        Me.Text = "Moisture Graph"
        CType(Me.numStation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.grdData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents numStation As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbStation As System.Windows.Forms.Label
    Friend WithEvents tbProcessData As System.Windows.Forms.Button
    Friend WithEvents dpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbEndDate As System.Windows.Forms.Label
    Friend WithEvents lbStartDate As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents tbWaterUsed As System.Windows.Forms.TextBox
    Friend WithEvents lbUsGals As System.Windows.Forms.Label
    Friend WithEvents tbIRR As System.Windows.Forms.TextBox
    Friend WithEvents lbIRR As System.Windows.Forms.Label
    Friend WithEvents tbEffRainfall As System.Windows.Forms.TextBox
    Friend WithEvents lbEffRainfall As System.Windows.Forms.Label
    Friend WithEvents tbPWR As System.Windows.Forms.TextBox
    Friend WithEvents tbDays As System.Windows.Forms.TextBox
    Friend WithEvents lbPWR As System.Windows.Forms.Label
    Friend WithEvents lbTotalDays As System.Windows.Forms.Label
    Friend WithEvents grdData As System.Windows.Forms.DataGridView
    Friend WithEvents moistureGraph As ZedGraph.ZedGraphControl
    Friend WithEvents DateCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PWRCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EffectiveRainfallCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IrrCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CSWSCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WaterUsedCol As System.Windows.Forms.DataGridViewTextBoxColumn
End Class

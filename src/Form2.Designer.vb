<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Me.tbProcessData = New System.Windows.Forms.Button
        Me.grdData = New System.Windows.Forms.DataGridView
        Me.dpEndDate = New System.Windows.Forms.DateTimePicker
        Me.dpStartDate = New System.Windows.Forms.DateTimePicker
        Me.lbEndDate = New System.Windows.Forms.Label
        Me.lbStartDate = New System.Windows.Forms.Label
        Me.weatherGraph = New ZedGraph.ZedGraphControl
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.tbEffRainfall = New System.Windows.Forms.TextBox
        Me.lbEffRainfall = New System.Windows.Forms.Label
        Me.tbRainfall = New System.Windows.Forms.TextBox
        Me.lbRainfall = New System.Windows.Forms.Label
        Me.tbET = New System.Windows.Forms.TextBox
        Me.tbDays = New System.Windows.Forms.TextBox
        Me.lbET = New System.Windows.Forms.Label
        Me.lbTotalDays = New System.Windows.Forms.Label
        Me.DateCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ETCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RainfallCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EffectiveRainfallCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.grdData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbProcessData
        '
        Me.tbProcessData.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbProcessData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbProcessData.Location = New System.Drawing.Point(288, 24)
        Me.tbProcessData.Name = "tbProcessData"
        Me.tbProcessData.Size = New System.Drawing.Size(100, 50)
        Me.tbProcessData.TabIndex = 17
        Me.tbProcessData.Text = "Process Data"
        Me.tbProcessData.UseVisualStyleBackColor = False
        '
        'grdData
        '
        Me.grdData.AllowUserToAddRows = False
        Me.grdData.AllowUserToDeleteRows = False
        Me.grdData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DateCol, Me.ETCol, Me.RainfallCol, Me.EffectiveRainfallCol})
        Me.grdData.Location = New System.Drawing.Point(3, 46)
        Me.grdData.Name = "grdData"
        Me.grdData.ReadOnly = True
        Me.grdData.Size = New System.Drawing.Size(881, 139)
        Me.grdData.TabIndex = 12
        '
        'dpEndDate
        '
        Me.dpEndDate.CustomFormat = ""
        Me.dpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dpEndDate.Location = New System.Drawing.Point(135, 49)
        Me.dpEndDate.Name = "dpEndDate"
        Me.dpEndDate.Size = New System.Drawing.Size(87, 20)
        Me.dpEndDate.TabIndex = 16
        '
        'dpStartDate
        '
        Me.dpStartDate.CustomFormat = ""
        Me.dpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dpStartDate.Location = New System.Drawing.Point(24, 49)
        Me.dpStartDate.Name = "dpStartDate"
        Me.dpStartDate.Size = New System.Drawing.Size(87, 20)
        Me.dpStartDate.TabIndex = 15
        '
        'lbEndDate
        '
        Me.lbEndDate.AutoSize = True
        Me.lbEndDate.Location = New System.Drawing.Point(152, 24)
        Me.lbEndDate.Name = "lbEndDate"
        Me.lbEndDate.Size = New System.Drawing.Size(52, 13)
        Me.lbEndDate.TabIndex = 14
        Me.lbEndDate.Text = "End Date"
        '
        'lbStartDate
        '
        Me.lbStartDate.AutoSize = True
        Me.lbStartDate.Location = New System.Drawing.Point(40, 24)
        Me.lbStartDate.Name = "lbStartDate"
        Me.lbStartDate.Size = New System.Drawing.Size(55, 13)
        Me.lbStartDate.TabIndex = 13
        Me.lbStartDate.Text = "Start Date"
        '
        'weatherGraph
        '
        Me.weatherGraph.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.weatherGraph.Location = New System.Drawing.Point(3, 0)
        Me.weatherGraph.Name = "weatherGraph"
        Me.weatherGraph.ScrollGrace = 0
        Me.weatherGraph.ScrollMaxX = 0
        Me.weatherGraph.ScrollMaxY = 0
        Me.weatherGraph.ScrollMaxY2 = 0
        Me.weatherGraph.ScrollMinX = 0
        Me.weatherGraph.ScrollMinY = 0
        Me.weatherGraph.ScrollMinY2 = 0
        Me.weatherGraph.Size = New System.Drawing.Size(885, 198)
        Me.weatherGraph.TabIndex = 18
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Location = New System.Drawing.Point(24, 91)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.weatherGraph)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.tbEffRainfall)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbEffRainfall)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tbRainfall)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbRainfall)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tbET)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tbDays)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbET)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbTotalDays)
        Me.SplitContainer1.Panel2.Controls.Add(Me.grdData)
        Me.SplitContainer1.Size = New System.Drawing.Size(891, 416)
        Me.SplitContainer1.SplitterDistance = 220
        Me.SplitContainer1.TabIndex = 19
        '
        'tbEffRainfall
        '
        Me.tbEffRainfall.BackColor = System.Drawing.SystemColors.Window
        Me.tbEffRainfall.Location = New System.Drawing.Point(588, 8)
        Me.tbEffRainfall.Name = "tbEffRainfall"
        Me.tbEffRainfall.ReadOnly = True
        Me.tbEffRainfall.Size = New System.Drawing.Size(113, 20)
        Me.tbEffRainfall.TabIndex = 20
        '
        'lbEffRainfall
        '
        Me.lbEffRainfall.AutoSize = True
        Me.lbEffRainfall.Location = New System.Drawing.Point(495, 12)
        Me.lbEffRainfall.Name = "lbEffRainfall"
        Me.lbEffRainfall.Size = New System.Drawing.Size(87, 13)
        Me.lbEffRainfall.TabIndex = 19
        Me.lbEffRainfall.Text = "Effective Rainfall"
        '
        'tbRainfall
        '
        Me.tbRainfall.BackColor = System.Drawing.SystemColors.Window
        Me.tbRainfall.Location = New System.Drawing.Point(376, 8)
        Me.tbRainfall.Name = "tbRainfall"
        Me.tbRainfall.ReadOnly = True
        Me.tbRainfall.Size = New System.Drawing.Size(113, 20)
        Me.tbRainfall.TabIndex = 18
        '
        'lbRainfall
        '
        Me.lbRainfall.AutoSize = True
        Me.lbRainfall.Location = New System.Drawing.Point(328, 12)
        Me.lbRainfall.Name = "lbRainfall"
        Me.lbRainfall.Size = New System.Drawing.Size(42, 13)
        Me.lbRainfall.TabIndex = 17
        Me.lbRainfall.Text = "Rainfall"
        '
        'tbET
        '
        Me.tbET.BackColor = System.Drawing.SystemColors.Window
        Me.tbET.Location = New System.Drawing.Point(209, 8)
        Me.tbET.Name = "tbET"
        Me.tbET.ReadOnly = True
        Me.tbET.Size = New System.Drawing.Size(113, 20)
        Me.tbET.TabIndex = 16
        '
        'tbDays
        '
        Me.tbDays.BackColor = System.Drawing.SystemColors.Window
        Me.tbDays.Location = New System.Drawing.Point(53, 8)
        Me.tbDays.Name = "tbDays"
        Me.tbDays.ReadOnly = True
        Me.tbDays.Size = New System.Drawing.Size(113, 20)
        Me.tbDays.TabIndex = 14
        '
        'lbET
        '
        Me.lbET.AutoSize = True
        Me.lbET.Location = New System.Drawing.Point(172, 12)
        Me.lbET.Name = "lbET"
        Me.lbET.Size = New System.Drawing.Size(27, 13)
        Me.lbET.TabIndex = 15
        Me.lbET.Text = "ETo"
        '
        'lbTotalDays
        '
        Me.lbTotalDays.AutoSize = True
        Me.lbTotalDays.Location = New System.Drawing.Point(16, 12)
        Me.lbTotalDays.Name = "lbTotalDays"
        Me.lbTotalDays.Size = New System.Drawing.Size(31, 13)
        Me.lbTotalDays.TabIndex = 13
        Me.lbTotalDays.Text = "Days"
        '
        'DateCol
        '
        Me.DateCol.HeaderText = "Date"
        Me.DateCol.Name = "DateCol"
        Me.DateCol.ReadOnly = True
        Me.DateCol.Width = 150
        '
        'ETCol
        '
        Me.ETCol.HeaderText = "ETo"
        Me.ETCol.Name = "ETCol"
        Me.ETCol.ReadOnly = True
        Me.ETCol.Width = 150
        '
        'RainfallCol
        '
        Me.RainfallCol.HeaderText = "Rainfall"
        Me.RainfallCol.Name = "RainfallCol"
        Me.RainfallCol.ReadOnly = True
        Me.RainfallCol.Width = 150
        '
        'EffectiveRainfallCol
        '
        Me.EffectiveRainfallCol.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.EffectiveRainfallCol.HeaderText = "Effective Rainfall"
        Me.EffectiveRainfallCol.Name = "EffectiveRainfallCol"
        Me.EffectiveRainfallCol.ReadOnly = True
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(939, 519)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.tbProcessData)
        Me.Controls.Add(Me.dpEndDate)
        Me.Controls.Add(Me.dpStartDate)
        Me.Controls.Add(Me.lbEndDate)
        Me.Controls.Add(Me.lbStartDate)
        Me.Name = "Form2"
        Me.Text = "Weather Graph"
        CType(Me.grdData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbProcessData As System.Windows.Forms.Button
    Friend WithEvents grdData As System.Windows.Forms.DataGridView
    Friend WithEvents dpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbEndDate As System.Windows.Forms.Label
    Friend WithEvents lbStartDate As System.Windows.Forms.Label
    Friend WithEvents weatherGraph As ZedGraph.ZedGraphControl
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents tbEffRainfall As System.Windows.Forms.TextBox
    Friend WithEvents lbEffRainfall As System.Windows.Forms.Label
    Friend WithEvents tbRainfall As System.Windows.Forms.TextBox
    Friend WithEvents lbRainfall As System.Windows.Forms.Label
    Friend WithEvents tbET As System.Windows.Forms.TextBox
    Friend WithEvents tbDays As System.Windows.Forms.TextBox
    Friend WithEvents lbET As System.Windows.Forms.Label
    Friend WithEvents lbTotalDays As System.Windows.Forms.Label
    Friend WithEvents DateCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ETCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RainfallCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EffectiveRainfallCol As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
